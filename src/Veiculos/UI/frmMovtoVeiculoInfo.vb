' Placeholder: part G writes this screen.
Namespace Global.Veiculos.UI
    Public Class frmMovtoVeiculoInfo
        Inherits System.Windows.Forms.Form
        Public Sub New(ByVal pProtocolo As Long, ByVal pSubProtocolo As Integer, ByVal pBancoVeiculos As String, ByVal pBancoDados As String, ByVal pSomenteLeitura As Boolean, ByVal pListaProtocolos As String, ByVal pClassificacao As String)
        End Sub
    End Class
End Namespace

' Placeholder: part G writes this screen.
Namespace Global.Veiculos.UI
    Public Class frmMovtoVeiculo
        Inherits System.Windows.Forms.Form
        Public Sub New(ByVal pProtocolo As Long, ByVal pSubProtocolo As Integer, ByVal pDtgOrigem As DataGridView, ByVal pSeccionador As Object, ByVal pListaOs As String, ByVal pConclusao As Boolean, ByVal pIdMovto As Double)
        End Sub
    End Class
End Namespace

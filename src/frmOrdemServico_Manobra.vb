' Placeholder: part G writes this screen.
Public Class frmOrdemServico_Manobra
    Inherits System.Windows.Forms.Form
    Public Sub New(ByVal pProtocolo As Double, ByVal pSubProtocolo As Integer, ByVal pUcsAtingidas As String)
    End Sub
End Class

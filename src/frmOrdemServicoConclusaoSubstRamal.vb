' Placeholder: part H writes this screen.
Public Class frmOrdemServicoConclusaoSubstRamal
    Inherits System.Windows.Forms.Form
    Public Sub New(ByVal pProtocolo As Long, ByVal pSubProtocolo As Integer)
    End Sub
End Class

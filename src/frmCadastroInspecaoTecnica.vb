' Placeholder: part G writes this screen.
Public Class frmCadastroInspecaoTecnica
    Inherits System.Windows.Forms.Form
    Public Sub New(ByVal pProtocolo As Long, ByVal pSubProtocolo As Long, ByVal pIdUc As Integer)
    End Sub
End Class

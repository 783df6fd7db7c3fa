' Placeholder: part O writes this screen.
Namespace Global.Apoio.UI
    Public Class frmCadastroPermissaoMenu
        Inherits System.Windows.Forms.Form
        Public Sub New(ByVal pMenu As MenuStrip)
        End Sub
    End Class
End Namespace

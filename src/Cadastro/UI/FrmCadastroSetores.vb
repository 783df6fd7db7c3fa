' Placeholder: part O writes this screen.
Namespace Global.Cadastro.UI
    Public Class FrmCadastroSetores
        Inherits System.Windows.Forms.Form
    End Class
End Namespace

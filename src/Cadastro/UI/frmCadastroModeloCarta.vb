' Placeholder: part J writes this screen.
Namespace Global.Cadastro.UI
    Public Class frmCadastroModeloCarta
        Inherits System.Windows.Forms.Form
    End Class
End Namespace

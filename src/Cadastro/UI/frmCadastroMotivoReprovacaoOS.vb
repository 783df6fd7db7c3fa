' Placeholder: part O writes this screen.
Namespace Global.Cadastro.UI
    Public Class frmCadastroMotivoReprovacaoOS
        Inherits System.Windows.Forms.Form
    End Class
End Namespace

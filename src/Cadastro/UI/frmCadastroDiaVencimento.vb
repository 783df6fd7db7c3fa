' Placeholder: part O writes this screen.
Namespace Global.Cadastro.UI
    Public Class frmCadastroDiaVencimento
        Inherits System.Windows.Forms.Form
    End Class
End Namespace

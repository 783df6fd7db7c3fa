' Placeholder: part E writes this screen.
Namespace Global.Cadastro.UI
    Public Class frmCadastroEquipamento
        Inherits System.Windows.Forms.Form
    End Class
End Namespace

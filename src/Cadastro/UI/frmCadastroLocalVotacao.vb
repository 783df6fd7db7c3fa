' Placeholder: part E writes this screen.
Namespace Global.Cadastro.UI
    Public Class frmCadastroLocalVotacao
        Inherits System.Windows.Forms.Form
        Public Sub New(ByVal pIdConsumidor As Integer, ByVal pId As Integer)
        End Sub
    End Class
End Namespace

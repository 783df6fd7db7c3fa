' Placeholder: part P writes this screen.
Namespace Global.Medicao.UI
    Public Class frmCadastroTransformador
        Inherits System.Windows.Forms.Form
        Public Sub New(ByVal pId As Integer)
        End Sub
    End Class
End Namespace

' Placeholder: part O writes this screen.
Namespace Global.Cadastro.UI
    Public Class frmCadastroConsumidor
        Inherits System.Windows.Forms.Form
        Public Sub New(ByVal pId As Integer, ByVal pIdUc As Integer, ByVal pNome As String, ByVal pCpfCnpj As String)
        End Sub
    End Class
End Namespace

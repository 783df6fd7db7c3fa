' Placeholder: part N writes this screen.
Namespace Global.Cep_Nss
    Public Class Frm_Cadastro_Logradouro
        Inherits System.Windows.Forms.Form
        Public Sub New(ByVal pCep As String, ByVal pId As Integer, ByVal pDescricao As String)
        End Sub
    End Class
End Namespace

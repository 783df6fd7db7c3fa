' Placeholder: part O writes this screen.
Namespace Global.Cadastro.UI
    Public Class frmCadastroFamiliaFornecedor
        Inherits System.Windows.Forms.Form
        Public Sub New(ByVal pBancoAlmox As String)
        End Sub
    End Class
End Namespace

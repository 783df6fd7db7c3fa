' Placeholder: part P writes this screen.
Namespace Global.Medicao.UI
    Public Class frmCadastroRamal
        Inherits System.Windows.Forms.Form
        Public Sub New(ByVal pBancoMedicao As String, ByVal pBancoAlmox As String, ByVal pBancoVida As String, ByVal pBancoDados As String, ByVal pForm As Form)
        End Sub
    End Class
End Namespace

' Placeholder: part P writes this screen.
Namespace Global.Medicao.UI
    Public Class frmCadastroTipoMedidorAlmox
        Inherits System.Windows.Forms.Form
        Public Sub New(ByVal pBancoAlmox As String, ByVal pBancoMedicao As String)
        End Sub
    End Class
End Namespace

' Placeholder: part P writes this screen.
Namespace Global.Medicao.UI
    Public Class frmCadastroFabricante
        Inherits System.Windows.Forms.Form
        Public Sub New(ByVal pBancoMedicao As String)
        End Sub
    End Class
End Namespace

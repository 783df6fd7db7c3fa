''' <summary>
''' Relatório de histórico de consumo (menu principal): a mesma tela de parâmetros, com a unidade do
''' faturamento digitada pelo usuário.
''' </summary>
Public Class FrmRelParametrosHistoricoUC
    Inherits FrmParametroHistoricoUC

    Public Sub New()
        MyBase.New(0)
        txtUnidade.Text = ""
        txtUnidade.ReadOnly = False
    End Sub

    Private Sub txtUnidade_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtUnidade.KeyPress
        SomenteInteger(e.KeyChar)
    End Sub

End Class

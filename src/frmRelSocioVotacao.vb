' Prints the voting sheet: loading picks the first sort order and a date in the current year, and
' Print shows a wait window while ImprimirSocioVotacao runs.
Imports Apoio.UI
Imports Relatorio.UI
Public Class frmRelSocioVotacao

    Private Sub btFechar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

    Private Sub btImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btImprimir.Click
        Dim oAguarde As New frmAguarde("Aguarde! Imprimindo folha de votação...")
        oAguarde.Show(Me)

        ' The billing month goes as yyyyMM, so March 2024 becomes "202403".
        ImprimirSocioVotacao(Me, chkListarRestrito.Checked, cbOrdem.SelectedIndex, dtEmDiaAte.Value, False, dtpAnoMesFat.Value.ToString("yyyyMM"))
        oAguarde.Close()
    End Sub

    Private Sub frmRelSocioVotacao_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        cbOrdem.SelectedIndex = 0
        ' Only the month and year matter, since printing formats this value as yyyyMM.
        dtpAnoMesFat.Value = CDate("01/" & Now.Year)
    End Sub
End Class

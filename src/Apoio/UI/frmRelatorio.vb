Namespace Global.Apoio.UI

    ''' <summary>
    ''' Janela de visualização: mostra o relatório que o chamador põe em cryRpt antes do Show.
    ''' </summary>
    Public Class frmRelatorio

        Public cryRpt As CrystalDecisions.CrystalReports.Engine.ReportDocument

        Private Sub frmRelatorio_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
            crvRelatorio.ReportSource = cryRpt
        End Sub

    End Class

End Namespace

Imports Modulos
Imports Modulos.classPrincipal

''' <summary>
''' Os ressarcimentos de danos elétricos: os laudos procedentes do período, com o valor e a data em
''' que foram ressarcidos, no corpo de relatório paisagem.
''' </summary>
Public Class frmRelRessarcimento

    Private Sub frmRelRessarcimento_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The default period runs from the 1st of the month to today, using the workstation's
        ' clock.
        dtpInicial.Value = DateSerial(Today.Year, Today.Month, 1)
        dtpFinal.Value = Today
    End Sub

    Private Sub btImprimir_Click(sender As Object, e As EventArgs) Handles btImprimir.Click
        If dtpFinal.Value.Date < dtpInicial.Value.Date Then
            MsgBox("A data final é anterior à inicial.", MsgBoxStyle.Exclamation, strTituloMensagem)
            Exit Sub
        End If
        ' Only laudos marked procedente are listed. DATE() makes the final day count in full. The
        ' flag is 1 when chkPendentes is checked, which keeps only rows without
        ' data_ressarcimento; 0 disables that filter.
        Dim rst As ADODB.Recordset = classMySQL.ExecutarParametros("SELECT `os`.`id` AS `protocolo`, `os`.`id_sub` AS `sub_protocolo`, `os`.`id_uc`, `u`.`nome` AS `nome_uc`, `l`.`data` AS `data_laudo`, `l`.`valor`, `l`.`data_ressarcimento` " &
                                                                   "FROM `laudo_dano_eletrico` `l` INNER JOIN `os` ON `os`.`id` = `l`.`protocolo` AND `os`.`id_sub` = `l`.`sub_protocolo` LEFT JOIN `uc` `u` ON `u`.`id` = `os`.`id_uc` " &
                                                                   "WHERE `l`.`procedente` = 1 AND DATE(`l`.`data`) BETWEEN ? AND ? AND (? = 0 OR `l`.`data_ressarcimento` IS NULL) ORDER BY `l`.`data`",
                                                                   dtpInicial.Value.Date, dtpFinal.Value.Date, IIf(chkPendentes.Checked, 1, 0))
        If rst.RecordCount = 0 Then
            MsgBox("Sem registros para imprimir!", MsgBoxStyle.Exclamation, strTituloMensagem)
            Exit Sub
        End If
        Dim dblTotal As Double = 0
        ' The total is summed by walking the recordset before it is handed to the report.
        Do While Not rst.EOF
            dblTotal += rst.Fields("valor").Value
            rst.MoveNext()
        Loop
        ' The body comes from a landscape template class, not from a .rpt file path.
        Dim cryRpt As CrystalDecisions.CrystalReports.Engine.ReportDocument = New CachedCorpoModeloPaisagem().CreateReport()
        cryRpt.SetDataSource(rst)
        ' The total goes in as text with group separators and two decimals under the current
        ' culture.
        cryRpt.SetParameterValue("total", Format(dblTotal, "#,##0.00"))
        ' The form's own caption is used as the report title, and the third header line is empty
        ' unless only pending laudos were asked for.
        cryRpt.Subreports("cab_paisagem.rpt").SetDataSource(GetCabecalhoRelatorio(Text, "Laudos de " & Format(dtpInicial.Value, "dd/MM/yyyy") & " a " & Format(dtpFinal.Value, "dd/MM/yyyy"),
                                                                                   IIf(chkPendentes.Checked, "Somente os não ressarcidos", "")))
        Dim frmRel As New Apoio.UI.frmRelatorio
        frmRel.Text = Text
        frmRel.cryRpt = cryRpt
        frmRel.Show(Me)
    End Sub

    Private Sub btFechar_Click(sender As Object, e As EventArgs) Handles btFechar.Click
        Close()
    End Sub

End Class

Imports Modulos

''' <summary>
''' Relatório de convênios (Relatórios > Comercialização - Convênios > Convênios): os convênios
''' lançados nas unidades consumidoras, filtrados por código, período de início e situação.
''' </summary>
Public Class frmRelConvenios

    Private Sub frmRelConvenios_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The default period is based on the database server's date.
        Dim dtServidor As Date = classPrincipal.GetDataHoraMySQL
        ' Only codes starting with 9030 are listed. Each item reads "num - descri", the format
        ' that Imprimir splits.
        Dim rstCodigos As ADODB.Recordset = classMySQL.ExecutarParametros("SELECT `num`, `descri` FROM `" & classPrincipal.strBD_FatWin & "`.`codigos` WHERE LEFT(`num`, 4) = '9030' ORDER BY `num`")

        cbConvenio.Items.Add("Todos")
        Do While Not rstCodigos.EOF
            cbConvenio.Items.Add(rstCodigos.Fields("num").Value.ToString & " - " & rstCodigos.Fields("descri").Value.ToString)
            rstCodigos.MoveNext()
        Loop
        cbConvenio.SelectedIndex = 0
        cbSituacao.SelectedIndex = 0
        dtpDataInicial.Value = DateSerial(dtServidor.Year, dtServidor.Month, 1)
        ' Day 0 of the next month is the last day of this month. For example, a server date of
        ' 15/02/2024 gives 01/02/2024 to 29/02/2024.
        dtpDataFinal.Value = DateSerial(dtServidor.Year, dtServidor.Month + 1, 0)
    End Sub

    Private Sub btImprimir_Click(sender As Object, e As EventArgs) Handles btImprimir.Click
        If dtpDataInicial.Value.Date > dtpDataFinal.Value.Date Then
            MsgBox("A data inicial não pode ser maior do que a data final!", MsgBoxStyle.Exclamation)
            dtpDataInicial.Select()
            Exit Sub
        End If

        ' The code is the text before the first space of "num - descri", so "9030001 - X" gives
        ' "9030001".
        Dim strConvenio As String = If(cbConvenio.SelectedIndex > 0, cbConvenio.SelectedItem.ToString.Split(" "c)(0), "")
        Dim strSituacao As String = If(cbSituacao.SelectedIndex > 0, cbSituacao.SelectedItem.ToString, "")
        ' Each filter value is passed twice: an empty string makes "? = ''" true and switches the
        ' filter off. The LEFT JOIN keeps convênios whose unit is missing, with zlc and nome null.
        Dim rstConvenios As ADODB.Recordset = classMySQL.ExecutarParametros("SELECT `u`.`zlc`, `u`.`nome`, `c`.`id_codigo` AS `codigo`, `c`.`descricao`, `c`.`valor`, `c`.`data_inicio`, `c`.`data_termino`, `c`.`referencia`, `c`.`situacao` " &
                                                                             "FROM `convenios_taxas_diversos` `c` LEFT JOIN `uc` `u` ON `u`.`id` = `c`.`id_uc` " &
                                                                             "WHERE LEFT(`c`.`id_codigo`, 4) = '9030' AND `c`.`data_inicio` BETWEEN ? AND ? AND (? = '' OR `c`.`id_codigo` = ?) AND (? = '' OR `c`.`situacao` = ?) " &
                                                                             "ORDER BY `u`.`nome`, `c`.`data_inicio`",
                                                                             dtpDataInicial.Value.Date, dtpDataFinal.Value.Date, strConvenio, strConvenio, strSituacao, strSituacao)
        If rstConvenios.RecordCount = 0 Then
            MsgBox("Sem registros para imprimir!", MsgBoxStyle.Information)
            Exit Sub
        End If

        Dim cryRpt As New CrystalDecisions.CrystalReports.Engine.ReportDocument
        Try
            ' The report file is looked up in the rel folder beside the executable, and any load
            ' failure is reported as a missing file.
            cryRpt.Load(My.Application.Info.DirectoryPath & "\rel\RelConvenios.rpt")
        Catch ex As Exception
            MsgBox("Não foi possível localizar o arquivo `RelConvenios.rpt`!", MsgBoxStyle.Critical)
            Exit Sub
        End Try
        cryRpt.SetDataSource(rstConvenios)
        ' The header subreport cab_retrato.rpt gets the title, the chosen convênio item and the
        ' period.
        cryRpt.Subreports("cab_retrato.rpt").SetDataSource(classPrincipal.GetCabecalhoRelatorio("Relatório de Convênios", "Convênio: " & cbConvenio.SelectedItem.ToString, "Período: " & Format(dtpDataInicial.Value, "dd/MM/yyyy") & " a " & Format(dtpDataFinal.Value, "dd/MM/yyyy")))

        Dim frm As New Apoio.UI.frmRelatorio
        frm.Text = "Relatório de Convênios"
        frm.cryRpt = cryRpt
        ' The preview opens modeless, owned by this form.
        frm.Show(Me)
    End Sub

    Private Sub btFechar_Click(sender As Object, e As EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

End Class

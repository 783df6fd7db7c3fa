Imports Modulos
Imports GemBox.Spreadsheet

''' <summary>
''' Exporta para a ANEEL os atendimentos comerciais abertos no mês (atendimento_comercial, evento I):
''' um arquivo CSV separado por ponto e vírgula, com protocolo, data, classificação, consumidor e UC.
''' </summary>
Public Class frmAneelGerarAtendimentos

    Private Sub frmAneelGerarAtendimentos_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim dtServidor As Date = classPrincipal.GetDataHoraMySQL
        ' The default is day 1 of the current month on the database server's clock, not on the
        ' local clock.
        dtpMesAno.Value = DateSerial(dtServidor.Year, dtServidor.Month, 1)
        ' Default folder for the file, which the user can change with btPasta.
        txtPasta.Text = My.Computer.FileSystem.SpecialDirectories.MyDocuments
    End Sub

    Private Sub btPasta_Click(sender As Object, e As EventArgs) Handles btPasta.Click
        fbdPasta.SelectedPath = txtPasta.Text
        If fbdPasta.ShowDialog(Me) = DialogResult.OK Then txtPasta.Text = fbdPasta.SelectedPath
    End Sub

    Private Sub btGerar_Click(sender As Object, e As EventArgs) Handles btGerar.Click
        ' The folder is checked before the query, so no work is done without a place to save.
        If Not IO.Directory.Exists(txtPasta.Text) Then
            MsgBox("Informe uma pasta existente para o arquivo.", MsgBoxStyle.Exclamation)
            txtPasta.Select()
            Exit Sub
        End If

        ' The picked date is reduced to day 1 of its month, whatever day the picker shows.
        Dim dtmInicio As Date = New Date(dtpMesAno.Value.Year, dtpMesAno.Value.Month, 1)
        ' The range is half-open: from day 1 of the month inclusive to day 1 of the next month
        ' exclusive, so the whole last day is covered. The LEFT JOIN with IFNULL keeps visits
        ' whose classification has no description.
        Dim rstAtendimentos As ADODB.Recordset = classMySQL.ExecutarParametros("SELECT `ac`.`protocolo`, `ac`.`sub_protocolo`, `ac`.`data_hora`, `ac`.`codigo_classificacao_comercial`, IFNULL(`cc`.`descricao`, '') AS `descricao`, " &
                                                                               "`ac`.`id_consumidor`, `ac`.`nome_consumidor`, `ac`.`id_uc`, `ac`.`nome_uc` " &
                                                                               "FROM `atendimento_comercial` `ac` LEFT JOIN `classificacao_comercial` `cc` ON `cc`.`id` = `ac`.`codigo_classificacao_comercial` " &
                                                                               "WHERE `ac`.`evento` = 'I' AND `ac`.`data_hora` >= ? AND `ac`.`data_hora` < ? ORDER BY `ac`.`data_hora`, `ac`.`protocolo`, `ac`.`sub_protocolo`",
                                                                               Format(dtmInicio, "yyyy-MM-dd"), Format(dtmInicio.AddMonths(1), "yyyy-MM-dd"))
        ' With no rows for the month, no file is created.
        If rstAtendimentos.RecordCount = 0 Then
            MsgBox("Nenhum atendimento em " & Format(dtmInicio, "MM/yyyy") & ".", MsgBoxStyle.Information)
            Exit Sub
        End If

        ' The spreadsheet object is used only to assemble the rows before writing them out as CSV.
        Dim excArquivo As New ExcelFile
        ' Row 0 holds the headers, so data starts at row 1, and intLinha - 1 equals the rows
        ' written.
        Dim intLinha As Integer = 1
        Dim strColunas() As String = {"Protocolo", "Sub", "Data", "Classificação", "Descrição", "Consumidor", "Nome Consumidor", "UC", "Nome UC"}
        excArquivo.Worksheets.Add("Plan1")
        For intColuna As Integer = 0 To strColunas.Length - 1
            excArquivo.Worksheets("Plan1").Cells(0, intColuna).Value = strColunas(intColuna)
        Next
        Do While Not rstAtendimentos.EOF
            With excArquivo.Worksheets("Plan1")
                .Cells(intLinha, 0).Value = rstAtendimentos.Fields("protocolo").Value
                .Cells(intLinha, 1).Value = rstAtendimentos.Fields("sub_protocolo").Value
                ' The date is written as formatted text, so the file shows day/month/year with
                ' seconds.
                .Cells(intLinha, 2).Value = Format(rstAtendimentos.Fields("data_hora").Value, "dd/MM/yyyy HH:mm:ss")
                .Cells(intLinha, 3).Value = rstAtendimentos.Fields("codigo_classificacao_comercial").Value
                .Cells(intLinha, 4).Value = rstAtendimentos.Fields("descricao").Value
                .Cells(intLinha, 5).Value = rstAtendimentos.Fields("id_consumidor").Value
                .Cells(intLinha, 6).Value = rstAtendimentos.Fields("nome_consumidor").Value
                .Cells(intLinha, 7).Value = rstAtendimentos.Fields("id_uc").Value
                .Cells(intLinha, 8).Value = rstAtendimentos.Fields("nome_uc").Value
            End With
            intLinha += 1
            rstAtendimentos.MoveNext()
        Loop

        ' The file name is ATENDIMENTOS_, then the configured distributor code ("0000" when
        ' unset), then year and month, for example _202401 for that month.
        Dim strArquivo As String = IO.Path.Combine(txtPasta.Text, "ATENDIMENTOS_" & classPrincipal.GetConfig("aneel.codigo_distribuidora", "0000", "", "") & "_" & Format(dtmInicio, "yyyyMM") & ".csv")
        ' Fields are separated by semicolons, not commas.
        excArquivo.SaveCsv(strArquivo, CsvType.SemicolonDelimited)
        MsgBox(intLinha - 1 & " atendimento(s) exportado(s) para " & strArquivo & ".", MsgBoxStyle.Information)
    End Sub

    Private Sub btFechar_Click(sender As Object, e As EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

End Class

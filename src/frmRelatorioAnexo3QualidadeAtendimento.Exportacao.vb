' Builds two outputs for the month picked in dtpMesAno: a Crystal Reports preview of the
' `tmp_relatorio_atendimento` rows, and a semicolon-delimited CSV of `anexoiii_os` rows joined to
' each consumer unit's city. chkModAneel steers both: it picks the model id for the report and the
' sort column for the export. Exportar shares state with the rest of the class: it writes into the
' exc_arq workbook at the row held in pintLinha, and it saves to pCaminhoCsv and pNomeArquivo
' after CriaCabecalhoCsv has run.
Imports System.IO
Imports System.Text
Imports CrystalDecisions.CrystalReports.Engine
Imports GemBox.Spreadsheet
Imports Modulos.classPrincipal
Imports Modulos.classMySQL
Imports Apoio.UI

Partial Public Class frmRelatorioAnexo3QualidadeAtendimento
    Inherits System.Windows.Forms.Form

    Private Sub ImprimirNovo()
        Dim objReport As New ReportDocument
        Dim dtmDataInicio As Date = New DateTime(dtpMesAno.Value.Year, dtpMesAno.Value.Month, 1, 0, 0, 0)
        ' DateSerial with day 0 gives the last day of the chosen month. For December, month 13
        ' rolls over into January of the next year, and day 0 steps back to the last day of
        ' December. Appending 23:59:59 makes the period end inclusive.
        Dim dtmDataTermino As Date = Convert.ToDateTime(Format(DateSerial(dtpMesAno.Value.Year, dtpMesAno.Value.Month + 1, 0), "yyyy-MM-dd") & " 23:59:59")
        Dim strSQL As String = ""

        Dim objImpressao As New frmRelatorio
        Dim rs As New ADODB.Recordset
        Dim frm As New frmAguarde
        Try
            frm.Show(Me)
            strSQL = "SELECT `ordem`, `descricao`, `artigo`, `padrao`, `quantidade`, `prazo_medio`, `quantidade_maior`, `valor` "
            strSQL = strSQL & "FROM `tmp_relatorio_atendimento` "
            ' The checkbox selects model id 1 when checked and 414 otherwise, so only one model's
            ' rows reach the report.
            strSQL = strSQL & "WHERE `id_modelo` = " & IIf(chkModAneel.Checked, 1, 414) & " "
            strSQL = strSQL & "ORDER BY `ordem` ASC"

            ' The report is built only when Consultar returns True and leaves the recordset open
            ' with at least one row.
            If Consultar(strSQL, rs, True, True) Then
                With rs
                    If .State = ADODB.ObjectStateEnum.adStateOpen Then
                        If .RecordCount > 0 Then
                            objReport.Load(My.Application.Info.DirectoryPath & "\rel\RelQualidadeAtendimento.rpt")
                            ' The recordset itself is the data source, so it must stay open until
                            ' the report is bound.
                            objReport.SetDataSource(rs)
                            ' The header subreport receives the title and the period text, built
                            ' from the same start and end values used above.
                            objReport.Subreports("cab_retrato.rpt").SetDataSource(GetCabecalhoRelatorio("Anexo III - Relatório da Qualidade do Atendimento Comercial", "Período de " & Format(dtmDataInicio, "dd/MM/yyyy HH:mm:ss") & " até " & Format(dtmDataTermino, "dd/MM/yyyy HH:mm:ss"), ""))

                            objImpressao.cryRpt = objReport
                            objImpressao.Show(Me)
                        Else
                            MessageBox.Show("Sem registros para imprimir, favor selecionar outros filtros, ou clique em processar!", strTituloMensagem, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        End If
                        ' The recordset is closed here on the normal path. The Finally block
                        ' closes it only if it is still open, so it is never closed twice.
                        .Close()
                    End If
                End With
            End If
        Catch ex As Exception
            MessageBox.Show("Erro: " & ex.Message, strTituloMensagem, MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' The wait form closes on success, on an empty result and after an error message.
            frm.Close()
            If rs.State = ADODB.ObjectStateEnum.adStateOpen Then rs.Close()
        End Try
    End Sub

    Private Sub Exportar()
        Dim strSQL As String = "SELECT anexoiii_os.*, uc.cidade "
        strSQL = strSQL & " FROM `anexoiii_os`, uc"
        ' ano_mes is compared with the month as a bare yyyyMM number, with no quotes.
        strSQL = strSQL & " WHERE anexoiii_os.`id_uc` = uc.id AND anexoiii_os.`ano_mes` = " & Format(dtpMesAno.Value, "yyyyMM")
        strSQL = strSQL & " ORDER BY "
        ' The sort column follows the same checkbox as the printed report: ordem_b when it is
        ' checked, ordem_a otherwise.
        strSQL = strSQL & IIf(chkModAneel.Checked, " ordem_b", " ordem_a")
        strSQL = strSQL & " ASC "
        Dim objReg As New ADODB.Recordset

        ' Data rows start at row 1, so this loop never writes row 0 of the sheet.
        pintLinha = 1
        If Consultar(strSQL, objReg, True, True) Then
            With objReg
                If .State = ADODB.ObjectStateEnum.adStateOpen Then
                    If .RecordCount > 0 Then
                        Call CriaCabecalhoCsv()
                        ' When pCaminhoCsv is empty after CriaCabecalhoCsv, the export stops
                        ' before any row is written, and the recordset is closed first.
                        If pCaminhoCsv = "" Then
                            .Close()
                            Exit Sub
                        End If

                        ' The progress bar is started with the total record count. Each record
                        ' then advances it by one, after MoveNext.
                        Call BarraProgresso(pgb, tsslblPerc, tsslblInfo, 0, objReg.RecordCount)
                        While Not .EOF
                            ' Each null field becomes 0 or an empty string, so no cell receives
                            ' DBNull.
                            exc_arq.Worksheets("Plan1").Cells.Item(pintLinha, 0).Value = IIf(IsDBNull(.Fields("id_classificacao_comercial").Value), 0, .Fields("id_classificacao_comercial").Value)
                            exc_arq.Worksheets("Plan1").Cells.Item(pintLinha, 1).Value = IIf(IsDBNull(.Fields("descricao").Value), "", .Fields("descricao").Value)
                            ' Money columns are written as formatted text with two decimals and
                            ' thousands grouping. For example, 1234.5 becomes 1,234.50 under a
                            ' culture using those separators.
                            exc_arq.Worksheets("Plan1").Cells.Item(pintLinha, 2).Value = Format(IIf(IsDBNull(.Fields("pp").Value), 0, .Fields("pp").Value), "#,##0.00")
                            exc_arq.Worksheets("Plan1").Cells.Item(pintLinha, 3).Value = IIf(IsDBNull(.Fields("ti").Value), "", .Fields("ti").Value)
                            exc_arq.Worksheets("Plan1").Cells.Item(pintLinha, 4).Value = IIf(IsDBNull(.Fields("nome").Value), "", .Fields("nome").Value)
                            exc_arq.Worksheets("Plan1").Cells.Item(pintLinha, 5).Value = IIf(IsDBNull(.Fields("cidade").Value), "", .Fields("cidade").Value)
                            exc_arq.Worksheets("Plan1").Cells.Item(pintLinha, 6).Value = IIf(IsDBNull(.Fields("protocolo_sub").Value), 0, .Fields("protocolo_sub").Value)
                            exc_arq.Worksheets("Plan1").Cells.Item(pintLinha, 7).Value = IIf(IsDBNull(.Fields("protocolo").Value), 0, .Fields("protocolo").Value)
                            exc_arq.Worksheets("Plan1").Cells.Item(pintLinha, 8).Value = IIf(IsDBNull(.Fields("zona").Value), "", .Fields("zona").Value)
                            exc_arq.Worksheets("Plan1").Cells.Item(pintLinha, 9).Value = IIf(IsDBNull(.Fields("livro").Value), "", .Fields("livro").Value)
                            exc_arq.Worksheets("Plan1").Cells.Item(pintLinha, 10).Value = IIf(IsDBNull(.Fields("conta").Value), "", .Fields("conta").Value)
                            exc_arq.Worksheets("Plan1").Cells.Item(pintLinha, 11).Value = IIf(IsDBNull(.Fields("grupo").Value), "", .Fields("grupo").Value)
                            ' A null date is replaced by a fixed early timestamp before
                            ' formatting, so the cell always holds a dd/MM/yyyy HH:mm:ss string.
                            exc_arq.Worksheets("Plan1").Cells.Item(pintLinha, 12).Value = Format(IIf(IsDBNull(.Fields("data_inicial").Value), "1900-01-01 00:00:01", .Fields("data_inicial").Value), "dd/MM/yyyy HH:mm:ss")
                            exc_arq.Worksheets("Plan1").Cells.Item(pintLinha, 13).Value = Format(IIf(IsDBNull(.Fields("data_termino").Value), "1900-01-01 00:00:01", .Fields("data_termino").Value), "dd/MM/yyyy HH:mm:ss")
                            ' Columns 14 to 16 are always filled with 0.
                            exc_arq.Worksheets("Plan1").Cells.Item(pintLinha, 14).Value = 0
                            exc_arq.Worksheets("Plan1").Cells.Item(pintLinha, 15).Value = 0
                            exc_arq.Worksheets("Plan1").Cells.Item(pintLinha, 16).Value = 0
                            exc_arq.Worksheets("Plan1").Cells.Item(pintLinha, 17).Value = Format(IIf(IsDBNull(.Fields("eusd").Value), 0, .Fields("eusd").Value), "#,##0.00")
                            exc_arq.Worksheets("Plan1").Cells.Item(pintLinha, 18).Value = Format(IIf(IsDBNull(.Fields("pp").Value), 0, .Fields("pp").Value), "#,##0.00")
                            exc_arq.Worksheets("Plan1").Cells.Item(pintLinha, 19).Value = Format(IIf(IsDBNull(.Fields("pv").Value), 0, .Fields("pv").Value), "#,##0.00")
                            exc_arq.Worksheets("Plan1").Cells.Item(pintLinha, 20).Value = Format(IIf(IsDBNull(.Fields("valor").Value), 0, .Fields("valor").Value), "#,##0.00")

                            pintLinha += 1
                            .MoveNext()
                            Call BarraProgresso(pgb, tsslblPerc, tsslblInfo, 1, 0)
                        End While

                        ' The sheet is saved as semicolon-delimited CSV to the folder and file
                        ' name joined with a backslash.
                        exc_arq.SaveCsv(String.Concat(pCaminhoCsv, "\", pNomeArquivo), CsvType.SemicolonDelimited)
                        ' The saved file is read back and rewritten with Encoding.UTF8. That
                        ' rewrite stores the text as UTF-8 with a byte order mark.
                        File.WriteAllText(String.Concat(pCaminhoCsv, "\", pNomeArquivo), File.ReadAllText(String.Concat(pCaminhoCsv, "\", pNomeArquivo)), Encoding.UTF8)
                        MsgBox("Arquivo CSV gerado com sucesso!", MsgBoxStyle.Information, pstrSistema)
                    Else
                        MessageBox.Show("Sem dados para exportar, tente outros filtros, ou clique em processar!", strTituloMensagem, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    End If
                    ' The recordset is closed after both the export path and the empty-result
                    ' path.
                    Call .Close()
                End If
            End With
        End If
    End Sub
End Class

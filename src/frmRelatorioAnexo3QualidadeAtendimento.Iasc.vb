' Exports the month's quality-of-service indicators held in tmp_relatorio_atendimento, either as
' an XML indicator file or as a semicolon-delimited CSV. The XML routine walks the report rows of
' the chosen model and expands each row through anexoiii_xml into indicador elements. It then
' marks the month as exported in anexoiii_os. The CSV button picks one of two routines by
' chk_IASC: a month-range routine that totals anexoiii_os per iasc_tabela_2 interval, or a
' single-month routine that copies the report table. Both CSV routines must call
' CriaCabecalhoCsvIASC first, which sets the form fields exc_arq, pNomeArquivo and pCaminhoCsv;
' they then fill rows through pintLinha.
Option Explicit On

Imports ADODB
Imports System.IO
Imports GemBox.Spreadsheet
Imports Modulos

Partial Public Class frmRelatorioAnexo3QualidadeAtendimento
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Builds the whole XML document in memory, one indicador element per anexoiii_xml mapping of
    ''' each report row, and writes it only after every row has been read. Any exception lands in
    ''' the Catch, so a failure before the write leaves no file and no month flagged.
    ''' </summary>
    Private Sub ExportaDadosXML()
        Dim datExportacao As DateTime
        Dim strCodigoConcessionario As String = ""
        Dim strSiglaConcessionario As String = ""
        Dim strDiretorio As String = ""
        Dim strCaminho As String = ""
        Dim strNomeArquivo As String = ""
        Dim strDados As String = ""
        Dim strIdentacao As String = "   "
        Dim strXml As String = ""

        Dim strSQL As String = "SELECT * FROM `tmp_relatorio_atendimento` "
        Dim rsTabela1 As New ADODB.Recordset
        Dim rsTabela2 As New ADODB.Recordset
        Dim loIdAnexo3 As Long = 0
        Dim lodblVal As Double = 0
        Dim lostrSiglaColuna As String = ""

        Dim lostrColunaBD As String = ""

        Try
            ' The export date comes from the database server, not the local clock, and it is used
            ' in both the file name and the DataGeracaoArquivo attribute.
            datExportacao = classPrincipal.GetDataHoraMySQL
            strCodigoConcessionario = classPrincipal.GetConfig("aneel.codigo_distribuidora", "0000", classPrincipal.mySqlDataBase, "")
            strSiglaConcessionario = classPrincipal.GetConfig("aneel.sigla_distribuidora", "", classPrincipal.mySqlDataBase, "")

            ' The same registry value is written back after the folder dialog, so the next export
            ' opens in the last folder used.
            strDiretorio = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\WELDAVIK", "CaminhoCsvQualidade", "")
            ' The name is APLTIQ, then the distributor code, then ALTERARINDICADORES_ or
            ' INDICADORES_, then the server date as ddMMyyyy, then _S and the sequence text,
            ' ending in .xml.
            strNomeArquivo = "APLTIQ" & strCodigoConcessionario & IIf(chkXmlAlteracao.Checked, "ALTERARINDICADORES_", "INDICADORES_") & Format(datExportacao, "ddMMyyyy") & "_S" & txtSequencia.Text & ".xml"

            strSQL = "SELECT `id`, `ordem`, `descricao`, `artigo`, `padrao`, `quantidade`, `prazo_medio`, `quantidade_maior`, `valor` "
            strSQL &= "  FROM `tmp_relatorio_atendimento` "
            ' The model id is 1 when chkModAneel is checked and 414 otherwise; the mapping query
            ' below must use the same id.
            strSQL &= " WHERE `id_modelo` = " & IIf(chkModAneel.Checked, 1, 414) & " "
            strSQL &= " ORDER BY `ordem` ASC"

            If classMySQL.Consultar(strSQL, rsTabela1, True, True) Then
                With rsTabela1
                    If .State = ADODB.ObjectStateEnum.adStateOpen Then
                        If .RecordCount > 0 Then
                            ' The bar is sized to the report row count here and advanced once per
                            ' report row at the end of the outer loop.
                            BarraProgresso(pgb, tsslblPerc, tsslblInfo, 0, .RecordCount)

                            If strDiretorio <> "" Then sfd.SelectedPath = strDiretorio
                            ' The dialog opens only when there are rows, so an empty period never
                            ' asks for a folder.
                            sfd.ShowDialog()
                            strCaminho = sfd.SelectedPath

                            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\WELDAVIK", "CaminhoCsvQualidade", strCaminho)

                            strDados = "<?xml version=""1.0"" encoding=""ISO8859-1""?>" & Chr(13) & Chr(10)
                            strDados &= "<TIQ Tipo=""" & IIf(chkXmlAlteracao.Checked, "alterarindicadores", "indicadores") & """ CodigoConcessionario=""" & strCodigoConcessionario & """ Sigla=""" & strSiglaConcessionario & """ DataGeracaoArquivo=""" & Format(datExportacao, "dd/MM/yyyy") & """ Sequencial=""S" & txtSequencia.Text & """>" & Chr(13) & Chr(10)

                            Do While .EOF = False
                                loIdAnexo3 = IIf(IsDBNull(.Fields("id").Value) = True, 0, .Fields("id").Value)

                                ' Each mapping row names an XML index code (id_sigla) and the
                                ' report column (id_coluna) that supplies its value. A report row
                                ' with no mapping adds nothing to the file but still advances the
                                ' progress bar.
                                strSQL = "SELECT `id_sigla`, `id_coluna` "
                                strSQL &= "  FROM `anexoiii_xml` "
                                strSQL &= " WHERE `id_modelo` = " & IIf(chkModAneel.Checked, 1, 414)
                                strSQL &= "   AND `id_anexoiii` = " & loIdAnexo3
                                strSQL &= " ORDER BY `id_anexoiii_cod_xml` ASC"

                                If classMySQL.Consultar(strSQL, rsTabela2, True, True) Then
                                    With rsTabela2
                                        If .State = ADODB.ObjectStateEnum.adStateOpen Then
                                            If .RecordCount > 0 Then
                                                Do While .EOF = False
                                                    lostrSiglaColuna = IIf(IsDBNull(.Fields("id_sigla").Value) = True, "", .Fields("id_sigla").Value)
                                                    lostrColunaBD = IIf(IsDBNull(.Fields("id_coluna").Value) = True, "", .Fields("id_coluna").Value)
                                                    ' id_coluna must be one of the columns selected in
                                                    ' the first query (id, ordem, descricao, artigo,
                                                    ' padrao, quantidade, prazo_medio, quantidade_maior,
                                                    ' valor); any other name fails the Fields lookup and
                                                    ' the Catch reports it.
                                                    lodblVal = IIf(IsDBNull(rsTabela1.Fields(lostrColunaBD).Value) = True, 0, rsTabela1.Fields(lostrColunaBD).Value)

                                                    strDados &= strIdentacao & "<indicador>" & Chr(13) & Chr(10)
                                                    strDados &= strIdentacao & strIdentacao & "<codigo_conjunto/>" & Chr(13) & Chr(10)
                                                    strDados &= strIdentacao & strIdentacao & "<codigo_UC/>" & Chr(13) & Chr(10)
                                                    strDados &= strIdentacao & strIdentacao & "<sigla_indice>" & lostrSiglaColuna & "</sigla_indice>" & Chr(13) & Chr(10)
                                                    strDados &= strIdentacao & strIdentacao & "<valor_indicador>"
                                                    ' Columns whose names start with q are written as
                                                    ' whole numbers. For example, quantidade and
                                                    ' quantidade_maior go out rounded to 0 places, while
                                                    ' prazo_medio and valor go out rounded to 8 places.
                                                    If Strings.Left(lostrColunaBD, 1) = "q" Then
                                                        strDados &= modImpressaoFatwin.Arredondar(lodblVal, 0)
                                                    Else
                                                        ' The rounded text has every "." removed and each
                                                        ' "," turned into ".", so the value always uses a
                                                        ' dot as its decimal separator.
                                                        strDados &= Replace(Replace(modImpressaoFatwin.Arredondar(lodblVal, 8), ".", ""), ",", ".")
                                                    End If

                                                    strDados &= "</valor_indicador>" & Chr(13) & Chr(10)
                                                    ' Month and year come from dtpMesAno as plain
                                                    ' integers, so a single-digit month is written
                                                    ' without a leading zero.
                                                    strDados &= strIdentacao & strIdentacao & "<periodo_competencia>" & dtpMesAno.Value.Month & "</periodo_competencia>" & Chr(13) & Chr(10)
                                                    strDados &= strIdentacao & strIdentacao & "<ano_competencia>" & dtpMesAno.Value.Year & "</ano_competencia>" & Chr(13) & Chr(10)
                                                    strDados &= strIdentacao & "</indicador>" & Chr(13) & Chr(10)

                                                    .MoveNext()
                                                Loop

                                            End If
                                            .Close()
                                        End If
                                    End With
                                End If

                                ' The outer recordset is advanced only after all of its mappings
                                ' have been written, keeping the indicators in report order.
                                rsTabela1.MoveNext()
                                BarraProgresso(pgb, tsslblPerc, tsslblInfo, 1, 0)
                            Loop

                            strDados &= "</TIQ>" & Chr(13) & Chr(10)

                            .Close()

                            If strDados.Trim <> "" Then
                                ' The delete goes through an existing file first; File.Delete does
                                ' nothing when the file is absent.
                                File.Delete(strCaminho & IIf(Strings.Right(strCaminho, 1) = "\", "", "\") & strNomeArquivo)
                                File.WriteAllText(strCaminho & "\" & strNomeArquivo, strDados, System.Text.Encoding.UTF8)
                            End If

                            'Marcar mes como exportado
                            classMySQL.dbConnection.Execute("UPDATE `anexoiii_os` SET `xml_gerado` = 1 WHERE `ano_mes` = " & Format(dtpMesAno.Value, "yyyyMM"))

                            ' This message is shown after the month flag has been set in
                            ' anexoiii_os.
                            MsgBox("Gerado arquivo " & strNomeArquivo & " com sucesso em " & Chr(13) & Chr(10) & strCaminho, MsgBoxStyle.Information, classPrincipal.strTituloMensagem)
                        Else
                            ' Reached when the chosen model has no report rows: no dialog is
                            ' shown, no file is written and the month is not flagged.
                            MsgBox("Não existe dados neste perído, tente outros filtros", MsgBoxStyle.Information, classPrincipal.strTituloMensagem)
                        End If
                    End If
                End With
            End If
        Catch ex As Exception
            MessageBox.Show("Erro: " & ex.Message, classPrincipal.strTituloMensagem, MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' Both recordsets are released here whether the export succeeded or failed.
            rsTabela1 = Nothing
            rsTabela2 = Nothing
        End Try
    End Sub

    Private Sub CarregaComboCidade()
        Dim strSQL As String = ""
        Dim rsRegistro As New ADODB.Recordset

        cmbCidade.Items.Clear()

        strSQL = "SELECT DISTINCT cidade FROM uc "
        If classMySQL.Consultar(strSQL, rsRegistro, True, True) Then
            cmbCidade.Items.Add("Todos")
            Do While rsRegistro.EOF = False
                cmbCidade.Items.Add(rsRegistro.Fields("cidade").Value.ToString)
                rsRegistro.MoveNext()
            Loop
        End If
    End Sub

    ''' <summary>
    ''' chk_IASC selects the month-range CSV; unchecked, only the dtpMesAno month already loaded
    ''' into the report table is exported.
    ''' </summary>
    Private Sub btIasc_Click(sender As Object, e As EventArgs) Handles btIasc.Click
        If chk_IASC.Checked Then
            IASC_NOVO()
        Else
            IASC_VELHO()
        End If

    End Sub

    ''' <summary>
    ''' Writes one CSV row per iasc_tabela_2 interval for every month from dtp_IASC_MesAno_Ini to
    ''' dtp_IASC_MesAno_Fim. Each row totals the anexoiii_os orders of that month whose ordem_a
    ''' matches the interval.
    ''' </summary>
    Private Sub IASC_NOVO()
        Dim lostrCodigo As String = ""
        Dim loIntIntervalo As Integer = 0
        Dim loOrdemEsperada As Integer = 0

        Dim lostrNomeCidade As String = ""
        Dim lostrCodigoCidade As String = ""


        Dim loOrdemRealizada As Double = 0
        Dim loOrdemSeg5 As Double = 0
        Dim liOrdem As Integer = 0
        Dim lbAnexo3 As Boolean = False
        Dim loQtdOrdens As Long = 0
        Dim loQtdFueraPrioridade As Double = 0
        Dim loQtdFueraPrioridadeMaior5 As Long = 0

        Dim loDuracaoReal As Double = 0

        Dim dtStype As String = ""

        Dim rsAno As New ADODB.Recordset

        Dim rsMes As New ADODB.Recordset

        CriaCabecalhoCsvIASC()
        ' An empty pCaminhoCsv means the folder dialog was cancelled, so nothing is queried or
        ' saved.
        If pCaminhoCsv = "" Then Exit Sub

        ' Row 0 holds the header written by CriaCabecalhoCsvIASC, so data starts at row 1.
        pintLinha = 1

        ' The bar has one step per month, counting both ends. For example, a range from month 11
        ' of one year to month 2 of the next gives 3 + 1 = 4 steps.
        modPrincipal.BarraProgresso(pgb, tsslblPerc, tsslblInfo, 0, DateDiff(DateInterval.Month, dtp_IASC_MesAno_Ini.Value.Date, dtp_IASC_MesAno_Fim.Value.Date) + 1)

        ' Both ends become yyyyMM integers so the For loop can count months directly; the year
        ' rollover is handled at the bottom of the loop.
        Dim IIntervaloExibido As Integer = CInt(Convert.ToInt64(Format(dtp_IASC_MesAno_Ini.Value, "yyyyMM")))
        Dim FIntervaloExibido As Integer = CInt(Convert.ToInt64(Format(dtp_IASC_MesAno_Fim.Value, "yyyyMM")))

        For i As Integer = IIntervaloExibido To FIntervaloExibido

            dtStype = "SELECT * FROM `iasc_tabela_2` ORDER BY `id` ASC "
            If classMySQL.Consultar(dtStype, rsAno, True, True) Then
                With rsAno
                    If .State = ADODB.ObjectStateEnum.adStateOpen Then
                        If .RecordCount > 0 Then

                            ' The code and city lookups run again for every month, but within one
                            ' export they return the same values.
                            lostrCodigo = classPrincipal.GetConfig("aneel.codigo_distribuidora", "0000", "", "")
                            ' A numeric code loses its leading zeros, so "0047" is written as 47.
                            If IsNumeric(lostrCodigo) Then lostrCodigo = Convert.ToInt64(lostrCodigo).ToString
                            lostrNomeCidade = classPrincipal.GetValorCampoTabela("cidade", "empresa", "id_empresa = " & classPrincipal.intIdEmpresa, "", True, "").ToString.ToUpper
                            lostrCodigoCidade = classPrincipal.GetValorCampoTabela("cod_cidade", "empresa", "id_empresa = " & classPrincipal.intIdEmpresa, "", True, "")

                            Do While .EOF = False
                                loIntIntervalo = IIf(IsDBNull(.Fields("id").Value) = True, 0, .Fields("id").Value)
                                loOrdemEsperada = IIf(IsDBNull(.Fields("ordem_a").Value) = True, "", .Fields("ordem_a").Value)
                                lbAnexo3 = IIf(IsDBNull(.Fields("anexo3").Value) = True, False, .Fields("anexo3").Value)

                                ' The totals are reset for every interval, so an interval whose
                                ' anexo3 flag is off is still written, with zero values.
                                loQtdOrdens = 0
                                loQtdFueraPrioridade = 0
                                loQtdFueraPrioridadeMaior5 = 0
                                loDuracaoReal = 0

                                If lbAnexo3 = True Then
                                    'Pesquisa do mes na tabela de analise
                                    dtStype = "SELECT `id`, `ano_mes`, `id_classificacao_comercial`, `pp`, `pv`, `valor`, `ordem_a` "
                                    dtStype &= " FROM `anexoiii_os` "
                                    ' The query is filtered by the loop month i and the interval's
                                    ' ordem_a, so each row covers one month and one interval only.
                                    dtStype &= " WHERE `ano_mes` = " & i
                                    dtStype &= "   AND `ordem_a` = " & loOrdemEsperada

                                    If classMySQL.Consultar(dtStype, rsMes, True, True) Then
                                        With rsMes
                                            If .State = ADODB.ObjectStateEnum.adStateOpen Then
                                                If .RecordCount > 0 Then
                                                    Do While .EOF = False
                                                        loOrdemRealizada = IIf(IsDBNull(.Fields("pp").Value) = True, 0, .Fields("pp").Value)
                                                        loOrdemSeg5 = IIf(IsDBNull(.Fields("pv").Value) = True, 0, .Fields("pv").Value)
                                                        loDuracaoReal += IIf(IsDBNull(.Fields("valor").Value) = True, 0, .Fields("valor").Value)

                                                        loQtdOrdens += 1
                                                        loQtdFueraPrioridade += loOrdemSeg5

                                                        ' Orders are counted as out of deadline when pv
                                                        ' exceeds pp, which fills the "Quantidade Fora do
                                                        ' Prazo" column. For example, with pp 5 and pv
                                                        ' values 2, 4 and 9, the count is 1.
                                                        If loOrdemSeg5 > loOrdemRealizada Then
                                                            loQtdFueraPrioridadeMaior5 += 1
                                                        End If

                                                        .MoveNext()
                                                    Loop
                                                End If
                                                .Close()
                                            End If

                                        End With
                                    End If

                                    ' This turns the pv sum into an average; with no orders the
                                    ' divisor is 1, so the average stays 0. For example, pv values
                                    ' 2, 4 and 9 give 15 / 3 = 5.00.
                                    loQtdFueraPrioridade = loQtdFueraPrioridade / IIf(loQtdOrdens > 0, loQtdOrdens, 1)
                                End If
                                With exc_arq.Worksheets("Plan1")

                                    .Cells(pintLinha, 0).Value = lostrCodigo
                                    ' Year and month are cut from the yyyyMM loop value: the first
                                    ' four digits give the year and the last two give the month.
                                    .Cells(pintLinha, 1).Value = Convert.ToInt64(Strings.Left(i, 4))
                                    .Cells(pintLinha, 2).Value = Convert.ToInt64(Strings.Right(i, 2))
                                    .Cells(pintLinha, 3).Value = lostrNomeCidade
                                    .Cells(pintLinha, 4).Value = lostrCodigoCidade
                                    .Cells(pintLinha, 5).Value = loIntIntervalo
                                    .Cells(pintLinha, 6).Value = loQtdOrdens
                                    ' Both decimal columns are stored as formatted text using the
                                    ' current culture's separators, not as numbers.
                                    .Cells(pintLinha, 7).Value = Format(loQtdFueraPrioridade, "#,##0.00")
                                    .Cells(pintLinha, 8).Value = loQtdFueraPrioridadeMaior5
                                    .Cells(pintLinha, 9).Value = Format(loDuracaoReal, "#,##0.00")

                                End With

                                pintLinha += 1

                                .MoveNext()
                            Loop
                        End If
                        .Close()
                    End If
                End With
            End If
            ' After month 12, i becomes the next year followed by 00, and the Next step of 1 lands
            ' on month 01 of that year. Without this, i would run through impossible months 13 to
            ' 99.
            If Strings.Right(i, 2) = 12 Then
                i = Convert.ToInt64(Strings.Left(i, 4) + 1 & "00")
            End If
            modPrincipal.BarraProgresso(pgb, tsslblPerc, tsslblInfo, 1, 0)
        Next

        ' GemBox writes the file first; the next line reads it back and rewrites it with
        ' Encoding.UTF8, which in .NET adds a byte-order mark.
        exc_arq.SaveCsv(pCaminhoCsv & "\" & pNomeArquivo, CsvType.SemicolonDelimited)

        File.WriteAllText(pCaminhoCsv & "\" & pNomeArquivo, File.ReadAllText(pCaminhoCsv & "\" & pNomeArquivo), System.Text.Encoding.UTF8)

        MsgBox("Arquivo CSV gerado com sucesso!", MsgBoxStyle.Information, classPrincipal.pstrSistema)
    End Sub

    ''' <summary>
    ''' Starts a new workbook with the IASC header row, names the file and asks for the folder. Both
    ''' IASC routines write from row 1 and save to pCaminhoCsv
    ''' and pNomeArquivo.
    ''' </summary>
    Private Sub CriaCabecalhoCsvIASC()
        ' A new ExcelFile replaces any workbook from an earlier run, so old rows never carry over
        ' into a new export.
        exc_arq = New ExcelFile
        exc_arq.Worksheets.Add("Plan1")

        exc_arq.Worksheets("Plan1").Cells(0, 0).Value = "Código Empresa"
        exc_arq.Worksheets("Plan1").Cells(0, 1).Value = "Ano"
        exc_arq.Worksheets("Plan1").Cells(0, 2).Value = "Mes"
        exc_arq.Worksheets("Plan1").Cells(0, 3).Value = "Municipio"
        exc_arq.Worksheets("Plan1").Cells(0, 4).Value = "IBGE"
        exc_arq.Worksheets("Plan1").Cells(0, 5).Value = "Intervalo"
        exc_arq.Worksheets("Plan1").Cells(0, 6).Value = "Quantidade"
        exc_arq.Worksheets("Plan1").Cells(0, 7).Value = "Prazo Médio"
        exc_arq.Worksheets("Plan1").Cells(0, 8).Value = "Quantidade Fora do Prazo"
        exc_arq.Worksheets("Plan1").Cells(0, 9).Value = "Valor"

        ' The period goes into the name only when chk_IASC is checked; otherwise the server time
        ' names the file.
        If chk_IASC.Checked Then
            pNomeArquivo = "IASC-ANEXOIII_" & Format(dtp_IASC_MesAno_Ini.Value.Date, "yyyyMM") & "_" & Format(dtp_IASC_MesAno_Fim.Value.Date, "yyyyMM") & ".csv"
        Else
            pNomeArquivo = "IASC-ANEXOIII_" & Format(classPrincipal.GetDataHoraMySQL(), "yyyyMMddHHmmss") & ".csv"
        End If

        ' Cancelling clears pCaminhoCsv, and both callers test for that value to stop before
        ' writing anything.
        If sfd.ShowDialog() <> DialogResult.OK Then
            pCaminhoCsv = ""
            Exit Sub
        End If
        pCaminhoCsv = sfd.SelectedPath
    End Sub

    ''' <summary>
    ''' Without the IASC period, writes the month of dtpMesAno as the grid shows it: one CSV row per
    ''' line of the chosen model, in report order. Pesquisar must have totalled the month first.
    ''' </summary>
    Private Sub IASC_VELHO()
        Dim lostrCodigo As String = classPrincipal.GetConfig("aneel.codigo_distribuidora", "0000", "", "")
        Dim lostrNomeCidade As String = classPrincipal.GetValorCampoTabela("cidade", "empresa", "id_empresa = " & classPrincipal.intIdEmpresa, "", True, "").ToString.ToUpper
        Dim lostrCodigoCidade As String = classPrincipal.GetValorCampoTabela("cod_cidade", "empresa", "id_empresa = " & classPrincipal.intIdEmpresa, "", True, "")
        Dim rsLinhas As ADODB.Recordset

        ' A numeric code loses its leading zeros, the same way IASC_NOVO handles it.
        If IsNumeric(lostrCodigo) Then lostrCodigo = Convert.ToInt64(lostrCodigo).ToString

        CriaCabecalhoCsvIASC()
        If pCaminhoCsv = "" Then Exit Sub
        pintLinha = 1

        ' The model id is passed as a query parameter and follows the same 1 or 414 choice as the
        ' XML export, so the CSV matches the model shown in the grid.
        rsLinhas = classMySQL.ExecutarParametros("SELECT `ordem`, `quantidade`, `prazo_medio`, `quantidade_maior`, `valor` FROM `tmp_relatorio_atendimento` WHERE `id_modelo` = ? ORDER BY `ordem`", IIf(chkModAneel.Checked, 1, 414))
        Do While Not rsLinhas.EOF
            With exc_arq.Worksheets("Plan1")
                .Cells(pintLinha, 0).Value = lostrCodigo
                .Cells(pintLinha, 1).Value = dtpMesAno.Value.Year
                .Cells(pintLinha, 2).Value = dtpMesAno.Value.Month
                .Cells(pintLinha, 3).Value = lostrNomeCidade
                .Cells(pintLinha, 4).Value = lostrCodigoCidade
                ' Here the Intervalo column takes the report row's ordem, not an iasc_tabela_2 id.
                .Cells(pintLinha, 5).Value = rsLinhas.Fields("ordem").Value
                .Cells(pintLinha, 6).Value = IIf(IsDBNull(rsLinhas.Fields("quantidade").Value), 0, rsLinhas.Fields("quantidade").Value)
                ' Null totals become 0, and the decimal columns are formatted as text, just as in
                ' IASC_NOVO.
                .Cells(pintLinha, 7).Value = Format(IIf(IsDBNull(rsLinhas.Fields("prazo_medio").Value), 0, rsLinhas.Fields("prazo_medio").Value), "#,##0.00")
                .Cells(pintLinha, 8).Value = IIf(IsDBNull(rsLinhas.Fields("quantidade_maior").Value), 0, rsLinhas.Fields("quantidade_maior").Value)
                .Cells(pintLinha, 9).Value = Format(IIf(IsDBNull(rsLinhas.Fields("valor").Value), 0, rsLinhas.Fields("valor").Value), "#,##0.00")
            End With
            pintLinha += 1
            rsLinhas.MoveNext()
        Loop
        rsLinhas.Close()

        exc_arq.SaveCsv(pCaminhoCsv & "\" & pNomeArquivo, CsvType.SemicolonDelimited)
        ' The saved CSV is rewritten with UTF-8 encoding, the same way IASC_NOVO handles it.
        File.WriteAllText(pCaminhoCsv & "\" & pNomeArquivo, File.ReadAllText(pCaminhoCsv & "\" & pNomeArquivo), System.Text.Encoding.UTF8)

        MsgBox("Arquivo CSV gerado com sucesso!", MsgBoxStyle.Information, classPrincipal.pstrSistema)
    End Sub

End Class

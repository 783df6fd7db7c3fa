' Builds the Anexo III service-quality report for the month chosen in dtpMesAno, and sends the
' compensations it yields to billing. tsbProcessar_Click deletes the month's rows and walks the
' model-414 lines of `anexoiii`. For each line, ProcessaLinha selects the orders concluded in that
' month. InsereDados then writes each order to `anexoiii_os` with its elapsed time, EUSD and
' compensation value, and adds an `anexoiii_ressarcimento` row when the value is positive.
' TotalizaGrade adds up `anexoiii_os` by ordem_a and ordem_b into the model-414 and model-1 rows
' of `tmp_relatorio_atendimento`, and the grid shows those rows. tsbPesquisar_Click only totals
' again, so the month must have been processed first. tsbRessarcir_Click copies unsent
' compensations into the billing database's `convenios` table.
Imports GemBox
Imports GemBox.Spreadsheet
Imports Modulos
Imports Apoio
Imports System.Xml

Partial Public Class frmRelatorioAnexo3QualidadeAtendimento
    Inherits System.Windows.Forms.Form

#Region " Rotinas e Funções do Programa "

    ''' <summary>
    ''' Returns True only when the deadline alngPP is positive and the elapsed quantity from
    ''' GetQuantidadeHorasOuDias is strictly greater than it. A zero or negative deadline therefore
    ''' never counts as late. Unlike InsereDados, this compares the elapsed quantity without
    ''' truncating it.
    ''' </summary>
    Private Function VerificaForaPrazo(ByVal adteSol As Date, ByVal adteCon As Date, ByVal astrPad As String, ByVal alngPP As Long)
        Dim dblPV As Double = 0
        Dim blnReturn As Boolean = False

        dblPV = GetQuantidadeHorasOuDias(adteSol, adteCon, astrPad)
        If alngPP > 0 Then
            If alngPP < dblPV Then
                blnReturn = True
            End If
        End If

        Return blnReturn

    End Function

    ''' <summary>
    ''' Doubles backslashes before escaping single quotes, so the backslash added before a quote is
    ''' not doubled again. For example, a'b\c becomes a\'b\\c. Nothing becomes an empty string, so
    ''' the SQL literal is still well formed.
    ''' </summary>
    Private Function EscapaTextoMySql(ByVal astrTexto As String) As String
        If astrTexto Is Nothing Then Return ""
        Return astrTexto.Replace("\", "\\").Replace("'", "\'")
    End Function

    ''' <summary>
    ''' Writes one service order to `anexoiii_os` under the report line that astrCri identifies.
    ''' When the computed compensation is positive, it also writes the order's row in
    ''' `anexoiii_ressarcimento`. Any exception is shown in a message box and not rethrown, so the
    ''' caller's loop goes on with the next order.
    ''' </summary>
    Private Sub InsereDados(ByVal astrCla As String, ByVal astrDcl As String, ByVal adblPro As Double, ByVal aintSub As Integer, ByVal adblSeq As Double, _
                            ByVal adteSol As Date, ByVal adteCon As Date, ByVal astrNom As String, ByVal astrTi As String, ByVal alngUcI As Long, _
                            ByVal alngCoI As Long, ByVal astrZlc As String, ByVal astrGru As String, ByVal alngPP As Long, ByVal astrCri As String, _
                            ByVal alngUid As Long, ByVal alngCid As Long, ByVal astrPad As String)
        Dim strSQL As String = ""
        Dim intOrdemA As Integer = 0
        Dim intOrdemB As Integer = 0
        Dim dblPV As Double = 0
        Dim dblPVb As Double = 0
        Dim dblEUSD As Double = 0
        Dim dblEUSDb As Double = 0
        Dim dblValor As Double = 0
        Dim dblValorb As Double = 0
        Dim blnJaExiste As Boolean = False
        Dim clnRst As New ADODB.Recordset

        Try
            ' ordem_a and ordem_b are the positions of this line in model 414 and in model 1.
            ' TotalizaGrade groups by them to fill both models' grid rows. A line missing from a
            ' model gets 0.
            intOrdemA = GetValorCampoTabela("ordem", "anexoiii", astrCri & " AND `id_modelo` = 414 ", 0)
            intOrdemB = GetValorCampoTabela("ordem", "anexoiii", astrCri & " AND `id_modelo` = 1 ", 0)

            dblPV = GetQuantidadeHorasOuDias(adteSol, adteCon, astrPad)
            ' Outside the "HS" pattern, an elapsed quantity of 0 is counted as 1. This also covers
            ' orders whose request date fell back to the conclusion date in ProcessaLinha's query.
            If (astrPad <> "HS") And (dblPV = 0) Then
                dblPV = 1
            End If
            ' astrZlc is split after its dots are removed: the first 3 characters are the zone,
            ' characters 4 and 5 the book, and the last 6 the account. For example, 123.45.678901
            ' gives 123, 45 and 678901. The same split is repeated for both tables below.
            dblEUSD = CalcCM(Format(adteCon, "MMyyyy"), Microsoft.VisualBasic.Left(astrZlc.Replace(".", ""), 3), Mid(astrZlc.Replace(".", ""), 4, 2), Microsoft.VisualBasic.Right(astrZlc.Replace(".", ""), 6), astrGru, 1, 6, 12, 1, alngUid, _
                             alngCid)
            ' A value arises only for a positive deadline that is below the truncated elapsed
            ' quantity. Example: EUSD 146, PV 10, PP 5 gives 146 / 730 × 10 / 5 × 100 = 40. The
            ' result is capped at 10 × EUSD (1460 here) and rounded to 2 decimals.
            If alngPP > 0 Then
                If alngPP < Truncate(dblPV, 0) Then
                    dblValor = dblEUSD / 730 * dblPV / alngPP * 100
                    If dblValor > (dblEUSD * 10) Then
                        dblValor = dblEUSD * 10
                    End If
                    dblValor = Arredondar(dblValor, 2)
                End If
            End If

            blnJaExiste = False
            ' Only class 20.08 looks for an existing row with the same month, class, both orders
            ' and protocol/sub/sequence. A match keeps the larger of each of pv, eusd and valor
            ' and turns the write into an UPDATE. All other classes always insert.
            If astrCla = "20.08" Then
                strSQL = "SELECT * FROM `anexoiii_os` " & _
                         " WHERE `ano_mes` = " & Format(dtpMesAno.Value, "yyyyMM") & _
                         "   AND `id_classificacao_comercial` = '" & EscapaTextoMySql(astrCla) & "' " & _
                         "   AND `ordem_a` = " & intOrdemA & _
                         "   AND `ordem_b` = " & intOrdemB & _
                         "   AND `protocolo` = " & adblPro & _
                         "   AND `protocolo_sub` = " & aintSub & _
                         "   AND `sequencia_os` = " & adblSeq
                If classMySQL.Consultar(strSQL, clnRst, True) Then
                    With clnRst
                        If .State = ADODB.ObjectStateEnum.adStateOpen Then
                            If .RecordCount > 0 Then
                                dblPVb = IIf(IsDBNull(!pv.Value), 0, !pv.Value)
                                dblEUSDb = IIf(IsDBNull(!eusd.Value), 0, !eusd.Value)
                                dblValorb = IIf(IsDBNull(!valor.Value), 0, !valor.Value)

                                If dblPV < dblPVb Then dblPV = dblPVb
                                If dblEUSD < dblEUSDb Then dblEUSD = dblEUSDb
                                If dblValor < dblValorb Then dblValor = dblValorb

                                blnJaExiste = True
                            End If
                            .Close()
                        End If
                    End With
                End If
            End If
            ' INSERT and UPDATE share the same SET list, using MySQL's INSERT … SET form. Only the
            ' UPDATE gets the WHERE clause appended after the list.
            If blnJaExiste = False Then
                strSQL = "INSERT INTO "
            Else
                strSQL = "UPDATE "
            End If
            strSQL &= " `anexoiii_os` SET "
            strSQL &= " `ano_mes` = " & Format(dtpMesAno.Value, "yyyyMM") & ", "
            strSQL &= " `id_classificacao_comercial` = '" & EscapaTextoMySql(astrCla) & "', "
            strSQL &= " `descricao` = '" & EscapaTextoMySql(astrDcl) & "', "
            strSQL &= " `protocolo` = " & adblPro & ", "
            strSQL &= " `protocolo_sub` = " & aintSub & ", "
            strSQL &= " `sequencia_os` = " & adblSeq & ", "

            strSQL &= " `data_inicial` = '" & SetDateMySql(adteSol) & "', "
            strSQL &= " `data_termino` = '" & SetDateMySql(adteCon) & "', "

            strSQL &= " `nome` = '" & EscapaTextoMySql(astrNom) & "', "
            strSQL &= " `ti` = '" & EscapaTextoMySql(astrTi) & "', "
            strSQL &= " `id_uc` = " & alngUcI & ", "
            strSQL &= " `id_consumidor` = " & alngCoI & ", "
            strSQL &= " `zona` = '" & EscapaTextoMySql(Microsoft.VisualBasic.Left(astrZlc.Replace(".", ""), 3)) & "', "
            strSQL &= " `livro` = '" & EscapaTextoMySql(Mid(astrZlc.Replace(".", ""), 4, 2)) & "', "
            strSQL &= " `conta` = '" & EscapaTextoMySql(Microsoft.VisualBasic.Right(astrZlc.Replace(".", ""), 6)) & "', "
            strSQL &= " `grupo` = '" & EscapaTextoMySql(astrGru) & "', "
            strSQL &= " `pp` = " & alngPP & ", "
            ' CStr follows the current culture, so a decimal comma is replaced with a dot for
            ' MySQL. For example, 12,5 is written as 12.5.
            strSQL &= " `pv` = " & CStr(dblPV).Replace(",", ".") & ", "
            strSQL &= " `eusd` = " & CStr(dblEUSD).Replace(",", ".") & ", "
            strSQL &= " `valor` = " & CStr(dblValor).Replace(",", ".") & ", "
            strSQL &= " `ordem_a` = " & intOrdemA & ", "
            strSQL &= " `ordem_b` = " & intOrdemB & " "
            If blnJaExiste = True Then
                strSQL &= " WHERE `ano_mes` = " & Format(dtpMesAno.Value, "yyyyMM") & _
                          "   AND `id_classificacao_comercial` = '" & EscapaTextoMySql(astrCla) & "' " & _
                          "   AND `ordem_a` = " & intOrdemA & _
                          "   AND `ordem_b` = " & intOrdemB & _
                          "   AND `protocolo` = " & adblPro & _
                          "   AND `protocolo_sub` = " & aintSub & _
                          "   AND `sequencia_os` = " & adblSeq
            End If
            dbConnection.Execute(strSQL)

            ' One compensation row is kept per month, consumer, UC and order sequence. A repeated
            ' order updates that row instead of adding another.
            blnJaExiste = False
            If dblValor > 0 Then

                strSQL = "SELECT * FROM `anexoiii_ressarcimento` "
                strSQL &= " WHERE `anomes`        = " & Format(dtpMesAno.Value, "yyyyMM") & " "
                strSQL &= "   AND `id_consumidor` = " & alngCoI & " "
                strSQL &= "   AND `id_uc`         = " & alngUcI & " "
                strSQL &= "   AND `sequencia_os`  = " & adblSeq & " "
                strSQL &= "LIMIT 0, 1 "

                If classMySQL.Consultar(strSQL, clnRst, True) Then
                    With clnRst
                        If .State = ADODB.ObjectStateEnum.adStateOpen Then
                            If .RecordCount = 0 Then
                                blnJaExiste = False
                            Else
                                blnJaExiste = True
                            End If
                            .Close()
                        End If
                    End With
                End If

                If blnJaExiste = False Then
                    strSQL = "INSERT INTO  "
                Else
                    strSQL = "UPDATE  "
                End If
                strSQL &= " `anexoiii_ressarcimento` SET "
                strSQL &= "  `anomes`             = " & Format(dtpMesAno.Value, "yyyyMM") & ", "
                strSQL &= "  `id_consumidor`      = " & alngCoI & ", "
                strSQL &= "  `id_uc`              = " & alngUcI & ", "
                strSQL &= "  `sequencia_os`       = " & adblSeq & ", "

                strSQL &= "  `cons_id`            = " & alngCid & ", "
                strSQL &= "  `unid_id`            = " & alngUid & ", "

                strSQL &= "  `zona`               = '" & EscapaTextoMySql(Microsoft.VisualBasic.Left(astrZlc.Replace(".", ""), 3)) & "', "
                strSQL &= "  `livro`              = '" & EscapaTextoMySql(Mid(astrZlc.Replace(".", ""), 4, 2)) & "', "
                strSQL &= "  `conta`              = '" & EscapaTextoMySql(Microsoft.VisualBasic.Right(astrZlc.Replace(".", ""), 6)) & "', "

                ' The billing code is fixed at 9070000041. Its description is read from `codigo`,
                ' with a placeholder text when it is not found.
                strSQL &= "  `id_codigo`          = 9070000041, "
                strSQL &= "  `descricao`          = '" & EscapaTextoMySql(GetValorCampoTabela("`descricao`", "`codigo`", "`id` = 9070000041", "<DESCRIÇÃO NÃO LOCALIZADA>").ToString()) & "', "
                strSQL &= "  `valor`              = " & SetDoubleMySql(dblValor) & ", "
                strSQL &= "  `referencia`         = '" & Format(dtpMesAno.Value, "MM/yyyy") & "', "
                strSQL &= "  `id_usuario`         = " & usuario.id & ", "
                strSQL &= "  `data_hora_usuario`  = CURRENT_TIMESTAMP(), "
                strSQL &= "  `id_class_comercial` = '" & EscapaTextoMySql(astrCla) & "', "
                strSQL &= "  `descr_class_comercial` = '" & EscapaTextoMySql(astrDcl) & "', "
                strSQL &= "  `protocolo`          = " & adblPro & ", "
                strSQL &= "  `sub_protocolo`      = " & aintSub & ", "
                ' Both the INSERT and the UPDATE write `enviado` = 0, so a matched row is left
                ' marked as not sent, whatever it held before.
                strSQL &= "  `enviado`            = 0 "
                If blnJaExiste = True Then
                    strSQL &= " WHERE `anomes`        = " & Format(dtpMesAno.Value, "yyyyMM") & " "
                    strSQL &= "   AND `id_consumidor` = " & alngCoI & " "
                    strSQL &= "   AND `id_uc`         = " & alngUcI & " "
                    strSQL &= "   AND `sequencia_os`  = " & adblSeq & " "
                End If
                classMySQL.Executar(strSQL, True, True)

                ' Enables the send button as soon as any compensation is written during
                ' processing.
                tsbRessarcir.Enabled = True

            End If

        Catch Exp As Exception
            MessageBox.Show("Erro: " & Exp.Message, strTituloMensagem, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Recomputes the grid totals from `anexoiii_os` for the month, optionally limited to one city.
    ''' tmp_relatorio_atendimento must already hold one row per model and ordem, because only UPDATE
    ''' statements are run against it.
    ''' </summary>
    Private Sub TotalizaGrade()
        Dim strSQL As String = ""
        Dim strSQL1 As String = ""
        Dim strSQL2 As String = ""
        Dim clnRst As New ADODB.Recordset

        ' A city index of -1 (none) or 0 aggregates every UC. Any other index joins `uc` and
        ' filters on the city text, escaped the same way as EscapaTextoMySql.
        If cmbCidade.SelectedIndex = -1 Or cmbCidade.SelectedIndex = 0 Then
            ' prazo_medio is the plain mean of pv, so pv values 2, 3 and 5 give 10 / 3 = 3.33.
            ' qtde_maior counts the orders with a positive compensation value.
            strSQL1 = "SELECT ordem_a, COUNT(*) qtde, ROUND((SUM(pv)/COUNT(*)),2) prazo_medio, SUM(IF(valor>0,1,0)) qtde_maior, SUM(valor) valor FROM `anexoiii_os` WHERE `ano_mes` = " & Format(dtpMesAno.Value, "yyyyMM") & " GROUP BY ordem_a "
            strSQL2 = "SELECT ordem_b, COUNT(*) qtde, ROUND((SUM(pv)/COUNT(*)),2) prazo_medio, SUM(IF(valor>0,1,0)) qtde_maior, SUM(valor) valor FROM `anexoiii_os` WHERE `ano_mes` = " & Format(dtpMesAno.Value, "yyyyMM") & " GROUP BY ordem_b "
        Else
            strSQL1 = "SELECT ordem_a, COUNT(*) qtde, ROUND((SUM(pv)/COUNT(*)),2) prazo_medio, SUM(IF(valor>0,1,0)) qtde_maior, SUM(valor) valor " & _
                      "FROM `anexoiii_os`, uc WHERE anexoiii_os.`id_uc` = uc.`id` and uc.cidade = '" & cmbCidade.Text.Replace("\", "\\").Replace("'", "\'") & "' and `ano_mes` = " & Format(dtpMesAno.Value, "yyyyMM") & " GROUP BY ordem_a "
            strSQL2 = "SELECT ordem_b, COUNT(*) qtde, ROUND((SUM(pv)/COUNT(*)),2) prazo_medio, SUM(IF(valor>0,1,0)) qtde_maior, SUM(valor) valor " & _
                      "FROM `anexoiii_os`, uc WHERE anexoiii_os.`id_uc` = uc.`id` and uc.cidade = '" & cmbCidade.Text.Replace("\", "\\").Replace("'", "\'") & "' and `ano_mes` = " & Format(dtpMesAno.Value, "yyyyMM") & " GROUP BY ordem_b "
        End If

        Try
            ' Every total is zeroed first, so indicators with no orders in the chosen month or
            ' city do not keep totals from an earlier search.
            dbConnection.Execute("UPDATE `tmp_relatorio_atendimento` SET `quantidade`=0,`prazo_medio` =0,`quantidade_maior` =0,`valor` = 0")

            ' The ordem_a totals fill the model-414 rows.
            If classMySQL.Consultar(strSQL1, clnRst, True) Then
                With clnRst
                    If .State = ADODB.ObjectStateEnum.adStateOpen Then
                        If .RecordCount >= 1 Then
                            Do While Not (.EOF)
                                strSQL = "UPDATE `tmp_relatorio_atendimento` SET "
                                strSQL &= "  `quantidade` =" & IIf(IsDBNull(clnRst!qtde.Value), 0, clnRst!qtde.Value) & ", "
                                strSQL &= "  `prazo_medio` =" & SetDoubleMySql(IIf(IsDBNull(clnRst!prazo_medio.Value), 0, clnRst!prazo_medio.Value)) & ", "
                                strSQL &= "  `quantidade_maior` =" & IIf(IsDBNull(clnRst!qtde_maior.Value), 0, clnRst!qtde_maior.Value) & ", "
                                strSQL &= "  `valor` = " & SetDoubleMySql(IIf(IsDBNull(clnRst!valor.Value), 0, clnRst!valor.Value)) & " "
                                strSQL &= " WHERE `id_modelo` = 414 "
                                strSQL &= "   AND `ordem` = " & IIf(IsDBNull(clnRst!ordem_a.Value), 0, clnRst!ordem_a.Value)

                                dbConnection.Execute(strSQL)

                                clnRst.MoveNext()
                            Loop
                        Else
                            ' No ordem_a group means the month was not processed for this filter.
                            ' The temporary table is recreated and the user is told to process,
                            ' yet the model-1 pass below still runs.
                            CriaTabelaTemporaria()
                            MessageBox.Show("Não foi possível localizar! Favor clique em processar.", strTituloMensagem, MessageBoxButtons.OK, MessageBoxIcon.Information)
                        End If
                        .Close()
                    End If
                End With
            End If

            ' The same aggregation grouped by ordem_b fills the model-1 rows.
            If classMySQL.Consultar(strSQL2, clnRst, True) Then
                With clnRst
                    If .State = ADODB.ObjectStateEnum.adStateOpen Then
                        If .RecordCount >= 1 Then
                            Do While Not (.EOF)
                                strSQL = "UPDATE `tmp_relatorio_atendimento` SET "
                                strSQL &= "  `quantidade` =" & IIf(IsDBNull(clnRst!qtde.Value), 0, clnRst!qtde.Value) & ", "
                                strSQL &= "  `prazo_medio` =" & SetDoubleMySql(IIf(IsDBNull(clnRst!prazo_medio.Value), 0, clnRst!prazo_medio.Value)) & ", "
                                strSQL &= "  `quantidade_maior` =" & IIf(IsDBNull(clnRst!qtde_maior.Value), 0, clnRst!qtde_maior.Value) & ", "
                                strSQL &= "  `valor` = " & SetDoubleMySql(IIf(IsDBNull(clnRst!valor.Value), 0, clnRst!valor.Value)) & " "
                                strSQL &= " WHERE `id_modelo` = 1 "
                                strSQL &= "   AND `ordem` = " & IIf(IsDBNull(clnRst!ordem_b.Value), 0, clnRst!ordem_b.Value)

                                dbConnection.Execute(strSQL)

                                clnRst.MoveNext()
                            Loop
                        End If
                        .Close()
                    End If
                End With
            End If
        Catch Exp As Exception
            MessageBox.Show("Erro: " & Exp.Message, strTituloMensagem, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        clnRst = Nothing
    End Sub

    ''' <summary>
    ''' Checked shows the model-1 layout, unchecked the model-414 layout. Both read the totals
    ''' already written by TotalizaGrade.
    ''' </summary>
    Private Sub chkModAneel_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkModAneel.CheckedChanged
        If sender.CheckState = CheckState.Checked Then
            CarregaDataGridView(1)
        Else
            CarregaDataGridView(414)
        End If
    End Sub

    Private Sub tsbFechar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbFechar.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Tipo 0 resets the bar to 0 with Registros as its maximum, and any other Tipo advances it by
    ''' one step. Omitting Registros leaves the maximum at 0, so later steps change nothing. The
    ''' same guard keeps the percentage from ever dividing by zero. Example: value 3 of 8 shows
    ''' Fix(37.5) = 37%. DoEvents lets the status bar repaint inside long loops.
    ''' </summary>
    Private Sub BarraProgresso(ByRef pgbBarraProgresso As ToolStripProgressBar, ByRef Percentural As ToolStripStatusLabel, ByRef Informativo As ToolStripStatusLabel, ByVal Tipo As Integer, Optional ByVal Registros As Double = Nothing)
        With pgbBarraProgresso
            Select Case Tipo
                Case 0
                    .Minimum = 0
                    .Value = .Minimum
                    .Maximum = Registros
                    Percentural.Text = "0%"
                Case Else
                    If .Value < .Maximum Then
                        .Value += 1
                        Percentural.Text = Format(Fix((.Value * 100) / .Maximum), "###0") & "%"
                        Informativo.Text = " Processando " & Format(.Value, StrDup(Len(.Maximum) + 1, "0")) & " até " & .Maximum
                    End If
            End Select
        End With
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Acts only when exactly one row is selected. It opens the order detail for the current row's
    ''' ordem, in the model that matches the checkbox, because ordem values differ between the two
    ''' models.
    ''' </summary>
    Private Sub dwgResultado_CellDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dwgResultado.CellDoubleClick
        If dwgResultado.SelectedRows.Count = 1 Then
            Dim lngAnoMes As Long = Format(dtpMesAno.Value, "yyyyMM")
            Dim intOrdem As Integer = dwgResultado("ordem", dwgResultado.CurrentRow.Index).Value
            Dim intModelo As Integer = IIf(chkModAneel.Checked = True, 1, 414)
            Dim frm As New frmRelatorioAnexo3OS(lngAnoMes, intOrdem, intModelo)
            frm.ShowDialog(Me)
        End If
    End Sub
#End Region

#Region " Botões e Eventos do Menu do Programa "

    ''' <summary>
    ''' Reads data that is already processed: it totals and refreshes the grid without touching
    ''' `anexoiii_os`. Afterwards, the send button is enabled only if the month still has
    ''' compensations with `enviado` = 0.
    ''' </summary>
    Private Sub tsbPesquisar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbPesquisar.Click
        Dim frm As New Apoio.UI.frmAguarde
        frm.Show(Me)

        TotalizaGrade()

        If chkModAneel.Checked = True Then
            CarregaDataGridView(1)
        Else
            CarregaDataGridView(414)
        End If

        frm.Close()

        tsbRessarcir.Enabled = VerificaRegistroTabela("anomes", "anexoiii_ressarcimento", "`anomes` = " & Format(dtpMesAno.Value, "yyyyMM") & " AND `enviado` = 0")
    End Sub

    ''' <summary>
    ''' Processes the month: counts again every service order concluded in it under its Anexo III line
    ''' (anexoiii_os, with InsereDados), keeps the compensations already sent and shows the totals.
    ''' A month whose XML was generated is not processed again.
    ''' </summary>
    Private Sub tsbProcessar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbProcessar.Click
        Dim lngAnoMes As Long = CLng(Format(dtpMesAno.Value, "yyyyMM"))
        Dim rsLinhas As ADODB.Recordset

        ' Once any of the month's rows has `xml_gerado` = 1, the month is locked against
        ' processing. This is the state the export warning describes.
        If VerificaRegistroTabela("ano_mes", "anexoiii_os", "`ano_mes` = " & lngAnoMes & " AND `xml_gerado` = 1") Then
            MsgBox("O arquivo XML deste mês já foi gerado, não é mais possível processar.", vbExclamation, strTituloMensagem)
            Exit Sub
        End If

        Dim frm As New Apoio.UI.frmAguarde
        frm.Show(Me)

        ' The month's orders are rebuilt from scratch. Only unsent compensations are deleted, so
        ' rows already sent stay in `anexoiii_ressarcimento`.
        classMySQL.ExecutarParametros("DELETE FROM `anexoiii_os` WHERE `ano_mes` = ?", lngAnoMes)
        classMySQL.ExecutarParametros("DELETE FROM `anexoiii_ressarcimento` WHERE `enviado` = 0 AND `anomes` = ?", lngAnoMes)
        tsbRessarcir.Enabled = False

        ' Only model-414 lines with a non-empty classification are processed, in their report
        ' order. Model 1 gets its rows through the ordem_b that InsereDados stores.
        rsLinhas = classMySQL.ExecutarParametros("SELECT `id_classificacao_comercial`, `artigo`, `tipo_padrao`, `prazo`, `ti`, `grupo` FROM `anexoiii` WHERE `id_modelo` = 414 AND `id_classificacao_comercial` <> '' ORDER BY `ordem`")
        Do While Not rsLinhas.EOF
            ProcessaLinha(rsLinhas.Fields("id_classificacao_comercial").Value, rsLinhas.Fields("artigo").Value, rsLinhas.Fields("tipo_padrao").Value, rsLinhas.Fields("prazo").Value, rsLinhas.Fields("ti").Value, rsLinhas.Fields("grupo").Value)
            rsLinhas.MoveNext()
        Loop
        rsLinhas.Close()

        TotalizaGrade()
        CarregaDataGridView(IIf(chkModAneel.Checked, 1, 414))
        frm.Close()
    End Sub

    ''' <summary>
    ''' Writes the month's orders of one line: its classification (for art. 197 the whole family "20",
    ''' without scheduling for 5 days and with it for 15), its region and its group, as
    ''' GravaQuantidadesProtocolo selects them.
    ''' </summary>
    Private Sub ProcessaLinha(ByVal pClassComercial As String, ByVal pArtigo As String, ByVal pTipoPadrao As String, ByVal pPrazo As String, ByVal pTi As String, ByVal pGrupo As String)
        ' strCriterio identifies this line in `anexoiii` by class, article, deadline, TI and
        ' group. InsereDados uses it to look up the line's ordem in both models.
        Dim strCriterio As String = "`id_classificacao_comercial` = '" & EscapaTextoMySql(pClassComercial) & "' AND `artigo` = '" & EscapaTextoMySql(pArtigo) & "' AND `prazo` = '" & EscapaTextoMySql(pPrazo) & "' AND `ti` = '" & EscapaTextoMySql(pTi) & "' AND `grupo` = '" & EscapaTextoMySql(pGrupo) & "'"
        ' The window runs from day 1 of the month up to, but not including, day 1 of the next
        ' month. Conclusions at any time on the last day are therefore counted.
        Dim dtmInicio As Date = New Date(dtpMesAno.Value.Year, dtpMesAno.Value.Month, 1)
        Dim rsOS As ADODB.Recordset

        ' For art. 197, the line's class is matched as a two-character family. 20.06 and 20.08 are
        ' excluded, and so is 200.01, which starts with the same two characters. A deadline of '5'
        ' keeps unscheduled orders, and any other deadline keeps scheduled ones. An empty TI or
        ' group disables that filter. Class 30.01 drops rejected orders, and 30.02.02 drops group
        ' A.
        rsOS = classMySQL.ExecutarParametros("SELECT `os`.`id`, `os`.`id_sub`, `os`.`sequencia_os`, IFNULL(`os`.`data`, `os`.`data_conclusao`) `data`, `os`.`data_conclusao`, IFNULL(`os`.`nome`, '') `nome`, IFNULL(`os`.`ti`, '') `ti`, " &
                                             "`os`.`id_class_comercial`, IFNULL(`os`.`descr_class_comercial`, '') `descr_class_comercial`, `os`.`id_uc`, IFNULL(`os`.`id_consumidor`, 0) `id_consumidor`, " &
                                             "IFNULL(`uc`.`grupo`, '') `grupo`, IFNULL(`uc`.`zlc`, '') `zlc`, IFNULL(`uc`.`unid_id_fatwin`, 0) `unid_id`, IFNULL(`consumidor`.`consreg_fatwin`, 0) `cons_id` " &
                                             "FROM `os` LEFT JOIN `uc` ON (`os`.`id_uc` = `uc`.`id`) LEFT JOIN `consumidor` ON (`os`.`id_consumidor` = `consumidor`.`id`) " &
                                             "WHERE IF(? = 'art. 197', LEFT(`os`.`id_class_comercial`, 2) = ? AND `os`.`id_class_comercial` NOT IN ('20.06', '20.08', '200.01') AND (`os`.`data_agendamento` IS NULL) = (? = '5'), `os`.`id_class_comercial` = ?) " &
                                             "AND `os`.`data_conclusao` >= ? AND `os`.`data_conclusao` < ? AND `os`.`data_cancelamento` IS NULL " &
                                             "AND (? = '' OR `os`.`ti` = ?) AND (? = '' OR IFNULL(`uc`.`grupo`, '') = ?) " &
                                             "AND (? <> '30.01' OR `os`.`data_reprovacao` IS NULL) AND (? <> '30.02.02' OR IFNULL(`uc`.`grupo`, '') <> 'A') " &
                                             "ORDER BY `os`.`id`, `os`.`id_sub`",
                                             pArtigo, pClassComercial, pPrazo, pClassComercial, Format(dtmInicio, "yyyy-MM-dd"), Format(dtmInicio.AddMonths(1), "yyyy-MM-dd"),
                                             pTi, pTi, pGrupo, pGrupo, pClassComercial, pClassComercial)
        Do While Not rsOS.EOF
            ' The deadline comes from Val of the text, so a non-numeric deadline becomes 0 and
            ' never yields a compensation.
            InsereDados(rsOS.Fields("id_class_comercial").Value, rsOS.Fields("descr_class_comercial").Value, rsOS.Fields("id").Value, rsOS.Fields("id_sub").Value, rsOS.Fields("sequencia_os").Value,
                        rsOS.Fields("data").Value, rsOS.Fields("data_conclusao").Value, rsOS.Fields("nome").Value, rsOS.Fields("ti").Value, rsOS.Fields("id_uc").Value,
                        rsOS.Fields("id_consumidor").Value, rsOS.Fields("zlc").Value, rsOS.Fields("grupo").Value, CLng(Val(pPrazo)), strCriterio,
                        rsOS.Fields("unid_id").Value, Val(rsOS.Fields("cons_id").Value), pTipoPadrao)
            rsOS.MoveNext()
        Loop
        rsOS.Close()
    End Sub

    ''' <summary>
    ''' Sends the month's compensations not yet sent to billing, as agreements (convenios) of the
    ''' following month, and marks them sent.
    ''' </summary>
    Private Sub tsbRessarcir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbRessarcir.Click
        ' Compensations of the chosen month are billed in the following month. dtmInicio is day 1
        ' of that month, so for December it falls in January of the next year.
        Dim lngAnoMes As Long = CLng(Format(dtpMesAno.Value, "yyyyMM"))
        Dim dtmInicio As Date = New Date(dtpMesAno.Value.Year, dtpMesAno.Value.Month, 1).AddMonths(1)
        Dim intEnviados As Integer = 0

        If MsgBox("Enviar ao faturamento os ressarcimentos de " & Format(dtpMesAno.Value, "MM/yyyy") & "?", vbQuestion + vbYesNo, strTituloMensagem) = vbNo Then Exit Sub

        Dim rsRessarcimentos As ADODB.Recordset = classMySQL.ExecutarParametros("SELECT * FROM `anexoiii_ressarcimento` WHERE `anomes` = ? AND `enviado` = 0", lngAnoMes)
        Do While Not rsRessarcimentos.EOF
            With rsRessarcimentos
                ' Each row becomes a new agreement in the billing database's `convenios` table.
                ' Its period runs from day 1 to the last day of the next month, which is found by
                ' adding a month and subtracting a day. The value is sent as text with a dot
                ' decimal.
                classMySQL.ExecutarParametros("INSERT INTO `" & strBD_FatWin & "`.`convenios` (`zona`, `livro`, `conta`, `cons_id`, `unid_id`, `convenio`, `valor`, `dt_ini`, `dt_fim`, `ref`, `sit`) VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?, ?, 'NOVO')",
                                              .Fields("zona").Value, .Fields("livro").Value, .Fields("conta").Value, .Fields("cons_id").Value, .Fields("unid_id").Value, .Fields("id_codigo").Value,
                                              CStr(.Fields("valor").Value).Replace(",", "."), Format(dtmInicio, "yyyy-MM-dd"), Format(dtmInicio.AddMonths(1).AddDays(-1), "yyyy-MM-dd"), .Fields("referencia").Value)
                ' Each row is marked sent right after its insert, using the same key that
                ' InsereDados uses. A later processing run therefore no longer deletes it.
                classMySQL.ExecutarParametros("UPDATE `anexoiii_ressarcimento` SET `enviado` = 1, `data_envio` = NOW() WHERE `anomes` = ? AND `id_consumidor` = ? AND `id_uc` = ? AND `sequencia_os` = ?",
                                              lngAnoMes, .Fields("id_consumidor").Value, .Fields("id_uc").Value, .Fields("sequencia_os").Value)
                intEnviados += 1
                .MoveNext()
            End With
        Loop
        rsRessarcimentos.Close()

        tsbRessarcir.Enabled = False
        MsgBox(intEnviados & " ressarcimento(s) enviado(s) ao faturamento.", vbInformation, strTituloMensagem)
    End Sub

    ''' <summary>The IASC period is chosen only when the IASC option is checked.</summary>
    Private Sub chk_IASC_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_IASC.CheckedChanged
        dtp_IASC_MesAno_Ini.Enabled = chk_IASC.Checked
        dtp_IASC_MesAno_Fim.Enabled = chk_IASC.Checked
    End Sub

    Private Sub tsbExportarXml_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbExportarXml.Click
        ' The warning matches the `xml_gerado` check in tsbProcessar_Click. After export, only
        ' Pesquisar remains usable for the month.
        If MsgBox("Você está preste a gerar o arquivo XML." & vbCrLf & vbCrLf & _
                  "Uma vez feito isso, não será mais possível processar." & vbCrLf & vbCrLf & _
                  "Será permitido apenas pesquisar para consulta." & vbCrLf & vbCrLf & _
                  "Deseja realmente gerar o arquivo agora?", _
                  vbYesNo, strTituloMensagem) = vbYes Then
            ExportaDadosXML()
        End If
    End Sub

#End Region

End Class

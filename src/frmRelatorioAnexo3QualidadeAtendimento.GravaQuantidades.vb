' Counts the service orders of one commercial classification that were concluded in the month
' chosen in dtpMesAno, and writes one summary row to tmp_relatorio_atendimento. That row holds the
' count, the average elapsed time, how many orders went over the deadline and a summed
' compensation value. For each order the start and end dates depend on the article (206, 207, 208)
' or on inspection class 30.01, and the elapsed time comes from GetQuantidadeHorasOuDias. Orders
' over the deadline get a compensation value built from CalcCM. The shared flag booExportar
' chooses the per-order output: when False, compensation rows are inserted into
' anexoiii_ressarcimento; when True, detail rows are written to worksheet Plan1 of exc_arq at
' pintLinha, which is advanced.
Imports ADODB
Imports GemBox
Imports GemBox.Spreadsheet
Imports CrystalDecisions.Shared
Imports System.Globalization.CultureInfo
Imports CrystalDecisions.ReportSource
Imports System.Xml.XPath
Imports CrystalDecisions.CrystalReports.Engine

Imports MelreLia.Relatorio.UI

Imports MelreLia.Modulos.classParametroRelatorio
Imports MelreLia.Modulos.classExcel
Imports MelreLia.Modulos.classMySQL
Imports MelreLia.Modulos.classPrincipal
Imports MelreLia.classRelatorio
Imports MelreLia.Apoio.UI.classSQL

Partial Public Class frmRelatorioAnexo3QualidadeAtendimento
    Inherits Form

    '===
    '=== Grava as quantidade do Protocolo
    '===
    Private Sub GravaQuantidadesProtocolo(pClassComercial As String,
                                          pDescricao As String,
                                          pArtigo As String,
                                          pPadrao As String,
                                          pTipoPadrao As String,
                                          Optional pPrazo As String = "0",
                                          Optional pTi As String = "",
                                          Optional pGrupo As String = "",
                                          Optional pOrdem As Integer = 1)

        ' rst holds the main order query; rst_consumidor is reused for both the unit lookup and
        ' the existing-compensation check, and is closed after each use.
        Dim rst As New Recordset
        Dim rst_consumidor As New Recordset
        Dim strSQL As String = ""
        Dim dtmSolicitado As Date = Nothing
        Dim dtmConclusao As Date = Nothing
        Dim dtmEncaminhamento As Date = Nothing
        Dim dtmEntrega As Date = Nothing
        Dim dtmLaudo As Date = Nothing
        Dim dtmRessarcimento As Date = Nothing
        Dim intQuantidade As Integer
        Dim dblPrazoSoma As Double
        Dim dblPrazoMedio As Double
        Dim intQuantidadePrazoMaior As Integer
        Dim dblMedia As Double = 0.0
        Dim dblValor As Double = 0.0
        ' Converted implicitly from the string parameter; it is the fallback deadline whenever an
        ' order's own prazo is zero, and for class 20.08 it is never replaced by the row value.
        Dim dblPrazo As Double = pPrazo
        Dim booPerecivel As Boolean = False

        Dim dtpDataInicial As Date
        Dim dtpDataFinal As Date

        dtpDataInicial = New Date(dtpMesAno.Value.Year, dtpMesAno.Value.Month, 1, 0, 0, 0)
        ' DateSerial with month + 1 and day 0 gives the last day of the chosen month, e.g.
        ' February 2024 becomes DateSerial(2024, 3, 0) = 2024-02-29, so the window ends 2024-02-29
        ' 23:59:59; for December, month 13 rolls into the next January and day 0 gives December
        ' 31.
        dtpDataFinal = Convert.ToDateTime(Format(DateSerial(dtpMesAno.Value.Year, dtpMesAno.Value.Month + 1, 0), "yyyy-MM-dd") + " 23:59:59")

        ' DISTINCT only collapses identical joined rows; if a joined table holds several differing
        ' rows for the same protocol and sub-protocol, that order still comes back more than once.
        strSQL = "SELECT DISTINCT "
        strSQL += "               `os`.`id`, "
        strSQL += "               `os`.`id_sub`, "
        strSQL += "               `os`.`sequencia_os`, "
        strSQL += "               `os`.`data`, "
        strSQL += "               `os`.`data_conclusao`, "
        strSQL += "               `os`.`uc_nova_ligacao`, "
        strSQL += "               `os`.`id_uc`, "
        strSQL += "               `os`.`id_consumidor`, "
        strSQL += "               IFNULL(`uc`.`grupo`, '') `grupo`, "
        strSQL += "               `os`.`prazo`, "
        strSQL += "               `re`.`data_encaminhamento`, "
        strSQL += "               `re`.`data_entrega`, "
        strSQL += "               `lde`.`data` `data_laudo`, "
        strSQL += "               `lde`.`data_ressarcimento`, "
        strSQL += "               `re`.`perecivel`, "
        strSQL += "               `ctd`.`valor`, "
        strSQL += "               `os`.`descr_class_comercial`, "
        strSQL += "               `os`.`ti`, "
        strSQL += "               `os`.`nome`, "
        strSQL += "               `os`.`id`, "
        strSQL += "               `os`.`id_sub`, "
        strSQL += "               `cc`.`prazo_urbano`, "
        strSQL += "               `cc`.`prazo_rural`,"
        strSQL += "               IFNULL(`uc`.`unid_id_fatwin`,0) `unid_id`, "
        strSQL += "               IFNULL(`consumidor`.`consreg_fatwin`,0) `cons_id`, "
        strSQL += "               IFNULL(`uc`.`zlc`,'') `zlc` "
        strSQL += "FROM `os` "
        strSQL += "LEFT JOIN `uc` ON (`os`.`id_uc` = `uc`.`id`) "
        strSQL += "LEFT JOIN `consumidor` ON (`os`.`id_consumidor` = `consumidor`.`id`) "
        strSQL += "LEFT JOIN `reclamacao_equipamento` AS `re` ON (`os`.`id` = `re`.`protocolo` AND `os`.`id_sub` = `re`.`sub_protocolo`) "
        strSQL += "LEFT JOIN `laudo_dano_eletrico` AS `lde` ON (`os`.`id` = `lde`.`protocolo` AND `os`.`id_sub` = `lde`.`sub_protocolo`) "
        strSQL += "LEFT JOIN `convenios_taxas_diversos` AS `ctd` ON (`os`.`id` = `ctd`.`protocolo` AND `os`.`id_sub` = `ctd`.`sub_protocolo`) "
        strSQL += "LEFT JOIN `classificacao_comercial` AS `cc`  ON (`os`.`id_class_comercial` = `cc`.`id`) "
        ' Article 197 matches on the first two characters of the classification, so
        ' pClassComercial is a two-character prefix such as "20"; all other articles need an exact
        ' classification match.
        If pArtigo = "art. 197" Then
            strSQL += "WHERE LEFT(`os`.`id_class_comercial`, 2) = '" + pClassComercial + "' "
            strSQL += "AND `os`.`id_class_comercial` NOT IN ('20.06', '20.08', '200.01') "
        Else
            strSQL += "WHERE `os`.`id_class_comercial` = '" + pClassComercial + "' "
        End If
        ' 20.06 and 200.01 are excluded for every article, while 20.08 stays in only for articles
        ' 206, 207 and 208.
        strSQL += "AND `os`.`id_class_comercial` <> '20.06' "
        If pArtigo <> "art. 206" And pArtigo <> "art. 207" And pArtigo <> "art. 208" Then _
           strSQL += "AND `os`.`id_class_comercial` <> '20.08' "
        strSQL += "AND `os`.`id_class_comercial` <> '200.01' "
        ' Only the conclusion date is filtered, so an order requested in an earlier month is still
        ' counted when it was concluded inside the window.
        strSQL += "AND `os`.`data_conclusao` BETWEEN '" + Format(dtpDataInicial, "yyyy-MM-dd HH:mm:ss") + "' AND '" + Format(dtpDataFinal, "yyyy-MM-dd HH:mm:ss") + "' "
        If pTi <> "" Then _
            strSQL += "AND `os`.`ti` = '" + pTi + "' "
        If pGrupo <> "" Then
            ' The IF yields the unit's group only for orders with a unit that are not new
            ' connections; otherwise it yields '', which never equals the non-empty pGrupo, so
            ' those orders drop out.
            strSQL += "AND IF(NOT ISNULL(`os`.`id_uc`) AND NOT `uc_nova_ligacao`, (SELECT `grupo` FROM `uc` WHERE `uc`.`id` = `os`.`id_uc`), '') = '" + pGrupo + "' "
            strSQL += "AND `os`.`id_uc` IS NOT NULL "
        End If

        If pClassComercial = "30.01" Then _
            strSQL += "AND `os`.`data_reprovacao` IS NULL "

        strSQL += "AND `os`.`data_cancelamento` IS NULL "

        ' For prefix 20 under article 197, deadline "5" keeps only orders with no scheduling date
        ' and "15" keeps only scheduled ones; any other deadline adds no scheduling filter.
        If pClassComercial = "20" Then
            If pArtigo = "art. 197" And pPrazo = "5" Then
                strSQL += "AND `os`.`data_agendamento` IS NULL "
            ElseIf pArtigo = "art. 197" And pPrazo = "15" Then
                strSQL += "AND `os`.`data_agendamento` IS NOT NULL "
            End If
        End If

        If pClassComercial = "30.02.02" Then
            ' A unit with a NULL group, or an order with no unit, makes this comparison NULL in
            ' SQL, so those orders are excluded as well as group A.
            strSQL += "AND (SELECT `grupo` FROM `uc` WHERE `uc`.`id` = `os`.`id_uc`) <> 'A' "
        End If

        strSQL += "ORDER BY `os`.`id` ASC, `os`.`id_sub` ASC "

        ' When the query fails nothing is counted, but the summary insert at the end still runs
        ' with zero totals.
        If Consultar(strSQL, rst, True, True) Then
            If rst.RecordCount > 0 Then
                While Not rst.EOF
                    ' Each date is reset per order so a value from the previous row is never
                    ' reused; the zero Date (#12:00:00 AM#) means "absent" in every test below.
                    dtmSolicitado = Nothing
                    dtmConclusao = Nothing
                    dtmEncaminhamento = Nothing
                    dtmEntrega = Nothing
                    dtmLaudo = Nothing
                    dtmRessarcimento = Nothing

                    ' For 20.08 the deadline stays at the parameter value, and no conclusion date
                    ' is read here, so such orders only count when an article branch below sets an
                    ' end date.
                    If pClassComercial <> "20.08" Then
                        dblPrazo = rst.Fields("prazo").Value
                    End If

                    ' A zero deadline on the order falls back to the parameter passed by the
                    ' caller.
                    If dblPrazo = 0 Then
                        dblPrazo = pPrazo
                    End If

                    '-- Verifica se é Vistoria
                    If pClassComercial = "30.01" Then
                        ' Inspections take their start date from GetDataConclusaoVistoria instead
                        ' of the order's creation date.
                        dtmSolicitado = GetDataConclusaoVistoria(rst.Fields("id").Value, rst.Fields("id_sub").Value, rst.Fields("id_uc").Value)
                    Else
                        dtmSolicitado = ValidarCampo(rst.Fields("data"), "")
                    End If

                    '-- Verifica se é Perecivel
                    booPerecivel = ValidarCampo(rst.Fields("perecivel"), "")

                    If pClassComercial <> "20.08" Then
                        dtmConclusao = ValidarCampo(rst.Fields("data_conclusao"), "")
                    End If

                    ' Null dates are skipped so their variables keep the zero "absent" value.
                    If Not IsDBNull((rst.Fields("data_encaminhamento").Value)) Then
                        dtmEncaminhamento = ValidarCampo(rst.Fields("data_encaminhamento"), "")
                    End If

                    If Not IsDBNull((rst.Fields("data_entrega").Value)) Then
                        dtmEntrega = ValidarCampo(rst.Fields("data_entrega"), "")
                    End If

                    If Not IsDBNull((rst.Fields("data_laudo").Value)) Then
                        dtmLaudo = ValidarCampo(rst.Fields("data_laudo"), "")
                    End If

                    If Not IsDBNull((rst.Fields("data_ressarcimento").Value)) Then
                        dtmRessarcimento = ValidarCampo(rst.Fields("data_ressarcimento"), "")
                    End If

                    '-- artigo 206
                    If pArtigo = "art. 206" And dtmEncaminhamento <> #12:00:00 AM# Then
                        If dblPrazo = 10 And booPerecivel = False Then
                            dtmConclusao = dtmEncaminhamento
                        End If

                        If dblPrazo = 1 And booPerecivel = True Then
                            dtmConclusao = dtmEncaminhamento
                        End If
                    End If

                    '-- artigo 207
                    If pArtigo = "art. 207" And dtmLaudo <> #12:00:00 AM# Then
                        If dtmEntrega <> #12:00:00 AM# Then
                            dtmSolicitado = dtmEntrega
                        End If

                        dtmConclusao = dtmLaudo
                    End If

                    '-- Artigo 207 sem Data de Laudo, onde não foi gerado Dano Eletrico
                    If pArtigo = "art. 207" And dtmLaudo = #12:00:00 AM# Then
                        If dtmEntrega <> #12:00:00 AM# Then
                            dtmSolicitado = dtmEntrega
                        End If

                        dtmConclusao = ValidarCampo(rst.Fields("data_conclusao"), "")
                    End If

                    '-- artigo 208
                    If pArtigo = "art. 208" And dtmRessarcimento <> #12:00:00 AM# Then
                        If dtmLaudo <> #12:00:00 AM# Then
                            dtmSolicitado = DateValue(dtmLaudo)
                        End If
                        dtmConclusao = dtmRessarcimento
                    End If

                    Dim tempo As Double

                    ' Only orders with an end date are counted, averaged, compensated or exported.
                    If dtmConclusao <> #12:00:00 AM# Then
                        ' A negative interval raises a message box for that order and counts as
                        ' zero time, yet the order still adds to the quantity and to the average's
                        ' denominator.
                        If dtmConclusao < dtmSolicitado Then
                            MsgBox("A data de conclusão da OS """ + rst.Fields("id").Value.ToString + "-" + rst.Fields("id_sub").Value.ToString + """ é menor do que a data de solicitação!", MsgBoxStyle.Exclamation)
                            tempo = 0.0
                        Else
                            ' pTipoPadrao selects the unit of the result, and that result is
                            ' compared directly with dblPrazo below.
                            tempo = GetQuantidadeHorasOuDias(dtmSolicitado, dtmConclusao, pTipoPadrao)
                        End If

                        Dim _cm As Double = 0.0
                        Dim dblSomaCompNeg As Double = 0.0

                        ' Compensation and the over-deadline count are only reached for existing
                        ' units whose uc row is found, so new-connection orders keep _cm and
                        ' dblSomaCompNeg at 0.
                        If Not rst.Fields("uc_nova_ligacao").Value Then
                            strSQL = "SELECT `zlc`, `grupo`, `unid_id_fatwin`, `id_consumidor` "
                            strSQL += "FROM `uc` "
                            strSQL &= "WHERE `id` = " & rst.Fields("id_uc").Value & " "

                            If Consultar(strSQL, rst_consumidor, True, True) Then
                                With rst_consumidor
                                    If .State = ADODB.ObjectStateEnum.adStateOpen Then
                                        If .RecordCount > 0 Then
                                            ' zlc is split as region = first 3 characters, book =
                                            ' characters 4 and 5, account = last 6, e.g.
                                            ' "12345678901" gives "123", "45" and "678901".
                                            Dim strMesAno As String = Format(ValidarCampo(rst.Fields("data_conclusao"), ""), "MMyyyy")
                                            Dim strRegiao As String = Strings.Left(ValidarCampo(rst_consumidor.Fields("zlc"), ""), 3)
                                            Dim strLivro As String = Mid(ValidarCampo(rst_consumidor.Fields("zlc"), ""), 4, 2)
                                            Dim strConta As String = Strings.Right(ValidarCampo(rst_consumidor.Fields("zlc"), ""), 6)
                                            Dim strGrupo As String = ValidarCampo(rst_consumidor.Fields("grupo"), "")
                                            Dim intCodigo As Long = 1
                                            Dim intQtde As Integer = 6
                                            Dim intFator As Integer = 12
                                            Dim dblRelacao As Double = 1
                                            Dim intUnidadeId As Long = ValidarCampo(rst_consumidor.Fields("unid_id_fatwin"), "")
                                            Dim intConsumidorId As Long = GetValorCampoTabela("consreg_fatwin", "consumidor", "id = " & ValidarCampo(rst_consumidor.Fields("id_consumidor"), ""), 0, True, "")

                                            ' _cm is the base amount for the compensation formula
                                            ' below and is also exported in column 16.
                                            _cm = CalcCM(strMesAno, strRegiao, strLivro, strConta, strGrupo, intCodigo, intQtde, intFator, dblRelacao, intUnidadeId, intConsumidorId)

                                            ' Compensation is (_cm / 730) × (tempo / prazo) × 100,
                                            ' capped at 10 × _cm; e.g. _cm 146, tempo 20, prazo 10
                                            ' gives 0.2 × 2 × 100 = 40, well under the cap of
                                            ' 1460.
                                            If dblPrazo < tempo Then
                                                intQuantidadePrazoMaior += 1
                                                dblSomaCompNeg = ((_cm / 730) * (IIf(tempo = 0, 1, tempo) / dblPrazo)) * 100

                                                If dblSomaCompNeg > (_cm * 10) Then
                                                    dblSomaCompNeg = (_cm * 10)
                                                End If

                                                dblValor += dblSomaCompNeg
                                            End If
                                        End If

                                        .Close()
                                    End If
                                End With
                            End If
                        End If

                        ' Accumulates the elapsed time of every counted order; it is divided by
                        ' intQuantidade after the loop.
                        dblMedia += tempo

                        intQuantidade += 1

                        ' Before inserting, this checks for an existing row with the same month,
                        ' consumer, unit and order sequence, and inserts only when none exists and
                        ' the value rounded to 2 places is positive, so re-running the month adds
                        ' no duplicates.
                        If Not booExportar Then
                            strSQL = "SELECT * FROM `anexoiii_ressarcimento` "
                            strSQL += " WHERE `anomes`        = " + Format(dtpMesAno.Value, "yyyyMM") + " "
                            strSQL &= "   AND `id_consumidor` = " & ValidarCampo(rst.Fields("id_consumidor"), "") & " "
                            strSQL &= "   AND `id_uc`         = " & ValidarCampo(rst.Fields("id_uc"), "") & " "
                            strSQL &= "   AND `sequencia_os`  = " & ValidarCampo(rst.Fields("sequencia_os"), "") & " "
                            strSQL += "LIMIT 0, 1 "

                            If Consultar(strSQL, rst_consumidor, True, True) Then
                                With rst_consumidor
                                    If .State = ADODB.ObjectStateEnum.adStateOpen Then
                                        If .RecordCount = 0 Then
                                            If Arredondar(dblSomaCompNeg, 2) > 0 Then
                                                strSQL = "INSERT INTO `anexoiii_ressarcimento` SET "
                                                strSQL += "  `anomes`             = " + Format(dtpMesAno.Value, "yyyyMM") + ", "
                                                strSQL &= "  `id_consumidor`      = " & ValidarCampo(rst.Fields("id_consumidor"), "") & ", "
                                                strSQL &= "  `id_uc`              = " & ValidarCampo(rst.Fields("id_uc"), "") & ", "
                                                strSQL &= "  `sequencia_os`       = " & ValidarCampo(rst.Fields("sequencia_os"), "") & ", "
                                                strSQL &= "  `cons_id`            = " & ValidarCampo(rst.Fields("cons_id"), "") & ", "
                                                strSQL &= "  `unid_id`            = " & ValidarCampo(rst.Fields("unid_id"), "") & ", "
                                                ' zlc is split the same way as for the CalcCM call,
                                                ' and each part is escaped before it is placed
                                                ' inside the quoted literal.
                                                strSQL += "  `zona`               = '" + TextoLiteralSQL(Strings.Left(IIf(IsDBNull(rst.Fields("zlc").Value), "00000000000", rst.Fields("zlc").Value), 3)) + "', "
                                                strSQL += "  `livro`              = '" + TextoLiteralSQL(Mid(IIf(IsDBNull(rst.Fields("zlc").Value), "00000000000", rst.Fields("zlc").Value), 4, 2)) + "', "
                                                strSQL += "  `conta`              = '" + TextoLiteralSQL(Strings.Right(IIf(IsDBNull(rst.Fields("zlc").Value), "00000000000", rst.Fields("zlc").Value), 6)) + "', "
                                                strSQL += "  `id_codigo`          = 9070000041, "
                                                ' The description is read from the codigo table for
                                                ' the same fixed code id, with placeholder text when
                                                ' no row matches.
                                                strSQL &= "  `descricao`          = '" & TextoLiteralSQL(GetValorCampoTabela("`descricao`", "`codigo`", "`id` = 9070000041", "<DESCRIÇÃO NÃO LOCALIZADA>", True, "")) & "', "
                                                strSQL += "  `valor`              = " + SetDoubleMySql(Arredondar(dblSomaCompNeg, 2)) + ", "
                                                strSQL += "  `referencia`         = '" + Format(dtpMesAno.Value, "MM/yyyy") + "', "
                                                strSQL += "  `id_usuario`         = " & usuario.id & ", "
                                                strSQL += "  `data_hora_usuario`  = CURRENT_TIMESTAMP(), "
                                                strSQL += "  `id_class_comercial` = '" + pClassComercial + "', "
                                                strSQL &= "  `descr_class_comercial` = '" & TextoLiteralSQL(ValidarCampo(rst.Fields("descr_class_comercial"), "")) & "', "
                                                strSQL &= "  `protocolo`          = " & ValidarCampo(rst.Fields("id"), "") & ", "
                                                strSQL &= "  `sub_protocolo`      = " & ValidarCampo(rst.Fields("id_sub"), "") & ", "
                                                strSQL += "  `enviado`            = 0 "

                                                Executar(strSQL, True, True, 0)
                                                ' The compensation toolbar button is enabled only
                                                ' after at least one row has been inserted.
                                                tsbRessarcir.Enabled = True
                                            End If
                                        End If
                                        .Close()
                                    End If
                                End With
                            End If
                        End If

                        ' --------------------------------------------------------------------------------------------------------------------------------------------
                        ' Enviando para o Excel
                        ' --------------------------------------------------------------------------------------------------------------------------------------------
                        If booExportar Then
                            ' Each counted order fills one row of Plan1 at the shared pintLinha,
                            ' which is advanced so later calls continue below it.
                            Dim intColuna As Integer = 0
                            Dim dblTotalFatwin As Double = 0

                            exc_arq.Worksheets("Plan1").Cells(pintLinha, 0).Value = pClassComercial
                            exc_arq.Worksheets("Plan1").Cells(pintLinha, 1).Value = ValidarCampo(rst.Fields("descr_class_comercial"), "")
                            exc_arq.Worksheets("Plan1").Cells(pintLinha, 2).Value = tempo
                            exc_arq.Worksheets("Plan1").Cells(pintLinha, 3).Value = ValidarCampo(rst.Fields("ti"), "")
                            exc_arq.Worksheets("Plan1").Cells(pintLinha, 4).Value = ValidarCampo(rst.Fields("nome"), "")
                            exc_arq.Worksheets("Plan1").Cells(pintLinha, 5).Value = ValidarCampo(rst.Fields("id_sub"), "")
                            exc_arq.Worksheets("Plan1").Cells(pintLinha, 6).Value = ValidarCampo(rst.Fields("id"), "")
                            exc_arq.Worksheets("Plan1").Cells(pintLinha, 7).Value = Strings.Left(ValidarCampo(rst.Fields("zlc"), ""), 3)
                            exc_arq.Worksheets("Plan1").Cells(pintLinha, 8).Value = Mid(ValidarCampo(rst.Fields("zlc"), ""), 4, 2)
                            exc_arq.Worksheets("Plan1").Cells(pintLinha, 9).Value = Strings.Right(ValidarCampo(rst.Fields("zlc"), ""), 6)
                            exc_arq.Worksheets("Plan1").Cells(pintLinha, 10).Value = ValidarCampo(rst.Fields("grupo"), "")

                            '-- Data de solicitação
                            exc_arq.Worksheets("Plan1").Cells(pintLinha, 11).Value = Format(dtmSolicitado, "dd/MM/yyyy HH:mm:ss")

                            '-- Data de conclusão
                            exc_arq.Worksheets("Plan1").Cells(pintLinha, 12).Value = Format(ValidarCampo(rst.Fields("data_conclusao"), ""), "dd/MM/yyyy HH:mm:ss")
                            ' Column 12 above shows the raw data_conclusao rather than the
                            ' article-adjusted end date; columns 13 to 15 are always written as 0.
                            exc_arq.Worksheets("Plan1").Cells(pintLinha, 13).Value = 0
                            exc_arq.Worksheets("Plan1").Cells(pintLinha, 14).Value = 0
                            exc_arq.Worksheets("Plan1").Cells(pintLinha, 15).Value = 0
                            exc_arq.Worksheets("Plan1").Cells(pintLinha, 16).Value = Format(_cm, "standard")
                            exc_arq.Worksheets("Plan1").Cells(pintLinha, 17).Value = Format(dblPrazo, "standard")
                            ' Zero time is shown as 1, matching the IIf used in the compensation
                            ' formula.
                            exc_arq.Worksheets("Plan1").Cells(pintLinha, 18).Value = Format(IIf(tempo = 0, 1, tempo), "standard")
                            exc_arq.Worksheets("Plan1").Cells(pintLinha, 19).Value = Format(dblSomaCompNeg, "standard")
                            pintLinha += 1
                        End If
                    End If

                    rst.MoveNext()
                End While

                ' The average is computed only when the total time is positive, so with zero
                ' orders (or only zero times) it stays 0 and no division by zero occurs.
                If dblMedia > 0.0 Then
                    dblPrazoMedio = dblMedia / intQuantidade
                End If

            End If

            ' The main recordset is closed only when the query succeeded.
            rst.Close()
        End If

        ' One summary row is inserted per call, even when no order matched; Replace turns a
        ' decimal comma from the current culture into the dot MySQL expects.
        strSQL = "INSERT INTO `tmp_relatorio_atendimento` SET "
        strSQL += "`ordem`            =  " & pOrdem & ", "
        strSQL += "`descricao`        = '" + pDescricao + "', "
        strSQL += "`artigo`           = '" + pArtigo + "', "
        strSQL += "`padrao`           = '" + pPadrao + "', "
        strSQL += "`quantidade`       = '" & intQuantidade & "', "
        strSQL += "`prazo_medio`      = '" + Replace(dblPrazoMedio, ",", ".") + "', "
        strSQL += "`quantidade_maior` = '" & intQuantidadePrazoMaior & "', "
        strSQL += "`valor`            = '" + Replace(dblValor, ",", ".") + "'  "

        Executar(strSQL, True, True, 0)

    End Sub

    ''' <summary>
    ''' Doubles backslashes and single quotes so the value can sit inside a MySQL '...' literal;
    ''' Nothing and DBNull convert to an empty string.
    ''' </summary>
    Private Shared Function TextoLiteralSQL(valor As Object) As String
        Return Convert.ToString(valor).Replace("\", "\\").Replace("'", "''")
    End Function

End Class

Imports Apoio.UI
Imports CrystalDecisions
Imports ADODB
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports CrystalDecisions.ReportSource
Imports Relatorio.UI
Imports Modulos

''' <summary>
''' Reads and writes invoice, consumption and unit data in the billing database, turning ADODB
''' recordsets from classMySQL into WinForms ListViews, combo boxes and a Crystal Reports statement.
''' LocalizarFaturas and LocalizarConsumos clear the controls they are given, refill them from `nf`
''' rows and pass totals, counts and extremes back through ByRef parameters; LocalizarConsumos
''' parses each row's `itensserv` text with BuscaValorItem. ImprimirExtrato runs one main query and
''' several subreport queries, binds them to ExtratoUC.rpt and opens the result in frmRelatorio. The
''' FW_ methods copy a unit's situation, cut data and meter state into billing tables. Lookups
''' prefix tables with the module-level banco_de_dados, while the FW_ writes and CarregaComboClasse
''' use classPrincipal.strBD_FatWin.
''' </summary>
Module modFatwin

    ' ------- *****  Fatwin   ***** ------- '
    ' (local do FatWin)

    Public competenciaOK As Boolean
    ''' <summary>
    ''' Schema name read from the "integracao.bd.fatwin" setting when the module is first used. It
    ''' is pasted unquoted in front of table names such as `nf`, `uc_faturamento` and `bancos`, so
    ''' it has to be a bare schema name. The FW_ methods write through classPrincipal.strBD_FatWin
    ''' instead, so what this module reads and what it writes only meet when both settings name the
    ''' same schema.
    ''' </summary>
    Dim banco_de_dados As String = classPrincipal.GetConfig("integracao.bd.fatwin")

    ''' <summary>
    ''' Fills five ListViews for one consumer from separate `nf` queries: open, open on other units,
    ''' paid, reserve and reissued. It returns the open count, total and latest due date for the
    ''' unit and for the other units, plus the reserve count and total. A pintUnidId of 0 or less
    ''' drops the unit filter and skips the other-unit query, which leaves that list empty, its
    ''' count and total 0 and its due date "". A pintLimiteFaturas of 0 or less removes the LIMIT
    ''' from the paid and reissued queries, and the default caps them at 12 rows.
    ''' </summary>
    Public Sub LocalizarFaturas(ByVal pstrZonaLivroConta As String, _
                                ByVal pintConsId As Integer, _
                                ByVal pintUnidId As Integer, _
                                ByVal pstrGrupo As String, _
                                ByVal pstrNome As String, _
                                ByRef plsvFaturasAberto As ListView, _
                                ByRef plsvFaturasPagas As ListView, _
                                ByRef plsvFaturasReserva As ListView, _
                                ByRef plsvFaturasAbertasOutrasUC As ListView, _
                                ByRef plsvFaturasRefaturadas As ListView,
                                ByRef pdblValorAberto As Double, _
                                ByRef pintQtdeAberto As Integer, _
                                ByRef pstrVencMaior As String, _
                                ByRef pdblValorAbertoOutras As Double, _
                                ByRef pintQtdeAbertoOutras As Integer, _
                                ByRef pstrVencMaiorOutras As String, _
                                Optional ByRef pintLimiteFaturas As Integer = 12,
                                Optional ByRef pdblValorAbertoReserva As Double = 0, _
                                Optional ByRef pintQtdeAbertoReserva As Integer = 0)

        Dim lstrSQL As String
        Dim Registro As ADODB.Recordset
        Dim lintX As Integer
        Dim datSistema As Date
        Dim lintDias As Double
        Dim strMesAno As String = ""
        Dim strNumero As String = ""
        Dim strAnoMes As String = ""
        Dim strEnvioEmail As String = ""
        Dim strMicroGeracao As String = ""
        Dim strMicroGeracaoDistribuida As String = ""
        Dim lngAnomesFat As Long = 0
        Dim datVenc As Date = DateValue("01/01/1900")
        Dim datPag As Date = DateValue("01/01/1900")
        Dim datPrazo As Date = DateValue("01/01/1900")
        Dim dblValor As Double = 0
        Dim dblValorLiq As Double = 0
        Dim lngDocPagamento As Long = 0
        Dim strBanPag As String = ""
        Dim dblDocumento As Double = 0
        Dim dblCanceladaNumNF As Double = 0
        Dim strCanceladaMesAno As String = ""
        Dim strGrupo As String = ""
        Dim strSQL As String
        Dim RS As New ADODB.Recordset
        Dim strZona As String
        Dim strLivro As String
        Dim strConta As String
        Dim dblTotAberto As Double = 0
        Dim dblTotAbertoOutras As Double = 0
        Dim datMaiorVencAberto As Date = DateValue("01/01/1900")
        Dim datMaiorVencAbertoOutras As Date = DateValue("01/01/1900")

        If Not pstrZonaLivroConta Is Nothing Then
            pstrZonaLivroConta = pstrZonaLivroConta.Replace(".", "").Replace("-", "").Replace(" ", "").Trim()
        End If

        ' Busca dados das faturas de consumo em atraso: ---------------------------------------------------------------

        ' Obtém referência de data do sistema:
        datSistema = classPrincipal.GetDataHoraMySQL()

        'Busca base de dado do FatWin
        plsvFaturasAberto.Items.Clear()
        ' All five lists are emptied before any query runs, so the counts read from Items.Count at
        ' the end reflect only this call. A list whose query fails or returns no rows stays empty
        ' and its outputs come out as zero or "".
        plsvFaturasPagas.Items.Clear()
        plsvFaturasReserva.Items.Clear()
        plsvFaturasAbertasOutrasUC.Items.Clear()
        plsvFaturasRefaturadas.Items.Clear()
        '------------------------------------------------ATENÇÃO---------------------------------------------------------------------
        'A partir da revisão de 201502, no caso de serem identificadas aberto na NF por relação de competência 
        ' inverte-se o campo datast para guardar em datast a data de vencimento original e em datavenc, a data de vencimento da relação
        ' esta forma será aplicada para que o sistema tenha o menor número de alterações possíveis
        '----------------------------------------------------------------------------------------------------------------------------------
        lstrSQL = "SELECT `nf`.`micro_geracao`, `nf`.`micro_geracao_distribuida`, `envio_email_fatura`, `flgst`, `mesano_ref`, `mesano`, `datavenc`, `valortot`, `valorliq`, `datapag`, nf.`banarrec`, "
        lstrSQL += "  `banident`, `numnf`, nf.`cons_id`, `dataprazo`, nf.`zona`, nf.`livro`, nf.`conta`, nf.`grupo`, `anomes_fat` "
        lstrSQL += "  FROM " & banco_de_dados & ".`nf` nf"
        lstrSQL += "  LEFT JOIN " & banco_de_dados & ".`uc_faturamento` uc ON nf.zona = uc.zona And nf.livro = uc.livro And nf.conta = uc.conta "
        lstrSQL += " WHERE nf.`cons_id` = " & pintConsId
        ' Without a positive unit id, open invoices of every unit of the consumer land in this
        ' list and in its total.
        If pintUnidId > 0 Then
            lstrSQL += "   AND nf.`unid_id` = " & pintUnidId
        End If
        lstrSQL += "   AND `flgst` = '' "
        lstrSQL += "ORDER BY `anomes_fat` DESC, `mesano_ref` DESC, nf.`unid_id` ASC "

        ' Rows are read only when Consultar reports success, the recordset is open and it holds at
        ' least one row. RS is reused by every query in this method and is closed only after a
        ' loop has actually run.
        If classMySQL.Consultar(lstrSQL, RS) Then
            With RS
                If .State = ADODB.ObjectStateEnum.adStateOpen Then
                    If .RecordCount > 0 Then
                        Do While Not .EOF
                            ' Lê os dados da fatura:
                            strMesAno = IIf(IsDBNull(.Fields("mesano").Value), "", .Fields("mesano").Value)
                            lngAnomesFat = IIf(IsDBNull(.Fields("anomes_fat").Value), 0, .Fields("anomes_fat").Value)
                            ' Only this list falls back to mesano_ref. The other lists show "0/0"
                            ' when anomes_fat is null or 0, since Right and Left of 0 both give
                            ' "0".
                            If lngAnomesFat = 0 Then lngAnomesFat = IIf(IsDBNull(.Fields("mesano_ref").Value), 0, .Fields("mesano_ref").Value) 'garante que tenha uma data de refêrencia
                            strZona = IIf(IsDBNull(.Fields("zona").Value), "", .Fields("zona").Value)
                            strLivro = IIf(IsDBNull(.Fields("livro").Value), "", .Fields("livro").Value)
                            strConta = IIf(IsDBNull(.Fields("conta").Value), "", .Fields("conta").Value)
                            ' Null dates are read as 01/01/1900, so a missing dataprazo never
                            ' counts as still inside the deadline and a missing due date counts as
                            ' long overdue, with a day count measured from 1900.
                            datVenc = IIf(IsDBNull(.Fields("datavenc").Value), DateValue("01/01/1900"), .Fields("datavenc").Value)
                            datPag = IIf(IsDBNull(.Fields("datapag").Value), DateValue("01/01/1900"), .Fields("datapag").Value)
                            datPrazo = IIf(IsDBNull(.Fields("dataprazo").Value), DateValue("01/01/1900"), .Fields("dataprazo").Value)
                            dblDocumento = IIf(IsDBNull(.Fields("numnf").Value), 0, .Fields("numnf").Value)
                            dblValor = IIf(IsDBNull(.Fields("valortot").Value), 0, .Fields("valortot").Value)
                            dblValorLiq = IIf(IsDBNull(.Fields("valorliq").Value), 0, .Fields("valorliq").Value)
                            lngDocPagamento = IIf(IsDBNull(.Fields("banarrec").Value), 0, .Fields("banarrec").Value)
                            strBanPag = IIf(IsDBNull(.Fields("banident").Value), "", .Fields("banident").Value)
                            ' A null group is shown as "B".
                            strGrupo = IIf(IsDBNull(.Fields("grupo").Value), "B", .Fields("grupo").Value)
                            ' Whole days from the due date to datSistema, which comes from
                            ' classPrincipal.GetDataHoraMySQL. The value is negative while the
                            ' invoice is not yet due. Example: due 10/03, reference date 25/03
                            ' gives 15; due 30/03 gives -5.
                            lintDias = DateDiff(DateInterval.Day, datVenc, datSistema)
                            strEnvioEmail = IIf(IsDBNull(.Fields("envio_email_fatura").Value), "N", .Fields("envio_email_fatura").Value)
                            ' IIf evaluates both branches and the result goes into a String, so a
                            ' null column ends up as the text "0".
                            strMicroGeracao = IIf(IsDBNull(.Fields("micro_geracao").Value), 0, .Fields("micro_geracao").Value)
                            strMicroGeracaoDistribuida = IIf(IsDBNull(.Fields("micro_geracao_distribuida").Value), 0, .Fields("micro_geracao_distribuida").Value)

                            ' The open total sums valorliq, the net value, not valortot.
                            dblTotAberto = dblTotAberto + dblValorLiq

                            ' Inclui a fatura no ListView:
                            With plsvFaturasAberto
                                With .Items
                                    ' The billing month is stored as a six-digit yyyymm number and
                                    ' shown as MM/YYYY: 202403 gives "03/2024". The subitems after
                                    ' it have to stay in the same order as the ListView's columns.
                                    .Add(Right(lngAnomesFat, 2) & "/" & Left(lngAnomesFat, 4))
                                    With .Item(.Count - 1).SubItems
                                        .Add(Format(datVenc, "dd/MM/yyyy"))
                                        .Add(Format(dblValorLiq, "#,##0.00"))
                                        .Add(Format(dblDocumento, "###,###0"))
                                        .Add(Format(lintDias, "###,###0"))
                                        .Add(strZona & "." & strLivro & "." & strConta)
                                        .Add(pstrNome)
                                        .Add(strGrupo)
                                        .Add(strMesAno)
                                        .Add(strEnvioEmail)
                                        .Add(strMicroGeracao)
                                        .Add(strMicroGeracaoDistribuida)
                                    End With

                                    ' Muda cor do item:
                                    If datPrazo >= datSistema Then '- nao desliga
                                        ' The first cell is blue when dataprazo is today or later,
                                        ' red when the deadline has passed and the due date is
                                        ' before the reference date, and uncoloured otherwise.
                                        ' Example with reference 25/03: dataprazo null and due
                                        ' 10/03 gives red; dataprazo null and due 30/03 stays
                                        ' uncoloured; dataprazo 31/03 gives blue whatever the due
                                        ' date.
                                        .Item(.Count - 1).SubItems(0).BackColor = System.Drawing.Color.Blue
                                    Else
                                        If datVenc < datSistema Then '- desliga
                                            .Item(.Count - 1).SubItems(0).BackColor = System.Drawing.Color.Red
                                        End If
                                    End If
                                End With
                            End With

                            ' Tracks the latest due date among the open rows. It starts at
                            ' 01/01/1900, so the first real due date always replaces it.
                            If datVenc > datMaiorVencAberto Then
                                datMaiorVencAberto = datVenc
                            End If

                            ' Vai para a próxima fatura:
                            .MoveNext()

                        Loop

                        ' Closing happens only on this path; when the query returns no rows, RS is
                        ' handed on unclosed to the next Consultar.
                        .Close()
                    End If
                End If
            End With
        End If

        'Busca dados das faturas de consumo em aberto de outra unidade consumidora
        If pintUnidId > 0 Then
            '------------------------------------------------ATENÇÃO---------------------------------------------------------------------
            'A partir da revisão de 201502, no caso de serem identificadas aberto na NF por relação de competência 
            ' inverte-se o campo datast para guardar em datast a data de vencimento original e em datavenc, a data de vencimento da relação
            ' esta forma será aplicada para que o sistema tenha o menor número de alterações possíveis
            '----------------------------------------------------------------------------------------------------------------------------------
            lstrSQL = "SELECT `nf`.`micro_geracao`, `nf`.`micro_geracao_distribuida`, `envio_email_fatura`, `flgst`, `mesano_ref`, `mesano`, `datavenc`, `valortot`, `valorliq`, `datapag`, `nf`.`banarrec`, `nf`.`banident`, `numnf`, `nf`.`cons_id`, `dataprazo`, `nf`.`zona`, `nf`.`livro`, `nf`.`conta`, `nf`.`grupo`, `anomes_fat` "
            lstrSQL += "  FROM " & banco_de_dados & ".`nf` "
            lstrSQL += "  LEFT JOIN " & banco_de_dados & ".`uc_faturamento` uc ON nf.zona = uc.zona And nf.livro = uc.livro And nf.conta = uc.conta "
            lstrSQL += " WHERE `nf`.`cons_id` = " & pintConsId
            ' The consumer's open invoices on every unit except the given one go into their own
            ' list and are totalled separately in dblTotAbertoOutras.
            lstrSQL += "   AND `nf`.`unid_id` <> " & pintUnidId
            lstrSQL += "   AND `flgst` = '' "
            lstrSQL += "ORDER BY `anomes_fat` DESC, `mesano_ref` DESC, `nf`.`unid_id` ASC "

            If classMySQL.Consultar(lstrSQL, RS) Then
                With RS
                    If .State = ADODB.ObjectStateEnum.adStateOpen Then
                        If .RecordCount > 0 Then
                            Do While Not .EOF
                                ' Lê os dados da fatura:
                                strMesAno = IIf(IsDBNull(.Fields("mesano").Value), "", .Fields("mesano").Value)
                                ' Unlike the open list, a zero anomes_fat is not replaced by
                                ' mesano_ref here.
                                lngAnomesFat = IIf(IsDBNull(.Fields("anomes_fat").Value), 0, .Fields("anomes_fat").Value)
                                strZona = IIf(IsDBNull(.Fields("zona").Value), "", .Fields("zona").Value)
                                strLivro = IIf(IsDBNull(.Fields("livro").Value), "", .Fields("livro").Value)
                                strConta = IIf(IsDBNull(.Fields("conta").Value), "", .Fields("conta").Value)
                                datVenc = IIf(IsDBNull(.Fields("datavenc").Value), DateValue("01/01/1900"), .Fields("datavenc").Value)
                                datPag = IIf(IsDBNull(.Fields("datapag").Value), DateValue("01/01/1900"), .Fields("datapag").Value)
                                datPrazo = IIf(IsDBNull(.Fields("dataprazo").Value), DateValue("01/01/1900"), .Fields("dataprazo").Value)
                                dblDocumento = IIf(IsDBNull(.Fields("numnf").Value), 0, .Fields("numnf").Value)
                                dblValor = IIf(IsDBNull(.Fields("valortot").Value), 0, .Fields("valortot").Value)
                                dblValorLiq = IIf(IsDBNull(.Fields("valorliq").Value), 0, .Fields("valorliq").Value)
                                lngDocPagamento = IIf(IsDBNull(.Fields("banarrec").Value), 0, .Fields("banarrec").Value)
                                strBanPag = IIf(IsDBNull(.Fields("banident").Value), "", .Fields("banident").Value)
                                strGrupo = IIf(IsDBNull(.Fields("grupo").Value), "B", .Fields("grupo").Value)
                                lintDias = DateDiff(DateInterval.Day, datVenc, datSistema)
                                strEnvioEmail = IIf(IsDBNull(.Fields("envio_email_fatura").Value), "N", .Fields("envio_email_fatura").Value)
                                strMicroGeracao = IIf(IsDBNull(.Fields("micro_geracao").Value), 0, .Fields("micro_geracao").Value)
                                strMicroGeracaoDistribuida = IIf(IsDBNull(.Fields("micro_geracao_distribuida").Value), 0, .Fields("micro_geracao_distribuida").Value)
                                ' The other-unit total also sums valorliq, and it feeds
                                ' pdblValorAbertoOutras and nothing else.
                                dblTotAbertoOutras = dblTotAbertoOutras + dblValorLiq

                                ' Inclui a fatura no ListView:
                                With plsvFaturasAbertasOutrasUC
                                    With .Items
                                        .Add(Right(lngAnomesFat, 2) & "/" & Left(lngAnomesFat, 4))
                                        With .Item(.Count - 1).SubItems
                                            .Add(Format(datVenc, "dd/MM/yyyy"))
                                            .Add(Format(dblValorLiq, "#,##0.00"))
                                            .Add(Format(dblDocumento, "###,###0"))
                                            .Add(Format(lintDias, "###,###0"))
                                            .Add(strZona & "." & strLivro & "." & strConta)
                                            .Add(pstrNome)
                                            .Add(strGrupo)
                                            .Add(strMesAno)
                                            .Add(strEnvioEmail)
                                            .Add(strMicroGeracao)
                                            .Add(strMicroGeracaoDistribuida)
                                        End With

                                        ' Same colour rules as the open list: blue while the
                                        ' deadline holds, red once the due date has passed.
                                        If datPrazo >= datSistema Then
                                            .Item(.Count - 1).SubItems(0).BackColor = System.Drawing.Color.Blue
                                        Else

                                            If datVenc < datSistema Then
                                                .Item(.Count - 1).SubItems(0).BackColor = System.Drawing.Color.Red
                                            End If
                                        End If
                                    End With
                                End With

                                ' Latest due date among the other units' open invoices; it starts
                                ' at 01/01/1900 like its counterpart.
                                If datVenc > datMaiorVencAbertoOutras Then
                                    datMaiorVencAbertoOutras = datVenc
                                End If

                                ' Vai para a próxima fatura:
                                .MoveNext()

                            Loop

                            .Close()
                        End If
                    End If
                End With
            End If
        End If

        ' ------------------------------------------------------------------------------------------------------------
        ' Busca dados das faturas de consumo pagas
        ' ------------------------------------------------------------------------------------------------------------
        lstrSQL = "SELECT `nf`.`micro_geracao`, `nf`.`micro_geracao_distribuida`, `envio_email_fatura`, `flgst`, `mesano_ref`, `mesano`, `datavenc`, `valortot`, `valorliq`, `datapag`, `nf`.`banarrec`, `nf`.`banident`, `numnf`, `nf`.`cons_id`, `dataprazo`, `nf`.`zona`, `nf`.`livro`, `nf`.`conta`, `nf`.`grupo`, `anomes_fat` "
        lstrSQL += "  FROM " & banco_de_dados & ".`nf` "
        lstrSQL += "  LEFT JOIN " & banco_de_dados & ".`uc_faturamento` uc ON nf.zona = uc.zona And nf.livro = uc.livro And nf.conta = uc.conta "
        lstrSQL += " WHERE `nf`.`cons_id` = " & pintConsId
        If pintUnidId > 0 Then
            lstrSQL += "   AND `nf`.`unid_id` = " & pintUnidId
        End If
        ' Rows with `flgst` 'P' fill the paid list, newest mesano_ref first, capped by
        ' pintLimiteFaturas. They add to no total or count output.
        lstrSQL += "   AND `flgst` = 'P' "
        lstrSQL += "ORDER BY `mesano_ref` DESC "
        If pintLimiteFaturas > 0 Then
            lstrSQL += " LIMIT " & pintLimiteFaturas
        End If

        If classMySQL.Consultar(lstrSQL, RS) Then
            With RS
                If .State = ADODB.ObjectStateEnum.adStateOpen Then
                    If .RecordCount > 0 Then
                        Do While Not .EOF
                            ' Lê os dados da fatura:
                            strMesAno = IIf(IsDBNull(.Fields("mesano").Value), "", .Fields("mesano").Value)
                            lngAnomesFat = IIf(IsDBNull(.Fields("anomes_fat").Value), 0, .Fields("anomes_fat").Value)
                            strZona = IIf(IsDBNull(.Fields("zona").Value), "", .Fields("zona").Value)
                            strLivro = IIf(IsDBNull(.Fields("livro").Value), "", .Fields("livro").Value)
                            strConta = IIf(IsDBNull(.Fields("conta").Value), "", .Fields("conta").Value)
                            datVenc = IIf(IsDBNull(.Fields("datavenc").Value), DateValue("01/01/1900"), .Fields("datavenc").Value)
                            datPag = IIf(IsDBNull(.Fields("datapag").Value), DateValue("01/01/1900"), .Fields("datapag").Value)
                            datPrazo = IIf(IsDBNull(.Fields("dataprazo").Value), DateValue("01/01/1900"), .Fields("dataprazo").Value)
                            dblDocumento = IIf(IsDBNull(.Fields("numnf").Value), 0, .Fields("numnf").Value)
                            dblValor = IIf(IsDBNull(.Fields("valortot").Value), 0, .Fields("valortot").Value)
                            dblValorLiq = IIf(IsDBNull(.Fields("valorliq").Value), 0, .Fields("valorliq").Value)
                            lngDocPagamento = IIf(IsDBNull(.Fields("banarrec").Value), 0, .Fields("banarrec").Value)
                            strBanPag = IIf(IsDBNull(.Fields("banident").Value), "", .Fields("banident").Value)
                            strGrupo = IIf(IsDBNull(.Fields("grupo").Value), "B", .Fields("grupo").Value)
                            strEnvioEmail = IIf(IsDBNull(.Fields("envio_email_fatura").Value), "N", .Fields("envio_email_fatura").Value)
                            strMicroGeracao = IIf(IsDBNull(.Fields("micro_geracao").Value), 0, .Fields("micro_geracao").Value)
                            strMicroGeracaoDistribuida = IIf(IsDBNull(.Fields("micro_geracao_distribuida").Value), 0, .Fields("micro_geracao_distribuida").Value)

                            ' Inclui a fatura no ListView:
                            With plsvFaturasPagas
                                With .Items
                                    .Add(Right(lngAnomesFat, 2) & "/" & Left(lngAnomesFat, 4))
                                    With .Item(.Count - 1).SubItems
                                        .Add(Format(datVenc, "dd/MM/yyyy"))
                                        .Add(Format(dblValorLiq, "#,##0.00"))
                                        .Add(Format(dblDocumento, "###,###0"))
                                        ' In this list the payment date replaces the day count,
                                        ' and the document and bank fields replace the consumer
                                        ' name. Its columns therefore differ in meaning from the
                                        ' open list's at the same positions.
                                        .Add(Format(datPag, "dd/MM/yyyy"))
                                        .Add(strZona & "." & strLivro & "." & strConta)
                                        .Add(Format(lngDocPagamento, "###,###0"))
                                        .Add(strBanPag)
                                        .Add(strGrupo)
                                        .Add(strMesAno)
                                        .Add(strEnvioEmail)
                                        .Add(strMicroGeracao)
                                        .Add(strMicroGeracaoDistribuida)
                                    End With
                                End With
                            End With

                            ' Vai para a próxima fatura:
                            .MoveNext()

                        Loop

                        .Close()
                    End If
                End If
            End With
        End If

        ' Busca dados das faturas de consumo em reserva:
        pdblValorAbertoReserva = 0

        ' The reserve query filters by consumer only, so reserve invoices of every unit are listed
        ' even when pintUnidId is given. It selects `flgst` 'R' or 'J' and has no LIMIT. The
        ' optional ByRef total was zeroed just before, so a caller passing the same variable again
        ' does not accumulate.
        lstrSQL = "SELECT `flgst`, `mesano_ref`, `mesano`, `datavenc`, `valortot`, `valorliq`, `datapag`, `banarrec`, `banident`, `numnf`, `cons_id`, `dataprazo`, `zona`, `livro`, `conta`, `grupo`, `anomes_fat` "
        lstrSQL += "  FROM " & banco_de_dados & ".`nf` "
        lstrSQL += " WHERE `cons_id` = " & pintConsId
        lstrSQL += "   AND `flgst` IN('R','J') "
        lstrSQL += "ORDER BY `mesano_ref` DESC "

        If classMySQL.Consultar(lstrSQL, RS) Then
            With RS
                If .State = ADODB.ObjectStateEnum.adStateOpen Then
                    If .RecordCount > 0 Then
                        Do While Not .EOF
                            ' Lê os dados da fatura:
                            strMesAno = IIf(IsDBNull(.Fields("mesano").Value), "", .Fields("mesano").Value)
                            lngAnomesFat = IIf(IsDBNull(.Fields("anomes_fat").Value), 0, .Fields("anomes_fat").Value)
                            strZona = IIf(IsDBNull(.Fields("zona").Value), "", .Fields("zona").Value)
                            strLivro = IIf(IsDBNull(.Fields("livro").Value), "", .Fields("livro").Value)
                            strConta = IIf(IsDbNull(.Fields("conta").Value), "", .Fields("conta").Value)
                            datVenc = IIf(IsDbNull(.Fields("datavenc").Value), DateValue("01/01/1900"), .Fields("datavenc").Value)
                            datPag = IIf(IsDbNull(.Fields("datapag").Value), DateValue("01/01/1900"), .Fields("datapag").Value)
                            datPrazo = IIf(IsDBNull(.Fields("dataprazo").Value), DateValue("01/01/1900"), .Fields("dataprazo").Value)
                            dblDocumento = IIf(IsDBNull(.Fields("numnf").Value), 0, .Fields("numnf").Value)
                            dblValor = IIf(IsDBNull(.Fields("valortot").Value), 0, .Fields("valortot").Value)
                            dblValorLiq = IIf(IsDBNull(.Fields("valorliq").Value), 0, .Fields("valorliq").Value)
                            lngDocPagamento = IIf(IsDBNull(.Fields("banarrec").Value), 0, .Fields("banarrec").Value)
                            strBanPag = IIf(IsDBNull(.Fields("banident").Value), "", .Fields("banident").Value)
                            strGrupo = IIf(IsDBNull(.Fields("grupo").Value), "B", .Fields("grupo").Value)
                            lintDias = DateDiff(DateInterval.Day, datVenc, datSistema)
                            ' The reserve total sums valorliq, like the open totals.
                            pdblValorAbertoReserva = pdblValorAbertoReserva + dblValorLiq

                            ' Inclui a fatura no ListView:
                            With plsvFaturasReserva
                                With .Items
                                    .Add(Right(lngAnomesFat, 2) & "/" & Left(lngAnomesFat, 4))
                                    With .Item(.Count - 1).SubItems
                                        .Add(Format(datVenc, "dd/MM/yyyy"))
                                        .Add(Format(dblValorLiq, "#,##0.00"))
                                        .Add(Format(dblDocumento, "###,###0"))
                                        .Add(Format(lintDias, "###,###0"))
                                        .Add(strZona & "." & strLivro & "." & strConta)
                                        .Add(pstrNome)
                                        .Add(strGrupo)
                                        .Add(strMesAno)
                                    End With

                                    ' Muda cor do item:
                                    If datPrazo >= datSistema Then '- nao desliga
                                        .Item(.Count - 1).SubItems(0).BackColor = System.Drawing.Color.Blue
                                    Else
                                        If datVenc < datSistema Then '- desliga
                                            .Item(.Count - 1).SubItems(0).BackColor = System.Drawing.Color.Red
                                        End If
                                    End If
                                End With
                            End With

                            ' Vai para a próxima fatura:
                            .MoveNext()

                        Loop

                        .Close()
                    End If
                End If
            End With
        End If

        ' ------------------------------------------------------------------------------------------------------------

        ' Calcula valor em aberto: ---------------------------------------------------------------------------------
        pintQtdeAberto = plsvFaturasAberto.Items.Count
        ' Assigning the formatted text back to a Double rounds the total to two decimals, so
        ' 1234.567 comes back as 1234.57. Because the text carries a group separator, this relies
        ' on formatting and conversion running under the same culture.
        pdblValorAberto = Format(dblTotAberto, "#,##0.00")
        ' An empty list yields "" instead of the 01/01/1900 starting value.
        If plsvFaturasAberto.Items.Count = 0 Then
            pstrVencMaior = ""
        Else
            pstrVencMaior = Format(datMaiorVencAberto, "dd/MM/yyyy")
        End If

        ' Counts are read from the lists just filled, so each equals the number of rows shown.
        pintQtdeAbertoOutras = plsvFaturasAbertasOutrasUC.Items.Count
        pintQtdeAbertoReserva = plsvFaturasReserva.Items.Count
        pdblValorAbertoOutras = Format(dblTotAbertoOutras, "#,##0.00")
        If plsvFaturasAbertasOutrasUC.Items.Count = 0 Then
            pstrVencMaiorOutras = ""
        Else
            pstrVencMaiorOutras = Format(datMaiorVencAbertoOutras, "dd/MM/yyyy")
        End If

        'Buscar as faturas a revisar
        lstrSQL = "SELECT `envio_email_fatura`, `flgst`, `mesano_ref`, `mesano`, `datavenc`, `valortot`, `valorliq`, `datapag`, `nf`.`banarrec`, `nf`.`banident`, `numnf`, `nf`.`cons_id`, `dataprazo`, `nf`.`zona`, `nf`.`livro`, `nf`.`conta`, `nf`.`grupo`, `anomes_fat`, `cancelada_mesano`, `cancelada_numnf` "
        lstrSQL += "  FROM " & banco_de_dados & ".`nf` "
        lstrSQL += "  LEFT JOIN " & banco_de_dados & ".`uc_faturamento` uc ON nf.zona = uc.zona And nf.livro = uc.livro And nf.conta = uc.conta "
        lstrSQL += " WHERE `nf`.`cons_id` = " & pintConsId
        If pintUnidId > 0 Then
            lstrSQL += "   AND `nf`.`unid_id` = " & pintUnidId
        End If
        lstrSQL += " AND flgmedfat = 'S' "
        lstrSQL += "ORDER BY `mesano_ref` DESC "
        If pintLimiteFaturas > 0 Then
            lstrSQL += " LIMIT " & pintLimiteFaturas
        End If

        If classMySQL.Consultar(lstrSQL, RS) Then
            With RS
                If .State = ADODB.ObjectStateEnum.adStateOpen Then
                    If .RecordCount > 0 Then
                        While Not .EOF
                            ' Lê os dados da fatura:
                            strMesAno = IIf(IsDBNull(.Fields("mesano").Value), "", .Fields("mesano").Value)
                            lngAnomesFat = IIf(IsDBNull(.Fields("anomes_fat").Value), 0, .Fields("anomes_fat").Value)
                            strZona = IIf(IsDBNull(.Fields("zona").Value), "", .Fields("zona").Value)
                            strLivro = IIf(IsDBNull(.Fields("livro").Value), "", .Fields("livro").Value)
                            strConta = IIf(IsDBNull(.Fields("conta").Value), "", .Fields("conta").Value)
                            datVenc = IIf(IsDBNull(.Fields("datavenc").Value), DateValue("01/01/1900"), .Fields("datavenc").Value)
                            datPag = IIf(IsDBNull(.Fields("datapag").Value), DateValue("01/01/1900"), .Fields("datapag").Value)
                            datPrazo = IIf(IsDBNull(.Fields("dataprazo").Value), DateValue("01/01/1900"), .Fields("dataprazo").Value)
                            dblDocumento = IIf(IsDBNull(.Fields("numnf").Value), 0, .Fields("numnf").Value)
                            dblValor = IIf(IsDBNull(.Fields("valortot").Value), 0, .Fields("valortot").Value)
                            dblValorLiq = IIf(IsDBNull(.Fields("valorliq").Value), 0, .Fields("valorliq").Value)
                            strGrupo = IIf(IsDBNull(.Fields("grupo").Value), "B", .Fields("grupo").Value)
                            strEnvioEmail = IIf(IsDBNull(.Fields("envio_email_fatura").Value), "N", .Fields("envio_email_fatura").Value)
                            ' A null cancelada_mesano is shown as "" and a null cancelada_numnf as
                            ' 0 in the last two columns.
                            strCanceladaMesAno = IIf(IsDBNull(.Fields("cancelada_mesano").Value), "", .Fields("cancelada_mesano").Value)
                            dblCanceladaNumNF = IIf(IsDBNull(.Fields("cancelada_numnf").Value), 0, .Fields("cancelada_numnf").Value)


                            ' Inclui a fatura no ListView:
                            With plsvFaturasRefaturadas
                                With .Items
                                    .Add(Right(lngAnomesFat, 2) & "/" & Left(lngAnomesFat, 4))
                                    With .Item(.Count - 1).SubItems
                                        .Add(Format(datVenc, "dd/MM/yyyy"))
                                        .Add(Format(dblValorLiq, "#,##0.00"))
                                        .Add(Format(dblDocumento, "###,###0"))
                                        .Add(Format(datPag, "dd/MM/yyyy"))
                                        .Add(strZona & "." & strLivro & "." & strConta)
                                        .Add(strGrupo)
                                        .Add(Format(dblCanceladaNumNF, "###,###0"))
                                        .Add(strCanceladaMesAno)
                                    End With


                                End With
                            End With


                            ' Vai para a próxima fatura:
                            .MoveNext()

                        End While

                        ' Closed only after a loop has run, as with the earlier queries.
                        .Close()

                    End If

                End If

            End With

        End If


    End Sub


    'Consultar Consumos
    Public Sub LocalizarConsumos(ByVal zonalivroconta As String, _
                                ByRef plvconsumos As ListView, _
                                ByVal grupo As String, _
                                ByRef consumoMaior As String, _
                                ByRef consumoMenor As String, _
                                ByRef consumoMedia As String, _
                                ByVal codigouc As String, _
                                ByVal codConsumidor As String, _
                                ByVal numero_meses As String)

        ' Rebuilds plvconsumos's columns for group "A" or "B" and lists up to numero_meses `nf`
        ' rows of one unit, newest first, reading meter values out of the `itensserv` text through
        ' BuscaValorItem. consumoMaior, consumoMenor and consumoMedia return the highest value,
        ' the lowest value and the rounded average of one column as text, or "0" each when nothing
        ' is listed.
        Dim lstrSQL As String
        Dim Registro As New ADODB.Recordset
        ' An empty numero_meses means 12 rows. The text reaches the LIMIT through Val, so
        ' non-numeric text gives LIMIT 0 and an empty list.
        If numero_meses.Length < 1 Then numero_meses = "12"
        Dim lstrSub As String
        Dim strMesAno As String
        Dim strMesRef As String

        ' These are declared as String but hold numbers. They are compared with and added to
        ' Doubles later through implicit conversion, and group B rows leave the group A values
        ' unchanged from their initial "0".
        Dim strConsumoP As String = 0
        Dim strConsumoFp As String = 0
        Dim strDemandaP As String = 0
        Dim strDemandaFp As String = 0
        Dim strLeituraP As String = 0
        Dim strLeituraAnteriorP As String = 0
        Dim strLeitura As String = 0
        Dim strLeituraAnterior As String = 0
        Dim strDataLeit As String = 0
        Dim strConsAtaName As String
        Dim strConsAtaCodi As String
        Dim strConsAtaCont As String
        ' The minimum starts far above any reading so that the first listed row replaces it.
        Dim dblConsumoMenor As Double = 200000000000
        Dim dblConsumoMaior As Double = 0
        Dim dblConsumoMedia As Double = 0
        Dim strLeituraAtual As String
        Dim strItensServ As String
        Dim strItensServOutr As String
        Dim strTA As String
        Dim strNumero As String
        Dim intIdCons As Long = 0
        Dim intIdUC As Long = 0

        ' zonalivroconta has to be the 11 characters without separators. For example,
        ' "00112000345" splits into zona "001", livro "12" and conta "000345".
        strConsAtaName = Strings.Mid(zonalivroconta, 1, 3)
        strConsAtaCodi = Strings.Mid(zonalivroconta, 4, 2)
        strConsAtaCont = Strings.Mid(zonalivroconta, 6, 6)

        'Busca base de dado do FatWin
        plvconsumos.Items.Clear()
        ' Columns are rebuilt on every call because their set depends on grupo. A grupo other than
        ' "A" or "B" leaves the list without columns, while matching rows are still added through
        ' the group B branch.
        plvconsumos.Columns.Clear()
        If IsNumeric(codConsumidor) Then
            ' Local ids are turned into billing ids through classPrincipal.GetValorCampoTabela,
            ' with 0 passed as the last argument. A non-numeric id skips the lookup and leaves 0.
            intIdCons = classPrincipal.GetValorCampoTabela("`consreg_fatwin`", "`consumidor`", "`id` = " & codConsumidor, 0)
        End If
        If IsNumeric(codigouc) Then
            intIdUC = classPrincipal.GetValorCampoTabela("`unid_id_fatwin`", "`uc`", "`id` = " & codigouc, 0)
        End If
        Select Case grupo
            Case "A"
                plvconsumos.Columns.Add("Mês/Ano", 70, HorizontalAlignment.Left)
                plvconsumos.Columns.Add("Consumo P", 60, HorizontalAlignment.Right)
                plvconsumos.Columns.Add("Consumo FP", 70, HorizontalAlignment.Right)
                plvconsumos.Columns.Add("Demanda P", 70, HorizontalAlignment.Right)
                plvconsumos.Columns.Add("Demanda FP", 85, HorizontalAlignment.Center)
                plvconsumos.Columns.Add("Data Leitura", 85, HorizontalAlignment.Center)
                plvconsumos.Columns.Add("Leitura P", 65, HorizontalAlignment.Right)
                plvconsumos.Columns.Add("Leit.Ant.P ", 65, HorizontalAlignment.Right)
                plvconsumos.Columns.Add("Dias", 60, HorizontalAlignment.Right)
            Case "B"
                plvconsumos.Columns.Add("Mês/Ano", 70, HorizontalAlignment.Left)
                plvconsumos.Columns.Add("Fatura", 60, HorizontalAlignment.Right)
                plvconsumos.Columns.Add("kWh Lido", 70, HorizontalAlignment.Right)
                plvconsumos.Columns.Add("kWh Fat.", 70, HorizontalAlignment.Right)
                plvconsumos.Columns.Add("Data Leitura", 85, HorizontalAlignment.Center)
                plvconsumos.Columns.Add("Leitura", 65, HorizontalAlignment.Right)
                plvconsumos.Columns.Add("Leit. Ant.", 65, HorizontalAlignment.Right)
                plvconsumos.Columns.Add("Dias", 60, HorizontalAlignment.Right)
        End Select

        lstrSQL = "SELECT `numnf`, `itensserv`, `dataleitant`, `dataleit`, `mesano_ref`, `mesano`, `ta`, `dias`, `zona`, `livro`, `conta`, `flgst`, `grupo`, `unid_id`, `cons_id` "
        lstrSQL = lstrSQL & "  FROM  " & banco_de_dados & ".`nf` "
        ' Rows with `flgst` 'C' are left out, and grupo has to match the `nf` column exactly.
        lstrSQL = lstrSQL & " WHERE `flgst` <> 'C' "
        lstrSQL = lstrSQL & "   AND `grupo` = '" & EscaparSQL(grupo) & "' "

        ' The unit is matched by billing unit id when the lookup found one, otherwise by the
        ' zona/livro/conta split. The consumer filter is added only for a positive billing
        ' consumer id.
        If intIdUC = 0 Then
            lstrSQL = lstrSQL & "   AND `zona` = '" & EscaparSQL(strConsAtaName) & "' "
            lstrSQL = lstrSQL & "   AND `livro` = '" & EscaparSQL(strConsAtaCodi) & "' "
            lstrSQL = lstrSQL & "   AND `conta` = '" & EscaparSQL(strConsAtaCont) & "' "
        Else
            lstrSQL = lstrSQL & "   AND `nf`.`unid_id` = " & intIdUC
        End If
        If intIdCons > 0 Then
            lstrSQL = lstrSQL & "   AND `nf`.`cons_id` = " & intIdCons
        End If

        lstrSQL = lstrSQL & " ORDER BY `mesano_ref` DESC "
        lstrSQL = lstrSQL & " LIMIT " & Val(numero_meses) & " "

        If classMySQL.Consultar(lstrSQL, Registro) Then
            If Registro.RecordCount > 0 Then
                While Not Registro.EOF
                    lstrSub = Registro.Fields("itensserv").Value.ToString
                    ' Characters 3 and 4 of `ta` choose which item codes group A reads: "A4" rows
                    ' use one consumption item, and other rows use separate P and FP items that
                    ' match the column headers.
                    strMesRef = Mid(Registro.Fields("ta").Value.ToString(), 3, 2)

                    If grupo = "A" Then
                        strLeituraP = BuscaValorItem(lstrSub, "0302040008")
                        strLeituraAnteriorP = BuscaValorItem(lstrSub, "0302040007")

                        ' On "A4" rows the FP consumption is set to 0 and the FP demand is left
                        ' empty, so those rows show a blank FP demand cell.
                        If strMesRef = "A4" Then
                            strConsumoP = CDbl(FormatNumber(BuscaValorItem(lstrSub, "0302010009"), 0,,,))
                            strConsumoFp = 0
                            ' Each demand value is the sum of two item totals. FormatNumber rounds
                            ' it to a whole number as text and CDbl turns that text back into a
                            ' number.
                            strDemandaP = CDbl(FormatNumber(BuscaValorItem(lstrSub, "0302010017") + BuscaValorItem(lstrSub, "0302010018"), 0,,,))
                            strDemandaFp = ""
                        Else
                            strConsumoP = CDbl(FormatNumber(BuscaValorItem(lstrSub, "0302010010"), 0,,,))
                            strConsumoFp = CDbl(FormatNumber(BuscaValorItem(lstrSub, "0302010011"), 0,,,))
                            strDemandaP = CDbl(FormatNumber(BuscaValorItem(lstrSub, "0302010021") + BuscaValorItem(lstrSub, "0302010022"), 0,,,))
                            strDemandaFp = CDbl(FormatNumber(BuscaValorItem(lstrSub, "0302010025") + BuscaValorItem(lstrSub, "0302010026"), 0,,,))
                        End If
                    Else
                        ' Group B reads four totals: 030201008 fills "kWh Lido", 030201009 fills
                        ' "kWh Fat.", and 0302990039 and 0302990040 fill the two reading columns.
                        strLeituraP = BuscaValorItem(lstrSub, "0302990039")
                        strLeituraAnteriorP = BuscaValorItem(lstrSub, "0302990040")
                        strLeitura = BuscaValorItem(lstrSub, "030201008")
                        strLeituraAnterior = BuscaValorItem(lstrSub, "030201009")
                    End If

                    'Popular listview
                    If grupo = "A" Then
                        ' mesano_ref in yyyymm form is shown as MM/YYYY. Nine cells are added,
                        ' matching the nine group A columns.
                        plvconsumos.Items.Add(Right(Registro.Fields("mesano_ref").Value.ToString, 2) & "/" & Left(Registro.Fields("mesano_ref").Value, 4))
                        plvconsumos.Items(plvconsumos.Items.Count - 1).SubItems.Add(strConsumoP)
                        plvconsumos.Items(plvconsumos.Items.Count - 1).SubItems.Add(strConsumoFp)
                        plvconsumos.Items(plvconsumos.Items.Count - 1).SubItems.Add(strDemandaP)
                        plvconsumos.Items(plvconsumos.Items.Count - 1).SubItems.Add(strDemandaFp)
                        plvconsumos.Items(plvconsumos.Items.Count - 1).SubItems.Add(Registro.Fields("dataleit").Value)
                        plvconsumos.Items(plvconsumos.Items.Count - 1).SubItems.Add(strLeituraP)
                        plvconsumos.Items(plvconsumos.Items.Count - 1).SubItems.Add(strLeituraAnteriorP)
                        plvconsumos.Items(plvconsumos.Items.Count - 1).SubItems.Add(Registro.Fields("dias").Value)

                        'Buscando os maiores e menores
                        If strConsumoFp < dblConsumoMenor Then dblConsumoMenor = strConsumoFp
                        ' For group A, the maximum, the minimum and the sum all use the FP
                        ' consumption value, which is 0 on "A4" rows, so any "A4" row pulls the
                        ' minimum down to 0.
                        If strConsumoFp > dblConsumoMaior Then dblConsumoMaior = strConsumoFp
                        dblConsumoMedia += strConsumoFp
                    Else

                        ' Eight cells are added, matching the eight group B columns; a grupo
                        ' outside "A" and "B" also arrives here.
                        plvconsumos.Items.Add(Right(Registro.Fields("mesano_ref").Value.ToString, 2) & "/" & Left(Registro.Fields("mesano_ref").Value, 4))
                        plvconsumos.Items(plvconsumos.Items.Count - 1).SubItems.Add(Registro.Fields("numnf").Value)
                        plvconsumos.Items(plvconsumos.Items.Count - 1).SubItems.Add(strLeitura)
                        plvconsumos.Items(plvconsumos.Items.Count - 1).SubItems.Add(strLeituraAnterior)
                        plvconsumos.Items(plvconsumos.Items.Count - 1).SubItems.Add(Registro.Fields("dataleit").Value)
                        plvconsumos.Items(plvconsumos.Items.Count - 1).SubItems.Add(strLeituraP)
                        plvconsumos.Items(plvconsumos.Items.Count - 1).SubItems.Add(strLeituraAnteriorP)
                        plvconsumos.Items(plvconsumos.Items.Count - 1).SubItems.Add(Registro.Fields("dias").Value.ToString)
                        'Buscando os maiores e menores
                        If strLeituraAnterior < dblConsumoMenor Then dblConsumoMenor = strLeituraAnterior
                        ' For group B, the extremes and the sum use strLeituraAnterior, the value
                        ' shown under "kWh Fat.".
                        If strLeituraAnterior > dblConsumoMaior Then dblConsumoMaior = strLeituraAnterior
                        ' At the end the running sum is divided by the number of listed rows and
                        ' passed through Math.Round, which rounds halves to even. A sum of 401
                        ' over 3 rows gives 133.67, returned as "134".
                        dblConsumoMedia += strLeituraAnterior
                    End If

                    'Avança Registro
                    Registro.MoveNext()
                End While
            Else

            End If
        Else

        End If

        'Buscando media
        consumoMedia = IIf(plvconsumos.Items.Count = 0, "0", Math.Round(dblConsumoMedia / plvconsumos.Items.Count))
        ' With no rows listed, the maximum and minimum come back as "0" rather than their starting
        ' values.
        consumoMaior = IIf(plvconsumos.Items.Count = 0, "0", dblConsumoMaior)
        consumoMenor = IIf(plvconsumos.Items.Count = 0, "0", dblConsumoMenor)

    End Sub

    'Buscando código no grupo de itens -> grupo TA
    Public Function BuscaValorItem(ByVal astrTexto As String, ByVal astrBusca As String) As Double
        ' --------------------------------------------------------------------------------------------------------------------
        ' - Função para buscar o valor de um item dentro de um grupo de itens.
        ' --------------------------------------------------------------------------------------------------------------------

        Dim lintI As Integer = 1
        ' The text is read as items of the form code?value or code?value$rest, each closed by ';'.
        ' The function returns the sum of the values of every item, from the first match onward,
        ' whose code starts with astrBusca.
        Dim lintBarra As Integer
        Dim lintInterrogacao As Integer
        Dim lintDolar As Integer
        Dim lstrItem As String
        Dim lstrCodItem As String
        Dim ldblValor As Double = 0.0
        Dim ldblValorAux As Double = 0.0

        ' Scanning starts where astrBusca first occurs anywhere in the text. When it does not
        ' occur at all, the result is 0.
        lintI = InStr(lintI, astrTexto, astrBusca)
        If lintI > 0 Then
            ' Walks item by item until the position passes the end of the text.
            Do While lintI <= Len(astrTexto)
                lintBarra = InStr(lintI, astrTexto, ";")
                ' Every item, the last one included, has to end with ';'. Otherwise InStr returns
                ' 0 and Mid is given a negative length.
                lstrItem = Trim(Mid(astrTexto, lintI, lintBarra - lintI))
                lintInterrogacao = InStr(1, lstrItem, "?")
                lintDolar = InStr(1, lstrItem, "$")
                ' Every item has to contain '?', because Left with a length of -1 fails.
                lstrCodItem = Left(lstrItem, lintInterrogacao - 1)
                If lintDolar > 0 Then
                    ' Items coded 0302080099 do not read a new value, so ldblValor keeps the
                    ' previous item's value for them.
                    If lstrCodItem <> "0302080099" Then
                        If (lintInterrogacao + 1) = lintDolar Then
                            ldblValor = 0.0
                        Else
                            ' The value is the text between '?' and '$', with '.' swapped for ','
                            ' before the implicit Double conversion, so it reads as a decimal
                            ' under a comma-decimal culture. Example: "0302010010?150.5$x" yields
                            ' "150,5", which is 150.5 there. The IIf keeps the Mid length at least
                            ' 1.
                            ldblValor = Replace(Mid(lstrItem, lintInterrogacao + 1, IIf(lintDolar - 1 - lintInterrogacao <= 0, 1, lintDolar - 1 - lintInterrogacao)), ".", ",")
                        End If
                    End If
                Else
                    If lstrCodItem <> "0302080099" Then
                        If (lintInterrogacao + 1) > Len(lstrItem) Then
                            ldblValor = 0.0
                        Else
                            ' Without '$', the value runs from just after '?' to the end of the
                            ' item; "0302010011?20" yields 20.
                            ldblValor = Replace(Mid(lstrItem, lintInterrogacao + 1, IIf(Len(lstrItem) - lintInterrogacao <= 0, 1, Len(lstrItem) - lintInterrogacao)), ".", ",")
                        End If
                    End If
                End If
                ' This is a prefix match, so a nine-character search such as "030201008" sums
                ' every item whose code begins with it, and one call can total several items.
                If Left(lstrCodItem, Len(astrBusca)) = astrBusca Then
                    ldblValorAux = ldblValorAux + ldblValor
                End If

                ' Jumps past the ';' to the start of the next item.
                lintI = lintBarra + 1
            Loop
        End If

        BuscaValorItem = ldblValorAux
    End Function

    'Functions para imprimir o extrato
    Public Sub ImprimirExtrato(ByVal codUc As String, ByVal grupo As String, ByVal Subclasse As String, ByVal extrato_completo As String, ByVal pFormOrigem As Form)
        ' Builds the statement for one unit: main data, open, paid, reserve and consumption
        ' subreports, the header, and the parameters that hide empty sections. It then shows
        ' frmRelatorio owned by pFormOrigem. When the main query finds no unit, nothing is shown
        ' and no message appears; "Erro ao consultar!" is shown only when the main query itself
        ' fails.
        Dim RPrincipal As New ReportDocument
        Dim sSQL As String
        Dim rsPrincipal As New ADODB.Recordset
        Dim rsPagos As New ADODB.Recordset
        Dim rsAbertas As New ADODB.Recordset
        Dim rsReserva As New ADODB.Recordset
        Dim rsConsumos As New ADODB.Recordset
        Dim txtzonalivroconta As String = ""


        'México as letras 
        grupo = Left(grupo, 1)
        Subclasse = Mid(Subclasse, 1, 2)
        ' grupo is cut to one letter and escaped before being pasted into every query, and
        ' Subclasse keeps two characters for the "A4" comparison. A non-numeric codUc becomes "0",
        ' so the id always enters the SQL as a number.
        grupo = EscaparSQL(grupo)
        If Not IsNumeric(codUc) Then codUc = "0"

        'Montar SQL do relatório
        sSQL = "SELECT uc.nome, uc.id AS id_uc, LEFT(uc.rota, 4) AS rota, RIGHT(uc.rota, 4) AS sequencia, uc.clas AS classe, uc.cpf_cnpj, uc.rg, uc.insc AS ie, uc.situacao, uc.end AS endereco, uc.bairro, uc.numero, uc.cep, uc.uf, uc.complement AS complemento, uc.cidade, uc.fase AS tipo_fase, uc.zona, uc.livro, uc.conta, (SELECT nmbco FROM " & banco_de_dados & ".bancos bc WHERE bc.ban_id = uc.banco) AS descricao_banco_pagamento, nf.valortot AS valor_total, CONVERT(CONCAT(RIGHT(nf.mesano_ref, 2), '/', LEFT(nf.mesano_ref, 4)) USING utf8) AS ano_mes, nf.numnf AS id_nf, nf.datapag AS data_pagamento, nf.datast AS data_reserva, nf.datavenc AS data_vencimento, uc.banco AS descricao_banco_faturamento, nf.unid_id AS id_uc_nf "
        sSQL += "FROM " & banco_de_dados & ".uc_faturamento uc LEFT JOIN " & banco_de_dados & ".nf nf ON (uc.id = nf.unid_id AND `nf`.`grupo` = '" & grupo.ToUpper & "') "
        sSQL += "WHERE uc.id = " & codUc & " AND LEFT(uc.grupo,1) = '" & grupo.ToUpper & "' "
        sSQL += "LIMIT 1 "


        If classMySQL.Consultar(sSQL, rsPrincipal) Then
            If rsPrincipal.RecordCount > 0 Then

                'Montando zona livro conta para atualizar tela
                txtzonalivroconta = rsPrincipal.Fields("zona").Value.ToString & "." & rsPrincipal.Fields("livro").Value.ToString & "." & rsPrincipal.Fields("conta").Value.ToString

                'Buscando relatorio principal
                Try
                    ' The report file is loaded from the rel folder under the application
                    ' directory. Any load failure shows a message and ends the method before
                    ' anything is bound.
                    RPrincipal.Load(My.Application.Info.DirectoryPath & "\rel\ExtratoUC.rpt")
                Catch ex As Exception
                    MsgBox("Não foi possível localizar o arquivo `ExtratoUC.rpt`!", 16)
                    Exit Sub
                End Try

                ' The main section is bound before the subreports, all of which hang off this
                ' ReportDocument.
                RPrincipal.SetDataSource(rsPrincipal)

                'Fazer parte das NFs em abertas-----------------------------------------------------------------------------------------------------------------
                sSQL = "SELECT nf.banident AS descricao_banco_pagamento, nf.valortot AS valor_total, CONVERT(CONCAT(RIGHT(nf.mesano_ref, 2), '/', LEFT(nf.mesano_ref, 4)) USING utf8) AS ano_mes, nf.datapag AS data_pagamento, nf.datast AS data_reserva, nf.datavenc AS data_vencimento, '-' AS descricao_banco_faturamento, nf.numnf AS id_nf, uc.id AS id_uc "
                sSQL += "FROM " & banco_de_dados & ".nf, " & banco_de_dados & ".uc_faturamento AS uc "
                sSQL += "WHERE nf.unid_id = uc.id "
                sSQL += "AND nf.cons_id = uc.cons_id "
                sSQL += "AND uc.id = " & codUc & " "
                sSQL += "AND nf.flgst = '' "
                sSQL += "AND nf.grupo = '" & grupo.ToUpper & "' "
                sSQL += "AND LEFT(uc.grupo,1) = '" & grupo.ToUpper & "' "
                sSQL += "ORDER BY nf.mesano_ref DESC "
                ' extrato_completo "0" caps the open, paid and reserve sections at the 12 newest
                ' months; any other value lists them all.
                If extrato_completo = "0" Then
                    sSQL += "LIMIT 12 "
                End If
                If classMySQL.Consultar(sSQL, rsAbertas) Then
                    If rsAbertas.RecordCount > 0 Then
                        ' A subreport is bound only when its query returned rows; the hide
                        ' parameters set below cover the empty case.
                        RPrincipal.Subreports("FaturasAberto").SetDataSource(rsAbertas)
                    End If
                End If


                'Fazer parte das NFs pagas------------------------------------------------------------------------------------------------------------------
                sSQL = "SELECT nf.banident AS descricao_banco_pagamento, nf.valortot AS valor_total, CONVERT(CONCAT(RIGHT(nf.mesano_ref, 2), '/', LEFT(nf.mesano_ref, 4)) USING utf8) AS ano_mes, nf.datapag AS data_pagamento, nf.datast AS data_reserva, nf.datavenc AS data_vencimento, uc.banco AS descricao_banco_faturamento, nf.numnf AS id_nf, uc.id AS id_uc "
                sSQL += "FROM " & banco_de_dados & ".nf, " & banco_de_dados & ".uc_faturamento AS uc "
                sSQL += "WHERE nf.unid_id = uc.id "
                sSQL += "AND nf.cons_id = uc.cons_id "
                sSQL += "AND uc.id = " & codUc & " "
                sSQL += "AND nf.grupo = '" & grupo.ToUpper & "' "
                sSQL += "AND nf.flgst = 'P' "
                sSQL += "AND LEFT(uc.grupo,1) = '" & grupo.ToUpper & "' "
                sSQL += "ORDER BY nf.mesano_ref DESC "
                If extrato_completo = "0" Then
                    sSQL += "LIMIT 12 "
                End If
                If classMySQL.Consultar(sSQL, rsPagos) Then
                    If rsPagos.RecordCount > 0 Then
                        RPrincipal.Subreports("FaturasPagas").SetDataSource(rsPagos)
                    End If
                End If

                'Fazer parte das NFs reserva-------------------------------------------------------------------------------------------------------------------
                sSQL = "SELECT nf.banident AS descricao_banco_pagamento, nf.valortot AS valor_total, CONVERT(CONCAT(RIGHT(nf.mesano_ref, 2), '/', LEFT(nf.mesano_ref, 4)) USING utf8) AS ano_mes, nf.datapag AS data_pagamento, nf.datast AS data_reserva, nf.datavenc AS data_vencimento, uc.banco AS descricao_banco_faturamento, nf.numnf AS id_nf, uc.id AS id_uc "
                sSQL += "FROM " & banco_de_dados & ".nf, " & banco_de_dados & ".uc_faturamento AS uc "
                sSQL += "WHERE nf.unid_id = uc.id "
                sSQL += "AND nf.cons_id = uc.cons_id "
                sSQL += "AND uc.id = " & codUc & " "
                sSQL += "AND nf.grupo = '" & grupo.ToUpper & "' "
                sSQL += "AND nf.flgst IN('R','J') "
                sSQL += "ORDER BY nf.mesano_ref DESC "
                If extrato_completo = "0" Then
                    sSQL += "LIMIT 12 "
                End If
                If classMySQL.Consultar(sSQL, rsReserva) Then
                    If rsReserva.RecordCount > 0 Then

                        RPrincipal.Subreports("FaturasReservaJudice").SetDataSource(rsReserva)
                    End If
                End If

                'Buscar os consumos 
                sSQL = "SELECT nf.unid_id AS id_uc,  "
                ' ano_mes uses cancelada_mesano when it is not blank, else mesano, and appends
                ' "-R" when flgmedfat is 'S' and "-C" when flgst is 'C'. For example, a blank
                ' cancelada_mesano with flgmedfat 'S' and flgst 'C' gives mesano followed by
                ' "-R-C".
                sSQL += "CONVERT(CONCAT(IF(TRIM(IFNULL(nf.cancelada_mesano,''))<>'',nf.cancelada_mesano,nf.mesano), IF(nf.flgmedfat='S','-R',''), IF(nf.flgst='C','-C','')) USING utf8) AS ano_mes,"
                ' Item codes for the database function buscavaloritem are chosen per group. In
                ' group A the "lido" columns repeat the "faturado" codes, and Subclasse "A4"
                ' switches to a different code pair.
                If grupo = "A" Then
                    If Subclasse = "A4" Then
                        sSQL += banco_de_dados & ".buscavaloritem(nf.itensserv,'0302020009') consumo_faturado_valor,"
                        sSQL += banco_de_dados & ".buscavaloritem(nf.itensserv,'0302010009') consumo_faturado_qtdade, "
                        sSQL += banco_de_dados & ".buscavaloritem(nf.itensserv,'0302020009') consumo_lido_valor,"
                        sSQL += banco_de_dados & ".buscavaloritem(nf.itensserv,'0302010009') consumo_lido_qtdade, "
                    Else
                        sSQL += banco_de_dados & ".buscavaloritem(nf.itensserv,'0302020010') consumo_faturado_valor,"
                        sSQL += banco_de_dados & ".buscavaloritem(nf.itensserv,'0302010010') consumo_faturado_qtdade, "
                        sSQL += banco_de_dados & ".buscavaloritem(nf.itensserv,'0302020010') consumo_lido_valor,"
                        sSQL += banco_de_dados & ".buscavaloritem(nf.itensserv,'0302010010') consumo_lido_qtdade, "
                    End If
                    sSQL += banco_de_dados & ".buscavaloritem(nf.itensserv,'0302040008') leitura_atual, "
                    sSQL += banco_de_dados & ".buscavaloritem(nf.itensserv,'0302040007') leitura_anterior, "
                Else
                    sSQL += banco_de_dados & ".buscavaloritem(nf.itensserv,'030202009') consumo_faturado_valor,"
                    sSQL += banco_de_dados & ".buscavaloritem(nf.itensserv,'030201009') consumo_faturado_qtdade, "
                    sSQL += banco_de_dados & ".buscavaloritem(nf.itensserv,'030202008') consumo_lido_valor,"
                    sSQL += banco_de_dados & ".buscavaloritem(nf.itensserv,'030201008') consumo_lido_qtdade, "
                    sSQL += banco_de_dados & ".buscavaloritem(nf.itensserv,'0302990039') leitura_atual, "
                    sSQL += banco_de_dados & ".buscavaloritem(nf.itensserv,'0302990040') leitura_anterior, "
                End If

                ' buscarefitem supplies the occurrence column. Consumption rows are always capped
                ' at 12, whatever extrato_completo says, and this query does not filter by
                ' `flgst`.
                sSQL += banco_de_dados & ".buscarefitem(nf.itensserv,'90410000')  ocorrencia "
                sSQL += "FROM " & banco_de_dados & ".nf, " & banco_de_dados & ".uc_faturamento AS uc "
                sSQL += "WHERE nf.unid_id = uc.id "
                sSQL += "AND nf.cons_id = uc.cons_id "
                sSQL += "AND uc.id = " & codUc & " "
                sSQL += "AND nf.grupo = '" & grupo.ToUpper & "' "
                sSQL += "ORDER BY nf.mesano_ref DESC  "
                sSQL += "LIMIT 12 "
                If classMySQL.Consultar(sSQL, rsConsumos) Then
                    If rsConsumos.RecordCount > 0 Then
                        RPrincipal.Subreports("consumos").SetDataSource(rsConsumos)
                    End If
                End If

                'Carregar o cabecalho
                RPrincipal.Subreports("cab_retrato.rpt").SetDataSource(classPrincipal.GetCabecalhoRelatorio("Extrato", "Zona, Livro e Conta: " & txtzonalivroconta))

                'Opções para ocultar as faturas abertas, pagas e refaturadas
                Dim OcultarFaturas = rsAbertas.RecordCount = 0
                ' Each section is hidden exactly when its recordset is empty, which matches the
                ' subreports that were left unbound above.
                RPrincipal.SetParameterValue("pOcultarFaturasAberto", IIf(rsAbertas.RecordCount = 0, True, False))
                RPrincipal.SetParameterValue("pOcultarFaturasPagas", IIf(rsPagos.RecordCount = 0, True, False))
                RPrincipal.SetParameterValue("pOcultarFaturasReservaJudice", IIf(rsReserva.RecordCount = 0, True, False))

                'chamando o form do report
                Dim frmR As New frmRelatorio
                ' The title pads codUc to five digits, so "42" gives "00042".
                frmR.Text = "Extrato - Unidade Consumidora " & Format(Convert.ToInt32(codUc), "00000")
                frmR.cryRpt = RPrincipal
                ' Show with an owner is modeless, so the method returns while the report window
                ' stays open.
                frmR.Show(pFormOrigem)

            End If
        Else
            MsgBox("Erro ao consultar!", 16)
        End If

    End Sub

    'Buscando historico da uc para montar extrato
    Public Sub BuscaHistorico(ByVal grupo As String, ByVal codUc As String, ByRef Historico As String)

        ' Reads uc_faturamento.historico for one unit into the ByRef Historico. If several rows
        ' come back the last one wins, and a null becomes "". When no row is found or the query
        ' fails, Historico keeps whatever the caller passed in.
        Dim lstrSQL As String
        Dim Registro As ADODB.Recordset

        Registro = New ADODB.Recordset

        ' A non-numeric codUc becomes "0" so the id enters the SQL as a number.
        If Not IsNumeric(codUc) Then codUc = "0"

        lstrSQL = ""

        lstrSQL = " SELECT  unid_id,historico "
        lstrSQL = lstrSQL & "FROM " & banco_de_dados & ".uc_faturamento "
        lstrSQL = lstrSQL & "WHERE id = " & codUc & " "

        If classMySQL.Consultar(lstrSQL, Registro) Then
            If Registro.RecordCount > 0 Then
                While Not Registro.EOF
                    Historico = IIf(IsDBNull(Registro.Fields("historico").Value), "", Registro.Fields("historico").Value)

                    Registro.MoveNext()
                End While
            End If
        Else

        End If

    End Sub

    'Faz a copia da informação de paralização da UC no fat win 
    Public Sub FW_AtualizaSituacaoUnidade(ByVal pIdUc As Integer,
                                          ByVal pSituacao As String,
                                          ByVal pDataAuxiliar As Date,
                                          Optional ByVal pTipo As String = "OS",
                                          Optional ByVal pRetiraMedidor As String = "N",
                                          Optional ByRef pUltimaLeitura As Double = -1)
        ' Copies a unit's situation into uc_faturamento. The unit's zona/livro/conta and group
        ' come from the local `uc` row, and the extra columns written depend on pSituacao. "L"
        ' sets the reconnection date and clears the cut date; "D" or "I" set the disconnection
        ' date, optionally the last reading and meter removal; "C" sets the cut date and
        ' optionally the last reading. Any other value changes only `situacao`.
        Dim lstrSQL As String = ""
        Dim RS As ADODB.Recordset

        Dim strZona As String = ""
        Dim strLivro As String = ""
        Dim strConta As String = ""
        Dim strGrupo As String = ""

        RS = New ADODB.Recordset
        ' The unit is read from `uc` in the connection's default database, unlike the update
        ' target, which is named through classPrincipal.strBD_FatWin.
        If classMySQL.Consultar(" SELECT `zlc`, `grupo` FROM `uc` WHERE `id` = " & pIdUc, RS) Then

            If RS.RecordCount > 0 Then
                strGrupo = RS.Fields("grupo").Value.ToString
                ' zlc is split like an 11-character code: "00112000345" gives zona "001", livro
                ' "12" and conta "000345".
                strZona = Left(RS.Fields("zlc").Value, 3)
                strLivro = Mid(RS.Fields("zlc").Value, 4, 2)
                strConta = Right(RS.Fields("zlc").Value, 6)
            Else
                ' When no unit row exists, the failure is logged through classPrincipal.GravaErro
                ' and no update is sent.
                classPrincipal.GravaErro("[FW_ATUALIZARSITUACAOUNIDADE] Não encontrado dados para atualização do Fatwin. ID UC: " & Format(pIdUc, "00000"), lstrSQL)
                Exit Sub
            End If

            RS.Close()

        End If

        lstrSQL += "UPDATE `" & classPrincipal.strBD_FatWin & "`.`uc_faturamento` "
        lstrSQL += "SET `situacao` = '" & EscaparSQL(pSituacao) & "' "

        ' Reconnection stores pDataAuxiliar as the reconnection date and sets data_corte to NULL,
        ' so no earlier cut date remains.
        If pSituacao = "L" Then
            lstrSQL += ", `data_religacao` = '" & Format(pDataAuxiliar, "yyyy-MM-dd") & "' "

            lstrSQL += ", `data_corte` = NULL "
        ElseIf pSituacao = "D" Or pSituacao = "I" Then

            ' Disconnection and the "I" situation both store pDataAuxiliar as the disconnection
            ' date.
            lstrSQL += ", `data_desligamento` = '" & Format(pDataAuxiliar, "yyyy-MM-dd") & "' "

            'Busca ultima leitura cadastrada para uc
            If pUltimaLeitura > -1 Then

                ' The default of -1 means no reading was supplied; any value of 0 or above is
                ' written through classPrincipal.SetDoubleMySql.
                lstrSQL += ", `ultleit_desligamento` = " & classPrincipal.SetDoubleMySql(pUltimaLeitura)
            End If
            'Verifica se vai retirar o medidor
            If pRetiraMedidor = "S" Then
                ' Meter removal clears a different set of columns per group, compared
                ' case-insensitively. A group other than "A" or "B" clears nothing.
                If UCase(strGrupo) = "B" Then
                    lstrSQL += ", num = ''"
                    lstrSQL += ", idmedidor = 0"
                    lstrSQL += ", medkvarh = 0"
                ElseIf UCase(strGrupo) = "A" Then
                    lstrSQL += ", eletr = ''"
                    lstrSQL += ", idmedidor = 0"
                    lstrSQL += ", medkw = 0"
                    lstrSQL += ", medkvark = 0"
                End If
            End If
        ElseIf pSituacao = "C" Then
            ' A cut stores pDataAuxiliar as the cut date and, when supplied, the last reading
            ' before the cut.
            lstrSQL += ", `data_corte` = '" & Format(pDataAuxiliar, "yyyy-MM-dd") & "' "

            'Busca ultima leitura tomada antes de cortar
            If pUltimaLeitura > -1 Then

                lstrSQL += ", `ult_leit_corte` = " & classPrincipal.SetDoubleMySql(pUltimaLeitura)
            End If

        End If
        ' The WHERE matches on zona, livro and conta, so every uc_faturamento row with that
        ' combination receives the update.
        lstrSQL += " WHERE `zona` = '" & EscaparSQL(strZona) & "' AND `livro` = '" & EscaparSQL(strLivro) & "' AND `conta` = '" & EscaparSQL(strConta) & "'"

        classMySQL.Executar(lstrSQL)

    End Sub

    'Atualiza o concorte com a data informada
    Public Sub FW_Atualiza_Concorte(ByVal pProtocolo As Double, _
                                    ByVal pSubProtocolo As Integer, _
                                    ByVal pId_Uc As Double, _
                                    ByVal pDataCorte As Date, _
                                    ByVal pLeitura As String)
        ' Finds the invoice number and month recorded for a cut order (protocol, sub-protocol,
        ' unit) in `os_corte_nf`, then writes the cut date and reading into the matching
        ' `concorte` row of the billing schema. When no invoice number is found, nothing is
        ' written.
        Dim strSQL As String = String.Empty
        Dim rs As ADODB.Recordset = New ADODB.Recordset
        Dim numnf As Double = 0
        Dim mesano As String = String.Empty

        'Buscando o numnf e mes/ano para atualizar na concorte do Fat win
        strSQL = "SELECT * FROM `os_corte_nf` " & _
                        "WHERE `id` = " & pProtocolo & " AND `id_sub` = " & pSubProtocolo & " AND `id_uc` = " & pId_Uc

        If classMySQL.Consultar(strSQL, rs) Then
            With rs

                If .State = ADODB.ObjectStateEnum.adStateOpen Then
                    If .RecordCount > 0 Then

                        ' Only the first row is read, and null columns become 0 and "".
                        numnf = IIf(IsDBNull(.Fields("numero_nf").Value), 0, .Fields("numero_nf").Value)
                        mesano = IIf(IsDBNull(.Fields("mesano").Value), "", .Fields("mesano").Value)

                    End If
                    .Close()
                End If

            End With

        End If
        ' A zero invoice number, whether from no row, a null column or a failed query, ends the
        ' method without an update.
        If numnf = 0 Then Exit Sub
        'Fazendo o update
        strSQL = "UPDATE " & classPrincipal.strBD_FatWin & ".`concorte` " & _
                        "SET " & _
                        "       `datacorte` = '" & classPrincipal.SetDateMySql(pDataCorte, True) & "', " & _
                        "       `leitura`   = " & classPrincipal.SetDoubleMySql(IIf(IsNumeric(pLeitura), pLeitura, 0)) & ", " & _
                        "       `sit`       = IF(`sit`='P',`sit`,'C') " & _
                        " WHERE `numnf` = " & numnf & "  " & _
                        " AND `mesano` = '" & EscaparSQL(mesano) & "'"
        ' The statement formats the date through classPrincipal.SetDateMySql, writes a non-numeric
        ' pLeitura as 0, and keeps `sit` at 'P' while turning any other value into 'C'. It runs
        ' directly on classMySQL.dbConnection rather than through classMySQL.Executar.
        classMySQL.dbConnection.Execute(strSQL)

    End Sub

    'Atualiza a situação do medidor no FW
    Public Sub FW_AtualizaMedidor(ByVal alngIdMedidor As Long, ByVal alngMedidorSituacao As Long)
        ' Copies a meter situation into `medidores` only for situation values 1, 6 or 7. Any other
        ' value writes nothing and reports nothing.
        Dim Registro As ADODB.Recordset
        Dim lstrSQL As String

        Registro = New ADODB.Recordset

        If alngMedidorSituacao = 1 Or alngMedidorSituacao = 6 Or alngMedidorSituacao = 7 Then
            lstrSQL = ""
            lstrSQL = lstrSQL & "UPDATE " & classPrincipal.strBD_FatWin & ".medidores "
            lstrSQL = lstrSQL & "   SET idsituacao = " & alngMedidorSituacao & " "
            lstrSQL = lstrSQL & " WHERE id = " & alngIdMedidor & " "

            classMySQL.Executar(lstrSQL)
        End If
    End Sub

    'Atuliza a situação do medidor e a uc que ele instalou no momento do corte
    Public Sub FW_AtualizaMedidorUnidadeConsumidora(ByVal alngIdMedidor As Long, _
                                                    ByVal alngIdUnidadeConsumidora As Long, _
                                                    ByVal alngUnidadeConsumidoraSituacao As Long, _
                                                    ByVal astrProtocolo As String, _
                                                    ByVal alngSequencia As Long, _
                                                    ByVal astrObservacao As String)
        ' Inserts a new medidores_unidade_consumidora row on each call, with situacao 'Ativo', a
        ' fixed idusuarios value and lancamento taken from classPrincipal.GetDataHoraMySQL. No
        ' existing row is checked, so two calls produce two rows.
        Dim Registro As ADODB.Recordset
        Dim lstrSQL As String
        Registro = New ADODB.Recordset

        lstrSQL = ""
        ' Uses MySQL's INSERT ... SET form. The protocol and the trimmed observation are escaped;
        ' the numeric arguments are pasted as they are.
        lstrSQL = lstrSQL & "INSERT INTO " & classPrincipal.strBD_FatWin & ".medidores_unidade_consumidora "
        lstrSQL = lstrSQL & "   SET idsituacao = " & alngUnidadeConsumidoraSituacao & ", "
        lstrSQL = lstrSQL & "       idmedidor = " & alngIdMedidor & ", "
        lstrSQL = lstrSQL & "       idunidade_consumidora = " & alngIdUnidadeConsumidora & ", "
        lstrSQL = lstrSQL & "       lancamento = '" & Format(classPrincipal.GetDataHoraMySQL, "yyyy-MM-dd HH:mm:ss") & "', "
        lstrSQL = lstrSQL & "       situacao = 'Ativo', "
        lstrSQL = lstrSQL & "       idusuarios = 21, "
        lstrSQL = lstrSQL & "       os_id = " & alngSequencia & ", "
        lstrSQL = lstrSQL & "       os_protocolo = '" & EscaparSQL(astrProtocolo) & "', "
        lstrSQL = lstrSQL & "       observacao = '" & EscaparSQL(Trim(astrObservacao)) & "' "

        classMySQL.Executar(lstrSQL)

    End Sub

    'Function para buscar o grupo tar
    Public Function BuscaGrupoTar(ByVal vClasse As String) As String
        ' Chooses a tariff code from the first digit of the class text; classes 6 and 9 also look
        ' at other characters. Any conversion failure, such as an empty string or a non-digit
        ' first character, is caught and returns an empty string.
        Try
            Dim strTar As String = ""

            Select Case CDbl(Strings.Left(vClasse, 1))
                ' First digits 0 through 3 share one code.
                Case Is < 4
                    strTar = "01B3101101"
                Case 4
                    strTar = "01B3301101"
                Case 5
                    strTar = "01B2011101"
                Case 6
                    ' For class 6, a "64" prefix picks by the last character, 2 versus anything
                    ' else: "642" gives "01B4021101" and "641" gives "01B4011101". Other 6x
                    ' classes get a single code.
                    If Strings.Left(vClasse, 2) = "64" Then
                        '------ Consumindo mais de 20 MWh/mês --------
                        If CDbl(Strings.Right(vClasse, 1)) = 2 Then
                            strTar = "01B4021101"
                        Else
                            strTar = "01B4011101"
                        End If

                    Else
                        strTar = "01B3501101"
                    End If
                Case 7
                    strTar = "01B3201101"
                Case 8
                    strTar = "01B3401101"
                Case 9
                    ' For class 9, a last character of 4, 5 or 6 picks the first code and any
                    ' other digit the second. A non-digit last character throws and ends in the
                    ' Catch.
                    If CDbl(Strings.Right(vClasse, 1)) = 4 Or CDbl(Strings.Right(vClasse, 1)) = 5 Or CDbl(Strings.Right(vClasse, 1)) = 6 Then
                        strTar = "01B1021101"
                    Else
                        strTar = "01B1011101"
                    End If
                Case Else
                    strTar = "01B1011101"

            End Select
            Return strTar
        Catch ex As Exception
            Return String.Empty
        End Try
    End Function

    'Prepara um texto para ser usado entre aspas no SQL
    Private Function EscaparSQL(ByVal valor As String) As String
        ' Nothing becomes empty text. Backslashes and single quotes are doubled for text placed
        ' between single quotes in MySQL, so a'b\c becomes a''b\\c.
        If valor Is Nothing Then Return ""
        Return valor.Replace("\", "\\").Replace("'", "''")
    End Function


    ''' <summary>
    ''' Fills the combo with the due days of `dia_vencimento`, as plain numbers, since the screens
    ''' write the chosen text into uc.dia_vencimento unquoted.
    ''' </summary>
    Public Sub CarregaVencimento(ByVal cmb As ComboBox, ByVal pSelecionarPrimeiro As Boolean)
        Dim rst As New ADODB.Recordset

        cmb.Items.Clear()
        ' Items are the raw `dia` values in ascending order. When Consultar fails, the combo is
        ' left empty.
        If classMySQL.Consultar("SELECT `dia` FROM `dia_vencimento` ORDER BY `dia`", rst, True, True) Then
            Do While Not rst.EOF
                cmb.Items.Add(rst.Fields("dia").Value.ToString)
                rst.MoveNext()
            Loop
        End If
        ' The first item is selected only when requested and the list is not empty; otherwise
        ' nothing is selected.
        cmb.SelectedIndex = IIf(pSelecionarPrimeiro And cmb.Items.Count > 0, 0, -1)
    End Sub

    ''' <summary>
    ''' Fills the combo with the consumer classes of the billing database as "0007 - Descrição", the
    ''' form the screens look them up by.
    ''' </summary>
    Public Sub CarregaComboClasse(ByVal cmb As ComboBox, ByVal pSelecionarPrimeiro As Boolean)
        Dim rst As New ADODB.Recordset

        cmb.Items.Clear()
        ' Classes come from the billing schema named by classPrincipal.strBD_FatWin, ordered by
        ' id. A failed query leaves the combo empty.
        If classMySQL.Consultar("SELECT `id`, `descricao` FROM `" & classPrincipal.strBD_FatWin & "`.`classe` ORDER BY `id`", rst, True, True) Then
            Do While Not rst.EOF
                ' Format pads the numeric id to at least four digits, so 7 gives "0007" while an
                ' id above 9999 keeps all its digits.
                cmb.Items.Add(Format(rst.Fields("id").Value, "0000") & " - " & rst.Fields("descricao").Value.ToString)
                rst.MoveNext()
            Loop
        End If
        ' Same selection rule as CarregaVencimento.
        cmb.SelectedIndex = IIf(pSelecionarPrimeiro And cmb.Items.Count > 0, 0, -1)
    End Sub

    ''' <summary>
    ''' Fills the combo with the banks. Mode "C" shows the code too, as "00033 - Descrição", the form
    ''' the screens look them up by; any other mode shows the description alone.
    ''' </summary>
    Public Sub CarregaBanco(ByVal cmb As ComboBox, ByVal pModo As String)
        Dim rst As New ADODB.Recordset

        cmb.Items.Clear()
        ' Banks come from the schema named by classPrincipal.strBD_MelreLia, ordered by
        ' description. Unlike the other loaders, this method sets no selection.
        If classMySQL.Consultar("SELECT `id`, `descricao` FROM `" & classPrincipal.strBD_MelreLia & "`.`banco` ORDER BY `descricao`", rst, True, True) Then
            Do While Not rst.EOF
                ' In mode "C", the id is padded to at least five digits before the description, so
                ' 33 gives "00033 - " followed by the description.
                cmb.Items.Add(IIf(pModo = "C", Format(rst.Fields("id").Value, "00000") & " - ", "") & rst.Fields("descricao").Value.ToString)
                rst.MoveNext()
            Loop
        End If
    End Sub

End Module

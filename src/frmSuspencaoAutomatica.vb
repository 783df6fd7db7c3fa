' Lists billing units whose reminder deadline has passed and whose invoice is less than 90 days
' past due, lets the user filter them by route and check them, and then opens suspension service
' orders for the checked rows. It also cancels open suspension orders whose linked invoice rows in
' concorte now carry sit P, C or X. Pesquisa fills Lvw_Resultado and lstRotas from one SQL query
' plus per-row look-ups. Gerar_OS reads the ListView cells back by fixed position, so it depends
' on the column order that Pesquisa builds. blnModoPesquisa is shared state that silences
' lstRotas_ItemChecked while the code itself changes check marks. Gerar_OS records each opened
' order in os_corte_nf, and the cancel button later joins that table back to concorte in the
' billing database.
Imports MelreLia.Modulos
Imports ADODB
Imports MelreLia.Apoio.UI
Imports GemBox.Spreadsheet

Public Class frmSuspencaoAutomatica
    Private ibln_Controle_Pesquisa As Boolean = False 'identifica se o movimento atual do cursor é padrão (como digitando uma letra ou clicando no combobox) ou por pesquisa
    ''' <summary>
    ''' Set while Pesquisa fills the lists or while lstRotas_ItemChecked changes check marks itself.
    ''' lstRotas_ItemChecked returns at once when it is True, which keeps programmatic check changes
    ''' from re-filtering the results or recursing.
    ''' </summary>
    Private blnModoPesquisa As Boolean = False
    ''' <summary>
    ''' Single sorter shared by Load, Pesquisa and the column-click handler. Pesquisa detaches it
    ''' during the fill and always reattaches this same instance, so the chosen column and direction
    ''' survive a new search.
    ''' </summary>
    Private Lvw_Column_Sorter As ListViewColumnSorter

    Private Sub frmSuspencaoAutomatica_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Uses the owner's icon only when the form was shown with an owner; without one, the form
        ' keeps its own icon.
        If Me.Owner IsNot Nothing Then
            Me.Icon = Me.Owner.Icon
        End If

        Dim dtHoraAtual As DateTime = classPrincipal.GetDataHoraMySQL() 'Pega hora do servidor para fazer a pesquisa

        ' The default period is the whole month of the server date: day 1, then one month later
        ' minus one day gives the last day. A 30-day month yields 1 to 30, and February in a leap
        ' year yields 1 to 29.
        Dtp_Ini.Value = DateSerial(dtHoraAtual.Year, dtHoraAtual.Month, 1)
        Dtp_Fim.Value = Dtp_Ini.Value.AddMonths(1).AddDays(-1)

        ' Attached here so column clicks sort from the start; Pesquisa relies on this field being
        ' set before it restores it.
        Lvw_Column_Sorter = New ListViewColumnSorter()
        Me.Lvw_Resultado.ListViewItemSorter = Lvw_Column_Sorter
    End Sub

    Private Sub Tsp_Barra_Principal_Tsb_Fechar_Click(sender As Object, e As EventArgs) Handles Tsp_Barra_Principal_Tsb_Fechar.Click
        Me.Close()
    End Sub

    Private Sub Tsp_Barra_Principal_Tsb_Pesquisar_Click(sender As Object, e As EventArgs) Handles Tsp_Barra_Principal_Tsb_Pesquisar.Click
        Pesquisar()
    End Sub

    Private Sub Tsp_Barra_Principal_Tsb_GerarOS_Click(sender As Object, e As EventArgs) Handles Tsp_Barra_Principal_Tsb_GerarOS.Click
        ' Opening orders requires at least one checked row and an explicit Yes; Gerar_OS then
        ' works only on the checked rows.
        If Me.Lvw_Resultado.CheckedItems.Count > 0 Then
            If MessageBox.Show("Atenção, deseja gerar O.S. de Suspensão por falta de pagamento para os consumidores selecionados?", classPrincipal.strTituloMensagem, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes Then
                Gerar_OS()
            End If
        Else
            MessageBox.Show("Para gerar as O.S. é necessário que ao menos 1 esteja marcado!", classPrincipal.strTituloMensagem, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds both lists from scratch. It runs one query for billing units with open reminders,
    ''' filters each row again on the client, and adds one checked result row per qualifying
    ''' invoice. It then fills the route filter with the distinct routes found.
    ''' </summary>
    Public Sub Pesquisar()
        Dim dtHoraAtual As DateTime = BuscaDataHoraAtual() 'Pega hora do servidor para fazer a pesquisa

        Dim lngID As Double = 0
        Dim lngUC As Double = 0
        Dim lngID_Consumidor As Double = 0
        Dim lngID_OS As Double = 0
        Dim lngRT As Double = 0
        Dim dblDiasRT As Double = 0
        Dim dblTotalOS As Double = 0
        Dim strZLC As String = String.Empty
        Dim strZona As String = String.Empty
        Dim strLivro As String = String.Empty
        Dim strConta As String = String.Empty
        Dim dblCons_ID As Double = 0
        Dim dblConsreg As Double = 0
        Dim strNome As String = String.Empty
        Dim strRota As String = String.Empty
        Dim strMesAno As String = String.Empty
        Dim strRegiao As String = String.Empty
        Dim dblNumeroNF As Double = 0
        Dim dblRegNumNF As Double = 0
        Dim dblValorNF As Double = 0
        Dim dtaReaviso As DateTime = #12:00:00 AM#
        Dim dtaVencimento As Date = #12:00:00 AM#
        Dim dtaPrazoReaviso As Date = #12:00:00 AM#
        Dim dtaPrazo As Date = #12:00:00 AM#
        Dim lngQTD As Double = 0
        Dim blnPesquisou As Boolean = True
        Dim strSituacao As String = String.Empty

        Dim lvw_Item As New ListViewItem
        Dim strComplemento As String = String.Empty
        Dim rst As New ADODB.Recordset
        Dim lstRotas_Pesquisa As New List(Of String)
        Dim strRota_Seq As String
        'Símbolo (0) zero adicionado ao número da seqüência da rota
        Dim intNum_Zeros_Rota_Seq As Integer
        Dim strPulou_Fatura As String
        Dim strSorteio_Aneel As String

        'Montagem de mensagem que aguarda a pesquisa do banco de dados
        Dim fAguarde = New frmAguarde("Aguarde: Pesquisando UCs com reaviso vencido...")
        ' Shown modeless with this form as owner so the code keeps running; it is closed in
        ' Finally whatever the outcome.
        fAguarde.Show(Me)

        Lvw_Resultado.Items.Clear()

        ' Stays True through the whole fill, including the route list at the end, so checking
        ' every route item there does not fire the route filter.
        blnModoPesquisa = True

        Try
            strComplemento = ""
            ' The query starts from uc_faturamento in the billing database named by strBD_FatWin,
            ' with backticks stripped from the name before it is quoted. The uc and
            ' tipo_medicao_aparelho tables are unqualified, so they come from the connection's
            ' default database.
            strComplemento &= " SELECT `uc_faturamento`.`cons_id`, " & vbNewLine
            strComplemento &= "        `uc_faturamento`.`id`, " & vbNewLine
            strComplemento &= "        `uc_faturamento`.`zona`, " & vbNewLine
            strComplemento &= "        `uc_faturamento`.`livro`, " & vbNewLine
            strComplemento &= "        `uc_faturamento`.`conta`, " & vbNewLine
            strComplemento &= "        `uc_faturamento`.`nome`, " & vbNewLine
            strComplemento &= "        `concorte`.`datareav`, " & vbNewLine
            strComplemento &= "        `concorte`.`prazoreav`, " & vbNewLine
            strComplemento &= "        `concorte`.`datavenc`, " & vbNewLine
            strComplemento &= "        `concorte`.`dataprazo`, " & vbNewLine
            strComplemento &= "        `uc_faturamento`.`rota`, " & vbNewLine
            strComplemento &= "        `concorte`.`numnf`, " & vbNewLine
            strComplemento &= "        `concorte`.`mesano`, " & vbNewLine
            strComplemento &= "        `concorte`.`regnum`, " & vbNewLine
            strComplemento &= "        `concorte`.`valor`, " & vbNewLine
            strComplemento &= "        `max_length_rota_seq`.`max_rota`,  " & vbNewLine
            ' Builds a single address text. A missing number shows as S/N, and the ' - ' before
            ' the complement is added only when the complement is not NULL; the whole text is then
            ' converted to utf8.
            strComplemento &= "        CONVERT(CONCAT(`uc_faturamento`.`end`, ', ', " & vbNewLine
            strComplemento &= "               COALESCE(`uc_faturamento`.`numero`, 'S/N'), IF(`uc_faturamento`.`complement` IS NULL, '', ' - '), " & vbNewLine
            strComplemento &= "               COALESCE(`uc_faturamento`.`complement`, ''), ' - ', " & vbNewLine
            strComplemento &= "               `uc_faturamento`.`bairro`, ' - ', " & vbNewLine
            strComplemento &= "               `uc_faturamento`.`cidade`), CHAR CHARACTER SET utf8) AS `endereco`,  " & vbNewLine
            strComplemento &= "        `uc_faturamento`.`num` AS `medidor`,  " & vbNewLine
            strComplemento &= "        `uc_faturamento`.`sequencia` AS `sequencia`, " & vbNewLine
            ' pulou_fatura is 'S' when the same unit and consumer have any nf row of a later
            ' billing month with flgst 'P' and flgmedfat 'N'. mesano in MM/YYYY form is turned
            ' into YYYYMM so it compares as text against anomes_fat.
            strComplemento &= "        (SELECT IF(COUNT(`numnf`) > 0, 'S', 'N') FROM `" & classPrincipal.strBD_FatWin.Replace("`", "") & "`.`nf` WHERE `nf`.`anomes_fat` > DATE_FORMAT(STR_TO_DATE(`concorte`.`mesano`, '%m/%Y'), '%Y%m') AND `nf`.`flgst` = 'P' AND `nf`.`unid_id` = `uc_faturamento`.`id` AND `nf`.`cons_id` = `uc_faturamento`.`cons_id` AND `nf`.`flgmedfat` = 'N') AS `pulou_fatura`, " & vbNewLine
            strComplemento &= "        CASE " & vbNewLine
            ' Units flagged sorteio_aneel = 1 show 'S - ' plus their measurement type description,
            ' or 'Sem Tipo' when they have none. Every other unit shows 'N', including one with no
            ' uc match, because a NULL flag falls to ELSE.
            strComplemento &= "            WHEN `uc`.`sorteio_aneel` = 1 THEN CONCAT('S - ', COALESCE(`tipo_medicao`.`descricao`, 'Sem Tipo')) " & vbNewLine
            strComplemento &= "            ELSE 'N' " & vbNewLine
            strComplemento &= "        END AS `sorteio_aneel` " & vbNewLine
            strComplemento &= " FROM `" & classPrincipal.strBD_FatWin.Replace("`", "") & "`.`uc_faturamento` " & vbNewLine
            strComplemento &= " LEFT JOIN `" & classPrincipal.strBD_FatWin.Replace("`", "") & "`.`concorte`  ON `uc_faturamento`.`id` = `concorte`.`unid_id` AND `uc_faturamento`.`cons_id` = `concorte`.`cons_id`" & vbNewLine
            ' A one-row derived table joined ON 1 = 1 adds, to every row, the largest number of
            ' digits of any numeric route, ignoring '99999999'. CAST to UNSIGNED drops leading
            ' zeros first, so '0045' counts as 2 digits. The value later pads routes to a common
            ' width.
            strComplemento &= " LEFT JOIN (SELECT MAX(LENGTH(CAST(`rota` AS UNSIGNED))) AS `max_rota` FROM `" & classPrincipal.strBD_FatWin.Replace("`", "") & "`.`uc_faturamento` WHERE `rota` <> '99999999') AS `max_length_rota_seq` ON 1 = 1 " & vbNewLine
            strComplemento &= " LEFT JOIN `uc` ON `uc`.`unid_id_fatwin` = `uc_faturamento`.`id` " & vbNewLine
            strComplemento &= " LEFT JOIN `tipo_medicao_aparelho` AS `tipo_medicao` ON `uc`.`id_tipo_medicao_aparelho` = `tipo_medicao`.`id`" & vbNewLine

            strComplemento &= " WHERE `sit` = 'E' " & vbNewLine
            ' Only rows whose reminder deadline is already past and whose due date is less than 90
            ' days old are returned; the same 90-day limit is applied again in Gerar_OS before an
            ' order is opened.
            strComplemento &= "   AND DATEDIFF(CURRENT_TIMESTAMP, `concorte`.`prazoreav`) > 0 " & vbNewLine
            strComplemento &= "   AND DATEDIFF(CURRENT_TIMESTAMP, `concorte`.`datavenc`) < 90" & vbNewLine

            If Chk_Filtra_Dias.Checked Then
                ' Keeps only invoices with at most N days left before they reach 90 days overdue.
                ' With N = 10, an invoice due 85 days ago (5 left) stays and one due 70 days ago
                ' (20 left) is dropped. Text that is not numeric falls back to 90.
                strComplemento &= "   AND (90 - DATEDIFF(CURRENT_TIMESTAMP, `concorte`.`datavenc`)) <= " & IIf(IsNumeric(Txt_Dias_Corte.Text), Txt_Dias_Corte.Text, 90) & vbNewLine
            End If

            If Me.Chk_Filtrar_Data.Checked Then
                ' The date filter applies to the due date; BETWEEN includes both picker values,
                ' each passed through SetDateMySql.
                strComplemento &= "   AND `concorte`.`datavenc` BETWEEN '" & classPrincipal.SetDateMySql(Dtp_Ini.Value, False) & "' AND '" & classPrincipal.SetDateMySql(Dtp_Fim.Value, False) & "' " & vbNewLine
            End If

            ' Grouping by invoice number and month gives one row per invoice even when the joins
            ' return several rows for it.
            strComplemento &= " GROUP BY `concorte`.`numnf`, `concorte`.`mesano`" & vbNewLine

            ' Results are read only when Consultar reports success and the recordset is open; any
            ' other outcome leaves both lists empty and the counters at zero.
            If classMySQL.Consultar(strComplemento, rst, True, True) Then
                With rst
                    If .State = ADODB.ObjectStateEnum.adStateOpen Then
                        If .RecordCount > 0 Then

                            dblTotalOS = 0

                            ibln_Controle_Pesquisa = True

                            ' Detached while rows are added so the ListView does not re-sort on
                            ' every insert; it is reattached after the loop and also in Catch.
                            Lvw_Resultado.ListViewItemSorter = Nothing

                            Do While Not .EOF

                                ' Each NULL column falls back to 0, an empty string, Nothing for
                                ' dates, or 'N' for the two flags, so later string and number
                                ' handling does not receive DBNull for these fields.
                                lngID = IIf(IsDBNull(.Fields.Item("id").Value), 0, .Fields.Item("id").Value)
                                dblCons_ID = IIf(IsDBNull(.Fields.Item("cons_id").Value), 0, .Fields.Item("cons_id").Value)
                                strZona = IIf(IsDBNull(.Fields.Item("zona").Value), "", .Fields.Item("zona").Value)
                                strLivro = IIf(IsDBNull(.Fields.Item("livro").Value), "", .Fields.Item("livro").Value)
                                strConta = IIf(IsDBNull(.Fields.Item("conta").Value), "", .Fields.Item("conta").Value)
                                strNome = IIf(IsDBNull(.Fields.Item("nome").Value), "", .Fields.Item("nome").Value)
                                strRota = IIf(IsDBNull(.Fields.Item("rota").Value), "", .Fields.Item("rota").Value)
                                strMesAno = IIf(IsDBNull(.Fields.Item("mesano").Value), "", .Fields.Item("mesano").Value)
                                dblNumeroNF = IIf(IsDBNull(.Fields.Item("numnf").Value), 0, .Fields.Item("numnf").Value)
                                dblRegNumNF = IIf(IsDBNull(.Fields.Item("regnum").Value), 0, .Fields.Item("regnum").Value)
                                dblValorNF = IIf(IsDBNull(.Fields.Item("valor").Value), 0, .Fields.Item("valor").Value)
                                dtaReaviso = IIf(IsDBNull(.Fields.Item("datareav").Value), Nothing, .Fields.Item("datareav").Value)
                                dtaPrazoReaviso = IIf(IsDBNull(.Fields.Item("prazoreav").Value), Nothing, .Fields.Item("prazoreav").Value)
                                dtaVencimento = IIf(IsDBNull(.Fields.Item("datavenc").Value), Nothing, .Fields.Item("datavenc").Value)
                                dtaPrazo = IIf(IsDBNull(.Fields.Item("dataprazo").Value), Nothing, .Fields.Item("dataprazo").Value)
                                ' zona, livro and conta are joined with no separator to form the
                                ' key used to find the unit in the uc table.
                                strZLC = strZona & strLivro & strConta
                                intNum_Zeros_Rota_Seq = IIf(IsDBNull(.Fields.Item("max_rota").Value), 0, .Fields.Item("max_rota").Value)
                                strPulou_Fatura = IIf(IsDBNull(.Fields.Item("pulou_fatura").Value), "N", .Fields.Item("pulou_fatura").Value)
                                strSorteio_Aneel = IIf(IsDBNull(.Fields.Item("sorteio_aneel").Value), "N", .Fields.Item("sorteio_aneel").Value)

                                'Usa o prazo mais recente entre o prazo do reaviso e o prazo concedido
                                If dtaPrazo > dtaPrazoReaviso Then
                                    dtaPrazoReaviso = dtaPrazo
                                End If

                                ' Repeats the deadline check with the server time fetched at the
                                ' start, after the later of the two deadlines has been chosen. A
                                ' row whose granted dataprazo is still ahead is skipped even
                                ' though prazoreav has passed. A missing date is Nothing, the
                                ' minimum date, so it never wins the comparison.
                                If DateDiff(DateInterval.Day, dtaPrazoReaviso, dtHoraAtual) > 0 Then

                                    ' Chain of look-ups: the unit id by ZLC, then its consumer,
                                    ' then that consumer's consreg_fatwin. A missing match yields
                                    ' the default 0 at each step.
                                    lngUC = GetValorCampoTabela("`id`", "`uc`", "`zlc` = '" & SetStringMySql(strZLC, False) & "'", 0, True, "")
                                    lngID_Consumidor = GetValorCampoTabela("`id_consumidor`", "`uc`", "`id` = " & lngUC, 0, True, "")
                                    dblConsreg = GetValorCampoTabela("`consreg_fatwin`", "`consumidor`", "`id` = " & lngID_Consumidor, 0, True, "")

                                    strSituacao = GetValorCampoTabela("`situacao`", "`uc`", "`id` = " & lngUC, 0, True, "")
                                    ' Region falls back to 'R' when the look-up finds no value.
                                    strRegiao = GetValorCampoTabela("`regiao`", "`uc`", "`id` = " & lngUC, "R", True, "")

                                    ' Only units whose situacao is 'L', ignoring case and spaces,
                                    ' and whose consumer's consreg_fatwin equals the cons_id of
                                    ' this billing row go on to the duplicate-order check.
                                    If (strSituacao.Trim.ToUpper = "L" And (dblConsreg = dblCons_ID)) Then

                                        'Verifica se já não existe uma OS de suspensão para o consumidor/unidade
                                        lngID_OS = GetValorCampoTabela("`id`",
                                                                       "`os`",
                                                                       "`id_class_comercial` = '" & GetConfig("cod.class.susp.inad", Nothing, "", "") & "' AND " &
                                                                       "`id_uc` = " & lngUC &
                                                                       " AND `data_cancelamento` IS NULL AND " &
                                                                       "(`data_conclusao` IS NULL OR " &
                                                                       "(`data_conclusao` IS NULL AND `data_reprovacao` IS NULL))",
                                                                       0, True, "")

                                        ' A row is listed only when the unit has no non-cancelled
                                        ' order of the configured suspension class
                                        ' (cod.class.susp.inad) without a conclusion date. The
                                        ' running total sums only the listed invoices.
                                        If lngID_OS = 0 Then
                                            dblTotalOS = dblTotalOS + dblValorNF
                                            ' The column order set here is fixed: 0 unit id, 1
                                            ' ZLC, 2 name, 3 invoice number, 4 month, 5 due date,
                                            ' 6 reminder date, 7 effective deadline, 8 granted
                                            ' deadline, 9 value, 10 days overdue, 11 days past
                                            ' deadline, 12 region, 13 route, 14 pulou_fatura, 15
                                            ' sorteio_aneel. Gerar_OS reads cells by these
                                            ' positions.
                                            lvw_Item = Lvw_Resultado.Items.Add(CStr(lngUC))
                                            With lvw_Item
                                                .SubItems.Add(strZLC)
                                                .SubItems.Add(strNome)
                                                .SubItems.Add(CStr(dblNumeroNF))
                                                .SubItems.Add(strMesAno)
                                                If IsDate(dtaVencimento) Then
                                                    .SubItems.Add(Format(dtaVencimento, "dd/MM/yyy"))
                                                Else
                                                    .SubItems.Add("-")
                                                End If
                                                If IsDate(dtaReaviso) Then
                                                    .SubItems.Add(Format(dtaReaviso, "dd/MM/yyy"))
                                                Else
                                                    .SubItems.Add("-")
                                                End If
                                                If IsDate(dtaPrazoReaviso) Then
                                                    .SubItems.Add(Format(dtaPrazoReaviso, "dd/MM/yyy"))
                                                Else
                                                    .SubItems.Add("-")
                                                End If
                                                If IsDate(dtaPrazo) Then
                                                    .SubItems.Add(Format(dtaPrazo, "dd/MM/yyy"))
                                                Else
                                                    .SubItems.Add("-")
                                                End If
                                                .SubItems.Add(Format(dblValorNF, "#,##0.00"))
                                                ' Days are counted from the server time. A due date
                                                ' 40 days back gives 40 in column 10, and a deadline
                                                ' 5 days back gives 5 in column 11.
                                                If IsDate(dtaVencimento) Then lngRT = DateDiff(DateInterval.Day, dtaVencimento, dtHoraAtual)
                                                If IsDate(dtaPrazoReaviso) Then dblDiasRT = DateDiff(DateInterval.Day, dtaPrazoReaviso, dtHoraAtual)
                                                .SubItems.Add(Format(lngRT, "#,0."))
                                                .SubItems.Add(Format(dblDiasRT, "#,0."))
                                                .SubItems.Add(strRegiao)
                                                ' Pads the route with leading zeros to the width of
                                                ' the longest numeric route; with max_rota 3, route
                                                ' '7' becomes '007'. A max_rota of 0 leaves the
                                                ' route unchanged.
                                                strRota_Seq = strRota.ToString.PadLeft(intNum_Zeros_Rota_Seq, "0")
                                                .SubItems.Add(strRota_Seq)
                                                .SubItems.Add(strPulou_Fatura)
                                                .SubItems.Add(strSorteio_Aneel)

                                                ' New rows start checked, so by default every listed
                                                ' invoice is included in order generation and
                                                ' printing.
                                                .Checked = True
                                            End With

                                            ' Counters and total are refreshed per row, and
                                            ' DoEvents lets the status bar repaint during a long
                                            ' fill. The same values are written again after the
                                            ' loop, which also covers the case of no rows.
                                            lngQTD += 1
                                            Ssp_Barra_Status_Tssl_Quantidade.Text = lngQTD
                                            Ssp_Barra_Status_Tssl_Valor.Text = Format(dblTotalOS, "#,##0.00")

                                            'Separa as rotas para filtrar
                                            strRota = IIf(IsDBNull(.Fields.Item("rota").Value.ToString), "", .Fields.Item("rota").Value.ToString)

                                            lstRotas_Pesquisa.Add(strRota)
                                            Application.DoEvents()
                                        End If
                                    End If
                                End If

                                .MoveNext()
                            Loop
                        End If

                        .Close()
                    End If
                End With
            End If

            ' Runs only when at least one row was listed; otherwise the route list keeps whatever
            ' the previous search left in it.
            If lstRotas_Pesquisa.Count Then
                Dim lst_Rota_Filtrar As New List(Of String)
                ' Distinct non-empty routes are sorted as integers, so '10' follows '9'. A route
                ' that is not a valid Int32 throws here and ends in Catch, with the result rows
                ' already listed.
                lst_Rota_Filtrar = lstRotas_Pesquisa.Distinct.Where(Function(rr) rr <> "").OrderBy(Function(rr) Convert.ToInt32(rr)).ToList

                lst_Rota_Filtrar.Remove("") 'Remove campos vazios
                ' 'Todas' always sits at index 0; lstRotas_ItemChecked reads that position to keep
                ' the all-routes box in step.
                lst_Rota_Filtrar.Insert(0, "Todas")
                Me.lstRotas.Items.Clear()
                lst_Rota_Filtrar.ForEach(Function(rr) Me.lstRotas.Items.Add(rr.ToString))

                For Each itmX As ListViewItem In Me.lstRotas.Items
                    itmX.Checked = True
                Next

            End If

            Ssp_Barra_Status_Tssl_Quantidade.Text = lngQTD
            Ssp_Barra_Status_Tssl_Valor.Text = Format(dblTotalOS, "#,##0.00")
            Tsp_Barra_Principal_Tsb_GerarOS.Enabled = lngQTD > 0
            Tsp_Barra_Principal_Tsb_Imprimir.Enabled = lngQTD > 0
            ' Reattaching the sorter makes the ListView sort right away with the current column
            ' and order.
            Lvw_Resultado.ListViewItemSorter = Lvw_Column_Sorter

            blnModoPesquisa = False

        Catch ex As Exception
            ' Catch resets the search flag and the sorter itself, because the Try lines that do so
            ' are skipped after an error.
            blnModoPesquisa = False
            Lvw_Resultado.ListViewItemSorter = Lvw_Column_Sorter
            MessageBox.Show("Erro na consulta" & vbNewLine & ex.Message, strTituloMensagem, MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' Finally always closes the wait window and clears the cursor-control flag, on success
            ' or error.
            rst = Nothing
            fAguarde.Close()
            ibln_Controle_Pesquisa = False
        End Try
    End Sub

    ''' <summary>
    ''' Opens one suspension order per checked row, oldest billing month first, links it to the
    ''' invoice in os_corte_nf, and writes an order history line. Each processed row leaves the
    ''' result list, whether an order was opened or not.
    ''' </summary>
    Private Sub Gerar_OS()
        Dim dtHoraAtual As DateTime = BuscaDataHoraAtual() 'Pega hora do servidor para fazer a pesquisa

        Dim strSQL As String = String.Empty
        Dim strHistorico As String = String.Empty
        Dim strHistorico_Cliente As String = String.Empty
        Dim dblID_OS As Double = 0
        Dim lngID_Consumidor As Double = 0
        Dim lngID_UC As Double = 0
        Dim lngDiasCorte As Double = 0
        Dim strZLC As String = String.Empty
        Dim strRota As String = String.Empty
        Dim dblNumNF As Double = 0
        Dim strMesAno As String = String.Empty
        Dim dte_Reaviso As DateTime = Nothing
        Dim dte_Prazo As DateTime = Nothing
        Dim dte_Vencimento As DateTime = Nothing
        Dim dbl_Valor As Double = 0
        Dim intNum_os As Integer = 0

        'Montagem de mensagem que aguarda a pesquisa do banco de dados
        Dim fAguarde = New frmAguarde("Aguarde: Gerando O.S. de suspensão...")
        fAguarde.Show(Me)

        Try
            ' The class history text is read once before the loop; when the configured class has
            ' none, the fixed text given as default is used.
            strHistorico_Cliente = GetValorCampoTabela("`historico`",
                                                        "`classificacao_comercial`",
                                                        "`id` = '" & GetConfig("cod.class.susp.inad", Nothing, "", "") & "'",
                                                        "Suspensão por falta de pagamento",
                                                        False, "")

            ' Checked rows are ordered by month (column 4 parsed as MM/yyyy) and then by invoice
            ' number. ToList copies them first, so removing items inside the loop does not disturb
            ' the enumeration. A month text not in MM/yyyy form throws and ends the whole run in
            ' Catch.
            For Each itmX As ListViewItem In (From vitmX As ListViewItem In Lvw_Resultado.CheckedItems Order By Date.ParseExact(vitmX.SubItems(4).Text, "MM/yyyy", Nothing), CDbl(vitmX.SubItems(3).Text)).ToList

                With itmX
                    ' Values are taken back from the row's cells by position, so they depend on
                    ' the column order built in Pesquisa. A cell that is not numeric or not a date
                    ' becomes 0 or Nothing.
                    lngID_UC = IIf(IsNumeric(.SubItems(0).Text), .SubItems(0).Text, 0)
                    strZLC = .SubItems(2).Text
                    strRota = .SubItems(12).Text
                    dblNumNF = IIf(IsNumeric(.SubItems(3).Text), .SubItems(3).Text, 0)
                    strMesAno = .SubItems(4).Text
                    dte_Reaviso = IIf(IsDate(.SubItems(5).Text), .SubItems(5).Text, Nothing) 'Data de envio de reviso
                    dte_Prazo = IIf(IsDate(.SubItems(7).Text), .SubItems(7).Text, Nothing) 'Data de envio de reviso
                    dte_Vencimento = IIf(IsDate(.SubItems(8).Text), .SubItems(8).Text, Nothing) 'Data de envio de reviso
                    dbl_Valor = IIf(IsNumeric(.SubItems(9).Text), .SubItems(9).Text, 0)

                End With

                'Entra apenas se a contagem do reaviso menos a data atual for menor do que o prazo estipulado para suspensão 
                'por falta de pagamento, para bloquear a emissão de ordem de corte para cobrança de fatura que não tiverem mais de 90 dias
                'vencidas
                If DateDiff(DateInterval.Day, dte_Reaviso, dtHoraAtual) < 90 Then

                    ' Days left until 90: a date in column 5 that lies 30 days back gives 60,
                    ' which is passed to AbrirOS.
                    lngDiasCorte = 90 - DateDiff(DateInterval.Day, dte_Reaviso, dtHoraAtual)

                    ' The order id is the server time as a 14-digit yyyyMMddHHmmss number. If that
                    ' id already exists, the loop asks the server again until the clock reaches an
                    ' unused second, so two orders in the same second wait for the next one.
                    dblID_OS = CDbl(Format(GetDataHoraMySQL(), "yyyyMMddHHmmss"))

                    While VerificaRegistroTabela("`sequencia_os`", "`os`", "`id` = " & dblID_OS)
                        dblID_OS = CDbl(Format(GetDataHoraMySQL(), "yyyyMMddHHmmss"))
                    End While

                    lngID_Consumidor = GetValorCampoTabela("`id_consumidor`", "`uc`", "`id` = " & lngID_UC, 0, True, "")

                    ' An order is opened when this consumer and unit have no unfinished,
                    ' non-cancelled order of the suspension class. The
                    ' gerar.os.corte.para.cada.nf.consumidor setting, when on, lets further orders
                    ' be opened for a unit that already has one.
                    If Not VerificaRegistroTabela("`sequencia_os`",
                                              "`os`",
                                              String.Format("`id_class_comercial` = '{0}' AND `id_consumidor` = '{1}' AND `id_uc` = '{2}' AND `data_cancelamento` IS NULL AND (`data_conclusao` IS NULL OR (`data_conclusao` IS NULL AND `data_reprovacao` IS NULL))",
                                                            GetConfig("cod.class.susp.inad", Nothing, "", ""),
                                                            lngID_Consumidor,
                                                            lngID_UC)) Or
                        GetConfig("gerar.os.corte.para.cada.nf.consumidor", Nothing, "", "") Then


                        ' AbrirOS returns the sub-number of the opened order; together with
                        ' dblID_OS it identifies the order in os_corte_nf and in the history line.
                        intNum_os = AbrirOS(dblID_OS,
                                        lngID_Consumidor,
                                        "" & GetConfig("cod.class.susp.inad", Nothing, "", "") & "",
                                        strZLC, "Processo de Suspensão por Inadimplemento", lngID_UC, strRota, 0, "", 0, "", 0, lngDiasCorte,
                                        CInt(usuario.id_posto_atendimento),
                                        usuario.ds_posto_atendimento,
                                        "")

                        ''Grava informações de faturas que irão compor o corte do consumidor por falta de pagamento
                        strSQL = "INSERT INTO `os_corte_nf` (`id`, " &
                                    "`id_sub`, " &
                                    "`id_uc`, " &
                                    "`numero_nf`, " &
                                    "`mesano`, " &
                                    "`datavenc`, " &
                                    "`valor`) VALUES(" & dblID_OS & "," & intNum_os & "," & lngID_UC & "," & dblNumNF & ",'" & SetStringMySql(strMesAno, False) & "','" & SetDateMySql(dte_Reaviso, False) & "'," & SetDoubleMySql(dbl_Valor) & ")"

                        ' Runs directly on the connection. The row ties the order to its invoice
                        ' number and month, which the cancel button matches against concorte rows
                        ' whose sit is P, C or X.
                        classMySQL.dbConnection.Execute(strSQL)

                        ' The history text starts with the order id and sub-number in braces,
                        ' followed by the class code and the class history text.
                        strHistorico = "{" & dblID_OS & "-" & intNum_os & "} " & GetConfig("cod.class.susp.inad", Nothing, "", "") & " - " &
                                        strHistorico_Cliente & ": Abertura através do processo de Suspensão Automática."

                        GravarHistoricoOs(strHistorico, lngID_UC, lngID_Consumidor, 0, dblID_OS, intNum_os, "0")
                    End If
                End If
                ' Every processed row leaves the list, including rows skipped by the 90-day or
                ' duplicate checks, and the count then shows the rows still listed.
                itmX.Remove()

                Ssp_Barra_Status_Tssl_Quantidade.Text = Lvw_Resultado.Items.Count

                Application.DoEvents()
            Next
        Catch ex As Exception
            ' An error stops the loop. Rows already handled are gone from the list and their
            ' orders remain opened, while the rest stay listed.
            MessageBox.Show("Erro na consulta" & vbNewLine & ex.Message, strTituloMensagem, MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            fAguarde.Close()
        End Try
    End Sub

    Private Sub Chk_Filtrar_Data_CheckedChanged(sender As Object, e As EventArgs) Handles Chk_Filtrar_Data.CheckedChanged
        ' The date pickers are usable only while the date filter is on.
        Dtp_Ini.Enabled = sender.Checked
        Dtp_Fim.Enabled = sender.Checked
    End Sub

    ''' <summary>
    ''' Cancels, in one pass, every open suspension order linked through os_corte_nf to an invoice
    ''' whose concorte row now has sit P, C or X. Each order gets an os_cancelamento record, a
    ''' history line, a cancellation date and status 'Cancelamento'. It works on the database alone,
    ''' not on the rows in the result list.
    ''' </summary>
    Private Sub Tsp_Barra_Principal_Tsb_BaixarOS_Click(sender As Object, e As EventArgs) Handles Tsp_Barra_Principal_Tsb_BaixarOS.Click
        Dim strSQL As String = String.Empty
        Dim rst As New Recordset
        Dim strMotivo As String = "O.S. Cancelada por pagamento de fatura."
        Dim dblID_OS As Double = 0
        Dim intID_Sub As Integer = 0
        Dim strSolicitante As String = ""
        Dim dblID_UC As Double = 0
        Dim dblID_Consumidor As Double = 0
        Dim dtaHoraAtila As DateTime = Nothing
        Dim lngQTD As Integer = 0
        Dim blnCancelou As Boolean = False


        'Mensagem de progresso
        Dim frmProgresso As New frmIndicadorProgresso() 'Defina a janela de progresso que se deseja exibir

        frmProgresso.Show(Me)
        With frmProgresso
            'Defina quanto for necessário o texto exibido no indicador de progresso
            .SetText("Aguarde: Baixando as O.S. de suspensão, pelo pagamento da fatura")
        End With
        Try
            dtaHoraAtila = BuscaDataHoraAtual() 'Pega hora do servidor para fazer a pesquisa

            ' An order qualifies only while it has no conclusion, cancellation or reproval date
            ' and belongs to the configured suspension class, so orders cancelled here are not
            ' picked again on a later click.
            strSQL = "SELECT `o`.* " &
                     "  FROM `os_corte_nf` `c`, `os` `o`" &
                     " WHERE `c`.`id` = `o`.`id`" &
                     "   AND `c`.`id_sub` = `o`.`id_sub`" &
                     "   AND `c`.`id_uc` = `o`.`id_uc`" &
                     "   AND `o`.`data_conclusao` IS NULL" &
                     "   AND `o`.`data_cancelamento` IS NULL" &
                     "   AND `o`.`data_reprovacao` IS NULL" &
                     "   AND `o`.`id_class_comercial`= '" & GetConfig("cod.class.susp.inad", Nothing, "", "") & "'" &
                     "   AND EXISTS(SELECT * " &
                     "                FROM " & strBD_FatWin & ".`concorte` `fc`" &
                     "               WHERE `fc`.`numnf` = `c`.`numero_nf`" &
                     "                 AND `fc`.`mesano` = `c`.`mesano`" &
                     "                 AND `fc`.`sit` IN('P','C','X'))"

            If classMySQL.Consultar(strSQL, rst, True, True) Then
                With rst
                    If .State = ADODB.ObjectStateEnum.adStateOpen Then
                        If .RecordCount > 0 Then
                            frmProgresso.SetTextLabel1("0 de " & .RecordCount)
                            frmProgresso.SetTextLabel2("-")
                            'Define o intervalo dos registros a serem executados startValue (valor do Do = 0) até 
                            'o último registro do recordset (.RecordCount)
                            frmProgresso.SetProgressBarValues(0, .RecordCount, 0)

                            Do While Not .EOF
                                lngQTD += 1

                                'Configura o texto exibido.  O text1 exibe o número de registro atual / total de registros.  
                                'Text2 exibe o número do registro atual.
                                frmProgresso.SetTextLabel1(lngQTD & " de " & .RecordCount)
                                ' The second label shows the running count padded to five digits;
                                ' 7 becomes 00007.
                                frmProgresso.SetTextLabel2("" & Format(lngQTD, New String("0", 5)))
                                frmProgresso.Refresh()

                                dblID_OS = IIf(IsDBNull(.Fields.Item("id").Value), 0, .Fields.Item("id").Value)
                                intID_Sub = IIf(IsDBNull(.Fields.Item("id_sub").Value), 0, .Fields.Item("id_sub").Value)
                                strSolicitante = IIf(IsDBNull(.Fields.Item("solicitante").Value), "", .Fields.Item("solicitante").Value)
                                dblID_UC = IIf(IsDBNull(.Fields.Item("id_uc").Value), 0, .Fields.Item("id_uc").Value)
                                dblID_Consumidor = IIf(IsDBNull(.Fields.Item("id_consumidor").Value), 0, .Fields.Item("id_consumidor").Value)

                                'Grava na tabela de histórico de cancelamentos
                                strSQL = "INSERT INTO `os_cancelamento` SET " &
                                            " `protocolo` = " & dblID_OS & ", " &
                                            "`sub_protocolo` = " & intID_Sub & ", " &
                                            "`motivo` = '" & SetStringMySql(strMotivo, False) & "', " &
                                            "`solicitante` = '" & SetStringMySql(strSolicitante, False) & "', " &
                                            "`id_usuario` = " & usuario.id & ", " &
                                            "`data_hora` = '" & SetDateMySql(dtaHoraAtila, True) & "', " &
                                            "`data_hora_usuario` = '" & SetDateMySql(dtaHoraAtila, True) & "'"

                                classMySQL.Executar(strSQL, True, True, 0)

                                GravarHistoricoOs(strMotivo, dblID_UC, dblID_Consumidor, 0, dblID_OS, intID_Sub, "0")

                                'Muda status da O.S.
                                strSQL = "UPDATE `os` SET " &
                                            " `data_cancelamento` = '" & SetDateMySql(dtaHoraAtila, True) & "', " &
                                            "`status` = 'Cancelamento' " &
                                            "WHERE `id` = " & dblID_OS & "  " &
                                            " AND `id_sub` = " & intID_Sub & "  " &
                                            " AND `id_uc` = " & dblID_UC

                                classMySQL.Executar(strSQL, True, True, 0)
                                ' Set after the first completed order, so Finally reports success
                                ' even when a later order fails.
                                blnCancelou = True

                                .MoveNext()
                                frmProgresso.PerformStep()
                            Loop
                        End If

                        .Close()
                    End If
                End With
            End If

        Catch ex As Exception
            MessageBox.Show("Erro na consulta" & vbNewLine & ex.Message, strTituloMensagem, MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            rst = Nothing
            frmProgresso.Close()
            ' The closing message depends only on whether any order was cancelled; an error
            ' message, if any, was already shown in Catch.
            If blnCancelou Then
                MessageBox.Show("O.S. Canceladas com sucesso!", strTituloMensagem, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                MessageBox.Show("Não existe ordem de pagamento para cancelar O.S.!", strTituloMensagem, MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        End Try
    End Sub

    Private Sub Chk_Marca_Desmarca_CheckedChanged(sender As Object, e As EventArgs) Handles Chk_Marca_Desmarca.CheckedChanged
        ' Applies the box's state to every result row, regardless of which routes are checked in
        ' the route list.
        If Chk_Marca_Desmarca.Checked Then
            For A As Integer = 0 To Lvw_Resultado.Items.Count - 1
                Lvw_Resultado.Items(A).Checked = True
            Next
        ElseIf Chk_Marca_Desmarca.Checked = False Then
            For A As Integer = 0 To Lvw_Resultado.Items.Count - 1
                Lvw_Resultado.Items(A).Checked = False
            Next
        End If
    End Sub

    Private Sub Lvw_Resultado_ColumnClick(sender As Object, e As ColumnClickEventArgs) Handles Lvw_Resultado.ColumnClick

        ' Clicking the sorted column again flips the direction; a new column starts ascending.
        If e.Column = Lvw_Column_Sorter.SortColumn Then
            ' Reverse the current sort direction for this column.
            If Lvw_Column_Sorter.Order = System.Windows.Forms.SortOrder.Ascending Then
                Lvw_Column_Sorter.Order = System.Windows.Forms.SortOrder.Descending
            Else
                Lvw_Column_Sorter.Order = System.Windows.Forms.SortOrder.Ascending
            End If
        Else
            ' Set the column number that is to be sorted; default to ascending.
            Lvw_Column_Sorter.SortColumn = e.Column
            Lvw_Column_Sorter.Order = System.Windows.Forms.SortOrder.Ascending
        End If

        ' Perform the sort with these new sort options.
        Lvw_Resultado.Sort()
    End Sub

    Private Sub Chk_Filtra_Dias_CheckedChanged(sender As Object, e As EventArgs) Handles Chk_Filtra_Dias.CheckedChanged
        ' The day limit can be edited only while the day filter is on, and Pesquisa reads it only
        ' in that case.
        Txt_Dias_Corte.Enabled = sender.Checked
    End Sub

    Private Sub Txt_Dias_Corte_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles Txt_Dias_Corte.KeyPress
        ' Each key press is handed to SomenteInteger together with the text box; Pesquisa still
        ' checks IsNumeric and falls back to 90.
        Call SomenteInteger(e.KeyChar, Me.Txt_Dias_Corte, False)
    End Sub

    Private Sub lstRotas_ItemChecked(sender As Object, e As ItemCheckedEventArgs) Handles lstRotas.ItemChecked
        ' Returns at once while blnModoPesquisa is set, which covers the fill in Pesquisa and the
        ' check changes this handler makes itself.
        If blnModoPesquisa Then Exit Sub

        'Processo para marcar itens do lstRota selecionado todas as rotas
        'Acrescenta todos os itens a ListView, até que este seja selecionado
        If e.Item.Text = "Todas" Then
            Me.blnModoPesquisa = True
            For Each itmX As ListViewItem In Me.lstRotas.Items
                itmX.Checked = e.Item.Checked
            Next

            For Each itmX As ListViewItem In Me.Lvw_Resultado.Items
                itmX.Checked = e.Item.Checked
            Next
            Me.blnModoPesquisa = False
        Else
            ' Finds the result column whose header text is 'Rota'. FirstOrDefault gives 0 when no
            ' header matches, and the comparison below then uses column 0.
            Dim intIndex As Integer = Me.Lvw_Resultado.Columns.Cast(Of ColumnHeader)() _
                                        .Select(Function(column, index) New With {.Index = index, .Column = column}) _
                                        .Where(Function(item) item.Column.Text = "Rota") _
                                        .Select(Function(item) item.Index) _
                                        .FirstOrDefault 'Pega o index da coluna, para referenciar a sub.items

            'Marca as rotas
            For Each itmX As ListViewItem In Me.Lvw_Resultado.Items
                ' Compares as numbers, so the padded route in the result ('007') matches the
                ' unpadded route in the list ('7'). A cell or item text that is not a number makes
                ' Double.Parse throw.
                If Double.Parse(itmX.SubItems(intIndex).Text) = Double.Parse(e.Item.Text) Then
                    itmX.Checked = e.Item.Checked
                End If
            Next

            Me.blnModoPesquisa = True 'Isso irá bypassar o evento desagendando a marcação de todos os itens
            ' 'Todas' is checked only when all other routes are checked, and unchecked as soon as
            ' one is not; the guard keeps that change from cascading to every row.
            Me.lstRotas.Items.Item(0).Checked = (From itm As ListViewItem In Me.lstRotas.Items _
                                                Where itm.Text <> "Todas" _
                                                ).All(Function(item) item.Checked)
            Me.blnModoPesquisa = False

        End If

    End Sub

    Private Sub Tsp_Barra_Principal_Tsb_Imprimir_Click(sender As Object, e As EventArgs) Handles Tsp_Barra_Principal_Tsb_Imprimir.Click
        ' Only checked rows are printed, through a recordset built from the ListView columns.
        If Me.Lvw_Resultado.CheckedItems.Count > 0 Then
            Dim rst_temp As Recordset = ConvertListViewToRecordset(Me.Lvw_Resultado)
            MelreLia.Relatorio.UI.modImpressao.ImprimirSuspensoesAutomaticas(rst_temp,
                                                                                Me,
                                                                                False)
        Else
            MessageBox.Show("Selecione as suspensões que deseja imprimir!", classPrincipal.strTituloMensagem, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If


    End Sub

    ''' <summary>
    ''' Builds a disconnected in-memory recordset with one text field per column header, named by
    ''' the header text and holding up to 255 characters. Only checked rows are added, each cell
    ''' copied by position, so every row needs at least as many sub-items as there are columns.
    ''' </summary>
    Private Function ConvertListViewToRecordset(listView As ListView) As Recordset
        Dim recordset As New Recordset

        ' Adicionar colunas ao Recordset
        For Each column As ColumnHeader In listView.Columns
            recordset.Fields.Append(column.Text, _
                                    DataTypeEnum.adVarChar, _
                                    255, _
                                    FieldAttributeEnum.adFldUnspecified)
        Next

        ' Abrir o Recordset
        recordset.Open(, , CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockOptimistic)

        ' Adicionar linhas ao Recordset
        For Each item As ListViewItem In listView.Items
            If item.Checked Then
                recordset.AddNew()
                For i As Integer = 1 To listView.Columns.Count
                    ' O índice do fields começa em 0, não 1, por isso -1
                    recordset.Fields(i - 1).Value = item.SubItems(i - 1).Text
                Next
                recordset.Update()
            End If
        Next

        Return recordset
    End Function

    ''' <summary>
    ''' Copies every row, checked or not, into a DataTable with one text column per header. A row
    ''' with fewer cells leaves its last columns null, and one with more cells than columns makes
    ''' Rows.Add throw.
    ''' </summary>
    Private Function ConvertListViewToDataTable(listView As ListView) As DataTable
        Dim dataTable As New DataTable()

        ' Adicionar colunas ao DataTable
        For Each column As ColumnHeader In listView.Columns
            dataTable.Columns.Add(column.Text)
        Next

        ' Adicionar linhas ao DataTable
        For Each item As ListViewItem In listView.Items
            Dim rowData As New List(Of String)()
            For Each subItem As ListViewItem.ListViewSubItem In item.SubItems
                rowData.Add(subItem.Text)
            Next
            dataTable.Rows.Add(rowData.ToArray())
        Next

        Return dataTable
    End Function

End Class

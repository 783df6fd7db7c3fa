Imports Modulos
Imports Modulos.classPrincipal
Imports Modulos.classMySQL
Imports Modulos.classFatWin

Public Class frmOrdemServicoConclusaoParcelamento

    '---------------------------------------------------------------------------------------------------------------------------------------------------------
#Region "DECLARAÇÕES"
    Private idbl_Protocolo As Double = 0.0
    Private iint_Sub_Protocolo As Integer = 0
    Private idte_Inicial_Parcela As Date = Nothing
    Private idbl_Id_Parcela As Double = 0.0
    Private iint_Quantidade_Parcelas As Integer = 0
    Private iint_Id_Consumidor As Integer = 0

#End Region
    '---------------------------------------------------------------------------------------------------------------------------------------------------------
#Region "FUNÇÕES E SUBROTINAS NOSSAS"

    ''' <summary>
    ''' Rewrites the reference column of every parcel row with consecutive months starting at the
    ''' billing picker's month, one month per row in list order. For example, if the picker is on
    ''' month 11 and there are three rows, they get 11, 12 and then 01 of the following year.
    ''' Concluir later parses this column back into dates, so it must stay in MM/yyyy form.
    ''' </summary>
    Private Sub AtualizarReferencia()
        Dim obj_ListViewItem As ListViewItem
        Dim dtePeriodo As Date = dtpFaturamento.Value

        If lvParcela.Items.Count > 0 Then
            ' Rows are relabelled in their current list order, so the first row always takes the
            ' picker's month.
            For Each obj_ListViewItem In Me.lvParcela.Items
                obj_ListViewItem.SubItems(Me.lvP_ch_Referencia.Index).Text = Format(dtePeriodo, "MM/yyyy")
                dtePeriodo = dtePeriodo.AddMonths(1)
            Next
        End If


    End Sub

    ''' <summary>
    ''' Loads the OS header, its installment plan and the invoices tied to that plan into the form.
    ''' It also sets idbl_Id_Parcela and iint_Quantidade_Parcelas, which Concluir relies on. It
    ''' expects idte_Inicial_Parcela to be set already and lvParcela and lvAberto to be empty,
    ''' because rows are only ever added here.
    ''' </summary>
    Private Sub LocalizarOS(ByVal pdbl_Id_Protocolo As Double, ByVal pint_Id_Sub_Protocolo As Integer)
        Dim strSql As String = ""
        Dim strData_Pagamento_OS As String = ""
        Dim blnExiste As Boolean = False
        Dim obj_Recordset As New ADODB.Recordset
        Dim obj_ListItem As New ListViewItem
        Dim dblNF As Double = 0.0
        Dim strMesAno As String = ""
        Dim strSituacao As String = ""
        Dim dblValorNF As Double = 0.0
        Dim dblId_Unidade As Double = 0.0
        Dim dblId_Reclamante As Double = 0.0
        Dim strZlc As String = ""
        Dim strRota As String = ""
        Dim strSequencia As String = ""
        Dim strNomeLote As String = ""

        Dim dblIdOS_Parcela_Det As Double = 0.0
        Dim intNumeroParcela As Integer = 0
        Dim dblValor_Parcela As Double = 0.0
        ' Parcel months start at the initial month computed in Load and advance one month per
        ' detail row read.
        Dim dteData_Referencia As Date = idte_Inicial_Parcela
        Dim dblValorTotal As Double = 0.0
        Dim strTipoParcela As String = ""
        Dim int_Id_Cons_Fatwin As Integer = 0

        strSql = "SELECT " & _
                        "`os`.`data` " & _
                    ", `os`.`solicitante` " & _
                    ", `os`.`id_uc` " & _
                    ", `os`.`id_consumidor` " & _
                    ", `os`.`id_reclamante` " & _
                    ", `os`.`nome` " & _
                    ", `os`.`id_class_comercial` " & _
                    ", `classificacao_comercial`.`descricao` `descricao_class_comercial` " & _
                " FROM `os` " & _
                "  LEFT JOIN `classificacao_comercial` ON(`classificacao_comercial`.`id` = `os`.`id_class_comercial`)" & _
                " WHERE `os`.`id` = " & pdbl_Id_Protocolo & _
                "   AND `os`.`id_sub` = " & pint_Id_Sub_Protocolo

        ' Everything after the header read runs only when this first query succeeds. A missing OS
        ' row still lets the plan and invoice queries run, but the header boxes stay blank.
        If classMySQL.Consultar(strSql, obj_Recordset, True, True) Then
            With obj_Recordset
                If .State = ADODB.ObjectStateEnum.adStateOpen Then
                    If .RecordCount > 0 Then
                        txtCodigo.Text = pdbl_Id_Protocolo
                        txtSubCodigo.Text = pint_Id_Sub_Protocolo
                        ' A null opening date is replaced by a fixed placeholder. btConcluir_Click
                        ' later parses this box as a date to validate the conclusion date.
                        txtDataSolicitacao.Text = Format(IIf(IsDBNull(obj_Recordset.Fields.Item("data").Value), "1900-01-01", obj_Recordset.Fields.Item("data").Value), "dd/MM/yyyy HH:mm:ss")
                        txtNomeSolicitante.Text = IIf(IsDBNull(obj_Recordset.Fields.Item("solicitante").Value), "", obj_Recordset.Fields.Item("solicitante").Value)
                        dblId_Unidade = IIf(IsDBNull(obj_Recordset.Fields.Item("id_uc").Value), 0, obj_Recordset.Fields.Item("id_uc").Value)
                        dblId_Reclamante = IIf(IsDBNull(obj_Recordset.Fields.Item("id_reclamante").Value), 0, obj_Recordset.Fields.Item("id_reclamante").Value)
                        ' An OS with a consumer unit shows the unit id. Otherwise it shows the
                        ' claimant id, and the label text changes to match.
                        If dblId_Unidade > 0 Then
                            lblVar.Text = "Código UC:"
                            txtCodigoUC.Text = dblId_Unidade.ToString
                        Else
                            lblVar.Text = "Cód Recl.:"
                            txtCodigoUC.Text = dblId_Reclamante.ToString
                        End If
                        txtDescricaoUC.Text = IIf(IsDBNull(obj_Recordset.Fields.Item("nome").Value), "", obj_Recordset.Fields.Item("nome").Value)

                        txtCodigoComercial.Text = IIf(IsDBNull(obj_Recordset.Fields.Item("id_class_comercial").Value), "", obj_Recordset.Fields.Item("id_class_comercial").Value)
                        txtDescrCodComercial.Text = IIf(IsDBNull(obj_Recordset.Fields.Item("descricao_class_comercial").Value), "", obj_Recordset.Fields.Item("descricao_class_comercial").Value)

                        ' The FatWin unit id and group are read only when the OS has a unit.
                        ' Concluir places both values directly in its uc_faturamento filter.
                        If dblId_Unidade > 0 Then
                            txtUnidIdFatwin.Text = GetValorCampoTabela("`unid_id_fatwin`", "`uc`", "`id` = " & dblId_Unidade, 0, True, "")
                            txtGrupo.Text = GetValorCampoTabela("`grupo`", "`uc`", "`id` = " & dblId_Unidade, "", True, "")
                        Else
                            txtUnidIdFatwin.Text = ""
                            txtGrupo.Text = ""
                        End If

                    End If
                    .Close()
                End If
            End With
            ' These lookups use the idbl_Protocolo and iint_Sub_Protocolo fields rather than the
            ' parameters. They agree only because Load passes the fields in. When no plan exists
            ' the id falls back to 0.
            idbl_Id_Parcela = GetValorCampoTabela("id", "os_parcela", "protocolo=" & idbl_Protocolo & " and sub_protocolo=" & iint_Sub_Protocolo, 0, True, "")
            ' The installment count falls back to 1 when the plan is missing. It becomes the
            ' denominator of the "nn/qq" reference that Concluir writes to FatWin.
            iint_Quantidade_Parcelas = GetValorCampoTabela("quantidade_parcelas", "os_parcela", "id=" & idbl_Id_Parcela, 1, True, "")
            strTipoParcela = GetValorCampoTabela("tipo_parcela", "os_parcela", "protocolo=" & idbl_Protocolo & " and sub_protocolo=" & iint_Sub_Protocolo, 0, True, "")
            txt_Nome_Titular_Cartao.Text = GetValorCampoTabela("titular_cartao", "os_parcela", "protocolo=" & idbl_Protocolo & " and sub_protocolo=" & iint_Sub_Protocolo, 0, True, "")
            txt_Numero_Cartao.Text = GetValorCampoTabela("numero_cartao", "os_parcela", "protocolo=" & idbl_Protocolo & " and sub_protocolo=" & iint_Sub_Protocolo, "", True, "")
            ' Plan type "C" selects card billing, and any other value selects invoice billing.
            ' Setting Checked also raises that radio button's CheckedChanged handler, which runs
            ' the same bank lookup.
            If strTipoParcela = "C" Then
                rbTipo_Parcela_Cartao.Checked = True
                'PEGA A CONFIG DO BANCO DE CARTÃO
                txtCodigoBanco.Text = GetConfig("parcelamento.Banco.Cartao", Nothing, "", "")
                ' When the card bank setting is "00" or blank, the general installment bank is
                ' used instead.
                If txtCodigoBanco.Text = "00" Or txtCodigoBanco.Text.Trim = "" Then txtCodigoBanco.Text = GetConfig("parcelamento.Banco", Nothing, "", "")
                txtDescricaoBanco.Text = GetValorCampoTabela("descricao", "banco", "id_fatwin=" & txtCodigoBanco.Text, "", True, "")
            Else
                rbTipo_Parcela_Fatura.Checked = True
                txtCodigoBanco.Text = GetConfig("parcelamento.Banco", Nothing, "", "")
                txtDescricaoBanco.Text = GetValorCampoTabela("descricao", "banco", "id_fatwin=" & txtCodigoBanco.Text, "", True, "")
            End If
            dblValorTotal = 0
            ' The query has no ORDER BY, so reference months are assigned in whatever order the
            ' rows come back.
            strSql = "SELECT `id`, `numero_parcela`, `valor` FROM `os_parcela_det` WHERE `id_parcela` = " & idbl_Id_Parcela

            If classMySQL.Consultar(strSql, obj_Recordset, True, True) Then
                With obj_Recordset
                    If .State = ADODB.ObjectStateEnum.adStateOpen Then
                        If .RecordCount > 0 Then
                            Do While Not .EOF
                                dblIdOS_Parcela_Det = IIf(IsDBNull(obj_Recordset.Fields.Item("id").Value), 0, obj_Recordset.Fields.Item("id").Value)
                                intNumeroParcela = IIf(IsDBNull(obj_Recordset.Fields.Item("numero_parcela").Value), 0, obj_Recordset.Fields.Item("numero_parcela").Value)
                                dblValor_Parcela = IIf(IsDBNull(obj_Recordset.Fields.Item("valor").Value), 0, obj_Recordset.Fields.Item("valor").Value)
                                ' The order of subitems must match the lvP_ch_* columns (number,
                                ' value, reference, id), because Concluir reads each value back by
                                ' column index. The id column is the only link from a row to its
                                ' os_parcela_det record.
                                obj_ListItem = lvParcela.Items.Add(intNumeroParcela.ToString)
                                obj_ListItem.SubItems.Add(Format(dblValor_Parcela, "#,##0.00"))
                                obj_ListItem.SubItems.Add(Format(dteData_Referencia, "MM/yyyy"))
                                obj_ListItem.SubItems.Add(dblIdOS_Parcela_Det.ToString)
                                dteData_Referencia = dteData_Referencia.AddMonths(1)
                                ' The total is the sum of all detail values. With no rows it stays
                                ' 0 and is shown as 0,00 or 0.00, depending on the culture's
                                ' separators.
                                dblValorTotal = dblValorTotal + dblValor_Parcela
                                obj_Recordset.MoveNext()
                            Loop
                        End If
                        .Close()
                    End If
                End With
            End If
            txtValorTotal.Text = Format(dblValorTotal, "#,##0.00")


            blnExiste = False
            ' Lists every invoice linked to the plan, joined to its unit for the zone, route and
            ' sequence fields. Invoices whose unit row is missing are dropped by the inner join.
            strSql = "SELECT `os_parcela_nf`.`numero_nf` " & _
                        "    , `os_parcela_nf`.`mesano` " & _
                        "    , `os_parcela_nf`.`valor` " & _
                        "    , `uc`.`zlc` " & _
                        "    , `uc`.`rota` " & _
                        "    , `uc`.`sequencia` " & _
                        "    , `uc`.`nome` " & _
                    " FROM `os_parcela_nf`, `uc` " & _
                    " WHERE `id_parcela` = " & idbl_Id_Parcela & _
                    "   AND `os_parcela_nf`.`id_uc` = `uc`.`id`"
            If classMySQL.Consultar(strSql, obj_Recordset, True, True) Then
                With obj_Recordset
                    If .State = ADODB.ObjectStateEnum.adStateOpen Then
                        If .RecordCount > 0 Then 'Então quer dizer que existe
                            Do While Not .EOF
                                dblNF = IIf(IsDBNull(obj_Recordset.Fields.Item("numero_nf").Value), 0, obj_Recordset.Fields.Item("numero_nf").Value)
                                strMesAno = IIf(IsDBNull(obj_Recordset.Fields.Item("mesano").Value), "", obj_Recordset.Fields.Item("mesano").Value)
                                ' When no FatWin database name is configured, an invoice's status
                                ' and payment date stay empty, and Concluir skips all FatWin
                                ' updates.
                                If strBD_FatWin <> "" Then
                                    strSituacao = GetValorCampoTabela("`flgst`", strBD_FatWin & ".`nf`", "`numnf` = " & dblNF & " AND `mesano` = '" & SetStringMySql(strMesAno, False) & "'", "", True, "")
                                    strData_Pagamento_OS = GetValorCampoTabela("`datapag`", strBD_FatWin & ".`nf`", "`numnf` = " & dblNF & " AND `mesano` = '" & SetStringMySql(strMesAno, False) & "'", "", True, "")
                                Else
                                    strSituacao = ""
                                    strData_Pagamento_OS = ""
                                End If
                                dblValorNF = IIf(IsDBNull(obj_Recordset.Fields.Item("valor").Value), 0, obj_Recordset.Fields.Item("valor").Value)

                                strZlc = IIf(IsDBNull(obj_Recordset.Fields.Item("zlc").Value), "", obj_Recordset.Fields.Item("zlc").Value)
                                strRota = IIf(IsDBNull(obj_Recordset.Fields.Item("rota").Value), "", obj_Recordset.Fields.Item("rota").Value)
                                strSequencia = IIf(IsDBNull(obj_Recordset.Fields.Item("sequencia").Value), "", obj_Recordset.Fields.Item("sequencia").Value)
                                ' The FatWin consumer id is used to find the local consumer name.
                                ' Without FatWin the lookup runs with 0.
                                If strBD_FatWin <> "" Then int_Id_Cons_Fatwin = GetValorCampoTabela("`cons_id`", strBD_FatWin & ".`nf`", "`numnf` = " & dblNF & " AND `mesano` = '" & SetStringMySql(strMesAno, False) & "'", 0, True, "") Else int_Id_Cons_Fatwin = 0
                                strNomeLote = GetValorCampoTabela("`nome`", "`consumidor`", "`consreg_fatwin` = " & int_Id_Cons_Fatwin, "", True, "")

                                ' Once any invoice is found paid ("P"), the flag stays true for
                                ' the rest of the loop.
                                If Not blnExiste Then blnExiste = (strSituacao.Trim = "P")
                                ' Image index 1 marks paid invoices and 0 marks all others.
                                obj_ListItem = lvAberto.Items.Add(dblNF.ToString, IIf(strSituacao.Trim = "P", 1, 0))
                                obj_ListItem.SubItems.Add(strMesAno)
                                obj_ListItem.SubItems.Add(Format(dblValorNF, "#,##0.00"))
                                ' The unit column shows the OS header's unit id, not the unit
                                ' joined to this invoice.
                                obj_ListItem.SubItems.Add(dblId_Unidade.ToString)
                                obj_ListItem.SubItems.Add(strZlc)
                                obj_ListItem.SubItems.Add(strRota)
                                obj_ListItem.SubItems.Add(strSequencia)
                                obj_ListItem.SubItems.Add(strNomeLote)
                                ' A payment date is shown only when the invoice is paid and FatWin
                                ' returned a parsable date. Otherwise the column is blank, so the
                                ' column count stays the same for every row.
                                If IsDate(strData_Pagamento_OS) And strSituacao.Trim = "P" Then
                                    obj_ListItem.SubItems.Add(Format(CDate(strData_Pagamento_OS), "dd/MM/yyyy").ToString)
                                Else
                                    obj_ListItem.SubItems.Add("")
                                End If
                                ' This status column (lvA_ch_FlgSt) is what Concluir reads to
                                ' decide whether an invoice must first be copied to the reserve
                                ' table.
                                obj_ListItem.SubItems.Add(strSituacao)
                                obj_Recordset.MoveNext()
                            Loop
                        End If
                        .Close()
                    End If
                End With
            End If

            ' If any linked invoice is already paid, conclusion is blocked and the user is told to
            ' reject the OS and redo the process. Rejection stays available.
            If blnExiste Then
                MessageBox.Show("Existem faturas que já foram pagas." & vbNewLine & vbNewLine & "Reprove a OS e refaça o processo.", strTituloMensagem, MessageBoxButtons.OK, MessageBoxIcon.Information)
                btConcluir.Enabled = False
            End If

        End If

    End Sub

    ''' <summary>
    ''' Approves the OS. It reads the unit's FatWin location, then, inside one transaction, marks
    ''' the OS concluded, settles every listed invoice in FatWin, fixes each parcel's billing month
    ''' and creates the FatWin installment rows. It then updates the plan's bank and type data and
    ''' commits. It relies on LocalizarOS for idbl_Id_Parcela and the two lists, and on
    ''' btConcluir_Click for iint_Id_Consumidor and the day-1 billing date.
    ''' </summary>
    Private Sub Concluir()
        Dim strSql As String = ""
        Dim obj_Recordset As New ADODB.Recordset
        Dim strSituacao As String = ""
        Dim dblNF As Double = 0.0
        Dim strMesAno As String = ""
        Dim strZona As String = ""
        Dim strLivro As String = ""
        Dim strConta As String = ""
        Dim dblConsumidorId As Double = 0.0
        Dim dblUnidId As Double = 0.0
        Dim obj_ListViewItem As ListViewItem
        ' The FatWin code comes from one fixed commercial classification. If that code is empty,
        ' no parcelamento rows are inserted, although everything else is still written.
        Dim strCodigoCombustivel As String = GetValorCampoTabela("`id_fatwin`", "`classificacao_comercial`", "`id` = '30.12.09'", "", True, "")

        Dim dblValor_Parcela As Double = 0
        Dim intNumero_Parcela As Integer
        Dim dteDatadeInicio As Date = Nothing
        Dim dteDatadeFim As Date = Nothing
        Dim dteData_Real As Date = Nothing
        Dim dblIdOS_Parcela_Det As Double = 0.0
        Dim strErroDescricao As String = ""

        Try

            'RECORDSET FATWIN
            If strBD_FatWin <> "" Then
                strSql = "SELECT `zona`, `livro`, `conta`, `cons_id`, `id`" & _
                            "  FROM " & strBD_FatWin & ".`uc_faturamento` " & _
                            " WHERE `id` = " & txtUnidIdFatwin.Text & _
                            "   AND `grupo` = '" & SetStringMySql(txtGrupo.Text, False) & "'"
                If Consultar(strSql, obj_Recordset, True, True) Then
                    With obj_Recordset
                        If .State = ADODB.ObjectStateEnum.adStateOpen Then
                            If .RecordCount > 0 Then 'Então quer dizer que existe
                                strZona = IIf(IsDBNull(obj_Recordset.Fields.Item("zona").Value), "", obj_Recordset.Fields.Item("zona").Value)
                                strLivro = IIf(IsDBNull(obj_Recordset.Fields.Item("livro").Value), "", obj_Recordset.Fields.Item("livro").Value)
                                strConta = IIf(IsDBNull(obj_Recordset.Fields.Item("conta").Value), "", obj_Recordset.Fields.Item("conta").Value)
                                ' This uses iint_Id_Consumidor, which is filled only in
                                ' btConcluir_Click just before this method runs.
                                dblConsumidorId = GetValorCampoTabela("`consreg_fatwin`", "`consumidor`", "`id` = '" & iint_Id_Consumidor & "'", "", True, "")
                                dblUnidId = IIf(IsDBNull(obj_Recordset.Fields.Item("id").Value), 0, obj_Recordset.Fields.Item("id").Value)
                            End If
                            .Close()
                        End If
                    End With
                End If
            Else
                strZona = ""
                strLivro = ""
                strConta = ""
                dblConsumidorId = 0
                dblUnidId = 0
            End If

            Try
                'Caso aprovado.
                Executar("START TRANSACTION", True, True, 0)

                strSql = "UPDATE `os` SET " & _
                        "       `data_conclusao` = CURRENT_TIMESTAMP() " & _
                        "    , `status` = 'Concluída' " & _
                        "     , `status_sub` = 'Aprovada' " & _
                        " WHERE `id` = " & idbl_Protocolo & _
                        "   AND `id_sub` = " & iint_Sub_Protocolo
                dbConnection.Execute(strSql)

                If strBD_FatWin <> "" Then
                    'PODE EXISTIR CONTAS QUE FORAM PAGAS, EXATAMENTE NO MOMENTO DA BAIXA...ENTÃO RECOMENDO SEMPRE ATUALIZAR OS STATUS COM A FATUWIN
                    For Each obj_ListViewItem In Me.lvAberto.Items
                        dblNF = IIf(IsNumeric(obj_ListViewItem.SubItems(Me.lvA_ch_NumNf.Index).Text), obj_ListViewItem.SubItems(Me.lvA_ch_NumNf.Index).Text, 0)
                        strMesAno = obj_ListViewItem.SubItems(Me.lvA_ch_MesAno.Index).Text
                        ' The status used here is the one captured when the form loaded. It is not
                        ' read again from FatWin.
                        strSituacao = obj_ListViewItem.SubItems(Me.lvA_ch_FlgSt.Index).Text

                        ' A reserved ("R") invoice is copied into the reserve table first,
                        ' carrying its old payment date as the reservation date. The UPDATE below
                        ' overwrites flgst, banarrec and datapag, so the order of these two
                        ' statements matters.
                        If strSituacao = "R" Then
                            strSql = "INSERT INTO " & strBD_FatWin & ".`reserva` " & _
                                    "(`numnf`, `mesano`, `zona`, `livro`, `conta`, `flgst`, `banarrec`, `datares`, `valortot`, `valorliq`)" & _
                                    "(SELECT `numnf`, `mesano`, `zona`, `livro`, `conta`, `flgst`, `banarrec`, `datapag`, `valortot`, `valorliq` " & _
                                    "   FROM " & strBD_FatWin & ".`nf` WHERE `numnf` = " & dblNF & " AND `mesano` = '" & SetStringMySql(strMesAno, False) & "')"
                            dbConnection.Execute(strSql)

                        End If

                        'DEPOIS DE VER SE É RESERVADA... EXECUTA O UPDATE
                        strSql = "UPDATE " & strBD_FatWin & ".`nf` SET " & _
                                   "       `datapag` = '" & Format(dtpConclusao.Value, "yyyy-MM-dd") & "'" & _
                                   "    , `flgst` = 'P'" & _
                                   "    , `banarrec` = '" & Format(Convert.ToDouble(txtCodigoBanco.Text), "000") & "'" & _
                                   "    , `banident` = '" & SetStringMySql(txtDescricaoBanco.Text, False) & "'" & _
                                   " WHERE `numnf` = " & dblNF & _
                                   "   AND `mesano` = '" & SetStringMySql(strMesAno, False) & "'"
                        dbConnection.Execute(strSql)


                        'CONSIDERAÇÃO FINAL SOBRE APROVAÇÃO E O IMPACTO NA ORDEM DE SERVIÇO:
                        '[O sistema deve tratar a baixa de todas as contas que estiverem para serem pagas do cliente.]
                        '[O usuário poderá até antes de estornar automaticamente, certificar-se que o banco a receber está certo] 
                        'Acredito que só vai tratar atualmente as contas(deixar consistente o Ordem de serviço [os])(AS CONTAS VINCULADAS A OS)
                        strSql = "UPDATE " & strBD_FatWin & ".`concorte` SET " & _
                                    "       `datapag` = '" & Format(dtpConclusao.Value, "yyyy-MM-dd") & "'" & _
                                    "    , `sit` = 'P'" & _
                                    " WHERE `numnf` = " & dblNF & _
                                    "   AND `mesano` = '" & SetStringMySql(strMesAno, False) & "'"
                        dbConnection.Execute(strSql)
                    Next
                End If

                'Re-Alterar o parcelamento[OS_Parcela_Det]
                'Gerar o parcelamento[Parcelamento]

                dteDatadeInicio = dtpFaturamento.Value
                dteDatadeFim = dteDatadeInicio.AddMonths(1).AddDays(-1)
                For Each objLvItem As ListViewItem In Me.lvParcela.Items
                    ' Values are read back by column index. Text that is not numeric becomes 0,
                    ' which makes this UPDATE match no detail row.
                    dblIdOS_Parcela_Det = IIf(IsNumeric(objLvItem.SubItems(lvP_ch_Id.Index).Text), objLvItem.SubItems(lvP_ch_Id.Index).Text, 0)
                    dblValor_Parcela = IIf(IsNumeric(objLvItem.SubItems(lvP_ch_Valor.Index).Text), objLvItem.SubItems(lvP_ch_Valor.Index).Text, 0)
                    intNumero_Parcela = IIf(IsNumeric(objLvItem.SubItems(lvP_ch_Parcela.Index).Text), objLvItem.SubItems(lvP_ch_Parcela.Index).Text, 0)
                    ' Prefixing "01/" to MM/yyyy gives the first day of the parcel's month.
                    ' Parsing it assumes a day-first date culture.
                    dteData_Real = CDate("01/" & objLvItem.SubItems(lvP_ch_Referencia.Index).Text)

                    'EU ESCOLHI FAZER ISSO...TALVEZ NÃO FOSSE NECESSÁRIO...MAS TANTO FAZ ESTÁ BEM SEGURO A NÃO-ROTATIVIDADE DE VÃO NA PARCELA PARCELA
                    strSql = "UPDATE `os_parcela_det` SET " & _
                                "       `data_referencia_faturamento` = '" & Format(dteData_Real, "yyyy-MM-dd") & "'" & _
                                " WHERE `id` = " & dblIdOS_Parcela_Det & _
                                "   AND `id_parcela` = " & idbl_Id_Parcela
                    dbConnection.Execute(strSql)

                    'CRIA O VÍNCULO NA FATWIN(PARCELAMENTO)   ------------------------------------------------------------------------
                    If rbTipo_Parcela_Fatura.Checked Then
                        If strCodigoCombustivel <> "" Then
                            If strBD_FatWin <> "" Then
                                    'grava o arquivo do parcelamento(não existe informação de valor/vencimento/....)
                                    'somente fluxo e valor, distribuição(zona, livro, conta)
                                    strSql = "INSERT INTO " & strBD_FatWin & ".`parcelamento` SET   " & _
                                                "`zona` = '" & SetStringMySql(strZona, False) & "'" & _
                                                ", `livro` = '" & SetStringMySql(strLivro, False) & "'" & _
                                                ", `conta` = '" & SetStringMySql(strConta, False) & "'" & _
                                                ", `cons_id` = " & SetDoubleMySql(dblConsumidorId) & _
                                                ", `unid_id` = " & SetDoubleMySql(dblUnidId) & _
                                                ", `codigo` = '" & SetStringMySql(strCodigoCombustivel, False) & "'" & _
                                                ", `valor` = " & SetDoubleMySql(dblValor_Parcela) & _
                                                ", `data_referencia` = '" & Format(dteDatadeFim, "yyyy-MM-dd") & "'" & _
                                                ", `id_parcela` = " & idbl_Id_Parcela & _
                                                ", `numero_parcela` = " & intNumero_Parcela & _
                                                ", `dt_cadastro` = '" & Format(dtpConclusao.Value, "yyyy-MM-dd") & "'" & _
                                                ", `referencia` = '" & Format(intNumero_Parcela, "00") & "/" & Format(iint_Quantidade_Parcelas, "00") & "'" & _
                                                ", `anomes_fat` = null" & _
                                                ", `flg` = ''"
                                    dbConnection.Execute(strSql)
                                    ' The end date advances only when a row was inserted. It walks
                                    ' month by month from the picker, in step with the reference
                                    ' column that AtualizarReferencia produced.
                                    dteDatadeInicio = dteDatadeInicio.AddMonths(1)
                                    dteDatadeFim = dteDatadeInicio.AddMonths(1).AddDays(-1)
                                End If
                        End If
                    End If
                Next
                ' Every invoice link of the plan gets the same payment date and bank. The bank
                ' code text is inserted unquoted, so it must be numeric.
                strSql = "UPDATE `os_parcela_nf` SET " & _
                   "    `data_pagamento` = '" & Format(dtpConclusao.Value, "yyyy-MM-dd") & "'" & _
                   "    , `id_banco` = " & txtCodigoBanco.Text & _
                   "    , `descricao_banco` = '" & SetStringMySql(txtDescricaoBanco.Text, False) & "'" & _
                   " WHERE `id_parcela` = " & idbl_Id_Parcela
                dbConnection.Execute(strSql)

                ' Card holder name and number are saved only for card plans. For invoice plans
                ' they are stored as empty strings.
                strSql = "UPDATE `os_parcela` SET " & _
                        "   `tipo_parcela` = '" & IIf(rbTipo_Parcela_Fatura.Checked, "F", "C") & "'" & _
                        "     , `titular_cartao` = '" & SetStringMySql(IIf(rbTipo_Parcela_Cartao.Checked, txt_Nome_Titular_Cartao.Text, ""), False) & "'" & _
                        "     , `numero_cartao` = '" & SetStringMySql(IIf(rbTipo_Parcela_Cartao.Checked, txt_Numero_Cartao.Text, ""), False) & "'" & _
                        " WHERE `id` = " & idbl_Id_Parcela
                dbConnection.Execute(strSql)

                dbConnection.Execute("COMMIT")


                MessageBox.Show("Ordem de serviço concluída com sucesso.", strTituloMensagem, MessageBoxButtons.OK, MessageBoxIcon.Information)
                ' The receipt is printed only after COMMIT, so it always reflects saved data.
                Relatorio.UI.modImpressao.ImprimirConclusaoParcelamento(Me, idbl_Id_Parcela, False)

                ' Both buttons are disabled so the OS cannot be concluded or rejected a second
                ' time from this form.
                btConcluir.Enabled = False
                btReprovar.Enabled = False

            Catch ex As Exception
                ' Errors reported by the connection are logged with the failing SQL. Other
                ' exceptions are logged as general errors.
                With dbConnection
                    If .Errors.Count > 0 Then
                        MessageBox.Show("Erro: " & .Errors.ToString, strTituloMensagem, MessageBoxButtons.OK, MessageBoxIcon.Error)
                        'EXECUTAR (Retorno de erido da Função Executar)
                        strErroDescricao = "Erro na função Executar(" & strBD_MelreLia & "): " & .Errors.ToString
                    Else
                        MessageBox.Show("Erro: " & ex.Message, strTituloMensagem, MessageBoxButtons.OK, MessageBoxIcon.Error)
                        'EXECUTAR (Retorno de erido da Função Executar)
                        strErroDescricao = "Erro Geral: " & ex.Message
                    End If
                    dbConnection.Execute("ROLLBACK")
                    ' The 14-character prefix "Erro na função" is the only thing that separates
                    ' the two log paths, so it must match the text built above.
                    If Microsoft.VisualBasic.Left(strErroDescricao, 14) = "Erro na função" Then
                        classPrincipal.GravaErro(strErroDescricao, strSql)
                    Else
                        GravaErroGeral(strErroDescricao)
                    End If
                End With
            End Try

        Catch ex As Exception
            ' This block catches only failures from before the transaction, such as the FatWin
            ' read. It shows and logs the message.
            MessageBox.Show("Erro: " & ex.Message, strTituloMensagem, MessageBoxButtons.OK, MessageBoxIcon.Error)
            GravaErroGeral("Erro: " & ex.Message)
        Finally
            obj_Recordset = Nothing
        End Try

    End Sub


#End Region
    '---------------------------------------------------------------------------------------------------------------------------------------------------------
#Region "EVENTOS"

    ''' <summary>
    ''' Stores the OS keys that Load and all later queries use. The sub-protocol is passed as a
    ''' Double and narrowed to Integer on assignment.
    ''' </summary>
    Public Sub New(ByVal pProtocolo As Double, ByVal pSubProtoclo As Double)

        ' This call is required by the designer.
        InitializeComponent()

        idbl_Protocolo = pProtocolo
        iint_Sub_Protocolo = pSubProtoclo
    End Sub

    ''' <summary>
    ''' When the owner is the service order list form, its Pesquisar method is called by name so the
    ''' list refreshes after this form closes.
    ''' </summary>
    Private Sub frmOrdemServicoConclusaoParcelamento_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        If Not (Me.Owner Is Nothing) Then
            Select Case Me.Owner.Name
                Case "frmOrdemServico"
                    CallByName(Me.Owner, "Pesquisar", CallType.Method)
            End Select
        End If

        If Owner IsNot Nothing Then Owner.BringToFront()
        ' The form is disposed right after the owner is brought back to front.
        MyBase.Dispose()
    End Sub

    ''' <summary>
    ''' The initial parcel month must be computed before LocalizarOS runs, because LocalizarOS
    ''' starts the reference column from it.
    ''' </summary>
    Private Sub frmOrdemServicoConclusaoParcelamento_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The configured billing month/year gets a "01/" prefix and moves one month ahead. If the
        ' setting holds month 05, parcels start on the first day of month 06.
        idte_Inicial_Parcela = Convert.ToDateTime("01/" & FW_GetConfig("mes.ano.faturamento")).AddMonths(1)

        LocalizarOS(idbl_Protocolo, iint_Sub_Protocolo)
        ' Setting the picker raises ValueChanged when the value changes. That relabels the parcel
        ' rows from the same starting month that LocalizarOS used.
        dtpFaturamento.Value = idte_Inicial_Parcela

    End Sub

    Private Sub btFechar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Gathers the OS's unit, consumer and claimant, normalizes both date pickers, then asks for
    ''' confirmation and checks that the conclusion date is not before the opening date. For invoice
    ''' plans, it asks again when the unit's registered consumer differs from the OS consumer. Only
    ''' then does it call Concluir.
    ''' </summary>
    Private Sub btConcluir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btConcluir.Click
        ' The configuration value is converted to Boolean. When it is true, the conclusion date is
        ' moved to the first day of its month.
        Dim blnZerarData As Boolean = GetConfig("parcelamento.DataConclusao.PrimeiroDia", Nothing, "", "")
        Dim obj_usuario_cadastro_uc As Object = Nothing
        Dim int_Id_Uc As Integer = 0
        Dim int_Id_Usuario_Solicitante As Integer = 0

        int_Id_Uc = GetValorCampoTabela("`id_uc`", "`os`", "`id` = " & idbl_Protocolo & " AND `id_sub` = " & iint_Sub_Protocolo, 0, True, "")
        ' This sets the field that Concluir reads to find the consumer's FatWin registration.
        iint_Id_Consumidor = GetValorCampoTabela("`id_consumidor`", "`os`", "`id` = " & idbl_Protocolo & " AND `id_sub` = " & iint_Sub_Protocolo, 0, True, "")
        int_Id_Usuario_Solicitante = GetValorCampoTabela("`id_reclamante`", "`os`", "`id` = " & idbl_Protocolo & " AND `id_sub` = " & iint_Sub_Protocolo, 0, True, "")
        ' This is the consumer registered on the unit. It is compared with the OS consumer below.
        ' A missing unit gives 0.
        obj_usuario_cadastro_uc = GetValorCampoTabela("`id_consumidor`", "`uc`", "`id` = " & int_Id_Uc, 0, True, "")
        If blnZerarData Then dtpConclusao.Value = CDate("01/" & Month(dtpConclusao.Value) & "/" & Year(dtpConclusao.Value))
        'Como não podemos alterar a data da conclusão da ordem de ser. por causa do campo > mas só podemos alterar a data da referencia de faturamento
        dtpFaturamento.Value = CDate("01/" & Month(dtpFaturamento.Value) & "/" & Year(dtpFaturamento.Value))
        If MessageBox.Show("Deseja concluir a OS?", strTituloMensagem, MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then
            ' Only the date parts are compared, so a conclusion on the opening day is accepted.
            If dtpConclusao.Value.Date >= Convert.ToDateTime(txtDataSolicitacao.Text).Date Then
                ' A mismatch between the unit's consumer and the OS consumer needs a second
                ' confirmation for invoice plans. When confirmed, the user's consent is recorded
                ' in the OS history. When declined, the method exits without concluding.
                If (obj_usuario_cadastro_uc <> iint_Id_Consumidor) And rbTipo_Parcela_Fatura.Checked Then
                    If MessageBox.Show("Deseja realmente encerrar a Ordem de Serviço com o tipo Parcelamento em Fatura? " & vbNewLine & "(O Parcelamento poderá não ser cobrado devido ao titular da unidade consumidora, não ser o mesmo titular da dívida parcelada)", strTituloMensagem, MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then
                        classPrincipal.GravarHistoricoOs("{" & idbl_Protocolo & "-" & iint_Sub_Protocolo & "} " & txtCodigoComercial.Text & "-" & txtDescrCodComercial.Text & ": O USUÁRIO " & classPrincipal.usuario.nome & "( ID - " & classPrincipal.usuario.id & ") AUTORIZOU A CONCLUSÃO DO PARCELAMENTO COM O TIPO (PARCELAMENTO EM FATURA) MESMO SABENDO QUE O PARCELAMENTO PODERIA NÃO SER COBRADO", int_Id_Uc, iint_Id_Consumidor, int_Id_Usuario_Solicitante, idbl_Protocolo, iint_Sub_Protocolo, "0")
                    Else
                        Exit Sub
                    End If
                End If
                Concluir()
            Else
                MessageBox.Show("A data e hora de conclusão deve ser maior do que a data e hora de abertura da OS!" & vbNewLine & vbNewLine & "Abertura: " & txtDataSolicitacao.Text & vbNewLine & "Conclusão: " & Format(dtpConclusao.Value, "dd/MM/yyyy"), strTituloMensagem, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Rejects the OS. It marks it concluded and rejected, records the rejection and a history
    ''' entry, writes a conclusion record with procedente = 0, then closes the form. These
    ''' statements run outside any START TRANSACTION, unlike Concluir.
    ''' </summary>
    Private Sub btReprovar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btReprovar.Click
        Dim strSql As String = ""

        Dim int_Id_Uc As Integer = 0
        Dim int_Id_Cons_Usuario_Solicitante As Integer = 0
        Dim int_Id_Reclamante As Integer = 0

        int_Id_Uc = GetValorCampoTabela("`id_uc`", "`os`", "`id` = " & idbl_Protocolo & " AND `id_sub` = " & iint_Sub_Protocolo, 0, True, "")
        int_Id_Cons_Usuario_Solicitante = GetValorCampoTabela("`id_consumidor`", "`os`", "`id` = " & idbl_Protocolo & " AND `id_sub` = " & iint_Sub_Protocolo, 0, True, "")
        int_Id_Reclamante = GetValorCampoTabela("`id_reclamante`", "`os`", "`id` = " & idbl_Protocolo & " AND `id_sub` = " & iint_Sub_Protocolo, 0, True, "")

        If MessageBox.Show("Deseja concluir com Reprovação?", strTituloMensagem, MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then

            'Updates
            'os
            strSql = "UPDATE `os` SET " & _
                    "   `data_conclusao` = CURRENT_TIMESTAMP() " & _
                    " , `data_reprovacao` = CURRENT_TIMESTAMP() " & _
                    " , `status` = 'Concluída' " & _
                    " , `status_sub` = 'Reprovada' " & _
                    " WHERE `id` = " & idbl_Protocolo & _
                    "   AND `id_sub` = " & iint_Sub_Protocolo
            dbConnection.Execute(strSql)

            'Grava a reprovação
            strSql = "INSERT "
            strSql = strSql & "INTO `os_reprovacao` SET "
            strSql = strSql & "`protocolo` = " & idbl_Protocolo & ", "
            strSql = strSql & "`sub_protocolo` = " & iint_Sub_Protocolo & ", "
            strSql = strSql & "`motivo` = 'Reprovada pelo usuário', "
            strSql = strSql & "`data_hora` = CURRENT_TIMESTAMP(), "
            strSql = strSql & "`data_hora_usuario` = CURRENT_TIMESTAMP(), "
            strSql = strSql & "`id_usuario` = " & classPrincipal.usuario.id & " "
            dbConnection.Execute(strSql)

            GravarHistoricoOs("{" & idbl_Protocolo & "-" & iint_Sub_Protocolo & "} " & txtCodigoComercial.Text & "-" & txtDescrCodComercial.Text & ": ORDEM DE SERVIÇO CONCLUÍDA C/ REPROVAÇÃO", int_Id_Uc, int_Id_Cons_Usuario_Solicitante, int_Id_Reclamante, idbl_Protocolo, iint_Sub_Protocolo, "0")

            'os_conclusao
            strSql = "INSERT INTO `os_conclusao` SET "
            strSql = strSql & "`id` = " & idbl_Protocolo & ", "
            strSql = strSql & "`id_sub` = " & iint_Sub_Protocolo & ", "
            strSql = strSql & "`data` = CURRENT_TIMESTAMP(), "
            strSql = strSql & "`id_class_comercial` = '" & SetStringMySql(txtCodigoComercial.Text, False) & "', "
            strSql = strSql & "`descr_class_comercial` = '" & SetStringMySql(txtDescrCodComercial.Text, False) & "', "
            strSql = strSql & "`historico` = 'Reprovada pelo usuário', "
            strSql = strSql & "`justificativa` = 'Reprovada pelo usuário', "
            strSql = strSql & "`procedente` = 0, "
            ' MySQL INSERT ... SET lets an expression refer to a column set earlier in the list,
            ' so this copies the same timestamp that was just given to `data`.
            strSql = strSql & "`data_hora_usuario` = `data`, "
            strSql = strSql & "`id_usuario` = " & classPrincipal.usuario.id & " "
            dbConnection.Execute(strSql)


            ' Closing triggers FormClosing, which refreshes the owning list form.
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Invoice billing always uses the general installment bank and locks the card fields. It also
    ''' runs when LocalizarOS checks this option.
    ''' </summary>
    Private Sub rbTipo_Parcela_Fatura_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbTipo_Parcela_Fatura.CheckedChanged
        If rbTipo_Parcela_Fatura.Checked Then
            'PEGA A CONFIG DO BANCO PADRÃO
            txtCodigoBanco.Text = GetConfig("parcelamento.Banco", Nothing, "", "")
            txtDescricaoBanco.Text = GetValorCampoTabela("descricao", "banco", "id_fatwin=" & txtCodigoBanco.Text, "", True, "")
            txt_Nome_Titular_Cartao.ReadOnly = True
            txt_Numero_Cartao.ReadOnly = True
        End If
    End Sub

    ''' <summary>
    ''' Card billing uses the card bank setting, falling back to the general bank when the setting
    ''' is "00" or blank, and unlocks the card fields.
    ''' </summary>
    Private Sub rbTipo_Parcela_Cartao_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbTipo_Parcela_Cartao.CheckedChanged
        If rbTipo_Parcela_Cartao.Checked Then
            'PEGA A CONFIG DO BANCO DE CARTÃO
            txtCodigoBanco.Text = GetConfig("parcelamento.Banco.Cartao", Nothing, "", "")
            If txtCodigoBanco.Text = "00" Or txtCodigoBanco.Text.Trim = "" Then txtCodigoBanco.Text = GetConfig("parcelamento.Banco", Nothing, "", "")
            txtDescricaoBanco.Text = GetValorCampoTabela("descricao", "banco", "id_fatwin=" & txtCodigoBanco.Text, "", True, "")
            txt_Nome_Titular_Cartao.ReadOnly = False
            txt_Numero_Cartao.ReadOnly = False
        End If
    End Sub

    ''' <summary>
    ''' The billing month may not be earlier than the initial parcel month set in Load. An earlier
    ''' value is reset, which relabels the parcels through ValueChanged, and focus returns to the
    ''' picker.
    ''' </summary>
    Private Sub dtpFaturamento_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpFaturamento.LostFocus
        If dtpFaturamento.Value < idte_Inicial_Parcela Then
            MessageBox.Show("A referência inicial para cobrança em Fatura, deve ser igual ou superior à " & Format(idte_Inicial_Parcela, "MM/yyyy") & ".", strTituloMensagem, MessageBoxButtons.OK, MessageBoxIcon.Information)
            dtpFaturamento.Value = idte_Inicial_Parcela
            dtpFaturamento.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Every change to the billing picker, including those made in code, renumbers the parcel
    ''' reference months.
    ''' </summary>
    Private Sub dtpFaturamento_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpFaturamento.ValueChanged
        AtualizarReferencia()
    End Sub

    Private Sub txt_Numero_Cartao_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_Numero_Cartao.GotFocus
        sender.SelectAll()
    End Sub

    ''' <summary>
    ''' Each key press is passed to SomenteInteger together with the text box.
    ''' </summary>
    Private Sub txt_Numero_Cartao_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_Numero_Cartao.KeyPress
        SomenteInteger(e.KeyChar, sender, False)
    End Sub

    Private Sub txt_Nome_Titular_Cartao_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_Nome_Titular_Cartao.GotFocus
        sender.SelectAll()
    End Sub
    '---------------------------------------------------------------------------------------------------------------------------------------------------------

#End Region

End Class

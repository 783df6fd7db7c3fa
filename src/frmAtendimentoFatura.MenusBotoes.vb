' Handles the menu and toolbar actions of the invoice service form: second copies, barcode slips,
' statements and full account extracts for the invoices listed in its tabs. Toolbar buttons only
' route by the selected tab, either to ImprimeFatura or to a menu item through PerformClick, so
' the menu handlers hold the real work. The second-copy handlers need a requester name. When
' Utilizar_fatwin is "S" they log and close a service order under code "30.05", and they print
' through modImpressaoFatwin only when banco_dados_faturamento is "cl_cockpit" or "fatwin". The
' local extract path builds one Crystal Reports document from several MySQL queries filtered by
' the shared id_uc field.
Imports Modulos
Imports Modulos.classPrincipal

Partial Public Class frmAtendimentoFatura
    Inherits Form

    ''' <summary>
    ''' Prints a second copy of the first checked row in the other-units list. Further checked rows
    ''' are ignored. reservaJudice becomes True only when the sender's Name equals
    ''' MenuCodigoBarras.Name. That is a late-bound lookup, so a sender without a Name member throws
    ''' and lands in the Catch.
    ''' </summary>
    Private Sub SegundaViaOutras_Click(sender As Object, e As EventArgs) Handles MenuSegundaViaOutras.Click
        ' Created before the Try so the Catch block can close it if an error occurs after it is
        ' shown.
        Dim FormAguarde As New Apoio.UI.frmAguarde
        Try
            If Me.lvFaturasAbertoOutrasUC.CheckedItems.Count > 0 Then
                'Checando preenchimento de solicitante
                If txtSolicitante.Text.Length <= 0 Then
                    MsgBox("Para segunda via com cobrança, é necessário informar o solicitante.", 48, "Atenção")
                    txtSolicitante.Focus()
                    Exit Sub
                End If

                ' Stays empty on this path and is passed unchanged to both AbrirOS and
                ' GravarHistoricoOs.
                Dim strHistorico As String = ""
                Dim reservaJudice As Boolean = False
                If Me.lvFaturasAbertoOutrasUC.CheckedItems.Count > 0 Then
                    ' SubItems are indexed by each column header's Index property, so the values
                    ' follow the designer's column definitions rather than fixed positions.
                    Dim fatura = Me.lvFaturasAbertoOutrasUC.CheckedItems(0).SubItems(colOutrosAbertoFatura.Index).Text
                    Dim mesano = Me.lvFaturasAbertoOutrasUC.CheckedItems(0).SubItems(colOutrosAbertoMesano.Index).Text
                    Dim mesanofat = Me.lvFaturasAbertoOutrasUC.CheckedItems(0).SubItems(colOutrosAbertoMesAnoFat.Index).Text
                    Dim grupoFatura = Me.lvFaturasAbertoOutrasUC.CheckedItems(0).SubItems(colOutrosAbertoGrupo.Index).Text
                    Dim email = Me.lvFaturasAbertoOutrasUC.CheckedItems(0).SubItems(colOutrosAbertoEmail.Index).Text

                    If sender.Name = Me.MenuCodigoBarras.Name Then
                        reservaJudice = True
                    End If

                    FormAguarde.Show(Me)
                    ' Order matters here. The two InserirRegistro calls mark start ("I") and
                    ' finish ("F") under the protocol. AbrirOS then returns the subProtocolo that
                    ' GravarHistoricoOs and ConcluirOS both need, so it must run before them.
                    If Utilizar_fatwin = "S" Then
                        InserirRegistro(protocolo, "30.05", "I", 0, 0, "", 0, "", 0, "", "")
                        InserirRegistro(protocolo, "30.05", "F", 0, 0, "", 0, "", 0, "", "")
                        subProtocolo = AbrirOS(protocolo, id_consumidor, "30.05", txtSolicitante.Text, strHistorico, id_uc, ti, 0, "", 0, "", 0, 0, usuario.id_posto_atendimento, usuario.ds_posto_atendimento, "")
                        GravarHistoricoOs(strHistorico, id_uc, id_consumidor, 0, protocolo, subProtocolo, "0")
                        ConcluirOS(protocolo, "Concluída", "Aprovada", subProtocolo)
                    End If

                    ' Any other billing database skips printing silently, but the wait form is
                    ' still closed below. Dots are stripped from the invoice number, so "12.345"
                    ' is passed as "12345". The first argument is 1 here and 2 in the statement
                    ' handlers.
                    If banco_dados_faturamento = "cl_cockpit" Or banco_dados_faturamento = "fatwin" Then
                        modImpressaoFatwin.ImprimirFaturas(1, fatura.Replace(".", ""), mesano, grupo, Me, reservaJudice, "", mesanofat)
                    End If

                    FormAguarde.Close()
                End If
            Else
                MsgBox("Por favor, selecione uma fatura para emitir a segunda via", 48, "Mensagem do Sistema")
            End If
        Catch ex As Exception
            ' Any exception from logging or printing ends here. Steps that already ran, such as
            ' the service-order records, are not undone.
            If FormAguarde.Visible Then FormAguarde.Close()
            MsgBox(ex.Message, 48, strTituloMensagem)
        End Try

    End Sub

    ''' <summary>
    ''' The open-invoice list takes priority: checked rows win over selected rows, and the reserve
    ''' list is used only when the open list has neither. All handler branches print only for the
    ''' two supported billing databases.
    ''' </summary>
    Private Sub SegundaViaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MenuCodigoBarras.Click
        If lvFaturasAberto.SelectedItems.Count > 0 Or lvFaturasAberto.CheckedItems.Count > 0 Then
            'Checando preenchimento de solicitante
            If txtSolicitante.Text.Length <= 0 Then
                MsgBox("Para segunda via com cobrança, é necessário informar o solicitante.", 48, "Atenção")
                txtSolicitante.Focus()
                Exit Sub
            End If

            Dim strHistorico As String = ""
            Dim FormAguarde As New Apoio.UI.frmAguarde
            Dim reservaJudice As Boolean = False

            If lvFaturasAberto.CheckedItems.Count > 0 Then
                ' Builds one key per checked row by appending the month/year text to the
                ' dot-stripped invoice number with no separator. For example, "12.345" becomes
                ' "12345" followed by the month text. The array grows with ReDim Preserve so that
                ' every key goes to ImprimirFaturaBarra in a single call.
                Dim faturamesano(0) As String
                Dim count As Integer = 0
                For Each checked As ListViewItem In lvFaturasAberto.CheckedItems
                    ReDim Preserve faturamesano(count)
                    faturamesano(count) = checked.SubItems(colAbertoFatura.Index).Text.Replace(".", "") + checked.SubItems(colAbertoMesAno.Index).Text
                    count += 1
                Next

                If banco_dados_faturamento = "cl_cockpit" Or banco_dados_faturamento = "fatwin" Then
                    modImpressaoFatwin.ImprimirFaturaBarra(faturamesano, Me, grupo, zlc)
                End If
            Else


                ' Without checked rows, each selected row is printed by its own call with a
                ' one-element array.
                For Each item As ListViewItem In lvFaturasAberto.SelectedItems
                    If banco_dados_faturamento = "cl_cockpit" Or banco_dados_faturamento = "fatwin" Then
                        Dim vFaturaMesano(0) As String
                        vFaturaMesano(0) = item.SubItems(colAbertoFatura.Index).Text.Replace(".", "") + item.SubItems(colAbertoMesAno.Index).Text
                        modImpressaoFatwin.ImprimirFaturaBarra(vFaturaMesano, Me, grupo, zlc)
                    End If
                Next
            End If
            'Fim Caso seja marcado em Faturas em Aberto

        ElseIf lvFaturasReserva.SelectedItems.Count > 0 Then
            'Checando preenchimento de solicitante
            If txtSolicitante.Text.Length <= 0 Then
                MsgBox("Para segunda via com cobrança, é necessário informar o solicitante.", 48, "Atenção")
                txtSolicitante.Focus()
                Exit Sub
            End If

            ' Reserve rows are read through the open-list column indexes (colAbertoFatura,
            ' colAbertoMesAno), so both lists must share that column layout.
            For Each item As ListViewItem In lvFaturasReserva.SelectedItems
                If banco_dados_faturamento = "cl_cockpit" Or banco_dados_faturamento = "fatwin" Then
                    Dim vFaturaMesano(0) As String
                    vFaturaMesano(0) = item.SubItems(colAbertoFatura.Index).Text.Replace(".", "") + item.SubItems(colAbertoMesAno.Index).Text
                    modImpressaoFatwin.ImprimirFaturaBarra(vFaturaMesano, Me, grupo, zlc)
                End If
            Next
        Else
            MsgBox("Por favor, selecione uma fatura para emitir a segunda via", 48, "Mensagem do Sistema")
        End If
    End Sub

    ''' <summary>
    ''' Prints the statement for the first checked open invoice, using mode 2 and a reservaJudice
    ''' value of False. No requester or service order is needed.
    ''' </summary>
    Private Sub MenuDemonstrativo_Click(sender As Object, e As EventArgs) Handles MenuDemonstrativo.Click
        If lvFaturasAberto.CheckedItems.Count > 0 Then
            Dim fatura = lvFaturasAberto.CheckedItems(0).SubItems(colAbertoFatura.Index).Text
            Dim mesano = lvFaturasAberto.CheckedItems(0).SubItems(colAbertoMesAno.Index).Text
            Dim mesanofat = lvFaturasAberto.CheckedItems(0).SubItems(colAbertoMesAnoFat.Index).Text
            Dim FormAguarde As New Apoio.UI.frmAguarde
            FormAguarde.Show(Me)
            If banco_dados_faturamento = "cl_cockpit" Or banco_dados_faturamento = "fatwin" Then
                modImpressaoFatwin.ImprimirFaturas(2, fatura.Replace(".", ""), mesano, grupo, Me, False, "", mesanofat)
            End If
            FormAguarde.Close()
        Else
            MsgBox("Por favor, selecione uma fatura para emitir o demonstrativo", 48, "Mensagem do Sistema")
        End If
    End Sub

    ''' <summary>
    ''' Unlike the open list, the paid list is driven by SelectedItems, so only the first selected
    ''' row counts.
    ''' </summary>
    Private Sub MenuDemonstrativPagas_Click(sender As Object, e As EventArgs) Handles MenuDemonstrativoPagas.Click
        If lvFaturasPagas.SelectedItems.Count > 0 Then
            Dim fatura = lvFaturasPagas.SelectedItems(0).SubItems(colPagasFatura.Index).Text
            Dim mesano = lvFaturasPagas.SelectedItems(0).SubItems(colPagasMesAno.Index).Text
            Dim mesanofat = lvFaturasPagas.SelectedItems(0).SubItems(colPagasMesAnoFat.Index).Text
            Dim FormAguarde As New Apoio.UI.frmAguarde
            FormAguarde.Show(Me)
            If banco_dados_faturamento = "cl_cockpit" Or banco_dados_faturamento = "fatwin" Then
                modImpressaoFatwin.ImprimirFaturas(2, fatura.Replace(".", ""), mesano, grupo, Me, False, "", mesanofat)
            End If
            FormAguarde.Close()
        Else
            MsgBox("Por favor, selecione uma fatura para emitir o demonstrativo", 48, "Mensagem do Sistema")
        End If
    End Sub

    Private Sub ToolStripButton1_Click(sender As Object, e As EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Routes by the selected tab's Name. The reserve tab goes through MenuReservaJudice so that
    ''' its requester and charging logic applies. Any other tab does nothing.
    ''' </summary>
    Private Sub btSegundaVia_Click(sender As Object, e As EventArgs) Handles btSegundaVia.Click
        Select Case TabFaturas.SelectedTab.Name
            Case tabFaturasEmAberto.Name
                Call ImprimeFatura("SegundaVia")
            Case tabFaturasEmAbertoOutros.Name
                Call ImprimeFatura("SegundaViaOutras")
            Case tabUltimasFaturasPagas.Name
                Call ImprimeFatura("SegundaViaPagas")
            Case tabReservaJudice.Name
                MenuReservaJudice.PerformClick()
        End Select
    End Sub

    ''' <summary>
    ''' Only the open and paid tabs have statements; TabFaturas_SelectedIndexChanged disables this
    ''' button elsewhere.
    ''' </summary>
    Private Sub btDemonstrativo_Click(sender As Object, e As EventArgs) Handles btDemonstrativo.Click
        Select Case TabFaturas.SelectedTab.Name
            Case tabFaturasEmAberto.Name
                MenuDemonstrativo.PerformClick()
            Case tabUltimasFaturasPagas.Name
                MenuDemonstrativoPagas.PerformClick()
        End Select
    End Sub

    ''' <summary>
    ''' Keeps the toolbar consistent with the handlers above. Barcode slips are enabled only for the
    ''' open tab, and for the reserve tab only under one specific gstrEmpresa_Sigla value.
    ''' Statements are enabled only for the open and paid tabs. Unknown tabs disable everything.
    ''' </summary>
    Private Sub TabFaturas_SelectedIndexChanged(sender As Object, e As EventArgs) Handles TabFaturas.SelectedIndexChanged

        Select Case TabFaturas.SelectedTab.Name
            Case tabFaturasEmAberto.Name
                btSegundaVia.Enabled = True
                btCodBarras.Enabled = True
                btDemonstrativo.Enabled = True
            Case tabFaturasEmAbertoOutros.Name
                btSegundaVia.Enabled = True
                btCodBarras.Enabled = False
                btDemonstrativo.Enabled = False
            Case tabUltimasFaturasPagas.Name
                btSegundaVia.Enabled = True
                btCodBarras.Enabled = False
                btDemonstrativo.Enabled = True
            Case tabReservaJudice.Name
                If gstrEmpresa_Sigla = "SELRITRA" Then
                    btSegundaVia.Enabled = True
                    btCodBarras.Enabled = True
                    btDemonstrativo.Enabled = False
                Else
                    btSegundaVia.Enabled = False
                    btCodBarras.Enabled = False
                    btDemonstrativo.Enabled = False
                End If
            Case Else
                btSegundaVia.Enabled = False
                btCodBarras.Enabled = False
                btDemonstrativo.Enabled = False
        End Select


    End Sub

    ''' <summary>
    ''' With Utilizar_fatwin "S", the user chooses between a full extract ("1") and the last 12
    ''' months ("0"). The default button is No, so pressing Enter picks the shorter extract.
    ''' Otherwise the local Crystal report is built.
    ''' </summary>
    Private Sub btExtrato_Click(sender As Object, e As EventArgs) Handles btExtrato.Click
        Dim FormAguarde As New Apoio.UI.frmAguarde
        If Utilizar_fatwin = "S" Then
            Dim result = MessageBox.Show("Deseja imprimir um extrato completo?" & vbCrLf & vbCrLf & "Clique no botão Sim para imprimir todas as NFs; Clique no botão Não para imprimir somente as NFs dos últimos 12 meses.", classPrincipal.strTituloMensagem, MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
            If result = Windows.Forms.DialogResult.Yes Then
                FormAguarde.Show(Me)
                modFatwin.ImprimirExtrato(unid_id, grupo, sub_classe, "1", Me)
            Else
                FormAguarde.Show(Me)
                modFatwin.ImprimirExtrato(unid_id, grupo, sub_classe, "0", Me)
            End If
            FormAguarde.Close()
        Else
            FormAguarde.Show(Me)
            Me.ImprimirExtrato()
            FormAguarde.Close()
        End If

    End Sub

    ''' <summary>
    ''' Builds the extract from one main query and four optional subreport queries. Each subreport
    ''' receives data only when its query returns rows. If the main query returns no rows, nothing
    ''' is shown and no message appears. Only a failed main query reports an error.
    ''' </summary>
    Private Sub ImprimirExtrato()
        Dim strSql As String = ""
        Dim rsExtrato As New ADODB.Recordset
        Dim rsReservaJudice As New ADODB.Recordset
        Dim rsFaturasAberto As New ADODB.Recordset
        Dim rsFaturasPagas As New ADODB.Recordset
        Dim rsConsumos As New ADODB.Recordset

        Dim rpt_ExtratoUC As New CrystalDecisions.CrystalReports.Engine.ReportDocument
        ' One row per invoice, through GROUP BY nf.id over the nf-uc join. ano_mes is rebuilt as
        ' its last two characters, a slash, then its first four characters.
        strSql = " select uc.nome,uc.id as id_uc ,uc.rota,uc.sequencia,uc.classe,uc.cpf_cnpj,uc.rg,uc.ie, "
        strSql &= " uc.situacao,uc.endereco,uc.bairro,uc.numero,uc.cep,uc.uf,uc.complemento,uc.cidade,"
        strSql &= " uc.tipo_fase, nf.descricao_banco_pagamento,nf.valor_total, CONCAT(RIGHT(nf.ano_mes, 2), '/', LEFT(nf.ano_mes, 4)) as ano_mes,"
        strSql &= " nf.id as id_nf,nf.data_pagamento,nf.data_reserva, nf.nome as nome_nf,"
        strSql &= " nf.data_vencimento,nf.descricao_banco_pagamento,nf.descricao_banco_faturamento,nf.id_uc as id_uc_nf"
        strSql &= " FROM nf, uc"
        strSql &= " WHERE nf.id_uc = uc.id "
        ' id_uc is concatenated straight into the SQL text, so it must hold a numeric value.
        strSql &= " AND nf.id_uc =" & id_uc & " "
        strSql &= " GROUP BY nf.id "
        If classMySQL.Consultar(strSql, rsExtrato, True, True) Then
            If rsExtrato.RecordCount > 0 Then
                Try
                    ' The report file is expected in a "rel" folder beside the executable. If
                    ' loading fails, the method exits before any query is bound.
                    rpt_ExtratoUC.Load(My.Application.Info.DirectoryPath & "\rel\ExtratoUC.rpt")
                Catch ex As Exception
                    MsgBox("Não foi possível localizar o arquivo `ExtratoUC.rpt`!", MsgBoxStyle.Critical)
                    Exit Sub
                End Try

                ' The main data source is bound before the subreports, which are then filled
                ' individually by name.
                rpt_ExtratoUC.SetDataSource(rsExtrato)

                ' Open invoices are those with no payment date.
                strSql = " select nf.descricao_banco_pagamento,nf.valor_total,CONCAT(RIGHT(nf.ano_mes, 2), '/', LEFT(nf.ano_mes, 4)) as ano_mes,"
                strSql &= " nf.data_pagamento,nf.data_reserva,"
                strSql &= " nf.data_vencimento,nf.descricao_banco_faturamento,nf.id as id_nf,uc.id as id_uc"
                strSql &= " FROM nf, uc"
                strSql &= " WHERE nf.id_uc = uc.id "
                strSql &= " AND nf.id_uc =" & id_uc & " "
                strSql &= " AND nf.data_pagamento is null "
                If classMySQL.Consultar(strSql, rsFaturasAberto, True, True) Then
                    If rsFaturasAberto.RecordCount > 0 Then
                        rpt_ExtratoUC.Subreports("FaturasAberto").SetDataSource(rsFaturasAberto)
                    End If
                End If

                ' Paid invoices have a payment date. An invoice with both a payment and a reserve
                ' date also appears in the reserve subreport.
                strSql = " select nf.descricao_banco_pagamento,nf.valor_total,CONCAT(RIGHT(nf.ano_mes, 2), '/', LEFT(nf.ano_mes, 4)) as ano_mes,"
                strSql &= " nf.data_pagamento,nf.data_reserva,"
                strSql &= " nf.data_vencimento,nf.descricao_banco_faturamento,nf.id as id_nf,uc.id as id_uc"
                strSql &= " FROM nf, uc"
                strSql &= " WHERE nf.id_uc = uc.id "
                strSql &= " AND nf.id_uc =" & id_uc & " "
                strSql &= " AND nf.data_pagamento is not null "
                If classMySQL.Consultar(strSql, rsFaturasPagas, True, True) Then
                    If rsFaturasPagas.RecordCount > 0 Then
                        rpt_ExtratoUC.Subreports("FaturasPagas").SetDataSource(rsFaturasPagas)
                    End If
                End If

                strSql = " select nf.descricao_banco_pagamento,nf.valor_total,CONCAT(RIGHT(nf.ano_mes, 2), '/', LEFT(nf.ano_mes, 4)) as ano_mes,"
                strSql &= " nf.data_pagamento,nf.data_reserva,"
                strSql &= " nf.data_vencimento,nf.descricao_banco_faturamento,nf.id as id_nf,uc.id as id_uc"
                strSql &= " FROM nf, uc"
                strSql &= " WHERE nf.id_uc = uc.id "
                strSql &= " AND nf.id_uc =" & id_uc & " "
                strSql &= " AND nf.data_reserva is not null "
                If classMySQL.Consultar(strSql, rsReservaJudice, True, True) Then
                    If rsReservaJudice.RecordCount > 0 Then
                        rpt_ExtratoUC.Subreports("FaturasReservaJudice").SetDataSource(rsReservaJudice)
                    End If
                End If

                ' Joins invoices to their items without grouping, so an invoice with several items
                ' contributes several consumption rows.
                strSql = "select nf.id_uc,nf.ano_mes,nf_itens.consumo_faturado_valor,nf_itens.consumo_faturado_qtdade, "
                strSql &= " nf_itens.consumo_lido_valor,nf_itens.consumo_lido_qtdade, nf.leitura_atual, nf.leitura_anterior, nf.descricao_ocorrencia as ocorrencia"
                strSql &= " from nf,nf_itens "
                strSql &= " where nf.id = nf_itens.id_nf "
                strSql &= " AND nf.id_uc =" & id_uc & " "
                If classMySQL.Consultar(strSql, rsConsumos, True, True) Then
                    If rsConsumos.RecordCount > 0 Then
                        rpt_ExtratoUC.Subreports("consumos").SetDataSource(rsConsumos)
                    End If
                End If

                ' The header subreport is always bound, regardless of how many rows the other
                ' queries returned.
                rpt_ExtratoUC.Subreports("cab_retrato.rpt").SetDataSource(GetCabecalhoRelatorio("Extrato", "", ""))
                Dim FormRelatorio As New Apoio.UI.frmRelatorio
                FormRelatorio.Text = "Extrato - Unidade Consumidora " & id_uc
                FormRelatorio.cryRpt = rpt_ExtratoUC
                ' Shown modeless, owned by this form, with the report document handed over through
                ' cryRpt.
                FormRelatorio.Show(Me)
            End If
        Else
            MsgBox("Erro ao consultar!", MsgBoxStyle.Critical)
            Exit Sub
        End If
    End Sub

    Private Sub btnCodBarras_Click(sender As Object, e As EventArgs) Handles btCodBarras.Click
        MenuCodigoBarras.PerformClick()
    End Sub

    ''' <summary>
    ''' Recomputes the total of the selected open rows on every selection change. The text "0,00"
    ''' and each column-2 value are converted implicitly using the current culture, so non-numeric
    ''' text throws. Column 2 is a fixed position, not a column's Index. Under a comma-decimal
    ''' culture, 10,50 and 4,25 give 14,75, and "Standard" formats it with two decimals.
    ''' </summary>
    Private Sub lvFaturasAberto_ItemSelectionChanged(sender As Object, e As ListViewItemSelectionChangedEventArgs) Handles lvFaturasAberto.ItemSelectionChanged
        Dim q As Double = "0,00"
        For i As Integer = 0 To lvFaturasAberto.SelectedItems.Count - 1
            q = q + lvFaturasAberto.SelectedItems(i).SubItems(2).Text
        Next
        txtSoma.Text = Format(q, "Standard")

    End Sub

    ''' <summary>
    ''' Second copy for the first selected reserve row. When reservaJudice is False, it writes a
    ''' history line and offers to charge the copy before the service order is logged. It prints
    ''' with the row's own group value (grupoFatura) rather than the form-level grupo.
    ''' </summary>
    Private Sub ReservaJudice_Click(sender As Object, e As EventArgs) Handles MenuReservaJudice.Click
        Dim FormAguarde As New Apoio.UI.frmAguarde
        Try
            If Me.lvFaturasReserva.SelectedItems.Count > 0 Then
                'Checando preenchimento de solicitante
                If txtSolicitante.Text.Length <= 0 Then
                    MsgBox("Para segunda via com cobrança, é necessário informar o solicitante.", 48, "Atenção")
                    txtSolicitante.Focus()
                    Exit Sub
                End If

                Dim strHistorico As String = ""
                Dim reservaJudice As Boolean = False
                If Me.lvFaturasReserva.SelectedItems.Count > 0 Then
                    Dim fatura = Me.lvFaturasReserva.SelectedItems(0).SubItems(colAbertoFatura.Index).Text
                    Dim mesano = Me.lvFaturasReserva.SelectedItems(0).SubItems(colAbertoMesAno.Index).Text
                    Dim mesanofat = Me.lvFaturasReserva.SelectedItems(0).SubItems(colAbertoMesAnoFat.Index).Text
                    Dim grupoFatura = Me.lvFaturasReserva.SelectedItems(0).SubItems(colAbertoGrupo.Index).Text

                    If sender.Name = Me.MenuCodigoBarras.Name Then
                        reservaJudice = True
                    End If

                    FormAguarde.Show(Me)
                    If Utilizar_fatwin = "S" Then
                        InserirRegistro(protocolo, "30.05", "I", 0, 0, "", 0, "", 0, "", "")
                        InserirRegistro(protocolo, "30.05", "F", 0, 0, "", 0, "", 0, "", "")
                        If reservaJudice = False Then
                            ' The period shown is mesanofat unless it is blank after trimming, in
                            ' which case mesano is used. The date and time come from two separate
                            ' GetDataHoraMySQL calls.
                            strHistorico = "GERADA 2ª VIA DA FATURA " & fatura & " - " & IIf(mesanofat.Trim = "", mesano, mesanofat) & " EM " & Format(GetDataHoraMySQL, "dd/MM/yyyy") & " " & Format(GetDataHoraMySQL, "HH:mm:ss") & ", SOLICITANTE: " & txtSolicitante.Text
                            ' Charging runs only when the user answers Yes and the billing
                            ' database is supported. The history text is still recorded either
                            ' way.
                            If MsgBox("Deseja cobrar a segunda via?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Mensagem do Sistema") = MsgBoxResult.Yes Then
                                If banco_dados_faturamento = "cl_cockpit" Or banco_dados_faturamento = "fatwin" Then
                                    modImpressaoFatwin.CobraSegundaVia(fatura.Replace(".", ""), mesano, zlc, grupo, tipo_fase, id_consumidor, id_uc, strHistorico, unid_id, mesanofat)
                                End If
                            End If
                        End If
                        subProtocolo = AbrirOS(protocolo, id_consumidor, "30.05", txtSolicitante.Text, strHistorico, id_uc, ti, 0, "", 0, "", 0, 0, usuario.id_posto_atendimento, usuario.ds_posto_atendimento, "")
                        GravarHistoricoOs(strHistorico, id_uc, id_consumidor, 0, protocolo, subProtocolo, "0")
                        ConcluirOS(protocolo, "Concluída", "Aprovada", subProtocolo)
                    End If

                    If banco_dados_faturamento = "cl_cockpit" Or banco_dados_faturamento = "fatwin" Then
                        modImpressaoFatwin.ImprimirFaturas(1, fatura.Replace(".", ""), mesano, grupoFatura, Me, reservaJudice, "", mesanofat)
                    End If

                    FormAguarde.Close()
                End If
            Else
                MsgBox("Por favor, selecione uma fatura para emitir a segunda via", 48, "Mensagem do Sistema")
            End If
        Catch ex As Exception
            If FormAguarde.Visible Then FormAguarde.Close()
            MsgBox(ex.Message, 48, strTituloMensagem)
        End Try
    End Sub

    ''' <summary>
    ''' Column 9 is locked at width zero: cancelling the change keeps the current width, so the user
    ''' cannot drag the column open.
    ''' </summary>
    Private Sub lvFaturasAberto_ColumnWidthChanging(sender As Object, e As ColumnWidthChangingEventArgs) Handles lvFaturasAberto.ColumnWidthChanging
        If e.ColumnIndex = 9 Then
            e.NewWidth = 0
            e.Cancel = True
        End If
    End Sub

    ''' <summary>
    ''' Opens the history parameter dialog modally for the current unid_id.
    ''' </summary>
    Private Sub btHistoricoUC_Click(sender As Object, e As EventArgs) Handles btHistoricoUC.Click
        Dim FormParametroHistoricoUC = New FrmParametroHistoricoUC(unid_id)
        FormParametroHistoricoUC.ShowDialog()
    End Sub

    Private Sub frmAtendimentoFatura_Load(sender As Object, e As EventArgs) Handles MyBase.Load


    End Sub

End Class

Imports System.Windows.Forms
Imports Xunit
Imports MelreLia
Imports Modulos

''' <summary>
''' Parcelamentos, convênios, taxas e participação financeira (parte K), abertos como o menu e o
''' atendimento os abrem, sobre linhas com ids 9000-9999. Needs db/load.sh.
''' </summary>
Public Class ParcelamentoConveniosTests

    ''' <summary>
    ''' Responde as caixas de mensagem que aparecerem enquanto pAcao roda (o primeiro botão: OK ou
    ''' Sim) e devolve os textos delas, separados por "|".
    ''' </summary>
    Private Shared Function ResponderMensagens(ByVal pAcao As Action) As String
        Dim strMensagens As String = ""
        ' The timer runs on the UI thread every 50 ms, and a modal message box keeps pumping
        ' messages, so ticks still arrive while pAcao is blocked inside the dialog; the handler
        ' closes the dialog, and that is what lets pAcao return.
        Dim tmrMensagens As New Timer With {.Interval = 50}
        AddHandler tmrMensagens.Tick, Sub()
                                          ' The open forms are copied to a list first, because
                                          ' clicking a dialog's button closes it and changes
                                          ' Application.OpenForms while it is being walked.
                                          For Each f As Form In Application.OpenForms.Cast(Of Form).ToList
                                              ' Dialogs are recognised by runtime type name, so
                                              ' the form under test and any other open window are
                                              ' left untouched.
                                              If f.GetType.Name = "MessageBoxForm" Then
                                                  ' O texto e os botões ficam em campos da MessageBoxForm do Mono.
                                                  Dim tipo As Type = f.GetType
                                                  ' The text is read before the click, because the
                                                  ' dialog closes once its button is pressed; each
                                                  ' message adds "text|", so two dialogs give "A|B|"
                                                  ' and none gives "", which callers compare against
                                                  ' directly.
                                                  strMensagens &= CStr(tipo.GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f)) & "|"
                                                  ' Only the first button is ever pressed, so any
                                                  ' confirmation is answered with OK or Yes; an answer
                                                  ' of No cannot be given through this helper.
                                                  CType(tipo.GetField("buttons", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f), Button())(0).PerformClick()
                                              End If
                                          Next
                                      End Sub
        tmrMensagens.Start()
        Try
            pAcao()
        Finally
            ' Disposing in Finally stops the timer even when pAcao throws, so a leftover timer
            ' cannot answer dialogs in a later test.
            tmrMensagens.Dispose()
        End Try
        Return strMensagens
    End Function

    Private Shared Sub Executar(ByVal pSQL As String)
        ' Every setup statement must succeed, so a failed write stops the test here instead of
        ' letting it run on stale rows; the two False flags are passed as they stand.
        Assert.True(classMySQL.Executar(pSQL, False, False))
    End Sub

    Private Shared Sub PrepararUnidade()
        ' REPLACE keyed on id 9001 makes the fixture repeatable: a rerun overwrites the same
        ' consumer and unit instead of failing on a duplicate key.
        Executar("REPLACE INTO `consumidor` (`id`, `nome`, `cpf_cnpj`, `matricula`, `consreg_fatwin`, `telefone`, `data_cadastro`) VALUES (9001, 'PARTK CONSUMIDOR', '111.111.111-11', 9001, 9001, '3333-3333', '2026-12-01')")
        Executar("REPLACE INTO `uc` (`id`, `id_consumidor`, `nome`, `zlc`, `unid_id_fatwin`, `situacao`, `grupo`, `cidade`) VALUES (9001, 9001, 'PARTK UNIDADE', '00100009001', 9001, 'L', 'B', 'Cidade K')")
        ' The codes table sits in the database named by strBD_FatWin, and its values are text with
        ' a comma decimal; '12,50' is what the form later shows as FormatNumber(12.5, 2).
        Executar("REPLACE INTO `" & classPrincipal.strBD_FatWin & "`.`codigos` (`num`, `descri`, `valor`) VALUES ('9030009001', 'PARTK CONVENIO', '12,50'), ('9040009001', 'PARTK TAXA', '7,00')")
        ' Rows from earlier runs are removed from both the local table and the billing convenios
        ' table, so list counts, totals and the later GROUP_CONCAT start from nothing.
        Executar("DELETE FROM `convenios_taxas_diversos` WHERE `id_uc` = 9001")
        Executar("DELETE FROM `" & classPrincipal.strBD_FatWin & "`.`convenios` WHERE `unid_id` = 9001")
    End Sub

    <Fact>
    Public Sub ConveniosTaxas_GravaListaTotalizaERemove()
        PrepararUnidade()
        ' The protocol "9009001" given here is the value later expected in the saved row's
        ' protocolo column, which proves the opening argument reaches the insert.
        Dim frm As New frmConveniosTaxasDiversos("9009001", "30.12.02", "9001")
        frm.Show()
        Try
            ' The unit name must already be filled from id 9001 as soon as the form is shown.
            Assert.Equal("PARTK UNIDADE", frm.txtNomeRazaoSocial.Text)

            ' Sem código escolhido, nada é gravado.
            Dim strAviso As String = ResponderMensagens(Sub() frm.btSalvarConvenio.PerformClick())
            ' The warning is checked together with an empty list, so the save is refused before
            ' anything is written.
            Assert.Contains("Selecione o código", strAviso)
            Assert.Equal(0, frm.lvConvenios.Items.Count)

            ' FindString matches by prefix, so "9030009001 - " picks the item that starts with
            ' that code and its separator; choosing it fills the value field from the codes table.
            frm.cmbConvenios.SelectedIndex = frm.cmbConvenios.FindString("9030009001 - ")
            Assert.Equal(FormatNumber(12.5, 2), frm.txtValorConvenio.Text)
            frm.txtReferenciaConvenio.Text = "12/2026"
            frm.btSalvarConvenio.PerformClick()
            ' The taxes combo is reached by switching to the second tab, the way a user would.
            frm.tabPrincipal.SelectedIndex = 1
            frm.cmbTaxas.SelectedIndex = frm.cmbTaxas.FindString("9040009001 - ")
            frm.btSalvarTaxa.PerformClick()

            ' The convênio total shows only 12.50, so the 7,00 fee saved on the other tab is kept
            ' out of the convênio list and its total.
            Assert.Equal(1, frm.lvConvenios.Items.Count)
            Assert.Equal("PARTK CONVENIO", frm.lvConvenios.Items(0).SubItems(2).Text)
            Assert.Equal(FormatNumber(12.5, 2), frm.txtValorTotalConvenios.Text)
            Assert.Equal(1, frm.lvTaxas.Items.Count)
            Assert.Equal("9009001", classPrincipal.GetValorCampoTabela("protocolo", "convenios_taxas_diversos", "id_uc = 9001 AND id_codigo = '9030009001'", "", True, "").ToString)

            ' The delete button acts on the selected row, so the row must be selected before the
            ' click.
            frm.lvConvenios.Items(0).Selected = True
            ' The confirmation is answered with the first button (Yes).
            ResponderMensagens(Sub() frm.btExcluirConvenio.PerformClick())
            ' Removal keeps the row in the list, renamed and coloured OrangeRed, while its value
            ' leaves the total, which drops from 12.50 to 0.00.
            Assert.Equal("PARTK CONVENIO (Removido)", frm.lvConvenios.Items(0).SubItems(2).Text)
            Assert.Equal(Drawing.Color.OrangeRed, frm.lvConvenios.Items(0).BackColor)
            Assert.Equal(FormatNumber(0, 2), frm.txtValorTotalConvenios.Text)
            ' O faturamento deixa de cobrar o convênio removido, e só ele.
            Assert.Equal("9030009001 Removido,9040009001 Novo", classPrincipal.GetValorCampoTabela("GROUP_CONCAT(`convenio`, ' ', `sit` ORDER BY `convenio`)", classPrincipal.strBD_FatWin & ".convenios", "unid_id = 9001", "", True, "").ToString)
        Finally
            ' The form is closed in Finally so a failed assertion does not leave it open for the
            ' next test.
            frm.Close()
        End Try
    End Sub

    ''' <summary>Um parcelamento de duas parcelas em fatura, a primeira já vencida.</summary>
    Private Shared Sub PrepararParcelamento()
        ' The unit, consumer and codes for id 9001 are reused, so parcelamento rows point at the
        ' same unit.
        PrepararUnidade()
        Executar("DELETE FROM `os_parcela_det` WHERE `id_parcela` = 9001")
        Executar("DELETE FROM `" & classPrincipal.strBD_Faturamento & "`.`parcelamento` WHERE `id_parcela` = '9001'")
        ' The log is cleared, so the later count of exactly 2 comes only from this run's payment
        ' and reversal.
        Executar("DELETE FROM `log_parcelamento_det` WHERE `id_parcela` = '9001'")
        ' The bank is created under a known description, because the payment form later selects it
        ' with FindStringExact("PARTK BANCO").
        Executar("REPLACE INTO `banco` (`id`, `descricao`, `baixa_parcelamento`) VALUES (9001, 'PARTK BANCO', 1)")
        Executar("REPLACE INTO `os` (`id`, `id_sub`, `id_uc`, `id_class_comercial`, `status`, `data`) VALUES (9009001, 1, 9001, '30.12.09', 'Concluída', '2026-11-10')")
        ' Total 300 minus entry 100 leaves 200 to split into 2 installments, which matches the two
        ' detail rows of 100 each.
        Executar("REPLACE INTO `os_parcela` (`id`, `protocolo`, `sub_protocolo`, `id_uc`, `zlc`, `nome`, `tipo_parcela`, `quantidade_parcelas`, `valor_total_divida`, `valor_entrada`, `valor_parcelado`) VALUES (9001, 9009001, 1, 9001, '00100009001', 'PARTK CONSUMIDOR', 'F', 2, 300, 100, 200)")
        ' One reference date lies in the past and the other in 2099, which gives one overdue and
        ' one upcoming installment for the controle grid to count.
        Executar("INSERT INTO `os_parcela_det` (`id_parcela`, `numero_parcela`, `valor`, `data_referencia_faturamento`) VALUES (9001, 1, 100, '2026-01-01'), (9001, 2, 100, '2099-01-01')")
        ' The same installments are mirrored in the billing database under zona 001, livro 00,
        ' conta 009001; paying installment 1 must set its flg there.
        Executar("INSERT INTO `" & classPrincipal.strBD_Faturamento & "`.`parcelamento` (`id_parcela`, `numero_parcela`, `zona`, `livro`, `conta`, `valor`) VALUES ('9001', 1, '001', '00', '009001', 100), ('9001', 2, '001', '00', '009001', 100)")
    End Sub

    <Fact>
    Public Sub ControleParcelamentos_ListaAbreEBaixaEEstornaParcela()
        PrepararParcelamento()
        Dim frmControle As New frmControle_Parcelamentos
        frmControle.Show()
        Try
            ' The filter text matches the consumer name, so the search returns only the fixture's
            ' single parcelamento.
            frmControle.txtFiltro_Pesquisa.Text = "PARTK"
            frmControle.btn_Pesquisar.PerformClick()
            ' Controls.Find with True searches nested containers, so the grid is found by name
            ' wherever it sits in the layout.
            Dim dgvParcelamentos As DataGridView = frmControle.Controls.Find("dgvParcelamentos", True).OfType(Of DataGridView).Single
            Assert.Equal(1, dgvParcelamentos.Rows.Count)
            Assert.Equal("1", dgvParcelamentos.Rows(0).Cells("Qtd. Parc. Vencidas").Value.ToString)
            Assert.Equal("1", dgvParcelamentos.Rows(0).Cells("Qtd. Parc. a Vencer").Value.ToString)

            ' The form is opened as the search screen opens it: protocol, sub-protocol, parcel id
            ' and the caller tag "BuscaParcelamentos".
            Dim frmBaixa As New frmBaixaParcelamento("9009001", "1", "9001", "BuscaParcelamentos")
            frmBaixa.Show(frmControle)
            Dim dgvParcelas As DataGridView = frmBaixa.Controls.Find("dgvParcelas", True).OfType(Of DataGridView).Single
            Assert.Equal("PARTK CONSUMIDOR", frmBaixa.txt_UC_Nome.Text)
            Assert.Equal(2, dgvParcelas.Rows.Count)
            ' Sob o Mono, o texto mais alto do que a linha não aparece.
            Assert.True(dgvParcelas.Rows(0).Height >= dgvParcelas.Rows(0).GetPreferredHeight(0, DataGridViewAutoSizeRowMode.AllCells, True))

            ' The payment form gets the grid row of installment 1 directly, plus the name of the
            ' method that reloads the grid.
            Dim frmBaixaParcela As New frmBaixa_Parcela(dgvParcelas.Rows(0), "CarregaParcelas")
            frmBaixaParcela.Show(frmBaixa)
            ' Sem protocolo de pagamento, a baixa é recusada.
            frmBaixaParcela.mskDataPagamento.Text = "05/12/2026"
            frmBaixaParcela.cmbBancoPagamento.SelectedIndex = frmBaixaParcela.cmbBancoPagamento.FindStringExact("PARTK BANCO")
            ' Date and bank are filled but the payment protocol is not, so the refusal message
            ' must mention "protocolo" and the form must stay open.
            Assert.Contains("protocolo", ResponderMensagens(Sub() frmBaixaParcela.btnOK.PerformClick()))
            Assert.False(frmBaixaParcela.IsDisposed)

            frmBaixaParcela.txtProtocoloPagamento.Text = "9009002"
            ' After a successful payment, one query joins both databases to check the payment
            ' date, the bank id and the billing flag "X" together.
            Assert.Contains("Baixa da parcela realizada", ResponderMensagens(Sub() frmBaixaParcela.btnOK.PerformClick()))
            Assert.Equal("2026-12-05|9001|X", classPrincipal.GetValorCampoTabela("CONCAT(DATE(d.data_pagamento), '|', d.id_banco_pagamento, '|', p.flg)", "os_parcela_det d JOIN " & classPrincipal.strBD_Faturamento & ".parcelamento p ON p.id_parcela = d.id_parcela AND p.numero_parcela = d.numero_parcela", "d.id_parcela = 9001 AND d.numero_parcela = 1", "", True, "").ToString)

            ' The grid is reloaded explicitly before the bank description is read from the "Banco
            ' Pgto" column.
            frmBaixa.CarregaParcelas()
            Assert.Equal("PARTK BANCO", dgvParcelas.Rows(0).Cells("Banco Pgto").Value.ToString)
            ' Estorno pela coluna da grade.
            ResponderMensagens(Sub() frmBaixa.GetType.GetMethod("EstornarParcela", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(frmBaixa, {dgvParcelas.Rows(0)}))
            ' IFNULL turns the cleared date into "", while the default "x" would show up if the
            ' row were missing altogether.
            Assert.Equal("", classPrincipal.GetValorCampoTabela("IFNULL(data_pagamento, '')", "os_parcela_det", "id_parcela = 9001 AND numero_parcela = 1", "x", True, "").ToString)
            Assert.Equal("2", classPrincipal.GetValorCampoTabela("COUNT(*)", "log_parcelamento_det", "id_parcela = '9001'", "0", True, "").ToString)
            frmBaixa.Close()
        Finally
            frmControle.Close()
        End Try
    End Sub

    ''' <summary>O texto do relatório que pAcao mostrou na janela de visualização (vazio sem janela).</summary>
    Private Shared Function RelatorioMostrado(ByVal pAcao As Action) As String
        ' Report windows already open are counted first, so Skip(intAntes) takes only the window
        ' opened by this action, as long as new forms are appended to OpenForms.
        Dim intAntes As Integer = Application.OpenForms.OfType(Of Apoio.UI.frmRelatorio).Count
        ResponderMensagens(pAcao)
        Dim frmRel As Apoio.UI.frmRelatorio = Application.OpenForms.OfType(Of Apoio.UI.frmRelatorio).Skip(intAntes).FirstOrDefault
        If frmRel Is Nothing Then Return ""
        ' The viewer's rendered text is expected in exactly one TextBox; Single throws if there
        ' are none or several.
        Dim strTexto As String = frmRel.crvRelatorio.Controls.OfType(Of TextBox).Single.Text
        frmRel.Close()
        Return strTexto
    End Function

    <Fact>
    Public Sub Relatorios_ParcelamentoConveniosEAdesao()
        PrepararParcelamento()
        ' The report forms are shown with this plain form as their owner.
        Dim frmPrincipalFalso As New Form
        frmPrincipalFalso.Show()
        Try
            Dim frmParc As New frmRelatorioParcelamento
            frmParc.Show(frmPrincipalFalso)
            frmParc.rdbAnalitico.Checked = True
            ' Zona, livro and conta match the billing rows of parcel 9001, so the analytic report
            ' must list its consumer.
            frmParc.txtZona.Text = "001" : frmParc.txtLivro.Text = "00" : frmParc.txtConta.Text = "009001"
            Dim rptParc = RelatorioMostrado(Sub() frmParc.btImprimir.PerformClick())
            Assert.Contains("PARTK CONSUMIDOR", rptParc)
            frmParc.Close()

            ' An active convênio from 2026-12-01 to 2050-12-31 is inserted directly, so the
            ' convênio and adhesion reports have a row inside December 2026.
            Executar("INSERT INTO `convenios_taxas_diversos` (`id_uc`, `id_codigo`, `descricao`, `valor`, `data_inicio`, `data_termino`, `situacao`) VALUES (9001, '9030009001', 'PARTK CONVENIO', 12.5, '2026-12-01', '2050-12-31', 'Novo')")
            Dim frmConv As New frmRelConvenios
            frmConv.Show(frmPrincipalFalso)
            frmConv.dtpDataInicial.Value = #12/1/2026#
            ' A final date earlier than the initial date must be refused with a message that
            ' mentions "data inicial".
            frmConv.dtpDataFinal.Value = #11/1/2026#
            Assert.Contains("data inicial", ResponderMensagens(Sub() frmConv.btImprimir.PerformClick()))
            ' With a range of 1 to 31 December 2026, the convênio's start date falls inside it.
            frmConv.dtpDataFinal.Value = #12/31/2026#
            frmConv.cbConvenio.SelectedIndex = frmConv.cbConvenio.FindString("9030009001")
            Assert.Contains("PARTK UNIDADE", RelatorioMostrado(Sub() frmConv.btImprimir.PerformClick()))
            frmConv.Close()

            Dim frmAdesao As New frmRelAdesaoConvenio
            frmAdesao.Show(frmPrincipalFalso)
            frmAdesao.dtpDataInicial.Value = #12/1/2026#
            frmAdesao.dtpDataFinal.Value = #12/31/2026#
            frmAdesao.cbConvenio.SelectedIndex = frmAdesao.cbConvenio.FindString("9030009001")
            ' The adhesion report for the same month and code must name the consumer.
            Assert.Contains("PARTK CONSUMIDOR", RelatorioMostrado(Sub() frmAdesao.btImprimir.PerformClick()))
            frmAdesao.Close()
        Finally
            frmPrincipalFalso.Close()
        End Try
    End Sub

    ''' <summary>Dois parcelamentos em fatura de totais iguais (ids 37701 e 37702), em aberto.</summary>
    Private Shared Sub PrepararParcelamentosIguais()
        ' A separate consumer and unit, 37701, keep these cases apart from the 9001 fixtures.
        Executar("REPLACE INTO `consumidor` (`id`, `nome`, `cpf_cnpj`, `matricula`, `consreg_fatwin`, `telefone`, `data_cadastro`) VALUES (37701, 'K37701 CONSUMIDOR', '111.111.111-11', 37701, 37701, '3333-3333', '2026-12-01')")
        Executar("REPLACE INTO `uc` (`id`, `id_consumidor`, `nome`, `zlc`, `unid_id_fatwin`, `situacao`, `grupo`, `cidade`) VALUES (37701, 37701, 'K37701 UNIDADE', '37701037701', 37701, 'L', 'B', 'Cidade K')")
        Executar("DELETE FROM `os_parcela_det` WHERE `id_parcela` IN (37701, 37702)")
        Executar("DELETE FROM `" & classPrincipal.strBD_Faturamento & "`.`parcelamento` WHERE `id_parcela` IN ('37701', '37702')")
        Executar("REPLACE INTO `os` (`id`, `id_sub`, `id_uc`, `id_class_comercial`, `status`, `data`) VALUES (37701, 1, 37701, '30.12.09', 'Concluída', '2026-11-10'), (37702, 1, 37701, '30.12.09', 'Concluída', '2026-11-10')")
        ' Both parcelamentos have the same total, 37777.77, so the synthetic report must still
        ' give each its own line; the names "K37701 UM" and "K37702 DOIS" are the targets of the
        ' bar search.
        Executar("REPLACE INTO `os_parcela` (`id`, `protocolo`, `sub_protocolo`, `id_uc`, `zlc`, `nome`, `tipo_parcela`, `quantidade_parcelas`, `valor_total_divida`, `valor_entrada`, `valor_parcelado`) VALUES (37701, 37701, 1, 37701, '37701037701', 'K37701 UM', 'F', 2, 37777.77, 100, 200), (37702, 37702, 1, 37701, '37701037701', 'K37702 DOIS', 'F', 2, 37777.77, 100, 200)")
        ' Every reference date is in 2099, so nothing is overdue; 37701 has two installments and
        ' 37702 has one.
        Executar("INSERT INTO `os_parcela_det` (`id_parcela`, `numero_parcela`, `valor`, `data_referencia_faturamento`) VALUES (37701, 1, 100, '2099-01-01'), (37701, 2, 100, '2099-02-01'), (37702, 1, 100, '2099-01-01')")
        Executar("INSERT INTO `" & classPrincipal.strBD_Faturamento & "`.`parcelamento` (`id_parcela`, `numero_parcela`, `zona`, `livro`, `conta`, `valor`) VALUES ('37701', 1, '377', '01', '037701', 100), ('37701', 2, '377', '01', '037701', 100), ('37702', 1, '377', '01', '037701', 100)")
    End Sub

    <Fact>
    Public Sub ControleParcelamentos_PesquisaComBarraListaCadaAlternativa()
        PrepararParcelamentosIguais()
        Dim frmControle As New frmControle_Parcelamentos
        frmControle.Show()
        Try
            ' The bar separates alternatives, so "K37701|K37702" must match each name and list
            ' both parcelamentos.
            frmControle.txtFiltro_Pesquisa.Text = "K37701|K37702"
            ' An empty result means no dialog appeared during the search.
            Assert.Equal("", ResponderMensagens(Sub() frmControle.btn_Pesquisar.PerformClick()))
            Dim dgvParcelamentos As DataGridView = frmControle.Controls.Find("dgvParcelamentos", True).OfType(Of DataGridView).Single
            Assert.Equal(2, dgvParcelamentos.Rows.Count)
        Finally
            frmControle.Close()
        End Try
    End Sub

    <Fact>
    Public Sub RelatorioParcelamento_SinteticoUmaLinhaPorParcelamentoECaixaVaziaNaoFiltra()
        PrepararParcelamentosIguais()
        Dim frmPrincipalFalso As New Form
        frmPrincipalFalso.Show()
        Try
            Dim frmParc As New frmRelatorioParcelamento
            frmParc.Show(frmPrincipalFalso)
            frmParc.rdbSintetico.Checked = True
            Dim rptSintetico As String = RelatorioMostrado(Sub() frmParc.btImprimir.PerformClick())
            ' Os dois parcelamentos de totais iguais ficam, cada um numa linha só.
            Assert.Equal(2, rptSintetico.Split({vbCrLf}, StringSplitOptions.None).Count(Function(l) l.Contains("37777")))
            ' In synthetic mode the zona box is disabled.
            Assert.False(frmParc.txtZona.Enabled)

            ' A caixa que o usuário deixou vazia (Enter passa a seguinte) não vira filtro.
            frmParc.rdbAnalitico.Checked = True
            For Each strCaixa As String In {"txtZona", "txtLivro", "txtConta"}
                ' Each private Leave handler is called through reflection with empty boxes, as
                ' when the user tabs past a field; the boxes must stay empty, and the analytic
                ' report must still include parcelamento 37702.
                frmParc.GetType.GetMethod(strCaixa & "_Leave", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(frmParc, {Nothing, EventArgs.Empty})
            Next
            Assert.Equal("", frmParc.txtZona.Text & frmParc.txtLivro.Text & frmParc.txtConta.Text)
            Assert.Contains("K37702 DOIS", RelatorioMostrado(Sub() frmParc.btImprimir.PerformClick()))
            frmParc.Close()
        Finally
            frmPrincipalFalso.Close()
        End Try
    End Sub

    <Fact>
    Public Sub ParticipacaoFinanceira_GravaDoConsumidorERecusaParticipacaoMaiorQueOrcado()
        PrepararUnidade()
        ' Earlier participations of consumer 9001 are deleted, so the Single lookup in the grid
        ' finds exactly the row saved here.
        Executar("DELETE FROM `" & classPrincipal.strBD_Vida & "`.`participacao_financeira` WHERE `consumidor` = 9001")
        ' Como o botão da barra de ferramentas a abre: sem consumidor, escolhido pela pesquisa.
        Dim frm As New frmParticipacaoFinanceiraConsumidor(0, 0, "teste", "teste", Nothing)
        frm.Show()
        Try
            ' The search button opens a simple search form owned by this form, which is why
            ' OwnedForms holds exactly one of them.
            frm.btPesquisarConsumidor.PerformClick()
            Dim frmPesquisa As Apoio.UI.frmPesquisaSimples = frm.OwnedForms.OfType(Of Apoio.UI.frmPesquisaSimples).Single
            frmPesquisa.txtCriterios.Text = "PARTK CONSUMIDOR"
            frmPesquisa.btPesquisar.PerformClick()
            ' RetornarResultado hands the selected result row back, which fills the consumer id
            ' and name.
            frmPesquisa.RetornarResultado()
            Assert.Equal("9001|PARTK CONSUMIDOR", frm.txtIdConsumidor.Text & "|" & frm.txtNomeConsumidor.Text)
            frm.txtDescricao.Text = "Rede rural"
            frm.txtNumProtocolo.Text = "9009003"
            frm.txtValorOrcado.Text = "1000,00"
            frm.txtValorParticipacao.Text = "1500,00"
            ' A participation of 1500,00 against a budget of 1000,00 must be refused with the
            ' "maior do que o valor orçado" message.
            Assert.Contains("maior do que o valor orçado", ResponderMensagens(Sub() frm.btSalvar.PerformClick()))
            frm.txtValorParticipacao.Text = "400,00"
            ' At 400,00, within the 1000,00 budget, the save goes through and the grid shows the
            ' new row.
            frm.btSalvar.PerformClick()
            ' Single fails if the grid has no row, or more than one, for consumer 9001.
            Dim dgrGravada As DataGridViewRow = frm.dgvParticipacoes.Rows.Cast(Of DataGridViewRow).Single(Function(r) r.Cells("Consumidor").Value.ToString = "9001")
            Assert.Equal("Rede rural", dgrGravada.Cells("Descrição").Value.ToString)
            Assert.Equal(400D, CDec(dgrGravada.Cells("Valor Participação").Value))
        Finally
            frm.Close()
        End Try
    End Sub

End Class

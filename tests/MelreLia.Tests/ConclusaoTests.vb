Imports System.Windows.Forms
Imports Xunit
Imports MelreLia
Imports Modulos

''' <summary>
''' As telas de conclusão de OS, abertas como frmOrdemServico as abre (New tela(protocolo, sub)),
''' sobre linhas feitas aqui (ids 5000-5999). As caixas de mensagem são respondidas por um timer:
''' Sim (ou OK) em todas, guardando o texto de cada uma.
''' </summary>
Public Class ConclusaoTests
    Implements IDisposable

    ''' <summary>
    ''' The unit and the protocol share 5001, inside the 5000-5999 range that Limpar wipes from
    ''' every table it lists.
    ''' </summary>
    Private Const UC As Integer = 5001
    Private Const PROTOCOLO As Long = 5001
    ''' <summary>
    ''' The measurement database name in backquotes, for queries that reach its medidor and ramal
    ''' tables from the main database.
    ''' </summary>
    Private ReadOnly strMedicao As String = "`" & classPrincipal.strBD_Medicao & "`"
    ''' <summary>
    ''' Text of every message box answered, in order; tests read Last for the box raised by the
    ''' latest click.
    ''' </summary>
    Private ReadOnly lstMensagens As New List(Of String)
    ''' <summary>
    ''' A Windows Forms timer ticks on the test thread's message loop, so it still answers boxes
    ''' shown modally from inside a click.
    ''' </summary>
    Private ReadOnly tmrRespostas As New Timer With {.Interval = 50}

    ''' <summary>
    ''' xUnit builds a new instance for each test, so this constructor and Dispose bracket every
    ''' test. Leftovers are wiped first, then the shared unit, meters and service drops are seeded.
    ''' </summary>
    Public Sub New()
        Limpar()
        ' Unit 5001 starts in situation C with meter 5001 and drop 5001; several tests assert how
        ' a conclusion changes these three values.
        Sql("INSERT INTO `uc` (`id`, `id_consumidor`, `nome`, `zlc`, `grupo`, `situacao`, `id_medidor`, `numero_medidor`, `id_ramal`) VALUES (5001, 5001, 'PARTH UC', '50010005001', 'B', 'C', 5001, 'M5001', 5001)")
        ' Meter 5001 is the installed one with last reading 1200, the value the reading and
        ' disconnection tests show and carry. Meter 5002 is the spare that the exchange and new
        ' connection tests install.
        Sql("INSERT INTO " & strMedicao & ".`medidor` (`id`, `numero`, `descricao_fabricante`, `modelo`, `numero_digitos`, `const_kwh`, `ultima_leitura_kwh`, `situacao`) VALUES (5001, 'M5001', 'FAB', 'MOD', 5, 1, 1200, 'I'), (5002, 'M5002', 'FAB', 'MOD2', 6, 1, 0, 'E')")
        ' Ramal 5002 is the replacement target of the service drop and new connection tests.
        Sql("INSERT INTO " & strMedicao & ".`ramal` (`id`, `descricao`, `situacao`, `ativo`) VALUES (5001, 'RAMAL PARTH', 'A', 1), (5002, 'RAMAL PARTH 2', 'A', 1)")
        AddHandler tmrRespostas.Tick, AddressOf Responder
        tmrRespostas.Start()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' The timer stops before cleanup so no tick runs while rows are deleted.
        tmrRespostas.Dispose()
        Limpar()
    End Sub

    Private Sub Limpar()
        ' The three order tables share the 5000-5999 range, but os_historico keys it by
        ' id_atendimento instead of id.
        For Each strTabela As String In {"os", "os_conclusao", "os_historico"}
            Dim strCampo As String = If(strTabela = "os_historico", "id_atendimento", "id")
            Sql("DELETE FROM `" & strTabela & "` WHERE `" & strCampo & "` BETWEEN 5000 AND 5999")
        Next
        Sql("DELETE FROM `os_reprovacao` WHERE `protocolo` BETWEEN 5000 AND 5999")
        Sql("DELETE FROM `atendimento_comercial` WHERE `protocolo` BETWEEN 5000 AND 5999")
        Sql("DELETE FROM `tensao` WHERE `id` BETWEEN 5000 AND 5999")
        Sql("DELETE FROM `motivo_causas` WHERE `id` BETWEEN 5000 AND 5999")
        Sql("DELETE FROM `motivo_reprovacao` WHERE `id` BETWEEN 5000 AND 5999")
        Sql("DELETE FROM `os_corte_nf` WHERE `id` BETWEEN 5000 AND 5999")
        Sql("DELETE FROM `os_conclusao_colaborador` WHERE `id` BETWEEN 5000 AND 5999")
        ' Billing, vehicle and FatD tables are reached through the database names held by
        ' classPrincipal.
        Sql("DELETE FROM `" & classPrincipal.strBD_FatWin & "`.`concorte` WHERE `id` BETWEEN 5000 AND 5999")
        Sql("DELETE FROM `" & classPrincipal.strBD_FatWin & "`.`uc_faturamento` WHERE `id` BETWEEN 5000 AND 5999")
        Sql("DELETE FROM `" & classPrincipal.strBD_Veiculos & "`.`colaborador` WHERE `id` BETWEEN 5000 AND 5999")
        Sql("DELETE FROM `os_reprovacao_motivo` WHERE `protocolo` BETWEEN 5000 AND 5999")
        Sql("DELETE FROM `" & classPrincipal.strBD_FatD & "`.`os_conclusao_dec_fec` WHERE `protocolo` BETWEEN 5000 AND 5999")
        Sql("DELETE FROM `" & classPrincipal.strBD_FatD & "`.`os_motivo_causas` WHERE `protocolo` BETWEEN 5000 AND 5999")
        Sql("DELETE FROM `uc_auditoria` WHERE `protocolo` BETWEEN 5000 AND 5999")
        Sql("DELETE FROM `" & classPrincipal.strBD_Medicao & "`.`medidor_auditoria` WHERE `protocolo` BETWEEN 5000 AND 5999")
        Sql("DELETE FROM `" & classPrincipal.strBD_Medicao & "`.`ramal_auditoria` WHERE `protocolo` BETWEEN 5000 AND 5999")
        ' The unit created by the new connection test gets an id outside the range, so it is
        ' matched by its name.
        Sql("DELETE FROM `uc` WHERE `id` BETWEEN 5000 AND 5999 OR `nome` = 'PARTH NOVA LIGACAO'")
        Sql("DELETE FROM `uc_nova_ligacao` WHERE `id` BETWEEN 5000 AND 5999")
        Sql("DELETE FROM `consumidor` WHERE `id` BETWEEN 5000 AND 5999")
        Sql("DELETE FROM `rel_medidores` WHERE `id` BETWEEN 5000 AND 5999")
        Sql("DELETE FROM `os_parcela` WHERE `id` BETWEEN 5000 AND 5999")
        Sql("DELETE FROM `os_parcela_det` WHERE `id_parcela` BETWEEN 5000 AND 5999")
        Sql("DELETE FROM `os_parcela_nf` WHERE `id_parcela` BETWEEN 5000 AND 5999")
        Sql("DELETE FROM `" & classPrincipal.strBD_FatWin & "`.`nf` WHERE `id` BETWEEN 5000 AND 5999")
        Sql("DELETE FROM `" & classPrincipal.strBD_Medicao & "`.`medidor` WHERE `id` BETWEEN 5000 AND 5999")
        Sql("DELETE FROM `" & classPrincipal.strBD_Medicao & "`.`ramal` WHERE `id` BETWEEN 5000 AND 5999")
    End Sub

    Private Shared Sub Sql(ByVal pSQL As String)
        ' Every statement must succeed; a failure stops the test with the SQL text as its message.
        Assert.True(classMySQL.Executar(pSQL, False, True), pSQL)
    End Sub

    Private Shared Function Valor(ByVal pSQL As String) As String
        Dim rs As ADODB.Recordset = Nothing
        ' Consultar fills rs through its reference parameter; an empty result reads as an empty
        ' string.
        Assert.True(classMySQL.Consultar(pSQL, rs, False, True), pSQL)
        Return If(rs.EOF, "", rs.Fields(0).Value.ToString)
    End Function

    ''' <summary>Responde Sim (ou OK) às caixas de mensagem abertas e guarda o texto delas.</summary>
    Private Sub Responder(sender As Object, e As EventArgs)
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList
            If f.GetType.Name = "MessageBoxForm" Then
                ' The box text sits in a non-public field that is read through reflection. When
                ' the field is absent, an empty entry is still recorded so message counts stay
                ' right.
                Dim fldTexto = f.GetType.GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                lstMensagens.Add(If(fldTexto Is Nothing, "", CStr(fldTexto.GetValue(f))))
                ' The mnemonic ampersand is removed before comparing, so &Yes and Yes match alike.
                Dim btn As Button = f.Controls.OfType(Of Button).FirstOrDefault(Function(b) {"Yes", "OK", "Sim"}.Contains(b.Text.Replace("&", "")))
                ' A box with none of these buttons is closed instead.
                If btn IsNot Nothing Then btn.PerformClick() Else f.Close()
            End If
        Next
    End Sub

    ''' <summary>Abre a OS 5001-pSub da classificação pClasse na UC 5001, aberta há um dia.</summary>
    Private Shared Sub CriarOs(ByVal pSub As Integer, ByVal pClasse As String, Optional ByVal pSubParent As Integer = 0)
        ' Placeholders bind in order: protocol, sub, parent sub, class and its description. The
        ' order is opened one day back with deadline 2, so a conclusion dated now passes the date
        ' check and one dated three days back fails it.
        classMySQL.ExecutarParametros("INSERT INTO `os` (`id`, `id_sub`, `id_sub_parent`, `id_consumidor`, `id_uc`, `nome`, `id_class_comercial`, `descr_class_comercial`, `solicitante`, `prazo`, `status`, `data`, `id_tipo_conclusao_os`) " &
                                      "VALUES (?, ?, ?, 5001, 5001, 'PARTH UC', ?, ?, 'SOLICITANTE', 2, 'Incluída', NOW() - INTERVAL 1 DAY, 1)", PROTOCOLO, pSub, pSubParent, pClasse, "CLASSE " & pClasse)
    End Sub

    ''' <summary>
    ''' Abre a tela como frmOrdemServico, sem mensagem nem exceção (a do Load chega em
    ''' Application.ThreadException, que no programa o encerra).
    ''' </summary>
    Private Function Abrir(Of T As Form)(ByVal frm As T) As T
        Dim lstErros As New List(Of String)
        ' Messages already recorded are skipped, so only boxes raised while this screen loads fail
        ' the check.
        Dim intMensagens As Integer = lstMensagens.Count
        ' Collected so that an exception in Load fails this test.
        Dim hndErro As Threading.ThreadExceptionEventHandler = Sub(s, e) lstErros.Add(e.Exception.Message)
        AddHandler Application.ThreadException, hndErro
        Try
            frm.Show()
            ' DoEvents lets the Load work and any timer answers run before the check below.
            Application.DoEvents()
        Finally
            RemoveHandler Application.ThreadException, hndErro
        End Try
        ' Both lists must be empty: no exception and no new message while opening.
        Assert.Empty(lstErros.Concat(lstMensagens.Skip(intMensagens)))
        Return frm
    End Function

    Private Shared Function SituacaoOs(ByVal pSub As Integer) As String
        ' A null status_sub becomes empty, so Incluída/ means the order is still as CriarOs left
        ' it.
        Return Valor("SELECT CONCAT(`status`, '/', IFNULL(`status_sub`, '')) FROM `os` WHERE `id` = 5001 AND `id_sub` = " & pSub)
    End Function

    <Fact>
    Public Sub VerificacaoDeLeituraGravaALeituraEReprovarPedeOMotivo()
        CriarOs(1, "30.06")
        ' The constructor takes protocol and sub as frmOrdemServico passes them; the meter code
        ' and its reading 1200 come from the seeded unit.
        Dim frm = Abrir(New frmOrdemServicoConclusaoVerifLeitura(PROTOCOLO, 1))
        Assert.Equal("5001", frm.txtCodigoMedidor.Text)
        Assert.Equal("1200", frm.txtMedidorLeitura.Text)
        frm.dtpDataConclusao.Value = Now
        ' Rejecting without a reason must ask for one and leave the order untouched.
        frm.btReprovar.PerformClick()
        Assert.Contains("motivo da reprovação", lstMensagens.Last)
        Assert.Equal("Incluída/", SituacaoOs(1))

        frm.txtMedidorLeitura.Text = "1234"
        frm.btConcluir.PerformClick()
        ' A successful conclusion closes and disposes the form itself.
        Assert.True(frm.IsDisposed)
        Assert.Equal("Concluída/Aprovada", SituacaoOs(1))
        ' The conclusion row keeps the reading typed, the unit's service drop and the order's
        ' class.
        Assert.Equal("1234|5001|30.06", Valor("SELECT CONCAT(`medidor_leitura_kwh`, '|', `id_ramal`, '|', `id_class_comercial`) FROM `os_conclusao` WHERE `id` = 5001 AND `id_sub` = 1"))
        ' Reading verification leaves the unit in the situation it already had.
        Assert.Equal("C", Valor("SELECT `situacao` FROM `uc` WHERE `id` = 5001"))
    End Sub

    <Fact>
    Public Sub AfericaoDeDataAnteriorAAberturaNaoConclui()
        CriarOs(2, "30.07")
        Dim frm = Abrir(New frmOrdemServicoConclusaoAfericao(PROTOCOLO, 2))
        ' Three days ago is before the order's opening one day ago, so the date is refused and the
        ' order stays as created.
        frm.dtpDataConclusao.Value = Now.AddDays(-3)
        frm.btConcluir.PerformClick()
        Assert.Contains("deve ser maior", lstMensagens.Last)
        Assert.Equal("Incluída/", SituacaoOs(2))
        frm.Close()
    End Sub

    <Fact>
    Public Sub ReligacaoReligaAUnidadeEGravaOHistorico()
        CriarOs(3, "30.02.01")
        Dim frm = Abrir(New frmOrdemServicoConclusaoReligacao(PROTOCOLO, 3))
        frm.dtpDataConclusao.Value = Now
        frm.txtMedidorLeitura.Text = "1250"
        frm.btConcluir.PerformClick()
        Assert.Equal("Concluída/Aprovada", SituacaoOs(3))
        Assert.Equal("L", Valor("SELECT `situacao` FROM `uc` WHERE `id` = 5001"))
        ' Two audit rows for sub 3 and one history line mark the reconnection.
        Assert.Equal("2", Valor("SELECT COUNT(*) FROM `uc_auditoria` WHERE `protocolo` = 5001 AND `sub_protocolo` = 3"))
        Assert.Equal("1", Valor("SELECT COUNT(*) FROM `os_historico` WHERE `id_atendimento` = 5001 AND `historico` = 'UC RELIGADA'"))
    End Sub

    <Fact>
    Public Sub TrocaDeMedidorInstalaONovoMedidorNaUnidade()
        ' The tension row lets the combo below find its item by exact text.
        Sql("INSERT INTO `tensao` (`id`, `tensao`) VALUES (5001, '220 PARTH')")
        CriarOs(4, "30.10")
        Dim frm = Abrir(New frmOrdemServicoConclusaoTrocaMedidor(PROTOCOLO, 4))
        frm.dtpConclusao.Value = Now
        frm.btConcluir.PerformClick()
        ' The checks are reached one at a time: no meter, meter used elsewhere, missing reading,
        ' missing phase. All four refusals leave the order untouched.
        Assert.Contains("selecione o medidor instalado", lstMensagens.Last)
        ' LocalizarMedidor picks meter 5002 by id, as its search would.
        frm.LocalizarMedidor(5002)
        Assert.Equal("M5002", frm.txtNrMedidor.Text)
        ' Another unit holding meter 5002 must block the exchange. The message names that unit by
        ' its zlc 50010005002, grouped as 500.10.005002.
        Sql("INSERT INTO `uc` (`id`, `nome`, `zlc`, `id_medidor`) VALUES (5002, 'PARTH OUTRA UC', '50010005002', 5002)")
        frm.btConcluir.PerformClick()
        Assert.Contains("unidade consumidora 500.10.005002", lstMensagens.Last)
        ' Freeing the meter lets the next check be reached.
        Sql("UPDATE `uc` SET `id_medidor` = 0 WHERE `id` = 5002")
        frm.txtMedidorLeitura.Text = ""
        frm.btConcluir.PerformClick()
        Assert.Contains("informe a leitura do medidor!", lstMensagens.Last)
        frm.txtMedidorLeitura.Text = "10"
        ' Reading 10 is for the new meter and 1300 for the one removed; 1300 must reappear in the
        ' history and on the old meter.
        frm.txtUltimaLeitura.Text = "1300"
        frm.btConcluir.PerformClick()
        Assert.Contains("fase da unidade", lstMensagens.Last)
        Assert.Equal("Incluída/", SituacaoOs(4))

        ' With phase, phase A and tension set, nothing is missing any more and the order
        ' concludes.
        frm.cmbFaseUC.SelectedIndex = 0
        frm.chkFaseA.Checked = True
        frm.cmbTensaoUC.SelectedIndex = frm.cmbTensaoUC.FindStringExact("220 PARTH")
        frm.btConcluir.PerformClick()
        Assert.Equal("Concluída/Aprovada", SituacaoOs(4))
        ' The unit now carries meter 5002 and its number, with the phase type and phase chosen
        ' above.
        Assert.Equal("5002|M5002|M|A", Valor("SELECT CONCAT(`id_medidor`, '|', `numero_medidor`, '|', `tipo_fase`, '|', `fase_ligacao`) FROM `uc` WHERE `id` = 5001"))
        Assert.Equal("1", Valor("SELECT COUNT(*) FROM `os_historico` WHERE `id_atendimento` = 5001 AND `historico` LIKE 'Medidor Código 5001 retirado com a leitura 1300;%'"))
        Assert.Equal("5001|V|1300,5002|I|10", Valor("SELECT GROUP_CONCAT(CONCAT_WS('|', `id`, `situacao`, `ultima_leitura_kwh`) ORDER BY `id`) FROM " & strMedicao & ".`medidor` WHERE `id` IN (5001, 5002)"))
        ' rel_medidores moves -1 for the meter removed and +1 for the one installed; sorting by
        ' quantity puts 5001 first.
        Assert.Equal("5001|-1,5002|1", Valor("SELECT GROUP_CONCAT(CONCAT_WS('|', `id_medidor`, `quantidade`) ORDER BY `quantidade`) FROM `rel_medidores` WHERE `id` = 5001 AND `id_sub` = 4 AND `id_uc` = 5001"))
    End Sub

    <Fact>
    Public Sub SubstituicaoDeRamalLigaAUnidadeAoNovoRamal()
        Sql("INSERT INTO `tensao` (`id`, `tensao`) VALUES (5001, '220 PARTH')")
        CriarOs(5, "30.12.05")
        Dim frm = Abrir(New frmOrdemServicoConclusaoSubstRamal(PROTOCOLO, 5))
        ' The form loads the unit's current drop, and its drop group is editable for this class.
        Assert.Equal("5001", frm.txtCodigoRamal.Text)
        Assert.True(frm.grpRamal.Enabled)
        frm.LocalizarRamal(5002)
        frm.dtpConclusao.Value = Now
        frm.cmbFaseUC.SelectedIndex = 1
        frm.chkFaseA.Checked = True
        frm.chkFaseB.Checked = True
        frm.cmbTensaoUC.SelectedIndex = frm.cmbTensaoUC.FindStringExact("220 PARTH")
        ' Second phase option with phases A and B checked; the unit must end with ramal 5002, the
        ' same meter and phase type B.
        frm.btConcluir.PerformClick()
        Assert.Equal("Concluída/Aprovada", SituacaoOs(5))
        Assert.Equal("5002|5001|B", Valor("SELECT CONCAT(`id_ramal`, '|', `id_medidor`, '|', `tipo_fase`) FROM `uc` WHERE `id` = 5001"))
        ' The old drop is deactivated and gets a deactivation date; the new one is active with
        ' none. IS NOT NULL gives 1 or 0.
        Assert.Equal("5001|D|1,5002|A|0", Valor("SELECT GROUP_CONCAT(CONCAT_WS('|', `id`, `situacao`, `data_desativacao` IS NOT NULL) ORDER BY `id`) FROM " & strMedicao & ".`ramal` WHERE `id` IN (5001, 5002)"))
    End Sub

    <Fact>
    Public Sub DesligamentoProgramadoDesligaEAbreAReligacaoQueReligaAUnidade()
        CriarOs(6, "30.12.08")
        ' Sub 7 is created as a child of sub 6 through its parent field, and the disconnection
        ' form works on sub 7.
        CriarOs(7, "30.12.06", 6)
        Dim frmDeslig = Abrir(New frmOrdemServicoConclusaoDesligProgramado(PROTOCOLO, 7))
        frmDeslig.dtpConclusao.Value = Now
        frmDeslig.btConcluir.PerformClick()
        Assert.Equal("Concluída/Aprovada", SituacaoOs(7))
        Assert.Equal("D", Valor("SELECT `situacao` FROM `uc` WHERE `id` = 5001"))
        ' Concluding the disconnection opens a reconnection order of class 30.12.07 under the same
        ' protocol, which the assertion expects as sub 8.
        Dim intSubReligacao As Integer = Val(Valor("SELECT `id_sub` FROM `os` WHERE `id` = 5001 AND `id_class_comercial` = '30.12.07'"))
        Assert.Equal(8, intSubReligacao)

        Dim frmRelig = Abrir(New frmOrdemServicoConclusaoReligProgramada(PROTOCOLO, intSubReligacao))
        frmRelig.dtpConclusao.Value = Now
        frmRelig.btConcluir.PerformClick()
        Assert.Equal("Concluída/Aprovada", SituacaoOs(intSubReligacao))
        ' Concluding that reconnection turns the unit from D back to L.
        Assert.Equal("L", Valor("SELECT `situacao` FROM `uc` WHERE `id` = 5001"))
    End Sub

    <Fact>
    Public Sub RetiradaDeRamalDesativaORamalEAUnidade()
        CriarOs(9, "30.12.04")
        Dim frm = Abrir(New frmOrdemServicoConclusaoRetiradaRamal(PROTOCOLO, 9))
        ' Both withdrawals come checked, and the drop withdrawal cannot be unchecked for this
        ' class.
        Assert.True(frm.chkRetirarRamal.Checked And frm.chkRetirarMedidor.Checked)
        Assert.False(frm.chkRetirarRamal.Enabled)
        frm.dtpDataConclusao.Value = Now
        frm.btConcluir.PerformClick()
        Assert.Equal("Concluída/Aprovada", SituacaoOs(9))
        Assert.Equal("D", Valor("SELECT `situacao` FROM " & strMedicao & ".`ramal` WHERE `id` = 5001"))
        Assert.Equal("I|0|", Valor("SELECT CONCAT(`situacao`, '|', `id_ramal`, '|', IFNULL(`id_medidor`, '')) FROM `uc` WHERE `id` = 5001"))
        Assert.Equal("V", Valor("SELECT `situacao` FROM " & strMedicao & ".`medidor` WHERE `id` = 5001"))
        ' The meter audit row of type U records the same V situation.
        Assert.Equal("V", Valor("SELECT `situacao` FROM " & strMedicao & ".`medidor_auditoria` WHERE `protocolo` = 5001 AND `sub_protocolo` = 9 AND `tipo_auditoria` = 'U'"))
    End Sub

    <Fact>
    Public Sub ConclusaoDeReclamacaoGravaProcedenteOuImprocedente()
        CriarOs(10, "20.01")
        Dim frm = Abrir(New frmReclamacaoConclusao(PROTOCOLO, 10))
        frm.dtpConclusao.Value = Now
        frm.txtJustificativa.Text = "REDE REPARADA"
        ' Concluding records procedente 1 with the justification text.
        frm.btConcluir.PerformClick()
        Assert.Equal("Concluída/Aprovada", SituacaoOs(10))
        Assert.Equal("1|REDE REPARADA", Valor("SELECT CONCAT(`procedente`, '|', `justificativa`) FROM `os_conclusao` WHERE `id` = 5001 AND `id_sub` = 10"))

        CriarOs(18, "20.01")
        Dim frmImprocedente = Abrir(New frmReclamacaoConclusao(PROTOCOLO, 18))
        frmImprocedente.dtpConclusao.Value = Now
        frmImprocedente.txtOBS.Text = "SEM DEFEITO NA REDE"
        ' Rejecting the second order records procedente 0 and the observation as the rejection
        ' reason.
        frmImprocedente.btReprovar.PerformClick()
        Assert.Equal("Concluída/Reprovada", SituacaoOs(18))
        Assert.Equal("0|SEM DEFEITO NA REDE", Valor("SELECT CONCAT((SELECT `procedente` FROM `os_conclusao` WHERE `id` = 5001 AND `id_sub` = 18), '|', `motivo`) FROM `os_reprovacao` WHERE `protocolo` = 5001 AND `sub_protocolo` = 18"))
    End Sub

    <Fact>
    Public Sub ConclusaoDeManobraPedeAOrigemEGravaACausaPesquisada()
        Sql("INSERT INTO `motivo_causas` (`id`, `descricao`) VALUES (5001, 'ARVORE NA REDE PARTH')")
        CriarOs(11, "200.01")
        ' With this third argument the order list holds a single order, as checked right below.
        Dim frm = Abrir(New frmOrdemServicoConclusao(PROTOCOLO, 11, "( 5001 )"))
        Assert.Equal(1, frm.lvOS.Items.Count)
        frm.dtpConclusao.Value = Now
        ' Concluding without an origin must be refused.
        frm.btConcluir.PerformClick()
        Assert.Contains("Origem", lstMensagens.Last)
        Assert.Equal("Incluída/", SituacaoOs(11))

        frm.btPesquisarMotivoCausa.PerformClick()
        Dim frmPesquisa = frm.OwnedForms.OfType(Of Apoio.UI.frmPesquisaSimples)().Single()
        ' A search in lower case must still find the upper case description. RetornarResultado
        ' hands the chosen row back to the conclusion form.
        frmPesquisa.txtCriterios.Text = "arvore na rede parth"
        frmPesquisa.btPesquisar.PerformClick()
        frmPesquisa.RetornarResultado()
        Assert.Equal("ARVORE NA REDE PARTH", frm.TxtDescricaoMotivoCausas.Text)
        frm.TxtCodigoOrigem.Text = "1"
        frm.TxtCodigoTipo.Text = "2"
        frm.btConcluir.PerformClick()
        Assert.Equal("Concluída/Aprovada", SituacaoOs(11))
        ' Origin and type go to os_conclusao_dec_fec and the searched cause id goes to
        ' os_motivo_causas, both in the strBD_FatD database.
        Assert.Equal("1|2", Valor("SELECT CONCAT(`id_dec_fec_origem`, '|', `id_dec_fec_tipo`) FROM `" & classPrincipal.strBD_FatD & "`.`os_conclusao_dec_fec` WHERE `protocolo` = 5001 AND `sub_protocolo` = 11"))
        Assert.Equal("5001", Valor("SELECT `id_motivo` FROM `" & classPrincipal.strBD_FatD & "`.`os_motivo_causas` WHERE `protocolo` = 5001 AND `sub_protocolo` = 11"))
    End Sub

    <Fact>
    Public Sub TipoDeConclusaoGravaOTipoEscolhido()
        CriarOs(12, "30.08")
        ' Cleared to 0 so the stored 2 can only come from the choice below.
        Sql("UPDATE `os` SET `id_tipo_conclusao_os` = 0 WHERE `id` = 5001 AND `id_sub` = 12")
        Dim frm = Abrir(New frmOrdemServicoConclusaoTipo(PROTOCOLO, 12))
        frm.cmbTipoConclusaoOs.SelectedIndex = frm.cmbTipoConclusaoOs.FindStringExact("PAGAMENTO PARCELADO")
        frm.btConcluir.PerformClick()
        Assert.True(frm.IsDisposed)
        ' The id and the description both come from the item picked by its text.
        Assert.Equal("2|PAGAMENTO PARCELADO", Valor("SELECT CONCAT(`id_tipo_conclusao_os`, '|', `ds_tipo_conclusao_os`) FROM `os` WHERE `id` = 5001 AND `id_sub` = 12"))
    End Sub

    <Fact>
    Public Sub VistoriaReprovadaGravaOsMotivosMarcados()
        Sql("INSERT INTO `motivo_reprovacao` (`id`, `descricao`) VALUES (5001, 'PADRAO FORA DA NORMA PARTH')")
        CriarOs(13, "30.01.01")
        ' Opened ten days ago against a deadline of 2, so the rejection must also warn that it is
        ' past the deadline.
        Sql("UPDATE `os` SET `data` = NOW() - INTERVAL 10 DAY WHERE `id` = 5001 AND `id_sub` = 13")
        Dim frm = Abrir(New frmOrdemServicoConclusaoVistoria(PROTOCOLO, 13))
        frm.dtpConclusao.Value = Now
        ' Without an observation, rejecting asks for a reason first.
        frm.btReprovar.PerformClick()
        Assert.Contains("motivo da reprovação", lstMensagens.Last)

        frm.txtOBS.Text = "VER MOTIVOS"
        frm.btReprovar.PerformClick()
        ' With an observation, rejecting opens the reason list as an owned form.
        Dim frmMotivo = frm.OwnedForms.OfType(Of frmOrdemServicoConclusaoMotivoReprovacao)().Single()
        ' Confirming with nothing checked is refused; the item checked next is the reason that
        ' must be stored.
        frmMotivo.btConcluir.PerformClick()
        Assert.Contains("selecione pelo menos um item", lstMensagens.Last)
        frmMotivo.ListView1.Items.Cast(Of ListViewItem).Single(Function(i) i.SubItems(1).Text = "PADRAO FORA DA NORMA PARTH").Checked = True
        frmMotivo.btConcluir.PerformClick()
        Assert.Equal("Concluída/Reprovada", SituacaoOs(13))
        Assert.Equal("5001", Valor("SELECT `id_motivo` FROM `os_reprovacao_motivo` WHERE `protocolo` = 5001 AND `sub_protocolo` = 13"))
        Assert.Equal("VER MOTIVOS", Valor("SELECT `motivo` FROM `os_reprovacao` WHERE `protocolo` = 5001 AND `sub_protocolo` = 13"))
        Assert.Contains(lstMensagens, Function(m) m.Contains("reprovação ultrapassa o prazo"))
    End Sub

    <Fact>
    Public Sub ReprovacaoDeVistoriaNaConclusaoGeralPedeOsMotivos()
        ' Id 37801 lies outside Limpar's range, so the Finally removes its rows by hand.
        Sql("INSERT INTO `motivo_reprovacao` (`id`, `descricao`) VALUES (37801, 'PARTH MOTIVO 37801')")
        classMySQL.ExecutarParametros("INSERT INTO `os` (`id`, `id_sub`, `id_uc`, `id_class_comercial`, `status`, `data`) VALUES (37801, 1, 5001, '30.01.01', 'Incluída', NOW() - INTERVAL 1 DAY)")
        ' Handled from the timer, which ticks even while the rejection click below is still
        ' running; it checks the seeded reason and confirms.
        Dim hndMotivo As EventHandler = Sub(s, e)
                                            Dim frmMotivo = Application.OpenForms.OfType(Of frmOrdemServicoConclusaoMotivoReprovacao)().FirstOrDefault(Function(f) f.Visible)
                                            If frmMotivo Is Nothing Then Exit Sub
                                            ' The first column of the reason list holds the reason
                                            ' id.
                                            frmMotivo.ListView1.Items.Cast(Of ListViewItem).Single(Function(i) i.Text = "37801").Checked = True
                                            frmMotivo.btConcluir.PerformClick()
                                        End Sub
        AddHandler tmrRespostas.Tick, hndMotivo
        Try
            Dim frm = Abrir(New frmOrdemServicoConclusao(37801, 1, ""))
            frm.dtpConclusao.Value = Now
            frm.txtOBS.Text = "VER MOTIVOS"
            frm.btReprovar.PerformClick()
            ' One query checks both the rejected status and the stored reason id.
            Assert.Equal("Concluída/Reprovada|37801", Valor("SELECT CONCAT(`status`, '/', `status_sub`, '|', (SELECT `id_motivo` FROM `os_reprovacao_motivo` WHERE `protocolo` = 37801)) FROM `os` WHERE `id` = 37801"))
        Finally
            ' The extra handler is removed so later ticks only answer message boxes.
            RemoveHandler tmrRespostas.Tick, hndMotivo
            For Each strTabela As String In {"`os` WHERE `id`", "`os_conclusao` WHERE `id`", "`os_historico` WHERE `id_atendimento`", "`os_reprovacao` WHERE `protocolo`", "`os_reprovacao_motivo` WHERE `protocolo`", "`motivo_reprovacao` WHERE `id`"}
                Sql("DELETE FROM " & strTabela & " = 37801")
            Next
        End Try
    End Sub

    <Fact>
    Public Sub SuspensaoPorInadimplenciaCortaAUnidadeEAsFaturas()
        ' The unit starts connected and linked to its billing unit, whose last reading is 1250.5.
        Sql("UPDATE `uc` SET `situacao` = 'L', `unid_id_fatwin` = 5001 WHERE `id` = 5001")
        Sql("INSERT INTO `" & classPrincipal.strBD_FatWin & "`.`uc_faturamento` (`id`, `zona`, `livro`, `conta`, `situacao`, `ultleit`) VALUES (5001, '500', '10', '005001', 'L', 1250.5)")
        Sql("INSERT INTO `" & classPrincipal.strBD_FatWin & "`.`concorte` (`id`, `numnf`, `mesano`, `sit`) VALUES (5001, 5001, '11/2026', 'A')")
        ' Links invoice 5001, also listed in concorte, to sub 14 of this order.
        Sql("INSERT INTO `os_corte_nf` (`id`, `id_sub`, `id_uc`, `numero_nf`, `mesano`) VALUES (5001, 14, 5001, 5001, '11/2026')")
        Sql("INSERT INTO `" & classPrincipal.strBD_Veiculos & "`.`colaborador` (`id`, `nome`, `ativo`) VALUES (5001, 'ELETRICISTA PARTH', 1)")
        CriarOs(14, "30.12.10")
        Dim frm = Abrir(New frmOrdemServicoConclusaoSuspensaoInadimplemcia(PROTOCOLO, 14))
        frm.dtpDataConclusao.Value = Now
        frm.txtMedidorLeitura.Text = ""
        frm.btConcluir.PerformClick()
        ' A blank current reading is refused.
        Assert.Contains("leitura atual do medidor", lstMensagens.Last)

        frm.txtMedidorLeitura.Text = "1260"
        ' The electrician is selected by checking its row; it must end up in
        ' os_conclusao_colaborador.
        frm.lvColaborador.Items.Cast(Of ListViewItem).Single(Function(i) i.SubItems(1).Text = "ELETRICISTA PARTH").Checked = True
        frm.btConcluir.PerformClick()
        Assert.Equal("Concluída/Aprovada", SituacaoOs(14))
        Assert.Equal("C", Valor("SELECT `situacao` FROM `uc` WHERE `id` = 5001"))
        ' The cut reaches billing: the billing unit and the concorte entry move to C, and both
        ' keep reading 1260.
        Assert.Equal("C|1260", Valor("SELECT CONCAT(`situacao`, '|', `ult_leit_corte`) FROM `" & classPrincipal.strBD_FatWin & "`.`uc_faturamento` WHERE `id` = 5001"))
        Assert.Equal("C|1260", Valor("SELECT CONCAT(`sit`, '|', `leitura`) FROM `" & classPrincipal.strBD_FatWin & "`.`concorte` WHERE `id` = 5001"))
        Assert.Equal("ELETRICISTA PARTH", Valor("SELECT `nome` FROM `os_conclusao_colaborador` WHERE `id` = 5001 AND `id_sub` = 14"))
        ' The billed reading 1250.5 is copied into the conclusion and read back with two decimals.
        Assert.Equal("1250.50", Valor("SELECT CONCAT(`ultima_leitura_faturada`) FROM `os_conclusao` WHERE `id` = 5001 AND `id_sub` = 14"))
    End Sub

    <Fact>
    Public Sub NovaLigacaoCadastraAUnidadeLigadaComMedidorERamal()
        Sql("INSERT INTO `uc_nova_ligacao` (`id`, `id_consumidor`, `nome`, `endereco`, `zlc`, `rota`, `sequencia`) VALUES (5001, 5001, 'PARTH NOVA LIGACAO', 'RUA PARTH', '50010005002', '007', 12)")
        Sql("INSERT INTO `tensao` (`id`, `tensao`) VALUES (5001, '220 PARTH')")
        CriarOs(15, "30.01")
        ' Flags the order as a new connection; after conclusion the flag must be 0 and id_uc must
        ' point to the unit created.
        Sql("UPDATE `os` SET `uc_nova_ligacao` = 1 WHERE `id` = 5001 AND `id_sub` = 15")
        Dim frm = Abrir(New frmOrdemServicoConclusaoNovaLigacao(PROTOCOLO, 15))
        ' The pending unit's zlc 50010005002 is shown split as 500, 10 and 005002 in txtZona,
        ' txtLivro and txtConta.
        Assert.Equal("500|10|005002", frm.txtZona.Text & "|" & frm.txtLivro.Text & "|" & frm.txtConta.Text)
        frm.dtpConclusao.Value = Now
        ' The new connection takes meter 5002 with reading 3.
        frm.LocalizarMedidor(5002)
        frm.txtUltimaLeitura.Text = "3"
        frm.cmbFase.SelectedIndex = 0
        frm.cmbTensao.SelectedItem = "220 PARTH"
        frm.chkFaseA.Checked = True
        frm.btConcluir.PerformClick()
        ' With meter, reading, phase and tension given, the missing drop is the one refusal left.
        Assert.Contains("ramal instalado", lstMensagens.Last)

        frm.LocalizarRamal(5002)
        frm.btConcluir.PerformClick()
        Assert.Equal("Concluída/Aprovada", SituacaoOs(15))
        Dim strIdUc As String = Valor("SELECT `id_uc` FROM `os` WHERE `id` = 5001 AND `id_sub` = 15 AND `uc_nova_ligacao` = 0")
        ' The created unit copies name, zlc and route from the pending row and is connected with
        ' meter 5002 and drop 5002.
        Assert.Equal("PARTH NOVA LIGACAO|50010005002|007|L|5002|5002|M|A", Valor("SELECT CONCAT_WS('|', `nome`, `zlc`, `rota`, `situacao`, `id_medidor`, `id_ramal`, `tipo_fase`, `fase_ligacao`) FROM `uc` WHERE `id` = " & strIdUc))
        ' Meter 5002 becomes installed, with the reading typed as its last reading.
        Assert.Equal("I|3", Valor("SELECT CONCAT(`situacao`, '|', `ultima_leitura_kwh`) FROM " & strMedicao & ".`medidor` WHERE `id` = 5002"))
    End Sub

    <Fact>
    Public Sub ParcelamentoBaixaAsFaturasEMarcaAsParcelas()
        ' True only when the billing month setting did not exist, so afterwards only a row this
        ' test added is deleted; INSERT IGNORE keeps any existing value.
        Dim blnMesCriado As Boolean = classPrincipal.GetValorCampoTabela("COUNT(*)", "`" & classPrincipal.strBD_FatWin & "`.`configuracoes`", "`nome` = 'mes.ano.faturamento'", 0) = 0
        Sql("INSERT IGNORE INTO `" & classPrincipal.strBD_FatWin & "`.`configuracoes` (`nome`, `valor`) VALUES ('mes.ano.faturamento', '02/2026')")
        Try
            Sql("UPDATE `uc` SET `unid_id_fatwin` = 5001 WHERE `id` = 5001")
            Sql("INSERT INTO `consumidor` (`id`, `nome`, `consreg_fatwin`) VALUES (5001, 'PARTH CONSUMIDOR', '5001')")
            Sql("INSERT INTO `" & classPrincipal.strBD_FatWin & "`.`uc_faturamento` (`id`, `zona`, `livro`, `conta`, `grupo`) VALUES (5001, '500', '10', '005001', 'B')")
            Sql("INSERT INTO `" & classPrincipal.strBD_FatWin & "`.`nf` (`id`, `numnf`, `mesano`, `flgst`) VALUES (5001, 5001, '10/2026', 'A')")
            Sql("INSERT INTO `" & classPrincipal.strBD_FatWin & "`.`concorte` (`id`, `numnf`, `mesano`, `sit`) VALUES (5001, 5001, '10/2026', 'A')")
            Sql("INSERT INTO `os_parcela` (`id`, `protocolo`, `sub_protocolo`, `id_uc`, `tipo_parcela`, `quantidade_parcelas`) VALUES (5001, 5001, 16, 5001, 'F', 2)")
            ' Two installments of 50 against one invoice of 100 give two list rows and the total
            ' 100,00 in the current culture's format.
            Sql("INSERT INTO `os_parcela_det` (`id`, `id_parcela`, `numero_parcela`, `valor`) VALUES (5001, 5001, 1, 50), (5002, 5001, 2, 50)")
            Sql("INSERT INTO `os_parcela_nf` (`id_parcela`, `id_uc`, `numero_nf`, `mesano`, `valor`) VALUES (5001, 5001, 5001, '10/2026', 100)")
            CriarOs(16, "30.12.09")
            Dim frm = Abrir(New frmOrdemServicoConclusaoParcelamento(PROTOCOLO, 16))
            Assert.Equal(2, frm.lvParcela.Items.Count)
            Assert.Equal("100,00", frm.txtValorTotal.Text)
            frm.txtCodigoBanco.Text = "341"
            frm.dtpConclusao.Value = Now
            ' Concluding settles the invoice and the concorte entry with bank 341, stamps the
            ' reference date on both installments and keeps plan type F.
            frm.btConcluir.PerformClick()
            Assert.Contains(lstMensagens, Function(m) m.Contains("concluída com sucesso"))
            Assert.Equal("Concluída/Aprovada", SituacaoOs(16))
            Assert.Equal("P|341", Valor("SELECT CONCAT(`flgst`, '|', `banarrec`) FROM `" & classPrincipal.strBD_FatWin & "`.`nf` WHERE `id` = 5001"))
            Assert.Equal("P", Valor("SELECT `sit` FROM `" & classPrincipal.strBD_FatWin & "`.`concorte` WHERE `id` = 5001"))
            Assert.Equal("2", Valor("SELECT COUNT(`data_referencia_faturamento`) FROM `os_parcela_det` WHERE `id_parcela` = 5001"))
            Assert.Equal("F|341", Valor("SELECT CONCAT(`tipo_parcela`, '|', (SELECT `id_banco` FROM `os_parcela_nf` WHERE `id_parcela` = 5001)) FROM `os_parcela` WHERE `id` = 5001"))
            ' The conclusion prints its installments; that report window closes with the test.
            Application.OpenForms.OfType(Of Apoio.UI.frmRelatorio).Last.Close()
            frm.Close()
        Finally
            If blnMesCriado Then Sql("DELETE FROM `" & classPrincipal.strBD_FatWin & "`.`configuracoes` WHERE `nome` = 'mes.ano.faturamento'")
        End Try
    End Sub

    <Fact>
    Public Sub ParcelamentoNoCartaoSemAFaturaNoFaturamentoMantemOCartao()
        Dim blnMesCriado As Boolean = classPrincipal.GetValorCampoTabela("COUNT(*)", "`" & classPrincipal.strBD_FatWin & "`.`configuracoes`", "`nome` = 'mes.ano.faturamento'", 0) = 0
        Sql("INSERT IGNORE INTO `" & classPrincipal.strBD_FatWin & "`.`configuracoes` (`nome`, `valor`) VALUES ('mes.ano.faturamento', '02/2026')")
        Try
            Sql("INSERT INTO `os` (`id`, `id_sub`, `id_uc`, `id_class_comercial`, `status`, `data`) VALUES (37800, 1, 5001, '30.12.09', 'Incluída', NOW() - INTERVAL 1 DAY)")
            Sql("INSERT INTO `os_parcela` (`id`, `protocolo`, `sub_protocolo`, `id_uc`, `tipo_parcela`, `quantidade_parcelas`, `numero_cartao`, `titular_cartao`) VALUES (37800, 37800, 1, 5001, 'C', 1, '4111222233334444', 'PARTH TITULAR')")
            Sql("INSERT INTO `os_parcela_det` (`id`, `id_parcela`, `numero_parcela`, `valor`) VALUES (37800, 37800, 1, 100)")
            Sql("INSERT INTO `os_parcela_nf` (`id_parcela`, `id_uc`, `numero_nf`, `mesano`, `valor`) VALUES (37800, 5001, 37800, '10/2026', 100)")
            Dim frm = Abrir(New frmOrdemServicoConclusaoParcelamento(37800, 1))
            ' No nf row is seeded for invoice 37800; the form still lists it as the one open
            ' invoice.
            Assert.Equal(1, frm.lvAberto.Items.Count)
            frm.txtCodigoBanco.Text = "341"
            frm.dtpConclusao.Value = Now
            frm.btConcluir.PerformClick()
            ' After concluding, the card plan keeps type C and its card fields, and the order is
            ' concluded.
            Assert.Equal("Concluída|C|4111222233334444|PARTH TITULAR", Valor("SELECT CONCAT_WS('|', (SELECT `status` FROM `os` WHERE `id` = 37800), `tipo_parcela`, `numero_cartao`, `titular_cartao`) FROM `os_parcela` WHERE `id` = 37800"))
            ' The printed installment report is closed here, as in the previous test.
            Application.OpenForms.OfType(Of Apoio.UI.frmRelatorio).Last.Close()
            frm.Close()
        Finally
            If blnMesCriado Then Sql("DELETE FROM `" & classPrincipal.strBD_FatWin & "`.`configuracoes` WHERE `nome` = 'mes.ano.faturamento'")
            ' Id 37800 is outside Limpar's range, so these rows are removed here.
            For Each strTabela As String In {"`os` WHERE `id`", "`os_parcela` WHERE `id`", "`os_parcela_det` WHERE `id_parcela`", "`os_parcela_nf` WHERE `id_parcela`"}
                Sql("DELETE FROM " & strTabela & " = 37800")
            Next
        End Try
    End Sub

    <Fact>
    Public Sub DesligamentoAPedidoSemRetiradaDesligaAUnidade()
        Sql("INSERT INTO `" & classPrincipal.strBD_FatWin & "`.`uc_faturamento` (`id`, `zona`, `livro`, `conta`, `situacao`) VALUES (5001, '500', '10', '005001', 'L')")
        CriarOs(17, "30.03")
        Dim frm = Abrir(New frmDesligamentoPedidoConclusao(PROTOCOLO, 17))
        ' Both withdrawals are unchecked, so the unit must keep drop 5001 and meter 5001.
        frm.chkRetirarRamal.Checked = False
        frm.chkRetirarMedidor.Checked = False
        frm.dtpDataConclusao.Value = Now
        frm.btConcluir.PerformClick()
        Assert.Equal("Concluída/Aprovada", SituacaoOs(17))
        Assert.Equal("D|5001|5001", Valor("SELECT CONCAT(`situacao`, '|', `id_ramal`, '|', `id_medidor`) FROM `uc` WHERE `id` = 5001"))
        ' Billing records the meter's last reading 1200, seeded in the constructor, as the
        ' disconnection reading.
        Assert.Equal("D|1200", Valor("SELECT CONCAT(`situacao`, '|', `ultleit_desligamento`) FROM `" & classPrincipal.strBD_FatWin & "`.`uc_faturamento` WHERE `id` = 5001"))
        ' The drop stays active because it was not withdrawn.
        Assert.Equal("A", Valor("SELECT `situacao` FROM " & strMedicao & ".`ramal` WHERE `id` = 5001"))
    End Sub

End Class

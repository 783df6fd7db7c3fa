Imports System.Windows.Forms
Imports Xunit
Imports MelreLia
Imports Modulos

''' <summary>
''' The service-order screens on rows of this file's range (protocols and ids 4000-4999; classes
''' 30.4001, 20.4001 and 20.4101), deleted after each test. Needs db/load.sh.
''' </summary>
Public Class OrdemServicoTests
    Implements IDisposable

    ''' <summary>
    ''' Each statement is asserted on its own, and its text is the failure message, so a failing
    ''' statement is named in the test output. The first failure throws, so the statements after it
    ''' are not run.
    ''' </summary>
    Private Shared Sub Sql(ByVal ParamArray pComandos() As String)
        For Each strComando As String In pComandos
            Assert.True(classMySQL.Executar(strComando, False, False), strComando)
        Next
    End Sub

    ''' <summary>After each test: the rows of this file's range, in every table the tests and the screens wrote.</summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        ' The almox and vehicle tables live in other schemas. Their names are read from
        ' classPrincipal and used as backticked qualifiers.
        Dim strAlmox As String = classPrincipal.strBD_Almox
        Dim strVeiculos As String = classPrincipal.strBD_Veiculos
        ' Child rows go first. Their subqueries select through os_agenda, os and
        ' orcamento_projeto, and those parent rows are deleted by later statements, so after that
        ' the subqueries would match nothing.
        Sql("DELETE FROM `os_agenda_notas` WHERE `id_os_agenda` IN (SELECT `id` FROM `os_agenda` WHERE `protocolo` BETWEEN 4000 AND 4999)",
            "DELETE FROM `os_requisicao_material` WHERE `sequencia_os` IN (SELECT `sequencia_os` FROM `os` WHERE `id` BETWEEN 4000 AND 4999)",
            "DELETE FROM `" & strAlmox & "`.`orcamento_proj_obs` WHERE `id_projeto` IN (SELECT `id` FROM `" & strAlmox & "`.`orcamento_projeto` WHERE `protocolo` BETWEEN 4000 AND 4999)",
            "DELETE FROM `" & strAlmox & "`.`orcamento_projeto` WHERE `protocolo` BETWEEN 4000 AND 4999",
            "DELETE FROM `" & strVeiculos & "`.`movto_veiculo_os` WHERE `protocolo` BETWEEN 4000 AND 4999",
            "DELETE FROM `" & strVeiculos & "`.`movto_veiculo` WHERE `id_veiculo` = 4001",
            "DELETE FROM `" & strVeiculos & "`.`veiculo` WHERE `id` = 4001")
        ' All these tables are keyed by protocol, so one range filter clears each of them.
        For Each strTabela As String In {"os_agenda", "os_cancelamento", "os_inspecao_tecnica", "os_afericao_medidor", "os_falta_energia_ucs_atingidas", "os_estorno", "os_reprovacao", "os_reprovacao_motivo", "uc_auditoria", "atendimento_comercial"}
            Sql("DELETE FROM `" & strTabela & "` WHERE `protocolo` BETWEEN 4000 AND 4999")
        Next
        ' Only groups whose mother is in the range are removed. The holiday, setting and sector
        ' deletes match both the key and the value the tests wrote, so an existing row with
        ' another value survives.
        Sql("DELETE FROM `ordem_servico_agrupamento` WHERE `protocolo_mae` BETWEEN 4000 AND 4999",
            "DELETE FROM `os_conclusao` WHERE `id` BETWEEN 4000 AND 4999",
            "DELETE FROM `os_historico` WHERE `id_atendimento` BETWEEN 4000 AND 4999",
            "DELETE FROM `os` WHERE `id` BETWEEN 4000 AND 4999",
            "DELETE FROM `classificacao_comercial` WHERE `id` IN ('30.4001', '20.4001', '20.4101')",
            "DELETE FROM `uc` WHERE `id` = 4001",
            "DELETE FROM `consumidor` WHERE `id` = 4001",
            "DELETE FROM `dia_vencimento` WHERE `id` BETWEEN 4000 AND 4999",
            "DELETE FROM `feriado` WHERE `data` = '2030-01-08' AND `descricao` = 'PARTG'",
            "DELETE FROM `configuracoes` WHERE `nome` = 'cod.class.falta.energ' AND `valor` = '20.4101'",
            "DELETE FROM `setor_clas_comercial` WHERE `id` = 1 AND `descricao` = 'PARTG FALTA ENERGIA'")
        ' The rows 37200-37299 of the later cases.
        Sql("DELETE FROM `" & strAlmox & "`.`orcamento_proj_obs` WHERE `id_projeto` IN (SELECT `id` FROM `" & strAlmox & "`.`orcamento_projeto` WHERE `protocolo` BETWEEN 37200 AND 37299)",
            "DELETE FROM `" & strAlmox & "`.`orcamento_projeto` WHERE `protocolo` BETWEEN 37200 AND 37299",
            "DELETE FROM `os_agenda` WHERE `protocolo` BETWEEN 37200 AND 37299",
            "DELETE FROM `os_reprovacao` WHERE `protocolo` BETWEEN 37200 AND 37299",
            "DELETE FROM `os_reprovacao_motivo` WHERE `protocolo` BETWEEN 37200 AND 37299",
            "DELETE FROM `os_conclusao` WHERE `id` BETWEEN 37200 AND 37299",
            "DELETE FROM `os_historico` WHERE `id_atendimento` BETWEEN 37200 AND 37299",
            "DELETE FROM `os` WHERE `id` BETWEEN 37200 AND 37299",
            "DELETE FROM `carga_det` WHERE `id` = 37201", "DELETE FROM `carga` WHERE `id` = 37201",
            "DELETE FROM `classificacao_comercial` WHERE `id` = '30.02' AND `descricao` = 'PARTG37200'")
    End Sub

    ''' <summary>Two open orders (4001 on uc 4001, 4002 on reclamante) and one cancelled (4003).</summary>
    Private Shared Sub CriarOrdens()
        ' The orders are deleted first because the rows below use INSERT, which would fail on ids
        ' left behind by an aborted run. The classification and unit use REPLACE, so they can
        ' simply be overwritten.
        Sql("DELETE FROM `os` WHERE `id` BETWEEN 4000 AND 4999",
            "DELETE FROM `os_historico` WHERE `id_atendimento` BETWEEN 4000 AND 4999",
            "REPLACE INTO `classificacao_comercial` (`id`, `descricao`, `prazo_urbano`, `prazo_rural`) VALUES ('30.4001', 'PARTG SERVICO', 5, 10), ('20.4001', 'PARTG RECLAMACAO', 5, 10)",
            "REPLACE INTO `uc` (`id`, `id_consumidor`, `nome`, `zlc`, `endereco`, `cidade`) VALUES (4001, 4001, 'PARTG UC', '00101000001', 'RUA G', 'CIDADE G')",
            "INSERT INTO `os` (`id`, `id_sub`, `id_consumidor`, `id_uc`, `id_class_comercial`, `descr_class_comercial`, `nome`, `solicitante`, `historico`, `ti`, `prazo`, `status`, `data`) VALUES " &
            "(4001, 1, 4001, 4001, '30.4001', 'PARTG SERVICO', 'PARTG UM', 'SOL', 'HIST 4001', 'U', 5, 'Incluída', NOW()), " &
            "(4002, 1, 0, 0, '20.4001', 'PARTG RECLAMACAO', 'PARTG DOIS', 'SOL', 'HIST 4002', 'U', 5, 'Incluída', NOW()), " &
            "(4003, 1, 4001, 4001, '30.4001', 'PARTG SERVICO', 'PARTG TRES', 'SOL', 'HIST 4003', 'U', 5, 'Cancelamento', NOW())")
        ' 4003 gets a cancellation date besides its 'Cancelamento' status; the reversal test
        ' relies on that date being set before it clears it.
        Sql("UPDATE `os` SET `id_reclamante` = 4002 WHERE `id` = 4002", "UPDATE `os` SET `data_cancelamento` = NOW() WHERE `id` = 4003")
    End Sub

    ''' <summary>The list: open orders only, narrowed by the search words.</summary>
    <Fact>
    Public Sub Pesquisar_ListaAsAbertasFiltradasPeloCriterio()
        CriarOrdens()
        Dim frm As New frmOrdemServico
        frm.Show()
        ' The lower-case word still finds the upper-case names.
        frm.txtCriterios.Text = "partg"
        frm.Pesquisar()
        Dim dtg As DataGridView = CType(frm.Controls.Find("dtgResultado", True).Single, DataGridView)
        ' The protocols are sorted, so the assertion does not depend on the grid's order.
        Dim lstProtocolos = dtg.Rows.Cast(Of DataGridViewRow).Select(Function(r) CLng(r.Cells("Protocolo").Value)).OrderBy(Function(p) p).ToList
        ' 4003 matches the word but is left out because it is cancelled.
        Assert.Equal(New Long() {4001, 4002}, lstProtocolos)
        ' A second word narrows the search, so only 'PARTG DOIS' remains.
        frm.txtCriterios.Text = "partg dois"
        frm.Pesquisar()
        Assert.Equal(1, dtg.RowCount)
        frm.Close()
    End Sub

    ''' <summary>
    ''' The status filters: "Concluídas" clicked while "Todas" is on stays on and lists the concluded
    ''' order; back on "Em Aberta", concluding an order of class 30.02 (no third segment) opens nothing
    ''' and does not fail.
    ''' </summary>
    <Fact>
    Public Sub Filtros_ConcluidasAposTodasEConclusaoDe30_02()
        CriarOrdens()
        ' INSERT IGNORE keeps a 30.02 classification that already exists. Dispose deletes 30.02
        ' only when its description is the one written here.
        Sql("DELETE FROM `os` WHERE `id` BETWEEN 37200 AND 37299", "INSERT IGNORE INTO `classificacao_comercial` (`id`, `descricao`) VALUES ('30.02', 'PARTG37200')",
            "INSERT INTO `os` (`id`, `id_sub`, `id_class_comercial`, `nome`, `status`, `data`, `data_conclusao`, `id_tipo_conclusao_os`) VALUES " &
            "(37203, 1, '30.4001', 'PARTG37200 CONCLUIDA', 'Concluída', NOW(), NOW(), 0), (37204, 1, '30.02', 'PARTG37200 LEITURA', 'Incluída', NOW(), NULL, 1)")
        Dim frm As New frmOrdemServico
        frm.Show()
        frm.txtCriterios.Text = "PARTG37200"
        Dim dtg As DataGridView = CType(frm.Controls.Find("dtgResultado", True).Single, DataGridView)
        ' Todas is clicked first, so the Concluídas click happens while Todas is on.
        frm.Tsp_Filtros_Tsb_Todas.PerformClick()
        frm.Tsp_Filtros_Tsb_Concluidas.PerformClick()
        Assert.True(frm.Tsp_Filtros_Tsb_Concluidas.Checked)
        ' Single also asserts that exactly one row is listed: the concluded order 37203.
        Assert.Equal(37203L, CLng(dtg.Rows.Cast(Of DataGridViewRow).Single.Cells("Protocolo").Value))
        frm.Tsp_Filtros_Tsb_Em_Aberta.PerformClick()
        ' The current cell picks 37204 as the order that ChamaConclusaoOS_30 works on.
        dtg.CurrentCell = dtg.Rows(Linha(dtg, 37204)).Cells("Protocolo")
        ' Record.Exception returns Nothing when the call throws nothing.
        Assert.Null(Record.Exception(Sub() frm.ChamaConclusaoOS_30()))
        frm.Close()
    End Sub

    ''' <summary>Runs pAcao while a timer closes every message box (Mono keeps its text in msgbox_text); returns their texts.</summary>
    Private Shared Function ComMensagens(ByVal pAcao As Action) As List(Of String)
        Dim lstTextos As New List(Of String)
        ' This is a Windows Forms timer, so its ticks run on the UI thread. They run while a
        ' message box's modal loop is open, and that is how the box gets closed from inside pAcao.
        Dim tmr As New Timer With {.Interval = 100}
        AddHandler tmr.Tick, Sub()
                                 ' The open forms are copied to a list first because closing a
                                 ' form changes Application.OpenForms during the loop.
                                 For Each f As Form In Application.OpenForms.Cast(Of Form).ToList
                                     If f.GetType.Name = "MessageBoxForm" Then
                                         lstTextos.Add(CStr(f.GetType.GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f)))
                                         f.Close()
                                     End If
                                 Next
                             End Sub
        tmr.Start()
        pAcao()
        ' Disposing the timer stops it, so message boxes shown after pAcao returns are left alone.
        ' The texts are returned in the order the boxes were shown.
        tmr.Dispose()
        Return lstTextos
    End Function

    Private Shared Function Valor(ByVal pSql As String) As Object
        ' The query runs with no parameters. The first column of the first row is returned, or
        ' Nothing when there are no rows. Values keep their database types, so COUNT comes back as
        ' a Long and dates come back as Date.
        Dim rs As ADODB.Recordset = classMySQL.ExecutarParametros(pSql)
        Return IIf(rs.EOF, Nothing, rs.Fields(0).Value)
    End Function

    ''' <summary>
    ''' The COD profile opens on sector 1 and paints red the orders on the seccionador of a unit
    ''' with life-support equipment.
    ''' </summary>
    <Fact>
    Public Sub Pesquisar_PerfilCODPintaOrdensDeConsumidorVital()
        CriarOrdens()
        ' The unit gets life-support equipment, situation 'L' and seccionador 4007. The order's
        ' class moves to sector 1, the sector the COD profile opens on.
        Sql("UPDATE `classificacao_comercial` SET `id_setor` = 1 WHERE `id` = '30.4001'",
            "UPDATE `uc` SET `aparelho_saude` = 1, `situacao` = 'L', `id_un_seccionador` = 4007 WHERE `id` = 4001")
        ' The profile is global state shared by every screen. The Finally block resets it to 0 and
        ' undoes both updates even when an assertion fails.
        classPrincipal.usuario.perfil_menus = CInt(Valor("SELECT `id_permissao` FROM `permissao_menu` WHERE `descricao` = 'COD'"))
        Dim frm As New frmOrdemServico
        Try
            frm.Show()
            frm.Pesquisar()
            Dim dtg As DataGridView = CType(frm.Controls.Find("dtgResultado", True).Single, DataGridView)
            ' Only 4001 is listed on sector 1. 4002's class has no sector set, and 4003 is
            ' cancelled.
            Assert.Equal(4001L, CLng(dtg.Rows(0).Cells("Protocolo").Value))
            Assert.Equal(1, dtg.RowCount)
            Assert.Equal(Drawing.Color.Red, dtg.Rows(0).DefaultCellStyle.BackColor)
            frm.Close()
        Finally
            classPrincipal.usuario.perfil_menus = 0
            Sql("UPDATE `classificacao_comercial` SET `id_setor` = 0 WHERE `id` = '30.4001'", "UPDATE `uc` SET `aparelho_saude` = 0 WHERE `id` = 4001")
        End Try
    End Sub

    ''' <summary>The screen that calls the cancellation and hears Pesquisar back.</summary>
    Public Class FormPai
        Inherits Form
        ''' <summary>
        ''' Pesquisas counts the calls to Pesquisar, starting at zero. After one save the test
        ''' expects exactly 1.
        ''' </summary>
        Public Pesquisas As Integer
        Public Sub Pesquisar()
            Pesquisas += 1
        End Sub
    End Class

    ''' <summary>Cancellation: the reason is required; then the order is cancelled and the caller searches again.</summary>
    <Fact>
    Public Sub Cancelamento_ExigeMotivoECancelaAOrdem()
        CriarOrdens()
        Sql("DELETE FROM `os_cancelamento` WHERE `protocolo` BETWEEN 4000 AND 4999")
        Dim frmPai As New FormPai
        frmPai.Show()
        ' frmPai is passed to the constructor and is also the owner, so it is the form whose
        ' Pesquisar is counted.
        Dim frm As New frmOrdemServicoCancelamento(frmPai, 4001, 1, 4001, 4001)
        frm.Show(frmPai)
        ' The requester comes from order 4001, whose solicitante is 'SOL'.
        Assert.Equal("SOL", frm.txtSolicitanteCancelamento.Text)
        ' The first save has no reason, so it only shows the list of missing fields, which
        ' includes "- Motivo".
        Assert.Contains(ComMensagens(Sub() frm.btSalvar.PerformClick()), Function(m) m.Contains("- Motivo"))
        frm.txtMotivoCancelamento.Text = "PARTG DESISTIU"
        ' The hour the user types stays when the field is left.
        frm.txtHora.Text = "08:15"
        ' Focus never really moves in a test, so the protected OnLostFocus is called through
        ' reflection to raise txtHora's LostFocus handlers.
        GetType(Control).GetMethod("OnLostFocus", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(frm.txtHora, {EventArgs.Empty})
        frm.btSalvar.PerformClick()
        ' Only the time of day is compared because the date part comes from the day the test runs.
        Assert.Equal(New TimeSpan(8, 15, 0), CDate(Valor("SELECT `data_hora` FROM `os_cancelamento` WHERE `protocolo` = 4001")).TimeOfDay)
        ' The join also requires data_cancelamento to be set, so this one value proves the status,
        ' the cancellation date and the reason together.
        Assert.Equal("Cancelamento PARTG DESISTIU", Valor("SELECT CONCAT(`os`.`status`, ' ', `c`.`motivo`) FROM `os` JOIN `os_cancelamento` `c` ON `c`.`protocolo` = `os`.`id` WHERE `os`.`id` = 4001 AND `os`.`data_cancelamento` IS NOT NULL"))
        Assert.Equal(1, frmPai.Pesquisas)
        frmPai.Close()
    End Sub

    ''' <summary>Scheduling: the estimated time is required; saving dates the order's scheduling and keeps a note.</summary>
    <Fact>
    Public Sub Agenda_ExigeTempoEAgendaAOrdem()
        CriarOrdens()
        Sql("DELETE FROM `os_agenda` WHERE `protocolo` BETWEEN 4000 AND 4999")
        Dim frmDono As New Form
        frmDono.Show()
        Dim frm As New frmOrdemServicoAgenda(4001, 1)
        frm.Show(frmDono)
        ' The date is set first, so the first save fails only on the missing estimated time.
        frm.dtpData.Value = New Date(2030, 2, 1, 9, 30, 0)
        Assert.Contains(ComMensagens(Sub() frm.btSalvar.PerformClick()), Function(m) m.Contains("tempo estimado"))
        frm.txtTempo.Text = "2"
        ' ComMensagens here only closes the confirmation boxes; their texts are not checked.
        ComMensagens(Sub() frm.btSalvar.PerformClick())
        frm.txtNotaServico.Text = "PARTG NOTA"
        frm.btAddNotaServico.PerformClick()
        Assert.Equal(New Date(2030, 2, 1, 9, 30, 0), Valor("SELECT `data_agendamento` FROM `os` WHERE `id` = 4001"))
        Assert.Equal("PARTG NOTA", Valor("SELECT `n`.`descricao` FROM `os_agenda` `a` JOIN `os_agenda_notas` `n` ON `n`.`id_os_agenda` = `a`.`id` WHERE `a`.`protocolo` = 4001"))
        Assert.Equal(1, frm.lvNotasServico.Items.Count)
        ' Saving again with the same date logs no change.
        ComMensagens(Sub() frm.btSalvar.PerformClick())
        ' The first save wrote one history row. The second save with the same date adds none, so
        ' the count stays 1.
        Assert.Equal(1L, CLng(Valor("SELECT COUNT(*) FROM `os_historico` WHERE `id_atendimento` = 4001")))
        ' The scheduling of another order, found by the search, is saved on that order.
        Sql("REPLACE INTO `os` (`id`, `id_sub`, `id_class_comercial`, `nome`, `status`, `data`) VALUES (37205, 1, '30.4001', 'PARTG AGENDA', 'Incluída', NOW())",
            "DELETE FROM `os_agenda` WHERE `protocolo` = 37205", "INSERT INTO `os_agenda` (`protocolo`, `sub_protocolo`, `data_hora`, `tempo`) VALUES (37205, 1, '2030-03-01 10:00:00', 1)")
        ' LocalizarAgendamento is given the id of the os_agenda row, not the protocol.
        frm.LocalizarAgendamento(CInt(Valor("SELECT `id` FROM `os_agenda` WHERE `protocolo` = 37205")))
        frm.dtpData.Value = New Date(2030, 3, 2, 10, 0, 0)
        ComMensagens(Sub() frm.btSalvar.PerformClick())
        ' Ordered by id, 4001 keeps 2030-02-01 09:30 and 37205 gets 2030-03-02 10:00. So the save
        ' went to the located order, not to the 4001 the form was opened with.
        Assert.Equal("2030-02-01 09:30:00 2030-03-02 10:00:00", Valor("SELECT GROUP_CONCAT(`data_agendamento` ORDER BY `id` SEPARATOR ' ') FROM `os` WHERE `id` IN (4001, 37205)"))
        Assert.Equal(1L, CLng(Valor("SELECT COUNT(*) FROM `os_historico` WHERE `id_atendimento` = 37205 AND `historico` LIKE 'AGENDAMENTO DO SERVIÇO ALTERADO%'")))
        frm.Close()
        frmDono.Close()
    End Sub

    ''' <summary>
    ''' The order's registrations: material (quantity above zero), technical inspection (technician
    ''' required), meter calibration, and the units a manoeuvre hits (unknown units refused), which
    ''' the list's total of units without power counts.
    ''' </summary>
    <Fact>
    Public Sub Registros_RequisicaoInspecaoAfericaoManobra()
        CriarOrdens()
        ' Material requests are keyed by the order's sequencia_os, not its protocol, so the value
        ' is read after the orders are created.
        Dim intSeq As Integer = CInt(Valor("SELECT `sequencia_os` FROM `os` WHERE `id` = 4001"))
        ' The meter number is set on unit 4001 so that the calibration form has a meter to load.
        Sql("DELETE FROM `os_requisicao_material` WHERE `sequencia_os` = " & intSeq, "DELETE FROM `os_inspecao_tecnica` WHERE `protocolo` = 4001",
            "DELETE FROM `os_afericao_medidor` WHERE `protocolo` = 4001", "DELETE FROM `os_falta_energia_ucs_atingidas` WHERE `protocolo` BETWEEN 4000 AND 4999",
            "UPDATE `os` SET `id_class_comercial` = '200.01' WHERE `id` = 4002", "UPDATE `uc` SET `numero_medidor` = 'MG4001' WHERE `id` = 4001")

        Dim frmReq As New frmRequisicaoMaterial(intSeq)
        frmReq.Show()
        frmReq.txtDescricao.Text = "CABO"
        ' A quantity of "0" is refused with "maior que zero".
        frmReq.txtQuantidade.Text = "0"
        Assert.Contains(ComMensagens(Sub() frmReq.btAdicionar.PerformClick()), Function(m) m.Contains("maior que zero"))
        ' The text uses a comma as the decimal separator, and the grid then holds 2.5.
        frmReq.txtQuantidade.Text = "2,5"
        frmReq.btAdicionar.PerformClick()
        Assert.Equal(2.5, CDbl(frmReq.dtgItens.Rows(0).Cells("Qtde.").Value))
        frmReq.Close()

        Dim frmIns As New frmCadastroInspecaoTecnica(4001, 1, 4001)
        frmIns.Show()
        Assert.Contains(ComMensagens(Sub() frmIns.btSalvar.PerformClick()), Function(m) m.Contains("Técnico"))
        frmIns.txtTecnico.Text = "JOAO"
        ' Index 1 of the situation combo is stored as IRREGULAR, as the assertion below shows.
        frmIns.cmbSituacao.SelectedIndex = 1
        ComMensagens(Sub() frmIns.btSalvar.PerformClick())
        Assert.Equal("JOAO IRREGULAR", Valor("SELECT CONCAT(`tecnico`, ' ', `situacao`) FROM `os_inspecao_tecnica` WHERE `protocolo` = 4001"))

        Dim frmAfe As New frmAfericaoMedidor(4001, 1)
        frmAfe.Show()
        Assert.Equal("MG4001", frmAfe.txtMedidor.Text)
        frmAfe.txtLeitura.Text = "1234"
        ' The error "-3,5" is stored as -3.5, and result index 1 is stored as REPROVADO.
        frmAfe.txtErro.Text = "-3,5"
        frmAfe.cmbResultado.SelectedIndex = 1
        ComMensagens(Sub() frmAfe.btSalvar.PerformClick())
        Assert.Equal("-3.5 REPROVADO", Valor("SELECT CONCAT(`erro_percentual`, ' ', `resultado`) FROM `os_afericao_medidor` WHERE `protocolo` = 4001"))

        Dim frmMan As New frmOrdemServico_Manobra(4002, 1, "")
        frmMan.Show()
        ' Unit 4999 is never created, so adding it is refused with "não encontrada".
        frmMan.txtCodigoUC.Text = "4999"
        Assert.Contains(ComMensagens(Sub() frmMan.btAdicionar.PerformClick()), Function(m) m.Contains("não encontrada"))
        frmMan.txtCodigoUC.Text = "4001"
        frmMan.btAdicionar.PerformClick()
        frmMan.btSalvar.PerformClick()
        ' The affected units are stored as text, so the single unit reads "4001".
        Assert.Equal("4001", Valor("SELECT `ucs_atingidas` FROM `os_falta_energia_ucs_atingidas` WHERE `protocolo` = 4002"))
        Dim frmLista As New frmOrdemServico
        frmLista.Show()
        ' The total is checked with >= 1 because rows outside this file's range may also be
        ' counted.
        Assert.True(CInt(CType(frmLista.Controls.Find("txtTotal", True).Single, TextBox).Text) >= 1)
        frmLista.Close()
    End Sub

    ''' <summary>Attendance information: all four times are required, in order; they are written on the order.</summary>
    <Fact>
    Public Sub MovtoVeiculoInfo_ExigeDatasEmOrdem()
        CriarOrdens()
        Dim frm As New Veiculos.UI.frmMovtoVeiculoInfo(4001, 1, classPrincipal.strBD_Veiculos, classPrincipal.strBancoDados, False, "", "30.4001")
        frm.Show()
        Assert.Contains(ComMensagens(Sub() frm.btSalvar.PerformClick()), Function(m) m.Contains("Informe a chegada"))
        Dim datChegada As New Date(2030, 3, 1, 8, 0, 0)
        ' All four pickers are checked so each holds a value. The first save, before this, fails
        ' on the empty arrival.
        For Each dtp As DateTimePicker In {frm.dtpChegada, frm.dtpLocalizacao, frm.dtpDesalocacao, frm.dtpFimPrevisto}
            dtp.Checked = True
        Next
        frm.dtpChegada.Value = datChegada
        ' Localization at 07:50, before the 08:00 arrival, is refused with "anterior".
        frm.dtpLocalizacao.Value = datChegada.AddMinutes(-10)
        frm.dtpDesalocacao.Value = datChegada.AddHours(1)
        frm.dtpFimPrevisto.Value = datChegada.AddHours(2)
        Assert.Contains(ComMensagens(Sub() frm.btSalvar.PerformClick()), Function(m) m.Contains("anterior"))
        ' At 08:10 the order is kept, and the save writes the 09:00 deallocation to the order.
        frm.dtpLocalizacao.Value = datChegada.AddMinutes(10)
        frm.btSalvar.PerformClick()
        Assert.Equal(datChegada.AddHours(1), Valor("SELECT `data_atend_desalocacao` FROM `os` WHERE `id` = 4001"))
    End Sub

    ''' <summary>
    ''' Due date change: a day must be chosen; saving opens and concludes an order on the protocol,
    ''' with the old day in its history, and gives the unit the new day.
    ''' </summary>
    <Fact>
    Public Sub AlterarDataVencto_MudaODiaEConcluiAOrdem()
        CriarOrdens()
        ' Days 7 and 21 exist as due-date options. The unit starts on day 7, and consumer 4001
        ' gives the new order its name.
        Sql("DELETE FROM `dia_vencimento` WHERE `id` BETWEEN 4000 AND 4999", "INSERT INTO `dia_vencimento` (`id`, `dia`) VALUES (4001, 7), (4002, 21)",
            "UPDATE `uc` SET `dia_vencimento` = 7 WHERE `id` = 4001", "REPLACE INTO `consumidor` (`id`, `nome`) VALUES (4001, 'PARTG CONSUMIDOR')")
        ' Protocol "4050" is a new order inside the range, so Dispose removes it and its history.
        Dim frm As New frmOrdemServicoAlterarDataVencto("4050", "30.4001", "", 4001, 4001, "U")
        frm.Show()
        Assert.Contains(ComMensagens(Sub() frm.btSalvar.PerformClick()), Function(m) m.Contains("Selecione o dia"))
        ' The combo holds the days as strings, so "21" is selected by text.
        frm.cmbDiaVencimento.SelectedItem = "21"
        ComMensagens(Sub() frm.btSalvar.PerformClick())
        Assert.Equal(21L, CLng(Valor("SELECT `dia_vencimento` FROM `uc` WHERE `id` = 4001")))
        Assert.Equal("Concluída Aprovada PARTG CONSUMIDOR", Valor("SELECT CONCAT(`status`, ' ', `status_sub`, ' ', `nome`) FROM `os` WHERE `id` = 4050"))
        ' The history row begins with the old day, 7.
        Assert.Equal(1L, CLng(Valor("SELECT COUNT(*) FROM `os_historico` WHERE `id_atendimento` = 4050 AND `historico` LIKE 'Vencimento anterior: 7%'")))
        Sql("DELETE FROM `dia_vencimento` WHERE `id` BETWEEN 4000 AND 4999")
    End Sub

    ''' <summary>Deadlines: working days skip weekends and holidays; hours and calendar days do not.</summary>
    <Fact>
    Public Sub GetDataLimite_DiasUteisPulamFimDeSemanaEFeriado()
        Sql("DELETE FROM `feriado` WHERE `data` = '2030-01-08'", "INSERT INTO `feriado` (`data`, `descricao`) VALUES ('2030-01-08', 'PARTG')")
        ' 2030-01-04 is a Friday: 3 working days skip Sat, Sun and the Tuesday holiday (Mon, Wed, Thu).
        Assert.Equal(New Date(2030, 1, 10, 10, 0, 0), Valor("SELECT GetDataLimite('2030-01-04 10:00:00', 'DU', 3)"))
        ' Calendar days: 3 days after Friday the 4th is Monday the 7th, with the weekend counted.
        Assert.Equal(New Date(2030, 1, 7, 10, 0, 0), Valor("SELECT GetDataLimite('2030-01-04 10:00:00', 'DC', 3)"))
        ' Hours: 10:00 plus 3 hours is 13:00 on the same day.
        Assert.Equal(New Date(2030, 1, 4, 13, 0, 0), Valor("SELECT GetDataLimite('2030-01-04 10:00:00', 'HS', 3)"))
        Sql("DELETE FROM `feriado` WHERE `data` = '2030-01-08'")
    End Sub

    ''' <summary>The order view: Salvar refuses an empty justification and writes a filled one to the history.</summary>
    <Fact>
    Public Sub Visualizacao_SalvarGravaJustificativaNoHistorico()
        CriarOrdens()
        Dim frmDono As New Form
        frmDono.Show()
        Dim frm As New frmOrdemServicoVisualizacao(4001, 1)
        frm.Show(frmDono)
        ' The zlc '00101000001' is shown grouped as 001.01.000001, that is 3, 2 and 6 digits.
        Assert.Equal("HIST 4001|RUA G|001.01.000001", frm.txtHistorico.Text & "|" & frm.txtEndereco.Text & "|" & frm.TxtZonaLivroConta.Text)
        Dim lstMensagens = ComMensagens(Sub() frm.btSalvar.PerformClick())
        ' The first save has an empty justification and is refused.
        Assert.Contains(lstMensagens, Function(m) m.Contains("Informe a justificativa"))
        frm.txtJustificativa.Text = "PARTG JUSTIFICA"
        frm.btSalvar.PerformClick()
        ' The new history entry is the first item, and the text is in its third column.
        Assert.Equal("JUSTIFICATIVA: PARTG JUSTIFICA", frm.lvHistorico.Items(0).SubItems(2).Text)
        ' The TOI lists the load survey of the order's unit.
        Sql("DELETE FROM `carga_det` WHERE `id` = 37201", "DELETE FROM `carga` WHERE `id` = 37201",
            "INSERT INTO `carga` (`id`, `id_uc`) VALUES (37201, 4001)", "INSERT INTO `carga_det` (`id`, `descricao`, `quantidade`) VALUES (37201, 'PARTG CHUVEIRO', 2)")
        ComMensagens(Sub() frm.btImpTOI.PerformClick())
        ' The report form opened by the TOI button is the last one of its type that is open.
        Dim frmRel As Apoio.UI.frmRelatorio = Application.OpenForms.OfType(Of Apoio.UI.frmRelatorio).Last
        Dim strArquivo As String = IO.Path.GetTempFileName()
        ' The report is exported as text so that its detail line can be searched.
        frmRel.cryRpt.ExportToDisk(CrystalDecisions.Shared.ExportFormatType.Text, strArquivo)
        Assert.Contains("PARTG CHUVEIRO | 2", IO.File.ReadAllText(strArquivo))
        frmRel.Close()
        frm.Close()
        frmDono.Close()
    End Sub

    ''' <summary>Reversal: an open order is refused; a cancelled one reopens, loses its cancellation and is logged.</summary>
    <Fact>
    Public Sub Estorno_ReabreOrdemCanceladaERecusaAberta()
        CriarOrdens()
        ' A cancellation row is added for 4003, so the reversal has one to remove.
        Sql("DELETE FROM `os_cancelamento` WHERE `protocolo` = 4003", "DELETE FROM `os_estorno` WHERE `protocolo` BETWEEN 4000 AND 4999",
            "INSERT INTO `os_cancelamento` (`protocolo`, `sub_protocolo`, `motivo`, `data_hora`) VALUES (4003, 1, 'PARTG', NOW())")
        Dim frm As New frmOrdensServicosEstorno
        frm.Show()
        frm.txtProtocolo.Text = "4001"
        frm.btnLocalizar.PerformClick()
        frm.txtMotivo.Text = "PARTG ERRO"
        Dim lstMensagens = ComMensagens(Sub() frm.tsbEstornar.PerformClick())
        ' 4001 is open, so the reversal is refused with "em aberto".
        Assert.Contains(lstMensagens, Function(m) m.Contains("em aberto"))
        frm.txtProtocolo.Text = "4003"
        ' The sub field is cleared before the second search so that the protocol 4003 alone
        ' decides the order.
        frm.txtProtocoloSub.Clear()
        frm.btnLocalizar.PerformClick()
        Assert.Equal("PARTG TRES", frm.txtNomeConsumidor.Text)
        ComMensagens(Sub() frm.tsbEstornar.PerformClick())
        ' IFNULL turns a cleared cancellation date into an empty string. So "Incluída" alone means
        ' the status reopened and the date was removed.
        Assert.Equal("Incluída", Valor("SELECT CONCAT(`status`, IFNULL(`data_cancelamento`, '')) FROM `os` WHERE `id` = 4003"))
        Assert.Equal(0L, Valor("SELECT COUNT(*) FROM `os_cancelamento` WHERE `protocolo` = 4003"))
        Assert.Equal("Estornado PARTG ERRO", Valor("SELECT CONCAT(`evento`, ' ', `motivo`) FROM `os_estorno` WHERE `protocolo` = 4003"))
        frm.Close()
    End Sub

    ''' <summary>A vehicle movement links the order, allocates it and, with the arrival, ends its attendance.</summary>
    <Fact>
    Public Sub MovtoVeiculo_VinculaEAlocaAOrdem()
        CriarOrdens()
        Dim strBD As String = classPrincipal.strBD_Veiculos
        ' The truck is given indicativo G1, which the movement later copies.
        Sql("REPLACE INTO `" & strBD & "`.`veiculo` (`id`, `descricao`, `placa`, `indicativo`, `ativo`) VALUES (4001, 'PARTG CAMINHAO', 'PTG4001', 'G1', 1)",
            "DELETE FROM `" & strBD & "`.`movto_veiculo` WHERE `id_veiculo` = 4001", "DELETE FROM `" & strBD & "`.`movto_veiculo_os` WHERE `protocolo` BETWEEN 4000 AND 4999")
        Dim frm As New Veiculos.UI.frmMovtoVeiculo(4001, 1, Nothing, 0, "", True, 0)
        frm.Show()
        ' GetSelectedIndexComboBoxDDS gives the combo index of the item for vehicle 4001.
        frm.cmbVeiculo.SelectedIndex = classPrincipal.GetSelectedIndexComboBoxDDS(frm.cmbVeiculo, 4001)
        frm.txtKmSaida.Text = "100"
        frm.dtpChegada.Checked = True
        frm.dtpChegada.Value = frm.dtpSaida.Value.AddHours(1)
        ' An arrival odometer of 90 is below the 100 at departure, so it is refused with
        ' "anterior". 130 is then accepted.
        frm.txtKmChegada.Text = "90"
        Dim lstMensagens = ComMensagens(Sub() frm.btSalvar.PerformClick())
        Assert.Contains(lstMensagens, Function(m) m.Contains("anterior"))
        frm.txtKmChegada.Text = "130"
        frm.btSalvar.PerformClick()
        ' A successful save ends the dialog with OK.
        Assert.Equal(DialogResult.OK, frm.DialogResult)
        Assert.Equal("G1 4001", Valor("SELECT CONCAT(`m`.`indicativo`, ' ', `o`.`protocolo`) FROM `" & strBD & "`.`movto_veiculo` `m` JOIN `" & strBD & "`.`movto_veiculo_os` `o` ON `o`.`id_movto_veiculo` = `m`.`id` WHERE `m`.`id_veiculo` = 4001"))
        ' Both allocation and end of attendance are set, the end because an arrival was given.
        Assert.Equal(1L, Valor("SELECT COUNT(*) FROM `os` WHERE `id` = 4001 AND `data_atend_alocacao` IS NOT NULL AND `data_atend_fim` IS NOT NULL"))
    End Sub

    ''' <summary>
    ''' Sending an order to a project puts it "Em Projeto" with a pending project; releasing the
    ''' project in execution keeps it there, finishing it gives the order back.
    ''' </summary>
    <Fact>
    Public Sub Projeto_EnviarELiberarFinalizado()
        CriarOrdens()
        Dim strBD As String = classPrincipal.strBD_Almox
        Sql("DELETE FROM `" & strBD & "`.`orcamento_projeto` WHERE `protocolo` BETWEEN 4000 AND 4999")
        Dim frmDono As New Form
        frmDono.Show()
        Dim frmEnviar As New frmOrdemServicoProjeto(4001, 1, Nothing)
        frmEnviar.Show(frmDono)
        frmEnviar.txtDescricaoMotivo.Text = "PARTG PROJETO"
        frmEnviar.btSalvar.PerformClick()
        Dim strSql As String = "SELECT CONCAT(`p`.`status`, `os`.`status`) FROM `os` JOIN `" & strBD & "`.`orcamento_projeto` `p` ON `p`.`protocolo` = `os`.`id` WHERE `os`.`id` = 4001"
        ' PE is the project's status, "Em Projeto" is the order's status.
        Assert.Equal("PEEm Projeto", Valor(strSql))
        ' With no open inspection under the order, no rejection is written.
        Assert.Equal(0L, CLng(Valor("SELECT COUNT(*) FROM `os_reprovacao_motivo` WHERE `protocolo` = 4001")))
        For Each strSituacao As String In {"EE", "PF"}
            ' Each pass opens a new release form with the same PE and "Em Projeto" arguments.
            Dim frm As New frmOrdemServicoProjetoLiberar(4001, 1, "PE", "Em Projeto", Nothing)
            frm.Show()
            ' The combo item is found by its leading code, so its full label does not matter.
            frm.cmbSituacao.SelectedIndex = frm.cmbSituacao.Items.Cast(Of String).ToList.FindIndex(Function(i) i.StartsWith(strSituacao))
            frm.txtObservacao.Text = "PARTG " & strSituacao
            frm.btSalvar.PerformClick()
            ' EE leaves the order in "Em Projeto", and PF returns it to "Incluída".
            Assert.Equal(strSituacao & IIf(strSituacao = "PF", "Incluída", "Em Projeto"), Valor(strSql))
        Next
        frmDono.Close()
    End Sub

    ''' <summary>
    ''' Project control: two checked situations list the projects in either; a project without dates
    ''' ends 120 days after its order and is "ending" in the last two days, also when it is judged
    ''' after a concluded one.
    ''' </summary>
    <Fact>
    Public Sub ControleProjeto_SituacoesMarcadasEPrazoTerminando()
        Dim strBD As String = classPrincipal.strBD_Almox
        ' Both orders are 119 days old, so with the 120-day term they end tomorrow. 37201 is
        ' approved and has a conclusion date; 37202 is pending and has no dates.
        Sql("DELETE FROM `os` WHERE `id` BETWEEN 37200 AND 37299", "DELETE FROM `" & strBD & "`.`orcamento_projeto` WHERE `protocolo` BETWEEN 37200 AND 37299",
            "INSERT INTO `os` (`id`, `id_sub`, `id_class_comercial`, `nome`, `status`, `data`) VALUES " &
            "(37201, 1, '30.4001', 'PARTG37200 CONCLUIDO', 'Em Projeto', NOW() - INTERVAL 119 DAY), (37202, 1, '30.4001', 'PARTG37200 TERMINANDO', 'Em Projeto', NOW() - INTERVAL 119 DAY)",
            "INSERT INTO `" & strBD & "`.`orcamento_projeto` (`protocolo`, `protocolo_sub`, `status`, `data_conclusao`) VALUES (37201, 1, 'AP', '2000-01-01'), (37202, 1, 'PE', NULL)")
        Dim frmDono As New Form
        frmDono.Show()
        Dim frm As New frmControleProjeto
        frm.Show(frmDono)
        frm.txtCriterios.Text = "PARTG37200"
        For Each i As ListViewItem In frm.lvFiltro.Items
            ' Only Aprovados and Pendentes are checked, which are the situations of the two
            ' projects.
            i.Checked = (i.Text = "Aprovados" Or i.Text = "Pendentes")
        Next
        frm.Pesquisar()
        Dim dtg As DataGridView = CType(frm.Controls.Find("dtgResultado", True).Single, DataGridView)
        ' Painted, as the user sees them.
        dtg.Refresh()
        ' PintaPrazos is private, so it is invoked through reflection after the grid has painted.
        GetType(frmControleProjeto).GetMethod("PintaPrazos", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(frm, Nothing)
        ' The rows are sorted by protocol. 37201 is judged first, so 37202 shows that an earlier
        ' concluded project does not change the next one's result.
        Assert.Equal("37201 Dentro do prazo|37202 Terminando o prazo", String.Join("|", dtg.Rows.Cast(Of DataGridViewRow).OrderBy(Function(r) CLng(r.Cells("Protocolo").Value)).Select(Function(r) r.Cells("Protocolo").Value & " " & r.Cells("P").ToolTipText)))
        frm.Close()
        frmDono.Close()
    End Sub

    ''' <summary>
    ''' Four open outage orders (4101 to 4104, class 20.4101 of sector 1, the outage sector the list
    ''' groups in), the setting that names the outage class and the sector's button.
    ''' </summary>
    Private Shared Sub CriarOrdensFaltaEnergia()
        ' Old groups are removed so the mother order starts with none. The sector is added with
        ' INSERT IGNORE, and Dispose deletes it only when its description matches.
        Sql("DELETE FROM `ordem_servico_agrupamento` WHERE `protocolo_mae` BETWEEN 4000 AND 4999",
            "REPLACE INTO `classificacao_comercial` (`id`, `descricao`, `prazo_urbano`, `prazo_rural`, `id_setor`) VALUES ('20.4101', 'PARTG FALTA ENERGIA', 5, 10, 1)",
            "REPLACE INTO `configuracoes` (`nome`, `valor`) VALUES ('cod.class.falta.energ', '20.4101')",
            "INSERT IGNORE INTO `setor_clas_comercial` (`id`, `descricao`) VALUES (1, 'PARTG FALTA ENERGIA')",
            "DELETE FROM `os` WHERE `id` BETWEEN 4101 AND 4104",
            "INSERT INTO `os` (`id`, `id_sub`, `id_consumidor`, `id_uc`, `id_class_comercial`, `descr_class_comercial`, `nome`, `solicitante`, `historico`, `ti`, `prazo`, `status`, `data`) " &
            "SELECT 4100 + `n`, 1, 4001, 4001, '20.4101', 'PARTG FALTA ENERGIA', CONCAT('PARTG FALTA ', `n`), 'SOL', 'SEM LUZ', 'U', 5, 'Incluída', NOW() FROM (SELECT 1 `n` UNION SELECT 2 UNION SELECT 3 UNION SELECT 4) `t`")
    End Sub

    ''' <summary>The order list on the outage sector, as its button opens it.</summary>
    Private Shared Function AbrirSetorFaltaEnergia() As frmOrdemServico
        Dim frm As New frmOrdemServico
        frm.Show()
        ' The sector's button is found by its tooltip "1", the sector id. Single asserts that
        ' exactly one button has it.
        frm.Tsp_Setores.Items.OfType(Of ToolStripButton).Single(Function(b) b.ToolTipText = "1").PerformClick()
        Return frm
    End Function

    Private Shared Function Linha(ByVal pDtg As DataGridView, ByVal pProtocolo As Long) As Integer
        ' Single throws when the protocol is missing or appears twice. Rows are found by protocol
        ' because the grid's order is not fixed.
        Return pDtg.Rows.Cast(Of DataGridViewRow).Single(Function(r) CLng(r.Cells("Protocolo").Value) = pProtocolo).Index
    End Function

    ''' <summary>
    ''' Grouping: the mother order's menu shows the add icons, two orders are added and one of them
    ''' removed again, the accept icon saves the group; the mother then opens the grouping screen.
    ''' </summary>
    <Fact>
    Public Sub Agrupamento_AgrupaOrdensNaMaeEAbreOAgrupamento()
        CriarOrdensFaltaEnergia()
        Dim frm As frmOrdemServico = AbrirSetorFaltaEnergia()
        Dim dtg As DataGridView = CType(frm.Controls.Find("dtgResultado", True).Single, DataGridView)
        ' OnCellClick is protected, so it is invoked through reflection. clicar simulates a click
        ' on column 0 of the row of the given protocol.
        Dim metClique As Reflection.MethodInfo = GetType(DataGridView).GetMethod("OnCellClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        Dim clicar = Sub(pProtocolo As Long) metClique.Invoke(dtg, {New DataGridViewCellEventArgs(0, Linha(dtg, pProtocolo))})

        ' Right-click on the mother order, then its menu item "Agrupar OS's".
        Dim rctCelula As Drawing.Rectangle = dtg.GetCellDisplayRectangle(1, Linha(dtg, 4101), False)
        ' The real cursor is moved over the mother's cell because the mouse-down arguments carry
        ' only offsets inside the cell.
        Cursor.Position = dtg.PointToScreen(New Drawing.Point(rctCelula.X + 5, rctCelula.Y + 5))
        ' The right button goes down on column 1 of 4101's row. The menu item is then clicked
        ' through its private field.
        GetType(DataGridView).GetMethod("OnCellMouseDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(dtg, {New DataGridViewCellMouseEventArgs(1, Linha(dtg, 4101), 5, 5, New MouseEventArgs(MouseButtons.Right, 1, 0, 0, 0))})
        CType(GetType(frmOrdemServico).GetField("menu_os_agrupa_os", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(frm), ToolStripMenuItem).PerformClick()

        ' 4103 is clicked twice, added and then removed, so the group is left with 4102 and 4104.
        For Each lngProtocolo As Long In {4102, 4103, 4103, 4104}
            clicar(lngProtocolo)
        Next
        ' Painted, as the user sees them before clicking accept.
        dtg.Refresh()
        ' A click on the mother now accepts and saves the group.
        clicar(4101)
        Assert.Equal("4102-1 4104-1", Valor("SELECT GROUP_CONCAT(`protocolo_agrupado`, '-', `sub_agrupado` ORDER BY `protocolo_agrupado` SEPARATOR ' ') FROM `ordem_servico_agrupamento` WHERE `protocolo_mae` = 4101 AND `sub_mae` = 1"))
        Dim strAgrupadas As String = ""
        ' The grouping screen is still open while the click runs. The timer reads its grid and
        ' closes it so the click can return.
        Dim tmr As New Timer With {.Interval = 100}
        AddHandler tmr.Tick, Sub()
                                 For Each f As frmOrdemServicoAgrupaOS In Application.OpenForms.OfType(Of frmOrdemServicoAgrupaOS).ToList
                                     strAgrupadas = String.Join(" ", CType(f.Controls.Find("dgvAgrupadas", True).Single, DataGridView).Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells("Protocolo").Value))
                                     f.Close()
                                 Next
                             End Sub
        tmr.Start()
        clicar(4101)
        tmr.Dispose()
        Assert.Equal("4102 4104", strAgrupadas)
        frm.Close()
    End Sub

    ''' <summary>A grouped order is hidden from the list, and the mother order cannot be cancelled.</summary>
    <Fact>
    Public Sub Agrupamento_EscondeAgrupadaERecusaCancelarAMae()
        CriarOrdensFaltaEnergia()
        Sql("INSERT INTO `ordem_servico_agrupamento` (`protocolo_mae`, `sub_mae`, `protocolo_agrupado`, `sub_agrupado`) VALUES (4101, 1, 4102, 1)")
        Dim frm As frmOrdemServico = AbrirSetorFaltaEnergia()
        Dim dtg As DataGridView = CType(frm.Controls.Find("dtgResultado", True).Single, DataGridView)
        ' The grouped order is still a row in the grid, but it is not visible.
        Assert.False(dtg.Rows(Linha(dtg, 4102)).Visible)
        dtg.CurrentCell = dtg.Rows(Linha(dtg, 4101)).Cells("Protocolo")
        Assert.Contains(ComMensagens(Sub() frm.tspCancelamentoOS.PerformClick()), Function(m) m.Contains("cancelar OS's mãe"))
        ' The refusal comes before the cancellation screen opens, so that screen never appears.
        Assert.False(Application.OpenForms.OfType(Of frmOrdemServicoCancelamento).Any)
        frm.Close()
    End Sub

End Class

Imports System.Windows.Forms
Imports Xunit
Imports MelreLia
Imports Modulos

''' <summary>
''' Electrical damage claims (request, view, steps, letters) and supply-voltage reports, on
''' rows with ids and protocols 6000-6999 (protocols 6000001...). Needs db/load.sh.
''' </summary>
Public Class DanoEletricoTensaoTests
    Implements IDisposable

    ''' <summary>
    ''' Holds the text of every message box the timer closes, in the order they appeared. Tests read
    ''' Last, or Count - 2 when the dialog they drive raises one more message after the one being
    ''' checked.
    ''' </summary>
    Private ReadOnly lstMensagens As New List(Of String)
    ''' <summary>
    ''' A Windows Forms Timer ticks on the UI thread through the message loop. It keeps firing while
    ''' a form's code is blocked in a modal MessageBox.Show, which is what lets the tests press
    ''' buttons that pop up boxes.
    ''' </summary>
    Private ReadOnly tmrMensagens As New Timer With {.Interval = 50}
    Private ReadOnly tmrDialogos As New Timer With {.Interval = 50}
    ''' <summary>
    ''' Dialogs already passed to acaoDialogo. A dialog that stays open after a refused save is
    ''' therefore handled once, not again on every tick. A new dialog instance is a different
    ''' reference and is handled afresh.
    ''' </summary>
    Private ReadOnly lstAtendidas As New List(Of Form)
    ''' <summary>What to do with each dialog (other than a message box) the first time it shows.</summary>
    Private acaoDialogo As Action(Of Form) = Sub(f)
                                             End Sub

    ''' <summary>
    ''' xUnit builds a new instance for each Fact, so the timers, lists and seed rows are fresh per
    ''' test. Limpar runs before the inserts so rows left by an earlier aborted run cannot collide
    ''' with the fixed ids 6001.
    ''' </summary>
    Public Sub New()
        ' Two timers: one timer does not tick again while its handler waits on a message box.
        AddHandler tmrMensagens.Tick, Sub()
                                          ' Message boxes are found by their private type name,
                                          ' and their text is read from the private field
                                          ' msgbox_text by reflection. ToList takes a snapshot
                                          ' first because closing a form changes
                                          ' Application.OpenForms during the loop.
                                          For Each f As Form In Application.OpenForms.Cast(Of Form).Where(Function(o) o.GetType.Name = "MessageBoxForm").ToList
                                              lstMensagens.Add(CStr(f.GetType.GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f)))
                                              ' Closing the box lets MessageBox.Show return, so
                                              ' the form code that raised it continues and the
                                              ' test's PerformClick can finish.
                                              f.Close()
                                          Next
                                      End Sub
        AddHandler tmrDialogos.Tick, Sub()
                                         For Each f As Form In Application.OpenForms.Cast(Of Form).ToList
                                             ' Modal is true only for forms shown with ShowDialog,
                                             ' so plain Show windows such as the form under test
                                             ' are skipped. Message boxes are left to the other
                                             ' timer.
                                             If f.Modal AndAlso f.Visible AndAlso f.IsHandleCreated AndAlso f.GetType.Name <> "MessageBoxForm" AndAlso Not lstAtendidas.Contains(f) Then
                                                 ' The dialog is marked before the action runs, so it
                                                 ' is never handed over a second time, even if the
                                                 ' action throws or leaves it open.
                                                 lstAtendidas.Add(f)
                                                 ' The action runs inside the dialog's own ShowDialog
                                                 ' loop. When it saves and the dialog closes,
                                                 ' ShowDialog returns inside the button click the
                                                 ' test performed.
                                                 acaoDialogo(f)
                                             End If
                                         Next
                                     End Sub
        tmrMensagens.Start()
        tmrDialogos.Start()
        Limpar()
        ' Consumer and unit 6001 are the shared seed. The forms read the unit's name and the
        ' consumer's email from them, and every order in the tests points at them.
        Executar("INSERT INTO `consumidor` (`id`, `nome`, `email`) VALUES (6001, 'PARTI TITULAR', 'titular@parti')")
        Executar("INSERT INTO `uc` (`id`, `id_consumidor`, `nome`, `endereco`, `numero`, `bairro`, `cidade`, `zlc`, `situacao`) VALUES (6001, 6001, 'PARTI UNIDADE', 'RUA I', '10', 'CENTRO', 'MELRELIA', '001.01.000001', 'L')")
    End Sub

    ''' <summary>
    ''' The timers are disposed first so no tick acts on the forms being closed. Then every open
    ''' form, including report viewers and owner forms, is closed before the rows are deleted.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        tmrDialogos.Dispose()
        tmrMensagens.Dispose()
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList
            f.Close()
        Next
        Limpar()
    End Sub

    Private Shared Sub Executar(ByVal pSQL As String)
        ' The SQL text is the assertion message, so a failing statement shows up in the test
        ' output.
        Assert.True(classMySQL.Executar(pSQL, False, False), pSQL)
    End Sub

    Private Shared Function Valor(ByVal pSQL As String) As String
        Dim rst As ADODB.Recordset = Nothing
        Assert.True(classMySQL.Consultar(pSQL, rst, False, False), pSQL)
        ' Only the first column of the first row is read. An empty result gives "", and a value is
        ' concatenated with "" so the result is always compared as text.
        Return If(rst.RecordCount = 0, "", rst.Fields(0).Value & "")
    End Function

    Private Shared Sub Limpar()
        ' Detail rows are keyed by the report's id, not by protocol, so they are deleted through a
        ' subquery before their parent laudo_tensao rows go.
        Executar("DELETE FROM `laudo_tensao_det` WHERE `id_laudo` IN (SELECT `id` FROM `laudo_tensao` WHERE `protocolo` BETWEEN 6000000 AND 6999999)")
        For Each strTabela As String In {"os", "os_historico", "reclamacao_dano_eletrico", "reclamacao_equipamento", "analise_perturbacao", "laudo_dano_eletrico", "reclamacao_indeferimento", "vistoria_dano_eletrico", "laudo_tensao", "comunicacao_tensao", "anexoiii_ressarcimento"}
            ' The key column is chosen per table: os by id, os_historico by id_atendimento, and
            ' all the others by protocolo. The 6000000-6999999 range covers every protocol these
            ' tests use except 37500.
            Dim strCampo As String = IIf(strTabela = "os", "id", IIf(strTabela = "os_historico", "id_atendimento", "protocolo"))
            Executar("DELETE FROM `" & strTabela & "` WHERE `" & strCampo & "` BETWEEN 6000000 AND 6999999")
        Next
        For Each strTabela As String In {"uc", "consumidor", "dano_eletrico_equipamento_familia", "dano_eletrico_equipamento", "dano_eletrico_marca", "dano_eletrico_motivo_indeferimento", "dano_eletrico_causa_perturbacao", "feriado"}
            ' Master rows are deleted by id 6000-6999 only after the protocol rows that mention
            ' them are gone.
            Executar("DELETE FROM `" & strTabela & "` WHERE `id` BETWEEN 6000 AND 6999")
        Next
        ' Staff members live in a second schema whose name comes from
        ' classPrincipal.strBD_Veiculos, so the table is qualified with it.
        Executar("DELETE FROM `" & classPrincipal.strBD_Veiculos & "`.`colaborador` WHERE `id` BETWEEN 6000 AND 6999")
    End Sub

    ''' <summary>Raises a control event that has no PerformX (DoubleClick, GotFocus).</summary>
    Private Shared Sub Disparar(ByVal pControle As Control, ByVal pEvento As String)
        ' The protected On<Event>(EventArgs) method is found by name. For example, "DoubleClick"
        ' becomes OnDoubleClick. Invoking it runs the form's handlers as a user action would.
        pControle.GetType.GetMethod("On" & pEvento, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance, Nothing, {GetType(EventArgs)}, Nothing).Invoke(pControle, {EventArgs.Empty})
    End Sub

    ''' <summary>The text the CrystalDecisions stand-in renders for the report the viewer shows.</summary>
    Private Shared Function TextoRelatorio(ByVal pRelatorio As Apoio.UI.frmRelatorio) As String
        ' GetTempFileName creates an empty file whose path the export then writes to.
        Dim strArquivo As String = IO.Path.GetTempFileName()
        ' Exporting as plain text lets the tests search the rendered report for its name and field
        ' values with Assert.Contains.
        pRelatorio.cryRpt.ExportToDisk(CrystalDecisions.Shared.ExportFormatType.Text, strArquivo)
        Return IO.File.ReadAllText(strArquivo)
    End Function

    <Fact>
    Public Sub SolicitacaoDanoEletrico_EscolheEquipamentosERegistraAOrdem()
        Executar("INSERT INTO `dano_eletrico_equipamento_familia` (`id`, `descricao`) VALUES (6001, 'PARTI REFRIGERACAO')")
        Executar("INSERT INTO `dano_eletrico_equipamento` (`id`, `descricao`, `id_familia`, `id_prazo`) VALUES (6001, 'PARTI GELADEIRA', 6001, 2), (6002, 'PARTI TELEVISOR', 0, 1)")
        Executar("INSERT INTO `dano_eletrico_marca` (`id`, `descricao`) VALUES (6001, 'PARTI MARCA A'), (6002, 'PARTI MARCA B')")
        ' The protocol is passed as text, and 6001 is the unit. The saved order is later read back
        ' as os id 6000001, sub 1.
        Dim frm As New frmNovoDanoEletricoSolicitacao("6000001", 6001)
        frm.Show()
        Assert.Equal("PARTI UNIDADE", frm.txtUC_Nome.Text)
        Assert.Equal("titular@parti", frm.txtUC_Email.Text)

        ' Nothing to save yet: the claim needs its report and an equipment.
        frm.tsbMenuPrincipal_Salvar.PerformClick()
        Assert.Contains("Relato do Consumidor", lstMensagens.Last)
        Assert.Contains("ao menos um equipamento", lstMensagens.Last)

        frm.tclDR.SelectedTab = frm.tpgDR_Equipamentos
        ' The holder claims: the representative's fields close.
        frm.rbnDR_Reclamante_Titular.Checked = True
        Assert.False(frm.txtDR_Representante_Nome.Enabled)

        ' From the family tree: the fridge (perishable, 1 working day).
        frm.tvwEquipamentosPorFamilia.SelectedNode = frm.tvwEquipamentosPorFamilia.Nodes("PARTI REFRIGERACAO").Nodes("6001")
        Disparar(frm.tvwEquipamentosPorFamilia, "DoubleClick")
        Assert.Equal("PARTI GELADEIRA|DU|1", frm.txtEQ_Ds_Equipamento.Text & "|" & frm.txtEQ_Sg_Prazo.Text & "|" & frm.txtEQ_Prazo.Text)
        ' No brand yet: refused.
        frm.txtEQ_Defeito.Text = "NAO LIGA"
        ' The brand is checked before the equipment is added to the grid, so the grid stays empty
        ' here.
        frm.btnEQ_Inclui.PerformClick()
        Assert.Contains("Marca", lstMensagens.Last)
        ' The brand search goes on from the last row found and wraps around.
        frm.txtMarcas_Pesquisa.Text = "parti marca"
        frm.btnMarcas_Pesquisa.PerformClick()
        frm.btnMarcas_Pesquisa.PerformClick()
        Assert.Equal("PARTI MARCA B", frm.dgwMarcas.CurrentRow.Cells("Marca").Value)
        ' The narrower text matches only MARCA A. The grid double-click then copies the current
        ' brand into the equipment fields.
        frm.txtMarcas_Pesquisa.Text = "parti marca a"
        frm.btnMarcas_Pesquisa.PerformClick()
        Disparar(frm.dgwMarcas, "DoubleClick")
        frm.btnEQ_Inclui.PerformClick()
        Assert.Equal(1, frm.dgwEQ_Equipamentos.RowCount)

        ' From the alphabetical list, then taken out again.
        frm.tclEquipamentos.SelectedTab = frm.tpgEquipamentosAlfabetico
        frm.txtAL_Pesquisa.Text = "televisor"
        frm.btnAL_Pesquisa.PerformClick()
        Disparar(frm.dgwEquipamentosAlfabetico, "DoubleClick")
        frm.txtMarcas_Pesquisa.Text = "marca b"
        frm.btnMarcas_Pesquisa.PerformClick()
        Disparar(frm.dgwMarcas, "DoubleClick")
        frm.txtEQ_Defeito.Text = "SEM IMAGEM"
        frm.btnEQ_Inclui.PerformClick()
        Assert.Equal(2, frm.dgwEQ_Equipamentos.RowCount)
        ' Retira removes the current row, so the TV in row 1 is made current first.
        frm.dgwEQ_Equipamentos.CurrentCell = frm.dgwEQ_Equipamentos.Rows(1).Cells("Equipamento")
        frm.btnEQ_Retira.PerformClick()
        Assert.Equal(1, frm.dgwEQ_Equipamentos.RowCount)

        frm.tclDR.SelectedTab = frm.tpgDR_Solicitacao
        frm.txtDR_RelatoConsumidor.Text = "QUEDA DE ENERGIA E A GELADEIRA QUEIMOU"
        ' A successful save closes and disposes the form, so IsDisposed confirms that nothing was
        ' refused.
        frm.tsbMenuPrincipal_Salvar.PerformClick()
        Assert.True(frm.IsDisposed)
        Assert.Equal("20.08|PARTI UNIDADE|6001", Valor("SELECT CONCAT(`id_class_comercial`, '|', `solicitante`, '|', `id_consumidor`) FROM `os` WHERE `id` = 6000001 AND `id_sub` = 1"))
        ' Only the fridge remains after the TV was removed. Its prazo is 1 with sigla DU, and
        ' perecivel is 1.
        Assert.Equal("PARTI GELADEIRA|PARTI MARCA A|NAO LIGA|1|DU|1", Valor("SELECT GROUP_CONCAT(CONCAT_WS('|', `descricao`, `marca`, `defeito`, `prazo`, `prazo_sigla`, `perecivel`)) FROM `reclamacao_equipamento` WHERE `protocolo` = 6000001"))
        ' titular is 1 because the holder was chosen as claimant. forma_registro is Pessoalmente,
        ' since the test never sets a registration mode.
        Assert.Equal("1|Pessoalmente", Valor("SELECT CONCAT(`titular`, '|', `forma_registro`) FROM `reclamacao_dano_eletrico` WHERE `protocolo` = 6000001"))
    End Sub

    ''' <summary>An open claim: order 6000002-1 of unit 6001 with a TV, opened on Friday 2031-06-06.</summary>
    Private Shared Sub CriarReclamacao()
        ' The order is opened on a Friday. The deadlines shown by the view are counted from this
        ' date.
        Executar("INSERT INTO `os` (`id`, `id_sub`, `id_consumidor`, `id_uc`, `id_class_comercial`, `descr_class_comercial`, `status`, `data`) VALUES (6000002, 1, 6001, 6001, '20.08', 'Danos Elétricos', 'Aberta', '2031-06-06 10:00:00')")
        ' The occurrence is 12 hours before the opening. The analysis period is derived from it.
        Executar("INSERT INTO `reclamacao_dano_eletrico` (`protocolo`, `sub_protocolo`, `data_ocorrencia`) VALUES (6000002, 1, '2031-06-05 22:00:00')")
        ' Two items in insertion order, TV first and then fridge. The later dialogs address them
        ' by index 0 and 1.
        Executar("INSERT INTO `reclamacao_equipamento` (`protocolo`, `sub_protocolo`, `descricao`, `marca`, `prazo`, `prazo_sigla`) VALUES (6000002, 1, 'PARTI TELEVISOR', 'PARTI MARCA B', 10, 'DC'), (6000002, 1, 'PARTI GELADEIRA', 'PARTI MARCA A', 1, 'DU')")
    End Sub

    <Fact>
    Public Sub VisualizacaoDanoEletrico_EtapasAteOLaudoEACarta()
        CriarReclamacao()
        Executar("INSERT INTO `feriado` (`id`, `data`, `descricao`) VALUES (6001, '2031-06-09', 'PARTI FERIADO')")
        Executar("INSERT INTO `dano_eletrico_causa_perturbacao` (`id`, `descricao`) VALUES (6001, 'PARTI DESCARGA ATMOSFERICA')")
        Dim frm As New frmOrdemServicoVisualizacaoDanoEletrico(6000002, 1)
        frm.Show()
        ' The fridge's 1 working day skips the weekend and the Monday holiday.
        Assert.Equal("10/06/2031|21/06/2031|11/07/2031", frm.txtPrazoRespostaAssistencia.Text & "|" & frm.txtPrazoLaudoComunicacao.Text & "|" & frm.txtPrazoConclusao.Text)
        Assert.Equal(2, frm.lvEquipamento.Items.Count)

        ' Letters need their step first.
        frm.mnuAnalisePerturbacaoPeriodo.PerformClick()
        ' The letter menu refuses while the order has no analysis, and prints a letter once one
        ' exists.
        Assert.Contains("não tem análise", lstMensagens.Last)

        ' The analysis: its period around the occurrence; an empty text is refused.
        acaoDialogo = Sub(f)
                          ' The first save, with the perturbation text still empty, is refused.
                          ' The second save succeeds.
                          Dim a As frmDanoEletricoAnalisePerturbacaoPeriodo = f
                          a.rbProcedente.Checked = True
                          a.cmbCausa.SelectedValue = 6001
                          a.btSalvar.PerformClick()
                          a.txtPerturbacao.Text = "DESLIGAMENTO NO ALIMENTADOR 3"
                          a.btSalvar.PerformClick()
                      End Sub
        frm.btVerAnalise.PerformClick()
        ' Count - 2 is read because one more message follows the refusal after the successful
        ' save.
        Assert.Contains("Perturbações no período", lstMensagens(lstMensagens.Count - 2))
        Assert.Equal("Procedente", frm.txtStatusAnalise.Text)
        ' The period starts 24 hours before the occurrence: 22:00 on the occurrence day becomes
        ' 22:00 the day before.
        Assert.Equal("2031-06-04 22:00:00", Valor("SELECT DATE_FORMAT(`data_inicial`, '%Y-%m-%d %H:%i:%s') FROM `analise_perturbacao` WHERE `protocolo` = 6000002"))

        ' Forwarding the TV, then its delivery; delivering the unforwarded fridge is refused.
        acaoDialogo = Sub(f)
                          Dim a As frmDanoEletricoEncAssistencia = f
                          ' Only item 0, the TV, is forwarded to the workshop. The fridge stays
                          ' unforwarded.
                          a.lvEquipamentos.Items(0).Checked = True
                          a.txtAssistencia.Text = "PARTI OFICINA"
                          a.btSalvar.PerformClick()
                      End Sub
        frm.btVeEncaminhamento.PerformClick()
        acaoDialogo = Sub(f)
                          Dim a As frmDanoEletricoInfoEntrega = f
                          ' Checking the fridge first makes the save refuse it. The TV is then
                          ' checked alone and saved.
                          a.lvEquipamentos.Items(1).Checked = True
                          a.btSalvar.PerformClick()
                          a.lvEquipamentos.Items(1).Checked = False
                          a.lvEquipamentos.Items(0).Checked = True
                          a.btSalvar.PerformClick()
                      End Sub
        frm.Button1.PerformClick()
        Assert.Contains("PARTI GELADEIRA ainda não foi encaminhado", lstMensagens(lstMensagens.Count - 2))
        ' Subitem 6 of the TV's row holds the delivery mark R once its delivery is recorded.
        Assert.Equal("R", frm.lvEquipamento.Items(0).SubItems(6).Text)
        Assert.NotEqual("", frm.txtDataEntregaEquip.Text)

        ' The report: procedente needs a repair value; the value is the sum of the repairs.
        acaoDialogo = Sub(f)
                          Dim a As frmDanoEletricoLaudo = f
                          a.rbProcedente.Checked = True
                          a.txtParecer.Text = "SOBRETENSAO"
                          a.btSalvar.PerformClick()
                          ' The two repair values sum to 150.5 + 49.5 = 200, which is the valor
                          ' stored for the report.
                          a.dgvEquipamentos.Rows(0).Cells("valor_conserto").Value = 150.5
                          a.dgvEquipamentos.Rows(1).Cells("valor_conserto").Value = 49.5
                          a.btSalvar.PerformClick()
                      End Sub
        frm.btVerLaudo.PerformClick()
        Assert.Contains("valor do conserto", lstMensagens(lstMensagens.Count - 2))
        Assert.Equal("1|200", Valor("SELECT CONCAT(`procedente`, '|', `valor`) FROM `laudo_dano_eletrico` WHERE `protocolo` = 6000002"))

        frm.mnuLaudo.PerformClick()
        ' The newest report viewer holds the letter just printed. Its text shows which template
        ' was used.
        Dim strCarta As String = TextoRelatorio(Application.OpenForms.OfType(Of Apoio.UI.frmRelatorio).Last)
        Assert.Contains("RelAnalisePertubacaoCartaLaudoTecnico", strCarta)
        Assert.Contains("SOBRETENSAO", strCarta)
        Assert.Contains("PARTI DESCARGA ATMOSFERICA", strCarta)
        Assert.Contains("PARTI TELEVISOR", strCarta)
        ' Each step taken (analysis, forwarding, delivery, report) leaves at least one history
        ' entry.
        Assert.True(frm.lvHistorico.Items.Count >= 4)
    End Sub

    <Fact>
    Public Sub DanoEletricoImprocedente_CartaDeImprocedenciaEMotivos()
        CriarReclamacao()
        ' A non-procedente analysis inserted directly makes the letter menu print the
        ' improcedência letter instead of refusing.
        Executar("INSERT INTO `analise_perturbacao` (`protocolo`, `sub_protocolo`, `data`, `procedente`) VALUES (6000002, 1, NOW(), 0)")
        Executar("INSERT INTO `dano_eletrico_motivo_indeferimento` (`id`, `descricao`) VALUES (6001, 'PARTI SEM PERTURBACAO NA REDE'), (6002, 'PARTI EQUIPAMENTO SEM NEXO')")
        Dim frm As New frmOrdemServicoVisualizacaoDanoEletrico(6000002, 1)
        frm.Show()
        frm.mnuAnalisePerturbacaoPeriodo.PerformClick()
        Assert.Contains("RelAnalisePertubacaoCartaImprocedencia", TextoRelatorio(Application.OpenForms.OfType(Of Apoio.UI.frmRelatorio).Last))
        acaoDialogo = Sub(f)
                          Dim a As frmDanoEletricoMotivosIndeferimento = f
                          ' Saving with no motive checked is refused. The final assertion shows
                          ' that index 1 holds motive 6001.
                          a.btSalvar.PerformClick()
                          a.clbMotivos.SetItemChecked(1, True)
                          a.btSalvar.PerformClick()
                      End Sub
        frm.btVerConclusao.PerformClick()
        Assert.Contains("ao menos um motivo", lstMensagens(lstMensagens.Count - 2))
        Assert.Equal("6001", Valor("SELECT GROUP_CONCAT(`id_motivo`) FROM `reclamacao_indeferimento` WHERE `protocolo` = 6000002"))
    End Sub

    <Fact>
    Public Sub LaudoTensaoFornecimento_GravaImprimeEComunica()
        Executar("INSERT INTO `os` (`id`, `id_sub`, `id_consumidor`, `id_uc`, `id_class_comercial`, `descr_class_comercial`, `solicitante`, `nome`, `status`, `data`) VALUES (6000003, 1, 6001, 6001, '20.02', 'Tensão', 'PARTI TITULAR', 'PARTI UNIDADE', 'Aberta', NOW())")
        Executar("INSERT INTO `" & classPrincipal.strBD_Veiculos & "`.`colaborador` (`id`, `nome`) VALUES (6001, 'PARTI ELETRICISTA')")
        ' The report form is shown with an owner form.
        Dim frmOrigem As New Form
        frmOrigem.Show()
        Dim frm As New frmReclamacaoTensaoFornecLaudo(6000003, 1)
        frm.Show(frmOrigem)
        Assert.Equal("6001", frm.txtCodigoUC.Text)
        ' The five tension items are listed before anything is saved. After saving, they become
        ' the five detail rows.
        Assert.Equal(5, frm.ltTensao.Items.Count)
        ' The readings and the staff member are required.
        frm.btSalvar.PerformClick()
        Assert.Contains("Informe os campos obrigatórios", lstMensagens.Last)
        frm.txtLeituras.Text = "1008"
        frm.txtIntervalo.Text = "10"
        ' Entries read "id - name", so the "6001 - " prefix selects staff member 6001.
        frm.cmbResponsavel.SelectedIndex = frm.cmbResponsavel.FindString("6001 - ")
        frm.rbProcedente.Checked = True
        frm.txtDRP.Text = "4"
        frm.txtDRPm.Text = "3"
        frm.btSalvar.PerformClick()
        ' The report stores the staff id and name, DRP as its type and procedente 1, plus one
        ' detail row per listed item: 5.
        Assert.Equal("6001|PARTI ELETRICISTA|DRP|1|5", Valor("SELECT CONCAT_WS('|', `id_colaborador`, `nome_colaborador`, `tipo`, `procedente`, (SELECT COUNT(*) FROM `laudo_tensao_det` `d` WHERE `d`.`id_laudo` = `l`.`id`)) FROM `laudo_tensao` `l` WHERE `protocolo` = 6000003"))

        Dim frmCom As New frmComunicacaoTensaoFornecimento(6000003, 1)
        frmCom.Show()
        ' The communication form summarises the saved report as its verdict and type.
        Assert.Contains("Procedente (DRP)", frmCom.txtLaudo.Text)
        frmCom.btSalvar.PerformClick()
        Assert.Contains("Meio", lstMensagens.Last)
        frmCom.cmbMeio.Text = "Carta"
        frmCom.btSalvar.PerformClick()
        Assert.Equal("Carta", Valor("SELECT `meio` FROM `comunicacao_tensao` WHERE `protocolo` = 6000003"))

        ' A protocol without a report has nothing to communicate.
        Dim frmSem As New frmComunicacaoTensaoFornecimento(6000099, 1)
        frmSem.Show()
        Assert.Contains("Não há laudo", lstMensagens.Last)
        Assert.False(frmSem.btSalvar.Enabled)
    End Sub

    <Fact>
    Public Sub LaudoTensaoFornecimento_LinhaIncluidaPodeSerRemovida()
        ' This timer answers confirmation boxes with Yes (English or Portuguese caption). The
        ' removal needs a confirmation, which the shared timer would only close.
        Dim tmrSim As New Timer With {.Interval = 50}
        AddHandler tmrSim.Tick, Sub()
                                    For Each f As Form In Application.OpenForms.Cast(Of Form).Where(Function(o) o.GetType.Name = "MessageBoxForm").ToList
                                        Dim btSim As Button = f.Controls.OfType(Of Button).FirstOrDefault(Function(b) b.Text = "Yes" Or b.Text = "Sim")
                                        ' Boxes without a Yes button are closed unread, so their
                                        ' text is not recorded in lstMensagens.
                                        If btSim IsNot Nothing Then btSim.PerformClick() Else f.Close()
                                    Next
                                End Sub
        Try
            ' Protocol and staff id 37500 lie outside the ranges Limpar deletes. The Finally block
            ' removes them by exact id.
            Executar("INSERT INTO `os` (`id`, `id_sub`, `id_consumidor`, `id_uc`, `id_class_comercial`, `descr_class_comercial`, `nome`, `status`, `data`) VALUES (37500, 1, 6001, 6001, '20.02', 'Tensão', 'PARTI UNIDADE', 'Aberta', NOW())")
            Executar("INSERT INTO `" & classPrincipal.strBD_Veiculos & "`.`colaborador` (`id`, `nome`) VALUES (37500, 'PARTI MEDIDOR')")
            Dim frmOrigem As New Form
            frmOrigem.Show()
            Dim frm As New frmReclamacaoTensaoFornecLaudo(37500, 1)
            frm.Show(frmOrigem)
            frm.txtLeituras.Text = "1008"
            frm.txtIntervalo.Text = "10"
            frm.cmbResponsavel.SelectedIndex = frm.cmbResponsavel.FindString("37500 - ")
            ' Saving first creates the report row, which the added reading is then attached to.
            frm.btSalvar.PerformClick()
            frm.txtTipoTensao.Text = "PARTI 37500"
            frm.txtLeituraTensao.Text = "7"
            ' Adding a reading writes its detail row at once, as the count of 1 shows.
            frm.btAdd.PerformClick()
            Assert.Equal("1", Valor("SELECT COUNT(*) FROM `laudo_tensao_det` WHERE `descricao` = 'PARTI 37500'"))
            ' The shared timer is stopped so it cannot close the confirmation box before tmrSim
            ' answers it.
            tmrMensagens.Stop()
            tmrSim.Start()
            frm.ltTensao.Items.Cast(Of ListViewItem).Single(Function(i) i.Text = "PARTI 37500").Selected = True
            frm.btRemove.PerformClick()
            ' After the confirmed removal, both the row and the list item are gone, leaving the
            ' original 5 items.
            Assert.Equal("0", Valor("SELECT COUNT(*) FROM `laudo_tensao_det` WHERE `descricao` = 'PARTI 37500'"))
            Assert.Equal(5, frm.ltTensao.Items.Count)
        Finally
            tmrSim.Dispose()
            ' The shared timer is restarted even on failure, since later code relies on message
            ' boxes being closed.
            tmrMensagens.Start()
            ' Rows are deleted in the same child-before-parent order as in Limpar.
            Executar("DELETE FROM `laudo_tensao_det` WHERE `id_laudo` IN (SELECT `id` FROM `laudo_tensao` WHERE `protocolo` = 37500)")
            Executar("DELETE FROM `laudo_tensao` WHERE `protocolo` = 37500")
            Executar("DELETE FROM `os_historico` WHERE `id_atendimento` = 37500")
            Executar("DELETE FROM `os` WHERE `id` = 37500")
            Executar("DELETE FROM `" & classPrincipal.strBD_Veiculos & "`.`colaborador` WHERE `id` = 37500")
        End Try
    End Sub

    <Fact>
    Public Sub RelatorioRessarcimento_SoProcedentesDoPeriodoEPendentes()
        CriarReclamacao()
        Executar("INSERT INTO `os` (`id`, `id_sub`, `id_uc`, `id_class_comercial`, `data`) VALUES (6000002, 2, 6001, '20.08', NOW()), (6000002, 3, 6001, '20.08', NOW())")
        ' Three sub-orders: 1 is procedente for 200 and unpaid, 2 is procedente for 80 and paid, 3
        ' is not procedente.
        Executar("INSERT INTO `laudo_dano_eletrico` (`protocolo`, `sub_protocolo`, `data`, `procedente`, `valor`, `data_ressarcimento`) VALUES " &
                 "(6000002, 1, '2031-06-10', 1, 200, NULL), (6000002, 2, '2031-06-11', 1, 80, '2031-06-20'), (6000002, 3, '2031-06-12', 0, 0, NULL)")
        Dim frm As New frmRelRessarcimento
        frm.Show()
        frm.dtpInicial.Value = #6/15/2031#
        ' An end date before the start date is refused with a message.
        frm.dtpFinal.Value = #6/1/2031#
        frm.btImprimir.PerformClick()
        Assert.Contains("anterior", lstMensagens.Last)
        frm.dtpInicial.Value = #6/1/2031#
        frm.dtpFinal.Value = #6/30/2031#
        frm.btImprimir.PerformClick()
        Dim strTodos As String = TextoRelatorio(Application.OpenForms.OfType(Of Apoio.UI.frmRelatorio).Last)
        Assert.Contains("CorpoModeloPaisagem", strTodos)
        ' Both procedente reports in the month count: 200 + 80 = 280. The non-procedente one adds
        ' nothing.
        Assert.Contains("total = 280,00", strTodos)
        frm.chkPendentes.Checked = True
        frm.btImprimir.PerformClick()
        ' Pending-only leaves out sub 2, which has a refund date, so the total is 200.
        Assert.Contains("total = 200,00", TextoRelatorio(Application.OpenForms.OfType(Of Apoio.UI.frmRelatorio).Last))
    End Sub

    <Fact>
    Public Sub CalculoRessarcimentoAtendimento_ListaOMesComTotal()
        ' June holds two rows, 12.5 and 7.5, one of them marked as sent. July holds 99.
        Executar("INSERT INTO `anexoiii_ressarcimento` (`anomes`, `id_consumidor`, `id_uc`, `sequencia_os`, `valor`, `protocolo`, `sub_protocolo`, `enviado`) VALUES " &
                 "(203106, 6001, 6001, 1, 12.5, 6000004, 1, 0), (203106, 6001, 6001, 2, 7.5, 6000004, 2, 1), (203107, 6001, 6001, 3, 99, 6000004, 3, 0)")
        Dim frm As New frmCalculoRessarcimentoAtendimento
        frm.Show()
        frm.dtpMesAno.Value = #6/1/2031#
        frm.btPesquisar.PerformClick()
        ' Both June rows count whatever their sent flag: 12.5 + 7.5 = 20.00. The July row is
        ' excluded.
        Assert.Equal("2 ressarcimento(s), total de 20,00", frm.lblTotal.Text)
        frm.dtpMesAno.Value = #8/1/2031#
        frm.btPesquisar.PerformClick()
        ' August has no rows, so the search reports that there is nothing to list.
        Assert.Contains("Não há ressarcimentos", lstMensagens.Last)
    End Sub

    <Fact>
    Public Sub VistoriaUnidadeConsumidora_ExigeResponsavelEGrava()
        CriarReclamacao()
        Executar("INSERT INTO `" & classPrincipal.strBD_Veiculos & "`.`colaborador` (`id`, `nome`) VALUES (6001, 'PARTI VISTORIADOR')")
        Dim frm As New frmDanoEletricoVistoriaAUnidadeConsumidora(6000002, 1)
        frm.Show()
        frm.txtObservacao.Text = "TOMADAS SEM ATERRAMENTO"
        frm.btSalvar.PerformClick()
        Assert.Contains("Responsável", lstMensagens.Last)
        ' The combo lists staff by name, so the exact name selects member 6001.
        frm.cmbResponsavel.SelectedIndex = frm.cmbResponsavel.FindStringExact("PARTI VISTORIADOR")
        frm.btSalvar.PerformClick()
        Assert.True(frm.IsDisposed)
        ' The responsible person is stored by name, not by id, together with the observation.
        Assert.Equal("PARTI VISTORIADOR|TOMADAS SEM ATERRAMENTO", Valor("SELECT CONCAT(`responsavel`, '|', `observacao`) FROM `vistoria_dano_eletrico` WHERE `protocolo` = 6000002"))
    End Sub

End Class

Imports System.Globalization
Imports System.Reflection

Imports System.Windows.Forms
Imports Xunit
Imports MelreLia
Imports Modulos

''' <summary>
''' The ombudsman jobs from the program's start: the test user 7000 logs in and opens "Controle de
''' Ouvidoria" from the main menu. Rows use ids 7000-7999; the complaints are those of origin 7000.
''' </summary>
Public Class OuvidoriaTests
    Implements IDisposable

    ''' <summary>
    ''' Collects the text of each message box the dialog timer closes, in the order they appeared.
    ''' Tests assert on it after Executar returns. xUnit builds a new instance for each test, so
    ''' each test starts with an empty list.
    ''' </summary>
    Private ReadOnly lstMensagens As New List(Of String)
    ''' <summary>
    ''' Subquery for the ids of the test complaints, those with origin 7000. Cleanup and assertions
    ''' use it with IN to reach rows that belong to those complaints.
    ''' </summary>
    Private Const SQL_RECLAMACOES As String = "(SELECT `id` FROM `ouvidoria` WHERE `id_ouvidoria_origem` = 7000)"

    ''' <summary>
    ''' xUnit runs the constructor before each test. It seeds the rows the screens need, all keyed
    ''' 7000. In the letter template, MySQL reads each doubled backslash as one, so the stored RTF
    ''' starts with {\rtf1.
    ''' </summary>
    Public Sub New()
        ' Removes whatever an interrupted earlier run left behind. Without this, the inserts that
        ' use the fixed id 7000 would meet existing rows.
        Dispose()
        For Each strSQL As String In {
            "INSERT INTO `usuarios` (`id`, `nome`, `login`, `senha`) VALUES (7000, 'Usuario Ouvidoria', 'teste_ouvidoria', SHA2('teste', 256))",
            "INSERT IGNORE INTO `configuracoes` (`nome`, `valor`) VALUES ('sistema.opcao.ouvidoria', 'True')",
            "INSERT INTO `ouvidoria_origem` (`id`, `descricao`) VALUES (7000, 'Origem J')",
            "INSERT INTO `classificacao_comercial` (`id`, `descricao`, `ouvidoria`) VALUES (7000, 'Reclamacao J', 1)",
            "INSERT INTO `consumidor` (`id`, `nome`) VALUES (7000, 'Consumidor J')",
            "INSERT INTO `ouvidoria_setor` (`id`, `descricao`) VALUES (7000, 'Setor J')",
            "INSERT INTO `ouvidoria_usuario_setor` (`id`, `id_ouvidoria_usuario`, `id_ouvidoria_setor`) VALUES (7000, 7000, 7000)",
            "INSERT INTO `modelos_cartas` (`id`, `descricao`, `id_modelos_cartas_tipos`, `descricao_modelos_cartas_tipos`, `modelo_rtf`) VALUES (7000, 'Carta J', 1, 'Ouvidoria', '{\\rtf1 Prezado consumidor J\\par}')"}
            ' Each seed must report success. The assertion message is the SQL itself, so a failing
            ' insert names itself.
            Assert.True(classMySQL.Executar(strSQL, False, False), strSQL)
        Next
    End Sub

    ''' <summary>
    ''' xUnit calls Dispose after each test, and the constructor calls it first. The results of
    ''' Executar are not checked, so deleting rows that are absent passes silently.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Each entry is a table name, a closing backtick, and the key column, spliced into "DELETE
        ' FROM `...` IN subquery". For example, the first entry yields DELETE FROM
        ' `ouvidoria_encaminhamento` WHERE `id_ouvidoria_controle_ouvidoria` IN (...). These child
        ' rows go first because the subquery finds them only while their `ouvidoria` rows still
        ' exist.
        For Each strTabela As String In {"ouvidoria_encaminhamento` WHERE `id_ouvidoria_controle_ouvidoria", "ouvidoria_controle` WHERE `id_ouvidoria", "ouvidoria_conclusao` WHERE `id_ouvidoria", "ouvidoria_os` WHERE `id_ouvidoria"}
            classMySQL.Executar("DELETE FROM `" & strTabela & "` IN " & SQL_RECLAMACOES, False, False)
        Next
        ' Then deletes the complaints and every seeded row. It also deletes rows the tests create:
        ' orders, order history, attendances and the uc of consumer 7000, the 20.16
        ' classification, and templates whose description starts with "Carta J".
        For Each strSQL As String In {"`ouvidoria` WHERE `id_ouvidoria_origem` = 7000", "`usuarios` WHERE `id` = 7000", "`configuracoes` WHERE `nome` = 'sistema.opcao.ouvidoria'",
                                      "`ouvidoria_origem` WHERE `id` = 7000", "`classificacao_comercial` WHERE `id` = 7000", "`consumidor` WHERE `id` = 7000",
                                      "`ouvidoria_setor` WHERE `id` = 7000", "`os_historico` WHERE `id_consumidor` = 7000", "`os` WHERE `id_consumidor` = 7000",
                                      "`atendimento_comercial` WHERE `id_consumidor` = 7000", "`uc` WHERE `id` = 7000", "`classificacao_comercial` WHERE `id` = '20.16' AND `descricao` = 'Reclamacao J ouvidoria'", "`ouvidoria_usuario_setor` WHERE `id` = 7000", "`modelos_cartas` WHERE `id` = 7000 OR `descricao` LIKE 'Carta J%'"}
            classMySQL.Executar("DELETE FROM " & strSQL, False, False)
        Next
    End Sub

    ''' <summary>
    ''' Starts the program under pt-BR (the dates the screens write and read are dd/MM/yyyy), logs in
    ''' as the test user and hands the main window to pPasso; closes it afterwards. A second timer
    ''' confirms the regional and service-point dialogs and closes each message box, keeping its text.
    ''' </summary>
    Private Sub Executar(ByVal pPasso As Action(Of frmPrincipal))
        ' Saved so the Finally block can restore it, keeping pt-BR from carrying over to later
        ' tests on this thread.
        Dim objCultura As CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
        ' An exception thrown inside a Tick handler would go to the program's message loop, not to
        ' the test. It is kept here and rethrown once the program has returned.
        Dim exErro As Exception = Nothing
        ' Windows Forms timers tick on the thread that runs the message loop. Both timers
        ' therefore fire only while ExecutarPrograma is running, including inside modal dialogs,
        ' which pump the same loop.
        Dim tmrLogin As New Timer With {.Interval = 100}
        Dim tmrDialogos As New Timer With {.Interval = 100}
        AddHandler tmrLogin.Tick, Sub()
                                      Dim oLogin As frmLogin = Application.OpenForms.OfType(Of frmLogin).FirstOrDefault
                                      If oLogin Is Nothing OrElse Not oLogin.Visible Then Exit Sub
                                      ' Stopped before acting, so the login and pPasso run once
                                      ' even though the steps keep pumping messages for a long
                                      ' time inside this tick.
                                      tmrLogin.Stop()
                                      oLogin.txtUsuario.Text = "teste_ouvidoria"
                                      oLogin.txtSenha.Text = "teste"
                                      oLogin.btEntrar.PerformClick()
                                      ' The click runs the login handler synchronously, so the
                                      ' main window is expected to be open exactly once by now.
                                      Dim oPrincipal As frmPrincipal = Application.OpenForms.OfType(Of frmPrincipal).Single
                                      Try
                                          pPasso(oPrincipal)
                                      Catch ex As Exception
                                          exErro = ex
                                      Finally
                                          ' Mono leaves the main window's owned screens open when it closes; a screen
                                          ' that refuses to close (an open attendance) is disposed.
                                          For Each f As Form In Application.OpenForms.Cast(Of Form).Reverse.ToList
                                              f.Close()
                                              f.Dispose()
                                          Next
                                      End Try
                                  End Sub
        AddHandler tmrDialogos.Tick, Sub()
                                         ' Also a copy, since closing a message box changes
                                         ' OpenForms during the loop. Regional and service-point
                                         ' prompts are accepted with whatever they preselect.
                                         For Each f As Form In Application.OpenForms.Cast(Of Form).ToList
                                             If TypeOf f Is frmSelecionarRegional Then CType(f, frmSelecionarRegional).btConfirmar.PerformClick()
                                             If TypeOf f Is frmSelecionaPostoAtendimento Then CType(f, frmSelecionaPostoAtendimento).btConfirmar.PerformClick()
                                             ' The Mono message box form is internal, so it is
                                             ' matched by its type name, and its private text
                                             ' field is read by reflection before the form is
                                             ' closed.
                                             If f.GetType.Name = "MessageBoxForm" Then
                                                 lstMensagens.Add(CStr(f.GetType.GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f)))
                                                 f.Close()
                                             End If
                                         Next
                                     End Sub
        Threading.Thread.CurrentThread.CurrentCulture = New CultureInfo("pt-BR")
        Try
            tmrLogin.Start()
            tmrDialogos.Start()
            ' Runs the program's start and message loop. Everything the test does happens inside
            ' the login timer's tick while this call runs.
            ExecutarPrograma()
        Finally
            tmrLogin.Dispose()
            tmrDialogos.Dispose()
            Threading.Thread.CurrentThread.CurrentCulture = objCultura
        End Try
        ' Rethrown only after the timers are disposed and the culture is restored, so an assertion
        ' that failed inside pPasso fails the test.
        If exErro IsNot Nothing Then Throw exErro
    End Sub

    ''' <summary>
    ''' Opens the control screen from the main menu; with pId, searches that complaint (by its protocol) and clicks its row.
    ''' </summary>
    Private Shared Function AbrirControle(ByVal pPrincipal As frmPrincipal, Optional ByVal pId As Long = 0) As frmControleOuvidoria
        ' PerformClick runs the menu handler synchronously. Single then requires exactly one
        ' control screen to be open.
        pPrincipal.MenuAtendimentoComercialControleDeOuvidoria.PerformClick()
        Dim oControle As frmControleOuvidoria = Application.OpenForms.OfType(Of frmControleOuvidoria).Single
        If pId > 0 Then
            ' Valor reads the protocol of the newest complaint of origin 7000. The callers create
            ' a single complaint before calling, so that is the complaint given as pId.
            oControle.txtCriterios.Text = Valor("`protocolo`")
            oControle.btPesquisa.PerformClick()
            ' Selecting a cell makes that row the current one, which the screen's buttons act on.
            ' Rows(0) throws if the search found nothing.
            oControle.dtgResultado.CurrentCell = oControle.dtgResultado.Rows(0).Cells(0)
        End If
        Return oControle
    End Function

    ''' <summary>
    ''' Reads one SQL expression from the complaint of origin 7000 with the highest id, which is the
    ''' one most recently inserted, and returns it as text.
    ''' </summary>
    Private Shared Function Valor(ByVal pSQL As String) As String
        Return CStr(classPrincipal.GetValorCampoTabela(pSQL, "`ouvidoria`", "`id_ouvidoria_origem` = 7000", "", False, "`id` DESC"))
    End Function

    ''' <summary>
    ''' A complaint of origin 7000 with its start movement, pending and not forwarded; returns its id.
    ''' </summary>
    Private Shared Function CriarReclamacao() As Long
        ' Inserts a complaint with protocol 70000000000001/1, statuses Incluído/PE/ND, and a
        ' deadline 15 days ahead. The id comes from the database.
        classMySQL.Executar("INSERT INTO `ouvidoria` (`protocolo`, `protocolo_sub`, `id_ouvidoria_origem`, `id_consumidor`, `nome_consumidor`, `relato`, `status`, `status_sub`, `status_enc`, `data_prazo`) " &
                            "VALUES (70000000000001, 1, 7000, 7000, 'Consumidor J', 'Relato J', 'Incluído', 'PE', 'ND', NOW() + INTERVAL 15 DAY)", False, False)
        ' Reads the new id back as the newest row of origin 7000.
        Dim lngId As Long = CLng(Valor("`id`"))
        ' Movement type 1 (INÍCIO). The other tests attach forwarding rows to the control rows of
        ' the complaint, so this row is what they hang on.
        classMySQL.Executar("INSERT INTO `ouvidoria_controle` (`id_ouvidoria`, `id_ouvidoria_controle_tipos`, `descricao_ouvidoria_controle_tipos`, `motivo`) VALUES (" & lngId & ", 1, 'INÍCIO', 'INICIO DO PROCESSO DE OUVIDORIA')", False, False)
        Return lngId
    End Function

    ''' <summary>
    ''' Covers the whole path through the screens: register a complaint without a level-one
    ''' protocol, forward it, have the notification shown, and answer the forwarding.
    ''' </summary>
    <Fact>
    Public Sub RegistraEncaminhaNotificaERespondeAReclamacao()
        Dim strAviso As String = ""
        Dim strLinha As String = ""
        Executar(Sub(oPrincipal)
                     Dim oControle As frmControleOuvidoria = AbrirControle(oPrincipal)
                     oControle.btNova.PerformClick()
                     Dim oReclamacao As frmReclamacaoOuvidoria = Application.OpenForms.OfType(Of frmReclamacaoOuvidoria).Single
                     ' The stored complaint keeps `protocolo_nivel_um` = 0, as the assertions
                     ' check.
                     oReclamacao.rbtSemProtocoloNivelUm.Checked = True
                     oReclamacao.cmbClassificacaoComercial.SelectedIndex = oReclamacao.cmbClassificacaoComercial.FindString("7000 - ")
                     oReclamacao.LocalizarConsumidor(7000)
                     ' Selected again after the consumer lookup, so the saved classification is
                     ' 7000 whatever the lookup did to the list. The saved classification is
                     ' checked afterwards.
                     oReclamacao.cmbClassificacaoComercial.SelectedIndex = oReclamacao.cmbClassificacaoComercial.FindString("7000 - ")
                     oReclamacao.rbtFeitoPorTelefone.Checked = True
                     oReclamacao.txtFeitoPorTelefone.Text = "4899990000"
                     ' This save gives the first message. The complaint form is disposed and a
                     ' forwarding screen opens with a preset observation.
                     oReclamacao.tsbSalvar.PerformClick()

                     ' Picked by its owner, the control screen, to tell it apart from any other
                     ' forwarding screen.
                     Dim oEncaminhamento = Application.OpenForms.OfType(Of frmReclamacaoOuvidoriaEncaminhamento).Single(Function(f) f.Owner Is oControle)
                     Assert.True(oReclamacao.IsDisposed)
                     Assert.Equal("ABRIR RECLAMAÇÃO NÍVEL UM.", oEncaminhamento.txtObservacao.Text)
                     ' Saving with no sector and no user is rejected, which gives the second
                     ' message. With the sector and the first listed user chosen, the next save
                     ' gives the third message and closes the screen.
                     oEncaminhamento.tsbSalvar.PerformClick()
                     oEncaminhamento.cmbSetor.SelectedIndex = oEncaminhamento.cmbSetor.FindStringExact("Setor J")
                     oEncaminhamento.cmbUsuario.SelectedIndex = 0
                     oEncaminhamento.tsbSalvar.PerformClick()
                     Assert.True(oEncaminhamento.IsDisposed)
                     ' The last grid row holds the new complaint. Its consumer and forwarding
                     ' status are expected to be "Consumidor J|PE".
                     strLinha = oControle.dtgResultado.Rows(oControle.dtgResultado.RowCount - 1).Cells("Consumidor").Value & "|" & oControle.dtgResultado.Rows(oControle.dtgResultado.RowCount - 1).Cells("Enc.").Value

                     ' The main window's timer shows the forwarded user the notification.
                     Dim oNotificacao As classNotificacaoOuvidoria = EsperarNotificacao(oPrincipal)
                     ' The first child control of the notification carries the notice text:
                     ' recipient, sector and protocol/sub.
                     strAviso = oNotificacao.Controls(0).Text
                     ' Closing the notification counts a notification on the forwardings it
                     ' listed. The assertions expect `quantidade_notificacao` = 1.
                     oNotificacao.Close()

                     ' The user answers the forwarding from the control screen.
                     oControle.dtgResultado.CurrentCell = oControle.dtgResultado.Rows(oControle.dtgResultado.RowCount - 1).Cells(0)
                     ' Forwarding the complaint again from the control screen opens the screen in
                     ' answer mode, with the sector already set.
                     oControle.btEncaminhar.PerformClick()
                     oEncaminhamento = Application.OpenForms.OfType(Of frmReclamacaoOuvidoriaEncaminhamento).Single(Function(f) f.Visible)
                     Assert.Equal("Setor J", oEncaminhamento.cmbSetor.Text)
                     oEncaminhamento.txtResposta.Text = "Resposta J"
                     ' This answer is the fourth message. It records an ANÁLISE movement (type 6)
                     ' with the answer text and sets the forwarding's `data_termino`.
                     oEncaminhamento.tsbSalvar.PerformClick()
                 End Sub)
        Assert.Equal("Consumidor J|PE", strLinha)
        Assert.Contains("Para:Usuario Ouvidoria" & vbCrLf & "Setor:Setor J" & vbCrLf & "Protocolo:" & Valor("`protocolo`") & "/1", strAviso)
        Assert.Equal("Incluído|PE|ND|0|7000|7000|Telefone|4899990000", Valor("CONCAT_WS('|', `status`, `status_sub`, `status_enc`, `protocolo_nivel_um`, `id_consumidor`, `id_classificacao_comercial`, `descricao_ouvidoria_forma`, `forma_telefone`)"))
        ' The forwarding is joined to its control row. Control type 1 shows that it hangs on the
        ' start movement, and the last field is 1 once the answer set `data_termino`.
        Assert.Equal("1|Setor J|Usuario Ouvidoria|1|1", CStr(classPrincipal.GetValorCampoTabela("CONCAT_WS('|', `c`.`id_ouvidoria_controle_tipos`, `e`.`descricao_ouvidoria_setor`, `e`.`descricao_ouvidoria_usuario`, `e`.`quantidade_notificacao`, `e`.`data_termino` IS NOT NULL)",
                                                                                       "`ouvidoria_encaminhamento` `e`, `ouvidoria_controle` `c`", "`c`.`id` = `e`.`id_ouvidoria_controle` AND `e`.`id_ouvidoria_controle_ouvidoria` IN " & SQL_RECLAMACOES, "", False, "")))
        Assert.Equal("ANÁLISE|Resposta J", CStr(classPrincipal.GetValorCampoTabela("CONCAT_WS('|', `descricao_ouvidoria_controle_tipos`, `motivo`)", "`ouvidoria_controle`", "`id_ouvidoria_controle_tipos` = 6 AND `id_ouvidoria` IN " & SQL_RECLAMACOES, "", False, "")))
        ' In order: complaint saved, forwarding rejected, forwarding saved, answer saved.
        Assert.Equal({"O registro da Ouvidoria foi gravado com sucesso!", "Informe o setor e o usuário do encaminhamento!", "O encaminhamento da Ouvidoria foi gravado com sucesso!", "O encaminhamento da Ouvidoria foi gravado com sucesso!"}, lstMensagens.ToArray)
    End Sub

    ''' <summary>
    ''' Lets the main window's timer open the notification and stops the timer; returns the notification.
    ''' </summary>
    Private Shared Function EsperarNotificacao(ByVal pPrincipal As frmPrincipal) As classNotificacaoOuvidoria
        ' A short interval lets the main window's timer fire soon. Because this code runs inside a
        ' tick on the UI thread, DoEvents is what lets that timer run at all.
        pPrincipal.TimerNotificacaoOuvidoria.Interval = 50
        Dim oNotificacao As classNotificacaoOuvidoria = Nothing
        ' Gives up after 10 seconds and returns Nothing. The caller then fails when it uses the
        ' result.
        Dim dtmFim As Date = Now.AddSeconds(10)
        Do While oNotificacao Is Nothing AndAlso Now < dtmFim
            Application.DoEvents()
            oNotificacao = Application.OpenForms.OfType(Of classNotificacaoOuvidoria).FirstOrDefault
        Loop
        ' Disabled so that no further notification opens during the rest of the test.
        pPrincipal.TimerNotificacaoOuvidoria.Enabled = False
        Return oNotificacao
    End Function

    ''' <summary>
    ''' Only forwardings the notification listed when it opened are counted when it closes.
    ''' </summary>
    <Fact>
    Public Sub FecharANotificacaoAdiaSoOsEncaminhamentosListados()
        ' A complaint of origin 7000, pending, forwarded to the test user and sector.
        Dim Encaminhar As Action = Sub()
                                       Dim lngId As Long = CriarReclamacao()
                                       classMySQL.Executar("UPDATE `ouvidoria` SET `status_enc` = 'PE' WHERE `id` = " & lngId, False, False)
                                       ' One forwarding row for each control row of the complaint.
                                       ' CriarReclamacao makes one control row, so this adds one
                                       ' forwarding to the test user and sector.
                                       classMySQL.Executar("INSERT INTO `ouvidoria_encaminhamento` (`id_ouvidoria_controle`, `id_ouvidoria_controle_ouvidoria`, `id_ouvidoria_setor`, `id_ouvidoria_usuario`) " &
                                                           "SELECT `id`, `id_ouvidoria`, 7000, 7000 FROM `ouvidoria_controle` WHERE `id_ouvidoria` = " & lngId, False, False)
                                   End Sub
        ' Exists before the program starts, so the notification lists it.
        Encaminhar()
        Executar(Sub(oPrincipal)
                     Dim oNotificacao As classNotificacaoOuvidoria = EsperarNotificacao(oPrincipal)
                     ' A forwarding made while the notification is open is not in it.
                     Encaminhar()
                     oNotificacao.Close()
                 End Sub)
        ' Ordered by id: the first forwarding was listed and is counted 1, the second stays 0.
        Assert.Equal("1|0", CStr(classPrincipal.GetValorCampoTabela("GROUP_CONCAT(`quantidade_notificacao` ORDER BY `id` SEPARATOR '|')", "`ouvidoria_encaminhamento`", "`id_ouvidoria_controle_ouvidoria` IN " & SQL_RECLAMACOES, "", False, "")))
    End Sub

    <Fact>
    Public Sub ConcluiComACartaDoModelo()
        ' The complaint gets a forwarding with an observation, an ANÁLISE answer, and a forwarding
        ' of that answer with no answer of its own.
        Dim lngId As Long = CriarReclamacao()
        Dim strTextos As String = ""
        classMySQL.Executar("INSERT INTO `ouvidoria_encaminhamento` (`id_ouvidoria_controle`, `id_ouvidoria_controle_ouvidoria`, `descricao_ouvidoria_setor`, `descricao_ouvidoria_usuario`, `observacao`) " &
                            "SELECT `id`, `id_ouvidoria`, 'Setor J', 'Usuario Ouvidoria', 'Obs J' FROM `ouvidoria_controle` WHERE `id_ouvidoria` = " & lngId, False, False)
        classMySQL.Executar("INSERT INTO `ouvidoria_controle` (`id_ouvidoria`, `id_ouvidoria_controle_tipos`, `descricao_ouvidoria_controle_tipos`, `motivo`) VALUES (" & lngId & ", 6, 'ANÁLISE', 'Resposta J')", False, False)
        ' The answer is forwarded again, and that forwarding has no answer yet.
        classMySQL.Executar("INSERT INTO `ouvidoria_encaminhamento` (`id_ouvidoria_controle`, `id_ouvidoria_controle_ouvidoria`, `descricao_ouvidoria_setor`) " &
                            "SELECT `id`, `id_ouvidoria`, 'Setor J' FROM `ouvidoria_controle` WHERE `id_ouvidoria_controle_tipos` = 6 AND `id_ouvidoria` = " & lngId, False, False)
        Executar(Sub(oPrincipal)
                     Dim oControle As frmControleOuvidoria = AbrirControle(oPrincipal, lngId)
                     oControle.btConcluir.PerformClick()
                     Dim oConclusao = Application.OpenForms.OfType(Of frmReclamacaoOuvidoriaConclusao).Single
                     ' The conclusion screen shows the forwarding history and the analysis
                     ' history. The answer-less forwarding appears as a final block with empty
                     ' type and text, as the EndsWith assertion checks.
                     strTextos = oConclusao.txtEncaminhamento.Text & "|" & oConclusao.txtAnalise.Text
                     oConclusao.cmbModelos.SelectedIndex = oConclusao.cmbModelos.FindStringExact("Carta J")
                     ' Inserts the chosen template's RTF into the conclusion text.
                     oConclusao.btnInsereModelosCartas.PerformClick()
                     oConclusao.rbtProcedente.Checked = True
                     oConclusao.tsbConcluir.PerformClick()
                     ' A completed conclusion disables the button, so the complaint can't be
                     ' concluded twice.
                     Assert.False(oConclusao.tsbConcluir.Enabled)
                 End Sub)
        Assert.Contains("Setor: Setor J. Usuário: Usuario Ouvidoria." & vbCrLf & "Observação: Obs J" & vbCrLf & "=============", strTextos)
        Assert.Contains("Tipo: ANÁLISE." & vbCrLf & "Texto: Resposta J", strTextos)
        Assert.EndsWith("Tipo: ." & vbCrLf & "Texto: ", strTextos)
        ' Statuses Concluído/EC/EC, procedente 1, and a conclusion holding the template's RTF.
        ' (?s) lets .* cross line breaks inside the RTF.
        Assert.Matches("(?s)^Concluído\|EC\|EC\|1\|\{\\rtf.*Prezado consumidor J", Valor("CONCAT_WS('|', `status`, `status_sub`, `status_enc`, `procedente`, `conclusao`)"))
        Assert.Contains("Prezado consumidor J", CStr(classPrincipal.GetValorCampoTabela("`conclusao`", "`ouvidoria_conclusao`", "`id_ouvidoria` = " & lngId, "", False, "")))
        ' Concluding adds a movement of type 2 (CONCLUSÃO).
        Assert.Equal("CONCLUSÃO|TÉRMINO DO PROCESSO DE OUVIDORIA", CStr(classPrincipal.GetValorCampoTabela("CONCAT_WS('|', `descricao_ouvidoria_controle_tipos`, `motivo`)", "`ouvidoria_controle`", "`id_ouvidoria_controle_tipos` = 2 AND `id_ouvidoria` = " & lngId, "", False, "")))
        Assert.Equal({"O registro da Conclusão foi gravado com sucesso!"}, lstMensagens.ToArray)
    End Sub

    <Fact>
    Public Sub CancelaEOControleListaPorSituacaoSoParaConsulta()
        Dim lngId As Long = CriarReclamacao()
        Dim strListas As String = ""
        Dim strBotoes As String = ""
        Executar(Sub(oPrincipal)
                     Dim oControle As frmControleOuvidoria = AbrirControle(oPrincipal, lngId)
                     oControle.btConcluir.PerformClick()
                     Dim oCancelamento = Application.OpenForms.OfType(Of frmReclamacaoOuvidoriaConclusao).Single
                     ' Cancelling from the conclusion screen marks the complaint as cancelled and
                     ' adds a CANCELAMENTO movement (type 3).
                     oCancelamento.tsbCancelar.PerformClick()
                     oCancelamento.Close()
                     ' Each change of the situation filter requeries the grid, which is read right
                     ' away. The cancelled complaint appears only under the last two of the four
                     ' situations, giving "0;0;1;1;".
                     For intSituacao As Integer = 0 To 3
                         oControle.cmbSituacao.SelectedIndex = intSituacao
                         strListas &= oControle.dtgResultado.RowCount & ";"
                     Next
                     oControle.btAbrir.PerformClick()
                     Dim oReclamacao = Application.OpenForms.OfType(Of frmReclamacaoOuvidoria).Single
                     oControle.btConcluir.PerformClick()
                     Dim oConclusao = Application.OpenForms.OfType(Of frmReclamacaoOuvidoriaConclusao).Single
                     ' For a cancelled complaint, the opened complaint form and a reopened
                     ' conclusion screen are for reading only: all three buttons are disabled.
                     strBotoes = oReclamacao.tsbSalvar.Enabled & "|" & oConclusao.tsbConcluir.Enabled & "|" & oConclusao.tsbCancelar.Enabled
                 End Sub)
        Assert.Equal("0;0;1;1;", strListas)
        Assert.Equal("False|False|False", strBotoes)
        Assert.Equal("Cancelado|CA|0", Valor("CONCAT_WS('|', `status`, `status_sub`, `procedente`)"))
        Assert.Equal("CANCELAMENTO", CStr(classPrincipal.GetValorCampoTabela("`descricao_ouvidoria_controle_tipos`", "`ouvidoria_controle`", "`id_ouvidoria_controle_tipos` = 3 AND `id_ouvidoria` = " & lngId, "", False, "")))
    End Sub

    <Fact>
    Public Sub ComProtocoloExigeAOrdemEPrazoAte15Dias()
        Dim strDados As String = ""
        ' An order for consumer 7000 with sequence 7000, protocol 7000000/1, and classification
        ' 7000. The lookup below loads the complaint's data from it.
        classMySQL.Executar("INSERT INTO `os` (`sequencia_os`, `id`, `id_sub`, `id_consumidor`, `id_class_comercial`, `descr_class_comercial`, `historico`, `status`, `data`) " &
                            "VALUES (7000, 7000000, 1, 7000, '7000', 'Reclamacao J', 'Historico J', 'Pendente', NOW())", False, False)
        Try
            Executar(Sub(oPrincipal)
                         AbrirControle(oPrincipal).btNova.PerformClick()
                         Dim oReclamacao As frmReclamacaoOuvidoria = Application.OpenForms.OfType(Of frmReclamacaoOuvidoria).Single
                         oReclamacao.cmbOrigem.SelectedIndex = oReclamacao.cmbOrigem.FindStringExact("Origem J")
                         oReclamacao.txtReclamacao.Text = "Relato J"
                         ' Saving with only origin and text is rejected with the required-fields
                         ' message.
                         oReclamacao.tsbSalvar.PerformClick()
                         ' Loads the order inserted above, filling in the consumer name,
                         ' classification and history that are captured next.
                         oReclamacao.LocalizarAtendimentoComercial(7000)
                         strDados = oReclamacao.txtNomeConsumidor.Text & "|" & oReclamacao.txtOSIdClassComercial.Text & "|" & oReclamacao.txtOSReclamacao.Text
                         ' A deadline of 16 days is rejected (second message). The 15-day deadline
                         ' is accepted, and that save gives the third message.
                         oReclamacao.dtpPrazo.Value = Now.AddDays(16)
                         oReclamacao.tsbSalvar.PerformClick()
                         oReclamacao.dtpPrazo.Value = Now.AddDays(15)
                         oReclamacao.tsbSalvar.PerformClick()
                         ' Unlike a complaint without a level-one protocol, this save opens no
                         ' forwarding screen.
                         Assert.Empty(Application.OpenForms.OfType(Of frmReclamacaoOuvidoriaEncaminhamento))
                     End Sub)
        Finally
            classMySQL.Executar("DELETE FROM `os` WHERE `sequencia_os` = 7000", False, False)
        End Try
        Assert.Equal("Consumidor J|7000|Historico J", strDados)
        Assert.Equal(3, lstMensagens.Count)
        Assert.StartsWith("Informe os campos obrigatórios:", lstMensagens(0))
        Assert.EndsWith("não pode ser superior a 15 dias!", lstMensagens(1))
        Assert.Equal("1|Relato J|Origem J|7000", Valor("CONCAT_WS('|', `protocolo_nivel_um`, `relato`, `descricao_ouvidoria_origem`, `id_consumidor`)"))
        ' The complaint is linked to the order through its sequence, protocol and sub.
        Assert.Equal("7000|7000000|1", CStr(classPrincipal.GetValorCampoTabela("CONCAT_WS('|', `os_sequencia`, `os_protocolo`, `os_protocolo_sub`)", "`ouvidoria_os`", "`id_ouvidoria` IN " & SQL_RECLAMACOES, "", False, "")))
    End Sub

    <Fact>
    Public Sub CadastraEAlteraModeloDeCarta()
        Dim strLista As String = ""
        Executar(Sub(oPrincipal)
                     oPrincipal.ModelosCartasToolStripMenuItem.PerformClick()
                     Dim oCadastro = Application.OpenForms.OfType(Of Cadastro.UI.frmCadastroModeloCarta).Single
                     ' Empty save, rejected with the required-fields message.
                     oCadastro.tsbSalvar.PerformClick()
                     oCadastro.txtDescricao.Text = "Carta J nova"
                     oCadastro.cmbTipo.SelectedIndex = oCadastro.cmbTipo.FindStringExact("Ouvidoria")
                     oCadastro.richtbModelo.Text = "Texto J"
                     oCadastro.tsbSalvar.PerformClick()
                     Dim intLinha As Integer = oCadastro.dtgModelos.Rows.Cast(Of DataGridViewRow).First(Function(r) r.Cells("Descrição").Value = "Carta J nova").Index
                     ' DataGridView has no public way to raise CellClick, so the protected
                     ' OnCellClick is invoked by reflection. The form's handler then loads that
                     ' row into the fields.
                     GetType(DataGridView).GetMethod("OnCellClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(oCadastro.dtgModelos, {New DataGridViewCellEventArgs(0, intLinha)})
                     strLista = oCadastro.txtDescricao.Text & "|" & oCadastro.cmbTipo.Text & "|" & oCadastro.richtbModelo.Text.Trim & "|" & oCadastro.tsbExcluir.Enabled
                     oCadastro.txtDescricao.Text = "Carta J alterada"
                     ' Saving with a new description changes the same row. No row named "Carta J
                     ' nova" remains, and the updated row keeps its type and text.
                     oCadastro.tsbSalvar.PerformClick()
                 End Sub)
        Assert.Equal("Carta J nova|Ouvidoria|Texto J|True", strLista)
        Assert.StartsWith("Informe os campos obrigatórios:", lstMensagens(0))
        Assert.Equal("Ouvidoria|1", CStr(classPrincipal.GetValorCampoTabela("CONCAT_WS('|', `descricao_modelos_cartas_tipos`, `modelo_rtf` LIKE '%Texto J%')", "`modelos_cartas`", "`descricao` = 'Carta J alterada'", "", False, "")))
        Assert.Equal(0, CInt(classPrincipal.GetValorCampoTabela("COUNT(*)", "`modelos_cartas`", "`descricao` = 'Carta J nova'", 0, False, "")))
    End Sub

    <Fact>
    Public Sub AtendimentoComercialAbreAReclamacaoSobreAOrdemAberta()
        Dim strDados As String = ""
        ' A classification with id 20.16 and the ombudsman flag, plus a uc of consumer 7000 for
        ' the attendance search to find.
        classMySQL.Executar("INSERT INTO `classificacao_comercial` (`id`, `descricao`, `ouvidoria`) VALUES ('20.16', 'Reclamacao J ouvidoria', 1)", False, False)
        classMySQL.Executar("INSERT INTO `uc` (`id`, `id_consumidor`, `nome`, `zlc`, `regiao`, `situacao`) VALUES (7000, 7000, 'Consumidor J', '00101007000', 'U', 'L')", False, False)
        Executar(Sub(oPrincipal)
                     oPrincipal.MenuAtendimentoComercialAtendimento.PerformClick()
                     Dim oAtendimento As frmAtendimentoComercial = Application.OpenForms.OfType(Of frmAtendimentoComercial).Single
                     ' Searches by the uc id and selects the result before the attendance starts.
                     oAtendimento.Pesquisar(7000, "`id_uc`", True)
                     oAtendimento.SelecionarResultado()
                     oAtendimento.btIniciarAtendimento.PerformClick()
                     ' The complaint form opens already filled with the consumer and
                     ' classification 20.16, with saving enabled.
                     oAtendimento.mnuReclamacao2016.PerformClick()
                     Dim oReclamacao As frmReclamacaoOuvidoria = Application.OpenForms.OfType(Of frmReclamacaoOuvidoria).Single
                     strDados = oReclamacao.txtNomeConsumidor.Text & "|" & oReclamacao.txtOSIdClassComercial.Text & "|" & oReclamacao.tsbSalvar.Enabled
                     oReclamacao.cmbOrigem.SelectedIndex = oReclamacao.cmbOrigem.FindStringExact("Origem J")
                     oReclamacao.txtReclamacao.Text = "Relato J"
                     oReclamacao.tsbSalvar.PerformClick()
                     ' The form is disposed after saving, and the only message is the save
                     ' message.
                     Assert.True(oReclamacao.IsDisposed)
                     ' Ends the attendance. The attendance and order rows of consumer 7000 are
                     ' removed by Dispose.
                     oAtendimento.btFinalizarAtendimento.PerformClick()
                 End Sub)
        Assert.Equal("Consumidor J|20.16|True", strDados)
        Assert.Equal({"O registro da Ouvidoria foi gravado com sucesso!"}, lstMensagens.ToArray)
        Assert.Equal("1|20.16|Relato J", Valor("CONCAT_WS('|', `protocolo_nivel_um`, `id_classificacao_comercial`, `relato`)"))
        ' The complaint is linked to an order whose classification is 20.16.
        Assert.Equal("20.16", CStr(classPrincipal.GetValorCampoTabela("`os`.`id_class_comercial`", "`ouvidoria_os`, `os`", "`os`.`sequencia_os` = `ouvidoria_os`.`os_sequencia` AND `ouvidoria_os`.`id_ouvidoria` IN " & SQL_RECLAMACOES, "", False, "")))
    End Sub

End Class

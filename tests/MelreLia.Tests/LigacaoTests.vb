Imports System.Windows.Forms
Imports Xunit
Imports MelreLia
Imports Modulos

''' <summary>
''' Connection requests and changes, run from the program's start (Main, login admin) on
''' rows with ids 2000-2999. Message boxes are answered Yes (or OK) and their texts kept in Mensagens.
''' </summary>
Public Class LigacaoTests

    ''' <summary>
    ''' Filled by Responder with the text of each message box in the order the boxes appear. Tests
    ''' read its last entry, or search it, right after the click that should raise a box. xUnit
    ''' builds a new instance of the class for each test, so the list starts empty in every test.
    ''' </summary>
    Private Mensagens As New List(Of String)

    ''' <summary>Runs the program, logs in and hands the main window to pPasso; closes it after.</summary>
    Private Sub Executar(ByVal pPasso As Action(Of frmPrincipal))
        ' Set before the login click, so a later tick cannot log in a second time. The tick
        ' handler goes on running pPasso while the modal loops inside it keep processing timer
        ' messages.
        Dim blnFeito As Boolean = False
        ' These are Windows Forms timers, so their ticks run on the UI thread. They also run
        ' inside the program's own message loop and inside modal dialogs, and that is how dialogs
        ' raised during a step get answered.
        Dim tmrLogin As New Timer With {.Interval = 100}
        Dim tmrDialogos As New Timer With {.Interval = 100}
        AddHandler tmrLogin.Tick, Sub()
                                      Dim oLogin As frmLogin = Application.OpenForms.OfType(Of frmLogin).FirstOrDefault
                                      If blnFeito Or oLogin Is Nothing OrElse Not oLogin.Visible Then Exit Sub
                                      blnFeito = True
                                      oLogin.txtUsuario.Text = "admin"
                                      oLogin.txtSenha.Text = "admin"
                                      oLogin.btEntrar.PerformClick()
                                      ' Single throws unless exactly one main window is open after
                                      ' the login click, so a failed login stops the test here.
                                      Dim oPrincipal As frmPrincipal = Application.OpenForms.OfType(Of frmPrincipal).Single
                                      ' The Finally block closes the windows even when the step
                                      ' throws.
                                      Try
                                          pPasso(oPrincipal)
                                      Finally
                                          ' OpenForms is copied with ToList because closing a form
                                          ' changes that collection during the loop. The main
                                          ' window is left for last and closed after every other
                                          ' window.
                                          For Each f As Form In Application.OpenForms.Cast(Of Form).ToList
                                              If f IsNot oPrincipal AndAlso Not f.IsDisposed Then f.Close()
                                          Next
                                          oPrincipal.Close()
                                      End Try
                                  End Sub
        ' Each tick answers every blocking window then open. It confirms the regional and service
        ' point pickers with their defaults, answers message boxes through Responder, and fills
        ' and saves a modal voting place form that still has an empty place.
        AddHandler tmrDialogos.Tick, Sub()
                                         For Each f As Form In Application.OpenForms.Cast(Of Form).ToList
                                             If TypeOf f Is frmSelecionarRegional Then CType(f, frmSelecionarRegional).btConfirmar.PerformClick()
                                             If TypeOf f Is frmSelecionaPostoAtendimento Then CType(f, frmSelecionaPostoAtendimento).btConfirmar.PerformClick()
                                             ' Message boxes show up in OpenForms as forms whose
                                             ' type is named MessageBoxForm, so they are matched
                                             ' by that name.
                                             If f.GetType.Name = "MessageBoxForm" Then Responder(f)
                                             ' Because of the Modal check, the voting place screen
                                             ' opened from the menu is left for its own test to
                                             ' drive. Because of the empty-text check, a form
                                             ' already filled is not filled again on the next
                                             ' tick.
                                             If TypeOf f Is Cadastro.UI.frmCadastroLocalVotacao AndAlso f.Modal AndAlso CType(f, Cadastro.UI.frmCadastroLocalVotacao).txtLocal.Text = "" Then
                                                 CType(f, Cadastro.UI.frmCadastroLocalVotacao).txtLocal.Text = "ESCOLA PARTE E"
                                                 CType(f, Cadastro.UI.frmCadastroLocalVotacao).btSalvar.PerformClick()
                                             End If
                                         Next
                                     End Sub
        ' Both timers start before ExecutarPrograma, so their ticks fire inside its message loop.
        ' They are disposed only after it returns.
        tmrLogin.Start()
        tmrDialogos.Start()
        ExecutarPrograma()
        tmrLogin.Dispose()
        tmrDialogos.Dispose()
    End Sub

    ''' <summary>
    ''' Keeps the box's text, then presses its positive answer. If a box has none of those answers,
    ''' it is closed instead.
    ''' </summary>
    Private Sub Responder(ByVal pCaixa As Form)
        ' Reads the private field msgbox_text by reflection. If the type has no such field, the
        ' box's caption is kept instead.
        Dim fldTexto = pCaixa.GetType.GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        Mensagens.Add(If(fldTexto Is Nothing, pCaixa.Text, CStr(fldTexto.GetValue(pCaixa))))
        For Each bt As Button In pCaixa.Controls.OfType(Of Button)
            ' The ampersand is removed first because it marks a keyboard mnemonic. For example,
            ' "&Sim" becomes "Sim" and matches.
            If {"Yes", "Sim", "OK"}.Contains(bt.Text.Replace("&", "")) Then
                bt.PerformClick()
                Exit Sub
            End If
        Next
        pCaixa.Close()
    End Sub

    ''' <summary>Raises the control's KeyDown as a key press does.</summary>
    Private Shared Sub Tecla(ByVal pControle As Control, ByVal pTecla As Keys)
        ' OnKeyDown is protected, so it is called through reflection. Only the KeyDown handlers
        ' run; no KeyPress or KeyUp event is raised.
        GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(pControle, {New KeyEventArgs(pTecla)})
    End Sub

    ''' <summary>
    ''' Returns the first column of the result as text. The asserts compare against this string.
    ''' </summary>
    Private Shared Function Valor(ByVal pSQL As String) As String
        Return classMySQL.ExecutarParametros(pSQL).Fields(0).Value.ToString
    End Function

    ''' <summary>
    ''' Runs the commands one at a time in the order given. Limpar depends on that order.
    ''' </summary>
    Private Shared Sub Sql(ByVal ParamArray pComandos() As String)
        For Each strComando As String In pComandos
            classMySQL.ExecutarParametros(strComando)
        Next
    End Sub

    ''' <summary>
    ''' The customer service screen from the main menu, with the consumer (or unit) chosen from its
    ''' search and the attendance started, as a user opens the requests of this part.
    ''' </summary>
    Private Shared Function AbrirAtendimento(ByVal oPrincipal As frmPrincipal, ByVal pIdConsumidor As Integer, ByVal pIdUc As Integer) As frmAtendimentoComercial
        ' The main menu opens the service screen. Single requires that exactly one such screen is
        ' open.
        oPrincipal.MenuAtendimentoComercialAtendimento.PerformClick()
        Dim frmAtend As frmAtendimentoComercial = Application.OpenForms.OfType(Of frmAtendimentoComercial).Single
        ' Searches by unit id when pIdUc is above zero, and by consumer id otherwise. The column
        ' name is passed with its backquotes.
        If pIdUc > 0 Then frmAtend.Pesquisar(pIdUc, "`id_uc`", True) Else frmAtend.Pesquisar(pIdConsumidor, "`id_consumidor`", True)
        frmAtend.SelecionarResultado()
        frmAtend.btIniciarAtendimento.PerformClick()
        Return frmAtend
    End Function

    ''' <summary>The rows of the tests (ids and protocols 2001-2009), made again at each test start.</summary>
    Private Shared Sub Limpar()
        ' The protocol subquery is wrapped in the derived table `p` because MySQL does not allow a
        ' DELETE to read its own table in a direct subquery. carga_det is emptied before carga,
        ' since its subquery looks up ids in carga. The extra keys also clean rows made by the
        ' tests: street 37800, the consumer named 'PARTE RECLAMANTE', and carga_equipamento from
        ' 2001 upward with no upper bound.
        Sql("DELETE FROM `atendimento_comercial` WHERE `protocolo` IN (SELECT * FROM (SELECT `protocolo` FROM `atendimento_comercial` WHERE `protocolo` BETWEEN 2001 AND 2009 OR `id_uc` BETWEEN 2001 AND 2009 OR `id_consumidor` BETWEEN 2001 AND 2009) `p`)",
            "DELETE FROM `consumidor` WHERE `id` BETWEEN 2001 AND 2009 OR `nome` = 'PARTE RECLAMANTE'",
            "DELETE FROM `reclamante` WHERE `id` BETWEEN 2001 AND 2009", "DELETE FROM `uc` WHERE `id` BETWEEN 2001 AND 2009",
            "DELETE FROM `uc_auditoria` WHERE `id` BETWEEN 2001 AND 2009", "DELETE FROM `uc_nova_ligacao` WHERE `protocolo` BETWEEN 2001 AND 2009",
            "DELETE FROM `uc_transf` WHERE `id_uc` BETWEEN 2001 AND 2009", "DELETE FROM `os` WHERE `id` BETWEEN 2001 AND 2009 OR `id_uc` BETWEEN 2001 AND 2009 OR `id_consumidor` BETWEEN 2001 AND 2009",
            "DELETE FROM `os_historico` WHERE `id_atendimento` BETWEEN 2001 AND 2009 OR `id_uc` BETWEEN 2001 AND 2009 OR `id_consumidor` BETWEEN 2001 AND 2009",
            "DELETE FROM `carga_det` WHERE `id` IN (SELECT `id` FROM `carga` WHERE `id_uc` BETWEEN 2001 AND 2009 OR `id_consumidor` BETWEEN 2001 AND 2009 OR `id` BETWEEN 2001 AND 2009)",
            "DELETE FROM `carga` WHERE `id_uc` BETWEEN 2001 AND 2009 OR `id_consumidor` BETWEEN 2001 AND 2009 OR `id` BETWEEN 2001 AND 2009",
            "DELETE FROM `carga_equipamento` WHERE `id` >= 2001", "DELETE FROM `eleicao_local` WHERE `id_consumidor` BETWEEN 2001 AND 2009",
            "DELETE FROM `logra_rua` WHERE `id` IN (2001, 37800)", "DELETE FROM `cnae` WHERE `id` = 2001", "DELETE FROM `dia_vencimento` WHERE `id` = 2001",
            "DELETE FROM `carga_motivo` WHERE `id` = 2001", "DELETE FROM `medidor_motivo` WHERE `id` = 2001",
            "DELETE FROM `" & classPrincipal.strBD_FatWin & "`.`classe` WHERE `id` IN (2001, 2002)", "DELETE FROM `" & classPrincipal.strBD_FatWin & "`.`nf` WHERE `id` BETWEEN 2001 AND 2009")
    End Sub

    ''' <summary>Unit 2002 of consumer 2002 (holder), consumer 2003, class 2001, due day 10 and a load survey of 200 W.</summary>
    Private Shared Sub CriarUnidade()
        ' Limpar runs first, so the fixed ids below never collide with rows left by an earlier
        ' run. The survey line is 2 × 100 W = 200 W. The transfer screen shows this as "200,00"
        ' and the load survey screen as 200. The unit's due day is stored as 0.
        Limpar()
        Sql("INSERT INTO `consumidor` (`id`, `nome`, `cpf_cnpj`, `email`, `consreg_fatwin`) VALUES (2002, 'PARTE TITULAR ANTIGO', '222', 'antigo@parte.e', '2002'), (2003, 'PARTE TITULAR NOVO', '333', '', '0')",
            "INSERT INTO `uc` (`id`, `id_consumidor`, `nome`, `endereco`, `situacao`, `grupo`, `id_classe`, `dia_vencimento`, `unid_id_fatwin`, `id_medidor`, `tipo_fase`, `tipo_ligacao`, `regiao`) VALUES (2002, 2002, 'PARTE TITULAR ANTIGO', 'RUA PARTE E', 'L', 'B', 2001, 0, 2002, NULL, 'Monofásico', 'Aérea', 'Urbana')",
            "INSERT INTO `" & classPrincipal.strBD_FatWin & "`.`classe` (`id`, `codigo`, `descricao`) VALUES (2001, '2001', 'RESIDENCIAL PARTE E'), (2002, '2002', 'COMERCIAL PARTE E')",
            "INSERT INTO `dia_vencimento` (`id`, `dia`) VALUES (2001, 10)",
            "INSERT INTO `carga_equipamento` (`id`, `descricao`, `potencia`, `empresa`) VALUES (2001, 'PARTE E CHUVEIRO', 100, 1)",
            "INSERT INTO `carga` (`id`, `id_uc`, `data`, `responsavel`) VALUES (2002, 2002, NOW(), 'PARTE E')",
            "INSERT INTO `carga_det` (`id`, `id_equipamento`, `descricao`, `quantidade`, `potencia_unitario`, `potencia_total`) VALUES (2002, 2001, 'PARTE E CHUVEIRO', 2, 100, 200)")
    End Sub

    <Fact>
    Public Sub NovaLigacao_ReclamanteViraConsumidorEAbreAOSDaUnidadePedida()
        ' Inserts a claimant who is not yet a consumer, along with the street, class, due day and
        ' equipment that the screen will look up.
        Limpar()
        Sql("INSERT INTO `reclamante` (`id`, `nome`, `cpf_cnpj`, `rg`, `endereco`, `cidade`) VALUES (2001, 'PARTE RECLAMANTE', '111.222.333-44', 'RG2001', 'RUA DO RECLAMANTE', 'CIDADE E')",
            "INSERT INTO `logra_rua` (`id`, `descricao`, `cep`, `descricao_bairro`, `descricao_distrito`, `descricao_municipio`, `descricao_uf`) VALUES (2001, 'RUA PARTE E', '88000-000', 'CENTRO', 'SEDE', 'CIDADE E', 'SC')",
            "INSERT INTO `" & classPrincipal.strBD_FatWin & "`.`classe` (`id`, `codigo`, `descricao`) VALUES (2001, '2001', 'RESIDENCIAL PARTE E')",
            "INSERT INTO `dia_vencimento` (`id`, `dia`) VALUES (2001, 10)",
            "INSERT INTO `carga_equipamento` (`id`, `descricao`, `potencia`, `empresa`) VALUES (2001, 'PARTE E CHUVEIRO', 100, 1)")
        Dim frm As frmAtendimentoNovaLigacao = Nothing
        Dim strAntes As String = ""
        Try
            Executar(Sub(oPrincipal)
                         ' The screen is built directly with protocol "2001" and code "30.01". The
                         ' final query finds these as os id 2001 and in the os code list.
                         frm = New frmAtendimentoNovaLigacao("2001", "30.01", 0, 2001)
                         frm.Show(oPrincipal)
                         ' The first save, with nothing filled, must refuse. strAntes keeps the
                         ' message and the count of os 2001 at that moment, which is expected to
                         ' be 0.
                         frm.btSalvar.PerformClick()
                         strAntes = Mensagens.LastOrDefault & "|" & Valor("SELECT COUNT(*) FROM `os` WHERE `id` = 2001")
                         frm.LocalizarEnderecoUc(2001)
                         frm.txtNumeroUc.Text = "15"
                         frm.chkUsarEnderecoUc.Checked = True
                         ' Typing part of the description in lower case and pressing Enter must
                         ' resolve it to class 2001, 'RESIDENCIAL PARTE E'.
                         frm.cbClasse.Text = "parte e"
                         Tecla(frm.cbClasse, Keys.Enter)
                         frm.cbFase.SelectedIndex = 1
                         ' FindStringExact selects the entry "10" that comes from dia_vencimento
                         ' 2001.
                         frm.cbDataVencimento.SelectedIndex = frm.cbDataVencimento.FindStringExact("10")
                         frm.dtpDataAgendamentoVistoria.Checked = True
                         frm.TabControl1.SelectedTab = frm.tabCargaInstalada
                         frm.btCadastroCarga.PerformClick()
                         Dim frmCarga As frmLevantamentoCarga = Application.OpenForms.OfType(Of frmLevantamentoCarga).Single
                         frmCarga.lvEquip.Items.Cast(Of ListViewItem).Single(Function(i) i.SubItems(1).Text = "PARTE E CHUVEIRO").Selected = True
                         ' The key 4 on the selected shower line gives 4 × 100 W = 400 W. The
                         ' screen shows this as "400,00", and the os rows store it as 0.4.
                         Tecla(frmCarga.lvEquip, Keys.D4)
                         frmCarga.btSalvar.PerformClick()
                         strAntes &= "|" & frm.txtTotalCarga.Text
                         ' This second save is the one that must turn the claimant into a consumer
                         ' and open the order rows.
                         frm.btSalvar.PerformClick()
                     End Sub)
            ' GROUP_CONCAT lists each os row of protocol 2001 as code/unit/new-connection
            ' flag/sub_parent/load, ordered by id_sub. Two rows are expected: 30.01 with
            ' sub_parent 0, then 30.01.01 with sub_parent 1.
            Dim rs = classMySQL.ExecutarParametros("SELECT `u`.`id`, `u`.`endereco`, `u`.`numero_entrega`, `u`.`id_classe`, `c`.`nome`, GROUP_CONCAT(`os`.`id_class_comercial`, '/', `os`.`id_uc`, '/', `os`.`uc_nova_ligacao`, '/', `os`.`id_sub_parent`, '/', `os`.`carga` ORDER BY `os`.`id_sub`) AS `os` " &
                                                   "FROM `uc_nova_ligacao` `u` INNER JOIN `consumidor` `c` ON `c`.`id` = `u`.`id_consumidor` INNER JOIN `os` ON `os`.`id` = `u`.`protocolo` WHERE `u`.`protocolo` = 2001 GROUP BY `u`.`id`")
            Assert.StartsWith("Informe os campos obrigatórios:", strAntes)
            Assert.EndsWith("|0|400,00", strAntes)
            Dim strUc As String = rs.Fields("id").Value.ToString
            ' The unit code shown on the screen must equal the id stored in uc_nova_ligacao.
            Assert.Equal(strUc, frm.txtCodigoUC.Text)
            Assert.Equal("PARTE RECLAMANTE|RUA PARTE E|15|2001|30.01/" & strUc & "/1/0/0.4,30.01.01/" & strUc & "/1/1/0.4",
                         String.Join("|", rs.Fields("nome").Value, rs.Fields("endereco").Value, rs.Fields("numero_entrega").Value, rs.Fields("id_classe").Value, rs.Fields("os").Value))
        Finally
            ' Cleanup runs in Finally, so a failed assert leaves no rows in the 2001-2009 range
            ' behind.
            Limpar()
        End Try
    End Sub

    <Fact>
    Public Sub NovaLigacao_RegrasDaTela()
        ' Of the three invoices, only 2001 is unpaid and past due (it fell due 40 days ago). 2002
        ' is flagged 'P' and 2003 is not due until five days from now. The screen is expected to
        ' show quantity 1 and value 50,00.
        Limpar()
        Sql("INSERT INTO `consumidor` (`id`, `nome`, `cpf_cnpj`, `consreg_fatwin`) VALUES (2004, 'PARTE CONSUMIDOR', '444', '2004')",
            "INSERT INTO `cnae` (`id`, `codigo`, `descricao`) VALUES (2001, '4711-3/02', 'COMERCIO PARTE E')",
            "INSERT INTO `" & classPrincipal.strBD_FatWin & "`.`nf` (`id`, `cons_id`, `numnf`, `mesano`, `flgst`, `datavenc`, `datapag`, `valortot`) VALUES " &
            "(2001, 2004, 1, '01/2026', '', CURDATE() - INTERVAL 40 DAY, NULL, 50), (2002, 2004, 2, '02/2026', 'P', CURDATE() - INTERVAL 10 DAY, CURDATE(), 70), (2003, 2004, 3, '03/2026', '', CURDATE() + INTERVAL 5 DAY, NULL, 90)")
        Dim strRegras As String = ""
        Try
            Executar(Sub(oPrincipal)
                         Dim frmAtend As frmAtendimentoComercial = AbrirAtendimento(oPrincipal, 2004, 0)
                         frmAtend.mnuSolicitacaoServicos3001.PerformClick()
                         Dim frm As frmAtendimentoNovaLigacao = frmAtend.OwnedForms.OfType(Of frmAtendimentoNovaLigacao).Single
                         strRegras = frm.txtTipoSolicitante.Text & "|" & frm.txtQtdeFaturasAberto.Text & "|" & frm.txtTotalFaturaAberto.Text
                         frm.cbFase.SelectedIndex = 1
                         ' Phase index 1 is expected to offer the six connection options joined
                         ' here.
                         strRegras &= "|" & String.Join(",", frm.cbFaseLigacao.Items.Cast(Of String))
                         ' CNAE 2999 does not exist. Its id and code are expected to be empty,
                         ' which gives the empty field between the two separators in the expected
                         ' string.
                         frm.LocalizarCnae(2999)
                         strRegras &= "|" & frm.txtIdCnae.Text & frm.txtCodigoCnae.Text
                         frm.LocalizarCnae(2001)
                         strRegras &= "|" & frm.txtCodigoCnae.Text
                         ' Accepting the donation, ticking the kit and then refusing must leave
                         ' the kit disabled and unticked, giving "FalseFalse".
                         frm.rbDoacaoAceito.PerformClick()
                         frm.chkDoacaoKit.Checked = True
                         frm.rbDoacaoNaoAceito.PerformClick()
                         strRegras &= "|" & frm.chkDoacaoKit.Enabled & frm.chkDoacaoKit.Checked
                         ' No class matches "sem classe". The later save therefore stops on the
                         ' class message.
                         frm.cbClasse.Text = "sem classe"
                         Tecla(frm.cbClasse, Keys.Enter)
                         frm.txtLogradouroUc.Text = "RUA"
                         frm.txtNumeroUc.Text = "1"
                         frm.cbFase.SelectedIndex = 0
                         ' The "10" entry is added straight to the list, so index 0 holds a value
                         ' even though this test inserts no dia_vencimento row.
                         frm.cbDataVencimento.Items.Add("10")
                         frm.cbDataVencimento.SelectedIndex = 0
                         ' 31/02 is not a real date. Only the part of the message before "!" is
                         ' kept.
                         frm.txtDataNascimento.Text = "31/02/1980"
                         frm.btSalvar.PerformClick()
                         strRegras &= "|" & Mensagens.Last.Split("!"c)(0)
                         ' With a valid date, the next save gets past the date check and stops on
                         ' the missing class.
                         frm.txtDataNascimento.Text = "28/02/1980"
                         frm.btSalvar.PerformClick()
                         strRegras &= "|" & Mensagens.Last
                         ' Asking for documents before any save must be refused with a message.
                         frm.btDocumentos.PerformClick()
                         strRegras &= "|" & Mensagens.Last
                         frm.btCancelar.PerformClick()
                         ' Cancel must dispose the screen. The service rows of the protocol under
                         ' code 30.01 are expected to give the events I,F in sub-protocol order.
                         strRegras &= "|" & frm.IsDisposed & Valor("SELECT GROUP_CONCAT(`evento` ORDER BY `sub_protocolo`) FROM `atendimento_comercial` WHERE `protocolo` = " & frm.txtProtocolo.Text & " AND `codigo_classificacao_comercial` = '30.01'")
                     End Sub)
        Finally
            Limpar()
        End Try
        ' The assert runs after cleanup, since strRegras already holds everything that was read.
        Assert.Equal("Consumidor|1|50,00|ABN,ACN,BCN,AB,AC,BC||4711-3/02|FalseFalse|Data de nascimento inválida|Selecione a classe!|Salve a solicitação antes de imprimir os documentos!|TrueI,F", strRegras)
    End Sub

    <Fact>
    Public Sub TransfLigacao_PassaAUnidadeAoNovoTitularComLocalDeVotacaoEImprime()
        CriarUnidade()
        ' Street 37800 is the one the delivery address search must find. Limpar deletes it by that
        ' id.
        Sql("INSERT INTO `logra_rua` (`id`, `descricao`, `descricao_municipio`) VALUES (37800, 'RUA ENTREGA PARTE E', 'CIDADE E')")
        ' The expected debt is quantity 1 and value 50,00. The 50 equals invoice 2001's 30 plus
        ' invoice 2002's 20, while invoice 2003 (flag 'P', value 70) adds to neither figure.
        Sql("INSERT INTO `" & classPrincipal.strBD_FatWin & "`.`nf` (`id`, `unid_id`, `cons_id`, `flgst`, `datavenc`, `datapag`, `valortot`) VALUES " &
            "(2001, 2002, 2002, '', CURDATE() - INTERVAL 40 DAY, NULL, 30), (2002, 2002, 2002, 'R', CURDATE() - INTERVAL 70 DAY, CURDATE(), 20), (2003, 2002, 2002, 'P', CURDATE() - INTERVAL 10 DAY, CURDATE(), 70)")
        Dim strTela As String = ""
        Dim strRelatorios As String = ""
        Try
            Executar(Sub(oPrincipal)
                         ' These shared flags turn on the voting place step. They are switched
                         ' back off in Finally so that other tests do not see them.
                         classPrincipal.cooperativa = True
                         classPrincipal.cooperativa_localvotacao = True
                         Dim frmAtend As frmAtendimentoComercial = AbrirAtendimento(oPrincipal, 2002, 2002)
                         frmAtend.mnuSolicitacaoServicos301201.PerformClick()
                         Dim frm As frmTransfLigacao = frmAtend.OwnedForms.OfType(Of frmTransfLigacao).Single
                         ' The load list and total come from the 200 W survey made by
                         ' CriarUnidade.
                         strTela = frm.txtNomeConsAtual.Text & "|" & frm.txtQtdeDivida.Text & "|" & frm.txtValorDivida.Text & "|" & frm.lvCarga.Items.Count & "|" & frm.txtTotalCarga.Text
                         frm.LocalizarConsumidor(2003)
                         ' The new holder is chosen, but the due day is not, so this save must
                         ' stop on the due day message.
                         frm.btSalvar.PerformClick()
                         strTela &= "|" & Mensagens.Last
                         frm.cmbDiaVencimento.SelectedIndex = frm.cmbDiaVencimento.FindStringExact("10")
                         frm.cmbGrupo.SelectedIndex = 1
                         ' FindString matches the prefix "2002 - ". The chosen class is expected
                         ' to appear as "02002 / COMERCIAL PARTE E".
                         frm.cmbClasse.SelectedIndex = frm.cmbClasse.FindString("2002 - ")
                         frm.txtMotivo.Text = "VENDA DO IMOVEL"
                         frm.tabunid.SelectedTab = frm.TabDados
                         ' With delivery to the unit's own address unticked, the delivery address
                         ' comes from the search below. The search must store street 37800 in the
                         ' unit.
                         frm.chkEntrega.Checked = False
                         frm.btLocalizaEnderecoEntrega.PerformClick()
                         Dim frmPesquisa As Apoio.UI.frmPesquisaSimples = frm.OwnedForms.OfType(Of Apoio.UI.frmPesquisaSimples).Single
                         frmPesquisa.txtCriterios.Text = "rua entrega parte e"
                         frmPesquisa.btPesquisar.PerformClick()
                         frmPesquisa.RetornarResultado()
                         ' The dialog timer answers the modal voting place form raised during this
                         ' save with "ESCOLA PARTE E", the place that is asserted in
                         ' eleicao_local.
                         frm.btSalvar.PerformClick()
                         strTela &= "|" & frm.txtClasseTarifaria.Text & "|" & Mensagens.Find(Function(m) m.StartsWith("Transf"))
                         ' The two documents are shown, or (where the test host puts the program
                         ' elsewhere than its report files) named in the missing-file message.
                         strRelatorios = String.Join(",", Application.OpenForms.OfType(Of Apoio.UI.frmRelatorio).Select(Function(f) f.Text).
                                                              Concat(Mensagens.Where(Function(m) m.Contains(".rpt")).Select(Function(m) m.Split("`"c)(1))))
                     End Sub)
            Assert.Equal("PARTE TITULAR ANTIGO|1|50,00|1|200,00|Selecione o dia de vencimento da fatura!|02002 / COMERCIAL PARTE E|Transferência de titularidade salva!", strTela)
            Assert.Matches("^(Autorização de Transferência|RelAutorizacaoTransferencia.rpt),(Transferência de Titularidade|RelTransferenciaTitularidade.rpt)$", strRelatorios)
            ' The unit must now belong to consumer 2003 under class 2002 with due day 10. Its own
            ' address must be unchanged and the delivery street must be set.
            Assert.Equal("2003|PARTE TITULAR NOVO|10|2002|RUA PARTE E|37800|RUA ENTREGA PARTE E", Valor("SELECT CONCAT_WS('|', `id_consumidor`, `nome`, `dia_vencimento`, `id_classe`, `endereco`, `id_endereco_entrega`, `endereco_entrega`) FROM `uc` WHERE `id` = 2002"))
            ' The transfer order 30.12.01 must be Concluída. There must be two audit rows for unit
            ' 2002, one transfer row for consumer 2003, and the place saved through the dialog
            ' timer.
            Assert.Equal("Concluída|2|1|ESCOLA PARTE E", Valor("SELECT CONCAT_WS('|', `status`, (SELECT COUNT(*) FROM `uc_auditoria` WHERE `id` = 2002), (SELECT COUNT(*) FROM `uc_transf` WHERE `id_uc` = 2002 AND `id_consumidor` = 2003), " &
                                                             "(SELECT `local` FROM `eleicao_local` WHERE `id_consumidor` = 2003)) FROM `os` WHERE `id_uc` = 2002 AND `id_class_comercial` = '30.12.01'"))
        Finally
            classPrincipal.cooperativa = False
            classPrincipal.cooperativa_localvotacao = False
            Limpar()
        End Try
    End Sub

    <Fact>
    Public Sub LevantamentoCarga_DoMenuCadastraEquipamentoEGravaACarga()
        CriarUnidade()
        Dim strTela As String = ""
        Try
            Executar(Sub(oPrincipal)
                         oPrincipal.EquipamentosParaCargaInstaladaToolStripMenuItem.PerformClick()
                         Dim frm As frmLevantamentoCarga = Application.OpenForms.OfType(Of frmLevantamentoCarga).Single
                         ' Pressing Enter on the unit code loads the unit's name and its 200 W
                         ' survey.
                         frm.txtCodUC.Text = "2002"
                         Tecla(frm.txtCodUC, Keys.Enter)
                         strTela = frm.txtNomeUC.Text & "|" & frm.txtTotalW.Text
                         frm.btCadastrarEquipamento.PerformClick()
                         Dim frmEq As Cadastro.UI.frmCadastroEquipamento = Application.OpenForms.OfType(Of Cadastro.UI.frmCadastroEquipamento).Single
                         ' Saving an empty equipment form must be refused. Only the first line of
                         ' the message is kept.
                         frmEq.btSalvar.PerformClick()
                         strTela &= "|" & Mensagens.Last.Split(vbLf)(0).Trim
                         frmEq.txtDescricao.Text = "parte e forno"
                         frmEq.txtPotencia.Text = "1500"
                         frmEq.btSalvar.PerformClick()
                         frmEq.Close()
                         ' The saved equipment is listed in upper case, so the description is
                         ' compared as "PARTE E FORNO".
                         Dim itm As ListViewItem = frm.lvEquip.Items.Cast(Of ListViewItem).Single(Function(i) i.SubItems(1).Text = "PARTE E FORNO")
                         itm.Selected = True
                         ' The key 3 gives 3 × 1500 W = 4500 W. Adding the existing 200 W gives
                         ' the expected total of 4700.
                         Tecla(frm.lvEquip, Keys.D3)
                         strTela &= "|" & frm.txtTotalW.Text
                         frm.txtResponsavel.Clear()
                         ' With no person responsible, the save must leave the form open, so
                         ' IsDisposed is False. With the name filled, the next save closes it.
                         frm.btSalvar.PerformClick()
                         strTela &= "|" & frm.IsDisposed
                         frm.txtResponsavel.Text = "PARTE E"
                         frm.btSalvar.PerformClick()
                         strTela &= "|" & frm.IsDisposed
                     End Sub)
            Assert.Equal("PARTE TITULAR ANTIGO|200|Informe os campos obrigatórios:|4700|False|True", strTela)
            ' The equipment created here is expected to have empresa 0. The survey lines, ordered
            ' by total, must be 2 × 100 = 200.00 and 3 × 1500 = 4500.00.
            Assert.Equal("0|2:200.00,3:4500.00", Valor("SELECT CONCAT((SELECT `empresa` FROM `carga_equipamento` WHERE `descricao` = 'PARTE E FORNO'), '|', GROUP_CONCAT(`quantidade`, ':', `potencia_total` ORDER BY `potencia_total`)) FROM `carga_det` WHERE `id` = 2002"))
        Finally
            Limpar()
        End Try
    End Sub

    <Fact>
    Public Sub LocalVotacao_DoMenuCadastraOLocalDoConsumidor()
        CriarUnidade()
        Dim strTela As String = ""
        Try
            Executar(Sub(oPrincipal)
                         oPrincipal.LocalVotacaoToolStripMenuItem.PerformClick()
                         Dim frm As Cadastro.UI.frmCadastroLocalVotacao = Application.OpenForms.OfType(Of Cadastro.UI.frmCadastroLocalVotacao).Single
                         frm.txtLocal.Text = "SALAO PARTE E"
                         frm.btSalvar.PerformClick()
                         ' The second line of the required-fields message names the missing
                         ' consumer.
                         strTela = Mensagens.Last.Split(vbLf)(1).Trim
                         frm.LocalizarConsumidor(2003)
                         frm.btSalvar.PerformClick()
                         ' Counts the list rows of consumer 2003. One row is expected after the
                         ' save.
                         strTela &= "|" & frm.txtNomeConsumidor.Text & "|" & frm.lvLocais.Items.Cast(Of ListViewItem).Count(Function(i) i.SubItems(1).Text = "2003")
                     End Sub)
            Assert.Equal("- Consumidor|PARTE TITULAR NOVO|1", strTela)
            Assert.Equal("SALAO PARTE E", Valor("SELECT `local` FROM `eleicao_local` WHERE `id_consumidor` = 2003"))
        Finally
            Limpar()
        End Try
    End Sub

    <Fact>
    Public Sub AltCarga_AbreAOSComACargaDoLevantamento()
        CriarUnidade()
        ' The invoice row gives the consumption search one line to list.
        Sql("INSERT INTO `carga_motivo` (`id`, `descricao`) VALUES (2001, 'PARTE E AUMENTO')",
            "INSERT INTO `" & classPrincipal.strBD_FatWin & "`.`nf` (`id`, `unid_id`, `cons_id`, `grupo`, `flgst`, `mesano_ref`, `mesano`, `numnf`, `itensserv`, `ta`, `dataleit`, `dias`) VALUES (2001, 2002, 2002, 'B', '', '2026-11', '11/2026', 7, '', '', '2026-11-10', 30)")
        Dim strTela As String = ""
        Try
            Executar(Sub(oPrincipal)
                         Dim frmAtend As frmAtendimentoComercial = AbrirAtendimento(oPrincipal, 2002, 2002)
                         frmAtend.mnuSolicitacaoServicos3008.PerformClick()
                         Dim frm As frmAtendimentoAltCarga = frmAtend.OwnedForms.OfType(Of frmAtendimentoAltCarga).Single
                         ' The 200 W survey must appear as 0,2 kW, and the e-mail must be consumer
                         ' 2002's.
                         strTela = frm.txtKW.Text & "|" & frm.txtEmail.Text
                         frm.btPesquisar.PerformClick()
                         strTela &= "|" & frm.lvConsumos.Items.Count
                         frm.cmbMotivo.SelectedIndex = frm.cmbMotivo.FindString("2001 - ")
                         ' With the reason chosen but no phase, the save must stop on the phase
                         ' message.
                         frm.btSalvar.PerformClick()
                         strTela &= "|" & Mensagens.Last
                         frm.cmbTipoFase.SelectedIndex = 0
                         frm.btSalvar.PerformClick()
                     End Sub)
            Assert.Equal("0,2|antigo@parte.e|1|Selecione o tipo de fase!", strTela)
            ' The order must store the load as 0.2 and the phase chosen at index 0, with status
            ' Incluída.
            Assert.Equal("30.08|0.2|Monofásico|Incluída", Valor("SELECT CONCAT_WS('|', `id_class_comercial`, `carga`, `tipo_fase`, `status`) FROM `os` WHERE `id_uc` = 2002 AND `id_class_comercial` = '30.08'"))
        Finally
            Limpar()
        End Try
    End Sub

    <Fact>
    Public Sub Medidor_AbreAOSDeAfericao()
        CriarUnidade()
        Sql("INSERT INTO `medidor_motivo` (`id`, `descricao`, `tipo`) VALUES (2001, 'PARTE E AFERICAO', 'Aferição')")
        Dim strTela As String = ""
        Try
            Executar(Sub(oPrincipal)
                         Dim frmAtend As frmAtendimentoComercial = AbrirAtendimento(oPrincipal, 2002, 2002)
                         frmAtend.mnuSolicitacaoServicos3007.PerformClick()
                         Dim frm As frmAtendimentoMedidor = frmAtend.OwnedForms.OfType(Of frmAtendimentoMedidor).Single
                         ' Saving with no reason must be refused. The screen's title is taken
                         ' together with the message.
                         frm.btSalvar.PerformClick()
                         strTela = frm.Text & "|" & Mensagens.Last
                         frm.cmbMotivo.SelectedIndex = frm.cmbMotivo.FindString("2001 - ")
                         frm.txtObs.Text = "PARTE E OBS"
                         frm.btSalvar.PerformClick()
                         strTela &= "|" & frm.IsDisposed
                         ' The protocol's two history lines (inclusion and note) are both listed on the next service.
                         frmAtend.mnuSolicitacaoServicos3010.PerformClick()
                         ' frm now points to the screen opened for service 3010, which lists the
                         ' history of the protocol just saved.
                         frm = frmAtend.OwnedForms.OfType(Of frmAtendimentoMedidor).Single
                         strTela &= "|" & frm.lvHistorico.Items.Count
                         frm.btCancelar.PerformClick()
                     End Sub)
            Assert.Equal("30.07 - Aferição de Medidor|Selecione o Motivo!|True|2", strTela)
            Assert.Equal("30.07|PARTE TITULAR ANTIGO|Incluída", Valor("SELECT CONCAT_WS('|', `id_class_comercial`, `solicitante`, `status`) FROM `os` WHERE `id_uc` = 2002 AND `id_class_comercial` = '30.07'"))
        Finally
            Limpar()
        End Try
    End Sub

End Class

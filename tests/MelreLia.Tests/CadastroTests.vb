Imports System.Windows.Forms
Imports Xunit
Imports MelreLia
Imports Modulos

''' <summary>
''' The registration screens of the main menu, opened from their menu items as a user does. Rows
''' carry 8xxx in their names (this file's range) and are deleted by the tests.
''' </summary>
Public Class CadastroTests

    ''' <summary>While True, a question box is answered Yes; any other message box is closed.</summary>
    Friend Shared bolConfirmar As Boolean = False
    ''' <summary>
    ''' Counts the message boxes the timer has handled. Tests zero it right before the step they
    ''' check, so boxes shown while a screen opens are not counted.
    ''' </summary>
    Friend Shared intMensagens As Integer = 0

    ''' <summary>Answers the message boxes from a timer on the test's message loop while pAcao runs.</summary>
    Friend Shared Sub ComDialogos(ByVal pAcao As Action)
        ' A Windows Forms timer ticks on the thread that runs the message loop. Its Tick therefore
        ' also runs inside the nested loop of a modal box shown while pAcao is blocked, and that
        ' is how the boxes get answered at all.
        Dim tmrDialogos As New Timer With {.Interval = 100}
        AddHandler tmrDialogos.Tick, Sub()
                                         ' The open forms are copied to a list first because
                                         ' clicking and closing forms changes
                                         ' Application.OpenForms while it is being walked.
                                         For Each f As Form In Application.OpenForms.Cast(Of Form).ToList
                                             ' The regional and service point pickers are
                                             ' confirmed with whatever they preselect, so screens
                                             ' that ask for them carry on.
                                             If TypeOf f Is frmSelecionarRegional Then CType(f, frmSelecionarRegional).btConfirmar.PerformClick()
                                             If TypeOf f Is frmSelecionaPostoAtendimento Then CType(f, frmSelecionaPostoAtendimento).btConfirmar.PerformClick()
                                             ' Message boxes are recognised by their type name
                                             ' alone; every other form is left for the test to
                                             ' drive.
                                             If f.GetType.Name <> "MessageBoxForm" Then Continue For
                                             intMensagens += 1
                                             ' The affirmative button is matched by its English or
                                             ' Portuguese caption, whichever language labels it.
                                             Dim btSim As Button = f.Controls.OfType(Of Button).FirstOrDefault(Function(b) b.Text = "Yes" Or b.Text = "Sim")
                                             ' With bolConfirmar off, or on a box without such a
                                             ' button, the box is simply closed.
                                             If bolConfirmar And btSim IsNot Nothing Then btSim.PerformClick() Else f.Close()
                                         Next
                                     End Sub
        tmrDialogos.Start()
        Try
            pAcao()
        Finally
            ' Disposing the timer stops it. bolConfirmar goes back to False even when pAcao
            ' throws, so a deletion confirmed in one test cannot leak Yes answers into the next.
            tmrDialogos.Dispose()
            bolConfirmar = False
        End Try
    End Sub

    ''' <summary>Clicks the menu item of a main window and returns the screen it opened.</summary>
    Friend Shared Function Abrir(Of T As Form)(ByVal oPrincipal As frmPrincipal, ByVal pItem As ToolStripMenuItem) As T
        pItem.PerformClick()
        ' Last takes the most recently opened form of type T, so an earlier instance left open is
        ' not returned; it throws if the click opened none.
        Return Application.OpenForms.OfType(Of T).Last
    End Function

    Friend Shared Sub Preencher(ByVal pTela As Form, ByVal pColuna As String, ByVal pValor As String)
        ' Fields are found by name at any nesting depth as txt plus the table column, e.g. column
        ' descricao is txtdescricao. Indexing the first match throws when no such control exists.
        Dim ctlCampo As Control = pTela.Controls.Find("txt" & pColuna, True)(0)
        If TypeOf ctlCampo Is ComboBox Then
            ' Combo boxes are set by exact item text. FindStringExact gives -1 for a missing text,
            ' which leaves nothing selected rather than failing here.
            CType(ctlCampo, ComboBox).SelectedIndex = CType(ctlCampo, ComboBox).FindStringExact(pValor)
        Else
            ctlCampo.Text = pValor
        End If
    End Sub

    Friend Shared Function Valor(ByVal pSQL As String) As String
        Dim rst As ADODB.Recordset = classMySQL.ExecutarParametros(pSQL)
        ' An empty result gives an empty string, and Convert.ToString turns a database null into
        ' an empty string too, so callers compare text only.
        Return If(rst.EOF, "", Convert.ToString(rst.Fields(0).Value))
    End Function

    <Fact>
    Public Sub BancoIncluiAlteraEExcluiERecusaDescricaoVazia()
        ' A main window that is built but never shown is enough to reach its menu items; it is
        ' disposed in Finally.
        Dim oPrincipal As New frmPrincipal
        Try
            ComDialogos(Sub()
                            Dim oTela = Abrir(Of Cadastro.UI.frmCadastroBanco)(oPrincipal, oPrincipal.MenuCadastrosBanco)
                            ' Zeroed after the screen is open so that only the boxes raised by the
                            ' first save are counted.
                            intMensagens = 0
                            Preencher(oTela, "codigo_febraban", "801")
                            oTela.btSalvar.PerformClick()
                            ' A save with a Febraban code but no description must show exactly one
                            ' message and insert nothing.
                            Assert.Equal(1, intMensagens)
                            Assert.Equal("0", Valor("SELECT COUNT(*) FROM `banco` WHERE `codigo_febraban` = '801'"))

                            Preencher(oTela, "descricao", "Banco 8001")
                            oTela.btSalvar.PerformClick()
                            Dim cmbBancos As New ComboBox
                            ' The bank loader is called separately to prove the new row reaches
                            ' other screens. Its items read as the id padded to five digits, e.g.
                            ' id 42 gives 00042 - Banco 8001.
                            modFatwin.CarregaBanco(cmbBancos, "C")
                            Dim strId As String = Valor("SELECT `id` FROM `banco` WHERE `descricao` = 'Banco 8001'")
                            Assert.Contains(Format(CInt(strId), "00000") & " - Banco 8001", cmbBancos.Items.Cast(Of String))

                            Preencher(oTela, "descricao", "Banco 8002")
                            oTela.btSalvar.PerformClick()
                            ' Saving again on the same screen must update the row found by id and
                            ' keep the code typed in the first step.
                            Assert.Equal("Banco 8002|801", Valor("SELECT CONCAT(`descricao`, '|', `codigo_febraban`) FROM `banco` WHERE `id` = " & strId))

                            ' Turns on Yes for the deletion question; ComDialogos switches it back
                            ' off when the action ends.
                            bolConfirmar = True
                            oTela.btExcluir.PerformClick()
                            Assert.Equal("0", Valor("SELECT COUNT(*) FROM `banco` WHERE `id` = " & strId))
                            oTela.Close()
                        End Sub)
        Finally
            ' One pattern covers both descriptions used above, so cleanup works wherever the test
            ' stopped.
            classMySQL.Executar("DELETE FROM `banco` WHERE `descricao` LIKE 'Banco 800%'")
            oPrincipal.Dispose()
        End Try
    End Sub


    ''' <summary>
    ''' Fills the login screen and clicks enter, as the timer handler does in both rounds.
    ''' </summary>
    Private Shared Sub Entrar(ByVal pLogin As frmLogin, ByVal pUsuario As String, ByVal pSenha As String)
        pLogin.txtUsuario.Text = pUsuario
        pLogin.txtSenha.Text = pSenha
        pLogin.btEntrar.PerformClick()
    End Sub

    <Fact>
    Public Sub UsuarioNovoEntraEOPerfilDeleEscondeOsMenusDesmarcados()
        ' Filled across the two login rounds below and asserted only after cleanup has run.
        Dim strResultado As String = ""
        ' Sobras de uma execução interrompida.
        classMySQL.Executar("DELETE FROM `permissao_menu` WHERE `descricao` = 'Perfil 8003'")
        classMySQL.Executar("DELETE FROM `usuarios` WHERE `login` = 'teste_o8003'")
        ' Counts the login windows the handler has acted on. The first is answered as admin to set
        ' things up, and the second as the new user.
        Dim intLogins As Integer = 0
        Dim tmrLogin As New Timer With {.Interval = 100}
        AddHandler tmrLogin.Tick, Sub()
                                      Dim oLogin As frmLogin = Application.OpenForms.OfType(Of frmLogin).FirstOrDefault
                                      ' The timer keeps ticking and acts only when a visible login
                                      ' window is waiting, so each appearance of the login screen
                                      ' makes one round.
                                      If oLogin Is Nothing OrElse Not oLogin.Visible Then Exit Sub
                                      intLogins += 1
                                      If intLogins = 1 Then
                                          Entrar(oLogin, "admin", "admin")
                                          Dim oPrincipal As frmPrincipal = Application.OpenForms.OfType(Of frmPrincipal).Single
                                          Dim oPerfil = Abrir(Of Apoio.UI.frmCadastroPermissaoMenu)(oPrincipal, oPrincipal.MenuCadastrosPermissoesMenus)
                                          Preencher(oPerfil, "descricao", "Perfil 8003")
                                          ' The bank node is unchecked and the route node is left
                                          ' as the screen presents it; the final assertion expects
                                          ' bank hidden and route shown.
                                          oPerfil.tvwMenus.Nodes.Find("MenuCadastrosBanco", True)(0).Checked = False
                                          oPerfil.btSalvar.PerformClick()
                                          oPerfil.Close()
                                          Dim oUsuarios = Abrir(Of Apoio.UI.frmCadastroUsuarios)(oPrincipal, oPrincipal.MenuCadastrosContasUsuario)
                                          Preencher(oUsuarios, "nome", "Usuario 8003")
                                          Preencher(oUsuarios, "login", "teste_o8003")
                                          Preencher(oUsuarios, "tipo_acesso", "Usuário")
                                          Preencher(oUsuarios, "perfil_menus", "Perfil 8003")
                                          oUsuarios.btSalvar.PerformClick()
                                          ' The first save has no password yet. The count recorded
                                          ' here must be 0, and only the save after the password
                                          ' is filled may create the user.
                                          strResultado = Valor("SELECT COUNT(*) FROM `usuarios` WHERE `login` = 'teste_o8003'") & "|"
                                          Preencher(oUsuarios, "senha", "s8003")
                                          oUsuarios.btSalvar.PerformClick()
                                          oUsuarios.Close()
                                          ' Switching user brings the login window back, and a
                                          ' later tick handles it as the second round.
                                          oPrincipal.MenuFerramentasTrocarUsuario.PerformClick()
                                      Else
                                          Entrar(oLogin, "teste_o8003", "s8003")
                                          Dim oPrincipal As frmPrincipal = Application.OpenForms.OfType(Of frmPrincipal).Single
                                          ' Records the signed-in user's name and whether the bank
                                          ' and route items are available under this profile.
                                          strResultado &= classPrincipal.usuario.nome & "|" & oPrincipal.MenuCadastrosBanco.Available & "|" & oPrincipal.MenuCadastrosRota.Available
                                          oPrincipal.Close()
                                      End If
                                  End Sub
        Try
            tmrLogin.Start()
            ' ExecutarPrograma runs the whole program, login included, on this thread; both timers
            ' tick inside its message loop and drive it.
            ComDialogos(Sub() ExecutarPrograma())
        Finally
            tmrLogin.Dispose()
            ' Detail rows go first because they are selected through the profile row that the next
            ' statement deletes.
            classMySQL.Executar("DELETE FROM `permissao_menu_det` WHERE `id_permissao` IN (SELECT `id_permissao` FROM `permissao_menu` WHERE `descricao` = 'Perfil 8003')")
            classMySQL.Executar("DELETE FROM `permissao_menu` WHERE `descricao` = 'Perfil 8003'")
            classMySQL.Executar("DELETE FROM `usuarios` WHERE `login` = 'teste_o8003'")
        End Try
        ' Expected: no user after the passwordless save, then the new user's name, the bank menu
        ' hidden and the route menu shown.
        Assert.Equal("0|Usuario 8003|False|True", strResultado)
    End Sub

    <Fact>
    Public Sub FeriadoDataInvalidaRecusadaEDataGravadaEFeriado()
        Dim oPrincipal As New frmPrincipal
        Try
            ComDialogos(Sub()
                            Dim oTela = Abrir(Of Cadastro.UI.frmCadastroFeriado)(oPrincipal, oPrincipal.mnuFeriados)
                            Preencher(oTela, "descricao", "Feriado 8004")
                            ' An impossible date must be refused and leave no row.
                            Preencher(oTela, "data", "99/99/2031")
                            oTela.btSalvar.PerformClick()
                            Assert.Equal("0", Valor("SELECT COUNT(*) FROM `feriado` WHERE `descricao` = 'Feriado 8004'"))
                            ' The date is typed in the current culture's short format so the
                            ' screen can read it.
                            Preencher(oTela, "data", New Date(2031, 12, 26).ToShortDateString)
                            oTela.btSalvar.PerformClick()
                            oTela.Close()
                        End Sub)
            ' VerificaFeriado reads the stored row, so the date saved must be the one typed.
            Assert.True(classPrincipal.VerificaFeriado(New Date(2031, 12, 26)))
        Finally
            classMySQL.Executar("DELETE FROM `feriado` WHERE `descricao` = 'Feriado 8004'")
            oPrincipal.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub LogradouroGravaOBairroEOMunicipioEscolhidos()
        ' REPLACE keeps reruns working when an interrupted run left these fixed-id rows behind.
        ' The street needs a district that is linked to this municipality.
        classMySQL.Executar("REPLACE INTO `logra_municipio` (`id`, `descricao`, `descricao_uf`) VALUES (8005, 'Cidade 8005', 'SP')")
        classMySQL.Executar("REPLACE INTO `logra_bairro` (`id`, `descricao`, `id_municipio`) VALUES (8005, 'Bairro 8005', 8005)")
        Dim oPrincipal As New frmPrincipal
        Try
            ComDialogos(Sub()
                            Dim oTela = Abrir(Of Cadastro.UI.frmCadastroLograRua)(oPrincipal, oPrincipal.RuaToolStripMenuItem)
                            Preencher(oTela, "descricao", "Rua 8005")
                            ' The district and municipality are chosen by their descriptions, and
                            ' the row must store their ids alongside the names.
                            Preencher(oTela, "id_bairro", "Bairro 8005")
                            Preencher(oTela, "id_municipio", "Cidade 8005")
                            Preencher(oTela, "descricao_uf", "SP")
                            oTela.btSalvar.PerformClick()
                            oTela.Close()
                        End Sub)
            ' CONCAT_WS joins the five values with bars. The last one is 1 because
            ' data_hora_usuario IS NOT NULL yields 1 when the save stamped it.
            Assert.Equal("8005|Bairro 8005|8005|Cidade 8005|1", Valor("SELECT CONCAT_WS('|', `id_bairro`, `descricao_bairro`, `id_municipio`, `descricao_municipio`, `data_hora_usuario` IS NOT NULL) FROM `logra_rua` WHERE `descricao` = 'Rua 8005'"))
        Finally
            ' The street goes first, then the district that points to the municipality, then the
            ' municipality.
            classMySQL.Executar("DELETE FROM `logra_rua` WHERE `descricao` = 'Rua 8005'")
            classMySQL.Executar("DELETE FROM `logra_bairro` WHERE `id` = 8005")
            classMySQL.Executar("DELETE FROM `logra_municipio` WHERE `id` = 8005")
            oPrincipal.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub ConfiguracaoGravadaELidaPeloNomeQueMuda()
        Dim oPrincipal As New frmPrincipal
        Try
            ComDialogos(Sub()
                            Dim oTela = Abrir(Of Apoio.UI.frmConfiguracoes)(oPrincipal, oPrincipal.MenuFerramentasConfiguracoes)
                            Preencher(oTela, "nome", "teste.o8006")
                            Preencher(oTela, "valor", "42")
                            oTela.btSalvar.PerformClick()
                            ' GetConfig returns its second argument when the name is missing. So
                            ' 42 proves the row was saved, and 0 below proves the old name is
                            ' gone.
                            Assert.Equal(42, classPrincipal.GetConfig("teste.o8006", 0))
                            Preencher(oTela, "nome", "teste.o8007")
                            ' Saving with a new name renames the row loaded on the screen instead
                            ' of adding one, so the value moves to teste.o8007.
                            oTela.btSalvar.PerformClick()
                            oTela.Close()
                        End Sub)
            Assert.Equal(0, classPrincipal.GetConfig("teste.o8006", 0))
            Assert.Equal(42, classPrincipal.GetConfig("teste.o8007", 0))
        Finally
            classMySQL.Executar("DELETE FROM `configuracoes` WHERE `nome` IN ('teste.o8006', 'teste.o8007')")
            oPrincipal.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub RastreamentoDeErrosListaOsErrosDoPeriodo()
        ' Written before the screen opens, so the first listing, taken with the screen's default
        ' period, already holds today's error.
        classPrincipal.GravaErro("Erro 8008", "SELECT 8008")
        Dim oPrincipal As New frmPrincipal
        Try
            ComDialogos(Sub()
                            Dim oTela = Abrir(Of Apoio.UI.frmRelErro)(oPrincipal, oPrincipal.RastreamentoDeErrosToolStripMenuItem)
                            Assert.Contains("Erro 8008", oTela.dgvRegistros.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells("descricao").Value.ToString))
                            ' Ending the period yesterday must drop the error written today.
                            oTela.dtpFim.Value = Today.AddDays(-1)
                            oTela.btPesquisar.PerformClick()
                            Assert.DoesNotContain("Erro 8008", oTela.dgvRegistros.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells("descricao").Value.ToString))
                            oTela.Close()
                        End Sub)
        Finally
            classMySQL.Executar("DELETE FROM `log_erro` WHERE `descricao` = 'Erro 8008'")
            oPrincipal.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub ConsumidorNovoPeloMenuEReabertoPeloCodigo()
        Dim oPrincipal As New frmPrincipal
        Try
            Dim strId As String = ""
            ComDialogos(Sub()
                            Dim oTela = Abrir(Of Cadastro.UI.frmCadastroConsumidor)(oPrincipal, oPrincipal.MenuCadastrosConsumidor)
                            Preencher(oTela, "nome", "Consumidor 8009")
                            Preencher(oTela, "cpf_cnpj", "80098009")
                            oTela.btSalvar.PerformClick()
                            oTela.Close()
                            ' Requiring data_cadastro confirms the screen stamped the
                            ' registration. CInt below fails if the row is missing.
                            strId = Valor("SELECT `id` FROM `consumidor` WHERE `nome` = 'Consumidor 8009' AND `data_cadastro` IS NOT NULL")
                            ' Reopened by id, with zeros and empty strings for the other
                            ' parameters. The CPF field must come back from the database.
                            Dim oReaberta As New Cadastro.UI.frmCadastroConsumidor(CInt(strId), 0, "", "")
                            oReaberta.Show()
                            Assert.Equal("80098009", oReaberta.Controls.Find("txtcpf_cnpj", True)(0).Text)
                            oReaberta.Close()
                        End Sub)
        Finally
            classMySQL.Executar("DELETE FROM `consumidor` WHERE `nome` = 'Consumidor 8009'")
            oPrincipal.Dispose()
        End Try
    End Sub


    ''' <summary>
    ''' A sector (refused once without its description) and two classes registered from the menus
    ''' give the order list its sector button and class menus; orders of both classes list under the
    ''' sector with the class's description, sector and urban deadline in its unit. A staff member
    ''' saved with the sector keeps it, and the staff search shows it.
    ''' </summary>
    <Fact>
    Public Sub SetorEClassesCadastradosListamAsOrdensNoSetor()
        Dim oPrincipal As New frmPrincipal
        Try
            ComDialogos(Sub()
                            Dim oSetores = Abrir(Of Cadastro.UI.FrmCadastroSetores)(oPrincipal, oPrincipal.SetoresToolStripMenuItem)
                            ' Zeroed once the screen is open; the blank save right after must
                            ' raise exactly one message.
                            intMensagens = 0
                            oSetores.btSalvar.PerformClick()
                            Assert.Equal(1, intMensagens)
                            Preencher(oSetores, "descricao", "Setor 8010")
                            oSetores.btSalvar.PerformClick()
                            oSetores.Close()
                            Dim oColaboradores = Abrir(Of Cadastro.UI.frmCadastroColaborador)(oPrincipal, oPrincipal.MenuCadastrosColaborador)
                            Preencher(oColaboradores, "nome", "Colaborador 31001")
                            Preencher(oColaboradores, "id_setor", "Setor 8010")
                            oColaboradores.btSalvar.PerformClick()
                            oColaboradores.Close()
                            Dim oClasses = Abrir(Of Cadastro.UI.frmCadastroTipoAtendimento)(oPrincipal, oPrincipal.mnuTipoAtendimento)
                            ' One class id starts with 20 and one with 30. The prefix decides both
                            ' the protocol opened below and the order list menu the class appears
                            ' under.
                            For Each strId As String In {"20.8010", "30.8010"}
                                oClasses.btNovo.PerformClick()
                                Preencher(oClasses, "id", strId)
                                Preencher(oClasses, "descricao", "Classe " & strId)
                                Preencher(oClasses, "prazo_urbano", "3")
                                ' Different units per class let the grid assertion tell the rows
                                ' apart.
                                Preencher(oClasses, "unidade", IIf(strId = "30.8010", "horas", "dias"))
                                Preencher(oClasses, "id_setor", "Setor 8010")
                                oClasses.btSalvar.PerformClick()
                                ' The protocol is the first two characters plus 8000, e.g. 20.8010
                                ' gives 20 + 8000 = 8020; cleanup deletes those two ids.
                                classPrincipal.AbrirOS(CDbl(strId.Substring(0, 2)) + 8000, 0, strId, "Sol 8010", "", 0, "U", 0, "", 0, "", 0, 0, 0, "")
                            Next
                            oClasses.Close()
                        End Sub)
            ' This runs outside ComDialogos, so from here on nothing answers message boxes.
            Dim frm As New frmOrdemServico
            frm.Show()
            ' Classes starting with 20 list under the complaint menu, and those starting with 30
            ' under the service request menu.
            Assert.Contains("20.8010 - Classe 20.8010", frm.mnuReclamacao.DropDownItems.Cast(Of ToolStripItem).Select(Function(i) i.Text))
            Assert.Contains("30.8010 - Classe 30.8010", frm.mnuSolicitacaoServicos.DropDownItems.Cast(Of ToolStripItem).Select(Function(i) i.Text))
            ' Clicking the sector's toolbar button fills the grid with the orders of that sector.
            frm.Tsp_Setores.Items.OfType(Of ToolStripButton).Single(Function(b) b.Text = "Setor 8010").PerformClick()
            Dim dtg As DataGridView = CType(frm.Controls.Find("dtgResultado", True).Single, DataGridView)
            ' Each row is joined into protocol, class description, sector, deadline and unit, then
            ' sorted so the grid's own order does not matter.
            Assert.Equal({"8020|Classe 20.8010|Setor 8010|3|dias", "8030|Classe 30.8010|Setor 8010|3|horas"},
                         dtg.Rows.Cast(Of DataGridViewRow).Select(Function(r) String.Join("|", r.Cells("Protocolo").Value, r.Cells("Descrição Sol. Serviço").Value, r.Cells("Setor").Value, r.Cells("Prazo").Value, r.Cells("Unidade").Value)).OrderBy(Function(l) l).ToArray)
            frm.Close()
            ' The collaborator table lives in the database named by strBD_Veiculos. The comparison
            ' yields 1 when the stored sector id matches the sector's id.
            Assert.Equal("1|Setor 8010", Valor("SELECT CONCAT(c.`id_setor` = s.`id`, '|', c.`descricao_setor`) FROM `" & classPrincipal.strBD_Veiculos & "`.`colaborador` c, `setor_clas_comercial` s WHERE c.`nome` = 'Colaborador 31001' AND s.`descricao` = 'Setor 8010'"))
            Dim frmOrigem As New Form
            frmOrigem.Show()
            ' The search opens as a form owned by frmOrigem, which is how it is found below.
            modPesquisa.PesquisarColaborador(frmOrigem, "")
            Dim frmPesquisa = frmOrigem.OwnedForms.OfType(Of Apoio.UI.frmPesquisaSimples).Single
            frmPesquisa.txtCriterios.Text = "Colaborador 31001"
            frmPesquisa.btPesquisar.PerformClick()
            ' The third column of the first result must show the sector saved with the
            ' collaborator.
            Assert.Equal("Setor 8010", frmPesquisa.dtgResultado.Rows(0).Cells(2).Value)
            frmOrigem.Close()
        Finally
            ' Rows are removed by the names and ids used above, with orders and classes deleted
            ' before the sector they point to.
            classMySQL.Executar("DELETE FROM `" & classPrincipal.strBD_Veiculos & "`.`colaborador` WHERE `nome` = 'Colaborador 31001'")
            classMySQL.Executar("DELETE FROM `os` WHERE `id` IN (8020, 8030)")
            classMySQL.Executar("DELETE FROM `classificacao_comercial` WHERE `id` IN ('20.8010', '30.8010')")
            classMySQL.Executar("DELETE FROM `setor_clas_comercial` WHERE `descricao` = 'Setor 8010'")
            oPrincipal.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Clicks each menu item of a new main window and returns the items whose screen did not open as
    ''' a registration screen, or showed a message or logged an error while opening (empty when none).
    ''' </summary>
    Friend Shared Function TelasQueNaoListam(ByVal pItens As Func(Of frmPrincipal, ToolStripMenuItem())) As String
        ' Each item is clicked on one fresh main window, which is disposed at the end even on an
        ' exception.
        Dim oPrincipal As New frmPrincipal
        Dim strErros As String = ""
        Try
            ComDialogos(Sub()
                            For Each oItem As ToolStripMenuItem In pItens(oPrincipal)
                                ' Form count before the click; a screen that opened adds exactly
                                ' one.
                                Dim intTelas As Integer = Application.OpenForms.Count
                                intMensagens = 0
                                ' Sets this session's LAST_INSERT_ID to 0, so any nonzero value
                                ' read after the click can only come from an insert made while the
                                ' screen opened.
                                Valor("SELECT LAST_INSERT_ID(0)")
                                oItem.PerformClick()
                                ' The newest open form is taken as the screen the click opened.
                                Dim oTela As Form = Application.OpenForms(Application.OpenForms.Count - 1)
                                ' A failure is recorded when the count did not grow by exactly one
                                ' or the screen is not a frmCadastroPadrao. The loop carries on so
                                ' every failing item is collected.
                                If Application.OpenForms.Count <> intTelas + 1 Or Not TypeOf oTela Is Cadastro.UI.frmCadastroPadrao Then strErros &= oItem.Name & " não abriu; "
                                ' LAST_INSERT_ID is this session's: the log_erro row this screen wrote, not another process's.
                                If intMensagens > 0 Or Valor("SELECT LAST_INSERT_ID()") <> "0" Then strErros &= oItem.Name & ": " & Valor("SELECT `descricao` FROM `log_erro` WHERE `id` = LAST_INSERT_ID()") & "; "
                                oTela.Close()
                            Next
                        End Sub)
            ' Returned inside the Try so the Finally still disposes the main window.
            Return strErros
        Finally
            oPrincipal.Dispose()
        End Try
    End Function

    ''' <summary>Every registration screen of the menu opens and lists its table with no error logged.</summary>
    <Fact>
    Public Sub CadaCadastroDoMenuAbreEListaSuaTabela()
        ' Expecting an empty string makes a failure print every item that went wrong, with its
        ' message or logged error.
        Assert.Equal("", TelasQueNaoListam(Function(p) {p.MenuCadastrosColaborador, p.MenuCadastrosDiaVencimento, p.MenuCadastrosConveniosTaxasOutros,
                                                         p.MenuCadastrosAgrupamento, p.MenuCadastrosRota, p.mnuTipoAtendimento, p.MotivoParaAferiçãoDeMedidorToolStripMenuItem,
                                                         p.MenuCadastrosCaminhoHtmlInformacoes, p.mnuFamilia, p.mnuFamiliaFornecedor, p.MenuCadastrosMotivoReprovacaoOs,
                                                         p.MenuCadatrosMotivoAlteracaoCarga, p.MenuCadastrosCausaPerturbacaoDanoEletrico, p.MenuCadastrosServicosDanoEletrico,
                                                         p.MenuCadastrosFornecedor, p.NacionalidadeToolStripMenuItem, p.MuncípioToolStripMenuItem, p.DistritoToolStripMenuItem,
                                                         p.BairroToolStripMenuItem, p.MenuCadastrosDanoEletricosEquipamentosFamilia, p.MotivoDeCausasToolStripMenuItem,
                                                         p.PostosDeAtendimentoToolStripMenuItem, p.SetoresToolStripMenuItem}))
    End Sub

End Class

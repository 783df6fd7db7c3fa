' Handles the main form's menu and toolbar clicks, mostly by creating a new child form and showing
' it owned by this form. confMenus reads the menu permission rows for the current system and the
' user's menu profile, and passes each row to setMenuEnabled. setMenuEnabled walks the MenuStrip
' recursively through setChildNodes to show or hide every item whose Name matches. The two update
' commands fill shared fields in the AutoUpdate modules, clear the result flag, enable
' TimerCheckUpdate and start the check; the timer's Tick then polls that flag until it reads "S",
' "N" or "E". A second timer polls the application directory for a signal file and opens a new
' service screen when it finds one.
Imports System.Drawing.Text
Imports ADODB
Imports Modulos
Imports Modulos.classGeral
Imports Modulos.classNss
Imports Modulos.classMySQL
Imports Modulos.classControleAuditoria
Imports Modulos.classPrincipal
Imports GemBox
Imports GemBox.Spreadsheet
Imports Apoio.UI.frmCadastroImportacao
Imports Modulos.classPermissaoMedidores
Imports System.IO
Imports MelreLia.frmImportaMedidores

Partial Public Class frmPrincipal
    Inherits System.Windows.Forms.Form

#Region "Variaveis Privadas"

#End Region


#Region "Menu Navegação"
    ''' <summary>
    ''' Applies the stored menu permissions to MenuPrincipal. Rows are applied in id_detalhe order,
    ''' so if two rows name the same item, the later row's habilitado value is the one that stays.
    ''' Items with no row keep whatever Enabled and Visible state they already have. If Consultar
    ''' returns False, no item is changed.
    ''' </summary>
    Private Sub confMenus()
        Dim vSql As String = ""
        Dim rsMenu As New Recordset
        vSql = "SELECT * "
        vSql &= "FROM `nss`.`permissao_menu_det` "
        vSql &= "WHERE `id_sistema` = " & classPrincipal.intIdSistema & " "
        vSql &= "AND `id_permissao` = " & classPrincipal.usuario.perfil_menus & " "
        vSql &= "ORDER BY `id_detalhe` "
        ' Consultar fills rsMenu, which is passed by reference. The loop advances with MoveNext
        ' until EOF, so an empty result changes nothing and goes straight to Close.
        If classMySQL.Consultar(vSql, rsMenu, True, True) Then
            While Not rsMenu.EOF
                ' The name column must equal a control's Name property exactly. The habilitado
                ' value drives both Enabled and Visible, so a denied item is hidden as well as
                ' disabled.
                setMenuEnabled(Me.MenuPrincipal,
                               rsMenu.Fields("name").Value,
                               rsMenu.Fields("habilitado").Value)
                rsMenu.MoveNext()
            End While
            rsMenu.Close()
        End If
    End Sub
    'PESQUISAR MENU ABAIXO DESABILITAR
    Public Sub setMenuEnabled(ByRef pMenu As MenuStrip,
                         ByVal pMenuOptionName As String,
                         ByVal pEnabled As Boolean)
        ' Each top-level item is cast to ToolStripMenuItem by the For Each, so the strip's top
        ' level is expected to hold only menu items. The search does not stop at the first match:
        ' every item with the given name, at any depth, receives the value.
        For Each Menu As ToolStripMenuItem In pMenu.Items
            If Menu.Name = pMenuOptionName Then
                Menu.Enabled = pEnabled
                Menu.Visible = pEnabled
            End If
            ' The descent into the children runs whether or not this item matched. A name used on
            ' a top-level menu and also on a nested item therefore updates both.
            setChildNodes(Menu, pMenuOptionName, pEnabled)
        Next
    End Sub

    ''' <summary>
    ''' Recursive helper for setMenuEnabled. Node is typed as Object, so Name, Enabled and Visible
    ''' are resolved late-bound at run time. This lets the same code handle separators and menu
    ''' items.
    ''' </summary>
    Private Sub setChildNodes(ByVal pDropDownItem As ToolStripDropDownItem,
                              ByVal pMenuOptionName As String,
                              ByVal pEnabled As Boolean)
        For Each Node As Object In pDropDownItem.DropDownItems
            ' Separators have no dropdown of their own. They are matched by name and shown or
            ' hidden, but the code does not descend into them.
            If TypeOf Node Is ToolStripSeparator Then
                If Node.Name = pMenuOptionName Then
                    Node.Enabled = pEnabled
                    Node.Visible = pEnabled
                End If
            Else
                If Node.Name = pMenuOptionName Then
                    Node.Enabled = pEnabled
                    Node.Visible = pEnabled
                End If
                ' Node is converted at run time to ToolStripDropDownItem for the recursive call,
                ' so this branch expects every non-separator child to be a dropdown-capable item.
                ' Recursion ends at items whose DropDownItems collection is empty.
                setChildNodes(Node, pMenuOptionName, pEnabled)
            End If
        Next
    End Sub
#End Region

#Region "Menu Vistoria"
    ''' <summary>
    ''' Like the other menu handlers, this one creates a new instance on each click, so repeated
    ''' clicks open extra windows rather than reusing one. Show(Me) makes the main form the owner:
    ''' the child stays above it, and it minimizes and closes with it.
    ''' </summary>
    Private Sub EquipamentosToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EquipamentosToolStripMenuItem.Click
        Dim oFrmCM As Cadastro.UI.frmCadastroEquipamento
        oFrmCM = New Cadastro.UI.frmCadastroEquipamento()
        oFrmCM.Show(Me)

    End Sub

    Private Sub EquipamentosParaCargaInstaladaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EquipamentosParaCargaInstaladaToolStripMenuItem.Click
        Dim oFrmCPLC As New frmLevantamentoCarga(0, "U", Nothing, Nothing)
        oFrmCPLC.Show(Me)

    End Sub

#End Region

#Region "Menu Cadastro"

#Region "Cadastros Gerais"

    Private Sub MenuCadastrosColaborador_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuCadastrosColaborador.Click
        Dim oFrmCC As New Cadastro.UI.frmCadastroColaborador
        oFrmCC.Show(Me)
    End Sub

    ''' <summary>
    ''' The End statement stops the process at once. Open forms do not get FormClosing or FormClosed
    ''' events, and the connection is not closed through classMySQL.
    ''' </summary>
    Private Sub MenuCadastrosSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuCadastrosSair.Click
        End
    End Sub

#End Region

#Region "Bancários"


    Private Sub MenuCadastrosBanco_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuCadastrosBanco.Click
        Dim oFrmB As New Cadastro.UI.frmCadastroBanco
        oFrmB.Show(Me)
    End Sub

    Private Sub BancosToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BancosToolStripMenuItem.Click
        Dim oFrm As New frmRelatorioBanco
        oFrm.Show(Me)


    End Sub
#End Region

#Region "Financeiro"
    Private Sub MenuCadastrosDiaVencimento_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuCadastrosDiaVencimento.Click
        Dim oFrmCDV As Cadastro.UI.frmCadastroDiaVencimento
        oFrmCDV = New Cadastro.UI.frmCadastroDiaVencimento
        oFrmCDV.Show(Me)
    End Sub

    Private Sub MenuCadastrosConveniosTaxasOutros_Click(sender As Object, e As EventArgs) Handles MenuCadastrosConveniosTaxasOutros.Click
        Dim oFrmCTD As New Cadastro.UI.frmCadastroConveniosTaxasDiversos
        oFrmCTD.Show(Me)
    End Sub

#End Region

#Region "Medição"
    Private Sub UnidadeConsumidoraToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles UnidadeConsumidoraToolStripMenuItem1.Click
        Dim oFrm As frmRelatorioUnidadeConsumidora
        oFrm = New frmRelatorioUnidadeConsumidora
        oFrm.Show(Me)
    End Sub
    Private Sub MenuCadastrosAgrupamento_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuCadastrosAgrupamento.Click
        Dim oFrmCG As Cadastro.UI.frmCadastroAgrupamento
        oFrmCG = New Cadastro.UI.frmCadastroAgrupamento
        oFrmCG.Show(Me)
    End Sub
#End Region

#Region "Relacionamentos"
    Private Sub ReclamaçãoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ReclamaçãoToolStripMenuItem.Click

        Dim oFrm As New frmRelatorioAnexo1Reclamacao
        oFrm.Show(Me)

    End Sub
#End Region

#Region "Roteiro"
    Private Sub MenuCadastrosRota_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuCadastrosRota.Click
        Dim oFrmCR As Cadastro.UI.frmCadastroRota
        oFrmCR = New Cadastro.UI.frmCadastroRota
        oFrmCR.Show(Me)
    End Sub
#End Region

#End Region

#Region "Menu Ajuda"

    ''' <summary>
    ''' The order here matters. The shared fields are filled, and the result flag is cleared before
    ''' the check starts and the timer is enabled. Without the clear, the first Tick could act on an
    ''' "S", "N" or "E" left by an earlier check. Setting bolVerificacaoInicial to False marks the
    ''' check as user-started, which is what makes TimerCheckUpdate_Tick show the up-to-date and
    ''' error messages.
    ''' </summary>
    Private Sub MenuAjudaVerificarAtualizacoes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuAjudaVerificarAtualizacoes.Click

        'Preenche os dados 
        AutoUpdate.modPrincipal.strAssemblyName = System.Reflection.Assembly.GetEntryAssembly().GetName().Name.ToLower()
        AutoUpdate.modPrincipal.strNomeSistema = classPrincipal.strNomeSistema
        AutoUpdate.modPrincipal.intIdEmpresa = classPrincipal.intIdEmpresa
        AutoUpdate.modPrincipal.intIdUsuario = classPrincipal.usuario.id

        'Reinicia a string de atualizações disponíveis
        'Inicia o timer, para o sistema verificar se a atualização já foi feita
        AutoUpdate.modUpdate.strAtualizacaoDisponivel = ""
        TimerCheckUpdate.Enabled = True
        AutoUpdate.modUpdate.bolVerificacaoInicial = False

        'Inicia o processo de verificação
        Dim bolMetodoConexao As Boolean = Not classPrincipal.GetConfig("autoUpdate.redeLocal", False, "", "")
        If bolMetodoConexao Then 'WebService

            'Verifica se existe atualização
            AutoUpdate.modUpdate.IniciaVerificacao("S", AutoUpdate.modPrincipal.TipoUpdate.WebService)

        Else 'Rede local

            'Adquire caminho do repositório
            AutoUpdate.modPrincipal.strRemotePath = classPrincipal.GetConfig("autoUpdate.caminhoRepositorio", "", "", "")

            'Verifica se existe atualização
            AutoUpdate.modUpdate.IniciaVerificacao("N", AutoUpdate.modPrincipal.TipoUpdate.RedeLocal)

        End If

    End Sub

    ''' <summary>
    ''' Same preparation as MenuAjudaVerificarAtualizacoes_Click: fill the fields, clear the flag,
    ''' enable the timer and clear bolVerificacaoInicial. It ignores the redeLocal setting, though,
    ''' and always checks the configured repository path.
    ''' </summary>
    Private Sub MenuAjudaVerificarAtualizacoesRedeLocal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuAjudaVerificarAtualizacoesRedeLocal.Click

        'Preenche os dados
        AutoUpdate.modPrincipal.strAssemblyName = System.Reflection.Assembly.GetEntryAssembly().GetName().Name.ToLower()
        AutoUpdate.modPrincipal.strNomeSistema = classPrincipal.strNomeSistema
        AutoUpdate.modPrincipal.intIdEmpresa = classPrincipal.intIdEmpresa
        AutoUpdate.modPrincipal.intIdUsuario = classPrincipal.usuario.id

        'Reinicia a string de atualizações disponíveis
        'Inicia o timer, para o sistema verificar se a atualização já foi feita
        AutoUpdate.modUpdate.strAtualizacaoDisponivel = ""
        TimerCheckUpdate.Enabled = True
        AutoUpdate.modUpdate.bolVerificacaoInicial = False

        'Adquire caminho do repositório
        AutoUpdate.modPrincipal.strRemotePath = classPrincipal.GetConfig("autoUpdate.caminhoRepositorio", "", "", "")

        'Verifica se existe atualização em rede local
        AutoUpdate.modUpdate.IniciaVerificacao("N", AutoUpdate.modPrincipal.TipoUpdate.RedeLocal)

    End Sub

#End Region

#Region "TimerCheckUpdate"
    ''' <summary>
    ''' Polls the result of the running check. Any value other than "S", "N" or "E", including the
    ''' empty string set before the check, leaves the timer running, so it ticks again. Each handled
    ''' case disables the timer before showing a MsgBox. Timer ticks keep firing while a modal
    ''' message box pumps messages, so without this step the same dialog would open again on each
    ''' tick.
    ''' </summary>
    Private Sub TimerCheckUpdate_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerCheckUpdate.Tick

        Select Case AutoUpdate.modUpdate.strAtualizacaoDisponivel
            Case "S"

                'Desativa o timer
                TimerCheckUpdate.Enabled = False

                'Pergunta se deseja atualizar
                If (LCase(classPrincipal.usuario.login) = "admin") Or (LCase(classPrincipal.usuario.login) = "nss") Then
                    Dim pergunta As MsgBoxResult = MsgBox("Existem atualizações disponíveis!" & Chr(13) & Chr(10) &
                                                           Chr(13) & Chr(10) &
                                                           "Deseja atualizar agora?", MsgBoxStyle.Question + MsgBoxStyle.YesNo,
                                                          "Atualização Automática")

                    If pergunta = MsgBoxResult.Yes Then

                        'Cria o frmAtualizacaoAutomatica
                        Dim oFrmAA As New AutoUpdate.frmAtualizacaoAutomatica
                        ' The update form is shown modeless and owned by this form before
                        ' ExecutarAtualizacao is called, so the window is already on screen while
                        ' the update runs.
                        oFrmAA.Show(Me)

                        'Executa atualização
                        oFrmAA.ExecutarAtualizacao()

                    End If
                Else
                    'Exibe mensagem
                    MsgBox("Existem atualizações disponíveis!" & Chr(13) & Chr(10) &
                               Chr(13) & Chr(10) &
                               "Clique no botão OK para iniciar o processo de atualização. Assim que o processo for concluído, o sistema reiniciará automaticamente.", MsgBoxStyle.Information,
                               "Atualização Automática")

                    'Cria o frmAtualizacaoAutomatica
                    Dim oFrmAA As New AutoUpdate.frmAtualizacaoAutomatica
                    oFrmAA.Show(Me)

                    'Executa atualização
                    oFrmAA.ExecutarAtualizacao()
                End If

                'Aborta a execução da thread principal
                Try
                    ' This step runs after both branches, including when the user answered No. Any
                    ' exception from Abort, such as one from an unset thread reference, is caught
                    ' and discarded.
                    AutoUpdate.modUpdate.threadAutoUpdate.Abort()
                Catch ex As Exception
                End Try

            ' "N" means no update was found. The timer stops either way, but the message appears
            ' only when bolVerificacaoInicial is False, the value both menu handlers set. Any
            ' other check stays silent on this result.
            Case "N"

                'Para o timer
                TimerCheckUpdate.Enabled = False


                If AutoUpdate.modUpdate.bolVerificacaoInicial = False Then
                    'Exibe mensagem
                    MsgBox("O sistema já está atualizado!", MsgBoxStyle.Information)
                End If

            ' "E" reports a failed check. Like "N", it shows a message only when
            ' bolVerificacaoInicial is False.
            Case "E"
                'Existe um erro
                'desativa o timer
                TimerCheckUpdate.Enabled = False


                If AutoUpdate.modUpdate.bolVerificacaoInicial = False Then
                    'Exibe mensagem
                    If AutoUpdate.modUpdate.strMensagemErro = "" Then
                        MsgBox("Ocorreu um erro ao verificar se existem atualizações disponíveis!", MsgBoxStyle.Exclamation,
                               "Atualização Automática")
                    Else
                        MsgBox("Ocorreu um erro ao verificar se existem atualizações disponíveis!" & Chr(13) & Chr(10) &
                               Chr(13) & Chr(10) &
                               AutoUpdate.modUpdate.strMensagemErro, MsgBoxStyle.Exclamation, "Atualização Automática")
                    End If

                End If

        End Select
    End Sub


#End Region

#Region "Menu Manutenção"
    ''' <summary>
    ''' Passes two file names joined by a semicolon as the first argument, and an empty string as
    ''' the second.
    ''' </summary>
    Private Sub MenuManutencaoGerarUpdateDat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuManutencaoGerarUpdateDat.Click

        'Gera o arquivo
        AutoUpdate.modUpdate.MontaUpdateDat("update.dat;version.dat", "")

    End Sub
#End Region

#Region "Ferramentas"
    Private Sub MenuFerramentasConfiguracoesProxy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuFerramentasConfiguracoesProxy.Click
        Dim oFrmCP As frmConfiguracoesProxy
        oFrmCP = New frmConfiguracoesProxy
        oFrmCP.Show(Me)

    End Sub

    Private Sub TestesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TestesToolStripMenuItem.Click
        Dim oFrm As frmTestes
        oFrm = New frmTestes
        oFrm.Show(Me)
    End Sub

#End Region

#Region "Atendimento Comercial"
    ''' <summary>
    ''' Uses the VB default instance frmAtendimentoComercial, so this menu keeps at most one such
    ''' window. If that window is visible, a minimized one is restored straight to Maximized rather
    ''' than Normal; otherwise it is only brought to the front.
    ''' </summary>
    Private Sub MenuAtendimentoComercialAtendimento_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuAtendimentoComercialAtendimento.Click
        If frmAtendimentoComercial.Visible Then
            If frmAtendimentoComercial.WindowState = FormWindowState.Minimized Then
                frmAtendimentoComercial.WindowState = FormWindowState.Maximized
            Else
                frmAtendimentoComercial.BringToFront()
            End If
        Else
            ' Accessing a default instance that has been closed and disposed makes My.Forms create
            ' a new one. This Show therefore works again after the user closes the window.
            frmAtendimentoComercial.Show(Me)
        End If
    End Sub

    Private Sub mnuTipoAtendimento_Click(sender As Object, e As EventArgs) Handles mnuTipoAtendimento.Click
        Dim oFrmCTA As Cadastro.UI.frmCadastroTipoAtendimento
        oFrmCTA = New Cadastro.UI.frmCadastroTipoAtendimento
        oFrmCTA.Show(Me)
    End Sub
#End Region

#Region "Navegacao"

    Private Sub MotivoParaAferiçãoDeMedidorToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MotivoParaAferiçãoDeMedidorToolStripMenuItem.Click
        Dim oFrm As New Cadastro.UI.frmCadastroMedidorMotivo
        oFrm.Show(Me)
    End Sub

    Private Sub MenuCadastrosCaminhoHtmlInformacoes_Click(sender As Object, e As EventArgs) Handles MenuCadastrosCaminhoHtmlInformacoes.Click
        Dim oFrm As New Cadastro.UI.frmCadastroCaminhoHtmlInformacao
        oFrm.Show(Me)
    End Sub
#End Region

#Region "Novos Prospectos"

    Private Sub OrdensDeServiçoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OrdensDeServiçoToolStripMenuItem.Click
        Dim oFrm As frmOrdemServico
        oFrm = New frmOrdemServico
        oFrm.Show(Me)

    End Sub
    Private Sub mnuFamilia_Click(sender As Object, e As EventArgs) Handles mnuFamilia.Click
        Dim oFrmCF As Cadastro.UI.frmCadastroFamilia
        oFrmCF = New Cadastro.UI.frmCadastroFamilia
        oFrmCF.Show(Me)
    End Sub
    Private Sub mnuFamiliaFornecedor_Click(sender As Object, e As EventArgs) Handles mnuFamiliaFornecedor.Click
        Dim oFrmCRF As Cadastro.UI.frmCadastroFamiliaFornecedor
        ' The family-supplier form receives classPrincipal.strBD_Almox in its constructor, while
        ' the family form above takes no argument.
        oFrmCRF = New Cadastro.UI.frmCadastroFamiliaFornecedor(classPrincipal.strBD_Almox)
        oFrmCRF.Show(Me)
    End Sub
#End Region

#Region "ToolBar"
    ''' <summary>
    ''' Reuses the menu handler through PerformClick. PerformClick raises Click only when the item
    ''' is enabled, so when confMenus has disabled the menu item, this button does nothing.
    ''' </summary>
    Private Sub btAtendimento_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btAtendimento.Click
        MenuAtendimentoComercialAtendimento.PerformClick()
    End Sub
    Private Sub btOrdemServico_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btOrdemServico.Click
        ' Goes through the menu item, like the service button, so it follows the item's permission.
        OrdensDeServiçoToolStripMenuItem.PerformClick()
    End Sub

#End Region

#Region "Cadastros Gerais"

    Private Sub MenuCadastrosContasUsuario_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuCadastrosContasUsuario.Click
        Dim oFrmC As Apoio.UI.frmCadastroUsuarios
        oFrmC = New Apoio.UI.frmCadastroUsuarios
        oFrmC.Show(Me)
    End Sub

    Private Sub MenuCadastrosPermissoesMenus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuCadastrosPermissoesMenus.Click
        Dim oFrmC As Apoio.UI.frmCadastroPermissaoMenu
        ' Passes the live MenuPrincipal strip, the same one confMenus walks, to the menu
        ' permission form.
        oFrmC = New Apoio.UI.frmCadastroPermissaoMenu(MenuPrincipal)
        oFrmC.Show(Me)
    End Sub


#End Region

#Region "Relacionamentos"

    Private Sub ImprimirReclamaçãoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImprimirReclamaçãoToolStripMenuItem.Click

    End Sub

#End Region

#Region "Medicao"

#Region "CadastroMedidor"

    Private Sub MedidorToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MedidorToolStripMenuItem.Click
        Dim oFrmM As Medicao.UI.frmCadastroMedidor
        ' The Medicao forms in this region receive classPrincipal.strBD_Medicao as their database
        ' argument. Some also receive other database names, as the ramal form below does.
        oFrmM = New Medicao.UI.frmCadastroMedidor(classPrincipal.strBD_Medicao)
        oFrmM.Show(Me)
    End Sub

#End Region

#Region "Relatórios"
    Private Sub ImprimirAcompanhamentoDeTrocaDeMedidorToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImprimirAcompanhamentoDeTrocaDeMedidorToolStripMenuItem.Click

        Dim cod_unidademedidor As String = "20130821143224"
        Dim cod_historico As String = "1"

        Relatorio.UI.modImpressao.ImprimirRegistroDeAcompanhamentoDeServicoDeTrocaDeMedidor(Me, 4722, cod_unidademedidor, cod_historico)

    End Sub
#End Region

#Region "cadastros"
    Private Sub CorrenteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CorrenteToolStripMenuItem.Click
        Dim oFrmMEC As Medicao.UI.frmCadastroCorrente
        oFrmMEC = New Medicao.UI.frmCadastroCorrente(classPrincipal.strBD_Medicao)
        oFrmMEC.Show(Me)
    End Sub


    Private Sub DisjuntorToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DisjuntorToolStripMenuItem.Click
        Dim oFrmMED As Medicao.UI.frmCadastroDisjuntor
        oFrmMED = New Medicao.UI.frmCadastroDisjuntor(classPrincipal.strBD_Medicao)
        oFrmMED.Show(Me)
    End Sub

    Private Sub FabricanteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FabricanteToolStripMenuItem.Click
        Dim oFrmMF As Medicao.UI.frmCadastroFabricante
        oFrmMF = New Medicao.UI.frmCadastroFabricante(classPrincipal.strBD_Medicao)
        oFrmMF.Show(Me)
    End Sub

    Private Sub FormaçãoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FormaçãoToolStripMenuItem.Click
        Dim oFrmMF As Medicao.UI.frmCadastroFormacao
        oFrmMF = New Medicao.UI.frmCadastroFormacao(classPrincipal.strBD_Medicao)
        oFrmMF.Show(Me)
    End Sub

    Private Sub GrandezaDeMedidaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GrandezaDeMedidaToolStripMenuItem.Click
        Dim oFrmMGM As Medicao.UI.frmCadastroGrandezaMedida
        oFrmMGM = New Medicao.UI.frmCadastroGrandezaMedida(classPrincipal.strBD_Medicao)
        oFrmMGM.Show(Me)
    End Sub

    Private Sub IsolaçãoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IsolaçãoToolStripMenuItem.Click
        Dim oFrmMI As Medicao.UI.frmCadastroIsolacao
        oFrmMI = New Medicao.UI.frmCadastroIsolacao(classPrincipal.strBD_Medicao)
        oFrmMI.Show(Me)
    End Sub

    Private Sub LocalDeInstalaçãoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LocalDeInstalaçãoToolStripMenuItem.Click
        Dim oFrmML As Medicao.UI.frmCadastroLocalInstalacao
        oFrmML = New Medicao.UI.frmCadastroLocalInstalacao(classPrincipal.strBD_Medicao)
        oFrmML.Show(Me)
    End Sub

    Private Sub MaterialDeRamalToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MaterialDeRamalToolStripMenuItem.Click
        Dim oFrmMMR As Medicao.UI.frmCadastroMaterial
        oFrmMMR = New Medicao.UI.frmCadastroMaterial(classPrincipal.strBD_Medicao)
        oFrmMMR.Show(Me)
    End Sub

    Private Sub PotênciaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PotênciaToolStripMenuItem.Click
        Dim oFrmMP As Medicao.UI.frmCadastroPotencia
        oFrmMP = New Medicao.UI.frmCadastroPotencia(classPrincipal.strBD_Medicao)
        oFrmMP.Show(Me)
    End Sub

    Private Sub ProprietárioToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProprietárioToolStripMenuItem.Click
        Dim oFrmMP As Medicao.UI.frmCadastroProprietario
        oFrmMP = New Medicao.UI.frmCadastroProprietario(classPrincipal.strBD_Medicao)
        oFrmMP.Show(Me)
    End Sub

    Private Sub SituaçãoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SituaçãoToolStripMenuItem.Click
        Dim oFrmMS As Medicao.UI.frmCadastroSituacao
        oFrmMS = New Medicao.UI.frmCadastroSituacao(classPrincipal.strBD_Medicao)
        oFrmMS.Show(Me)
    End Sub

    Private Sub TensãoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TensãoToolStripMenuItem.Click
        Dim oFrmMT As Medicao.UI.frmCadastroTensao
        oFrmMT = New Medicao.UI.frmCadastroTensao(classPrincipal.strBD_Medicao)
        oFrmMT.Show(Me)
    End Sub

    Private Sub RamalToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RamalToolStripMenuItem.Click
        Dim oFrmMR As Medicao.UI.frmCadastroRamal
        ' Unlike the other Medicao forms, this one gets four database names plus this form as an
        ' argument, and it is still shown owned by Me.
        oFrmMR = New Medicao.UI.frmCadastroRamal(classPrincipal.strBD_Medicao, classPrincipal.strBD_Almox, classPrincipal.strBD_Vida, classPrincipal.strBancoDados, Me)
        oFrmMR.Show(Me)

    End Sub

#End Region

#End Region

#Region "Impressão do Formulário de Vistoria"

    Private Sub mnuImprimirOS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuImprimirOS.Click

        ' The wait form is shown modeless before the print call and closed right after the call
        ' returns. It stays on screen only for the length of that synchronous call.
        Dim oFrmAguarde As New Apoio.UI.frmAguarde
        oFrmAguarde.Show(Me)
        Relatorio.UI.modImpressao.ImprimeReprovacaoVistoriaNovaLigacao("20131001134718", 2, "", "Formulário de Vistoria de Unidade Consumidora", Me, False, 2, "uc_nova_ligacao")
        oFrmAguarde.Close()
    End Sub

#End Region

#Region " Importar Saldo de Medidores "
    Private Sub TipoMedidorAlmoxToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TipoMedidorAlmoxToolStripMenuItem.Click
        Dim oFrmM As Medicao.UI.frmCadastroTipoMedidorAlmox
        ' Receives two database names, the Almox one first and then the Medicao one, in that
        ' order.
        oFrmM = New Medicao.UI.frmCadastroTipoMedidorAlmox(classPrincipal.strBD_Almox, classPrincipal.strBD_Medicao)
        oFrmM.Show(Me)
    End Sub

#End Region

#Region "Novo Consumidor"
    Private Sub MenuCadastrosConsumidor_Click(sender As Object, e As EventArgs) Handles MenuCadastrosConsumidor.Click
        Dim oFrm As Cadastro.UI.frmCadastroConsumidor
        oFrm = New Cadastro.UI.frmCadastroConsumidor(0, 0, "", "")
        oFrm.Show(Me)
    End Sub
#End Region

#Region "Os Reprovada"

    Private Sub MenuCadastrosMotivoReprovacaoOs_Click(sender As Object, e As EventArgs) Handles MenuCadastrosMotivoReprovacaoOs.Click
        Dim oFrm As New Cadastro.UI.frmCadastroMotivoReprovacaoOS
        oFrm.Show(Me)
    End Sub

#End Region

#Region "Menu Tipo Desligamentos Especiais"

    Private Sub MenuCadatrosMotivoAlteracaoCarga_Click(sender As Object, e As EventArgs) Handles MenuCadatrosMotivoAlteracaoCarga.Click
        Dim oFrm As New Cadastro.UI.frmCadastroMotivoAlteracaoCarga
        oFrm.Show(Me)
    End Sub
#End Region

#Region "Cadastrar Causas e Serviços do Dano Elétr"

    Private Sub MenuCadastrosCausaPerturbacaoDanoEletrico_Click(sender As Object, e As EventArgs) Handles MenuCadastrosCausaPerturbacaoDanoEletrico.Click
        Dim oFrm As New Cadastro.UI.frmCadastroDanoEletricoCausaPerturbacao
        oFrm.Show(Me)
    End Sub

    Private Sub MenuCadastrosServicosDanoEletrico_Click(sender As Object, e As EventArgs) Handles MenuCadastrosServicosDanoEletrico.Click
        Dim oFrm As New Cadastro.UI.frmCadastroDanoEletricoServicos
        oFrm.Show(Me)
    End Sub
    Private Sub MenuCadastrosFornecedor_Click(sender As Object, e As EventArgs) Handles MenuCadastrosFornecedor.Click
        Dim oFrm As New Cadastro.UI.frmCadastroFornecedor
        oFrm.Show(Me)
    End Sub

#End Region

#Region "Relatório de Indicador de Atendimento Comercial"
    Private Sub RessarcimentoDeIndDeAtendComercialToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RessarcimentoDeIndDeAtendComercialToolStripMenuItem.Click
        Dim oFrm As frmCalculoRessarcimentoAtendimento
        oFrm = New frmCalculoRessarcimentoAtendimento
        oFrm.Show(Me)

    End Sub
#End Region

#Region "3.RASTREAMENTO DE ERROS - BD_NSS"

    Private Sub RastreamentoDeErrosToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RastreamentoDeErrosToolStripMenuItem.Click
        Dim oFrm As New Apoio.UI.frmRelErro
        oFrm.Show(Me)
    End Sub

#End Region

#Region "9) RELATÓRIO DE CONTROLE DE ORDEM DE SERVIÇO DRECLAMAÇÃO"
    Private Sub OrdeDeServiçoReclamaçãoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles OrdeDeServiçoReclamaçãoToolStripMenuItem.Click
        Dim oFrm As New frmRelOS
        oFrm.Show(Me)
    End Sub
#End Region

#Region "Relatório de Alteração e Auditoria - BD_NSS / Agravos"

    Private Sub PesquisaDeAlteraçõesEAuditoriaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PesquisaDeAlteraçõesEAuditoriaToolStripMenuItem.Click
        Dim oFrm As New frmPesquisaAuditoria
        oFrm.Show(Me)
    End Sub

#End Region

#Region "Medição - Relatórios"
    Private Sub SaldoDeMedidoresToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SaldoDeMedidoresToolStripMenuItem.Click
        Dim oFrm As New Medicao.UI.frmRelSaldoMedidor
        oFrm.Show(Me)
    End Sub
#End Region

#Region "Ferramentas - Usuários"
    Private Sub MenuFerramentasTrocarUsuario_Click(sender As Object, e As EventArgs) Handles MenuFerramentasTrocarUsuario.Click
        ' Disconnects first, then shows the default frmLogin instance, and only then closes this
        ' form. This leaves another form open at the moment this one closes.
        Modulos.classMySQL.Desconectar()
        frmLogin.Show()
        Me.Close()
    End Sub
#End Region

#Region "Ferramentas - Empresas"
    Private Sub MenuFerramentasTrocarEmpresa_Click(sender As Object, e As EventArgs) Handles MenuFerramentasTrocarEmpresa.Click
        ' Opens the regional selection form as an owned child. The form itself does the switch.
        Dim oFrm As New frmSelecionarRegional
        oFrm.Show(Me)
    End Sub
#End Region

#Region "Relatórios Comercialização"
    Private Sub PesquisaCobrançaDeTaxasNoFatwinToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PesquisaCobrançaDeTaxasNoFatwinToolStripMenuItem.Click
        Dim oFrm As New frmPesquisaTaxasFatwin
        oFrm.Show(Me)
    End Sub
#End Region

#Region "Feriados"

    Private Sub mnuFeriados_Click(sender As Object, e As EventArgs) Handles mnuFeriados.Click
        Dim oFrmFeriado As New Cadastro.UI.frmCadastroFeriado
        oFrmFeriado.Show(Me)
    End Sub

#End Region

#Region "Atendimento Telefônico"

    ''' <summary>
    ''' The timer is disabled on entry and re-enabled in Finally. This stops another Tick from
    ''' running while this one is still checking the file or opening the form, and the timer
    ''' restarts even if File.Exists, Kill or Show throws. Such an exception is not caught here, so
    ''' it still propagates after Finally runs.
    ''' </summary>
    Private Sub TimerAtendimentoTelefonico_Tick(sender As Object, e As EventArgs) Handles TimerAtendimentoTelefonico.Tick
        Me.TimerAtendimentoTelefonico.Enabled = False
        ' The presence of this file in the application directory signals an incoming call. It is
        ' deleted before the form opens, so one signal opens exactly one screen.
        Try
            If System.IO.File.Exists(My.Application.Info.DirectoryPath & "\" & pArquivoAtendimentoTelefonico) Then
                Kill(My.Application.Info.DirectoryPath & "\" & pArquivoAtendimentoTelefonico)
                ' Each signal creates a new frmAtendimentoComercial, separate from the default
                ' instance that the Atendimento menu reuses. Several signals can therefore open
                ' several screens.
                Dim frmAtend As New frmAtendimentoComercial
                ' The flag is set before Show, so it is already in place when the form's Load runs
                ' during Show.
                frmAtend.pAtendimentoTelefonico = "1"
                frmAtend.Show(Me)
            End If
        Finally
            Me.TimerAtendimentoTelefonico.Enabled = True
        End Try
    End Sub

#End Region

#Region "Ferramentas - Backup"
    Private Sub MenuFerramentasFazerBackupBancoDados_Click(sender As Object, e As EventArgs) Handles MenuFerramentasFazerBackupBancoDados.Click
        Dim oFrm As New frmBackup
        oFrm.Show(Me)
    End Sub
#End Region

#Region "Relatórios > Administrativo > UCs Desligadas Com Ramais"
    Private Sub UCsDesligadasComRamalToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles UCsDesligadasComRamalToolStripMenuItem.Click
        Dim oFrm As New frmRelUCDesligadaRamal
        oFrm.Show(Me)
    End Sub
#End Region

#Region "Relatórios > Comercialização - Convênios > Convênios"
    Private Sub ConvêniosToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ConvêniosToolStripMenuItem.Click
        Dim oFrm As New frmRelConvenios
        oFrm.Show(Me)
    End Sub
#End Region

#Region "Relatórios > Administrativo > Ficha Matrícula Sócio"
    Private Sub MenuRelatoriosFichaMatriculaSocio_Click(sender As Object, e As EventArgs) Handles MenuRelatoriosFichaMatriculaSocio.Click
        Dim oFrm As New frmRelFichaMatricula
        oFrm.Show(Me)
    End Sub
#End Region

#Region "Relatórios >COMERCIAL/RELACIONAMENTO - INDICADORES - NOVA LIGAÇÃO"
    Private Sub MenuRelatoriosIndicadoresNovasLigacoes_Click(sender As Object, e As EventArgs) Handles MenuRelatoriosIndicadoresNovasLigacoes.Click
        ' The indicator report takes a TipoOS value; this menu selects NovaLigacao.
        Dim oFrm As New frmRelatorioIndicadores3001e300202(frmRelatorioIndicadores3001e300202.TipoOS.NovaLigacao)
        oFrm.Show(Me)
    End Sub
#End Region

End Class

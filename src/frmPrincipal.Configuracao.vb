' Runs the main form's startup and opens the tools menu's settings and database screens. On load
' it sets the spreadsheet library license, stops both timers and closes the login form. It then
' fills the status labels and asks for the regional and the service post in modal dialogs. Next it
' hides restricted menus from users other than admin or support and loads cooperative settings.
' Outside the debugger it starts the update check, and finally it applies the menu profile and the
' ombudsman option.
Imports System.Reflection
Imports Modulos
Imports AutoUpdate

Partial Public Class frmPrincipal
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each click creates a new form shown modeless with the main form as owner, so repeated clicks
    ''' open more windows.
    ''' </summary>
    Private Sub ConfiguraçõesToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles MenuFerramentasConfiguracoes.Click
        Dim objTela As Apoio.UI.frmConfiguracoes = New Apoio.UI.frmConfiguracoes
        objTela.Show(Me)
    End Sub

    Private Sub ConfigurarToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles MenuFerramentasBancoDeDadosConfigurar.Click
        Dim objTela As frmMySqlConfig = New frmMySqlConfig
        objTela.Show(Me)
    End Sub

    Private Sub BackupToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles MenuFerramentasBancoDeDadosBackup.Click
        Dim objTela As frmMySqlBackUp = New frmMySqlBackUp
        objTela.Show(Me)
    End Sub

    Private Sub RestaurarBackupToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles MenuFerramentasBancoDeDadosRestaurarBackup.Click
        Dim objTela As frmMySqlRestore = New frmMySqlRestore
        objTela.Show(Me)
    End Sub

    Private Sub frmPrincipal_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Any exception while setting the license is swallowed, so loading continues without it.
        Try
            'under we set our license.
            GemBox.Spreadsheet.SpreadsheetInfo.SetLicense(classPrincipal.Crypt("ÅÔÆÖ" & ChrW(173) & "ÆÔ¸×" & ChrW(173) & "¶Ò·È" & ChrW(173) & "´ÅÂÂ"))

        Catch ex As Exception

        End Try

        ' Both timers are stopped here; from this point only the update and ombudsman checks below
        ' can turn them back on.
        If TimerCheckUpdate.Enabled Then
            TimerCheckUpdate.Enabled = False
        End If

        If TimerNotificacaoOuvidoria.Enabled Then
            TimerNotificacaoOuvidoria.Enabled = False
        End If

        'fecho a tela de login para melhor performance.
        frmLogin.Close()

        'seto o id do meu sistema
        classPrincipal.intIdSistema = 7 '7 omeu sistema aqui é 7-MelreLia, conforme cadastrado no aplicativo smartUpdate

        'seta a versão gerada no painel
        Me.labelVersaoSistema.Text = Application.ProductVersion
        ' These values come from classPrincipal, filled before this form loads.
        Me.labelHostname.Text = classPrincipal.mySqlHostName
        Me.labelUsername.Text = classPrincipal.usuario.nome

        'chamo a tela de seleção de regional
        frmSelecionarRegional.ShowDialog()

        'chamo tela de selecao de postos
        frmSelecionaPostoAtendimento.ShowDialog()

        ' Only "admin" is compared case-sensitively; "Admin" is restricted, while "SUPORTE" passes
        ' because it is lowercased first.
        If classPrincipal.usuario.login <> "admin" And classPrincipal.usuario.login.ToLower <> "suporte" Then
            MenuFerramentasBancoDeDados.Enabled = False
            MenuFerramentasBancoDeDados.Visible = False
            MenuManutencao.Enabled = False
            MenuManutencao.Visible = False
            MenuFerramentasSeparador4.Visible = False
            'ferramenta de solicitacao de medidores
            MenuFerramentasSolicitacaoMedidores.Enabled = False
            MenuFerramentasSolicitacaoMedidores.Visible = False
        End If

        'verifico se é uma cooperativa.
        classPrincipal.cooperativa = classPrincipal.GetConfig("cooperativa", False, "", "")
        ' Each GetConfig call passes False as its second argument, the same as the other boolean
        ' options read here.
        classPrincipal.cooperativa_localvotacao = classPrincipal.GetConfig("cooperativa.comprovantelocalvotacao", False, "", "")
        classPrincipal.cooperativa_matricula = classPrincipal.GetConfig("cooperativa.matricula", False, "", "")

        'CASO ELE NÃO SEJA EXECUTADO A PARTIR DA IDE, ENTÃO VERIFICO SE A VERSAO ATUAL É A ÚLTIMA LIBERADA.
        If Not System.Diagnostics.Debugger.IsAttached Then

            'seto variável AutoUpdate
            AutoUpdate.modPrincipal.strAssemblyName = Assembly.GetEntryAssembly().GetName.Name.ToLower
            ' These module fields are set before any update check call below.
            AutoUpdate.modPrincipal.strNomeSistema = classPrincipal.strNomeSistema
            AutoUpdate.modPrincipal.intIdEmpresa = classPrincipal.intIdEmpresa
            AutoUpdate.modPrincipal.intIdUsuario = classPrincipal.usuario.id

            'obrigatório na inicialização.
            AutoUpdate.modUpdate.strAtualizacaoDisponivel = ""

            ' The update timer is turned on again only in this branch, so under the debugger it
            ' stays off.
            TimerCheckUpdate.Enabled = True

            AutoUpdate.modUpdate.bolVerificacaoInicial = True

            'botao tem que ser acionado pelo timer.

            If Not classPrincipal.GetConfig("autoUpdate.redeLocal", False, "", "") Then
                'Executa a verificação
                AutoUpdate.modUpdate.IniciaVerificacao("S", AutoUpdate.modPrincipal.TipoUpdate.RepositorioLocal)
            Else
                ' The remote path must be assigned before IniciaVerificacao runs with
                ' RepositorioRemoto.
                AutoUpdate.modPrincipal.strRemotePath = classPrincipal.GetConfig("autoUpdate.caminhoRepositorio", "", "", "")
                AutoUpdate.modUpdate.IniciaVerificacao("N", AutoUpdate.modPrincipal.TipoUpdate.RepositorioRemoto)
            End If

        End If

        ' This runs even under the debugger, so a failed version check still triggers the
        ' check-updates menu through PerformClick.
        If classPrincipal.usuario.login <> "admin" And classPrincipal.usuario.login.ToLower <> "suporte" Then
            If classPrincipal.validaVersaoExecutavel() = False Then
                MenuAjudaVerificarAtualizacoes.PerformClick()
            End If
        End If

        ' With perfil_menus of zero or below, the menus stay as set above.
        If classPrincipal.usuario.perfil_menus > 0 Then
            confMenus()
        End If

        'verifico se existem incidentes por notificação
        iblnMenuOuvidoria = classPrincipal.GetConfig("sistema.opcao.ouvidoria", False, "", "")
        ' The timer was stopped earlier, so it ends up running exactly when the ombudsman option
        ' is on.
        If TimerNotificacaoOuvidoria.Enabled = False And iblnMenuOuvidoria = True Then
            TimerNotificacaoOuvidoria.Enabled = True
        End If

        ' The menu entry and its toolbar button both follow the same option, showing or hiding
        ' together.
        MenuAtendimentoComercialControleDeOuvidoria.Enabled = iblnMenuOuvidoria
        MenuAtendimentoComercialControleDeOuvidoria.Visible = iblnMenuOuvidoria
        btControleOuvidoria.Enabled = iblnMenuOuvidoria
        btControleOuvidoria.Visible = iblnMenuOuvidoria

        ' Profile 11 replaces the logo image.
        If classPrincipal.usuario.perfil_menus = 11 Then
            PictureBox3.Image = My.Resources.logo_cod
        End If
    End Sub

End Class

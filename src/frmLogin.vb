Imports Microsoft.Win32
Imports MySqlConnector
Imports Modulos

Public Class frmLogin

    ''' <summary>
    ''' Perfis de conexão gravados por frmMySqlConfig: cada valor desta chave é um perfil, cujo
    ''' conteúdo é a string de conexão (servidor, porta, usuário, senha e banco de dados).
    ''' </summary>
    Private Function GetChaveConexoes() As RegistryKey
        Return Registry.CurrentUser.OpenSubKey("Software\New Service System\" & classPrincipal.strNomeSistema & "\conexoes", False)
    End Function

    Private Sub frmLogin_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim RegConexoes As RegistryKey = GetChaveConexoes()

        cmbConexao.Items.Clear()
        If Not RegConexoes Is Nothing Then
            cmbConexao.Items.AddRange(RegConexoes.GetValueNames)
        End If
        ' Sem perfil gravado, valem as configurações padrão do programa.
        If cmbConexao.Items.Count = 0 Then
            cmbConexao.Items.Add(classPrincipal.mySqlHostName)
        End If
        cmbConexao.SelectedIndex = 0
    End Sub

    Private Sub btEntrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btEntrar.Click
        Dim rsUsuario As ADODB.Recordset

        If txtUsuario.Text.Trim = "" Or txtSenha.Text = "" Then
            MsgBox("Informe o usuário e a senha!", MsgBoxStyle.Exclamation, classPrincipal.strTituloMensagem)
            If txtUsuario.Text.Trim = "" Then txtUsuario.Focus() Else txtSenha.Focus()
            Exit Sub
        End If

        SetPerfilConexao()

        Try
            rsUsuario = classMySQL.ExecutarParametros("SELECT `id`, `nome`, `login`, `perfil_menus`, `tipo_acesso` FROM `usuarios` WHERE `login` = ? AND `senha` = SHA2(?, 256)",
                                                      txtUsuario.Text.Trim, txtSenha.Text)
        Catch ex As Exception
            MsgBox("Não foi possível conectar ao banco de dados!" & vbCrLf & ex.Message, MsgBoxStyle.Critical, classPrincipal.strTituloMensagem)
            Exit Sub
        End Try

        If rsUsuario.EOF Then
            MsgBox("Usuário ou senha inválidos!", MsgBoxStyle.Exclamation, classPrincipal.strTituloMensagem)
            txtSenha.Clear()
            txtSenha.Focus()
            Exit Sub
        End If

        classPrincipal.usuario.id = rsUsuario.Fields("id").Value
        classPrincipal.usuario.nome = rsUsuario.Fields("nome").Value
        classPrincipal.usuario.login = rsUsuario.Fields("login").Value
        classPrincipal.usuario.senha = txtSenha.Text
        classPrincipal.usuario.perfil_menus = rsUsuario.Fields("perfil_menus").Value
        classPrincipal.usuario.tipoAcesso = rsUsuario.Fields("tipo_acesso").Value
        rsUsuario.Close()

        'a tela principal fecha esta tela no seu Load.
        frmPrincipal.Show()
    End Sub

    ''' <summary>
    ''' Passa as configurações do perfil escolhido a classPrincipal e fecha a conexão aberta, para
    ''' que a próxima consulta conecte com elas.
    ''' </summary>
    Private Sub SetPerfilConexao()
        Dim RegConexoes As RegistryKey = GetChaveConexoes()
        Dim csbConexao As MySqlConnectionStringBuilder

        If RegConexoes Is Nothing OrElse RegConexoes.GetValue(cmbConexao.Text) Is Nothing Then Exit Sub
        csbConexao = New MySqlConnectionStringBuilder(RegConexoes.GetValue(cmbConexao.Text))
        classPrincipal.mySqlHostName = csbConexao.Server
        classPrincipal.mySqlPort = csbConexao.Port
        classPrincipal.mySqlUserName = csbConexao.UserID
        classPrincipal.mySqlPassWord = csbConexao.Password
        If csbConexao.Database <> "" Then classPrincipal.mySqlDataBase = csbConexao.Database
        classMySQL.Desconectar()
    End Sub

    Private Sub btCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btCancelar.Click
        Me.Close()
    End Sub

End Class

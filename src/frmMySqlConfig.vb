Imports Microsoft.Win32
Imports MySqlConnector

''' <summary>
''' Ferramentas > Banco de dados > Configurar: os perfis de conexão gravados no registro, que o
''' login oferece (novo, renomear, excluir e os dados de conexão do perfil escolhido).
''' </summary>
Public Class frmMySqlConfig

    ''' <summary>
    ''' Returns the per-user registry path that ends with a backslash, so callers append "conexoes".
    ''' InserirPerfil and RenomearPerfil build the same path inline, so a change here must be
    ''' repeated there.
    ''' </summary>
    Private Function ChavePerfis() As String
        Return "Software\New Service System\" & Modulos.classPrincipal.strNomeSistema & "\"
    End Function

    ''' <summary>
    ''' Grava um novo perfil de conexão, com as configurações atuais do programa, na chave que
    ''' frmLogin e frmMySqlConfigEdit leem.
    ''' </summary>
    Friend Sub InserirPerfil(ByVal pPerfil As String)
        ' Copies the program's current connection settings into a connection string. SetValue
        ' overwrites any profile that already has the same name.
        Dim csbConexao As New MySqlConnectionStringBuilder
        csbConexao.Server = Modulos.classPrincipal.mySqlHostName
        csbConexao.Port = Modulos.classPrincipal.mySqlPort
        csbConexao.UserID = Modulos.classPrincipal.mySqlUserName
        csbConexao.Password = Modulos.classPrincipal.mySqlPassWord
        csbConexao.Database = Modulos.classPrincipal.mySqlDataBase
        Registry.CurrentUser.CreateSubKey("Software\New Service System\" & Modulos.classPrincipal.strNomeSistema & "\conexoes").SetValue(pPerfil, csbConexao.ConnectionString)
    End Sub

    Friend Sub RenomearPerfil(ByVal pNomeAnterior As String, ByVal pNomeNovo As String)
        Dim RegConexoes As RegistryKey = Registry.CurrentUser.CreateSubKey("Software\New Service System\" & Modulos.classPrincipal.strNomeSistema & "\conexoes")
        ' The value is read and written under the new name before the old name is deleted. If the
        ' old name does not exist, the new profile gets an empty string.
        RegConexoes.SetValue(pNomeNovo, RegConexoes.GetValue(pNomeAnterior, ""))
        RegConexoes.DeleteValue(pNomeAnterior, False)
    End Sub

    Private Sub CarregarPerfis(ByVal pSelecionar As String)
        ' CreateSubKey makes sure the key exists, so the list can be filled even on first use.
        Dim RegConexoes As RegistryKey = Registry.CurrentUser.CreateSubKey(ChavePerfis() & "conexoes")
        lstPerfis.Items.Clear()
        lstPerfis.Items.AddRange(RegConexoes.GetValueNames)
        If lstPerfis.Items.Contains(pSelecionar) Then
            ' Setting a selection raises SelectedIndexChanged, which fills the connection fields.
            lstPerfis.SelectedItem = pSelecionar
        ElseIf lstPerfis.Items.Count > 0 Then
            lstPerfis.SelectedIndex = 0
        Else
            ' With an empty list no selection event fires, so the handler is called directly to
            ' clear the fields and disable the group.
            lstPerfis_SelectedIndexChanged(lstPerfis, EventArgs.Empty)
        End If
    End Sub

    Private Sub AbrirEdicao(ByVal pInserindo As Boolean)
        Dim frmEdit As New frmMySqlConfigEdit
        frmEdit.inserindo = pInserindo
        frmEdit.nomeAnterior = lstPerfis.Text
        frmEdit.keyValue = ChavePerfis()
        frmEdit.ShowDialog(Me)
        ' After the modal edit closes, the list is reloaded and the name typed in the dialog is
        ' selected. If that name was not saved, the first profile is selected instead.
        CarregarPerfis(frmEdit.txtNome.Text.Trim)
    End Sub

    Private Sub frmMySqlConfig_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        CarregarPerfis("")
    End Sub

    Private Sub frmMySqlConfig_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' Owner must be set, so this form has to be shown with an owner.
        Owner.BringToFront()
        Me.Dispose()
    End Sub

    Private Sub lstPerfis_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstPerfis.SelectedIndexChanged
        Dim csbConexao As New MySqlConnectionStringBuilder
        If lstPerfis.SelectedIndex >= 0 Then
            ' A missing value gives "", which leaves the builder at its defaults.
            csbConexao.ConnectionString = Registry.CurrentUser.OpenSubKey(ChavePerfis() & "conexoes").GetValue(lstPerfis.Text, "")
        End If
        gbConexao.Enabled = lstPerfis.SelectedIndex >= 0
        txtServidor.Text = csbConexao.Server
        ' The port is shown only for a selected profile. Otherwise the builder's default port
        ' would appear in an empty form.
        txtPorta.Text = If(lstPerfis.SelectedIndex >= 0, csbConexao.Port.ToString, "")
        txtUsuario.Text = csbConexao.UserID
        txtSenha.Text = csbConexao.Password
        txtBanco.Text = csbConexao.Database
    End Sub

    Private Sub btNovo_Click(sender As Object, e As EventArgs) Handles btNovo.Click
        AbrirEdicao(True)
    End Sub

    Private Sub btRenomear_Click(sender As Object, e As EventArgs) Handles btRenomear.Click
        If lstPerfis.SelectedIndex < 0 Then
            MsgBox("Selecione um perfil!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        AbrirEdicao(False)
    End Sub

    Private Sub btExcluir_Click(sender As Object, e As EventArgs) Handles btExcluir.Click
        If lstPerfis.SelectedIndex < 0 Then
            MsgBox("Selecione um perfil!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        If MsgBox("Excluir o perfil """ & lstPerfis.Text & """?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            ' Passing False means a value that is already gone does not throw. The reload then
            ' selects the first remaining profile.
            Registry.CurrentUser.CreateSubKey(ChavePerfis() & "conexoes").DeleteValue(lstPerfis.Text, False)
            CarregarPerfis("")
        End If
    End Sub

    Private Sub btSalvar_Click(sender As Object, e As EventArgs) Handles btSalvar.Click
        Dim csbConexao As New MySqlConnectionStringBuilder
        If lstPerfis.SelectedIndex < 0 Then
            MsgBox("Selecione um perfil!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        If txtServidor.Text.Trim = "" Then
            MsgBox("Informe o servidor!", MsgBoxStyle.Exclamation)
            txtServidor.Focus()
            Exit Sub
        End If
        ' IsNumeric only checks that the text is a number. CUInt converts it, so "3306" gives
        ' 3306.
        If Not IsNumeric(txtPorta.Text) Then
            MsgBox("Informe a porta!", MsgBoxStyle.Exclamation)
            txtPorta.Focus()
            Exit Sub
        End If
        csbConexao.Server = txtServidor.Text.Trim
        csbConexao.Port = CUInt(txtPorta.Text)
        csbConexao.UserID = txtUsuario.Text.Trim
        ' The password is not trimmed, because spaces may be part of it.
        csbConexao.Password = txtSenha.Text
        csbConexao.Database = txtBanco.Text.Trim
        ' Overwrites the connection string of the selected profile and keeps its name.
        Registry.CurrentUser.CreateSubKey(ChavePerfis() & "conexoes").SetValue(lstPerfis.Text, csbConexao.ConnectionString)
        MsgBox("Dados gravados com sucesso!", MsgBoxStyle.Information)
    End Sub

    Private Sub btFechar_Click(sender As Object, e As EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

End Class

Imports System.Windows.Forms
Imports Xunit
Imports MelreLia
Imports Modulos

''' <summary>
''' Runs the program from its start (Main) and answers its screens as a user does, from timers on
''' the program's own message loop. Needs db/load.sh.
''' </summary>
Public Class InicioTests

    ''' <summary>
    ''' Starts the program; each time the login shows, pPasso gets it with the number of logins so far.
    ''' A second timer (one timer does not tick again while its handler waits on a dialog) confirms the
    ''' regional and service-point dialogs and closes message boxes. Returns when the program ends.
    ''' </summary>
    Private Shared Sub Executar(ByVal pPasso As Action(Of frmLogin, Integer))
        ' Counts each visible login the tick handler finds, so pPasso can tell the first login
        ' from a later one, such as the one shown after changing user.
        Dim intLogins As Integer = 0
        Dim tmrLogin As New Timer With {.Interval = 100}
        Dim tmrDialogos As New Timer With {.Interval = 100}
        AddHandler tmrLogin.Tick, Sub()
                                      ' A login form that exists but is hidden is not passed on or
                                      ' counted.
                                      Dim oLogin As frmLogin = Application.OpenForms.OfType(Of frmLogin).FirstOrDefault
                                      If oLogin IsNot Nothing AndAlso oLogin.Visible Then
                                          intLogins += 1
                                          pPasso(oLogin, intLogins)
                                      End If
                                  End Sub
        AddHandler tmrDialogos.Tick, Sub()
                                         ' The list is a copy because closing a form removes it
                                         ' from OpenForms, and changing that collection while
                                         ' enumerating it directly would throw.
                                         For Each f As Form In Application.OpenForms.Cast(Of Form).ToList
                                             If TypeOf f Is frmSelecionarRegional Then CType(f, frmSelecionarRegional).btConfirmar.PerformClick()
                                             If TypeOf f Is frmSelecionaPostoAtendimento Then CType(f, frmSelecionaPostoAtendimento).btConfirmar.PerformClick()
                                             ' Message boxes are matched by type name and closed,
                                             ' so an error message after a refused login does not
                                             ' stop the run.
                                             If f.GetType.Name = "MessageBoxForm" Then f.Close()
                                         Next
                                     End Sub
        ' Both timers start before ExecutarPrograma because it blocks until the program ends, and
        ' Windows Forms timers tick only on the message loop it runs.
        tmrLogin.Start()
        tmrDialogos.Start()
        ExecutarPrograma()
        ' Disposed here so they cannot tick into a later test's run on the same thread.
        tmrLogin.Dispose()
        tmrDialogos.Dispose()
    End Sub

    ''' <summary>
    ''' PerformClick runs the click handler at once, so the login result is in place when Entrar
    ''' returns.
    ''' </summary>
    Private Shared Sub Entrar(ByVal pLogin As frmLogin, ByVal pUsuario As String, ByVal pSenha As String)
        pLogin.txtUsuario.Text = pUsuario
        pLogin.txtSenha.Text = pSenha
        pLogin.btEntrar.PerformClick()
    End Sub

    <Fact>
    Public Sub LoginAbrePrincipalETrocarUsuarioVoltaAoLogin()
        Dim oPrincipal As frmPrincipal = Nothing
        Dim strTelas As String = ""
        ' On the first login, two refused attempts, then a valid one that opens the main form,
        ' then a change of user. On the second login, close it to end the program.
        Executar(Sub(oLogin, intLogin)
                     If intLogin = 1 Then
                         Entrar(oLogin, "admin", "errada")
                         Entrar(oLogin, "admin", "")
                         ' A count of 1 means the refused logins left only the login form open.
                         strTelas = Application.OpenForms.Count & "|"
                         Entrar(oLogin, "admin", "admin")
                         ' Single fails the test if the valid login opened no main form or more
                         ' than one.
                         oPrincipal = Application.OpenForms.OfType(Of frmPrincipal).Single
                         strTelas &= oLogin.IsDisposed & "|" & oPrincipal.labelUsername.Text & "|" & oPrincipal.labelNomeEmpresa.Text & "|" & oPrincipal.labelNomePostoAtendimento.Text
                         oPrincipal.MenuFerramentasTrocarUsuario.PerformClick()
                     Else
                         oLogin.Close()
                     End If
                 End Sub)
        Assert.Equal("1|True|Administrador|MelreLia|Sede", strTelas)
        ' The logged-in user and database name stay set in classPrincipal after the program has
        ' ended.
        Assert.Equal("admin", classPrincipal.usuario.login)
        Assert.Equal(1, classPrincipal.usuario.id_posto_atendimento)
        Assert.Equal("fatwin", classPrincipal.strBD_FatWin)
        Assert.True(oPrincipal.IsDisposed)
    End Sub

    <Fact>
    Public Sub PerfilEscondeOsItensDoMenuComPermissaoNegada()
        Dim strItens As String = ""
        ' INSERT IGNORE lets a rerun pass when the user already exists. perfil_menus 9001 ties the
        ' user to the permission rows below.
        classMySQL.Executar("INSERT IGNORE INTO `usuarios` (`nome`, `login`, `senha`, `perfil_menus`) VALUES ('Perfil', 'teste_perfil', SHA2('teste', 256), 9001)")
        ' Old rows for profile 9001 are cleared first, so the rows below are the only ones.
        classMySQL.Executar("DELETE FROM `permissao_menu_det` WHERE `id_permissao` = 9001")
        ' MenuAjuda is denied only under system 8, and the expected result keeps it available.
        ' MenuCadastrosColaborador has no row and stays available.
        classMySQL.Executar("INSERT INTO `permissao_menu_det` (`id_permissao`, `id_sistema`, `name`, `habilitado`) VALUES " &
                            "(9001, 7, 'MenuCadastrosBanco', 0), (9001, 7, 'MenuRelatorios', 0), (9001, 7, 'MenuCadastrosRota', 1), (9001, 8, 'MenuAjuda', 0), (9001, 7, 'OrdensDeServiçoToolStripMenuItem', 0)")
        Try
            Executar(Sub(oLogin, intLogin)
                         Entrar(oLogin, "teste_perfil", "teste")
                         Dim oPrincipal As frmPrincipal = Application.OpenForms.OfType(Of frmPrincipal).Single
                         ' Available is read because Visible reports False for items whose
                         ' drop-down is not shown.
                         For Each oItem As ToolStripItem In {oPrincipal.MenuCadastrosBanco, oPrincipal.MenuRelatorios, oPrincipal.MenuCadastrosRota, oPrincipal.MenuAjuda, oPrincipal.MenuCadastrosColaborador}
                             strItens &= oItem.Name & "=" & oItem.Available & ";"
                         Next
                         ' The toolbar button of a denied menu item opens nothing either.
                         oPrincipal.btOrdemServico.PerformClick()
                         ' Expected 0: the denied order-of-service item also blocks its toolbar
                         ' button.
                         strItens &= Application.OpenForms.OfType(Of frmOrdemServico).Count
                         Application.OpenForms.OfType(Of frmOrdemServico).ToList.ForEach(Sub(f) f.Close())
                         oPrincipal.Close()
                     End Sub)
        Finally
            ' In Finally, so the test user and its permissions are removed even when the run
            ' fails.
            classMySQL.Executar("DELETE FROM `permissao_menu_det` WHERE `id_permissao` = 9001")
            classMySQL.Executar("DELETE FROM `usuarios` WHERE `login` = 'teste_perfil'")
        End Try
        Assert.Equal("MenuCadastrosBanco=False;MenuRelatorios=False;MenuCadastrosRota=True;MenuAjuda=True;MenuCadastrosColaborador=True;0", strItens)
    End Sub

End Class

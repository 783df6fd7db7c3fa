''' <summary>
''' Lets the user view and edit proxy settings (enabled flag, host, port, user and password),
''' reading them through the modPrincipal getters on Load and writing them back through the matching
''' setters on save. The enable checkbox controls whether GroupBox1 can be edited. When the proxy is
''' enabled, saving refuses an empty host or port. Escape or the close button closes the form, which
''' then brings its owner forward and disposes itself.
''' </summary>
Public Class frmConfiguracoesProxy

    Private Sub frmConfiguracoesProxy_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Owner.BringToFront()
        Dispose()
    End Sub

#Region " ATALHOS DO TECLADO "

    Private Sub frmConfiguracoesProxy_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown

        ' Any Ctrl combination is ignored, so Ctrl+Escape does not close the form.
        If e.Control = True Then
            Exit Sub
        End If

        Select Case e.KeyCode
            Case Keys.Escape
                Me.Close()
        End Select

    End Sub

#End Region

    Private Sub frmConfiguracoesProxy_Load(sender As Object, e As EventArgs) Handles Me.Load

        ' INICIA PREENCHIMENTO DA FORM
        chkAtivarProxy.Checked = True
        ' Setting True first means a stored False is a real change, which raises CheckedChanged
        ' and disables GroupBox1.
        chkAtivarProxy.Checked = modPrincipal.GetProxyStatus()
        txtHost.Text = modPrincipal.GetProxyHost()
        txtPort.Text = modPrincipal.GetProxyPort()
        txtUser.Text = modPrincipal.GetProxyUser()
        txtPass.Text = modPrincipal.GetProxyPass()

    End Sub

    Private Sub chkAtivarProxy_CheckedChanged(sender As Object, e As EventArgs) Handles chkAtivarProxy.CheckedChanged

        GroupBox1.Enabled = chkAtivarProxy.Checked

    End Sub

    Private Sub txtHost_GotFocus(sender As Object, e As EventArgs) Handles txtHost.GotFocus

        txtHost.SelectAll()

    End Sub

    Private Sub txtPort_GotFocus(sender As Object, e As EventArgs) Handles txtPort.GotFocus

        txtPort.SelectAll()

    End Sub

    Private Sub txtPort_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtPort.KeyPress

        Modulos.classPrincipal.SomenteInteger(e.KeyChar, txtPort, False)

    End Sub

    Private Sub txtUser_GotFocus(sender As Object, e As EventArgs) Handles txtUser.GotFocus

        txtUser.SelectAll()

    End Sub

    Private Sub txtPass_GotFocus(sender As Object, e As EventArgs) Handles txtPass.GotFocus

        txtPass.SelectAll()

    End Sub

    Private Sub btSalvar_Click(sender As Object, e As EventArgs) Handles btSalvar.Click

        ' Host and port are checked only when the proxy is enabled; when it is disabled, all five
        ' values are still saved as typed, even if they are empty.
        If chkAtivarProxy.Checked Then

            If txtHost.Text.Trim = "" Then
                MsgBox("Por favor, digite o endereço do proxy!", MsgBoxStyle.Exclamation)
                txtHost.Focus()
                Exit Sub
            ElseIf txtPort.Text.Trim = "" Then
                MsgBox("Por favor, digite a porta de conexão ao proxy!", MsgBoxStyle.Exclamation)
                txtPort.Focus()
                Exit Sub
            End If

        End If

        ' GRAVA DADOS
        modPrincipal.SetProxyStatus(chkAtivarProxy.Checked)
        modPrincipal.SetProxyHost(txtHost.Text)
        modPrincipal.SetProxyPort(txtPort.Text)
        modPrincipal.SetProxyUser(txtUser.Text)
        modPrincipal.SetProxyPass(txtPass.Text)

        ' The form stays open after saving.
        MsgBox("Dados gravados com sucesso!", MsgBoxStyle.Information)

    End Sub

    Private Sub btFechar_Click(sender As Object, e As EventArgs) Handles btFechar.Click

        Me.Close()

    End Sub

End Class

' Asks for a connection profile name, either for a new profile or to rename an existing one, and
' rejects any name already stored as a value name under the current user's registry key keyValue &
' "conexoes". Load reads inserindo and nomeAnterior to choose the title and starting text, so they
' must be set before the form is shown. On confirm, the trimmed name goes to frmMySqlConfig's
' InserirPerfil or RenomearPerfil, and then the dialog closes.
Imports Microsoft.Win32
Imports Modulos.classPrincipal

Public Class frmMySqlConfigEdit

    ''' <summary>
    ''' True creates a new profile; False renames the profile held in nomeAnterior.
    ''' </summary>
    Friend inserindo As Boolean = True
    Friend nomeAnterior As String = ""
    ''' <summary>
    ''' Registry path prefix under HKEY_CURRENT_USER; "conexoes" is appended directly with no
    ''' separator added.
    ''' </summary>
    Friend keyValue As String = ""

    Private Sub frmMySqlConfigNew_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Owner is dereferenced here, so the form must be shown with an owner.
        Owner.BringToFront()
        Me.Dispose()
    End Sub

    Private Sub frmMySqlConfigNew_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CenterFormByOwner(Me, Owner)
        If inserindo Then
            Me.Text = "Nova Conexão"
            txtNome.Text = "NovaConexão"
        Else
            Me.Text = "Renomear Conexão"
            txtNome.Text = nomeAnterior
        End If
    End Sub

    Private Sub btConfirmar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btConfirmar.Click
        ' In rename mode, confirming the unchanged name also lands here, because that name is
        ' already stored.
        If PerfilExiste(txtNome.Text) Then
            MsgBox("Já existe um perfil com este nome!", MsgBoxStyle.Exclamation)
            txtNome.Focus()
            txtNome.SelectAll()
        Else
            If inserindo Then
                frmMySqlConfig.InserirPerfil(txtNome.Text.Trim)
            Else
                frmMySqlConfig.RenomearPerfil(nomeAnterior, txtNome.Text.Trim)
            End If
            Me.Close()
        End If
    End Sub

    Private Sub btCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btCancelar.Click
        Me.Close()
    End Sub

    Private Function PerfilExiste(pPerfil As String) As Boolean
        Dim RegConexoes As RegistryKey
        Dim arrConexoes() As String

        ' Opened read-only; a missing key means no profiles exist yet, so the result is False.
        RegConexoes = Registry.CurrentUser.OpenSubKey(keyValue & "conexoes", False)
        If Not RegConexoes Is Nothing Then
            arrConexoes = RegConexoes.GetValueNames
            For Each nome As String In arrConexoes
                If nome = txtNome.Text.Trim Then
                    RegConexoes.Close()
                    Return True
                End If
            Next
            RegConexoes.Close()
        End If

        Return False
    End Function

End Class

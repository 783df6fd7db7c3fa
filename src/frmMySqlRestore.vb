' Restores a MySQL database from a .sql file by starting mysql.exe with the host, user, password
' and database values and streaming the file's bytes into its standard input. Choosing a file
' enables the restore button. restaurar disables the form and shows a wait window while it blocks
' until mysql exits, then sets restauracaoOk, which the click handler reads to pick a message.
' ArgumentoLinhaComando quotes each argument so that spaces, quotes and backslashes reach
' mysql.exe intact.
Imports System.IO
Imports System.Diagnostics
Imports Modulos.classPrincipal

Public Class frmMySqlRestore

    Private restauracaoOk As Boolean

    Private Sub btFechar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

    Private Sub btProcurarArquivo_Click(sender As Object, e As EventArgs) Handles btProcurarArquivo.Click
        openDialogSql.ShowDialog(Me)
        txtArquivoSql.Text = openDialogSql.FileName
        ' Only blank text disables the button; whether the file exists is checked at restore time.
        If txtArquivoSql.Text.Trim.Length = 0 Then
            btRestaurar.Enabled = False
        Else
            btRestaurar.Enabled = True
        End If
    End Sub

    Private Sub btRestaurar_Click(sender As Object, e As EventArgs) Handles btRestaurar.Click
        If Not File.Exists(txtArquivoSql.Text) Then
            MsgBox("O arquivo selecionado não pode ser lido." & vbCrLf & vbCrLf & _
                   "Verifique se o arquivo foi excluído ou se está em uso por outro aplicativo.", MsgBoxStyle.Exclamation)
            Exit Sub

        Else
            restaurar()
            If restauracaoOk Then
                MsgBox("Back-Up restaurado com sucesso!", MsgBoxStyle.Information)
            Else
                MsgBox("Não foi possível restaurar o Back-Up.", MsgBoxStyle.Critical)
            End If
        End If

    End Sub

    Private Sub frmMySqlRestore_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Owner.BringToFront()
        Me.Dispose()
    End Sub

    Private Sub restaurar()
        ' WaitForExit blocks the UI thread, so the form is disabled until the process ends.
        Me.Enabled = False
        Dim frmAguarde As New Apoio.UI.frmAguarde
        frmAguarde.Show(Me)
        Dim psi As New ProcessStartInfo("mysql.exe")
        psi.Arguments = "-h " & ArgumentoLinhaComando(mySqlHostName) & _
                        " -u " & ArgumentoLinhaComando(mySqlUserName) & _
                        " " & ArgumentoLinhaComando("-p" & mySqlPassWord) & _
                        " " & ArgumentoLinhaComando(mySqlDataBase)
        psi.UseShellExecute = False
        psi.CreateNoWindow = True
        psi.WindowStyle = ProcessWindowStyle.Hidden
        ' Output is not redirected, so no pipe has to be drained while the input is written.
        psi.RedirectStandardInput = True

        Using proc As Process = Process.Start(psi)
            Dim falhaLeitura As Boolean = False
            Try
                Using arquivo As FileStream = File.OpenRead(txtArquivoSql.Text)
                    ' Raw bytes are copied, so the file reaches mysql in its own encoding; closing
                    ' stdin marks end of input, otherwise mysql keeps waiting and WaitForExit
                    ' never returns.
                    arquivo.CopyTo(proc.StandardInput.BaseStream)
                End Using
                proc.StandardInput.Close()
            Catch ex As IOException
                ' stdin is still closed so the process can finish; the inner Try ignores a pipe
                ' that has already broken.
                falhaLeitura = True
                Try
                    proc.StandardInput.Close()
                Catch
                End Try
            End Try
            proc.WaitForExit()
            ' Success needs both a complete copy and exit code 0.
            restauracaoOk = Not falhaLeitura AndAlso proc.ExitCode = 0
        End Using
        frmAguarde.Close()
        Me.Enabled = True

    End Sub

    ''' <summary>
    ''' Wraps the value in quotes and doubles backslashes only where they precede a quote or the
    ''' closing quote; for example, C:\dir\ becomes "C:\dir\\", a\"b becomes "a\\\"b", and Nothing
    ''' becomes "".
    ''' </summary>
    Private Shared Function ArgumentoLinhaComando(valor As String) As String
        Dim sb As New System.Text.StringBuilder("""")
        Dim barras As Integer = 0
        For Each c As Char In If(valor, "")
            If c = "\"c Then
                barras += 1
            ElseIf c = """"c Then
                ' The pending backslashes are doubled and one more is added, which escapes the
                ' quote.
                sb.Append("\"c, barras * 2 + 1)
                sb.Append(c)
                barras = 0
            Else
                sb.Append("\"c, barras)
                sb.Append(c)
                barras = 0
            End If
        Next
        ' Trailing backslashes are doubled so the closing quote is not escaped.
        sb.Append("\"c, barras * 2)
        sb.Append(""""c)
        Return sb.ToString()
    End Function

    Private Sub frmMySqlRestore_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        If e.Control Then
            Select Case e.KeyCode
            End Select
        Else
            Select Case e.KeyCode
                Case Keys.Escape
                    ' Stops the key from reaching the focused control before the close button is
                    ' triggered.
                    e.SuppressKeyPress = True
                    btFechar.PerformClick()
            End Select
        End If
    End Sub

    Private Sub frmMySqlRestore_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub
End Class

' Backs up three MySQL databases to .sql files in a folder the user picks, by running mysqldump
' from the application folder once for each database. The click handler checks the folder and the
' executable, stores the folder in the current user's registry, then runs the dumps in a fixed
' order and stops at the first failure. intBancoAtual is the state shared with the Paint handler:
' each step sets it and calls Refresh, so every database row gets redrawn with a status image. The
' saved folder is read back into the text box when the form loads.
Imports System.IO
Imports System.Diagnostics
Imports System.Text.RegularExpressions
Imports Modulos.classPrincipal

Public Class frmBackup
    ''' <summary>
    ''' These three names are the row labels drawn top to bottom by Paint, and each one also appears
    ''' in the failure message for its dump.
    ''' </summary>
    Private strBancoArquiv As String = "Arquivamento Eletrônico"
    Private strBancoMelreLia As String = "MelreLia"
    Private strBancoMedicao As String = "Medicão"
    ''' <summary>
    ''' Progress step from 0, before any dump, to 4, when all three are done; at step n, rows before
    ''' n get image 2, row n gets image 1 and later rows get image 0.
    ''' </summary>
    Private intBancoAtual As Integer = 0

    'Fonte para exibição dos backups a serem feitos
    Dim myFont As New Font("Segoe UI", 20, FontStyle.Italic Or FontStyle.Bold)

    'Coloca o valor entre aspas para a linha de comando, escapando aspas e barras
    Private Function ArgumentoSeguro(ByVal valor As String) As String
        ' Nothing is treated like an empty value, so it becomes a pair of empty quotes.
        If valor Is Nothing Then valor = ""
        ' Backslashes just before a quote are doubled and the quote is escaped, so a\"b becomes
        ' a\\\"b and is parsed back as a\"b.
        Dim s As String = Regex.Replace(valor, "(\\*)""", "$1$1\""")
        ' Trailing backslashes are doubled so they cannot escape the closing quote added next:
        ' C:\bkp\ becomes "C:\bkp\\".
        s = Regex.Replace(s, "(\\+)$", "$1$1")
        Return """" + s + """"
    End Function

    'Executa o mysqldump da pasta do sistema, aguarda o término e indica se terminou sem erro
    Private Function ExecutarDump(ByVal argumentos As String) As Boolean
        Dim psi As New ProcessStartInfo(My.Application.Info.DirectoryPath + "\mysqldump.exe", argumentos)
        ' With shell execute off, the executable is started directly with the argument string, and
        ' CreateNoWindow takes effect.
        psi.UseShellExecute = False
        psi.CreateNoWindow = True
        Using p As Process = Process.Start(psi)
            p.WaitForExit()
            Return p.ExitCode = 0
        End Using
    End Function

    Private Sub btBackUp_Click(sender As Object, e As EventArgs) Handles btBackUp.Click
        ' When a check fails, the handler returns before any dump; the first two checks also open
        ' the folder browser so the user can pick again.
        If txtCaminhoBackup.Text = "" Then
            MsgBox("Por faavor, selecione o local do backup!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly)
            btProcurarCaminhoBackup.PerformClick()
            Exit Sub
        End If
        If Not Directory.Exists(txtCaminhoBackup.Text) Then
            MsgBox("O caminho selecionado para backup não existe!" + vbNewLine + vbNewLine + "Por favor, selecione um caminho válido.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly)
            btProcurarCaminhoBackup.PerformClick()
            Exit Sub
        End If
        If Not File.Exists(My.Application.Info.DirectoryPath + "\mysqldump.exe") Then
            MsgBox("O arquivo ""mysqldump.exe"" não foi encontrado na pasta do sistema!" + vbNewLine + vbNewLine + _
                   "Sem esse arquivo é impossível realizar o back-up do banco de dados.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        'Salvando o último caminho utilizado
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\CalvaBex\" + strNomeSistema, "sistema.backUp.ultimoCaminhoUtilizado", txtCaminhoBackup.Text)

        ' Every exit path below closes this wait window before showing its message.
        Dim A As New Apoio.UI.frmAguarde
        A.Show(Me)
        A.Top = A.Top - 75

        Dim StrShell As String = ""
        intBancoAtual = 1
        ' Refresh repaints now, since the dump below blocks the UI thread until mysqldump exits.
        Me.Refresh()
        'Realizando o back-up do Arquivamento Eletrônico
        StrShell = "-h " + ArgumentoSeguro(mySqlHostName) + " -P " + ArgumentoSeguro(mySqlPort) + " -u " + ArgumentoSeguro(mySqlUserName) + " -p" + ArgumentoSeguro(mySqlPassWord) + " -R --skip-lock-tables " + ArgumentoSeguro(strBD_ArquivamentoEletronico) + " --result-file=" + ArgumentoSeguro(txtCaminhoBackup.Text + "\ae_" + LCase(strNomeEmpresa) + "_" + Format(GetDataHoraMySQL(), "yyyyMMdd_HHmmss") + ".sql")
        ' Waiting for each exit makes the three dumps run one after another, in the same order as the rows.
        If Not ExecutarDump(StrShell) Then
            A.Close()
            MsgBox("Falha ao realizar o backup de " + strBancoArquiv + "!", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        intBancoAtual = 2
        Me.Refresh()
        'Realizando o back-up do Fatd
        StrShell = "-h " + ArgumentoSeguro(mySqlHostName) + " -P " + ArgumentoSeguro(mySqlPort) + " -u " + ArgumentoSeguro(mySqlUserName) + " -p" + ArgumentoSeguro(mySqlPassWord) + " -R --skip-lock-tables " + ArgumentoSeguro(mySqlDataBase) + " --result-file=" + ArgumentoSeguro(txtCaminhoBackup.Text + "\fatd_" + LCase(strNomeEmpresa) + "_" + Format(GetDataHoraMySQL(), "yyyyMMdd_HHmmss") + ".sql")
        If Not ExecutarDump(StrShell) Then
            A.Close()
            MsgBox("Falha ao realizar o backup de " + strBancoMelreLia + "!", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        intBancoAtual = 3
        Me.Refresh()
        'Realizando o back-up do Medicão
        StrShell = "-h " + ArgumentoSeguro(mySqlHostName) + " -P " + ArgumentoSeguro(mySqlPort) + " -u " + ArgumentoSeguro(mySqlUserName) + " -p" + ArgumentoSeguro(mySqlPassWord) + " -R --skip-lock-tables " + ArgumentoSeguro(strBD_Medicao) + " --result-file=" + ArgumentoSeguro(txtCaminhoBackup.Text + "\medicao_" + LCase(strNomeEmpresa) + "_" + Format(GetDataHoraMySQL(), "yyyyMMdd_HHmmss") + ".sql")
        If Not ExecutarDump(StrShell) Then
            A.Close()
            MsgBox("Falha ao realizar o backup de " + strBancoMedicao + "!", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        ' Step 4 redraws all three rows with image 2 before the wait window closes.
        intBancoAtual = 4
        Me.Refresh()
        A.Close()
        MsgBox("Backup concluído com sucesso!", MsgBoxStyle.Information + MsgBoxStyle.OkOnly)
    End Sub

    Private Sub btFechar_Click(sender As Object, e As EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

    Private Sub frmBackup_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' Frees the font used by Paint, then brings the owner window to the front and disposes
        ' this form.
        myFont.Dispose()
        Me.Owner.BringToFront()
        Me.Dispose()
    End Sub

    Private Sub frmBackup_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' GetValue returns Nothing when the key is missing, and CStr turns that into an empty
        ' string, which the click handler treats as no folder chosen.
        txtCaminhoBackup.Text = CStr(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\CalvaBex\" + strNomeSistema, "sistema.backUp.ultimoCaminhoUtilizado", ""))
    End Sub

    Private Sub frmBackup_Paint(sender As Object, e As PaintEventArgs) Handles Me.Paint
        Select Case intBancoAtual
            Case 0
                e.Graphics.DrawImage(ImageList1.Images(0), 40, 130)
                e.Graphics.DrawImage(ImageList1.Images(0), 40, 180)
                e.Graphics.DrawImage(ImageList1.Images(0), 40, 230)
            Case 1
                e.Graphics.DrawImage(ImageList1.Images(1), 40, 130)
                e.Graphics.DrawImage(ImageList1.Images(0), 40, 180)
                e.Graphics.DrawImage(ImageList1.Images(0), 40, 230)
            Case 2
                e.Graphics.DrawImage(ImageList1.Images(2), 40, 130)
                e.Graphics.DrawImage(ImageList1.Images(1), 40, 180)
                e.Graphics.DrawImage(ImageList1.Images(0), 40, 230)
            Case 3
                e.Graphics.DrawImage(ImageList1.Images(2), 40, 130)
                e.Graphics.DrawImage(ImageList1.Images(2), 40, 180)
                e.Graphics.DrawImage(ImageList1.Images(1), 40, 230)
            Case 4
                e.Graphics.DrawImage(ImageList1.Images(2), 40, 130)
                e.Graphics.DrawImage(ImageList1.Images(2), 40, 180)
                e.Graphics.DrawImage(ImageList1.Images(2), 40, 230)
        End Select

        ' Labels are spaced 50 pixels apart at x 80, 5 pixels above each row's image at x 40, so
        ' every label lines up with its own status image.
        e.Graphics.DrawString(strBancoArquiv, myFont, Brushes.Black, 80, 125)
        e.Graphics.DrawString(strBancoMelreLia, myFont, Brushes.Black, 80, 175)
        e.Graphics.DrawString(strBancoMedicao, myFont, Brushes.Black, 80, 225)
    End Sub

    Private Sub frmBackup_Resize(sender As Object, e As EventArgs) Handles MyBase.Resize

    End Sub

    Private Sub btProcurarCaminhoBackup_Click(sender As Object, e As EventArgs) Handles btProcurarCaminhoBackup.Click
        ' The path changes only on OK; cancelling leaves the earlier path in place.
        If FolderBrowserDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            txtCaminhoBackup.Text = FolderBrowserDialog1.SelectedPath
        End If
    End Sub
End Class

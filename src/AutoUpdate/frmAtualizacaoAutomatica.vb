Imports System.IO

Namespace Global.AutoUpdate

    ''' <summary>
    ''' Brings the program's folder up to date from the repository, reading the "file;md5" lines of
    ''' update.dat one by one and updating the progress labels as it goes. A file is copied only
    ''' when it is missing or its hash differs. When every line succeeds the program restarts; any
    ''' error shows a message and closes the form, and files already copied stay in place.
    ''' </summary>
    Public Class frmAtualizacaoAutomatica

        ''' <summary>
        ''' Copia do repositório (strRemotePath) os arquivos do "update.dat" que faltam ou diferem na
        ''' pasta do executável e reinicia o sistema. O arquivo em uso é renomeado para ".old" antes
        ''' da cópia.
        ''' </summary>
        Public Sub ExecutarAtualizacao()
            Try
                Dim strLinhas() As String = File.ReadAllLines(Path.Combine(strRemotePath, modUpdate.strArquivoUpdate))
                Dim strPasta As String = modUpdate.PastaLocal()

                pbProgresso.Maximum = strLinhas.Length
                For intLinha As Integer = 0 To strLinhas.Length - 1
                    Dim strCampos() As String = strLinhas(intLinha).Split(";"c)
                    ' Names are stored with backslashes, which are converted to the local
                    ' separator.
                    Dim strArquivo As String = strCampos(0).Replace("\"c, Path.DirectorySeparatorChar)
                    Dim strDestino As String = Path.Combine(strPasta, strArquivo)

                    lblArquivo.Text = "Atualizando arquivo '" & strCampos(0) & "'..."
                    ' HashArquivo gives uppercase hex without dashes, the same format
                    ' MontaUpdateDat writes, so the two can be compared as strings.
                    If Not File.Exists(strDestino) OrElse modUpdate.HashArquivo(strDestino) <> strCampos(1) Then
                        Directory.CreateDirectory(Path.GetDirectoryName(strDestino))
                        ' File.Move fails if the target exists, so an earlier .old is deleted
                        ' first.
                        If File.Exists(strDestino & ".old") Then File.Delete(strDestino & ".old")
                        If File.Exists(strDestino) Then File.Move(strDestino, strDestino & ".old")
                        File.Copy(Path.Combine(strRemotePath, strArquivo), strDestino)
                    End If

                    pbProgresso.Value = intLinha + 1
                    lblProgresso.Text = "Progresso: " & (intLinha + 1) & " de " & strLinhas.Length & " arquivos."
                    ' The loop runs on the UI thread, and this lets the labels and bar repaint
                    ' between files.
                    Application.DoEvents()
                Next

                ' Runs only after every line is processed.
                Application.Restart()
            Catch ex As Exception
                MsgBox("Ocorreu um erro ao atualizar o sistema!" & Chr(13) & Chr(10) & Chr(13) & Chr(10) & ex.Message, MsgBoxStyle.Exclamation, "Atualização Automática")
                Me.Close()
            End Try
        End Sub

    End Class

End Namespace

''' <summary>
''' Loads the update history file from the application folder into the rich text box under a padded
''' heading when the form opens, and closes the form when the close button is clicked.
''' </summary>
Public Class frmAjudaVisualizaHistoricoAtualizacao

    Private Sub frmAjudaVisualizaHistoricoAtualizacao_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load


        Dim str As String = ""
        Dim fileReader As String
        Dim xxx() As String
        fileReader = My.Application.Info.DirectoryPath & "\historico.txt"
        ' Lines are decoded with the system's default ANSI code page, so accented text must be
        ' saved in that encoding.
        xxx = IO.File.ReadAllLines(fileReader, System.Text.Encoding.Default)
        str = str & Chr(13) & Chr(10)
        str = str & "                                                 " & "HISTÓRICO DE ALTERAÇÕES" & Chr(13) & Chr(10) & Chr(13) & Chr(10)
        For Count As Integer = 0 To xxx.Length - 1 'Repeat lines inside file
            ' ReadAllLines strips line endings, so CR LF is appended to each line again.
            str = str & xxx(Count) & Chr(13) & Chr(10)
        Next
        rtbHistorico.Text = str

    End Sub

    Private Sub btFechar_Click(sender As System.Object, e As System.EventArgs) Handles btFechar.Click
        Me.Close()

    End Sub
End Class

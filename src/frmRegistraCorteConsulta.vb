' Lists the cut records in the concorte table whose cut date falls between two picked dates, fills
' the grid with them and shows how many rows it holds. The search button checks the date order
' before querying, and any query error is shown in a message box. On close, an owning form is
' brought to the front.
Imports Modulos.classPrincipal
Imports Modulos.classMySQL
Public Class frmRegistraCorteConsulta

    Private Sub frmRegistraCorteConsulta_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed

        If Me.Owner IsNot Nothing Then
            Me.Owner.BringToFront()
            Me.Dispose()
        End If
    End Sub

    Private Sub frmRegistraCorteConsulta_Load(sender As Object, e As EventArgs) Handles Me.Load

        If Me.Owner IsNot Nothing Then
            Me.Icon = Me.Owner.Icon
        End If
    End Sub

    Private Sub tsbPesquisar_Click(sender As Object, e As EventArgs) Handles tsbPesquisar.Click
        ' Only the date parts are compared, so picking the same day for both is allowed.
        If dtpIni.Value.Date > dtpFim.Value.Date Then

            MsgBox("Data inicial não pode ser maior que a data final!", MsgBoxStyle.Exclamation, strTituloMensagem)

        Else
            PesquisaCortes()

        End If


    End Sub

    Private Sub PesquisaCortes()
        Dim sSql As String

        ' The range runs from 00:00:00 on the start date to 23:59:59 on the end date, so a
        ' single-day search covers that whole day.
        sSql = "SELECT CONCAT(`zona`,'.', `livro`, '.', `conta`) 'Z.L.C.', `nome` 'Nome', `datacorte` 'Corte', `leitura` 'Leitura'   FROM " & strBD_FatWin & ".`concorte`  WHERE `datacorte` BETWEEN '" & Format(dtpIni.Value.Date, "yyyy-MM-dd") & " 00:00:00'" & _
               "                        AND '" & Format(dtpFim.Value.Date, "yyyy-MM-dd") & " 23:59:59' "
        Try
            FillDataGrid(sSql, dwgReavisos)
            txtQtde.Text = Format(dwgReavisos.RowCount, "###,###0")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, strTituloMensagem)

        End Try
    End Sub


    Private Sub tsbFechar_Click(sender As Object, e As EventArgs) Handles tsbFechar.Click

        Me.Close()
    End Sub
End Class

' Lists the database tables whose names end in "auditoria" in a combo box when the form loads,
' then loads every row of the chosen table into the grid on the search button or Ctrl+L. Escape
' closes the form.
Imports Modulos.classMySQL
Imports Modulos.classPrincipal

Public Class frmPesquisaAuditoria

    Private Sub btFechar_Click(sender As Object, e As EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

    Private Sub Pesquisar()
        Dim SqlSelect As String
        ' Backticks inside the name are doubled, so it stays one quoted identifier: a`b becomes
        ' `a``b`.
        SqlSelect = "select * from `" & cmbTabela.Text.Replace("`", "``") & "`"

        FillDataGrid(SqlSelect, dtgResultado)
    End Sub

    Private Sub btPesquisar_Click(sender As Object, e As EventArgs) Handles btPesquisar.Click
        Pesquisar()
    End Sub

    Private Sub frmPesquisaAuditoria_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        ElseIf e.Control And e.KeyCode = Keys.L Then
            Pesquisar()
        End If
    End Sub

    Private Sub frmPesquisaAuditoria_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        CarregarTabelasAuditoria()
    End Sub

    Private Sub CarregarTabelasAuditoria()
        Dim SqlTabelas As String
        ' The pattern matches names ending in "auditoria", such as clientes_auditoria.
        SqlTabelas = "SHOW TABLES FROM " & mySqlDataBase & " like '%auditoria' "
        Dim rsTables As New ADODB.Recordset

        'Limpa itens
        cmbTabela.Items.Clear()

        If Consultar(SqlTabelas, rsTables, True, True) Then
            If rsTables.RecordCount > 0 Then
                While Not rsTables.EOF
                    cmbTabela.Items.Add(rsTables.Fields(0).Value.ToString)

                    rsTables.MoveNext()
                End While
            End If
        End If

        ' Runs whether or not the query succeeded; the state check avoids closing a recordset that
        ' never opened.
        If rsTables.State <> ADODB.ObjectStateEnum.adStateClosed Then rsTables.Close()

    End Sub

End Class

Imports Modulos.classMySQL

''' <summary>
''' Fecha uma competência de DRP/DRC em aberto (fechado 1 e a data de fechamento), como o cálculo
''' faz ao gerar o XML.
''' </summary>
Public Class FrmFechamentoDrpDrc

    Private Sub FrmFechamentoDrpDrc_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        carregarCompetencias()
    End Sub

    Private Sub carregarCompetencias()
        ' Lists only open periods (fechado null or 0), ordered by ano_mes; the close button relies
        ' on this column order, reading cell 0 as the key and cell 1 as the label.
        FillDataGrid("SELECT ano_mes AS `Ano/Mês`, CONCAT(mes, '/', ano) AS `Competência`, abertura AS `Abertura` FROM fechamento_competencia WHERE ifnull(fechado,0)=0 ORDER BY ano_mes", dgvCompetencias)
    End Sub

    Private Sub btFecharCompetencia_Click(sender As Object, e As EventArgs) Handles btFecharCompetencia.Click
        ' CurrentRow is Nothing when the grid is empty, for example when no period is open.
        If dgvCompetencias.CurrentRow Is Nothing Then
            MsgBox("Não há competência em aberto selecionada.", vbExclamation + vbOKOnly, "MelreLia")
            Exit Sub
        End If
        Dim anoMes As String = dgvCompetencias.CurrentRow.Cells(0).Value.ToString
        If MsgBox("Fechar a competência " & dgvCompetencias.CurrentRow.Cells(1).Value.ToString & "?", vbQuestion + vbYesNo, "MelreLia") = vbNo Then Exit Sub
        Try
            ' The update matches on ano_mes, so every row with that value is closed, and CURDATE()
            ' stamps the database server's date.
            ExecutarParametros("Update fechamento_competencia Set fechado = 1, fechamento = CURDATE() Where ano_mes = ?", anoMes)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Erro", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try
        MsgBox("Competência fechada.", vbInformation + vbOKOnly, "MelreLia")
        ' Reloading removes the closed period from the grid, because the query keeps only open
        ' ones.
        carregarCompetencias()
    End Sub

    Private Sub btSair_Click(sender As Object, e As EventArgs) Handles btSair.Click
        Me.Close()
    End Sub

End Class

Imports Modulos

''' <summary>
''' Relatórios > Medição > Espelho da tabela medidor: os registros da tabela medidor como estão
''' gravados, filtrados pelo começo do número.
''' </summary>
Public Class frmEspelhoTabelaMedidor

    Private Sub btPesquisar_Click(sender As Object, e As EventArgs) Handles btPesquisar.Click
        Dim rst As ADODB.Recordset = classMySQL.ExecutarParametros("SELECT * FROM `" & classPrincipal.strBD_Medicao.Replace("`", "") & "`.`medidor` WHERE `numero` LIKE ? ORDER BY `numero`", txtNumero.Text.Trim & "%")
        dgvMedidores.DataSource = classPrincipal.Convert_Record_Set_To_DataTable(rst)
        lblQuantidade.Text = "Registro(s): " & dgvMedidores.Rows.Count
    End Sub

    Private Sub txtNumero_KeyDown(sender As Object, e As KeyEventArgs) Handles txtNumero.KeyDown
        If e.KeyCode = Keys.Enter Then btPesquisar.PerformClick()
    End Sub

    Private Sub btFechar_Click(sender As Object, e As EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

End Class

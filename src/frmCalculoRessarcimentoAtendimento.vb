Imports Modulos
Imports Modulos.classPrincipal

''' <summary>
''' Os ressarcimentos por violação dos prazos de atendimento comercial calculados no mês
''' (anexoiii_ressarcimento), com o total e se já foram enviados ao faturamento.
''' </summary>
Public Class frmCalculoRessarcimentoAtendimento

    ''' <summary>
    ''' Lists the month's compensations and totals them. The picker's value is sent as "yyyyMM", so
    ''' any day picked selects its whole month.
    ''' </summary>
    Private Sub btPesquisar_Click(sender As Object, e As EventArgs) Handles btPesquisar.Click
        Dim rst As ADODB.Recordset = classMySQL.ExecutarParametros("SELECT `protocolo` AS `Protocolo`, `sub_protocolo` AS `S`, `id_class_comercial` AS `Cód Class. Comer.`, `descr_class_comercial` AS `Classificação`, " &
                                                                   "`id_uc` AS `Cód UC`, CONCAT(`zona`, '.', `livro`, '.', `conta`) AS `Zona/Livro/Conta`, `valor` AS `Valor`, IF(`enviado` = 1, 'Sim', 'Não') AS `Enviado` " &
                                                                   "FROM `anexoiii_ressarcimento` WHERE `anomes` = ? ORDER BY `protocolo`, `sub_protocolo`", Format(dtpMesAno.Value, "yyyyMM"))
        Dim dtbResultado As DataTable = Convert_Record_Set_To_DataTable(rst)
        dgvResultado.DataSource = dtbResultado
        Dim dblTotal As Double = 0
        ' Adds up the aliased Valor column row by row, converting each value to Double implicitly.
        For Each drwLinha As DataRow In dtbResultado.Rows
            dblTotal += drwLinha("Valor")
        Next
        ' The count and total are shown even with no rows; the empty case then also gets a
        ' warning.
        lblTotal.Text = dtbResultado.Rows.Count & " ressarcimento(s), total de " & Format(dblTotal, "#,##0.00")
        If dtbResultado.Rows.Count = 0 Then MsgBox("Não há ressarcimentos calculados em " & Format(dtpMesAno.Value, "MM/yyyy") & ".", MsgBoxStyle.Exclamation, strTituloMensagem)
    End Sub

    Private Sub btFechar_Click(sender As Object, e As EventArgs) Handles btFechar.Click
        Close()
    End Sub

End Class

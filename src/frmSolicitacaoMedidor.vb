Imports Modulos

''' <summary>
''' Ferramentas > Solicitação de medidores: as ordens de serviço em aberto que instalam um medidor
''' (ligação nova 30.01 e troca de medidor 30.10), com o total de medidores a pedir por tipo de fase.
''' </summary>
Public Class frmSolicitacaoMedidor

    Private Sub frmSolicitacaoMedidor_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The default range runs from the first day of the current month to today.
        dtpInicio.Value = DateSerial(Today.Year, Today.Month, 1)
        dtpFim.Value = Today
    End Sub

    Private Sub btPesquisar_Click(sender As Object, e As EventArgs) Handles btPesquisar.Click
        ' Only the date parts are compared, so times in the pickers do not matter.
        If dtpInicio.Value.Date > dtpFim.Value.Date Then
            MsgBox("A data inicial não pode ser maior que a data final!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        ' Lists orders for the two meter services that are still open, meaning not concluded,
        ' cancelled or rejected. The LEFT JOIN keeps orders that have no matching UC, with an
        ' empty name. The end limit is the day after the final date, so the whole final day is
        ' included. For example, an end of 15/03 gives data < 16/03 00:00.
        Dim rst As ADODB.Recordset = classMySQL.ExecutarParametros("SELECT `os`.`id` AS `Protocolo`, `os`.`id_uc` AS `UC`, `uc`.`nome` AS `Nome`, `os`.`id_class_comercial` AS `Serviço`, " &
                                                                   "       COALESCE(`os`.`tipo_fase`, '') AS `Fase`, `os`.`data` AS `Abertura` " &
                                                                   "  FROM `os` LEFT JOIN `uc` ON `uc`.`id` = `os`.`id_uc` " &
                                                                   " WHERE `os`.`id_class_comercial` IN ('30.01', '30.10') AND `os`.`data_conclusao` IS NULL AND `os`.`data_cancelamento` IS NULL AND `os`.`data_reprovacao` IS NULL " &
                                                                   "   AND `os`.`data` >= ? AND `os`.`data` < ? ORDER BY `os`.`data`",
                                                                   dtpInicio.Value.Date, dtpFim.Value.Date.AddDays(1))
        Dim dtOrdens As DataTable = classPrincipal.Convert_Record_Set_To_DataTable(rst)
        dgvOrdens.DataSource = dtOrdens
        ' Counts one meter per order and groups the orders by phase. COALESCE turns a null phase
        ' into '', which is labelled "sem fase". For example, phases A, A and '' give "Medidores:
        ' 3 (A: 2, sem fase: 1)".
        lblTotal.Text = "Medidores: " & dtOrdens.Rows.Count & " (" & String.Join(", ", dtOrdens.Rows.Cast(Of DataRow).GroupBy(Function(r) IIf(r("Fase").ToString = "", "sem fase", r("Fase").ToString)).Select(Function(g) g.Key & ": " & g.Count)) & ")"
    End Sub

    Private Sub btFechar_Click(sender As Object, e As EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

End Class

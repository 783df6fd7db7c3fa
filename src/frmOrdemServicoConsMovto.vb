Imports Modulos

''' <summary>
''' Movimentação de veículos e colaboradores de uma ordem de serviço: as saídas de veículos
''' vinculadas a ela (movto_veiculo_os) e a equipe do seu agendamento.
''' </summary>
Public Class frmOrdemServicoConsMovto

    ''' <summary>
    ''' os_id and os_id_sub filter both grids; they are set in New, before Load runs.
    ''' </summary>
    Private os_id As Long
    Private os_id_sub As Integer

    Public Sub New(ByVal pProtocolo As Long, ByVal pSubProtocolo As Integer)
        InitializeComponent()
        os_id = pProtocolo
        os_id_sub = pSubProtocolo
    End Sub

    Private Sub frmOrdemServicoConsMovto_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = "Movimentação de Veículos e Colaboradores - OS " & os_id & "-" & os_id_sub
        ' Backticks are removed from the configured database name because the query wraps it in
        ' its own backticks.
        Dim strBD As String = classPrincipal.strBD_Veiculos.Replace("`", "")
        ' Vehicle trips linked to the order through movto_veiculo_os are listed by departure time,
        ' and cancelled trips still show with their date under Cancelado. The AS aliases become
        ' the grid's column headers.
        dtgVeiculos.DataSource = classPrincipal.Convert_Record_Set_To_DataTable(classMySQL.ExecutarParametros(
            "SELECT `m`.`id` AS `Movto`, `m`.`descricao_veiculo` AS `Veículo`, `m`.`indicativo` AS `Indicativo`, `m`.`nome_colaborador` AS `Colaborador`, " &
            "`m`.`hora_saida` AS `Saída`, `m`.`hora_chegada` AS `Chegada`, `m`.`km_saida` AS `Km Saída`, `m`.`km_chegada` AS `Km Chegada`, `m`.`data_cancelamento` AS `Cancelado` " &
            "FROM `" & strBD & "`.`movto_veiculo_os` `o` INNER JOIN `" & strBD & "`.`movto_veiculo` `m` ON `m`.`id` = `o`.`id_movto_veiculo` " &
            "WHERE `o`.`protocolo` = ? AND `o`.`sub_protocolo` = ? ORDER BY `m`.`hora_saida`", os_id, os_id_sub))
        ' Lists the team members of every scheduling entry of the order, so an order scheduled
        ' twice lists each member once per entry.
        dtgColaboradores.DataSource = classPrincipal.Convert_Record_Set_To_DataTable(classMySQL.ExecutarParametros(
            "SELECT `a`.`data_hora` AS `Agendado`, `e`.`descricao_equipe` AS `Equipe`, `e`.`id_colaborador` AS `Cód.`, `e`.`nome_colaborador` AS `Colaborador` " &
            "FROM `os_agenda` `a` INNER JOIN `os_agenda_equipe` `e` ON `e`.`id_os_agenda` = `a`.`id` WHERE `a`.`protocolo` = ? AND `a`.`sub_protocolo` = ?", os_id, os_id_sub))
    End Sub

    Private Sub btFechar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

End Class

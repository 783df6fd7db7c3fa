' Menu handlers for the row currently chosen in dtgResultado open follow-up forms for a service
' order, identified by its protocol and sub-protocol columns. The electrical damage action first
' reads the latest disturbance analysis of that order and chooses between two forms based on it.
' The maneuver dialog only opens for orders of commercial class 200.01. A separate routine counts
' the distinct consumer units hit by open class 200.01 outage orders and shows the count in
' txtTotal.
Imports System.Windows.Forms.DataVisualization
Imports ADODB
Imports GemBox.Spreadsheet
Imports Cadastro.UI
Imports Medicao.UI
Imports Apoio.UI
Imports System.Data.OleDb
Imports AutoUpdateBatch
Imports Veiculos.UI
Imports Modulos
Partial Public Class frmOrdemServico
    Inherits System.Windows.Forms.Form

    Private Sub VistoriaUnidadeConsumidoraToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles VistoriaUnidadeConsumidoraToolStripMenuItem.Click

        ' Nothing happens unless exactly one row is selected; the values are then read from the
        ' current row.
        If (Me.dtgResultado.SelectedRows.Count = 1) Then
            Dim rs_analise_perturbacao As New ADODB.Recordset

            Dim protocolo As Long = Me.dtgResultado.Item("Protocolo", Me.dtgResultado.CurrentRow.Index).Value
            Dim sub_protocolo As Integer = Me.dtgResultado.Item("S", Me.dtgResultado.CurrentRow.Index).Value
            Dim sql As String = ""
            Dim existeAnalisePerturbacao As Boolean = False
            Dim existeAnalisePerturbacaoProcedente As Boolean = False

            ' Sorting by data descending with limit 1 keeps only the most recent analysis for this
            ' protocol and sub-protocol.
            sql = "Select * From analise_perturbacao"
            sql &= " Where protocolo = " & protocolo & " "
            sql &= " And sub_protocolo = " & sub_protocolo
            sql &= " order by data desc limit 1"

            If classMySQL.Consultar(sql, rs_analise_perturbacao, True, True) Then
                Dim procedente As Boolean = False

                ' With no analysis row, procedente stays False, so the flow falls through to the
                ' analysis form.
                If rs_analise_perturbacao.RecordCount > 0 Then
                    existeAnalisePerturbacao = True
                    'Registro é procedente?
                    procedente = CBool(rs_analise_perturbacao.Fields("procedente").Value())
                End If

                If procedente = True Then
                    existeAnalisePerturbacaoProcedente = True
                End If

            End If

            rs_analise_perturbacao.Close()

            ' The unit inspection form opens only when the latest analysis exists and is marked
            ' procedente. Otherwise, including when the query fails, the disturbance analysis form
            ' opens instead.
            If existeAnalisePerturbacao = True And existeAnalisePerturbacaoProcedente = True Then
                Dim vistoriaUnConsu As New frmDanoEletricoVistoriaAUnidadeConsumidora(protocolo, sub_protocolo)
                vistoriaUnConsu.Show(Me)
            Else
                Dim analisePerturbacao As New frmDanoEletricoAnalisePerturbacaoPeriodo(protocolo, sub_protocolo)
                analisePerturbacao.Show(Me)
            End If


        End If

    End Sub

    Private Sub tsdManobra_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsdManobra.Click

        Dim Frm As frmOrdemServico_Manobra

        If (Me.dtgResultado.SelectedRows.Count = 1) Then

            Dim CodClassComer As String = Me.dtgResultado.Item("Cód Class. Comer.", Me.dtgResultado.CurrentRow.Index).Value()
            Dim protocolo As Double = dtgResultado.Item("Protocolo", Me.dtgResultado.CurrentRow.Index).Value()
            Dim sub_protocolo As Integer = dtgResultado.Item("S", Me.dtgResultado.CurrentRow.Index).Value()
            ' An empty Cód UC cell becomes 0; any other value is converted from its text to
            ' Integer.
            Dim CodUC As Integer = IIf(String.IsNullOrEmpty(Me.dtgResultado.Item("Cód UC", Me.dtgResultado.CurrentRow.Index).Value.ToString), 0, Me.dtgResultado.Item("Cód UC", Me.dtgResultado.CurrentRow.Index).Value.ToString)

            ' Rows of any other commercial class leave the menu click without effect; the dialog
            ' is modal over this form.
            If CodClassComer = "200.01" Then

                Frm = New frmOrdemServico_Manobra(protocolo, sub_protocolo, "")
                Frm.ShowDialog(Me)

            End If

        End If
    End Sub

    Private Sub sRetornaTotalizadorFaltaEnergiaChave(Optional ByVal protocolo As String = "", Optional ByVal sub_protocolo As Integer = 0)

        Dim rs As New ADODB.Recordset
        Dim sSQL As String = ""
        Dim totalResultado As Integer = 0

        sSQL = ""
        sSQL &= " SELECT COUNT(DISTINCT `uc`.`id`) AS `qtd` " & vbNewLine
        sSQL &= " FROM `os` " & vbNewLine
        sSQL &= " LEFT JOIN `os_falta_energia_ucs_atingidas` ON `os`.`id` = `os_falta_energia_ucs_atingidas`.`protocolo` AND `os`.`id_sub` = `os_falta_energia_ucs_atingidas`.`protocolo_sub` " & vbNewLine
        ' The numbers_aux join repeats each affected-units list once per comma-separated entry,
        ' because 1 plus the number of commas gives the entry count. For example, "12,15,40" has
        ' length 8 and length 6 without commas, so n runs 1 to 3, as far as numbers_aux holds
        ' those values.
        sSQL &= " JOIN `numbers_aux`  ON `numbers_aux`.`n` <= 1 + LENGTH(`os_falta_energia_ucs_atingidas`.`ucs_atingidas`) - LENGTH(REPLACE(`os_falta_energia_ucs_atingidas`.`ucs_atingidas`, ',', '')) " & vbNewLine
        ' The inner SUBSTRING_INDEX keeps the first n entries and the outer one with -1 takes the
        ' last of them. For n = 2 on "12,15,40", that gives 15, which is cast and matched to
        ' uc.id.
        sSQL &= " LEFT JOIN `uc` ON CAST(SUBSTRING_INDEX(SUBSTRING_INDEX(`os_falta_energia_ucs_atingidas`.`ucs_atingidas`, ',', `numbers_aux`.`n`), ',', -1) AS UNSIGNED) = `uc`.`id` " & vbNewLine
        sSQL &= " LEFT JOIN `cep_nss`.`cidade` ON `uc`.`id_cidade` = `cidade`.`id` " & vbNewLine
        ' Only orders of this class that are neither concluded nor cancelled count.
        ' COUNT(DISTINCT) counts a unit listed in several orders once.
        sSQL &= " WHERE `os`.`id_class_comercial` = '200.01' " & vbNewLine
        sSQL &= "   AND `os`.`data_conclusao` IS NULL " & vbNewLine
        sSQL &= "   AND `os`.`data_cancelamento` IS NULL; " & vbNewLine

        If classMySQL.Consultar(sSQL, rs, True, True) Then
            If rs.RecordCount > 0 Then
                totalResultado = rs.Fields("qtd").Value
            End If
        End If

        rs.Close()

        ' The total shows 0 when the query fails or returns no row.
        txtTotal.Text = totalResultado

    End Sub

    Private Sub mnuInspecaoTecnica_Click(sender As Object, e As EventArgs) Handles mnuInspecaoTecnica.Click

        If (Me.dtgResultado.SelectedRows.Count = 1) Then
            Dim protocolo As Long = Me.dtgResultado.Item("Protocolo", Me.dtgResultado.CurrentRow.Index).Value()
            Dim sub_protocolo As Long = Me.dtgResultado.Item("S", Me.dtgResultado.CurrentRow.Index).Value()
            ' As with the maneuver action, an empty Cód UC cell passes 0 to the inspection form.
            Dim cod_uc As Integer = IIf(String.IsNullOrEmpty(Me.dtgResultado.Item("Cód UC", Me.dtgResultado.CurrentRow.Index).Value.ToString), 0, Me.dtgResultado.Item("Cód UC", Me.dtgResultado.CurrentRow.Index).Value.ToString)
            Dim frmDadosTecnico As New frmCadastroInspecaoTecnica(protocolo, sub_protocolo, cod_uc)

            frmDadosTecnico.Show(Me)
        End If

    End Sub

End Class

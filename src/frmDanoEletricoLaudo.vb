Imports Modulos
Imports Modulos.classPrincipal

''' <summary>
''' O laudo de uma reclamação de dano elétrico: o parecer e o valor do conserto de cada equipamento,
''' se procede, o parecer geral e a data do ressarcimento. O valor do laudo é a soma dos consertos.
''' </summary>
Public Class frmDanoEletricoLaudo

    Dim protocolo As Long
    Dim sub_protocolo As Integer

    Public Sub New(ByVal pProtocolo As Long, ByVal pSubProtocolo As Integer)
        InitializeComponent()
        protocolo = pProtocolo
        sub_protocolo = pSubProtocolo
    End Sub

    Private Sub frmDanoEletricoLaudo_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Text &= " - Protocolo " & protocolo & "-" & sub_protocolo
        ' Grid columns take the SELECT field names. ValorTotal and the save loop look up cells by
        ' these names (id, parecer, valor_conserto), so renaming a field in the query breaks them.
        dgvEquipamentos.DataSource = Convert_Record_Set_To_DataTable(classMySQL.ExecutarParametros("SELECT `id`, `descricao`, `marca`, `modelo`, `defeito`, `parecer`, `valor_conserto` FROM `reclamacao_equipamento` WHERE `protocolo` = ? AND `sub_protocolo` = ? ORDER BY `id`", protocolo, sub_protocolo))
        For Each dgcColuna As DataGridViewColumn In dgvEquipamentos.Columns
            ' Only the opinion and repair-value columns can be edited. Every other column is
            ' read-only.
            dgcColuna.ReadOnly = dgcColuna.Name <> "parecer" AndAlso dgcColuna.Name <> "valor_conserto"
        Next
        ' Save writes with ON DUPLICATE KEY UPDATE, so the row read here is replaced in place
        ' rather than duplicated when the insert hits a unique key.
        Dim rst As ADODB.Recordset = classMySQL.ExecutarParametros("SELECT * FROM `laudo_dano_eletrico` WHERE `protocolo` = ? AND `sub_protocolo` = ?", protocolo, sub_protocolo)
        If rst.RecordCount > 0 Then
            dtpData.Value = rst.Fields("data").Value
            rbProcedente.Checked = rst.Fields("procedente").Value = 1
            rbImprocedente.Checked = rst.Fields("procedente").Value = 0
            txtParecer.Text = rst.Fields("parecer").Value & ""
            ' The reimbursement date is optional. The checkbox records whether one exists, and the
            ' date picker is set only in that case.
            chkRessarcido.Checked = Not IsDBNull(rst.Fields("data_ressarcimento").Value)
            If chkRessarcido.Checked Then dtpRessarcimento.Value = rst.Fields("data_ressarcimento").Value
        End If
        ' The total is recalculated from the grid instead of read from the stored valor column.
        ' That way it always matches the per-item values shown.
        txtValor.Text = Format(ValorTotal(), "#,##0.00")
    End Sub

    ''' <summary>
    ''' Sums the valor_conserto cells, counting a cell as 0 when IsNumeric rejects it, as with an
    ''' empty or DBNull cell. For example, cells of 150, empty and 80.5 give 230.5.
    ''' </summary>
    Private Function ValorTotal() As Double
        ValorTotal = 0
        For Each dgrLinha As DataGridViewRow In dgvEquipamentos.Rows
            ValorTotal += If(IsNumeric(dgrLinha.Cells("valor_conserto").Value), CDbl(dgrLinha.Cells("valor_conserto").Value), 0)
        Next
    End Function

    Private Sub dgvEquipamentos_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles dgvEquipamentos.CellEndEdit
        ' The total is refreshed after every cell edit, including edits to the opinion column,
        ' which leave it unchanged.
        txtValor.Text = Format(ValorTotal(), "#,##0.00")
    End Sub

    Private Sub btSalvar_Click(sender As Object, e As EventArgs) Handles btSalvar.Click
        ' A cell still being edited is committed first. Otherwise its new value would be missing
        ' from the validation, the total and the UPDATE.
        dgvEquipamentos.EndEdit()
        Dim strErro As String = TestarCampos(txtParecer)
        If Not rbProcedente.Checked AndAlso Not rbImprocedente.Checked Then strErro = "Informe se a reclamação é procedente ou improcedente." & vbNewLine & strErro
        ' A procedente laudo needs a total above zero. An improcedente laudo may be saved with
        ' zero.
        If rbProcedente.Checked AndAlso ValorTotal() <= 0 Then strErro = "Informe o valor do conserto dos equipamentos." & vbNewLine & strErro
        If strErro.Trim <> "" Then
            MsgBox(strErro.Trim, MsgBoxStyle.Exclamation, strTituloMensagem)
            Exit Sub
        End If
        ' Every row is written, not only the edited ones. A non-numeric value is stored as 0, the
        ' same rule ValorTotal applies.
        For Each dgrLinha As DataGridViewRow In dgvEquipamentos.Rows
            classMySQL.ExecutarParametros("UPDATE `reclamacao_equipamento` SET `parecer` = ?, `valor_conserto` = ? WHERE `id` = ?", dgrLinha.Cells("parecer").Value & "", If(IsNumeric(dgrLinha.Cells("valor_conserto").Value), CDbl(dgrLinha.Cells("valor_conserto").Value), 0), dgrLinha.Cells("id").Value)
        Next
        ' The valor column gets ValorTotal() over the rows just written, so the laudo total equals
        ' the sum of the items. data_ressarcimento is sent as Nothing when the box is unchecked.
        classMySQL.ExecutarParametros("INSERT INTO `laudo_dano_eletrico` (`protocolo`, `sub_protocolo`, `data`, `procedente`, `parecer`, `valor`, `data_ressarcimento`, `id_usuario`) VALUES (?, ?, ?, ?, ?, ?, ?, ?) " &
                                      "ON DUPLICATE KEY UPDATE `data` = VALUES(`data`), `procedente` = VALUES(`procedente`), `parecer` = VALUES(`parecer`), `valor` = VALUES(`valor`), `data_ressarcimento` = VALUES(`data_ressarcimento`), `id_usuario` = VALUES(`id_usuario`)",
                                      protocolo, sub_protocolo, dtpData.Value, IIf(rbProcedente.Checked, 1, 0), txtParecer.Text, ValorTotal(), IIf(chkRessarcido.Checked, dtpRessarcimento.Value, Nothing), usuario.id)
        GravarHistoricoOs("Laudo de dano elétrico: " & IIf(rbProcedente.Checked, "procedente, valor " & Format(ValorTotal(), "#,##0.00"), "improcedente"), 0, 0, 0, protocolo, sub_protocolo)
        MsgBox("Laudo gravado com sucesso.", MsgBoxStyle.Information, strTituloMensagem)
        Close()
    End Sub

    Private Sub btFechar_Click(sender As Object, e As EventArgs) Handles btFechar.Click
        Close()
    End Sub

End Class

Imports Modulos

Public Class frmSelecionaPostoAtendimento

    Private Sub frmSelecionaPostoAtendimento_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim rsPosto As New ADODB.Recordset

        ' When the query fails, the combo stays unbound and empty, so confirming shows the
        ' selection message.
        If classMySQL.Consultar("SELECT `id`, `descricao` FROM `posto_atendimento` ORDER BY `descricao`", rsPosto, True, True) Then
            cmbPostoAtendimento.DataSource = classPrincipal.Convert_Record_Set_To_DataTable(rsPosto)
            cmbPostoAtendimento.DisplayMember = "descricao"
            cmbPostoAtendimento.ValueMember = "id"
            ' Preselects the user's current posto. If that id is not in the list, SelectedIndex
            ' stays -1 and the next line picks the first entry.
            cmbPostoAtendimento.SelectedValue = classPrincipal.usuario.id_posto_atendimento
            If cmbPostoAtendimento.SelectedIndex < 0 And cmbPostoAtendimento.Items.Count > 0 Then cmbPostoAtendimento.SelectedIndex = 0
        End If
    End Sub

    Private Sub btConfirmar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btConfirmar.Click
        ' The combo is bound to a DataTable, so the selected item is a DataRowView.
        Dim drPosto As DataRowView = cmbPostoAtendimento.SelectedItem

        ' Nothing when the list is empty or no entry is selected.
        If drPosto Is Nothing Then
            MsgBox("Selecione o posto de atendimento!", MsgBoxStyle.Exclamation, classPrincipal.strTituloMensagem)
            Exit Sub
        End If

        ' Written into the shared user object, so code that runs after this uses the new posto.
        ' The main form's label is then set to the same description.
        classPrincipal.usuario.id_posto_atendimento = drPosto("id")
        classPrincipal.usuario.ds_posto_atendimento = drPosto("descricao")

        'o rótulo "Posto de Atendimento:" fica como está; só o valor muda.
        frmPrincipal.labelNomePostoAtendimento.Text = classPrincipal.usuario.ds_posto_atendimento
        Me.Close()
    End Sub

End Class

Imports Modulos
Imports Modulos.classPrincipal
Imports Modulos.classMySQL

Namespace Global.Cadastro.UI
    ''' <summary>
    ''' Registers the letter models (`modelos_cartas`): a description, a kind and the rich text that
    ''' frmReclamacaoOuvidoriaConclusao inserts as a reply letter.
    ''' </summary>
    Public Class frmCadastroModeloCarta

        ''' <summary>
        ''' 0 means a new model. CellClick sets the id of the loaded row and Limpar sets it back to
        ''' 0; the save inserts or updates based on it.
        ''' </summary>
        Private ilngId As Long = 0

        Private Sub Pesquisar()
            ' The aliases become the grid headers. CellClick reads the id through the "Código"
            ' column name.
            dtgModelos.DataSource = Convert_Record_Set_To_DataTable(ExecutarParametros("SELECT `id` `Código`, `descricao` `Descrição`, `descricao_modelos_cartas_tipos` `Tipo` FROM `modelos_cartas` ORDER BY `descricao`"))
        End Sub

        ''' <summary>
        ''' Delete stays disabled until a model is loaded, so it never runs with id 0.
        ''' </summary>
        Private Sub Limpar()
            ilngId = 0
            txtDescricao.Text = ""
            cmbTipo.SelectedIndex = -1
            richtbModelo.Clear()
            tsbExcluir.Enabled = False
        End Sub

        Private Sub frmCadastroModeloCarta_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
            If Owner IsNot Nothing Then Icon = Owner.Icon
            ' The type combo is filled before Limpar, which clears its selection.
            CarregaTabelaComboBox(cmbTipo, "modelos_cartas_tipos", "id", "descricao", "", "descricao", "ASC", Nothing, False)
            Pesquisar()
            Limpar()
        End Sub

        Private Sub dtgModelos_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dtgModelos.CellClick
            If e.RowIndex < 0 Then Exit Sub
            ' The full row is read from the table because the grid holds neither the type id nor
            ' the RTF. A row that no longer exists leaves the form unchanged.
            Dim rstModelo As ADODB.Recordset = ExecutarParametros("SELECT * FROM `modelos_cartas` WHERE `id` = ?", dtgModelos.Rows(e.RowIndex).Cells("Código").Value)
            If rstModelo.RecordCount = 0 Then Exit Sub
            ilngId = rstModelo.Fields("id").Value
            txtDescricao.Text = ValidarCampo(rstModelo.Fields("descricao"), "")
            ' The stored type id selects the combo item. A NULL id becomes 0 through ValidarCampo.
            cmbTipo.SelectedIndex = GetSelectedIndexComboBoxDDS(cmbTipo, ValidarCampo(rstModelo.Fields("id_modelos_cartas_tipos"), 0))
            richtbModelo.Rtf = ValidarCampo(rstModelo.Fields("modelo_rtf"), "")
            tsbExcluir.Enabled = True
        End Sub

        Private Sub tsbNovo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbNovo.Click
            Limpar()
            txtDescricao.Select()
        End Sub

        ''' <summary>
        ''' Description and type are required. The type's id and its description are both saved,
        ''' from positions 0 and 1 of the combo's data, so Pesquisar can list the type without a
        ''' join.
        ''' </summary>
        Private Sub tsbSalvar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbSalvar.Click
            Dim strMensagem As String = TestarCampos(txtDescricao, cmbTipo)
            If strMensagem <> "" Then
                MsgBox(strMensagem, MsgBoxStyle.Exclamation, strTituloMensagem)
                Exit Sub
            End If
            Try
                If ilngId = 0 Then
                    ExecutarParametros("INSERT INTO `modelos_cartas` (`descricao`, `id_modelos_cartas_tipos`, `descricao_modelos_cartas_tipos`, `modelo_rtf`) VALUES (?, ?, ?, ?)",
                                       txtDescricao.Text.Trim, GetValorComboBoxDDS(cmbTipo, 0), GetValorComboBoxDDS(cmbTipo, 1), richtbModelo.Rtf)
                Else
                    ExecutarParametros("UPDATE `modelos_cartas` SET `descricao` = ?, `id_modelos_cartas_tipos` = ?, `descricao_modelos_cartas_tipos` = ?, `modelo_rtf` = ? WHERE `id` = ?",
                                       txtDescricao.Text.Trim, GetValorComboBoxDDS(cmbTipo, 0), GetValorComboBoxDDS(cmbTipo, 1), richtbModelo.Rtf, ilngId)
                End If
                ' After saving, the list is reloaded and the form is cleared, so the next save
                ' inserts a new model.
                MsgBox("Modelo de carta gravado com sucesso!", MsgBoxStyle.Information, strTituloMensagem)
                Pesquisar()
                Limpar()
            Catch ex As Exception
                MsgBox("Erro " & ex.Message, MsgBoxStyle.Critical, strTituloMensagem)
            End Try
        End Sub

        Private Sub tsbExcluir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbExcluir.Click
            ' Any answer other than Yes cancels the delete.
            If MsgBox("Excluir o modelo de carta """ & txtDescricao.Text & """?", MsgBoxStyle.Question Or MsgBoxStyle.YesNo, strTituloMensagem) <> MsgBoxResult.Yes Then Exit Sub
            ExecutarParametros("DELETE FROM `modelos_cartas` WHERE `id` = ?", ilngId)
            Pesquisar()
            Limpar()
        End Sub

        Private Sub tsbFechar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbFechar.Click
            Close()
        End Sub

    End Class
End Namespace

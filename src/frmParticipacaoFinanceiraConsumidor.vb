Imports Modulos

''' <summary>
''' Participação financeira dos consumidores em obras (banco strBD_Vida): lista as participações,
''' do consumidor dado ou de todos, e inclui, altera e exclui.
''' </summary>
Public Class frmParticipacaoFinanceiraConsumidor

    ''' <summary>
    ''' 0 means the form lists every consumer's records and LimparCampos also clears the consumer
    ''' fields. Otherwise the form stays on that consumer.
    ''' </summary>
    Private intIdConsumidor As Integer
    ''' <summary>
    ''' Written only by inserts. Updates leave the stored id_uc as it was.
    ''' </summary>
    Private intIdUc As Integer
    ''' <summary>
    ''' The form this one is centered over on Load.
    ''' </summary>
    Private frmOrigem As Form

    Public Sub New(ByVal pIdConsumidor As Integer, ByVal pIdUc As Integer, ByVal pNome As String, ByVal pDescricao As String, ByVal pForm As Form)
        InitializeComponent()
        intIdConsumidor = pIdConsumidor
        intIdUc = pIdUc
        frmOrigem = pForm
        ' When opened without a consumer, the consumer fields start empty and are filled by a
        ' search or a grid click.
        If pIdConsumidor > 0 Then
            txtIdConsumidor.Text = pIdConsumidor.ToString
            txtNomeConsumidor.Text = pNome
            txtDescricao.Text = pDescricao
        End If
    End Sub

    Private Sub frmParticipacaoFinanceiraConsumidor_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        classPrincipal.CenterFormByOwner(Me, frmOrigem)
        Listar()
    End Sub

    ''' <summary>As participações do consumidor da tela (ou de todos, aberta sem consumidor).</summary>
    Private Sub Listar()
        ' The same id is bound to both placeholders. With 0, "? = 0" is true and every record is
        ' returned. With 57, only consumer 57's records are returned. The column aliases are the
        ' names CellClick reads cells by.
        dgvParticipacoes.DataSource = classPrincipal.Convert_Record_Set_To_DataTable(classMySQL.ExecutarParametros(
            "SELECT `pf`.`id` AS `Código`, `pf`.`num_protocolo` AS `Número Protocolo`, `pf`.`num_orcamento` AS `Número Orçamento`, `pf`.`num_projeto` AS `Número Projeto`, `pf`.`consumidor` AS `Consumidor`, `c`.`nome` AS `Nome`, `pf`.`descricao` AS `Descrição`, `pf`.`valor_total_orcado` AS `Valor Orçado`, `pf`.`valor_total_participacao` AS `Valor Participação` " &
            "FROM `" & classPrincipal.strBD_Vida & "`.`participacao_financeira` `pf` LEFT JOIN `consumidor` `c` ON `c`.`id` = `pf`.`consumidor` WHERE ? = 0 OR `pf`.`consumidor` = ? ORDER BY `pf`.`id`",
            intIdConsumidor, intIdConsumidor))
        dgvParticipacoes.ClearSelection()
        ' After every refresh the selection and the edit fields are cleared, so a following save
        ' inserts unless a row is clicked again.
        LimparCampos()
    End Sub

    Private Sub LimparCampos()
        txtCodigo.Clear()
        For Each txtCampo As TextBox In {txtNumProtocolo, txtNumOrcamento, txtNumProjeto}
            txtCampo.Clear()
        Next
        ' The values reset to "0,00", a comma-decimal text that IsNumeric and CDbl accept under
        ' the locale the format assumes.
        txtValorOrcado.Text = "0,00"
        txtValorParticipacao.Text = "0,00"
        If intIdConsumidor = 0 Then
            txtIdConsumidor.Clear()
            txtNomeConsumidor.Clear()
            txtDescricao.Clear()
        End If
    End Sub

    Private Sub dgvParticipacoes_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvParticipacoes.CellClick
        ' Clicks on the header row have index -1 and are ignored.
        If e.RowIndex < 0 Then Exit Sub
        With dgvParticipacoes.Rows(e.RowIndex)
            txtCodigo.Text = .Cells("Código").Value.ToString
            txtNumProtocolo.Text = .Cells("Número Protocolo").Value.ToString
            txtNumOrcamento.Text = .Cells("Número Orçamento").Value.ToString
            txtNumProjeto.Text = .Cells("Número Projeto").Value.ToString
            txtIdConsumidor.Text = .Cells("Consumidor").Value.ToString
            txtNomeConsumidor.Text = .Cells("Nome").Value.ToString
            txtDescricao.Text = .Cells("Descrição").Value.ToString
            ' Values are shown with two decimals, the same way the LostFocus handler formats typed
            ' values.
            txtValorOrcado.Text = FormatNumber(.Cells("Valor Orçado").Value, 2)
            txtValorParticipacao.Text = FormatNumber(.Cells("Valor Participação").Value, 2)
        End With
    End Sub

    Private Sub btPesquisarConsumidor_Click(sender As Object, e As EventArgs) Handles btPesquisarConsumidor.Click
        ' The callback is named as a string that matches the public RetornoPesquisaConsumidor
        ' below, so the two names must stay in step.
        Cadastro.UI.modPesquisaSimples.PesquisarConsumidor(Me, "RetornoPesquisaConsumidor", "`consumidor`", "", True)
    End Sub

    Public Sub RetornoPesquisaConsumidor(ByVal pIdConsumidor As Object, Optional ByVal pParametroRetorno As Object = Nothing)
        txtIdConsumidor.Text = pIdConsumidor.ToString
        ' The name is looked up with Val of the returned id, so an id that is not numeric searches
        ' for id 0.
        txtNomeConsumidor.Text = classPrincipal.GetValorCampoTabela("nome", "consumidor", "id = " & Val(pIdConsumidor), "", True, "")
    End Sub

    Private Sub txtValor_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtValorOrcado.KeyPress, txtValorParticipacao.KeyPress
        ' Both value boxes share one key filter, applied to each keystroke before it reaches the
        ' text.
        classPrincipal.SomenteDouble(e.KeyChar, sender)
    End Sub

    Private Sub txtValor_LostFocus(sender As Object, e As EventArgs) Handles txtValorOrcado.LostFocus, txtValorParticipacao.LostFocus
        ' sender is used late-bound. Text that is not numeric becomes "0,00", so the save always
        ' finds a number.
        sender.Text = FormatNumber(If(IsNumeric(sender.Text), CDbl(sender.Text), 0), 2)
    End Sub

    Private Sub btNovo_Click(sender As Object, e As EventArgs) Handles btNovo.Click
        dgvParticipacoes.ClearSelection()
        LimparCampos()
        txtNumProtocolo.Select()
    End Sub

    Private Sub btSalvar_Click(sender As Object, e As EventArgs) Handles btSalvar.Click
        ' Text that is not numeric counts as 0 for both values.
        Dim dblOrcado As Double = If(IsNumeric(txtValorOrcado.Text), CDbl(txtValorOrcado.Text), 0)
        Dim dblParticipacao As Double = If(IsNumeric(txtValorParticipacao.Text), CDbl(txtValorParticipacao.Text), 0)
        ' Checks run in order: consumer, then protocol, then participation not above the budget.
        ' Equal values are allowed, for example 500,00 of 500,00.
        If Val(txtIdConsumidor.Text) = 0 Then
            MsgBox("Informe o consumidor!", MsgBoxStyle.Exclamation)
            btPesquisarConsumidor.Select()
        ElseIf txtNumProtocolo.Text.Trim = "" Then
            MsgBox("Informe o número do protocolo!", MsgBoxStyle.Exclamation)
            txtNumProtocolo.Select()
        ElseIf dblParticipacao > dblOrcado Then
            MsgBox("O valor da participação não pode ser maior do que o valor orçado!", MsgBoxStyle.Exclamation)
            txtValorParticipacao.Select()
        Else
            ' An empty code means a new record, and a filled code, set by CellClick, means an
            ' update. The update does not change id_uc or data_cadastro.
            If txtCodigo.Text = "" Then
                classMySQL.ExecutarParametros("INSERT INTO `" & classPrincipal.strBD_Vida & "`.`participacao_financeira` (`num_protocolo`, `num_orcamento`, `num_projeto`, `consumidor`, `id_uc`, `descricao`, `valor_total_orcado`, `valor_total_participacao`, `data_cadastro`, `id_usuario`) VALUES (?, ?, ?, ?, ?, ?, ?, ?, NOW(), ?)",
                                              txtNumProtocolo.Text, txtNumOrcamento.Text, txtNumProjeto.Text, Val(txtIdConsumidor.Text), intIdUc, txtDescricao.Text, dblOrcado, dblParticipacao, classPrincipal.usuario.id)
            Else
                classMySQL.ExecutarParametros("UPDATE `" & classPrincipal.strBD_Vida & "`.`participacao_financeira` SET `num_protocolo` = ?, `num_orcamento` = ?, `num_projeto` = ?, `consumidor` = ?, `descricao` = ?, `valor_total_orcado` = ?, `valor_total_participacao` = ?, `id_usuario` = ? WHERE `id` = ?",
                                              txtNumProtocolo.Text, txtNumOrcamento.Text, txtNumProjeto.Text, Val(txtIdConsumidor.Text), txtDescricao.Text, dblOrcado, dblParticipacao, classPrincipal.usuario.id, Val(txtCodigo.Text))
            End If
            ' Listar runs only after a save, reloading the grid and clearing the fields.
            Listar()
        End If
    End Sub

    Private Sub btExcluir_Click(sender As Object, e As EventArgs) Handles btExcluir.Click
        ' The code is set only by clicking a row, so a record must be selected before it can be
        ' deleted.
        If txtCodigo.Text = "" Then
            MsgBox("Selecione a participação a excluir!", MsgBoxStyle.Exclamation)
        ElseIf MsgBox("Confirma a exclusão da participação do protocolo " & txtNumProtocolo.Text & "?", MsgBoxStyle.Question Or MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            classMySQL.ExecutarParametros("DELETE FROM `" & classPrincipal.strBD_Vida & "`.`participacao_financeira` WHERE `id` = ?", Val(txtCodigo.Text))
            ' After a confirmed delete the list is reloaded, which also clears the fields.
            Listar()
        End If
    End Sub

    Private Sub btFechar_Click(sender As Object, e As EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

End Class

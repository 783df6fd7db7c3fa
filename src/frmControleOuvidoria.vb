Imports Modulos
Imports Modulos.classPrincipal
Imports Modulos.classMySQL
Imports Apoio.UI

''' <summary>
''' Lists the ombudsman complaints by state and opens them: a new one and an existing one
''' (frmReclamacaoOuvidoria), its forwarding (frmReclamacaoOuvidoriaEncaminhamento) and its
''' conclusion (frmReclamacaoOuvidoriaConclusao). Those screens call Pesquisar when they close.
''' </summary>
Public Class frmControleOuvidoria

    ' Each state of the list and the `status_sub` it shows ("" shows them all).
    Private ReadOnly istrSituacoes(,) As String = {{"Pendentes", "PE"}, {"Concluídas", "EC"}, {"Canceladas", "CA"}, {"Todas", ""}}

    Public Sub Pesquisar()
        Dim objAguarde As New frmAguarde
        Dim strSituacao As String = istrSituacoes(Math.Max(cmbSituacao.SelectedIndex, 0), 1)
        Dim strSQL As String = ""

        objAguarde.Show(Me)
        strSQL = "SELECT `id` `Código`, `protocolo` `Protocolo`, `protocolo_sub` `Sub`, " & vbCrLf
        strSQL &= "       `data_inclusao` `Inclusão`, `data_prazo` `Prazo`, `nome_consumidor` `Consumidor`, " & vbCrLf
        strSQL &= "       `id_classificacao_comercial` `Class.`, `descricao_classificacao_comercial` `Descrição Class.`, " & vbCrLf
        strSQL &= "       `descricao_ouvidoria_origem` `Origem`, `status` `Situação`, `status_sub` `Sit.`, `status_enc` `Enc.` " & vbCrLf
        strSQL &= "  FROM `ouvidoria` " & vbCrLf
        strSQL &= " WHERE (? = '' OR `status_sub` = ?) " & vbCrLf
        strSQL &= "   AND CONCAT_WS(' ', `id`, `protocolo`, `nome_consumidor`, `descricao_classificacao_comercial`, `relato`) LIKE ? " & vbCrLf
        strSQL &= " ORDER BY `data_prazo` ASC, `id` ASC "
        Try
            dtgResultado.DataSource = Convert_Record_Set_To_DataTable(ExecutarParametros(strSQL, strSituacao, strSituacao, "%" & txtCriterios.Text.Trim & "%"))
        Catch ex As Exception
            MsgBox("Erro ao pesquisar!" & vbCrLf & ex.Message, MsgBoxStyle.Critical, strTituloMensagem)
        End Try
        lblQuantidade.Text = dtgResultado.RowCount & " registro(s) encontrado(s)."
        objAguarde.Close()
    End Sub

    ''' <summary>
    ''' The chosen row's value in the column pColuna; Nothing with no row chosen.
    ''' </summary>
    Private Function ValorSelecionado(ByVal pColuna As String) As Object
        If dtgResultado.CurrentRow Is Nothing Then
            MsgBox("Selecione uma reclamação!", MsgBoxStyle.Exclamation, strTituloMensagem)
            Return Nothing
        End If
        Return ValidarCampo(dtgResultado.CurrentRow.Cells(pColuna).Value, "")
    End Function

    Private Sub frmControleOuvidoria_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Icon = Owner.Icon
        For i As Integer = 0 To istrSituacoes.GetUpperBound(0)
            cmbSituacao.Items.Add(istrSituacoes(i, 0))
        Next
        ' Selecting the first state runs the first search.
        cmbSituacao.SelectedIndex = 0
    End Sub

    Private Sub frmControleOuvidoria_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Owner.BringToFront()
        Dispose()
    End Sub

    Private Sub cmbSituacao_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbSituacao.SelectedIndexChanged
        Pesquisar()
    End Sub

    Private Sub txtCriterios_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCriterios.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            Pesquisar()
        End If
    End Sub

    Private Sub btPesquisa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btPesquisa.Click
        Pesquisar()
    End Sub

    Private Sub btNova_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btNova.Click
        ' A new complaint is pending ("PE") and not forwarded ("ND"), the state it is saved in.
        Dim frmReclamacao As New frmReclamacaoOuvidoria(0, True, "PE", "ND")
        frmReclamacao.Show(Me)
    End Sub

    Private Sub btAbrir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btAbrir.Click, dtgResultado.CellDoubleClick
        Dim objId As Object = ValorSelecionado("Código")
        If objId Is Nothing Then Exit Sub
        Dim frmReclamacao As New frmReclamacaoOuvidoria(CInt(objId), False, ValorSelecionado("Sit."), ValorSelecionado("Enc."))
        frmReclamacao.Show(Me)
    End Sub

    Private Sub btEncaminhar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btEncaminhar.Click
        Dim objId As Object = ValorSelecionado("Código")
        If objId Is Nothing Then Exit Sub
        ' Type 6 (a sector's answer): a new forwarding hangs on the latest answer, or on the start.
        Dim frmEncaminhamento As New frmReclamacaoOuvidoriaEncaminhamento(CLng(objId), ValorSelecionado("Sit."), ValorSelecionado("Enc."), 6, "")
        frmEncaminhamento.Show(Me)
    End Sub

    Private Sub btConcluir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btConcluir.Click
        Dim objId As Object = ValorSelecionado("Código")
        If objId Is Nothing Then Exit Sub
        Dim frmConclusao As New frmReclamacaoOuvidoriaConclusao(CLng(objId), ValorSelecionado("Sit."), ValorSelecionado("Enc."))
        frmConclusao.Show(Me)
    End Sub

    Private Sub btFechar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btFechar.Click
        Close()
    End Sub

End Class

Imports Modulos

''' <summary>
''' Andamento do projeto de uma ordem de serviço (almox.orcamento_projeto): nova situação, data limite
''' e observação (orcamento_proj_obs). Finalizado, cancelado ou reprovado, o projeto libera a OS, que
''' sai de "Em Projeto" e volta às ordens de serviço. A tela de origem é pesquisada de novo.
''' </summary>
Public Class frmOrdemServicoProjetoLiberar

    ''' <summary>As situações do projeto, como frmControleProjeto as filtra e pinta.</summary>
    Private Shared ReadOnly situacoes As String(,) = {{"PE", "Pendente"}, {"AP", "Aprovado"}, {"RE", "Reprovado"}, {"SU", "Suspenso"}, {"CA", "Cancelado"},
                                                     {"OR", "Orçando"}, {"EP", "Em Planejamento"}, {"EE", "Em Execução"}, {"EX", "Executado"}, {"PF", "Projeto Finalizado"}}

    Private os_id As Long
    Private os_id_sub As Integer
    ''' <summary>
    ''' situacao_os holds the order status text given by the caller (pSituacaoOrcamento); btSalvar
    ''' compares it with "Em Projeto" to decide whether to release the order.
    ''' </summary>
    Private situacao_os As String
    ''' <summary>
    ''' form_origem may be Nothing; when it is set, its Pesquisar method runs after a save.
    ''' </summary>
    Private form_origem As Form
    ''' <summary>
    ''' id_projeto is set in Load. It stays 0 when the order has no project, and Save is then
    ''' disabled.
    ''' </summary>
    Private id_projeto As Integer

    Public Sub New(ByVal pProtocolo As Long, ByVal pSubProtocolo As Integer, ByVal pSituacaoProjeto As String, ByVal pSituacaoOrcamento As String, ByVal pFormOrigem As Form)
        InitializeComponent()
        os_id = pProtocolo
        os_id_sub = pSubProtocolo
        situacao_os = pSituacaoOrcamento
        form_origem = pFormOrigem
        ' The combo is filled in table order, so the combo index equals the situacoes row, which
        ' btSalvar relies on. A pSituacaoProjeto not in the table leaves nothing selected.
        For intSituacao As Integer = 0 To situacoes.GetUpperBound(0)
            cmbSituacao.Items.Add(situacoes(intSituacao, 0) & " - " & situacoes(intSituacao, 1))
            If situacoes(intSituacao, 0) = pSituacaoProjeto Then cmbSituacao.SelectedIndex = intSituacao
        Next
    End Sub

    Private Sub frmOrdemServicoProjetoLiberar_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        txtProtocolo.Text = os_id & "-" & os_id_sub
        txtSituacaoOS.Text = situacao_os
        ' Only the first project row for the order is used.
        Dim rs As ADODB.Recordset = classMySQL.ExecutarParametros("SELECT `id`, `descricao`, `data_limite` FROM `" & classPrincipal.strBD_Almox.Replace("`", "") & "`.`orcamento_projeto` WHERE `protocolo` = ? AND `protocolo_sub` = ?", os_id, os_id_sub)
        If rs.EOF Then
            btSalvar.Enabled = False
            Exit Sub
        End If
        id_projeto = rs.Fields("id").Value
        txtProjeto.Text = Format(id_projeto, "00000") & " - " & rs.Fields("descricao").Value.ToString
        ' The date picker's checkbox shows whether a limit date exists; unchecked means NULL.
        dtpLimite.Checked = Not IsDBNull(rs.Fields("data_limite").Value)
        If dtpLimite.Checked Then dtpLimite.Value = rs.Fields("data_limite").Value
    End Sub

    Private Sub btSalvar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btSalvar.Click
        ' A non-empty message from TestarCampos on the status combo and the observation stops the
        ' save.
        Dim strMensagem As String = classPrincipal.TestarCampos(cmbSituacao, txtObservacao)
        If strMensagem.Length > 0 Then
            MsgBox(strMensagem, MsgBoxStyle.Exclamation, "Informação requerida")
            Exit Sub
        End If
        ' The selected index maps back to the two-letter code, such as index 4 giving "CA".
        Dim strSituacao As String = situacoes(cmbSituacao.SelectedIndex, 0)
        Dim strBD As String = classPrincipal.strBD_Almox.Replace("`", "")
        ' An unchecked picker writes NULL to data_limite. data_conclusao gets today only for PF
        ' and data_cancelamento only for CA, and any other status clears both, so reopening a
        ' finished project as EE empties data_conclusao.
        classMySQL.ExecutarParametros("UPDATE `" & strBD & "`.`orcamento_projeto` SET `status` = ?, `data_limite` = ?, `data_conclusao` = IF(? = 'PF', CURDATE(), NULL), `data_cancelamento` = IF(? = 'CA', CURDATE(), NULL) WHERE `id` = ?",
                                      strSituacao, IIf(dtpLimite.Checked, dtpLimite.Value.Date, Nothing), strSituacao, strSituacao, id_projeto)
        ' The observation is prefixed with the combo text, giving for example "CA - Cancelado: "
        ' followed by what the user typed.
        classMySQL.ExecutarParametros("INSERT INTO `" & strBD & "`.`orcamento_proj_obs` (`id_projeto`, `data`, `observacao`, `id_usuario`, `descricao_usuario`) VALUES (?, NOW(), ?, ?, ?)",
                                      id_projeto, cmbSituacao.Text & ": " & txtObservacao.Text, classPrincipal.usuario.id, classPrincipal.usuario.nome)
        Dim strHistorico As String = "PROJETO " & Format(id_projeto, "00000") & " - " & cmbSituacao.Text
        ' Only PF, CA or RE release the order, and only when the caller reported it as "Em
        ' Projeto". The UPDATE also requires that status in the database, so an order that has
        ' already moved on is not reset to 'Incluída'.
        If "PF CA RE".Contains(strSituacao) And situacao_os = "Em Projeto" Then
            classMySQL.ExecutarParametros("UPDATE `os` SET `status` = 'Incluída' WHERE `id` = ? AND `id_sub` = ? AND `status` = 'Em Projeto'", os_id, os_id_sub)
            strHistorico &= ": OS LIBERADA DO PROJETO"
        End If
        ' The history entry carries zero for UC, consumer and complainant because it concerns only
        ' the project.
        classPrincipal.GravarHistoricoOs(strHistorico, 0, 0, 0, os_id, os_id_sub)
        If form_origem IsNot Nothing Then CallByName(form_origem, "Pesquisar", CallType.Method)
        Me.Close()
    End Sub

    Private Sub btFechar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

End Class

Imports Modulos

Namespace Global.Veiculos.UI

    ''' <summary>
    ''' Movimentação (saída) de veículo para atender ordens de serviço: veículo, colaborador, saída e
    ''' chegada com os quilômetros. Nova (pIdMovto 0), vincula a OS e as da lista pListaOs (SQL "( ... )"
    ''' de protocolos do mesmo sub-número) e marca a alocação delas; pIdMovto abre uma existente para
    ''' completar ou desalocar (a chegada encerra o atendimento das OS). Salvar devolve OK.
    ''' </summary>
    Public Class frmMovtoVeiculo

        ''' <summary>
        ''' Protocol and sub-number of the order that opened the form. The sub-number also limits
        ''' which orders from lista_os get linked, because the link insert matches only that id_sub.
        ''' </summary>
        Private os_id As Long
        Private os_id_sub As Integer
        ''' <summary>
        ''' SQL list of protocols in the form "( a, b )", placed as is after IN in the link insert.
        ''' </summary>
        Private lista_os As String
        ''' <summary>
        ''' Zero means a new movement. After the insert it holds the new id, which the allocation
        ''' update and the history line that follow both use.
        ''' </summary>
        Private id_movto As Double

        Public Sub New(ByVal pProtocolo As Long, ByVal pSubProtocolo As Integer, ByVal pDtgOrigem As DataGridView, ByVal pSeccionador As Object, ByVal pListaOs As String, ByVal pConclusao As Boolean, ByVal pIdMovto As Double)
            InitializeComponent()
            os_id = pProtocolo
            os_id_sub = pSubProtocolo
            ' Example: pProtocolo 1234 with an empty pListaOs gives "( 1234 )", so the IN list
            ' always holds at least the opened order.
            lista_os = IIf(String.IsNullOrEmpty(pListaOs), "( " & pProtocolo & " )", pListaOs)
            id_movto = pIdMovto
        End Sub

        Private Sub frmMovtoVeiculo_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
            ' The configured database name may carry backquotes. They are stripped because every
            ' query here wraps the name in its own backquotes.
            Dim strBD As String = classPrincipal.strBD_Veiculos.Replace("`", "")
            txtProtocolo.Text = os_id & "-" & os_id_sub
            ' Only active vehicles are offered, sorted by description.
            classPrincipal.CarregaTabelaComboBox(cmbVeiculo, "veiculo", "id", "descricao", "`ativo` = 1", "descricao", "ASC", strBD, False)
            classPrincipal.CarregaTabelaComboBox(cmbColaborador, "colaborador", "id", "nome", "", "nome", "ASC", strBD, False)
            ' The arrival starts unchecked, so a new movement is saved as an open departure. It is
            ' checked below only when the loaded record already has an arrival.
            dtpChegada.Checked = False
            If id_movto > 0 Then
                Dim rs As ADODB.Recordset = classMySQL.ExecutarParametros("SELECT * FROM `" & strBD & "`.`movto_veiculo` WHERE `id` = ?", id_movto)
                ' With no row for the id, the fields stay empty, but id_movto is still positive,
                ' so saving takes the update path.
                If rs.EOF Then Exit Sub
                Me.Text &= " " & id_movto
                cmbVeiculo.SelectedIndex = classPrincipal.GetSelectedIndexComboBoxDDS(cmbVeiculo, rs.Fields("id_veiculo").Value)
                cmbColaborador.SelectedIndex = classPrincipal.GetSelectedIndexComboBoxDDS(cmbColaborador, rs.Fields("id_colaborador").Value)
                If Not IsDBNull(rs.Fields("hora_saida").Value) Then dtpSaida.Value = rs.Fields("hora_saida").Value
                ' The colon keeps both statements under the single-line If, so the box is checked
                ' only when an arrival time exists.
                If Not IsDBNull(rs.Fields("hora_chegada").Value) Then dtpChegada.Value = rs.Fields("hora_chegada").Value : dtpChegada.Checked = True
                ' ToString on a null km gives an empty text, and an empty arrival km is later
                ' saved as Nothing.
                txtKmSaida.Text = rs.Fields("km_saida").Value.ToString
                txtKmChegada.Text = rs.Fields("km_chegada").Value.ToString
                txtObservacao.Text = rs.Fields("observacao").Value.ToString
            End If
        End Sub

        Private Sub btSalvar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btSalvar.Click
            Dim strMensagem As String = classPrincipal.TestarCampos(cmbVeiculo, txtKmSaida)
            ' The arrival km is required only when the arrival is checked.
            If dtpChegada.Checked Then strMensagem &= classPrincipal.TestarCampos(txtKmChegada)
            If strMensagem.Length > 0 Then
                MsgBox(strMensagem, MsgBoxStyle.Exclamation, "Informação requerida")
                Exit Sub
            End If
            ' Val compares the km as numbers, not text. Example: departure 1200 and arrival 1150
            ' is rejected, while "950" against "1200" is not judged by text order.
            If dtpChegada.Checked AndAlso (dtpChegada.Value < dtpSaida.Value OrElse Val(txtKmChegada.Text) < Val(txtKmSaida.Text)) Then
                MsgBox("A chegada (hora e km) não pode ser anterior à saída!", MsgBoxStyle.Exclamation, "Informação inválida")
                Exit Sub
            End If
            Dim strBD As String = classPrincipal.strBD_Veiculos.Replace("`", "")
            ' An unchecked arrival passes Nothing, both for hora_chegada and for the orders'
            ' data_atend_fim in the update below.
            Dim objChegada As Object = IIf(dtpChegada.Checked, dtpChegada.Value, Nothing)
            ' An empty km box passes Nothing instead of 0.
            Dim objKmChegada As Object = IIf(txtKmChegada.Text.Trim = "", Nothing, Val(txtKmChegada.Text))
            ' The indicativo comes from the chosen vehicle. The trailing & "" makes it a String
            ' even when no value comes back.
            Dim strIndicativo As String = classPrincipal.GetValorCampoTabela("`indicativo`", "`" & strBD & "`.`veiculo`", "`id` = " & Val(classPrincipal.GetValorComboBoxDDS(cmbVeiculo, 0)), "", False) & ""
            ' The order here must follow the eleven ? placeholders in strCampos. The update
            ' appends id_movto as a twelfth value for its WHERE.
            Dim objValores() As Object = {classPrincipal.GetValorComboBoxDDS(cmbVeiculo, 0), cmbVeiculo.Text, strIndicativo, Val(classPrincipal.GetValorComboBoxDDS(cmbColaborador, 0) & ""), cmbColaborador.Text,
                                          dtpSaida.Value, objChegada, Val(txtKmSaida.Text), objKmChegada, txtObservacao.Text, classPrincipal.usuario.id}
            Dim strCampos As String = "`id_veiculo` = ?, `descricao_veiculo` = ?, `indicativo` = ?, `id_colaborador` = ?, `nome_colaborador` = ?, `hora_saida` = ?, `hora_chegada` = ?, `km_saida` = ?, `km_chegada` = ?, `observacao` = ?, `id_usuario` = ?, `data_hora_usuario` = NOW()"
            If id_movto > 0 Then
                classMySQL.ExecutarParametros("UPDATE `" & strBD & "`.`movto_veiculo` SET " & strCampos & " WHERE `id` = ?", objValores.Concat({id_movto}).ToArray)
            Else
                classMySQL.ExecutarParametros("INSERT INTO `" & strBD & "`.`movto_veiculo` SET " & strCampos, objValores)
                ' The new id is read right after the insert, so the link rows and the allocation
                ' update refer to this movement.
                id_movto = classPrincipal.GetLastInsertID(strBD & ".movto_veiculo")
                ' Links each order whose id is in lista_os and whose id_sub equals os_id_sub. It
                ' runs only on creation, so editing a movement keeps the orders linked at first.
                classMySQL.ExecutarParametros("INSERT INTO `" & strBD & "`.`movto_veiculo_os` (`id_movto_veiculo`, `protocolo`, `sub_protocolo`) SELECT ?, `id`, `id_sub` FROM `os` WHERE `id` IN " & lista_os & " AND `id_sub` = ?", id_movto, os_id_sub)
            End If
            ' As OS da movimentação ficam alocadas desde a saída e, com a chegada, com o atendimento encerrado.
            classMySQL.ExecutarParametros("UPDATE `os` INNER JOIN `" & strBD & "`.`movto_veiculo_os` `mo` ON `mo`.`protocolo` = `os`.`id` AND `mo`.`sub_protocolo` = `os`.`id_sub` " &
                                          "SET `os`.`data_atend_alocacao` = IFNULL(`os`.`data_atend_alocacao`, ?), `os`.`data_atend_fim` = ? WHERE `mo`.`id_movto_veiculo` = ?", dtpSaida.Value, objChegada, id_movto)
            ' History goes only to the opened order. The text shows the arrival time when it is
            ' checked, and the departure time otherwise.
            classPrincipal.GravarHistoricoOs("MOVIMENTAÇÃO DE VEÍCULO " & id_movto & ": " & cmbVeiculo.Text & IIf(dtpChegada.Checked, " (CHEGADA " & Format(dtpChegada.Value, "dd/MM/yyyy HH:mm") & ")", " (SAÍDA " & Format(dtpSaida.Value, "dd/MM/yyyy HH:mm") & ")"), 0, 0, 0, os_id, os_id_sub)
            ' OK tells the caller that the movement was saved.
            Me.DialogResult = DialogResult.OK
            Me.Close()
        End Sub

        Private Sub txtKm_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtKmSaida.KeyPress, txtKmChegada.KeyPress
            ' Both km boxes accept only integer keystrokes.
            classPrincipal.SomenteInteger(e.KeyChar, sender, False)
        End Sub

        Private Sub btFechar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btFechar.Click
            Me.Close()
        End Sub

    End Class

End Namespace

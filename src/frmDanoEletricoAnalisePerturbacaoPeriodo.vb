Imports Modulos
Imports Modulos.classPrincipal

''' <summary>
''' Análise das perturbações da rede no período da ocorrência de uma reclamação de dano elétrico: cada
''' análise é uma linha de analise_perturbacao; a última decide se a reclamação procede.
''' </summary>
Public Class frmDanoEletricoAnalisePerturbacaoPeriodo

    ''' <summary>
    ''' Both queries on this form filter on the protocolo and sub_protocolo pair, and every saved
    ''' analysis is keyed by it.
    ''' </summary>
    Dim protocolo As Long
    Dim sub_protocolo As Integer
    ''' <summary>
    ''' Filled from the os row in Load and used only in the history entry when saving. It stays 0 if
    ''' the OS is not found, but saving is then disabled.
    ''' </summary>
    Dim id_uc As Integer

    Public Sub New(ByVal pProtocolo As Long, ByVal pSubProtocolo As Integer)
        InitializeComponent()
        protocolo = pProtocolo
        sub_protocolo = pSubProtocolo
    End Sub

    Private Sub frmDanoEletricoAnalisePerturbacaoPeriodo_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Text &= " - Protocolo " & protocolo & "-" & sub_protocolo
        ' The LEFT JOIN lets an OS with no reclamacao_dano_eletrico row still load. In that case
        ' data_ocorrencia comes back as DBNull and the code falls back to the os date.
        Dim rst As ADODB.Recordset = classMySQL.ExecutarParametros("SELECT `os`.`id_uc`, `os`.`data`, `r`.`data_ocorrencia` FROM `os` LEFT JOIN `reclamacao_dano_eletrico` `r` ON `r`.`protocolo` = `os`.`id` AND `r`.`sub_protocolo` = `os`.`id_sub` WHERE `os`.`id` = ? AND `os`.`id_sub` = ?", protocolo, sub_protocolo)
        If rst.RecordCount = 0 Then
            MsgBox("Ordem de serviço " & protocolo & "-" & sub_protocolo & " não localizada.", MsgBoxStyle.Exclamation, strTituloMensagem)
            ' Without an OS there is nothing to attach an analysis to, so only closing remains
            ' possible. The rest of Load is skipped and the fields keep their designer defaults.
            btSalvar.Enabled = False
            Exit Sub
        End If
        id_uc = rst.Fields("id_uc").Value
        CarregaTabelaComboBox(cmbCausa, "dano_eletrico_causa_perturbacao", "id", "descricao", "", "descricao", "", "", False)
        ' Sem a data da ocorrência, o período parte da abertura da reclamação.
        Dim dtOcorrencia As Date = IIf(IsDBNull(rst.Fields("data_ocorrencia").Value), rst.Fields("data").Value, rst.Fields("data_ocorrencia").Value)
        txtOcorrencia.Text = Format(dtOcorrencia, "dd/MM/yyyy HH:mm")
        ' The default window is one day either side of the occurrence. For example, an occurrence
        ' at 10/03/2024 14:00 gives a window from 09/03 14:00 to 11/03 14:00.
        dtpInicial.Value = dtOcorrencia.AddDays(-1)
        dtpFinal.Value = dtOcorrencia.AddDays(1)
        ' Only the newest analysis is read, ordered by its save time with id breaking ties. Its
        ' values replace the defaults, so the user edits from the last result, while saving always
        ' inserts a new row.
        rst = classMySQL.ExecutarParametros("SELECT * FROM `analise_perturbacao` WHERE `protocolo` = ? AND `sub_protocolo` = ? ORDER BY `data` DESC, `id` DESC LIMIT 1", protocolo, sub_protocolo)
        If rst.RecordCount > 0 Then
            dtpInicial.Value = rst.Fields("data_inicial").Value
            dtpFinal.Value = rst.Fields("data_final").Value
            txtPerturbacao.Text = rst.Fields("perturbacao").Value & ""
            ' Values 1 and 0 select one button each. Any other value, including DBNull, leaves
            ' both unchecked, and saving then demands a choice.
            rbProcedente.Checked = rst.Fields("procedente").Value = 1
            rbImprocedente.Checked = rst.Fields("procedente").Value = 0
            ' This works only because cmbCausa was filled earlier in Load. Setting SelectedValue
            ' before the list is loaded would find no item to select.
            cmbCausa.SelectedValue = rst.Fields("id_causa").Value
        End If
    End Sub

    Private Sub btSalvar_Click(sender As Object, e As EventArgs) Handles btSalvar.Click
        Dim strErro As String = TestarCampos(txtPerturbacao)
        ' When this is the only problem it becomes a full sentence. Otherwise it is appended as
        ' one more line after the text returned by TestarCampos.
        If Not rbProcedente.Checked AndAlso Not rbImprocedente.Checked Then strErro &= IIf(strErro = "", "Informe se a reclamação é procedente ou improcedente.", vbNewLine & "- Procedente/Improcedente")
        ' Equal start and end dates are accepted. Only an end date before the start is rejected.
        If dtpFinal.Value < dtpInicial.Value Then strErro &= vbNewLine & "O fim do período é anterior ao início."
        If strErro <> "" Then
            ' Trim removes the leading line break when the period error is the only message.
            MsgBox(strErro.Trim, MsgBoxStyle.Exclamation, strTituloMensagem)
            Exit Sub
        End If
        ' The row's date is the server's NOW(). The Load query orders by that column, so this row
        ' becomes the one shown the next time the form opens.
        classMySQL.ExecutarParametros("INSERT INTO `analise_perturbacao` (`protocolo`, `sub_protocolo`, `data`, `data_inicial`, `data_final`, `perturbacao`, `id_causa`, `procedente`, `id_usuario`) VALUES (?, ?, NOW(), ?, ?, ?, ?, ?, ?)",
                                      protocolo, sub_protocolo, dtpInicial.Value, dtpFinal.Value, txtPerturbacao.Text, GetValorComboBoxDDS(cmbCausa, 0), IIf(rbProcedente.Checked, 1, 0), usuario.id)
        ' The cause name in parentheses is added only when a cause is selected in the combo.
        GravarHistoricoOs("Análise de perturbação no período: " & IIf(rbProcedente.Checked, "procedente", "improcedente") & IIf(cmbCausa.SelectedIndex < 0, "", " (" & cmbCausa.Text & ")"), id_uc, 0, 0, protocolo, sub_protocolo)
        MsgBox("Análise gravada com sucesso.", MsgBoxStyle.Information, strTituloMensagem)
        Close()
    End Sub

    Private Sub btFechar_Click(sender As Object, e As EventArgs) Handles btFechar.Click
        Close()
    End Sub

End Class

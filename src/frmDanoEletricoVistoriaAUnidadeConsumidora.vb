Imports Modulos
Imports Modulos.classPrincipal

''' <summary>
''' Vistoria à unidade consumidora de uma reclamação de dano elétrico: a data, o colaborador que a fez
''' e o que foi visto, em vistoria_dano_eletrico.
''' </summary>
Public Class frmDanoEletricoVistoriaAUnidadeConsumidora

    Dim protocolo As Long
    Dim sub_protocolo As Integer

    Public Sub New(ByVal pProtocolo As Long, ByVal pSubProtocolo As Integer)
        InitializeComponent()
        protocolo = pProtocolo
        sub_protocolo = pSubProtocolo
    End Sub

    Private Sub frmDanoEletricoVistoriaAUnidadeConsumidora_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Text &= " - Protocolo " & protocolo & "-" & sub_protocolo
        CarregarComboColaborador(cmbResponsavel, 1)
        ' The newest inspection by id fills the form. Saving inserts another row, so earlier
        ' inspections are kept.
        Dim rst As ADODB.Recordset = classMySQL.ExecutarParametros("SELECT * FROM `vistoria_dano_eletrico` WHERE `protocolo` = ? AND `sub_protocolo` = ? ORDER BY `id` DESC LIMIT 1", protocolo, sub_protocolo)
        If rst.RecordCount > 0 Then
            dtpData.Value = rst.Fields("data").Value
            ' The inspector is stored as name text and matched exactly. If the name is no longer
            ' in the combo, FindStringExact returns -1 and nothing is selected, so the user must
            ' choose again before saving.
            cmbResponsavel.SelectedIndex = cmbResponsavel.FindStringExact(rst.Fields("responsavel").Value & "")
            txtObservacao.Text = rst.Fields("observacao").Value & ""
        End If
    End Sub

    Private Sub btSalvar_Click(sender As Object, e As EventArgs) Handles btSalvar.Click
        ' Both the inspector and the observation are required.
        Dim strErro As String = TestarCampos(cmbResponsavel, txtObservacao)
        If strErro <> "" Then
            MsgBox(strErro, MsgBoxStyle.Exclamation, strTituloMensagem)
            Exit Sub
        End If
        ' The combo's Text is stored, which is the same value Load matches with FindStringExact.
        classMySQL.ExecutarParametros("INSERT INTO `vistoria_dano_eletrico` (`protocolo`, `sub_protocolo`, `data`, `responsavel`, `observacao`, `id_usuario`) VALUES (?, ?, ?, ?, ?, ?)",
                                      protocolo, sub_protocolo, dtpData.Value, cmbResponsavel.Text, txtObservacao.Text, usuario.id)
        GravarHistoricoOs("Vistoria à unidade consumidora em " & Format(dtpData.Value, "dd/MM/yyyy HH:mm") & " por " & cmbResponsavel.Text, 0, 0, 0, protocolo, sub_protocolo)
        MsgBox("Vistoria gravada com sucesso.", MsgBoxStyle.Information, strTituloMensagem)
        Close()
    End Sub

    Private Sub btFechar_Click(sender As Object, e As EventArgs) Handles btFechar.Click
        Close()
    End Sub

End Class

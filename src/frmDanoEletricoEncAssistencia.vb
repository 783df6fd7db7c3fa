Imports Modulos
Imports Modulos.classPrincipal

''' <summary>
''' Encaminhamento dos equipamentos marcados de uma reclamação de dano elétrico a uma assistência
''' técnica, na data dada.
''' </summary>
Public Class frmDanoEletricoEncAssistencia

    Dim form_origem As Form
    Dim protocolo As Long
    Dim sub_protocolo As Integer
    ''' <summary>
    ''' This value and id_uc are used only as arguments to GravarHistoricoOs.
    ''' </summary>
    Dim id_consumidor As Integer
    Dim id_uc As Integer

    Public Sub New(ByVal pFormOrigem As Form, ByVal pProtocolo As Long, ByVal pSubProtocolo As Integer, ByVal pIdConsumidor As Integer, ByVal pIdUc As Integer)
        InitializeComponent()
        form_origem = pFormOrigem
        protocolo = pProtocolo
        sub_protocolo = pSubProtocolo
        id_consumidor = pIdConsumidor
        id_uc = pIdUc
    End Sub

    Private Sub frmDanoEletricoEncAssistencia_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Text &= " - Protocolo " & protocolo & "-" & sub_protocolo
        ' Every piece of equipment is listed, including items already sent to a workshop, so that
        ' re-sending can overwrite them. The columns after id are descricao, marca, assistencia
        ' and data_encaminhamento, at SubItems 1 to 4.
        Dim rst As ADODB.Recordset = classMySQL.ExecutarParametros("SELECT * FROM `reclamacao_equipamento` WHERE `protocolo` = ? AND `sub_protocolo` = ? ORDER BY `id`", protocolo, sub_protocolo)
        Do While Not rst.EOF
            ' The item text holds the equipment id, which btSalvar uses as the UPDATE key. A
            ' DBNull forwarding date is shown as an empty cell.
            lvEquipamentos.Items.Add(rst.Fields("id").Value.ToString).SubItems.AddRange(New String() {rst.Fields("descricao").Value & "", rst.Fields("marca").Value & "", rst.Fields("assistencia").Value & "",
                                                                                       If(IsDBNull(rst.Fields("data_encaminhamento").Value), "", Format(rst.Fields("data_encaminhamento").Value, "dd/MM/yyyy"))})
            rst.MoveNext()
        Loop
        ' A reclamação with no equipment cannot be forwarded, so saving is disabled.
        If lvEquipamentos.Items.Count = 0 Then
            MsgBox("A reclamação não tem equipamentos.", MsgBoxStyle.Exclamation, strTituloMensagem)
            btSalvar.Enabled = False
        End If
    End Sub

    Private Sub btSalvar_Click(sender As Object, e As EventArgs) Handles btSalvar.Click
        Dim strErro As String = TestarCampos(txtAssistencia)
        ' The message about checking equipment goes first. When TestarCampos returned "", the
        ' trailing line break is removed by the Trim below.
        If lvEquipamentos.CheckedItems.Count = 0 Then strErro = "Marque os equipamentos encaminhados." & vbNewLine & strErro
        If strErro.Trim <> "" Then
            MsgBox(strErro.Trim, MsgBoxStyle.Exclamation, strTituloMensagem)
            Exit Sub
        End If
        ' Each checked item is updated on its own row and gets its own history entry. An item that
        ' was already forwarded has its workshop and date overwritten.
        For Each lItem As ListViewItem In lvEquipamentos.CheckedItems
            classMySQL.ExecutarParametros("UPDATE `reclamacao_equipamento` SET `assistencia` = ?, `data_encaminhamento` = ? WHERE `id` = ?", txtAssistencia.Text, dtpData.Value, lItem.Text)
            ' SubItems(1) is the equipment description.
            GravarHistoricoOs("Equipamento " & lItem.SubItems(1).Text & " encaminhado à assistência " & txtAssistencia.Text, id_uc, id_consumidor, 0, protocolo, sub_protocolo)
        Next
        MsgBox("Encaminhamento gravado com sucesso.", MsgBoxStyle.Information, strTituloMensagem)
        Close()
    End Sub

    Private Sub btFechar_Click(sender As Object, e As EventArgs) Handles btFechar.Click
        Close()
    End Sub

End Class

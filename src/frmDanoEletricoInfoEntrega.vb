Imports Modulos
Imports Modulos.classPrincipal

''' <summary>
''' A data em que a assistência técnica recebeu os equipamentos marcados de uma reclamação de dano
''' elétrico; só os já encaminhados.
''' </summary>
Public Class frmDanoEletricoInfoEntrega

    Dim protocolo As Long
    Dim sub_protocolo As Integer

    Public Sub New(ByVal pProtocolo As Long, ByVal pSubProtocolo As Integer)
        InitializeComponent()
        protocolo = pProtocolo
        sub_protocolo = pSubProtocolo
    End Sub

    Private Sub frmDanoEletricoInfoEntrega_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Text &= " - Protocolo " & protocolo & "-" & sub_protocolo
        ' The columns after id are descricao, assistencia, data_encaminhamento and data_entrega,
        ' at SubItems 1 to 4. Every piece of equipment is listed, and the check on save filters
        ' out the ones not yet forwarded.
        Dim rst As ADODB.Recordset = classMySQL.ExecutarParametros("SELECT * FROM `reclamacao_equipamento` WHERE `protocolo` = ? AND `sub_protocolo` = ? ORDER BY `id`", protocolo, sub_protocolo)
        Do While Not rst.EOF
            lvEquipamentos.Items.Add(rst.Fields("id").Value.ToString).SubItems.AddRange(New String() {rst.Fields("descricao").Value & "", rst.Fields("assistencia").Value & "",
                                                                                       If(IsDBNull(rst.Fields("data_encaminhamento").Value), "", Format(rst.Fields("data_encaminhamento").Value, "dd/MM/yyyy")),
                                                                                       If(IsDBNull(rst.Fields("data_entrega").Value), "", Format(rst.Fields("data_entrega").Value, "dd/MM/yyyy"))})
            rst.MoveNext()
        Loop
    End Sub

    Private Sub btSalvar_Click(sender As Object, e As EventArgs) Handles btSalvar.Click
        If lvEquipamentos.CheckedItems.Count = 0 Then
            MsgBox("Marque os equipamentos recebidos pela assistência.", MsgBoxStyle.Exclamation, strTituloMensagem)
            Exit Sub
        End If
        For Each lItem As ListViewItem In lvEquipamentos.CheckedItems
            ' SubItems(3) holds the forwarding date, and an empty value means the item was never
            ' sent out. All checked items are validated before the second loop runs, so one
            ' unforwarded item stops the save before any row is written.
            If lItem.SubItems(3).Text = "" Then
                MsgBox("O equipamento " & lItem.SubItems(1).Text & " ainda não foi encaminhado à assistência.", MsgBoxStyle.Exclamation, strTituloMensagem)
                Exit Sub
            End If
        Next
        For Each lItem As ListViewItem In lvEquipamentos.CheckedItems
            ' Every checked item receives the same dtpData date. A delivery date already stored is
            ' overwritten.
            classMySQL.ExecutarParametros("UPDATE `reclamacao_equipamento` SET `data_entrega` = ? WHERE `id` = ?", dtpData.Value, lItem.Text)
            ' The workshop name comes from the list as it was loaded, not from any field on this
            ' form. The unit and consumer ids are passed as 0.
            GravarHistoricoOs("Equipamento " & lItem.SubItems(1).Text & " recebido pela assistência " & lItem.SubItems(2).Text, 0, 0, 0, protocolo, sub_protocolo)
        Next
        MsgBox("Entrega gravada com sucesso.", MsgBoxStyle.Information, strTituloMensagem)
        Close()
    End Sub

    Private Sub btFechar_Click(sender As Object, e As EventArgs) Handles btFechar.Click
        Close()
    End Sub

End Class

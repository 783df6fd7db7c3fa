Imports Modulos
Imports Modulos.classPrincipal

''' <summary>
''' Os motivos por que uma reclamação de dano elétrico foi indeferida, marcados entre os de
''' dano_eletrico_motivo_indeferimento.
''' </summary>
Public Class frmDanoEletricoMotivosIndeferimento

    Dim protocolo As Long
    Dim sub_protocolo As Integer
    ''' <summary>
    ''' This list runs parallel to clbMotivos: entry i is the id of checklist item i. Both are
    ''' filled in the same loop, so their orders always match.
    ''' </summary>
    Dim lstIdMotivos As New List(Of Integer)

    Public Sub New(ByVal pProtocolo As Long, ByVal pSubProtocolo As Integer)
        InitializeComponent()
        protocolo = pProtocolo
        sub_protocolo = pSubProtocolo
    End Sub

    Private Sub frmDanoEletricoMotivosIndeferimento_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Text &= " - Protocolo " & protocolo & "-" & sub_protocolo
        ' The reclamação conditions sit in the ON clause, so every reason is listed. id_motivo is
        ' non-null only for reasons already recorded for this protocolo and sub_protocolo.
        Dim rst As ADODB.Recordset = classMySQL.ExecutarParametros("SELECT `m`.`id`, `m`.`descricao`, `i`.`id_motivo` FROM `dano_eletrico_motivo_indeferimento` `m` " &
                                                                   "LEFT JOIN `reclamacao_indeferimento` `i` ON `i`.`id_motivo` = `m`.`id` AND `i`.`protocolo` = ? AND `i`.`sub_protocolo` = ? ORDER BY `m`.`descricao`", protocolo, sub_protocolo)
        Do While Not rst.EOF
            lstIdMotivos.Add(rst.Fields("id").Value)
            ' A reason is shown checked when the join found it already recorded.
            clbMotivos.Items.Add(rst.Fields("descricao").Value, Not IsDBNull(rst.Fields("id_motivo").Value))
            rst.MoveNext()
        Loop
    End Sub

    Private Sub btSalvar_Click(sender As Object, e As EventArgs) Handles btSalvar.Click
        If clbMotivos.CheckedIndices.Count = 0 Then
            MsgBox("Marque ao menos um motivo do indeferimento.", MsgBoxStyle.Exclamation, strTituloMensagem)
            Exit Sub
        End If
        ' The old set is deleted and the checked set is inserted, so the stored reasons end up
        ' exactly as checked. Unchecking a reason removes it.
        classMySQL.ExecutarParametros("DELETE FROM `reclamacao_indeferimento` WHERE `protocolo` = ? AND `sub_protocolo` = ?", protocolo, sub_protocolo)
        For Each intIndice As Integer In clbMotivos.CheckedIndices
            ' CheckedIndices are positions in the checklist, and the parallel list converts each
            ' position to the reason id.
            classMySQL.ExecutarParametros("INSERT INTO `reclamacao_indeferimento` (`protocolo`, `sub_protocolo`, `id_motivo`) VALUES (?, ?, ?)", protocolo, sub_protocolo, lstIdMotivos(intIndice))
        Next
        ' The history entry lists the checked descriptions joined by "; ".
        GravarHistoricoOs("Motivos do indeferimento: " & String.Join("; ", clbMotivos.CheckedItems.Cast(Of Object).Select(Function(o) o.ToString)), 0, 0, 0, protocolo, sub_protocolo)
        MsgBox("Motivos gravados com sucesso.", MsgBoxStyle.Information, strTituloMensagem)
        Close()
    End Sub

    Private Sub btFechar_Click(sender As Object, e As EventArgs) Handles btFechar.Click
        Close()
    End Sub

End Class

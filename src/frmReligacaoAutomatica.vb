Imports Modulos
Imports Modulos.classPrincipal

''' <summary>
''' Religação automática: as unidades suspensas (situação C) pela O.S. de suspensão por falta de
''' pagamento cujas faturas (os_corte_nf) já estão pagas, para gerar a O.S. de religação (30.02.01).
''' </summary>
Public Class frmReligacaoAutomatica

    ''' <summary>
    ''' The same code excludes units that already have an open reconnection order and is used as the
    ''' classification of the orders opened here.
    ''' </summary>
    Private Const strClassReligacao As String = "30.02.01"

    Private Sub frmReligacaoAutomatica_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If Me.Owner IsNot Nothing Then Me.Icon = Me.Owner.Icon
    End Sub

    ''' <summary>
    ''' Public, so it can be called from outside the form; it clears the list and rebuilds it from
    ''' the query.
    ''' </summary>
    Public Sub Pesquisar()
        Dim rst As ADODB.Recordset
        Dim itmX As ListViewItem
        lvUnidades.Items.Clear()
        ' A unit is listed when it is in situation 'C' and has a concluded, non-cancelled order of
        ' the suspension class set in the "cod.class.susp.inad" config. That order must have at
        ' least one os_corte_nf row, and every such row must match a concorte row in the billing
        ' database with status P, C or X. The unit must also have no reconnection order that is
        ' still open, cancelled or rejected. Backticks are stripped from strBD_FatWin before it is
        ' wrapped in backticks. GROUP BY gives one row per unit.
        rst = classMySQL.ExecutarParametros("SELECT `uc`.`id`, `uc`.`zlc`, `uc`.`nome`, `uc`.`id_consumidor`, `uc`.`regiao`, `o`.`id` AS `protocolo`, `uc`.`data_corte` " &
                                            "  FROM `uc` JOIN `os` `o` ON `o`.`id_uc` = `uc`.`id` " &
                                            " WHERE `uc`.`situacao` = 'C' AND `o`.`id_class_comercial` = ? AND `o`.`data_conclusao` IS NOT NULL AND `o`.`data_cancelamento` IS NULL " &
                                            "   AND EXISTS (SELECT * FROM `os_corte_nf` `c` WHERE `c`.`id` = `o`.`id` AND `c`.`id_sub` = `o`.`id_sub`) " &
                                            "   AND NOT EXISTS (SELECT * FROM `os_corte_nf` `c` WHERE `c`.`id` = `o`.`id` AND `c`.`id_sub` = `o`.`id_sub` " &
                                            "                      AND NOT EXISTS (SELECT * FROM `" & strBD_FatWin.Replace("`", "") & "`.`concorte` `fc` WHERE `fc`.`numnf` = `c`.`numero_nf` AND `fc`.`mesano` = `c`.`mesano` AND `fc`.`sit` IN ('P', 'C', 'X'))) " &
                                            "   AND NOT EXISTS (SELECT * FROM `os` `r` WHERE `r`.`id_uc` = `uc`.`id` AND `r`.`id_class_comercial` = ? AND `r`.`data_conclusao` IS NULL AND `r`.`data_cancelamento` IS NULL AND `r`.`data_reprovacao` IS NULL) " &
                                            " GROUP BY `uc`.`id` ORDER BY `uc`.`id`",
                                            GetConfig("cod.class.susp.inad", ""), strClassReligacao)
        Do While Not rst.EOF
            itmX = lvUnidades.Items.Add(rst.Fields("id").Value.ToString)
            itmX.SubItems.Add(rst.Fields("zlc").Value.ToString)
            itmX.SubItems.Add(rst.Fields("nome").Value.ToString)
            itmX.SubItems.Add(rst.Fields("protocolo").Value.ToString)
            ' A null suspension date is shown as "-".
            itmX.SubItems.Add(If(IsDBNull(rst.Fields("data_corte").Value), "-", Format(rst.Fields("data_corte").Value, "dd/MM/yyyy")))
            ' The Tag holds the consumer id at index 0 and the region at index 1; btGerarOS_Click
            ' reads them in that order.
            itmX.Tag = New Object() {rst.Fields("id_consumidor").Value, rst.Fields("regiao").Value.ToString}
            ' Every found unit starts checked, so all of them are processed unless the user
            ' unchecks some.
            itmX.Checked = True
            rst.MoveNext()
        Loop
        lblQuantidade.Text = "Registro(s): " & lvUnidades.Items.Count
    End Sub

    Private Sub btPesquisar_Click(sender As Object, e As EventArgs) Handles btPesquisar.Click
        Pesquisar()
    End Sub

    Private Sub btGerarOS_Click(sender As Object, e As EventArgs) Handles btGerarOS.Click
        Dim dblProtocolo As Double
        Dim intSub As Integer
        If lvUnidades.CheckedItems.Count = 0 Then
            MessageBox.Show("Para gerar as O.S. é necessário que ao menos 1 esteja marcado!", strTituloMensagem, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        If MessageBox.Show("Deseja gerar O.S. de religação para as unidades selecionadas?", strTituloMensagem, MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> System.Windows.Forms.DialogResult.Yes Then Exit Sub

        ' The checked items are copied to a list first, because the loop removes items from
        ' lvUnidades while it runs.
        For Each itmX As ListViewItem In lvUnidades.CheckedItems.Cast(Of ListViewItem).ToList
            ' The protocol is the server date and time as a 14-digit yyyyMMddHHmmss number, taken
            ' again for each unit.
            dblProtocolo = CDbl(Format(GetDataHoraMySQL(), "yyyyMMddHHmmss"))
            ' The unit id comes from the item text, the name from SubItems(2), and the consumer
            ' and region from the Tag. A return value above zero is taken as success.
            intSub = AbrirOS(dblProtocolo, itmX.Tag(0), strClassReligacao, itmX.SubItems(2).Text, "Processo de Religação Automática", CInt(itmX.Text), itmX.Tag(1), 0, "", 0, "", 0, 0,
                             CInt(usuario.id_posto_atendimento), usuario.ds_posto_atendimento)
            ' A unit whose order was not opened stays in the list, still checked.
            If intSub > 0 Then
                ' The history entry records the new protocol and sub, plus the suspension protocol
                ' shown in SubItems(3).
                GravarHistoricoOs("{" & dblProtocolo & "-" & intSub & "} " & strClassReligacao & ": Abertura através do processo de Religação Automática (suspensão " & itmX.SubItems(3).Text & " paga).", CInt(itmX.Text), itmX.Tag(0), 0, dblProtocolo, intSub)
                itmX.Remove()
            End If
        Next
        lblQuantidade.Text = "Registro(s): " & lvUnidades.Items.Count
    End Sub

    Private Sub btFechar_Click(sender As Object, e As EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

End Class

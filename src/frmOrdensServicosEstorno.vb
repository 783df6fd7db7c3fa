' Lets a user look up a service order by protocol and optional sub-number, then either reopen a
' closed order or delete one. Localizar fills the header fields from one order and binds the grid
' to every order of that protocol; the grid's current row, plus the reason typed or picked, is
' what both toolbar actions work on. Each action sets the shared event label istrEvento before
' RegistrarEvento writes it to os_estorno and to the order history, then repeats the search so the
' screen shows the new state. The reason list is built from earlier os_estorno rows when the form
' loads and on request.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmOrdensServicosEstorno
    Inherits System.Windows.Forms.Form

    'Métodos Publicos

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    'Descartar substituições de formulário para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes the base Dispose run even if disposing the component container
        ' throws.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents is what lets the Handles clauses below attach to these controls.
    ''' </summary>
    Friend WithEvents tspPrincipal As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbPesquisar As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbEstornar As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbExcluir As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbFechar As System.Windows.Forms.ToolStripButton
    Friend WithEvents gbxDadosOrdemServicoPrincipal As System.Windows.Forms.GroupBox
    Friend WithEvents txtProtocolo As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents gbxOrdensServicos As System.Windows.Forms.GroupBox
    Friend WithEvents dwgOrdensServicos As System.Windows.Forms.DataGridView
    Friend WithEvents btnLocalizar As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtClassificacaoComercial As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtSolicitante As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtDtConclusao As System.Windows.Forms.TextBox
    Friend WithEvents txtDtCancelada As System.Windows.Forms.TextBox
    Friend WithEvents txtDtReprovacao As System.Windows.Forms.TextBox
    Friend WithEvents txtDtSolicitacao As System.Windows.Forms.TextBox
    Friend WithEvents txtStatusSub As System.Windows.Forms.TextBox
    Friend WithEvents txtStatus As System.Windows.Forms.TextBox
    Friend WithEvents txtNomeConsumidor As System.Windows.Forms.TextBox
    Friend WithEvents txtIdConsumidor As System.Windows.Forms.TextBox
    Friend WithEvents txtNomeUC As System.Windows.Forms.TextBox
    Friend WithEvents txtIdUc As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtZLC As System.Windows.Forms.TextBox
    Friend WithEvents txtSeqOs As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtProtocoloSub As System.Windows.Forms.TextBox
    Friend WithEvents gbxMotivoEstornoExclusao As System.Windows.Forms.GroupBox
    Friend WithEvents txtMotivo As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents cmbMotivos As System.Windows.Forms.ComboBox
    Friend WithEvents dtpConclusao As System.Windows.Forms.DateTimePicker
    Friend WithEvents btnRecarregaMotivos As System.Windows.Forms.Button
    Friend WithEvents txtIdClassComercial As System.Windows.Forms.TextBox

    'Variáveis
    Dim istrEvento As String = "Estornado"
    Private ilngIdMedidorOS As Long = 0
    Private istrNrMedidorOS As String = ""
    Private ilngIdMedidorOSAnt As Long = 0
    Private istrNrMedidorOSAnt As String = ""
    Private ilngIdRamalOS As Long = 0
    Private ilngIdRamalOSAnt As Long = 0
    Private iintProcedente As Integer = 0
    Private istrUcTipoFaseAnt As String = ""
    Private istrUcFaseLigacaoAnt As String = ""
    Private istrUcTensaoAnt As String = ""
    Private ilngIdMedidorUC As Long = 0
    Private istrNrMedidorUC As String = ""
    Private ilngIdMedidorUCAnt As Long = 0
    Private istrNrMedidorUCAnt As String = ""
    Private ilngIdRamalUC As Long = 0
    Private ilngIdRamalUCAnt As Long = 0

#Region "Estorno e exclusão"
    Private Sub frmOrdensServicosEstorno_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Takes the database server's clock rather than the local one; this value is later stored
        ' as data_hora by RegistrarEvento.
        dtpConclusao.Value = Modulos.classPrincipal.GetDataHoraMySQL()
        CarregarMotivos()
        txtProtocolo.Select()
    End Sub

    ''' <summary>Os motivos já usados em estornos e exclusões, para escolher em vez de digitar.</summary>
    Private Sub CarregarMotivos()
        ' DISTINCT collapses reasons used many times into one entry, and the list is sorted by the
        ' text itself.
        Dim rs As ADODB.Recordset = Modulos.classMySQL.ExecutarParametros("SELECT DISTINCT `motivo` FROM `os_estorno` ORDER BY `motivo`")
        ' Clearing first keeps a reload from adding every reason a second time.
        cmbMotivos.Items.Clear()
        Do Until rs.EOF
            cmbMotivos.Items.Add(rs.Fields("motivo").Value.ToString)
            rs.MoveNext()
        Loop
    End Sub

    ''' <summary>
    ''' Reloading picks up reasons recorded since the form opened, including ones written by
    ''' RegistrarEvento.
    ''' </summary>
    Private Sub btnRecarregaMotivos_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRecarregaMotivos.Click
        CarregarMotivos()
    End Sub

    Private Sub cmbMotivos_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbMotivos.SelectedIndexChanged
        ' Only fills the text box, which stays editable; the trimmed txtMotivo text is what
        ' actually gets recorded.
        txtMotivo.Text = cmbMotivos.Text
    End Sub

    ''' <summary>
    ''' Mostra a OS principal (o sub-número digitado, ou o primeiro) do protocolo e lista todas as OS
    ''' dele na grade, onde se escolhe a que será estornada ou excluída.
    ''' </summary>
    Private Sub Localizar() Handles btnLocalizar.Click, tsbPesquisar.Click
        ' Val reads leading digits only, so "abc" or an empty box gives 0 and is rejected, while
        ' "152x" is searched as 152.
        If Val(txtProtocolo.Text) <= 0 Then
            MsgBox("Informe o protocolo!", MsgBoxStyle.Exclamation, "Informação requerida")
            txtProtocolo.Select()
            Exit Sub
        End If
        ' An empty or zero sub-number makes "? = 0" true, so the lowest id_sub of the protocol is
        ' taken. For example, protocol 152 with sub blank shows sub 1 if subs 1 and 2 exist; with
        ' sub 2 only that row can match.
        Dim rs As ADODB.Recordset = Modulos.classMySQL.ExecutarParametros("SELECT `os`.*, `uc`.`nome` AS `nome_uc`, `uc`.`zlc` FROM `os` LEFT JOIN `uc` ON `uc`.`id` = `os`.`id_uc` " &
                                                                          "WHERE `os`.`id` = ? AND (? = 0 OR `os`.`id_sub` = ?) ORDER BY `os`.`id_sub` LIMIT 1", Val(txtProtocolo.Text), Val(txtProtocoloSub.Text), Val(txtProtocoloSub.Text))
        ' The grid is emptied before the not-found check, so a failed search leaves no rows from
        ' an earlier protocol for the actions to act on.
        dwgOrdensServicos.DataSource = Nothing
        If rs.EOF Then
            MsgBox("Ordem de serviço não encontrada!", MsgBoxStyle.Exclamation, Modulos.classPrincipal.strTituloMensagem)
            Exit Sub
        End If
        ' Writing back the sub actually found means the refresh after a reversal shows the same
        ' order again.
        txtProtocoloSub.Text = rs.Fields("id_sub").Value
        txtSeqOs.Text = rs.Fields("sequencia_os").Value
        txtIdClassComercial.Text = rs.Fields("id_class_comercial").Value.ToString
        txtClassificacaoComercial.Text = rs.Fields("descr_class_comercial").Value.ToString
        txtSolicitante.Text = rs.Fields("solicitante").Value.ToString
        txtStatus.Text = rs.Fields("status").Value.ToString
        txtStatusSub.Text = rs.Fields("status_sub").Value.ToString
        txtIdConsumidor.Text = rs.Fields("id_consumidor").Value.ToString
        txtNomeConsumidor.Text = rs.Fields("nome").Value.ToString
        txtIdUc.Text = rs.Fields("id_uc").Value.ToString
        txtNomeUC.Text = rs.Fields("nome_uc").Value.ToString
        txtZLC.Text = Modulos.classPrincipal.FormatZonaLivroConta(rs.Fields("zlc").Value)
        ' Pairs each date box with its column; a NULL date shows as an empty box, and any other
        ' value is formatted with day first and a 24-hour clock.
        For Each par As Object() In New Object()() {New Object() {txtDtSolicitacao, "data"}, New Object() {txtDtConclusao, "data_conclusao"}, New Object() {txtDtCancelada, "data_cancelamento"}, New Object() {txtDtReprovacao, "data_reprovacao"}}
            CType(par(0), TextBox).Text = If(IsDBNull(rs.Fields(par(1)).Value), "", Format(rs.Fields(par(1)).Value, "dd/MM/yyyy HH:mm:ss"))
        Next
        ' The column aliases become the DataTable column names that the action handlers and
        ' RegistrarEvento read ("Seq.", "Protocolo", "Sub", "Conclusão", "Cancelada",
        ' "Reprovação"), so renaming an alias here breaks them.
        dwgOrdensServicos.DataSource = Modulos.classPrincipal.Convert_Record_Set_To_DataTable(Modulos.classMySQL.ExecutarParametros(
            "SELECT `sequencia_os` AS `Seq.`, `id` AS `Protocolo`, `id_sub` AS `Sub`, `id_class_comercial` AS `Classif.`, `descr_class_comercial` AS `Descrição`, `status` AS `Estado`, `status_sub` AS `Situação`, " &
            "`data_conclusao` AS `Conclusão`, `data_cancelamento` AS `Cancelada`, `data_reprovacao` AS `Reprovação` FROM `os` WHERE `id` = ? ORDER BY `id_sub`", Val(txtProtocolo.Text)))
    End Sub

    ''' <summary>
    ''' A OS escolhida na grade (a principal, se nenhuma): sequência, protocolo, sub-número e se está
    ''' encerrada; Nothing, com o aviso, se falta o motivo ou a OS.
    ''' </summary>
    Private Function OrdemEscolhida() As DataGridViewRow
        ' CurrentRow is Nothing when the grid is unbound or has no rows, for example after a
        ' failed search.
        If dwgOrdensServicos.CurrentRow Is Nothing Then
            MsgBox("Localize o protocolo e escolha a ordem de serviço!", MsgBoxStyle.Exclamation, "Informação requerida")
            Return Nothing
        End If
        If txtMotivo.Text.Trim = "" Then
            MsgBox("Informe o motivo do estorno ou da exclusão!", MsgBoxStyle.Exclamation, "Informação requerida")
            txtMotivo.Select()
            Return Nothing
        End If
        Return dwgOrdensServicos.CurrentRow
    End Function

    ''' <summary>Registra o evento (estorno ou exclusão) da OS em os_estorno e no histórico.</summary>
    Private Sub RegistrarEvento(ByVal pLinha As DataGridViewRow)
        ' Reads istrEvento, so callers must set it first. The event time is the picker value,
        ' while data_hora_usuario is the server's NOW() at insert.
        Modulos.classMySQL.ExecutarParametros("INSERT INTO `os_estorno` (`protocolo`, `sub_protocolo`, `evento`, `motivo`, `data_hora`, `id_usuario`, `data_hora_usuario`) VALUES (?, ?, ?, ?, ?, ?, NOW())",
                                              pLinha.Cells("Protocolo").Value, pLinha.Cells("Sub").Value, istrEvento, txtMotivo.Text.Trim, dtpConclusao.Value, Modulos.classPrincipal.usuario.id)
        ' The unit and consumer ids come from the header boxes filled by Localizar, not from the
        ' grid row; Val turns an empty box into 0.
        Modulos.classPrincipal.GravarHistoricoOs("O.S. " & istrEvento.ToUpper & " - MOTIVO: " & txtMotivo.Text.Trim, Val(txtIdUc.Text), Val(txtIdConsumidor.Text), 0, pLinha.Cells("Protocolo").Value, pLinha.Cells("Sub").Value)
    End Sub

    ''' <summary>
    ''' Reabre a OS encerrada: tira as datas e os registros de conclusão, reprovação e cancelamento e
    ''' a devolve à situação "Incluída".
    ''' </summary>
    Private Sub tsbEstornar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbEstornar.Click
        Dim linha As DataGridViewRow = OrdemEscolhida()
        If linha Is Nothing Then Exit Sub
        ' An order counts as open only when all three dates are NULL; one filled date, such as a
        ' cancellation date alone, is enough to allow reversal.
        If IsDBNull(linha.Cells("Conclusão").Value) And IsDBNull(linha.Cells("Cancelada").Value) And IsDBNull(linha.Cells("Reprovação").Value) Then
            MsgBox("Esta ordem de serviço está em aberto: não há o que estornar.", MsgBoxStyle.Exclamation, Modulos.classPrincipal.strTituloMensagem)
            Exit Sub
        End If
        If MsgBox("Deseja estornar a OS " & linha.Cells("Protocolo").Value & "-" & linha.Cells("Sub").Value & "?", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.No Then Exit Sub
        istrEvento = "Estornado"
        ' Protocol and sub-number from the grid row fill both placeholders of each delete below.
        Dim objChave() As Object = {linha.Cells("Protocolo").Value, linha.Cells("Sub").Value}
        ' The order row is found by its sequence number, while the conclusion, rejection and
        ' cancellation records are removed by the protocol and sub pair.
        Modulos.classMySQL.ExecutarParametros("UPDATE `os` SET `data_conclusao` = NULL, `data_cancelamento` = NULL, `data_reprovacao` = NULL, `status` = 'Incluída', `status_sub` = NULL WHERE `sequencia_os` = ?", linha.Cells("Seq.").Value)
        Modulos.classMySQL.ExecutarParametros("DELETE FROM `os_conclusao` WHERE `id` = ? AND `id_sub` = ?", objChave)
        Modulos.classMySQL.ExecutarParametros("DELETE FROM `os_reprovacao` WHERE `protocolo` = ? AND `sub_protocolo` = ?", objChave)
        Modulos.classMySQL.ExecutarParametros("DELETE FROM `os_cancelamento` WHERE `protocolo` = ? AND `sub_protocolo` = ?", objChave)
        ' Logged only after the order has been reset, so a confirmed reversal is recorded once the
        ' order is back to "Incluída".
        RegistrarEvento(linha)
        MsgBox("Ordem de serviço estornada.", MsgBoxStyle.Information, Modulos.classPrincipal.strTituloMensagem)
        ' Searches again with the sub-number still in the box, so the grid and header show the
        ' reopened order.
        Localizar()
    End Sub

    ''' <summary>
    ''' Deletes the chosen order whatever its state; only a selected row, a reason and the
    ''' confirmation are required.
    ''' </summary>
    Private Sub tsbExcluir_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbExcluir.Click
        Dim linha As DataGridViewRow = OrdemEscolhida()
        If linha Is Nothing Then Exit Sub
        If MsgBox("Deseja excluir a OS " & linha.Cells("Protocolo").Value & "-" & linha.Cells("Sub").Value & "?", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.No Then Exit Sub
        istrEvento = "Excluído"
        ' The event is written before the order row is deleted; its values come from the grid row.
        RegistrarEvento(linha)
        ' Removes only the os row with that sequence number.
        Modulos.classMySQL.ExecutarParametros("DELETE FROM `os` WHERE `sequencia_os` = ?", linha.Cells("Seq.").Value)
        MsgBox("Ordem de serviço excluída.", MsgBoxStyle.Information, Modulos.classPrincipal.strTituloMensagem)
        ' The deleted sub-number no longer exists, so clearing it makes the refresh fall back to
        ' the lowest remaining sub of the protocol.
        txtProtocoloSub.Clear()
        Localizar()
    End Sub

    ''' <summary>
    ''' Closing runs the Dispose override above.
    ''' </summary>
    Private Sub tsbFechar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbFechar.Click
        Me.Close()
    End Sub
#End Region

End Class

Imports Servico_ao_Cliente.Constantes
Imports Cadastro
Imports Cadastro.Constantes
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmOrdemServicoVisualizacaoDanoEletrico
    Inherits System.Windows.Forms.Form

    'Do not delete the following code
    'required by designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents is what lets methods of this class attach to these controls' events through
    ''' Handles clauses; removing it from a field breaks every Handles clause that names that
    ''' control.
    ''' </summary>
    Friend WithEvents mnuConclusaoOs As ToolStripMenuItem
    Friend WithEvents txtDataOcorrenciaEstimada As TextBox
    Friend WithEvents Label20 As Label
    Friend WithEvents txtJustificativa As TextBox
    Friend WithEvents Label30 As Label
    Friend WithEvents btSalvar As ToolStripButton
    Friend WithEvents TabPage4 As TabPage
    Friend WithEvents Label21 As Label
    Friend WithEvents Label22 As Label
    Friend WithEvents txtMediacao As TextBox
    ''' <summary>
    ''' Localizar fills this box with text that starts with "Procedente" or "Improcedente".
    ''' btVerConclusao_Click tests that prefix, so changing the wording here also changes which
    ''' closing screen opens.
    ''' </summary>
    Friend WithEvents txtHistoricoConclusao As TextBox
    Friend WithEvents btnPdf As Button
    ''' <summary>
    ''' Holds the id of the latest perturbation analysis found by Localizar. ImprimirCarta reads it
    ''' back with Val to join exactly that analysis row into the letters.
    ''' </summary>
    Friend WithEvents txtCodigoAnalise As TextBox
    ''' <summary>
    ''' The non-ASCII letter in this name is a valid Visual Basic identifier character. Any Handles
    ''' clause or code referring to this field must spell it exactly the same way.
    ''' </summary>
    Friend WithEvents HistóricoOSToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents mnuOrdemServico As ToolStripMenuItem
    Friend WithEvents mnuReclamacao As ToolStripMenuItem
    Friend WithEvents mnuProcoloAtendimento As ToolStripMenuItem
    Friend WithEvents TabPage5 As TabPage
    Friend WithEvents gpbMedicao As GroupBox
    Friend WithEvents txtRota As TextBox
    Friend WithEvents Label59 As Label
    Friend WithEvents txtSequencia As TextBox
    Friend WithEvents Label35 As Label
    Friend WithEvents Label34 As Label
    Friend WithEvents txtDescricaoTransformador As TextBox
    Friend WithEvents txtNumeroMedidor As TextBox
    Friend WithEvents Label66 As Label
    Friend WithEvents gpbEndereco As GroupBox
    Friend WithEvents txtRegImovel As TextBox
    Friend WithEvents Label25 As Label
    Friend WithEvents txtLote As TextBox
    Friend WithEvents Label55 As Label
    Friend WithEvents txtQuadra As TextBox
    Friend WithEvents Label58 As Label
    Friend WithEvents Label26 As Label
    Friend WithEvents Label39 As Label
    Friend WithEvents txtDistrito As TextBox
    Friend WithEvents txtEndereco As TextBox
    Friend WithEvents Label27 As Label
    Friend WithEvents txtComplemento As TextBox
    Friend WithEvents txtNumero As TextBox
    Friend WithEvents Label28 As Label
    Friend WithEvents txtBairro As TextBox
    Friend WithEvents Label29 As Label
    ''' <summary>
    ''' Unlike the other address fields this is a MaskedTextBox. Its Text property may include the
    ''' mask's literal characters, depending on TextMaskFormat, so code reading it should not assume
    ''' plain digits.
    ''' </summary>
    Friend WithEvents txtCep As MaskedTextBox
    Friend WithEvents txtUf As TextBox
    Friend WithEvents txtMunicipio As TextBox
    Friend WithEvents Label31 As Label
    Friend WithEvents Label32 As Label
    Friend WithEvents Label33 As Label

    ''' <summary>
    ''' Dim at class level makes these Private, visible only to this class and its other partial
    ''' parts. The order id is Int64 while the sub-id is Integer, so storing the id in an Integer
    ''' can overflow.
    ''' </summary>
    Dim os_id As Int64
    ''' <summary>
    ''' Together with os_id this forms the key of every query in the form: the order itself, the
    ''' complaint, the analysis, the equipment, the report and the history.
    ''' </summary>
    Dim os_id_sub As Integer

    ''' <summary>
    ''' Set by Localizar from the order row and then passed to the forwarding dialog and the
    ''' consumer registration form. If the order is not found these keep their previous values,
    ''' which are 0 on the first load.
    ''' </summary>
    Dim id_uc As Integer
    ''' <summary>
    ''' Until assigned, this Boolean is False and the Integer ids are 0.
    ''' </summary>
    Dim uc_nova_ligacao As Boolean
    Dim id_consumidor As Integer

    ''' <summary>
    ''' Each deadline is kept twice, as a Double and as a Date. Until assigned, the Double is 0 and
    ''' the Date holds its default of midnight on 1/1/0001, not Nothing. Code must not treat that
    ''' default as a real deadline.
    ''' </summary>
    Dim prazo_laudo_assistencia As Double
    ''' <summary>
    ''' Localizar resets this to Nothing before it scans the equipment. The matching Double stays 0
    ''' when no item has a positive deadline, and that is the signal for leaving the assistance
    ''' deadline box blank.
    ''' </summary>
    Dim dt_prazo_laudo_assistencia As Date

    Dim prazo_laudo_comunicacao As Double
    ''' <summary>
    ''' Derived in Localizar as a fixed number of calendar days after the opening date, so it is
    ''' always set once an order has loaded.
    ''' </summary>
    Dim dt_prazo_laudo_comunicacao As Date

    Dim prazo_conclusao As Double
    ''' <summary>
    ''' Counted from the communication deadline, not from the opening date, so it always falls after
    ''' it.
    ''' </summary>
    Dim dt_prazo_conclusao As Date

    ''' <summary>
    ''' Until assigned, this String is Nothing, not an empty string.
    ''' </summary>
    Dim pArquivoTemp As String

    ''' <summary>
    ''' The ids are stored before the form is shown because the Load handler runs Localizar, which
    ''' reads them.
    ''' </summary>
    Public Sub New(ByVal pProtocolo As Int64, ByVal pSubProtocolo As Integer)
        InitializeComponent()
        os_id = pProtocolo
        os_id_sub = pSubProtocolo
    End Sub

    Private Sub frmOrdemServicoVisualizacaoDanoEletrico_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Runs again after each modal dialog below closes, so all boxes and lists must be cleared
        ' or overwritten on every call.
        Localizar()
    End Sub

    ''' <summary>
    ''' Lê a ordem de serviço da reclamação, a unidade, o consumidor, as etapas (análise, equipamentos,
    ''' laudo), os prazos e o histórico.
    ''' </summary>
    Private Sub Localizar()
        ' The LEFT JOINs keep the order row even when the consumer, unit or complaint row is
        ' absent. Those columns then come back null, and the `& ""` concatenations below turn them
        ' into empty text. The arguments after the SQL text match its ? placeholders in order.
        Dim rst As ADODB.Recordset = classMySQL.ExecutarParametros("SELECT `os`.*, `c`.`nome` AS `nome_consumidor`, `u`.`endereco`, `u`.`numero`, `u`.`complemento`, `u`.`bairro`, `u`.`distrito`, `u`.`cidade`, `u`.`uf`, `u`.`cep`, " &
                                                                   "`u`.`quadra`, `u`.`lote`, `u`.`numero_medidor`, `u`.`rota`, `u`.`sequencia`, `r`.`data_ocorrencia` FROM `os` " &
                                                                   "LEFT JOIN `consumidor` `c` ON `c`.`id` = `os`.`id_consumidor` LEFT JOIN `uc` `u` ON `u`.`id` = `os`.`id_uc` " &
                                                                   "LEFT JOIN `reclamacao_dano_eletrico` `r` ON `r`.`protocolo` = `os`.`id` AND `r`.`sub_protocolo` = `os`.`id_sub` WHERE `os`.`id` = ? AND `os`.`id_sub` = ?", os_id, os_id_sub)
        ' On a miss the method returns before touching any control, so after a reload the boxes
        ' keep whatever they showed before.
        If rst.RecordCount = 0 Then
            MsgBox("Ordem de serviço " & os_id & "-" & os_id_sub & " não localizada.", MsgBoxStyle.Exclamation, classPrincipal.strTituloMensagem)
            Exit Sub
        End If
        id_uc = rst.Fields("id_uc").Value
        id_consumidor = rst.Fields("id_consumidor").Value
        ' Any non-zero value in the column counts as True.
        uc_nova_ligacao = rst.Fields("uc_nova_ligacao").Value <> 0
        txtProtocolo.Text = os_id
        txtSubProtocolo.Text = os_id_sub
        txtMotivo.Text = rst.Fields("descricao_motivo").Value & ""
        txtPrazo.Text = rst.Fields("prazo").Value
        txtHistorico.Text = rst.Fields("historico").Value & ""
        txtSolicitante.Text = rst.Fields("solicitante").Value & ""
        txtDescrSolicitacao.Text = rst.Fields("id_class_comercial").Value & " - " & rst.Fields("descr_class_comercial").Value
        txtCodigoReclamante.Text = id_consumidor
        txtNomeReclamante.Text = rst.Fields("nome_consumidor").Value & ""
        txtStatus.Text = rst.Fields("status").Value & ""
        txtDataSolicitacao.Text = FormatarData(rst.Fields("data").Value)
        txtConclusao.Text = FormatarData(rst.Fields("data_conclusao").Value)
        txtDataCancelamento.Text = FormatarData(rst.Fields("data_cancelamento").Value)
        ' Unlike the other dates, the occurrence date also shows hours and minutes.
        txtDataOcorrenciaEstimada.Text = FormatarData(rst.Fields("data_ocorrencia").Value, "dd/MM/yyyy HH:mm")
        txtEndereco.Text = rst.Fields("endereco").Value & ""
        txtNumero.Text = rst.Fields("numero").Value & ""
        txtComplemento.Text = rst.Fields("complemento").Value & ""
        txtBairro.Text = rst.Fields("bairro").Value & ""
        txtDistrito.Text = rst.Fields("distrito").Value & ""
        txtMunicipio.Text = rst.Fields("cidade").Value & ""
        txtUf.Text = rst.Fields("uf").Value & ""
        txtCep.Text = rst.Fields("cep").Value & ""
        txtQuadra.Text = rst.Fields("quadra").Value & ""
        txtLote.Text = rst.Fields("lote").Value & ""
        txtNumeroMedidor.Text = rst.Fields("numero_medidor").Value & ""
        txtRota.Text = rst.Fields("rota").Value & ""
        txtSequencia.Text = rst.Fields("sequencia").Value & ""
        ' The opening date is the base for all three deadlines computed below.
        Dim dtAbertura As Date = rst.Fields("data").Value

        ' Only one analysis is shown: the newest by date, and for two analyses on the same date,
        ' the higher id.
        rst = classMySQL.ExecutarParametros("SELECT * FROM `analise_perturbacao` WHERE `protocolo` = ? AND `sub_protocolo` = ? ORDER BY `data` DESC, `id` DESC LIMIT 1", os_id, os_id_sub)
        ' The boxes are cleared first so that a reload with no analysis does not keep old values.
        ' An empty status is also what the analysis letter menu treats as "no analysis".
        txtCodigoAnalise.Text = "" : txtDataAnalise.Text = "" : txtStatusAnalise.Text = ""
        If rst.RecordCount > 0 Then
            txtCodigoAnalise.Text = rst.Fields("id").Value
            txtDataAnalise.Text = FormatarData(rst.Fields("data").Value)
            ' Only a stored 1 reads as Procedente; any other value shows as Improcedente.
            txtStatusAnalise.Text = IIf(rst.Fields("procedente").Value = 1, "Procedente", "Improcedente")
        End If

        ' O prazo de verificação é o menor dos prazos dos equipamentos (DU em dias úteis).
        lvEquipamento.Items.Clear()
        prazo_laudo_assistencia = 0
        dt_prazo_laudo_assistencia = Nothing
        ' Both start as DBNull so that, when no item has these dates, FormatarData receives DBNull
        ' and shows a blank box.
        Dim dtEncaminhamento As Object = DBNull.Value, dtEntrega As Object = DBNull.Value
        rst = classMySQL.ExecutarParametros("SELECT * FROM `reclamacao_equipamento` WHERE `protocolo` = ? AND `sub_protocolo` = ? ORDER BY `id`", os_id, os_id_sub)
        Do While Not rst.EOF
            Dim lItem As ListViewItem = lvEquipamento.Items.Add(rst.Fields("id").Value.ToString)
            ' The last column is "R" when the delivery date is set, otherwise "E" when the
            ' forwarding date is set, otherwise blank, so delivery takes precedence. The repair
            ' value is formatted with the current culture's separators; for example, 1234.5
            ' becomes 1.234,50 under Portuguese (Brazil).
            lItem.SubItems.AddRange(New String() {rst.Fields("descricao").Value & "", rst.Fields("parecer").Value & "", rst.Fields("marca").Value & "", rst.Fields("modelo").Value & "",
                                     Format(rst.Fields("valor_conserto").Value, "#,##0.00"), IIf(Not IsDBNull(rst.Fields("data_entrega").Value), "R", IIf(Not IsDBNull(rst.Fields("data_encaminhamento").Value), "E", ""))})
            ' Every item's deadline counts from the order's opening date, in business or calendar
            ' days according to its own unit code.
            Dim dtPrazo As Date = CalcularPrazo(dtAbertura, rst.Fields("prazo").Value, rst.Fields("prazo_sigla").Value & "")
            ' Keeps the earliest date among items with a positive deadline; the first such item is
            ' always taken because the stored count is still 0. Example: opening on a Monday with
            ' items of 10 DC and 5 DU and no holidays. The 10 DC item falls on the Thursday of the
            ' following week and the 5 DU item on the next Monday. The Monday wins, and the stored
            ' count becomes 5.
            If rst.Fields("prazo").Value > 0 AndAlso (prazo_laudo_assistencia = 0 OrElse dtPrazo < dt_prazo_laudo_assistencia) Then
                prazo_laudo_assistencia = rst.Fields("prazo").Value
                dt_prazo_laudo_assistencia = dtPrazo
            End If
            ' Keeps the first non-null forwarding and delivery dates, taken in the items' id
            ' order.
            If IsDBNull(dtEncaminhamento) Then dtEncaminhamento = rst.Fields("data_encaminhamento").Value
            If IsDBNull(dtEntrega) Then dtEntrega = rst.Fields("data_entrega").Value
            rst.MoveNext()
        Loop
        txtDataEncaminhamento.Text = FormatarData(dtEncaminhamento)
        txtDataEntregaEquip.Text = FormatarData(dtEntrega)

        ' When several report rows exist, only the first one returned is shown.
        rst = classMySQL.ExecutarParametros("SELECT * FROM `laudo_dano_eletrico` WHERE `protocolo` = ? AND `sub_protocolo` = ?", os_id, os_id_sub)
        txtLaudoAvaliacao.Text = ""
        txtHistoricoConclusao.Text = ""
        If rst.RecordCount > 0 Then
            txtLaudoAvaliacao.Text = FormatarData(rst.Fields("data").Value)
            ' Produces text such as "Improcedente: " followed by the technical opinion.
            txtHistoricoConclusao.Text = IIf(rst.Fields("procedente").Value = 1, "Procedente", "Improcedente") & ": " & rst.Fields("parecer").Value
        End If

        ' O resultado vai ao consumidor em 15 dias da abertura; o ressarcimento, em 20 dias depois dele.
        prazo_laudo_comunicacao = 15
        ' Times are dropped and calendar days are used, so no holidays are skipped. Example:
        ' opening on 1 March at 10:00 gives a communication deadline of 16 March and a conclusion
        ' deadline of 5 April.
        dt_prazo_laudo_comunicacao = dtAbertura.Date.AddDays(prazo_laudo_comunicacao)
        prazo_conclusao = 20
        dt_prazo_conclusao = dt_prazo_laudo_comunicacao.AddDays(prazo_conclusao)
        ' IIf evaluates both branches, but formatting the default date does not fail, so the box
        ' is simply left blank when no equipment deadline applies.
        txtPrazoRespostaAssistencia.Text = IIf(prazo_laudo_assistencia > 0, Format(dt_prazo_laudo_assistencia, "dd/MM/yyyy"), "")
        txtPrazoLaudoComunicacao.Text = Format(dt_prazo_laudo_comunicacao, "dd/MM/yyyy")
        txtPrazoConclusao.Text = Format(dt_prazo_conclusao, "dd/MM/yyyy")

        lvHistorico.Items.Clear()
        ' IFNULL turns entries without a matching user into an empty name, and ordering by id
        ' lists entries in the order they were inserted.
        rst = classMySQL.ExecutarParametros("SELECT `h`.`data`, IFNULL(`u`.`nome`, '') AS `usuario`, `h`.`historico` FROM `os_historico` `h` LEFT JOIN `usuarios` `u` ON `u`.`id` = `h`.`id_usuario` " &
                                            "WHERE `h`.`id_atendimento` = ? AND `h`.`id_sub` = ? ORDER BY `h`.`id`", os_id, os_id_sub)
        Do While Not rst.EOF
            lvHistorico.Items.Add(FormatarData(rst.Fields("data").Value, "dd/MM/yyyy HH:mm")).SubItems.AddRange(New String() {rst.Fields("usuario").Value & "", rst.Fields("historico").Value & ""})
            rst.MoveNext()
        Loop
    End Sub

    ''' <summary>
    ''' Returns an empty string for DBNull or Nothing, so callers can pass raw field values
    ''' directly; any other value is formatted with the given pattern, which defaults to date only.
    ''' </summary>
    Private Shared Function FormatarData(ByVal pData As Object, Optional ByVal pFormato As String = "dd/MM/yyyy") As String
        If IsDBNull(pData) OrElse pData Is Nothing Then Return ""
        Return Format(pData, pFormato)
    End Function

    ''' <summary>pDias depois de pInicio: corridos (DC) ou úteis (DU: sem sábados, domingos e feriados).</summary>
    Friend Shared Function CalcularPrazo(ByVal pInicio As Date, ByVal pDias As Integer, ByVal pSigla As String) As Date
        ' The time of day is dropped. Any code other than exactly "DU", including empty or
        ' lowercase, counts calendar days and can land on a weekend; a zero or negative count then
        ' moves the date back or leaves it unchanged.
        Dim dtPrazo As Date = pInicio.Date
        If pSigla <> "DU" Then Return dtPrazo.AddDays(pDias)
        ' The start day itself is never counted. Each later day counts only if it is a weekday and
        ' not a holiday, and a count of 0 or less returns the start date. Example: a Friday start
        ' with 2 DU and no holidays gives Monday as 1 and Tuesday as 2, returning Tuesday.
        Do While pDias > 0
            dtPrazo = dtPrazo.AddDays(1)
            If dtPrazo.DayOfWeek <> DayOfWeek.Saturday AndAlso dtPrazo.DayOfWeek <> DayOfWeek.Sunday AndAlso Not classPrincipal.VerificaFeriado(dtPrazo) Then pDias -= 1
        Loop
        Return dtPrazo
    End Function

    Private Sub btFechar_Click(sender As Object, e As EventArgs) Handles btFechar.Click
        Close()
    End Sub

    Private Sub btVerAnalise_Click(sender As Object, e As EventArgs) Handles btVerAnalise.Click
        Dim frm As New frmDanoEletricoAnalisePerturbacaoPeriodo(os_id, os_id_sub)
        ' The dialog is modal, so Localizar runs only after it closes and then shows whatever it
        ' saved.
        frm.ShowDialog(Me)
        Localizar()
    End Sub

    Private Sub btVeEncaminhamento_Click(sender As Object, e As EventArgs) Handles btVeEncaminhamento.Click
        ' This dialog receives the consumer and unit ids loaded by Localizar, in addition to the
        ' order key.
        Dim frm As New frmDanoEletricoEncAssistencia(Me, os_id, os_id_sub, id_consumidor, id_uc)
        frm.ShowDialog(Me)
        Localizar()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim frm As New frmDanoEletricoInfoEntrega(os_id, os_id_sub)
        ' Modal like the other dialogs; the reload then refreshes the equipment list and its R/E
        ' status column.
        frm.ShowDialog(Me)
        Localizar()
    End Sub

    Private Sub btVerLaudo_Click(sender As Object, e As EventArgs) Handles btVerLaudo.Click
        Dim frm As New frmDanoEletricoLaudo(os_id, os_id_sub)
        frm.ShowDialog(Me)
        Localizar()
    End Sub

    ''' <summary>O encerramento: os motivos do indeferimento se a análise ou o laudo negou; senão a conclusão.</summary>
    Private Sub btVerConclusao_Click(sender As Object, e As EventArgs) Handles btVerConclusao.Click
        ' A denial in either the analysis or the report opens the reasons-for-denial dialog;
        ' otherwise the conclusion tab is brought to the front. Both tests rely on the exact texts
        ' written by Localizar.
        If txtStatusAnalise.Text = "Improcedente" OrElse txtHistoricoConclusao.Text.StartsWith("Improcedente") Then
            Dim frm As New frmDanoEletricoMotivosIndeferimento(os_id, os_id_sub)
            frm.ShowDialog(Me)
        Else
            TabControl1.SelectedTab = TabPage4
        End If
    End Sub

    Private Sub btVerConsumidor_Click(sender As Object, e As EventArgs) Handles btVerConsumidor.Click
        ' Shown without blocking, so the user can keep both forms open and nothing is reloaded
        ' here.
        Dim frm As New Cadastro.UI.frmCadastroConsumidor(id_consumidor, id_uc, txtNomeReclamante.Text, "")
        frm.Show(Me)
    End Sub

#Region "Cartas"
    ''' <summary>A carta da análise de perturbação: aviso de inspeção se procedente, improcedência se não.</summary>
    Private Sub mnuAnalisePerturbacaoPeriodo_Click(sender As Object, e As EventArgs) Handles mnuAnalisePerturbacaoPeriodo.Click
        ' An empty status means Localizar found no analysis, because it clears the box before each
        ' lookup.
        If txtStatusAnalise.Text = "" Then
            MsgBox("A reclamação ainda não tem análise de perturbação.", MsgBoxStyle.Exclamation, classPrincipal.strTituloMensagem)
        ElseIf txtStatusAnalise.Text = "Procedente" Then
            ' The letter is chosen from the status text, so it always matches the same latest
            ' analysis that ImprimirCarta joins by its id.
            ImprimirCarta(New CachedRelAnalisePertubacaoCartaAvisodeInspecao().CreateReport(), "Aviso de Inspeção")
        Else
            ImprimirCarta(New CachedRelAnalisePertubacaoCartaImprocedencia().CreateReport(), "Improcedência da Reclamação")
        End If
    End Sub

    Private Sub mnuEnvioEquipAvalia_Click(sender As Object, e As EventArgs) Handles mnuEnvioEquipAvalia.Click
        ' No precondition is checked; the letter prints even when the complaint has no equipment.
        ImprimirCarta(New CachedRelAnalisePertubacaoCartaInstrucoesConsumidor().CreateReport(), "Instruções ao Consumidor")
    End Sub

    Private Sub mnuLaudo_Click(sender As Object, e As EventArgs) Handles mnuLaudo.Click
        ' The box is blank when no report row exists or when its date is null; both cases block
        ' the letter.
        If txtLaudoAvaliacao.Text = "" Then
            MsgBox("A reclamação ainda não tem laudo.", MsgBoxStyle.Exclamation, classPrincipal.strTituloMensagem)
            Exit Sub
        End If
        ImprimirCarta(New CachedRelAnalisePertubacaoCartaLaudoTecnico().CreateReport(), "Laudo Técnico")
    End Sub

    ''' <summary>
    ''' Mostra a carta com a reclamação, o consumidor, a unidade, a análise e o laudo, e os
    ''' equipamentos num sub-relatório.
    ''' </summary>
    Private Sub ImprimirCarta(ByVal cryRpt As ReportDocument, ByVal pTitulo As String)
        ' The analysis row is joined by the id shown in txtCodigoAnalise rather than by protocol,
        ' so the letter uses the analysis shown on screen. Its ? comes first in the SQL text, so
        ' that value is passed before the order key.
        cryRpt.SetDataSource(classMySQL.ExecutarParametros("SELECT `os`.`id` AS `protocolo`, `os`.`id_sub` AS `sub_protocolo`, `os`.`data`, `c`.`nome` AS `nome_consumidor`, `u`.`id` AS `id_uc`, `u`.`nome` AS `nome_uc`, " &
                                                           "`u`.`endereco`, `u`.`numero`, `u`.`bairro`, `u`.`cidade`, `u`.`uf`, `u`.`cep`, `r`.`data_ocorrencia`, `a`.`data_inicial`, `a`.`data_final`, `a`.`perturbacao`, `cp`.`descricao` AS `causa`, " &
                                                           "`l`.`data` AS `data_laudo`, `l`.`parecer`, `l`.`valor` FROM `os` LEFT JOIN `consumidor` `c` ON `c`.`id` = `os`.`id_consumidor` LEFT JOIN `uc` `u` ON `u`.`id` = `os`.`id_uc` " &
                                                           "LEFT JOIN `reclamacao_dano_eletrico` `r` ON `r`.`protocolo` = `os`.`id` AND `r`.`sub_protocolo` = `os`.`id_sub` " &
                                                           "LEFT JOIN `analise_perturbacao` `a` ON `a`.`id` = ? LEFT JOIN `dano_eletrico_causa_perturbacao` `cp` ON `cp`.`id` = `a`.`id_causa` LEFT JOIN `laudo_dano_eletrico` `l` ON `l`.`protocolo` = `os`.`id` AND `l`.`sub_protocolo` = `os`.`id_sub` " &
                                                           "WHERE `os`.`id` = ? AND `os`.`id_sub` = ?", Val(txtCodigoAnalise.Text), os_id, os_id_sub))
        ' The subreport names must match the names inside the report file. The header receives the
        ' title and a line such as "Protocolo: 123-1" for order 123, sub 1.
        cryRpt.Subreports("cab_retrato.rpt").SetDataSource(classPrincipal.GetCabecalhoRelatorio(pTitulo, "Protocolo: " & os_id & "-" & os_id_sub))
        ' The equipment rows are read in the same id order as the list view on the form.
        cryRpt.Subreports("equipamentos").SetDataSource(classMySQL.ExecutarParametros("SELECT `descricao`, `marca`, `modelo`, `numero_serie`, `defeito`, `parecer`, `valor_conserto` FROM `reclamacao_equipamento` WHERE `protocolo` = ? AND `sub_protocolo` = ? ORDER BY `id`", os_id, os_id_sub))
        ' The viewer opens without blocking and owned by this form, so several letters can be open
        ' at once.
        Dim frmRel As New Apoio.UI.frmRelatorio
        frmRel.Text = pTitulo
        frmRel.cryRpt = cryRpt
        frmRel.Show(Me)
    End Sub
#End Region
End Class

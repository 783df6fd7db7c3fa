' Builds a service-control report for a reference month or a date range. It reads commercial
' service events, work orders or ombudsman records, groups them by commercial classification and
' writes one row per classification into two MySQL temporary tables: tmp_reclamacao holds counts
' and hours, and tmp_estatistica holds deadline figures. tsbProcessar_Click runs Processar, which
' recreates the tables through CriaTabelaTemporaria and calls InsereDados at each classification
' break. CarregaGradeDados and MontaGraficos then read the tables into the grids and chart.
' Imprimir reads tmp_reclamacao again, so a printout shows the last processed run.
Imports CrystalDecisions.CrystalReports.Engine
Imports Modulos
Imports Apoio.UI

Public Class frmRelatorioControleAtendimentos

#Region "Declarações"

    ''' <summary>
    ''' Set only by the constructor. Load copies it into both Enabled and Checked of
    ''' rbtFiltroOuvidoria, so False keeps the ombudsman source out of reach and True also
    ''' preselects it.
    ''' </summary>
    Private iblnOuvidoria As Boolean = True

#End Region

#Region "Form"

    ''' <summary>
    ''' The flag is only stored here; Load applies it to the controls once the form is about to be
    ''' shown.
    ''' </summary>
    Public Sub New(ByVal ablnOuvidoria As Boolean)

        ' O código a seguir é exigido pelo Windows Form Designer.
        InitializeComponent()

        ' Adicione qualquer outra inicialização depois da chamada a InitializeComponent().

        Me.iblnOuvidoria = ablnOuvidoria

    End Sub

    Private Sub frmRelatorioControleAnexoI_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        ' Releases the report table when the form closes. IF EXISTS makes the statement harmless
        ' when Processar never ran and the table was never created.
        classMySQL.Executar("DROP TEMPORARY TABLE IF EXISTS `tmp_reclamacao` ", True, True, 0)

        ' Undoes the Owner.Enabled = False set in Load; without it the calling window would stay
        ' disabled after this form closes.
        If Me.Owner IsNot Nothing Then
            Me.Owner.Enabled = True
        End If

    End Sub

    Private Sub frmRelatorioControleAnexoI_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Owner is only set when the form is shown with an owner. In that case the owner's icon is
        ' reused and the owner is disabled, so the user works in this form until FormClosed
        ' enables it again.
        If Me.Owner IsNot Nothing Then
            Me.Icon = Me.Owner.Icon
            Me.Owner.Enabled = False
        End If

        ' The list is filled before the ombudsman option is applied. If the option was not already
        ' checked, setting Checked to True below raises rbtFiltroOuvidoria_CheckedChanged, which
        ' fills the list again with the ouvidoria flag filter and also builds the tree.
        CarregaListaTiposAtendimento()

        rbtFiltroOuvidoria.Enabled = Me.iblnOuvidoria
        rbtFiltroOuvidoria.Checked = Me.iblnOuvidoria

    End Sub

    Private Sub rbtFiltroTodos_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbtFiltroTodos.CheckedChanged
        If rbtFiltroTodos.Checked = True Then
            ' In the all-classifications mode the list is disabled, and Processar ignores any
            ' selection because it calls GetFiltroLista only when rbtFiltroIndividual is checked.
            Me.lsvTiposAnexoI.Enabled = False
        End If
    End Sub

    Private Sub rbtFiltroIndividual_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbtFiltroIndividual.CheckedChanged
        If rbtFiltroIndividual.Checked = True Then
            ' Individual mode re-enables the list so the user can pick one top-level
            ' classification; GetFiltroLista reads that choice at processing time.
            Me.lsvTiposAnexoI.Enabled = True
        End If
    End Sub

    Private Sub tsbProcessar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbProcessar.Click

        ' The wait form is shown modeless with this form as owner, so it stays above it during the
        ' synchronous work below and is closed when processing ends.
        Dim iFrm As New Apoio.UI.frmAguarde

        iFrm.Show(Me)

        Me.dtgResultado.Columns.Clear()

        Me.dtgEstatistica.Columns.Clear()

        ' Both grids lose their columns first, so a run where Processar returns False leaves them
        ' empty instead of showing the previous result. Processar returns the outcome of its last
        ' insert, so the grids and chart are reloaded only when the last classification row was
        ' written.
        If Processar() Then
            CarregaGradeDados()
            MontaGraficos()
        End If

        iFrm.Close()

    End Sub

    ''' <summary>
    ''' Fills the list with top-level classifications (ids without a dot) for the chosen origin.
    ''' GetFiltroLista maps each item's icon index back to its prefix.
    ''' </summary>
    Private Sub CarregaListaTiposAtendimento()

        Dim lstrIdClassComercial As String = ""
        Dim lstrDsClassComercial As String = ""
        Dim lstrSQL As String = ""
        Dim lintTipo As Integer = 0
        Dim lrecDados As New ADODB.Recordset
        Dim iFrm As New Apoio.UI.frmAguarde

        iFrm.Show(Me)

        ' Items are rebuilt from scratch on every source change, so the ImageIndex values that
        ' GetFiltroLista reads always come from the current query.
        Me.lsvTiposAnexoI.Clear()

        lstrSQL = "SELECT * "
        lstrSQL &= "  FROM `classificacao_comercial` "
        ' Only top-level classifications are listed: ids containing a dot, such as 10.01, are
        ' excluded, which leaves ids like 10 or 200.
        lstrSQL &= " WHERE `id` NOT LIKE '%.%' "

        If Me.rbtFiltroOuvidoria.Checked Then
            lstrSQL &= "   AND `ouvidoria` = 1 "
        ElseIf Me.rbtFiltroAnexoI.Checked Then
            lstrSQL &= "   AND `anexoi` = 1 "
        End If

        ' Adding 0 makes MySQL compare the ids as numbers, so 200 sorts after 70. A text sort
        ' would place 200 between 20 and 30.
        lstrSQL &= " ORDER BY `id`+0 ASC "

        If classMySQL.Consultar(lstrSQL, lrecDados, True, True) Then
            With lrecDados
                If .State = ADODB.ObjectStateEnum.adStateOpen Then
                    If .RecordCount > 0 Then
                        Do While Not .EOF
                            ' Null ids and descriptions become empty strings, so an item can
                            ' appear with an empty caption.
                            lstrIdClassComercial = IIf(IsDBNull(.Fields("id").Value), "", .Fields("id").Value)
                            lstrDsClassComercial = IIf(IsDBNull(.Fields("descricao").Value), "", .Fields("descricao").Value)
                            ' The first three characters, with dots removed, select the group: 10
                            ' gives 10 and 200 gives 200. The image index stored with the item is
                            ' the only link GetFiltroLista has back to the classification.
                            ' lintTipo is not reset per row, so an id matching no case reuses the
                            ' previous row's index, or 0 on the first row.
                            Select Case Microsoft.VisualBasic.Left(lstrIdClassComercial, 3).Replace(".", "").Trim
                                Case "10"
                                    lintTipo = 0
                                Case "20"
                                    lintTipo = 1
                                Case "30"
                                    lintTipo = 2
                                Case "40"
                                    lintTipo = 3
                                Case "50"
                                    lintTipo = 4
                                Case "60"
                                    lintTipo = 5
                                Case "70"
                                    lintTipo = 6
                                Case "200"
                                    lintTipo = 7
                            End Select
                            ' The second argument of Items.Add is the item's ImageIndex; it also
                            ' picks the icon from the list's image list.
                            Me.lsvTiposAnexoI.Items.Add(lstrDsClassComercial, lintTipo)
                            .MoveNext()
                        Loop
                    End If
                    .Close()
                End If
            End With
        End If

        lrecDados = Nothing

        iFrm.Close()

    End Sub

    ''' <summary>
    ''' Checking or unchecking a node copies its state to the parent. That assignment raises
    ''' AfterCheck again for the parent with Action Unknown, so the state climbs to the root. The
    ''' Action test below keeps the programmatic change from cascading back down into the parent's
    ''' other children.
    ''' </summary>
    Private Sub tvwTiposAnexoI_AfterCheck(sender As Object, e As TreeViewEventArgs) Handles tvwTiposAnexoI.AfterCheck

        If Not e.Node.Parent Is Nothing Then
            e.Node.Parent.Checked = e.Node.Checked
        End If

        ' The code only executes if the user caused the checked event.
        If e.Action <> TreeViewAction.Unknown Then
            ' Only a user click on a node that has children pushes the new state to all of its
            ' descendants.
            If e.Node.Nodes.Count > 0 Then
                ' Call the CheckAllChildNodes method, passing in the selected node,
                ' and the checked state of the selected node.
                ChecaTodosNosFilhos(e.Node, e.Node.Checked)
            End If
        End If

    End Sub

    Private Sub ChecaNosPais(ByVal atndNode As TreeNode, ByVal CheckNoh As Boolean)

        For Each tn As TreeNode In atndNode.Nodes

        Next tn

    End Sub

    ''' <summary>
    ''' Each assignment raises AfterCheck with Action Unknown, which sets the parent to the same
    ''' state it already has, so the tree stays consistent. The recursion goes as deep as the tree.
    ''' </summary>
    Private Sub ChecaTodosNosFilhos(ByVal atndNode As TreeNode, ByVal CheckNoh As Boolean)

        Dim aNode As TreeNode

        For Each aNode In atndNode.Nodes
            aNode.Checked = CheckNoh

            If aNode.Nodes.Count > 0 Then
                ' If the current node has child nodes, call the CheckAllChildsNodes method recursively.
                ChecaTodosNosFilhos(aNode, CheckNoh)
            End If
        Next

    End Sub

    ''' <summary>
    ''' Builds the classification hierarchy in tvwTiposAnexoI from the dotted ids. nd holds the last
    ''' node added at each depth, and each row is attached to the most recent node one level up.
    ''' This relies on the text ORDER BY id placing every parent before its children, for example 10
    ''' before 10.01.
    ''' </summary>
    Private Sub CarregaListaTiposAtendimentoTVW()
        Dim x As Integer = 0
        Dim lstrIdClassComercial As String = ""
        Dim lstrDsClassComercial As String = ""
        Dim lstrSQL As String = ""
        Dim lrecDados As New ADODB.Recordset
        Dim iFrm As New Apoio.UI.frmAguarde
        ' ROOT sizes nd with five slots, for depths 0 to 4, which covers ids with up to four dots.
        Const ROOT As Integer = 5
        Dim nd(ROOT - 1) As TreeNode

        iFrm.Show(Me)

        tvwTiposAnexoI.Nodes.Clear()

        Try
            lstrSQL = "SELECT * "
            lstrSQL &= "  FROM `classificacao_comercial` "
            lstrSQL &= " WHERE 1 = 1 "

            If Me.rbtFiltroOuvidoria.Checked Then
                lstrSQL &= "   AND `ouvidoria` = 1 "
            ElseIf Me.rbtFiltroAnexoI.Checked Then
                lstrSQL &= "   AND `anexoi` = 1 "
            End If

            lstrSQL &= " ORDER BY `id` ASC "

            If classMySQL.Consultar(lstrSQL, lrecDados, True, True) Then
                With lrecDados
                    If .State = ADODB.ObjectStateEnum.adStateOpen Then
                        If .RecordCount > 0 Then
                            Do While Not .EOF
                                ' A null id becomes 0, which has no dots and is therefore added as
                                ' a root node.
                                lstrIdClassComercial = IIf(IsDBNull(.Fields("id").Value), "0", .Fields("id").Value)
                                lstrDsClassComercial = IIf(IsDBNull(.Fields("descricao").Value), "", .Fields("descricao").Value)
                                ' Removing every digit leaves only the separators, so the
                                ' remaining length is the depth: 10 gives 0, 10.01 gives 1 and
                                ' 10.01.02 gives 2.
                                x = lstrIdClassComercial.Replace("0", "").Replace("1", "").Replace("2", "").Replace("3", "").Replace("4", "").Replace("5", "").Replace("6", "").Replace("7", "").Replace("8", "").Replace("9", "").Trim.Length
                                If x = 0 Then
                                    nd(0) = tvwTiposAnexoI.Nodes.Add(lstrIdClassComercial, lstrIdClassComercial & " - " & lstrDsClassComercial)
                                Else
                                    ' The parent is the last node stored at depth x - 1. For rows
                                    ' 10, 10.01 and 10.01.02, the third row is added under the
                                    ' 10.01 node. If a row arrives without its parent row, nd(x -
                                    ' 1) is Nothing or belongs to an earlier branch; a resulting
                                    ' exception goes to the Catch below. The id also serves as the
                                    ' node key.
                                    nd(x) = nd(x - 1).Nodes.Add(lstrIdClassComercial, lstrIdClassComercial & " - " & lstrDsClassComercial)
                                End If
                                .MoveNext()
                            Loop
                            tvwTiposAnexoI.Nodes(0).EnsureVisible()
                        End If
                        .Close()
                    End If
                End With
            End If
        Catch ex As Exception
            ' A failure during the query or the tree building is shown to the user, and the method
            ' still goes on to close the wait form.
            MsgBox(ex.Message)
        End Try
        lrecDados = Nothing
        iFrm.Close()
    End Sub

    ''' <summary>
    ''' Returns the id prefix for the selected list item, chosen by its icon index, or an empty string
    ''' when nothing is selected. '200' has no trailing dot because it already has three characters.
    ''' </summary>
    Private Function GetFiltroLista() As String

        Dim lstrFiltro As String = ""

        With Me.lsvTiposAnexoI
            For i As Integer = 0 To .Items.Count - 1
                If .Items(i).Selected Then
                    Select Case .Items(i).ImageIndex
                        Case 0
                            lstrFiltro = "10."
                        Case 1
                            lstrFiltro = "20."
                        Case 2
                            lstrFiltro = "30."
                        Case 3
                            lstrFiltro = "40."
                        Case 4
                            lstrFiltro = "50."
                        Case 5
                            lstrFiltro = "60."
                        Case 6
                            lstrFiltro = "70."
                        Case 7
                            lstrFiltro = "200"
                    End Select
                    ' Only the first selected item decides the filter, even when several items are
                    ' selected.
                    Exit For
                End If
            Next
        End With

        Return lstrFiltro

    End Function

    ''' <summary>
    ''' Fills tmp_reclamacao and tmp_estatistica for the chosen period and source. Each source query
    ''' is sorted by classification id. Counters accumulate until the next row's id differs or the
    ''' data ends; then InsereDados writes the group and the counters are reset. In services mode
    ''' two blocks run: atendimento_comercial for groups 10, 40, 50, 60 and 70, then os for 20 and
    ''' 30. Returns False when table creation fails or when the last insert did not happen or
    ''' failed.
    ''' </summary>
    Private Function Processar() As Boolean

        Dim lstrFiltro As String = ""
        Dim lbolRetorno As Boolean = False

        Dim lstrSQL As String = ""

        Dim lrecDados As New ADODB.Recordset

        ' 01/01/1900 00:00:00 is the no-date marker: null date columns are converted to it, and
        ' every open or finished test below compares against it.
        Dim ldteDataRecebimento As Date = Convert.ToDateTime("01/01/1900 00:00:00")
        Dim ldteDataConclusao As Date = Convert.ToDateTime("01/01/1900 00:00:00")
        Dim ldteDataReprovacao As Date = Convert.ToDateTime("01/01/1900 00:00:00")
        Dim ldteDataCancelamento As Date = Convert.ToDateTime("01/01/1900 00:00:00")
        Dim ldteDataPrazo As Date = Convert.ToDateTime("01/01/1900 00:00:00")

        Dim lstrIdClasComercialPrin As String = ""
        Dim lstrIdClasComercialAnte As String = ""
        Dim lstrDsClasComercial As String = ""
        Dim lstrRegiaoUc As String = ""

        Dim lintProcedente As Integer = 0
        Dim llngQtdTotal As Long = 0
        Dim llngQtdRecebidaD As Long = 0
        Dim llngQtdConcluidaD As Long = 0
        Dim llngQtdConcluidaP As Long = 0
        Dim llngQtdConcluidaI As Long = 0
        Dim llngQtdConsumidores As Long = 0
        Dim ldblPrazoMedioProcedente As Double = 0
        Dim ldblPrazoMedioProcedenteTotal As Double = 0
        Dim ldblPrazoMedioProcedenteTotal02 As Double = 0
        Dim ldteDataConclusaoAux As Date = DateValue("01/01/1900").Date
        Dim ldteDataPrazoAux As Date = DateValue("01/01/1900").Date
        Dim ldteDatas As Date = DateValue("01/01/1900").Date
        Dim llngQtdDiasUteis As Long = 0
        Dim llngQtdEmDia As Long = 0
        Dim llngQtdForaDia As Long = 0
        Dim llngPrazoUrbano As Long = 0
        Dim llngPrazoRural As Long = 0
        Dim llngPrazoDias As Long = 0
        Dim llngQtdAbertas As Long = 0

        Dim lteIni As Date
        Dim lteFim As Date

        Dim lblnCalculaDerFer As Boolean = False

        Dim ldblValorDer As Double = 0
        Dim ldblValorFer As Double = 0

        If Me.rbtPeriodoReferencia.Checked Then
            ' A reference month runs from day 1 at 00:00:00 to the last day at 23:59:59.
            ' DateSerial with day 0 of the next month yields the last day: February 2024 gives
            ' 2024-02-29, and month 12 gives 31 December.
            lteIni = New Date(Me.dtpMesAno.Value.Year, Me.dtpMesAno.Value.Month, 1, 0, 0, 0)
            lteFim = Convert.ToDateTime(Format(DateSerial(Me.dtpMesAno.Value.Year, Me.dtpMesAno.Value.Month + 1, 0), "yyyy-MM-dd") & " 23:59:59")
        ElseIf Me.rbtPeriodoPeriodoFaixa.Checked Then
            ' Range mode keeps only the picked dates. The times shown in the pickers are replaced
            ' by 00:00:00 and 23:59:59.
            lteIni = New Date(Me.dtpIni.Value.Year, Me.dtpIni.Value.Month, Me.dtpIni.Value.Day, 0, 0, 0)
            lteFim = New Date(Me.dtpFim.Value.Year, Me.dtpFim.Value.Month, Me.dtpFim.Value.Day, 23, 59, 59)
        End If

        ' The consumer count is the divisor of the per-thousand ratio computed at each group
        ' break. It is the same for every group in the run.
        llngQtdConsumidores = BuscaQtdeUc(lteIni, lteFim)

        If Me.rbtFiltroIndividual.Checked Then
            lstrFiltro = GetFiltroLista()
        Else
            lstrFiltro = ""
        End If

        ' If either temporary table cannot be created, no source is queried and the method returns
        ' False.
        If CriaTabelaTemporaria() Then

            If (Me.rbtFiltroAtendimentos.Checked) Then

                ' Reclamações
                lstrSQL = " SELECT `aci`.`id`, "
                lstrSQL &= "       `aci`.`protocolo`, "
                lstrSQL &= "       `aci`.`sub_protocolo`, "
                lstrSQL &= "       `aci`.`codigo_classificacao_comercial`, "
                lstrSQL &= "       `ccm`.`descricao`, "
                lstrSQL &= "       `aci`.`data_hora` `data_solicitacao`, "
                lstrSQL &= "       IFNULL(`acf`.`data_hora`,`aci`.`data_hora`) `data_conclusao`, "
                lstrSQL &= "       IFNULL(`ccm`.`calc_der_fer`,0) `calc_der_fer` "
                lstrSQL &= "  FROM `atendimento_comercial` `aci` "
                lstrSQL &= "  LEFT JOIN `atendimento_comercial` `acf` ON(`acf`.`protocolo` = `aci`.`protocolo` AND "
                lstrSQL &= "                                             `acf`.`codigo_classificacao_comercial` = `aci`.`codigo_classificacao_comercial` AND "
                lstrSQL &= "                                             `acf`.`evento` = 'F' AND "
                lstrSQL &= "                                             `acf`.`sub_protocolo` = (`aci`.`sub_protocolo` + 1)) "
                lstrSQL &= " INNER JOIN `classificacao_comercial` `ccm` ON(`ccm`.`id` = `aci`.`codigo_classificacao_comercial`) "
                lstrSQL &= " WHERE (`aci`.`data_hora` BETWEEN '" & Format(lteIni, "yyyy-MM-dd HH:mm:ss") & "' AND '" & Format(lteFim, "yyyy-MM-dd  HH:mm:ss") & "')"
                lstrSQL &= "   AND `aci`.`evento` = 'I'"
                If Me.rbtFiltroIndividual.Checked Then
                    ' Individual mode compares the first three characters with the filter, so 10.
                    ' matches 10.01 but not 100. Groups 20 and 30 are always left out here because
                    ' the os block below covers them. All mode keeps only groups 10, 40, 50, 60
                    ' and 70.
                    lstrSQL &= "   AND LEFT(`aci`.`codigo_classificacao_comercial`, 3) = '" & lstrFiltro & "' AND LEFT(`aci`.`codigo_classificacao_comercial`, 2) NOT IN('20','30') "
                Else
                    lstrSQL &= "   AND LEFT(`aci`.`codigo_classificacao_comercial`,2) IN('10','40','50','60','70') "
                End If
                lstrSQL &= " ORDER BY `aci`.`codigo_classificacao_comercial` ASC, `aci`.`data_hora` ASC,  IFNULL(`acf`.`data_hora`,`aci`.`data_hora`) ASC "

                If classMySQL.Consultar(lstrSQL, lrecDados, True, True) Then
                    With lrecDados
                        If .State = ADODB.ObjectStateEnum.adStateOpen Then
                            If .RecordCount > 0 Then
                                Do While Not .EOF

                                    lstrIdClasComercialPrin = IIf(IsDBNull(.Fields("codigo_classificacao_comercial").Value), "", .Fields("codigo_classificacao_comercial").Value)
                                    lstrDsClasComercial = IIf(IsDBNull(.Fields("descricao").Value), "", .Fields("descricao").Value)
                                    ' calc_der_fer is compared as text, so the flag is True only
                                    ' for the value 1. All rows of a group share one
                                    ' classification, and the flag from the group's last row is
                                    ' the one used at the break.
                                    lblnCalculaDerFer = IIf(IsDBNull(.Fields("calc_der_fer").Value.ToString), CInt(0), .Fields("calc_der_fer").Value.ToString) = "1"

                                    ldteDataRecebimento = CDate(IIf(IsDBNull(.Fields("data_solicitacao").Value), "01/01/1900 00:00:00", .Fields("data_solicitacao").Value))
                                    ldteDataConclusao = CDate(IIf(IsDBNull(.Fields("data_conclusao").Value), "01/01/1900 00:00:00", .Fields("data_conclusao").Value))
                                    ' Items are counted as received by opening time and as
                                    ' concluded by conclusion time, each tested against the same
                                    ' period bounds.
                                    If (ldteDataRecebimento >= lteIni) And (ldteDataRecebimento <= lteFim) Then
                                        llngQtdTotal += 1
                                    End If
                                    If Not ldteDataConclusao = Convert.ToDateTime("01/01/1900 00:00:00") Then
                                        If (ldteDataConclusao >= lteIni) And (ldteDataConclusao <= lteFim) Then
                                            llngQtdConcluidaD += 1
                                            ' These are the hours from opening to conclusion,
                                            ' rounded to 2 places: 5400 s gives 1.5. ldblValorFer
                                            ' is cleared at each group break.
                                            ldblPrazoMedioProcedente = modImpressaoFatwin.Arredondar(DateDiff("S", ldteDataRecebimento, ldteDataConclusao) / 3600, 2)
                                            ldblValorFer += ldblPrazoMedioProcedente
                                        End If
                                    End If

                                    .MoveNext()

                                    If Not .EOF Then
                                        lstrIdClasComercialAnte = IIf(IsDBNull(.Fields("codigo_classificacao_comercial").Value), "", .Fields("codigo_classificacao_comercial").Value)
                                    End If

                                    ' After MoveNext, lstrIdClasComercialAnte holds the id of the
                                    ' row now under the cursor. A different id or EOF closes the
                                    ' current group. For ids 10.01, 10.01 and 10.02, breaks happen
                                    ' after the second and third rows.
                                    If lstrIdClasComercialAnte <> lstrIdClasComercialPrin Or .EOF Then
                                        'Insere Linha para controle aneel
                                        If llngQtdConcluidaD <> 0 And ldblValorFer <> 0 Then
                                            ' Derived values are set only when the group has
                                            ' concluded items with nonzero hours. The product
                                            ' count * (sum / count) returns the sum: 4 items
                                            ' totalling 10.5 h give 10.5. For the ratio, 4
                                            ' concluded items over 8000 consumers give 4 / 8000 *
                                            ' 1000 = 0.5. With the flag off, both values are 0.
                                            If lblnCalculaDerFer Then
                                                ldblPrazoMedioProcedenteTotal02 = modImpressaoFatwin.Arredondar(llngQtdConcluidaD * (ldblValorFer / llngQtdConcluidaD), 2)
                                                ldblValorDer = modImpressaoFatwin.Arredondar(CDbl(llngQtdConcluidaD) / CDbl(llngQtdConsumidores) * 1000, 2)
                                            Else
                                                ldblPrazoMedioProcedenteTotal02 = 0
                                                ldblValorDer = 0
                                            End If
                                        End If
                                        ' By position, this call stores the mean hours in
                                        ' prazo_med_proced, the hours total in valor_der and the
                                        ' per-thousand ratio in valor_fer. The concluded count is
                                        ' passed as the in-deadline quantity, so the statistics
                                        ' row for this block totals only the concluded items.
                                        lbolRetorno = InsereDados(lstrIdClasComercialPrin, lstrDsClasComercial, llngQtdTotal, llngQtdConcluidaD, 0, 0, llngQtdConsumidores, modImpressaoFatwin.Arredondar(If(llngQtdConcluidaD > 0, ldblValorFer / llngQtdConcluidaD, 0), 2), ldblPrazoMedioProcedenteTotal02, ldblValorDer, llngQtdConcluidaD, 0, 0)
                                        'Zera variaveis
                                        llngQtdTotal = 0
                                        ' Each accumulator is cleared at the break. A counter left
                                        ' out here would carry one classification's totals into
                                        ' the next row.
                                        llngQtdConcluidaD = 0
                                        ldblPrazoMedioProcedenteTotal02 = 0
                                        ldblValorDer = 0
                                        ldblPrazoMedioProcedente = 0
                                        ldblValorFer = 0
                                    End If
                                Loop
                            End If
                            .Close()
                        End If
                    End With
                End If

            End If

            If Me.rbtFiltroAnexoI.Checked Or Me.rbtFiltroAtendimentos.Checked Then

                ' Anexo I
                lstrSQL = "SELECT `os`.`id`, "
                lstrSQL &= "       `os`.`id_sub`, "
                lstrSQL &= "       `os`.`id_class_comercial`, "
                lstrSQL &= "       `os`.`descr_class_comercial`, "
                lstrSQL &= "       `os`.`nome`, "
                ' A work order with no os_conclusao row reads procedente as 0 and is counted as
                ' improcedente.
                lstrSQL &= "       IFNULL(`osc`.`procedente`, 0) `procedente`, "
                lstrSQL &= "       `os`.`data`, "
                lstrSQL &= "       `os`.`data_conclusao`, "
                lstrSQL &= "       `os`.`data_reprovacao`, "
                lstrSQL &= "       `os`.`data_cancelamento`, "
                lstrSQL &= "       `os`.`data_agendamento`, "
                lstrSQL &= "       `os`.`prazo`, "
                ' A null ti becomes U, so only orders marked R use the rural deadline.
                lstrSQL &= "       IFNULL(`os`.`ti`,'U') `regiao`, "
                lstrSQL &= "       `uc`.`zlc`, "
                lstrSQL &= "       `uc`.`grupo`, "
                lstrSQL &= "       IFNULL(`classificacao_comercial`.`calc_der_fer`,0) `calc_der_fer`, "
                lstrSQL &= "       IFNULL(`classificacao_comercial`.`prazo_urbano`,0) `prazo_urbano`, "
                lstrSQL &= "       IFNULL(`classificacao_comercial`.`prazo_rural`,0) `prazo_rural` "
                lstrSQL &= "  FROM `os` "
                lstrSQL &= "  LEFT JOIN `os_conclusao` `osc` ON ( `osc`.`id` = `os`.`id` AND `osc`.`id_sub` = `os`.`id_sub`) "
                lstrSQL &= "  LEFT JOIN `uc` ON (`uc`.`id` = `os`.`id_uc`) "
                lstrSQL &= "  INNER JOIN `classificacao_comercial` ON (`classificacao_comercial`.`id` = `os`.`id_class_comercial` " & IIf(rbtFiltroAnexoI.Checked, " AND `classificacao_comercial`.`anexoi` = 1", "") & ") "
                ' An order enters the query if it was opened, concluded or cancelled in the
                ' period. The counters below decide which of those events are counted.
                lstrSQL &= " WHERE ((`os`.`data` BETWEEN '" & Format(lteIni, "yyyy-MM-dd HH:mm:ss") & "' AND '" & Format(lteFim, "yyyy-MM-dd HH:mm:ss") & "') OR "
                lstrSQL &= "        (`os`.`data_conclusao` BETWEEN '" & Format(lteIni, "yyyy-MM-dd") & "' AND '" & Format(lteFim, "yyyy-MM-dd HH:mm:ss") & "') OR "
                lstrSQL &= "        (`os`.`data_cancelamento` BETWEEN '" & Format(lteIni, "yyyy-MM-dd HH:mm:ss") & "' AND '" & Format(lteFim, "yyyy-MM-dd HH:mm:ss") & "')"
                lstrSQL &= "       ) "
                If Me.rbtFiltroAnexoI.Checked Then
                    If Me.rbtFiltroIndividual.Checked Then
                        If lstrFiltro = "200" Then lstrFiltro = "200.01" Else lstrFiltro = "20."
                        lstrSQL &= "   AND LEFT(`os`.`id_class_comercial`, " & lstrFiltro.Trim.Length & ") = '" & lstrFiltro & "' "
                    Else
                        lstrSQL &= "   AND (LEFT(`os`.`id_class_comercial`, 3) = '20.' OR LEFT(`os`.`id_class_comercial`, 6) = '200.01') "
                    End If
                Else
                    If Me.rbtFiltroIndividual.Checked Then
                        ' Services mode uses the prefix from GetFiltroLista unchanged. Together
                        ' with the group exclusions in the block above, this decides which source
                        ' serves each group.
                        lstrSQL &= "   AND LEFT(`os`.`id_class_comercial`, " & lstrFiltro.Trim.Length & ") = '" & lstrFiltro & "' "
                    Else
                        lstrSQL &= "   AND LEFT(`os`.`id_class_comercial`, 2) IN('20','30') "
                    End If
                End If
                lstrSQL &= " ORDER BY `os`.`id_class_comercial` ASC, `os`.`data` ASC,  `os`.`data_conclusao` ASC "

                If classMySQL.Consultar(lstrSQL, lrecDados, True, True) Then
                    With lrecDados
                        If .State = ADODB.ObjectStateEnum.adStateOpen Then
                            If .RecordCount > 0 Then

                                lstrIdClasComercialAnte = IIf(IsDBNull(.Fields("id_class_comercial").Value), "", .Fields("id_class_comercial").Value)

                                Do While Not .EOF

                                    lstrIdClasComercialPrin = IIf(IsDBNull(.Fields("id_class_comercial").Value), "", .Fields("id_class_comercial").Value)
                                    lstrDsClasComercial = IIf(IsDBNull(.Fields("descr_class_comercial").Value), "", .Fields("descr_class_comercial").Value)
                                    lstrRegiaoUc = IIf(IsDBNull(.Fields("regiao").Value), "", .Fields("regiao").Value)
                                    lblnCalculaDerFer = IIf(IsDBNull(.Fields("calc_der_fer").Value.ToString), CInt(0), .Fields("calc_der_fer").Value.ToString) = "1"

                                    ldteDataRecebimento = CDate(IIf(IsDBNull(.Fields("data").Value), "01/01/1900 00:00:00", .Fields("data").Value))
                                    ldteDataConclusao = CDate(IIf(IsDBNull(.Fields("data_conclusao").Value), "01/01/1900 00:00:00", .Fields("data_conclusao").Value))
                                    ' data_cancelamento is loaded into ldteDataReprovacao and
                                    ' data_agendamento into ldteDataCancelamento, and the steps
                                    ' below use them in that sense.
                                    ldteDataReprovacao = CDate(IIf(IsDBNull(.Fields("data_cancelamento").Value), "01/01/1900 00:00:00", .Fields("data_cancelamento").Value))
                                    ldteDataCancelamento = CDate(IIf(IsDBNull(.Fields("data_agendamento").Value), "01/01/1900 00:00:00", .Fields("data_agendamento").Value))
                                    lintProcedente = CInt(IIf(IsDBNull(.Fields("procedente").Value), 0, .Fields("procedente").Value))
                                    llngPrazoUrbano = CLng(IIf(IsDBNull(.Fields("prazo_urbano").Value), 0, .Fields("prazo_urbano").Value))
                                    llngPrazoRural = CLng(IIf(IsDBNull(.Fields("prazo_rural").Value), 0, .Fields("prazo_rural").Value))
                                    llngPrazoDias = CLng(IIf(IsDBNull(.Fields("prazo").Value), 0, .Fields("prazo").Value))

                                    ' With no conclusion date, the cancellation date held in
                                    ' ldteDataReprovacao becomes the finish, so a cancelled order
                                    ' counts as finished on that day. With neither date, the value
                                    ' stays at the marker and the order counts as open.
                                    If (ldteDataConclusao = Convert.ToDateTime("01/01/1900 00:00:00")) Then
                                        ldteDataConclusao = ldteDataReprovacao
                                    End If

                                    ' When data_agendamento (held in ldteDataCancelamento) is set,
                                    ' a zero deadline becomes 15 days. The receipt date also moves
                                    ' to that date if it lies between receipt and finish, and
                                    ' elapsed hours and business days are then measured from it.
                                    ' With no finish, the 1900 marker makes the range test fail
                                    ' and the receipt date is kept.
                                    If ldteDataCancelamento <> Convert.ToDateTime("01/01/1900 00:00:00") Then
                                        If (llngPrazoDias = 0) Then
                                            llngPrazoDias = 15
                                        End If
                                        If (ldteDataCancelamento >= ldteDataRecebimento) And (ldteDataCancelamento <= ldteDataConclusao) Then
                                            ldteDataRecebimento = ldteDataCancelamento
                                        End If
                                    End If

                                    ' Orders with no deadline of their own take the
                                    ' classification's prazo_rural for region R and prazo_urbano
                                    ' otherwise. Both default to 0 through IFNULL.
                                    If llngPrazoDias = 0 Then
                                        If lstrRegiaoUc = "R" Then
                                            llngPrazoDias = llngPrazoRural
                                        Else
                                            llngPrazoDias = llngPrazoUrbano
                                        End If
                                    End If

                                    ' Received and still-open orders are counted by receipt date,
                                    ' concluded orders by finish date. One order can add to both
                                    ' counts in the same period, or to only one of them.
                                    If (ldteDataRecebimento >= lteIni) And (ldteDataRecebimento <= lteFim) Then
                                        llngQtdRecebidaD += 1
                                        If (ldteDataConclusao = Convert.ToDateTime("01/01/1900 00:00:00")) Then
                                            llngQtdAbertas += 1
                                        End If
                                    End If
                                    If Not ldteDataConclusao = Convert.ToDateTime("01/01/1900 00:00:00") Then
                                        If (ldteDataConclusao >= lteIni) And (ldteDataConclusao <= lteFim) Then
                                            llngQtdConcluidaD += 1
                                            ' Only procedente orders add hours: the elapsed
                                            ' seconds divided by 3600, rounded to two places, go
                                            ' into the group total and increase the procedente
                                            ' count.
                                            If lintProcedente = 1 Then
                                                ldblPrazoMedioProcedente = modImpressaoFatwin.Arredondar(DateDiff("S", ldteDataRecebimento, ldteDataConclusao) / 3600, 2)
                                                ldblPrazoMedioProcedenteTotal += ldblPrazoMedioProcedente
                                                llngQtdConcluidaP += 1
                                            Else
                                                llngQtdConcluidaI += 1
                                            End If

                                            ' Counts business days from receipt to finish, with
                                            ' both days included. Saturday (7) and Sunday (1) are
                                            ' skipped, counting with Sunday as the first weekday,
                                            ' and so is any date VerificaFeriado reports. Received
                                            ' on a Friday and finished the next Tuesday with no
                                            ' holiday gives Friday, Monday and Tuesday = 3. A
                                            ' finish date before receipt gives 0.
                                            ldteDatas = ldteDataRecebimento.Date
                                            llngQtdDiasUteis = 0
                                            Do While Not ldteDatas > ldteDataConclusao.Date
                                                If Weekday(ldteDatas, FirstDayOfWeek.Sunday) <> 7 And Weekday(ldteDatas, FirstDayOfWeek.Sunday) <> 1 Then
                                                    If Not classPrincipal.VerificaFeriado(ldteDatas) Then
                                                        llngQtdDiasUteis += 1
                                                    End If
                                                End If
                                                ldteDatas = DateAdd(DateInterval.Day, 1, ldteDatas)
                                            Loop
                                            ' A business-day count equal to the deadline still
                                            ' counts as in time, so 3 days against a 3-day
                                            ' deadline goes to llngQtdEmDia.
                                            If llngQtdDiasUteis <= llngPrazoDias Then
                                                llngQtdEmDia += 1
                                            Else
                                                llngQtdForaDia += 1
                                            End If

                                        End If
                                    End If

                                    .MoveNext()

                                    If Not .EOF Then
                                        lstrIdClasComercialAnte = IIf(IsDBNull(.Fields("id_class_comercial").Value), "", .Fields("id_class_comercial").Value)
                                    End If

                                    ' The group break works as in the block above. Here both
                                    ' derived values are zeroed explicitly when there are no
                                    ' procedente conclusions, and the mean, total and ratio all
                                    ' use the procedente count rather than every concluded order.
                                    If lstrIdClasComercialAnte <> lstrIdClasComercialPrin Or .EOF Then
                                        'Insere Linha para controle aneel
                                        If llngQtdConcluidaP <> 0 And ldblPrazoMedioProcedenteTotal <> 0 Then
                                            If lblnCalculaDerFer Then
                                                ldblPrazoMedioProcedenteTotal02 = modImpressaoFatwin.Arredondar(llngQtdConcluidaP * (ldblPrazoMedioProcedenteTotal / llngQtdConcluidaP), 2)
                                                ldblValorDer = modImpressaoFatwin.Arredondar(CDbl(llngQtdConcluidaP) / CDbl(llngQtdConsumidores) * 1000, 2)
                                            Else
                                                ldblPrazoMedioProcedenteTotal02 = 0
                                                ldblValorDer = 0
                                            End If
                                        Else
                                            ldblPrazoMedioProcedenteTotal02 = 0
                                            ldblValorDer = 0
                                        End If
                                        ' Same positional mapping as in the block above:
                                        ' prazo_med_proced gets the mean hours of the procedente
                                        ' items, valor_der the hours total and valor_fer the count
                                        ' per thousand consumers.
                                        lbolRetorno = InsereDados(lstrIdClasComercialPrin, lstrDsClasComercial, llngQtdRecebidaD, llngQtdConcluidaD, llngQtdConcluidaP, llngQtdConcluidaI, llngQtdConsumidores, modImpressaoFatwin.Arredondar(If(llngQtdConcluidaP > 0, ldblPrazoMedioProcedenteTotal / llngQtdConcluidaP, 0), 2), ldblPrazoMedioProcedenteTotal02, ldblValorDer, llngQtdEmDia, llngQtdForaDia, llngQtdAbertas)
                                        'Zera variaveis
                                        llngQtdConcluidaP = 0
                                        ' Every counter used by this block is cleared, so the next
                                        ' classification starts from zero.
                                        llngQtdConcluidaD = 0
                                        llngQtdConcluidaI = 0
                                        ldblPrazoMedioProcedente = 0
                                        llngQtdRecebidaD = 0
                                        ldblPrazoMedioProcedenteTotal = 0
                                        llngQtdDiasUteis = 0
                                        llngQtdEmDia = 0
                                        llngQtdForaDia = 0
                                        llngQtdAbertas = 0
                                    End If

                                Loop

                            End If
                            .Close()
                        End If
                    End With
                End If

            End If

            ' Rows are kept when included, concluded or cancelled in the period and when their
            ' classification is flagged ouvidoria. The individual filter compares LEFT of the id
            ' with the whole filter string, so a filter of 200 compares three characters.
            If Me.rbtFiltroOuvidoria.Checked Then

                lstrSQL = "SELECT * "
                lstrSQL &= "  FROM `ouvidoria` "
                lstrSQL &= " WHERE ((`ouvidoria`.`data_inclusao` BETWEEN '" & Format(lteIni, "yyyy-MM-dd HH:mm:ss") & "' AND '" & Format(lteFim, "yyyy-MM-dd HH:mm:ss") & "') OR "
                lstrSQL &= "        (`ouvidoria`.`data_conclusao` BETWEEN '" & Format(lteIni, "yyyy-MM-dd HH:mm:ss") & "' AND '" & Format(lteFim, "yyyy-MM-dd HH:mm:ss") & "') OR "
                lstrSQL &= "        (`ouvidoria`.`data_cancelamento` BETWEEN '" & Format(lteIni, "yyyy-MM-dd HH:mm:ss") & "' AND '" & Format(lteFim, "yyyy-MM-dd HH:mm:ss") & "')"
                lstrSQL &= "       ) "
                lstrSQL &= "   AND EXISTS (SELECT * FROM `classificacao_comercial` WHERE `classificacao_comercial`.`id` = `ouvidoria`.`id_classificacao_comercial` AND  `classificacao_comercial`.`ouvidoria` = 1) "
                If Me.rbtFiltroIndividual.Checked Then
                    lstrSQL &= "   AND  LEFT(`ouvidoria`.`id_classificacao_comercial`," & lstrFiltro.Trim.Length & ") = '" & lstrFiltro & "' "
                End If
                lstrSQL &= "ORDER BY `ouvidoria`.`id_classificacao_comercial` ASC "

                If classMySQL.Consultar(lstrSQL, lrecDados, True, True) Then
                    With lrecDados
                        If .State = ADODB.ObjectStateEnum.adStateOpen Then
                            If .RecordCount > 0 Then
                                lstrIdClasComercialAnte = IIf(IsDBNull(.Fields("id_classificacao_comercial").Value), "", .Fields("id_classificacao_comercial").Value)
                                Do While Not .EOF
                                    lstrIdClasComercialPrin = IIf(IsDBNull(.Fields("id_classificacao_comercial").Value), "", .Fields("id_classificacao_comercial").Value)
                                    lstrDsClasComercial = IIf(IsDBNull(.Fields("descricao_classificacao_comercial").Value), "", .Fields("descricao_classificacao_comercial").Value)
                                    ldteDataRecebimento = CDate(IIf(IsDBNull(.Fields("data_inclusao").Value), "01/01/1900 00:00:00", .Fields("data_inclusao").Value))
                                    ldteDataConclusao = CDate(IIf(IsDBNull(.Fields("data_conclusao").Value), "01/01/1900 00:00:00", .Fields("data_conclusao").Value))
                                    ldteDataReprovacao = CDate(IIf(IsDBNull(.Fields("data_cancelamento").Value), "01/01/1900 00:00:00", .Fields("data_cancelamento").Value))
                                    ldteDataPrazo = CDate(IIf(IsDBNull(.Fields("data_prazo").Value), "01/01/1900 00:00:00", .Fields("data_prazo").Value))
                                    ' A null procedente becomes 2. Like any value other than 1, it
                                    ' makes the item count as improcedente.
                                    lintProcedente = CInt(IIf(IsDBNull(.Fields("procedente").Value), 2, .Fields("procedente").Value))

                                    If ldteDataConclusao = Convert.ToDateTime("01/01/1900 00:00:00") Then
                                        ldteDataConclusao = ldteDataReprovacao
                                    End If

                                    If (ldteDataRecebimento >= lteIni) And (ldteDataRecebimento <= lteFim) Then
                                        llngQtdRecebidaD += 1
                                        If (ldteDataConclusao = Convert.ToDateTime("01/01/1900 00:00:00")) Then
                                            llngQtdAbertas += 1
                                        End If
                                    End If
                                    If Not ldteDataConclusao = Convert.ToDateTime("01/01/1900 00:00:00") Then
                                        If (ldteDataConclusao >= lteIni) And (ldteDataConclusao <= lteFim) Then
                                            llngQtdConcluidaD += 1
                                            If lintProcedente = 1 Then
                                                ldblPrazoMedioProcedente = modImpressaoFatwin.Arredondar(DateDiff("S", ldteDataRecebimento, ldteDataConclusao) / 3600, 2)
                                                ldblPrazoMedioProcedenteTotal += ldblPrazoMedioProcedente
                                                llngQtdConcluidaP += 1
                                            Else
                                                llngQtdConcluidaI += 1
                                            End If
                                            ' Timeliness here is judged against the stored
                                            ' data_prazo date and time, not by counting business
                                            ' days. A null data_prazo becomes the 1900 marker, so
                                            ' such a concluded item counts as late.
                                            If ldteDataConclusao <= ldteDataPrazo Then
                                                llngQtdEmDia += 1
                                            Else
                                                llngQtdForaDia += 1
                                            End If
                                        End If
                                    End If

                                    .MoveNext()

                                    If Not .EOF Then
                                        lstrIdClasComercialAnte = IIf(IsDBNull(.Fields("id_classificacao_comercial").Value), "", .Fields("id_classificacao_comercial").Value)
                                    End If

                                    If lstrIdClasComercialAnte <> lstrIdClasComercialPrin Or .EOF Then
                                        'Insere Linha para controle aneel
                                        If llngQtdConcluidaP <> 0 And ldblPrazoMedioProcedenteTotal <> 0 Then
                                            ' lblnCalculaDerFer is not read from this query. It
                                            ' keeps the value left by its initialisation or by an
                                            ' earlier block in this call; while it is False, the
                                            ' hours total and the ratio stay 0.
                                            If lblnCalculaDerFer Then
                                                ldblPrazoMedioProcedenteTotal02 = modImpressaoFatwin.Arredondar(llngQtdConcluidaP * (ldblPrazoMedioProcedenteTotal / llngQtdConcluidaP), 2)
                                                ldblValorDer = modImpressaoFatwin.Arredondar(CDbl(llngQtdConcluidaP) / CDbl(llngQtdConsumidores) * 1000, 2)
                                            Else
                                                ldblPrazoMedioProcedenteTotal02 = 0
                                                ldblValorDer = 0
                                            End If
                                        Else
                                            ldblPrazoMedioProcedenteTotal02 = 0
                                            ldblValorDer = 0
                                        End If
                                        ' Same positional mapping: the mean hours of the procedente items go to
                                        ' prazo_med_proced, the hours total to valor_der and the per-thousand
                                        ' ratio to valor_fer.
                                        lbolRetorno = InsereDados(lstrIdClasComercialPrin, lstrDsClasComercial, llngQtdRecebidaD, llngQtdConcluidaD, llngQtdConcluidaP, llngQtdConcluidaI, llngQtdConsumidores, modImpressaoFatwin.Arredondar(If(llngQtdConcluidaP > 0, ldblPrazoMedioProcedenteTotal / llngQtdConcluidaP, 0), 2), ldblPrazoMedioProcedenteTotal02, ldblValorDer, llngQtdEmDia, llngQtdForaDia, llngQtdAbertas)
                                        'Zera variaveis
                                        llngQtdConcluidaP = 0
                                        llngQtdConcluidaD = 0
                                        llngQtdConcluidaI = 0
                                        llngQtdRecebidaD = 0
                                        ldblPrazoMedioProcedenteTotal = 0
                                        llngQtdDiasUteis = 0
                                        llngQtdEmDia = 0
                                        llngQtdForaDia = 0
                                        llngQtdAbertas = 0
                                    End If

                                Loop

                                ' Percentages are filled only after the ombudsman rows are
                                ' inserted. In the other modes, perc_dentro_prazo and
                                ' perc_forado_prazo keep their 0.00 default.
                                CalculaPercentualEstatistico()

                            End If
                            .Close()
                        End If
                    End With
                End If

            End If

        End If

        ' Only InsereDados sets lbolRetorno, so the value reflects the last group written in the
        ' last block that ran.
        Return lbolRetorno

    End Function

    ''' <summary>
    ''' Recreates both work tables empty for each run: each table is dropped first so no rows from a
    ''' previous run survive. tmp_estatistica is built only after tmp_reclamacao is created, and the
    ''' result is True only when both creates succeed. MySQL temporary tables belong to the session
    ''' that created them, so later reads must go through the same classMySQL connection.
    ''' </summary>
    Private Function CriaTabelaTemporaria() As Boolean

        Dim lblnRetorno As Boolean = False
        Dim lstrSQL As String = ""

        classMySQL.Executar("DROP TEMPORARY TABLE IF EXISTS `tmp_reclamacao` ", True, True, 0)

        lstrSQL = "CREATE TEMPORARY TABLE IF NOT EXISTS `tmp_reclamacao` ( "
        ' The auto-increment id records insertion order. CarregaGradeDados and Imprimir sort by
        ' it, so rows appear in the order the groups were closed.
        lstrSQL &= "`id` int(11) AUTO_INCREMENT,"
        lstrSQL &= "`id_pri` int(11) DEFAULT NULL,"
        lstrSQL &= "`id_seg` int(11) DEFAULT NULL,"
        lstrSQL &= "`id_ter` int(11) DEFAULT NULL,"
        lstrSQL &= "`descr_class_comercial` varchar(255) DEFAULT NULL,"
        lstrSQL &= "`qtd_reclamacao_recebidas` double DEFAULT NULL,"
        lstrSQL &= "`qtd_reclamacao_concluidas` double DEFAULT NULL,"
        lstrSQL &= "`qtd_reclamacao_procedente` double DEFAULT NULL,"
        lstrSQL &= "`qtd_reclamacao_improcedente` double DEFAULT NULL,"
        lstrSQL &= "`prazo_med_proced` decimal(14, 2) DEFAULT 0.00,"
        lstrSQL &= "`valor_der` decimal(14, 2) DEFAULT 0.00,"
        lstrSQL &= "`valor_fer` decimal(14, 2) DEFAULT 0.00,"
        lstrSQL &= "`qtde_consumidores` int(11) DEFAULT NULL,"
        ' tipologia holds the category code that InsereDados derives from the first id part, and
        ' it is indexed in both tables.
        lstrSQL &= "`tipologia` int(11) DEFAULT NULL,"
        lstrSQL &= "PRIMARY KEY (`id`),"
        lstrSQL &= " KEY keytipologia(`tipologia`) )"

        If classMySQL.Executar(lstrSQL, True, True, 0) Then

            classMySQL.Executar("DROP TEMPORARY TABLE IF EXISTS `tmp_estatistica` ", True, True, 0)

            lstrSQL = "CREATE TEMPORARY TABLE IF NOT EXISTS `tmp_estatistica` ( "
            lstrSQL &= "`id` int(11) AUTO_INCREMENT,"
            lstrSQL &= "`id_pri` int(11) DEFAULT NULL,"
            lstrSQL &= "`id_seg` int(11) DEFAULT NULL,"
            lstrSQL &= "`id_ter` int(11) DEFAULT NULL,"
            lstrSQL &= "`descr_class_comercial` varchar(255) DEFAULT NULL,"
            lstrSQL &= "`qtde_total` int(11) DEFAULT NULL,"
            lstrSQL &= "`qtde_dentro_prazo` int(11) DEFAULT NULL,"
            lstrSQL &= "`perc_dentro_prazo` decimal(14, 2) DEFAULT 0.00,"
            lstrSQL &= "`qtde_forado_prazo` int(11) DEFAULT NULL,"
            lstrSQL &= "`perc_forado_prazo` decimal(14, 2) DEFAULT 0.00,"
            lstrSQL &= "`qtde_abertas` int(11) DEFAULT NULL,"
            lstrSQL &= "`tipologia` int(11) DEFAULT NULL,"
            lstrSQL &= "PRIMARY KEY (`id`),"
            lstrSQL &= " KEY keytipologia(`tipologia`) )"

            lblnRetorno = classMySQL.Executar(lstrSQL, True, True, 0)

        End If

        Return lblnRetorno

    End Function

    ''' <summary>
    ''' Splits a dotted classification id into numeric parts and writes one row to each temporary
    ''' table. For example, 10.01.02 gives 10, 1, 2; 200.01 gives 200, 1, 0; and 10 gives 10, 0, 0.
    ''' Mid takes two characters after each dot, so longer segments are cut to two digits. The
    ''' second insert runs only after the first succeeds, and the result is the outcome of the last
    ''' insert executed.
    ''' </summary>
    Private Function InsereDados(ByVal astrIdClasComercial As String,
                                ByVal astrDsClasComercial As String,
                                ByVal alngQtdRecebidas As Long,
                                ByVal alngQtdConcluidas As Long,
                                ByVal alngQtdProcedente As Long,
                                ByVal alngQtdImprocedentes As Long,
                                ByVal alngQtdConsumidores As Long,
                                ByVal adblPrazoMedioProcedente As Double,
                                ByVal adblValorDer As Double,
                                ByVal adblValorFer As Double,
                                ByVal alngQtdDentroPrazo As Long,
                                ByVal alngQtdForadoPrazo As Long,
                                ByVal alngQtdAbertas As Long) As Boolean

        Dim lblnRetorno As Boolean = False
        Dim lstrSQL As String = ""
        Dim pos1 As Integer = 0
        Dim pos2 As Integer = 0
        Dim Primeiro As Integer = 0
        Dim Segundo As Integer = 0
        Dim Terceiro As Integer = 0
        Dim Tipo As Integer = 0

        pos1 = InStr(1, astrIdClasComercial, ".")
        ' With no dot, the whole id is the first part. The substring is converted to Integer
        ' implicitly, so a non-numeric prefix raises a conversion exception here.
        Primeiro = Microsoft.VisualBasic.Left(astrIdClasComercial, IIf(pos1 > 0, pos1 - 1, Len(astrIdClasComercial)))
        pos2 = InStr(pos1 + 1, astrIdClasComercial, ".")
        If pos2 > 0 Then
            Segundo = Mid(astrIdClasComercial, pos1 + 1, 2)
            Terceiro = Mid(astrIdClasComercial, pos2 + 1, 2)
        Else
            Segundo = If(pos1 > 0, Mid(astrIdClasComercial, pos1 + 1, 2), "0")
            Terceiro = 0
        End If

        ' 20 and 200 map to 0; 10, 50, 60 and 70 map to 1; 30 maps to 2; 40 maps to 3. Any other
        ' first part keeps 0.
        Select Case Primeiro
            Case 10
                Tipo = 1
            Case 20
                Tipo = 0
            Case 30
                Tipo = 2
            Case 40
                Tipo = 3
            Case 50
                Tipo = 1
            Case 60
                Tipo = 1
            Case 70
                Tipo = 1
            Case 200
                Tipo = 0
        End Select

        lstrSQL = "INSERT INTO `tmp_reclamacao` (`id_pri`, `id_seg`, `id_ter`, `descr_class_comercial`, "
        lstrSQL &= "                              `qtd_reclamacao_recebidas`, `qtd_reclamacao_concluidas`, `qtd_reclamacao_procedente`, `qtd_reclamacao_improcedente`, `qtde_consumidores`, "
        lstrSQL &= "                              `prazo_med_proced`, `valor_der`, `valor_fer`, `tipologia`) VALUES "
        ' Backslashes are doubled before quotes are escaped. In the reverse order, the backslash
        ' added before each quote would itself be doubled, and the quote would then end the SQL
        ' string literal.
        lstrSQL &= "(" & Primeiro & ", " & Segundo & ", " & Terceiro & ", '" & astrDsClasComercial.Replace("\", "\\").Replace("'", "\'") & "', "
        lstrSQL &= alngQtdRecebidas & ", " & alngQtdConcluidas & ", " & alngQtdProcedente & ", " & alngQtdImprocedentes & ", " & alngQtdConsumidores & ", "
        lstrSQL &= classPrincipal.SetDoubleMySql(adblPrazoMedioProcedente) & "," & classPrincipal.SetDoubleMySql(adblValorDer) & "," & classPrincipal.SetDoubleMySql(adblValorFer) & "," & Tipo
        lstrSQL &= ")"

        If classMySQL.Executar(lstrSQL, True, True, 0) Then

            lstrSQL = "INSERT INTO `tmp_estatistica` (`id_pri`, `id_seg`, `id_ter`, `descr_class_comercial`, `qtde_total`, "
            lstrSQL &= "                              `qtde_dentro_prazo`, `perc_dentro_prazo`, `qtde_forado_prazo`, `perc_forado_prazo`, `qtde_abertas`, `tipologia`) VALUES "
            ' qtde_total is the sum of the in-time, late and open counts; for example, 7 + 2 + 1
            ' gives 10. Both percentages are inserted as 0, and CalculaPercentualEstatistico fills
            ' them later.
            lstrSQL &= "(" & Primeiro & ", " & Segundo & ", " & Terceiro & ", '" & astrDsClasComercial.Replace("\", "\\").Replace("'", "\'") & "', " & alngQtdDentroPrazo + alngQtdForadoPrazo + alngQtdAbertas & ", "
            lstrSQL &= alngQtdDentroPrazo & ", " & 0 & ", " & alngQtdForadoPrazo & ", " & 0 & ", " & alngQtdAbertas & "," & Tipo
            lstrSQL &= ")"

            lblnRetorno = classMySQL.Executar(lstrSQL, True, True, 0)

        End If

        Return lblnRetorno

    End Function

    ''' <summary>
    ''' Fills both percentage columns of tmp_estatistica. Each row's in-time and late counts are
    ''' divided by the sum of qtde_total over all rows, not by the row's own total. A row with 30 in
    ''' time, when all rows total 120, gets 25.00. Zero counts keep 0, and no row is updated when
    ''' the grand total is 0.
    ''' </summary>
    Private Sub CalculaPercentualEstatistico()

        Dim lintIdE As Long = 0
        Dim llngQtdDentroPrazoE As Long = 0
        Dim llngQtdForaPrazoE As Long = 0
        Dim ldblPercDentroPrazoE As Double = 0.0
        Dim ldblPercForaPrazoE As Double = 0.0
        Dim llngQtdTotal As Long = 0

        Dim lstrSQL As String = ""

        Dim lrecDados As New ADODB.Recordset

        lstrSQL = "SELECT SUM(`qtde_total`) `qtde_total` "
        lstrSQL &= "  FROM `tmp_estatistica` "

        If classMySQL.Consultar(lstrSQL, lrecDados, True, True) Then
            With lrecDados
                If .State = ADODB.ObjectStateEnum.adStateOpen Then
                    If .RecordCount > 0 Then
                        llngQtdTotal = CLng(IIf(IsDBNull(.Fields("qtde_total").Value), 0, .Fields("qtde_total").Value))
                    End If
                    .Close()
                End If
            End With
        End If

        If (llngQtdTotal > 0) Then

            ' Atualiza Percentuais
            lstrSQL = "SELECT * "
            lstrSQL &= "  FROM `tmp_estatistica` "

            ' The same recordset is reopened after Close for the row scan, and each row is updated
            ' by its id while the scan is still open.
            If classMySQL.Consultar(lstrSQL, lrecDados, True, True) Then
                With lrecDados
                    If .State = ADODB.ObjectStateEnum.adStateOpen Then
                        If .RecordCount > 0 Then
                            Do While Not .EOF
                                lintIdE = CLng(IIf(IsDBNull(.Fields("id").Value), 0, .Fields("id").Value))
                                llngQtdDentroPrazoE = CLng(IIf(IsDBNull(.Fields("qtde_dentro_prazo").Value), 0, .Fields("qtde_dentro_prazo").Value))
                                llngQtdForaPrazoE = CLng(IIf(IsDBNull(.Fields("qtde_forado_prazo").Value), 0, .Fields("qtde_forado_prazo").Value))
                                ldblPercDentroPrazoE = 0.0
                                ldblPercForaPrazoE = 0.0
                                If (llngQtdDentroPrazoE > 0) Then
                                    ldblPercDentroPrazoE = modImpressaoFatwin.Arredondar(CDbl(llngQtdDentroPrazoE) / CDbl(llngQtdTotal) * 100, 2)
                                End If
                                If (llngQtdForaPrazoE > 0) Then
                                    ldblPercForaPrazoE = modImpressaoFatwin.Arredondar(CDbl(llngQtdForaPrazoE) / CDbl(llngQtdTotal) * 100, 2)
                                End If
                                lstrSQL = "UPDATE `tmp_estatistica` SET "
                                lstrSQL &= "       `perc_dentro_prazo` = " & classPrincipal.SetDoubleMySql(ldblPercDentroPrazoE) & ", "
                                lstrSQL &= "       `perc_forado_prazo` = " & classPrincipal.SetDoubleMySql(ldblPercForaPrazoE) & " "
                                lstrSQL &= " WHERE `id` = " & lintIdE
                                classMySQL.Executar(lstrSQL, True, True, 0)
                                .MoveNext()
                            Loop
                        End If
                        .Close()
                    End If
                End With
            End If

        End If

        lrecDados = Nothing

    End Sub

    ''' <summary>
    ''' Counts nf rows, in the database named by classPrincipal.strBD_FatWin, whose mesano_ref lies
    ''' between the yyyyMM forms of the two dates. A March 2024 reference period compares 202403 to
    ''' 202403. Returns 0 when the query fails or returns no row.
    ''' </summary>
    Private Function BuscaQtdeUc(ByVal adteIni As Date, ByVal adteFim As Date) As Long

        Dim llngRetorno As Long = 0
        Dim lrecDados As New ADODB.Recordset

        Dim lstrSQL As String

        lstrSQL = "SELECT COUNT(*) `qtde` "
        lstrSQL &= "  FROM `" & classPrincipal.strBD_FatWin & "`.`nf` "
        lstrSQL &= " WHERE `mesano_ref` BETWEEN " & Format(adteIni, "yyyyMM") & " AND " & Format(adteFim, "yyyyMM") & " "

        If classMySQL.Consultar(lstrSQL, lrecDados, True, True) Then
            With lrecDados
                If .State = ADODB.ObjectStateEnum.adStateOpen Then
                    If .RecordCount > 0 Then
                        llngRetorno = CLng(IIf(IsDBNull(.Fields("qtde").Value), 0, .Fields("qtde").Value))
                    End If
                    .Close()
                End If
            End With
        End If

        Return llngRetorno

    End Function

    ''' <summary>
    ''' Shows the two temporary tables in the grids in insertion order. The first column is frozen
    ''' and centred, the description column is left-aligned, and every numeric column is
    ''' right-aligned.
    ''' </summary>
    Private Sub CarregaGradeDados()

        Dim lstrSQL As String = ""
        Dim lrecDados As New ADODB.Recordset

        Dim lintCont As Integer = 0
        Dim lintAlinhamento As DataGridViewContentAlignment

        ' The code column is rebuilt from the numeric parts: the second and third parts are padded
        ' to two digits, and zero parts are omitted. So 10, 1, 2 gives 10.01.02, and 200, 0, 0
        ' gives 200. Der shows valor_der and Fer shows valor_fer, as Processar stored them.
        lstrSQL = "SELECT CONVERT(CONCAT(`id_pri`,IF(`id_seg`>0, CONCAT('.',LPAD(`id_seg`,2,'0')),''), IF(`id_ter`>0, CONCAT('.',LPAD(`id_ter`,2,'0')),'')) USING Latin1) `Código`, "
        lstrSQL &= "       `descr_class_comercial` `Descrição`, "
        lstrSQL &= "       `qtd_reclamacao_recebidas` `Recebidas`, "
        lstrSQL &= "       `qtd_reclamacao_concluidas` `Concluídas`, "
        lstrSQL &= "       `qtd_reclamacao_procedente` `Procedente`, "
        lstrSQL &= "       `qtd_reclamacao_improcedente` `Improcedente`, "
        lstrSQL &= "       `prazo_med_proced` `Média`, "
        lstrSQL &= "       `valor_der` `Der`, "
        lstrSQL &= "       `valor_fer` `Fer`, "
        lstrSQL &= "       `qtde_consumidores` `Qtd.U.C.` "
        lstrSQL &= "  FROM `tmp_reclamacao` "
        lstrSQL &= " ORDER BY `id` ASC"

        classMySQL.FillDataGrid(lstrSQL, Me.dtgResultado)

        With Me.dtgResultado
            .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells
            .Columns(0).Frozen = True
            For lintCont = 0 To .ColumnCount - 1
                If lintCont = 0 Then
                    lintAlinhamento = DataGridViewContentAlignment.MiddleCenter
                ElseIf lintCont = 1 Then
                    lintAlinhamento = DataGridViewContentAlignment.MiddleLeft
                ElseIf lintCont >= 2 Then
                    lintAlinhamento = DataGridViewContentAlignment.MiddleRight
                End If
                .Columns(lintCont).DefaultCellStyle.Alignment = lintAlinhamento
            Next
        End With

        lstrSQL = "SELECT CONVERT(CONCAT(`id_pri`,IF(`id_seg`>0, CONCAT('.',LPAD(`id_seg`,2,'0')),''), IF(`id_ter`>0, CONCAT('.',LPAD(`id_ter`,2,'0')),'')) USING Latin1) `Código`, "
        lstrSQL &= "       `descr_class_comercial` `Descrição`, "
        lstrSQL &= "       `qtde_total` `Total`, "
        lstrSQL &= "       `qtde_dentro_prazo` `Dentro Prazo`, "
        lstrSQL &= "       `perc_dentro_prazo` `P.D.P.`, "
        lstrSQL &= "       `qtde_forado_prazo` `Fora Prazo`, "
        lstrSQL &= "       `perc_forado_prazo` `P.F.P.`, "
        lstrSQL &= "       `qtde_abertas` `Abertas` "
        lstrSQL &= "  FROM `tmp_estatistica` "
        lstrSQL &= " ORDER BY `id` ASC"

        classMySQL.FillDataGrid(lstrSQL, Me.dtgEstatistica)

        With Me.dtgEstatistica
            .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells
            .Columns(0).Frozen = True
            For lintCont = 0 To .ColumnCount - 1
                If lintCont = 0 Then
                    lintAlinhamento = DataGridViewContentAlignment.MiddleCenter
                ElseIf lintCont = 1 Then
                    lintAlinhamento = DataGridViewContentAlignment.MiddleLeft
                ElseIf lintCont >= 2 Then
                    lintAlinhamento = DataGridViewContentAlignment.MiddleRight
                End If
                .Columns(lintCont).DefaultCellStyle.Alignment = lintAlinhamento
            Next
        End With

    End Sub

    ''' <summary>
    ''' Charts the received, concluded, procedente and improcedente totals for each first-level
    ''' group. The chart always has eight categories in lstrLabels order. Each group's sums go to
    ''' the slot matching its id_pri (40 goes to slot 3, for example), and groups without rows show
    ''' 0.
    ''' </summary>
    Private Sub MontaGraficos()

        Dim lstrSQL As String = ""
        Dim lrecDados As New ADODB.Recordset

        Dim lstrLabels() As String = {"10", "20", "30", "40", "50", "60", "70", "200"}
        Dim lintTipo As Long

        Dim lstrTipo As String = CStr(0)
        Dim lintPos As Integer = 0

        Dim llngVRec(7) As Long
        Dim llngVCon(7) As Long
        Dim llngVPro(7) As Long
        Dim llngVImp(7) As Long

        lstrSQL = "SELECT "
        lstrSQL &= "       `id_pri`, "
        lstrSQL &= "       SUM(`qtd_reclamacao_recebidas`) `qtdrec`, "
        lstrSQL &= "       SUM(`qtd_reclamacao_concluidas`) `qtdcon`, "
        lstrSQL &= "       SUM(`qtd_reclamacao_procedente`) `qtdpro`, "
        lstrSQL &= "       SUM(`qtd_reclamacao_improcedente`) `qtdimp` "
        lstrSQL &= "  FROM `tmp_reclamacao` "
        lstrSQL &= "GROUP BY `id_pri` "
        lstrSQL &= "ORDER BY `id_pri` ASC "

        If classMySQL.Consultar(lstrSQL, lrecDados, True, True) Then
            With lrecDados
                If .State = ADODB.ObjectStateEnum.adStateOpen Then
                    If .RecordCount > 0 Then
                        With Me.chtGrafico
                            ' The series are recreated on each run, so processing again replaces
                            ' the four series instead of adding more.
                            Me.chtGrafico.Series.Clear()
                            With .Series
                                .Add("Recebidas")
                                .Add("Concluidas")
                                .Add("Procedentes")
                                .Add("Improcedentes")
                            End With
                            For lintPos = 0 To 3
                                .Series(lintPos).ChartType = DataVisualization.Charting.SeriesChartType.Column
                            Next
                            With .ChartAreas(0)
                                .BackColor = Color.Transparent
                                .Area3DStyle.LightStyle = DataVisualization.Charting.LightStyle.Simplistic
                                .AxisY.Title = "Quantidades"
                                .AxisY.TitleFont = New System.Drawing.Font("Segoe UI", 8, Drawing.FontStyle.Bold)
                                .AxisY.TitleForeColor = Color.Blue
                                .AxisY.MajorGrid.LineColor = Color.Gray
                                .AxisY.MajorGrid.LineDashStyle = DataVisualization.Charting.ChartDashStyle.Dot
                                .AxisX.Title = "Tipos de Atendimentos"
                                .AxisX.TitleFont = New System.Drawing.Font("Segoe UI", 8, Drawing.FontStyle.Bold)
                                .AxisX.TitleForeColor = Color.Blue
                                .AxisX.MajorGrid.LineColor = Color.Gray
                                .AxisX.MajorGrid.LineDashStyle = DataVisualization.Charting.ChartDashStyle.Dot
                            End With
                            Me.chtGrafico.Palette = DataVisualization.Charting.ChartColorPalette.Fire
                            For lintPos = 0 To 3
                                Me.chtGrafico.Series(lintPos).Legend = Me.chtGrafico.Legends(0).Name
                                Me.chtGrafico.Series(lintPos).ChartArea = Me.chtGrafico.ChartAreas(0).Name
                                ' Colours are assigned per series after the palette, so yellow,
                                ' blue, green and red replace the palette colours for the four
                                ' series in order.
                                .Series(lintPos).Color = IIf(lintPos = 0, Color.Yellow, IIf(lintPos = 1, Color.Blue, IIf(lintPos = 2, Color.Green, Color.Red)))
                            Next
                        End With
                        Do While Not .EOF
                            lintTipo = CLng(IIf(IsDBNull(.Fields("id_pri").Value), 0, .Fields("id_pri").Value))
                            Select Case lintTipo
                                Case 10
                                    lintPos = 0
                                Case 20
                                    lintPos = 1
                                Case 30
                                    lintPos = 2
                                Case 40
                                    lintPos = 3
                                Case 50
                                    lintPos = 4
                                Case 60
                                    lintPos = 5
                                Case 70
                                    lintPos = 6
                                Case 200
                                    lintPos = 7
                            End Select
                            lstrTipo = CStr(classPrincipal.GetValorCampoTabela("descricao", "classificacao_comercial", "id = " & Format(lintTipo, "00") & " AND `id` NOT LIKE '%.%' ", "NENHUM", True, ""))
                            llngVRec(lintPos) = CLng(IIf(IsDBNull(.Fields("qtdrec").Value), 0, .Fields("qtdrec").Value))
                            llngVCon(lintPos) = CLng(IIf(IsDBNull(.Fields("qtdcon").Value), 0, .Fields("qtdcon").Value))
                            llngVPro(lintPos) = CLng(IIf(IsDBNull(.Fields("qtdpro").Value), 0, .Fields("qtdpro").Value))
                            llngVImp(lintPos) = CLng(IIf(IsDBNull(.Fields("qtdimp").Value), 0, .Fields("qtdimp").Value))
                            .MoveNext()
                        Loop
                        With Me.chtGrafico
                            ' DataBindXY pairs each label with the array value at the same index,
                            ' so the slot numbers chosen above must follow the order of
                            ' lstrLabels.
                            .Series(0).Points.DataBindXY(lstrLabels, llngVRec)
                            .Series(1).Points.DataBindXY(lstrLabels, llngVCon)
                            .Series(2).Points.DataBindXY(lstrLabels, llngVPro)
                            .Series(3).Points.DataBindXY(lstrLabels, llngVImp)
                            For lintPos = 0 To 3
                                .Series(lintPos).IsValueShownAsLabel = True
                                .Series(lintPos).Font = New System.Drawing.Font("Segoe UI", 8, Drawing.FontStyle.Regular)
                            Next
                            .ChartAreas(0).Area3DStyle.Enable3D = False
                        End With
                    End If
                    .Close()
                End If
            End With
        End If

        lrecDados = Nothing

    End Sub

    ''' <summary>
    ''' The classification list query depends on the selected source, so each change of source
    ''' reloads the list.
    ''' </summary>
    Private Sub rbtFiltroAnexoI_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbtFiltroAnexoI.CheckedChanged
        If rbtFiltroAnexoI.Checked Then
            CarregaListaTiposAtendimento()
        End If
    End Sub

    ''' <summary>
    ''' Ombudsman mode reloads the list and also rebuilds the classification tree with the same
    ''' ouvidoria flag filter.
    ''' </summary>
    Private Sub rbtFiltroOuvidoria_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbtFiltroOuvidoria.CheckedChanged
        If rbtFiltroOuvidoria.Checked Then
            CarregaListaTiposAtendimento()
            CarregaListaTiposAtendimentoTVW()
        End If
    End Sub

    ''' <summary>
    ''' Each period option enables only its own pickers. Processar and Imprimir read whichever
    ''' period option is checked at the time.
    ''' </summary>
    Private Sub rbtPeriodoReferencia_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbtPeriodoReferencia.CheckedChanged
        If Me.rbtPeriodoReferencia.Checked Then
            Me.dtpMesAno.Enabled = True
        End If
    End Sub

    Private Sub rbtPeriodoPeriodoFaixa_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbtPeriodoPeriodoFaixa.CheckedChanged
        If Me.rbtPeriodoPeriodoFaixa.Checked Then
            Me.dtpIni.Enabled = True
            Me.dtpFim.Enabled = True
        End If
    End Sub

    Private Sub tsbFechar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbFechar.Click
        Me.Close()
    End Sub

    Private Sub rbtAtendimentos_CheckedChanged(sender As Object, e As EventArgs) Handles rbtFiltroAtendimentos.CheckedChanged
        If Me.rbtFiltroAtendimentos.Checked Then
            CarregaListaTiposAtendimento()
        End If
    End Sub

#End Region

#Region "Gráfico"

    ''' <summary>
    ''' Grid lines are toggled directly on the chart area. The setting survives reprocessing because
    ''' MontaGraficos only sets the grid colour and dash style.
    ''' </summary>
    Private Sub chkGraficaLinhaVertical_CheckedChanged(sender As Object, e As EventArgs) Handles chkGraficoLinhaVertical.CheckedChanged
        With Me.chtGrafico.ChartAreas(0)
            .AxisX.MajorGrid.Enabled = Me.chkGraficoLinhaVertical.Checked
        End With
    End Sub

    Private Sub chkGraficaLinhaHorizontal_CheckedChanged(sender As Object, e As EventArgs) Handles chkGraficoLinhaHorizontal.CheckedChanged
        With Me.chtGrafico.ChartAreas(0)
            .AxisY.MajorGrid.Enabled = Me.chkGraficoLinhaHorizontal.Checked
        End With
    End Sub

#End Region

#Region "Imprimir"

    ''' <summary>
    ''' The wait form stays up while the report is loaded and until the viewer form has been shown.
    ''' </summary>
    Private Sub tsbImprimir_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbImprimir.Click
        Dim iFrm As New Apoio.UI.frmAguarde

        iFrm.Show(Me)

        Imprimir()

        iFrm.Close()
    End Sub

    Private Sub Imprimir()

        Dim lrepDados As New ReportDocument
        Dim lfrmVisualiza As New frmRelatorio

        Dim lstrRpt As String = ""
        Dim lstrTitulo As String = "Reclamações"
        Dim lblnExibeRel As Boolean = False

        Dim ldteDataIni As Date
        Dim ldteDataFim As Date

        Dim lstrSQL As String = ""

        Dim lrecDados As New ADODB.Recordset

        If Me.rbtPeriodoReferencia.Checked Then
            ' The 00:00:01 start time never shows, because the dates are printed in dd/MM/yyyy
            ' format without a time.
            ldteDataIni = New Date(Me.dtpMesAno.Value.Year, Me.dtpMesAno.Value.Month, 1, 0, 0, 1)
            ldteDataFim = Convert.ToDateTime(Format(DateSerial(Me.dtpMesAno.Value.Year, Me.dtpMesAno.Value.Month + 1, 0), "yyyy-MM-dd") & " 23:59:59")
        ElseIf Me.rbtPeriodoPeriodoFaixa.Checked Then
            ldteDataIni = New Date(Me.dtpIni.Value.Year, Me.dtpIni.Value.Month, Me.dtpIni.Value.Day, 0, 0, 1)
            ldteDataFim = New Date(Me.dtpFim.Value.Year, Me.dtpFim.Value.Month, Me.dtpFim.Value.Day, 23, 59, 59)
        End If

        If Me.rbtFiltroAnexoI.Checked Then
            lstrTitulo = "Relatório de Reclamações "
            lstrRpt = "relatorio_reclamacao.rpt"
            lstrSQL = "SELECT CONVERT(CONCAT(`id_pri`,IF(`id_seg`>0, CONCAT('.',LPAD(`id_seg`,2,'0')),''), IF(`id_ter`>0, CONCAT('.',LPAD(`id_ter`,2,'0')),''),' - ', `descr_class_comercial`) USING Latin1) `descr_class_comercial`, "
            lstrSQL &= "       `qtd_reclamacao_recebidas`, "
            lstrSQL &= "       `qtd_reclamacao_procedente`, "
            lstrSQL &= "       `prazo_med_proced`, "
            lstrSQL &= "       `qtd_reclamacao_improcedente`, "
            lstrSQL &= "       `valor_fer`, "
            lstrSQL &= "       `valor_der` "
            lstrSQL &= "  FROM `tmp_reclamacao` "
            lstrSQL &= " ORDER BY `id` ASC"
        ElseIf Me.rbtFiltroOuvidoria.Checked Or Me.rbtFiltroAtendimentos.Checked Then
            lstrTitulo = "Relatório de " & IIf(Me.rbtFiltroOuvidoria.Checked, "Ouvidoria", "Atendimentos") & " "
            lstrRpt = "relatorio_reclamacao_ouvidoria.rpt"
            lstrSQL = "SELECT `id`, CONVERT(CONCAT(`id_pri`,IF(`id_seg`>0, CONCAT('.',LPAD(`id_seg`,2,'0')),''), IF(`id_ter`>0, CONCAT('.',LPAD(`id_ter`,2,'0')),''),' - ', `descr_class_comercial`) USING Latin1) `descr_class_comercial`, "
            lstrSQL &= "       `qtd_reclamacao_recebidas`, "
            lstrSQL &= "       `qtd_reclamacao_concluidas`, "
            lstrSQL &= "       `qtd_reclamacao_procedente`, "
            lstrSQL &= "       `qtd_reclamacao_improcedente`, "
            lstrSQL &= "       `prazo_med_proced`, "
            lstrSQL &= "       `tipologia`"
            lstrSQL &= "  FROM `tmp_reclamacao` "
            lstrSQL &= " ORDER BY `id` ASC"
        End If

        If classMySQL.Consultar(lstrSQL, lrecDados, True, True) Then
            With lrecDados
                If .State = ADODB.ObjectStateEnum.adStateOpen Then
                    If .RecordCount > 0 Then
                        Try
                            ' A missing or unreadable report file is reported to the user, and no
                            ' viewer is shown.
                            lrepDados.Load(My.Application.Info.DirectoryPath & "\rel\" & lstrRpt)
                            lblnExibeRel = True
                        Catch
                            MsgBox("Não foi possível localizar o arquivo " & lstrRpt & "!", MsgBoxStyle.Critical, classPrincipal.strTituloMensagem)
                            lblnExibeRel = False
                        End Try
                        If lblnExibeRel Then
                            With lrepDados
                                .SetDataSource(lrecDados)
                                lfrmVisualiza.Text = "Relatório de " & lstrTitulo & " - Período: " & Format(ldteDataIni, "dd/MM/yyyy") & " até " & Format(ldteDataFim, "dd/MM/yyyy")
                                ' The header subreport cab_retrato.rpt gets its own data source,
                                ' built by classPrincipal.GetCabecalhoRelatorio from the title and
                                ' the period text.
                                .Subreports("cab_retrato.rpt").SetDataSource(classPrincipal.GetCabecalhoRelatorio(lstrTitulo, "Período: " & Format(ldteDataIni, "dd/MM/yyyy") & " até " & Format(ldteDataFim, "dd/MM/yyyy"), ""))
                            End With
                            lfrmVisualiza.cryRpt = lrepDados
                            lfrmVisualiza.Show(Me)
                        End If
                    Else
                        MsgBox("Sem registros para imprimir!", MsgBoxStyle.Exclamation, classPrincipal.strTituloMensagem)
                    End If
                    .Close()
                End If
            End With
        Else
            MsgBox("Erro ao consultar!", MsgBoxStyle.Critical, classPrincipal.strTituloMensagem)
        End If

        lrecDados = Nothing
        ' The report is disposed only when it was not handed to the viewer; after Show, the viewer
        ' form holds it through cryRpt.
        If Not lblnExibeRel Then lrepDados.Dispose()
        lrepDados = Nothing
        lfrmVisualiza = Nothing

    End Sub

#End Region

End Class

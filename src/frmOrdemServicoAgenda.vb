Imports ADODB
Imports Modulos.classPrincipal
Imports Modulos.classMySQL
Imports Modulos.UpperText
Imports System.Math

''' <summary>
''' Windows form that creates or edits the schedule row in `os_agenda` for one service order,
''' identified by protocol and sub-protocol, and attaches teams, loose collaborators, vehicles and
''' service notes to it in child tables keyed by the schedule id held in txtCodigoPrincipal. On load
''' it looks for an existing schedule for the order and, if found, loads it through
''' LocalizarAgendamento; otherwise it only shows the order data and its history. Every add button
''' first requires a saved schedule and offers to run SalvarAgendamento, because the child rows need
''' that id. Lookup forms call the public Localizar* methods back by name, so those names and
''' signatures must not change. The fields protocolo, sub_protocolo and ctrlDataHoraAgendamento are
''' shared by loading, saving and history writing.
''' </summary>
Public Class frmOrdemServicoAgenda

    ''' <summary>
    ''' Service order number, kept as text and concatenated unquoted into every SQL filter on the
    ''' order; LocalizarAgendamento overwrites it with the loaded schedule's protocol.
    ''' </summary>
    Dim protocolo As String = ""
    Dim sub_protocolo As Integer = 0

    ''' <summary>
    ''' Date and time of the schedule as last saved or loaded; SalvarAgendamento compares dtpData
    ''' with it so a "changed" history line is written only when the date really moves.
    ''' </summary>
    Dim ctrlDataHoraAgendamento As Date

    ''' <summary>
    ''' The order key must be stored here, before Load runs, because Load uses it to look for an
    ''' existing schedule.
    ''' </summary>
    Sub New(ByVal pProtocolo As String, ByVal pSubProtocolo As Integer)
        InitializeComponent()

        protocolo = pProtocolo
        sub_protocolo = pSubProtocolo
    End Sub

    ''' <summary>
    ''' Fills the read-only order panel from one `os` row; if the query fails or returns no row, the
    ''' fields are left as they were.
    ''' </summary>
    Private Sub LocalizarOS(ByVal id_protocolo As String, ByVal id_sub As Integer)
        Dim qrySql As String = ""
        Dim objRs As New Recordset

        ' The subquery pulls the description of the commercial classification into the same row,
        ' so no second lookup is needed.
        qrySql = "SELECT `data`, `id_class_comercial`, (SELECT `descricao` FROM `classificacao_comercial` WHERE `id` = `id_class_comercial`) AS `descricao_class_comercial`, `solicitante`, `descricao_motivo`, `prazo`, `ti`, `id_uc`, `id_reclamante`, `nome`, `historico` "
        qrySql &= "FROM `os` "
        qrySql &= "WHERE `id` = " & id_protocolo & " "
        qrySql &= "AND `id_sub` = " & id_sub & " "

        If Consultar(qrySql, objRs) Then
            If objRs.RecordCount > 0 Then
                txtCodigo.Text = id_protocolo
                txtSubCodigo.Text = id_sub
                txtDataSolicitacao.Text = Format(objRs.Fields("data").Value, "dd/MM/yyyy HH:mm:ss")
                txtCodigoComercial.Text = objRs.Fields("id_class_comercial").Value.ToString
                txtDescrCodComercial.Text = objRs.Fields("descricao_class_comercial").Value.ToString
                txtNomeSolicitante.Text = objRs.Fields("solicitante").Value.ToString
                txtMotivo.Text = objRs.Fields("descricao_motivo").Value.ToString
                ' An order points either to a consumer unit or to a claimant; the label and code
                ' box switch to whichever id is present, with the UC checked first.
                If Not IsDBNull(objRs.Fields("id_uc").Value) Then
                    lblVar.Text = "Código UC:"
                    txtCodigoVar.Text = objRs.Fields("id_uc").Value
                Else
                    'Reclamante
                    lblVar.Text = "Cód Recl.:"
                    txtCodigoVar.Text = objRs.Fields("id_reclamante").Value
                End If

                txtDescricaoVar.Text = objRs.Fields("nome").Value.ToString
                txtTI.Text = objRs.Fields("ti").Value.ToString
                ' A null deadline becomes an empty text box instead of raising an error on the
                ' assignment.
                txtPrazo.Text = IIf(Not IsDBNull(objRs.Fields("prazo").Value), objRs.Fields("prazo").Value, "")
                txtHistorico.Text = objRs.Fields("historico").Value.ToString

                ' The due date is the request date plus `prazo` days, e.g. 10/03/2024 14:00 with
                ' prazo 5 gives "15/03/2024"; a null, zero or negative deadline shows "<Sem
                ' prazo>".
                If Not IsDBNull(objRs.Fields("prazo").Value) Then
                    If objRs.Fields("prazo").Value > 0 Then
                        Dim dataSolicitacao As Date = objRs.Fields("data").Value
                        txtDataVencto.Text = Format(dataSolicitacao.AddDays(objRs.Fields("prazo").Value), "dd/MM/yyyy")
                    Else
                        txtDataVencto.Text = "<Sem prazo>"
                    End If
                Else
                    txtDataVencto.Text = "<Sem prazo>"
                End If

            End If
        End If

    End Sub

    ''' <summary>
    ''' When the owner is the order list form, its Pesquisar method is invoked late-bound by name so
    ''' the list shows the new schedule; renaming that method or form breaks this silently at run
    ''' time.
    ''' </summary>
    Private Sub frmOrdemServicoAgenda_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        If Not Owner Is Nothing Then
            Select Case Owner.Name
                Case "frmOrdemServico"
                    CallByName(Owner, "Pesquisar", CallType.Method)
                Case Else

            End Select

            Owner.BringToFront()
        End If

        ' The form disposes itself on close, so the instance cannot be shown again after closing.
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Keyboard shortcuts: Ctrl+S saves, Ctrl+E deletes, Ctrl+L opens the schedule search, Esc
    ''' closes; SuppressKeyPress stops the key from also reaching the focused control.
    ''' </summary>
    Private Sub frmOrdemServicoAgenda_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.Control Then
            Select Case e.KeyCode
                Case Windows.Forms.Keys.S
                    e.SuppressKeyPress = True
                    btSalvar.PerformClick()

                Case Windows.Forms.Keys.E
                    e.SuppressKeyPress = True
                    btExcluir.PerformClick()

                Case Windows.Forms.Keys.L
                    e.SuppressKeyPress = True
                    btPesquisar.PerformClick()
            End Select
        Else
            Select Case e.KeyCode
                Case Keys.Escape
                    e.SuppressKeyPress = True
                    btFechar.PerformClick()
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Decides whether this window edits an existing schedule or starts a new one for the order
    ''' passed to the constructor.
    ''' </summary>
    Private Sub frmOrdemServicoAgenda_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        Dim qrySql As String = ""
        Dim objRs As New Recordset


        ' Only the first matching schedule is used; the early Exit Sub skips the calls below
        ' because LocalizarAgendamento already runs LocalizarOS and ListarHistorico itself.
        qrySql = "SELECT `id` FROM `os_agenda` WHERE `protocolo` = " & protocolo & " AND `sub_protocolo` = " & sub_protocolo & " "
        If Consultar(qrySql, objRs) Then
            If objRs.RecordCount > 0 Then
                MsgBox("Já existe um agendamento cadastrado para esta OS!" & vbNewLine & vbNewLine & "Os dados do agendamento serão carregados agora.", MsgBoxStyle.Information)
                LocalizarAgendamento(objRs.Fields("id").Value)
                Exit Sub
            End If
        End If

        'Apresentar os dados da ordem de serviço
        LocalizarOS(protocolo, sub_protocolo)

        'Apresentar histórico da ordem de serviço
        ListarHistorico()

    End Sub

    ''' <summary>
    ''' Clears the team code and description and puts the cursor back on the code box.
    ''' </summary>
    Private Sub txtLimparEquipe_Click(sender As Object, e As System.EventArgs) Handles btLimparEquipe.Click
        txtCodigoEquipe.Clear()
        txtDescrEquipe.Clear()
        txtCodigoEquipe.Select()
    End Sub

    Private Sub btLimparColaborador_Click(sender As Object, e As System.EventArgs) Handles btLimparColaborador.Click
        txtCodigoColaborador.Clear()
        txtNomeColaborador.Clear()
        txtCodigoColaborador.Select()
    End Sub

    ''' <summary>
    ''' Public because the search form calls it by name (p2MetodoOrigem); the fields are cleared
    ''' first, so an unknown id leaves both empty. A found id is shown padded, e.g. 42 becomes
    ''' "00042".
    ''' </summary>
    Public Sub LocalizarEquipe(ByVal pIdEquipe As Integer)
        Dim qrySql As String = "select descricao from " & strBD_Veiculos & ".equipe where id = " & pIdEquipe
        Dim objRs As New Recordset

        txtCodigoEquipe.Clear()
        txtDescrEquipe.Clear()

        If Consultar(qrySql, objRs) Then
            If objRs.RecordCount > 0 Then
                ' The padded text still converts back to the same integer when txtCodigoEquipe is
                ' passed to AdicionaEquipe.
                txtCodigoEquipe.Text = Format(pIdEquipe, "00000")
                txtDescrEquipe.Text = objRs.Fields("descricao").Value.ToString
            End If
        End If

        txtCodigoEquipe.Select()
        txtCodigoEquipe.SelectAll()
    End Sub

    ''' <summary>
    ''' Same pattern as LocalizarEquipe for a collaborator; txtNomeColaborador filled here is the
    ''' name AdicionarColaborador later stores.
    ''' </summary>
    Public Sub LocalizarColaborador(ByVal pIdColaborador As Integer)
        Dim qrySql As String = "select nome from " & strBD_Veiculos & ".colaborador where id = " & pIdColaborador
        Dim objRs As New Recordset

        txtCodigoColaborador.Clear()
        txtNomeColaborador.Clear()

        If Consultar(qrySql, objRs) Then
            If objRs.RecordCount > 0 Then
                txtCodigoColaborador.Text = Format(pIdColaborador, "00000")
                txtNomeColaborador.Text = objRs.Fields("nome").Value.ToString
            End If
        End If

        txtCodigoColaborador.Select()
        txtCodigoColaborador.SelectAll()
    End Sub

    ''' <summary>
    ''' Only active vehicles are found here; the description is shown as "description (plate)" and
    ''' the call sign goes into txtIndicativo.
    ''' </summary>
    Public Sub LocalizarVeiculo(ByVal pIdVeiculo As Integer)
        Dim qrySql As String = "SELECT `placa`, `descricao`, `indicativo` FROM " & strBD_Veiculos & ".`veiculo` WHERE `ativo` = 1 AND `id` = " & pIdVeiculo
        Dim objRs As New Recordset

        txtCodigoVeiculo.Clear()
        txtDescricaoVeiculo.Clear()

        If Consultar(qrySql, objRs) Then
            If objRs.RecordCount > 0 Then
                txtCodigoVeiculo.Text = Format(pIdVeiculo, "00000")
                txtDescricaoVeiculo.Text = objRs.Fields("descricao").Value.ToString & " (" & objRs.Fields("placa").Value.ToString & ")"
                txtIndicativo.Text = objRs.Fields("indicativo").Value.ToString
            End If
        End If

        txtCodigoVeiculo.Select()
        txtCodigoVeiculo.SelectAll()
    End Sub

    ''' <summary>
    ''' Enter looks up the typed code (the text is converted implicitly to Integer); F3 opens the
    ''' search form instead.
    ''' </summary>
    Private Sub txtCodigoColaborador_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtCodigoColaborador.KeyDown
        If e.KeyCode = Keys.Enter And txtCodigoColaborador.Text.Length > 0 Then
            LocalizarColaborador(txtCodigoColaborador.Text)
        ElseIf e.KeyCode = Keys.F3 Then
            btPesqColaborador.PerformClick()
        End If
    End Sub

    Private Sub txtCodigoColaborador_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodigoColaborador.KeyPress
        SomenteInteger(e.KeyChar, txtCodigoColaborador)
    End Sub

    ''' <summary>
    ''' Opens the generic search form over the team table in the vehicle database, ordered by id;
    ''' when a row is chosen it calls LocalizarEquipe on this form by name. Shown non-modally with
    ''' this form as owner.
    ''' </summary>
    Private Sub btPesqEquipe_Click(sender As Object, e As EventArgs) Handles btPesqEquipe.Click
        Dim objPesq As New Apoio.UI.frmPesquisaSimples

        With objPesq
            .p1FormOrigem = Me
            .p2MetodoOrigem = "LocalizarEquipe"
            .p3Tabela = strBD_Veiculos & ".equipe"
            .p4CriterioOpcional = ""
            .p5OrdemListagem = "id"
            .p6Colunas = p6Equipe
            .p7ColunasLista = p7Equipe
            .p8ColunasFiltro = p8Equipe
            .p9RetornarResultado = True
            .Show(Me)
        End With
    End Sub

    ''' <summary>
    ''' F3 opens the team search; Enter with a code loads the team description.
    ''' </summary>
    Private Sub txtCodigoEquipe_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtCodigoEquipe.KeyDown
        If e.KeyCode = Keys.F3 Then
            btPesqEquipe.PerformClick()
        ElseIf e.KeyCode = Keys.Enter And txtCodigoEquipe.Text.Length > 0 Then
            LocalizarEquipe(txtCodigoEquipe.Text)
        End If
    End Sub

    Private Sub txtCodigoEquipe_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodigoEquipe.KeyPress
        SomenteInteger(e.KeyChar, txtCodigoEquipe)
    End Sub

    ''' <summary>
    ''' Same search setup as for teams, over the collaborator table and ordered by name, calling
    ''' back LocalizarColaborador.
    ''' </summary>
    Private Sub btPesqColaborador_Click_1(sender As Object, e As EventArgs) Handles btPesqColaborador.Click
        Dim objPesq As New Apoio.UI.frmPesquisaSimples

        With objPesq
            .p1FormOrigem = Me
            .p2MetodoOrigem = "LocalizarColaborador"
            .p3Tabela = strBD_Veiculos & ".colaborador"
            .p4CriterioOpcional = ""
            .p5OrdemListagem = "nome"
            .p6Colunas = p6Colaborador
            .p7ColunasLista = p7Colaborador
            .p8ColunasFiltro = p8Colaborador
            .p9RetornarResultado = True
            .Show(Me)
        End With
    End Sub

    ''' <summary>
    ''' Copies a team and its current members into `os_agenda_equipe` as denormalized rows (team
    ''' description and member name included), so later edits to the team do not change this
    ''' schedule. A team with no members is joined to nothing, returns no rows and is not added.
    ''' </summary>
    Private Sub AdicionaEquipe(ByVal id_equipe As Integer)
        Dim qrySql As String = ""
        Dim objRs As New Recordset
        Dim objTreeParent As New TreeNode
        Dim objTreeChild As New TreeNode

        qrySql = "SELECT e.id AS id, descricao, id_colaborador, nome "
        qrySql &= "FROM " & strBD_Veiculos & ".`equipe` AS `e`, " & strBD_Veiculos & ".`equipe_det` `d` "
        qrySql &= "WHERE `e`.`id` = `d`.`id_equipe` "
        qrySql &= "AND `e`.`id` = " & id_equipe & " "

        If Consultar(qrySql, objRs) Then
            If objRs.RecordCount > 0 Then
                ' Removing this team's existing rows first makes re-adding a team replace its
                ' member list instead of duplicating it.
                qrySql = "DELETE "
                qrySql &= "FROM `os_agenda_equipe` "
                qrySql &= "WHERE `id_os_agenda` = " & txtCodigoPrincipal.Text & " "
                qrySql &= "AND `id_equipe` = " & id_equipe & " "

                Executar(qrySql)

                ' One inserted row per member; a failure on one member is reported and the loop
                ' goes on with the next.
                Do While Not objRs.EOF
                    ' A member previously added as a loose collaborator (`id_equipe` = 0) is
                    ' removed so the person is not listed both loose and in the team.
                    qrySql = "DELETE "
                    qrySql &= "FROM `os_agenda_equipe` "
                    qrySql &= "WHERE `id_os_agenda` = " & txtCodigoPrincipal.Text & " "
                    qrySql &= "AND `id_equipe` = 0 "
                    qrySql &= "AND `id_colaborador` = " & objRs.Fields("id_colaborador").Value & " "

                    If Not Executar(qrySql) Then
                        MsgBox("Ocorreu um erro ao excluir possíveis colaboradores avulsos duplicados!", MsgBoxStyle.Critical)
                    End If

                    ' Team id, team description and member name are copied from the query row, so
                    ' the stored row does not depend on the team tables afterwards.
                    qrySql = "INSERT "
                    qrySql &= "INTO `os_agenda_equipe` SET "
                    qrySql &= "`id_os_agenda` = " & txtCodigoPrincipal.Text & ", "
                    qrySql &= "`id_equipe` = " & objRs.Fields("id").Value & ", "
                    qrySql &= "`descricao_equipe` = '" & SetStringMySql(objRs.Fields("descricao").Value.ToString) & "', "
                    qrySql &= "`id_colaborador` = " & objRs.Fields("id_colaborador").Value & ", "
                    qrySql &= "`nome_colaborador` = '" & SetStringMySql(objRs.Fields("nome").Value.ToString) & "' "

                    If Not Executar(qrySql) Then
                        MsgBox("Ocorreu um erro ao gravar o colaborador " & Format(objRs.Fields("id_colaborador").Value, "00000") & " - " & SetStringMySql(objRs.Fields("nome").Value.ToString) & "!", MsgBoxStyle.Critical)
                    End If

                    objRs.MoveNext()
                Loop

                ' Both lists are refreshed because the loop may have removed loose collaborator
                ' rows as well as adding team rows.
                ListarEquipes()
                ListarColaboradores()
                btLimparEquipe.PerformClick()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Adds a single collaborator not tied to a team; these rows are marked by `id_equipe` = 0,
    ''' which ListarColaboradores and btDelColaborador rely on.
    ''' </summary>
    Private Sub AdicionarColaborador(ByVal pIdColaborador As Integer)
        Dim qrySql As String = ""
        Dim objRs As New Recordset

        qrySql = "SELECT * "
        qrySql &= "FROM `os_agenda_equipe` "
        qrySql &= "WHERE `id_os_agenda` = " & txtCodigoPrincipal.Text & " "
        qrySql &= "AND `id_equipe` <> 0 "
        qrySql &= "AND `id_colaborador` = " & pIdColaborador & " "

        If Consultar(qrySql, objRs) Then
            If objRs.RecordCount > 0 Then
                ' A collaborator already inside a team of this schedule is refused; only the first
                ' matching team is named in the message.
                MsgBox("O colaborador selecionado já foi incluído na equipe " & Format(objRs.Fields("id_equipe").Value, "00000") & " - " & objRs.Fields("descricao_equipe").Value.ToString & "!", MsgBoxStyle.Exclamation)
                btLimparColaborador.PerformClick()
                Exit Sub
            End If
        End If

        ' Deleting an existing loose row for the same person before inserting keeps at most one
        ' loose row per collaborator per schedule.
        qrySql = "DELETE "
        qrySql &= "FROM `os_agenda_equipe` "
        qrySql &= "WHERE `id_os_agenda` = " & txtCodigoPrincipal.Text & " "
        qrySql &= "AND `id_equipe` = 0 "
        qrySql &= "AND `id_colaborador` = " & pIdColaborador & " "

        If Not Executar(qrySql) Then
            MsgBox("Ocorreu um erro ao excluir possíveis colaboradores avulsos duplicados!", MsgBoxStyle.Critical)
        End If

        qrySql = "INSERT "
        qrySql &= "INTO `os_agenda_equipe` SET "
        qrySql &= "`id_os_agenda` = " & txtCodigoPrincipal.Text & ", "
        qrySql &= "`id_equipe` = 0, "
        qrySql &= "`descricao_equipe` = '', "
        qrySql &= "`id_colaborador` = " & pIdColaborador & ", "
        ' The stored name is whatever txtNomeColaborador holds at this moment, normally filled by
        ' LocalizarColaborador, not a fresh read from the collaborator table.
        qrySql &= "`nome_colaborador` = '" & SetStringMySql(txtNomeColaborador.Text) & "' "

        If Executar(qrySql) Then
            ListarColaboradores()
            btLimparColaborador.PerformClick()
        Else
            MsgBox("Ocorreu um erro ao gravar o colaborador " & Format(pIdColaborador, "00000") & " - " & txtNomeColaborador.Text & "!", MsgBoxStyle.Critical)
        End If


    End Sub

    ''' <summary>
    ''' Child rows need the schedule id, so an unsaved schedule must be saved first; declining the
    ''' prompt or a failed save cancels the add.
    ''' </summary>
    Private Sub btAddEquipe_Click(sender As Object, e As EventArgs) Handles btAddEquipe.Click
        If txtCodigoPrincipal.Text = "" Then
            If MsgBox("Para adicionar equipes o agendamento precisa ser salvo!" & vbNewLine & vbNewLine & "Deseja salvar o agendamento agora?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                If Not SalvarAgendamento() Then
                    Exit Sub
                End If
            Else
                Exit Sub
            End If
        End If
        If txtCodigoEquipe.Text <> "" Then
            AdicionaEquipe(txtCodigoEquipe.Text)
        End If
    End Sub

    ''' <summary>
    ''' Inserts or updates the schedule row and returns True on success; on success it also writes
    ''' order history, reloads the history list and copies the date to the order. Callers use the
    ''' result to decide whether to go on adding children.
    ''' </summary>
    Private Function SalvarAgendamento() As Boolean
        Dim qrySql As String = ""

        ' Leaving early returns the Boolean default False, so the add buttons stop as if the save
        ' had failed.
        If txtTempo.Text = "" Then
            MsgBox("Por favor, digite o tempo estimado para o atendimento!", MsgBoxStyle.Exclamation)
            txtTempo.Select()
            Exit Function
        End If

        ' An empty txtCodigoPrincipal means no schedule row exists yet, so this decides between
        ' INSERT and UPDATE; the same SET list serves both.
        If txtCodigoPrincipal.Text = "" Then
            qrySql = "INSERT INTO `os_agenda` SET "
        Else
            qrySql &= "UPDATE `os_agenda` SET "
        End If
        qrySql &= "`protocolo` = " & txtCodigo.Text & ", "
        qrySql &= "`sub_protocolo` = " & txtSubCodigo.Text & ", "
        ' dtpData is formatted as yyyy-MM-dd HH:mm:ss, the literal form MySQL accepts for a
        ' DATETIME column.
        qrySql &= "`data_hora` = '" & Format(dtpData.Value, "yyyy-MM-dd HH:mm:ss") & "', "
        qrySql &= "`tempo` = " & SetDoubleMySql(txtTempo.Text) & " "

        If txtCodigoPrincipal.Text <> "" Then
            qrySql &= "WHERE `id` = " & txtCodigoPrincipal.Text & " "
        End If

        If Executar(qrySql) Then
            ' The order's UC, consumer and claimant ids are read here only to pass them to the
            ' history record.
            Dim id_uc As Integer = GetValorCampoTabela("`id_uc`", "`os`", "`id` = " & protocolo & " AND `id_sub` = " & sub_protocolo)
            Dim id_consumidor As Integer = GetValorCampoTabela("`id_consumidor`", "`os`", "`id` = " & protocolo & " AND `id_sub` = " & sub_protocolo)
            Dim id_reclamante As Integer = GetValorCampoTabela("`id_reclamante`", "`os`", "`id` = " & protocolo & " AND `id_sub` = " & sub_protocolo)

            If txtCodigoPrincipal.Text = "" Then
                ' The new schedule id is shown padded, e.g. 7 becomes "00007"; from here on the
                ' form is in edit mode and the add buttons no longer ask to save.
                txtCodigoPrincipal.Text = Format(GetLastInsertID("`os_agenda`"), "00000")
                ctrlDataHoraAgendamento = dtpData.Value

                GravarHistoricoOs("SERVIÇO AGENDADO PARA O DIA " & Format(dtpData.Value, "dd/MM/yyyy") & " ÀS " & Format(dtpData.Value, "HH:mm:ss") & " - PROTOCOLO " & protocolo & "-" & sub_protocolo, id_uc, id_consumidor, id_reclamante, protocolo.ToString, sub_protocolo)
            Else
                ' Example: loaded at 10:00, user changes to 14:00 and saves: one "changed" history
                ' line is written and the control value becomes 14:00, so saving again without a
                ' change writes nothing more.
                If dtpData.Value <> ctrlDataHoraAgendamento Then
                    GravarHistoricoOs("AGENDAMENTO DO SERVIÇO ALTERADO PARA O DIA " & Format(dtpData.Value, "dd/MM/yyyy") & " ÀS " & Format(dtpData.Value, "HH:mm:ss") & " - PROTOCOLO " & protocolo & "-" & sub_protocolo, id_uc, id_consumidor, id_reclamante, protocolo.ToString, sub_protocolo)
                    ctrlDataHoraAgendamento = dtpData.Value
                End If
            End If

            'Apresentar histórico da ordem de serviço
            ListarHistorico()

            ' The order itself also keeps the scheduled date in `data_agendamento`, written on
            ' every successful save.
            qrySql = "UPDATE `os` SET "
            qrySql &= "`data_agendamento` = '" & Format(dtpData.Value, "yyyy-MM-dd HH:mm:ss") & "' "
            qrySql &= "WHERE `id` = " & protocolo & " "
            qrySql &= "AND `id_sub` = " & sub_protocolo & " "
            If Not Executar(qrySql) Then
                MsgBox("Ocorreu um erro ao atualizar a data de agendamento na ordem de serviço!", MsgBoxStyle.Exclamation)
            End If

            ' True is returned even when the order update above failed; that failure only shows a
            ' warning.
            Return True
        Else
            MsgBox("Ocorreu um erro ao gravar o agendamento!", MsgBoxStyle.Critical)
            Return False
        End If
    End Function

    Private Sub btAddColaborador_Click(sender As Object, e As EventArgs) Handles btAddColaborador.Click
        If txtCodigoPrincipal.Text = "" Then
            If MsgBox("Para adicionar colaboradores o agendamento precisa ser salvo!" & vbNewLine & vbNewLine & "Deseja salvar o agendamento agora?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                If Not SalvarAgendamento() Then
                    Exit Sub
                End If
            Else
                Exit Sub
            End If
        End If

        If txtCodigoColaborador.Text <> "" Then
            AdicionarColaborador(txtCodigoColaborador.Text)
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the team tree: one root node per team, keyed by id_equipe, with one child per
    ''' member name. The root key becomes the node Name that btDelEquipe uses in its delete.
    ''' </summary>
    Private Sub ListarEquipes()
        Dim qrySql As String = ""
        Dim objRs As New Recordset
        Dim objTreeParent As New TreeNode
        Dim objTreeChild As New TreeNode

        tvEquipe.Nodes.Clear()

        qrySql = "SELECT `id_equipe`, `descricao_equipe`, `id_colaborador`, `nome_colaborador` "
        qrySql &= "FROM `os_agenda_equipe` "
        qrySql &= "WHERE `id_os_agenda` = " & txtCodigoPrincipal.Text & " "
        qrySql &= "AND `id_equipe` <> 0 "

        If Consultar(qrySql, objRs) Then
            Do While Not objRs.EOF
                ' The key lookup creates the root only on a team's first row, so rows of one team
                ' need not arrive together for members to land under the right root.
                If Not tvEquipe.Nodes.ContainsKey(objRs.Fields("id_equipe").Value.ToString) Then
                    objTreeParent.ImageIndex = 0
                    objTreeParent.Text = objRs.Fields("descricao_equipe").Value.ToString
                    tvEquipe.Nodes.Add(objRs.Fields("id_equipe").Value.ToString, objTreeParent.Text)
                End If

                objTreeChild.ImageIndex = 1
                objTreeChild.Text = objRs.Fields("nome_colaborador").Value.ToString
                ' Child nodes get an empty key; deletion therefore always works through the
                ' parent's key.
                tvEquipe.Nodes(objRs.Fields("id_equipe").Value.ToString).Nodes.Add("", objTreeChild.Text)

                objRs.MoveNext()
            Loop
        End If
    End Sub

    ''' <summary>
    ''' Lists only loose collaborators (`id_equipe` = 0); the padded code in the first column is
    ''' what btDelColaborador puts back into its delete.
    ''' </summary>
    Private Sub ListarColaboradores()
        Dim qrySql As String = ""
        Dim objRs As New Recordset

        lvColaborador.Items.Clear()

        qrySql = "SELECT `id_colaborador`, `nome_colaborador` "
        qrySql &= "FROM `os_agenda_equipe` "
        qrySql &= "WHERE `id_os_agenda` = " & txtCodigoPrincipal.Text & " "
        qrySql &= "AND `id_equipe` = 0 "

        If Consultar(qrySql, objRs) Then
            Do While Not objRs.EOF
                lvColaborador.Items.Add(Format(objRs.Fields("id_colaborador").Value, "00000"))
                lvColaborador.Items(lvColaborador.Items.Count - 1).SubItems.Add(objRs.Fields("nome_colaborador").Value.ToString)

                objRs.MoveNext()
            Loop

        End If
    End Sub

    ''' <summary>
    ''' Fills the vehicle list from the copies stored with the schedule; the padded id in the first
    ''' column is read back by btDelVeiculo.
    ''' </summary>
    Private Sub ListarVeiculos()
        Dim qrySql As String = ""
        Dim objRs As New Recordset

        lvVeiculos.Items.Clear()

        qrySql = "SELECT `id_veiculo`, `descricao`, `placa`, `indicativo` "
        qrySql &= "FROM `os_agenda_veiculo` "
        qrySql &= "WHERE `id_os_agenda` = " & txtCodigoPrincipal.Text & " "

        If Consultar(qrySql, objRs) Then
            Do While Not objRs.EOF
                lvVeiculos.Items.Add(Format(objRs.Fields("id_veiculo").Value, "00000"))
                lvVeiculos.Items(lvVeiculos.Items.Count - 1).SubItems.Add(objRs.Fields("placa").Value.ToString)
                lvVeiculos.Items(lvVeiculos.Items.Count - 1).SubItems.Add(objRs.Fields("descricao").Value.ToString)
                lvVeiculos.Items(lvVeiculos.Items.Count - 1).SubItems.Add(objRs.Fields("indicativo").Value.ToString)

                objRs.MoveNext()
            Loop

        End If
    End Sub

    ''' <summary>
    ''' Notes are listed newest first; the first column holds the raw note id that btDelNotaServico
    ''' deletes by.
    ''' </summary>
    Private Sub ListarNotasServico()
        Dim qrySql As String = ""
        Dim objRs As New Recordset

        lvNotasServico.Items.Clear()

        qrySql = "SELECT `id`, `data_hora`, `descricao` "
        qrySql &= "FROM `os_agenda_notas` "
        qrySql &= "WHERE `id_os_agenda` = " & txtCodigoPrincipal.Text & " "
        qrySql &= "ORDER BY `data_hora` DESC "

        If Consultar(qrySql, objRs) Then
            Do While Not objRs.EOF
                lvNotasServico.Items.Add(objRs.Fields("id").Value)
                lvNotasServico.Items(lvNotasServico.Items.Count - 1).SubItems.Add(Format(objRs.Fields("data_hora").Value, "dd/MM/yyyy"))
                lvNotasServico.Items(lvNotasServico.Items.Count - 1).SubItems.Add(Format(objRs.Fields("data_hora").Value, "HH:mm:ss"))
                lvNotasServico.Items(lvNotasServico.Items.Count - 1).SubItems.Add(objRs.Fields("descricao").Value.ToString)
                objRs.MoveNext()
            Loop

        End If
    End Sub

    ''' <summary>
    ''' Filters `os_historico` only by `id_atendimento` equal to txtCodigo, with no sub-protocol
    ''' condition, and lists newest entries first.
    ''' </summary>
    Private Sub ListarHistorico()
        Dim qrySql As String = ""
        Dim objRs As New Recordset

        lvHistorico.Items.Clear()

        qrySql = "SELECT `data`, `historico` "
        qrySql &= "FROM `os_historico` "
        qrySql &= "WHERE `id_atendimento` = " & txtCodigo.Text & " "
        qrySql &= "ORDER BY `data` DESC "

        If Consultar(qrySql, objRs) Then
            Do While Not objRs.EOF
                lvHistorico.Items.Add(Format(objRs.Fields("data").Value, "dd/MM/yyyy")) 'Data
                lvHistorico.Items(lvHistorico.Items.Count - 1).SubItems.Add(Format(objRs.Fields("data").Value, "HH:mm:ss"))
                lvHistorico.Items(lvHistorico.Items.Count - 1).SubItems.Add(objRs.Fields("historico").Value.ToString)
                objRs.MoveNext()
            Loop

        End If
    End Sub

    ''' <summary>
    ''' Closing raises FormClosed, which refreshes the owner and disposes this form.
    ''' </summary>
    Private Sub btFechar_Click(sender As Object, e As EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

    Private Sub btSalvar_Click(sender As Object, e As EventArgs) Handles btSalvar.Click
        If SalvarAgendamento() Then
            MsgBox("Agendamento gravado com sucesso!", MsgBoxStyle.Information)
        End If

    End Sub

    ''' <summary>
    ''' The schedule search calls LocalizarAgendamento on this form by name when a row is picked.
    ''' </summary>
    Private Sub btPesquisar_Click(sender As Object, e As EventArgs) Handles btPesquisar.Click
        modPesquisa.PesquisarAgendamento(Me, "LocalizarAgendamento")
    End Sub

    ''' <summary>
    ''' Public because the schedule search calls it by name. It clears the whole form, loads one
    ''' schedule and replaces the order key fields with that schedule's, so later saves and history
    ''' go to the loaded order. If the query succeeds with no rows the form stays cleared without a
    ''' message; the message appears only when the query call fails.
    ''' </summary>
    Public Sub LocalizarAgendamento(ByVal pIdAgendamento As Integer)
        Dim qrySql As String = ""
        Dim objRs As New Recordset

        LimparForm(Me)

        qrySql = "SELECT * "
        qrySql &= "FROM `os_agenda` "
        qrySql &= "WHERE `id` = " & pIdAgendamento & " "

        If Consultar(qrySql, objRs) Then
            If objRs.RecordCount > 0 Then
                ' The control date is taken from the stored value, so the first save after loading
                ' writes history only if the user moved the date.
                ctrlDataHoraAgendamento = objRs.Fields("data_hora").Value

                txtCodigoPrincipal.Text = pIdAgendamento
                protocolo = objRs.Fields("protocolo").Value.ToString
                sub_protocolo = CInt(objRs.Fields("sub_protocolo").Value)
                dtpData.Value = objRs.Fields("data_hora").Value
                txtTempo.Text = objRs.Fields("tempo").Value
                ' LocalizarOS fills txtCodigo, which ListarHistorico below needs, so it must run
                ' before the list refreshes.
                LocalizarOS(objRs.Fields("protocolo").Value, objRs.Fields("sub_protocolo").Value)

                ListarEquipes()
                ListarColaboradores()
                ListarVeiculos()
                ListarNotasServico()
                ListarHistorico()
            End If
        Else
            MsgBox("Agendamento não localizado!", MsgBoxStyle.Exclamation)
        End If
    End Sub

    ''' <summary>
    ''' Deletes every row of one team from this schedule; selecting a member node removes that
    ''' member's whole team, not just the person.
    ''' </summary>
    Private Sub btDelEquipe_Click(sender As Object, e As EventArgs) Handles btDelEquipe.Click
        Dim qrySql As String = ""

        If txtCodigoPrincipal.Text = "" Then
            Exit Sub
        End If

        If tvEquipe.Nodes.Count > 0 Then
            ' With no node selected, SelectedNode is Nothing and the resulting exception is caught
            ' and ignored, so the click does nothing.
            Try

                ' Level 0 is a team root, whose Name is the team id; any deeper node is a member,
                ' whose parent carries the id.
                If tvEquipe.SelectedNode.Level = 0 Then
                    qrySql = "DELETE FROM `os_agenda_equipe` WHERE `id_os_agenda` = " & txtCodigoPrincipal.Text & " AND `id_equipe` = " & tvEquipe.SelectedNode.Name & " "
                    If Executar(qrySql) Then
                        tvEquipe.SelectedNode.Remove()
                    Else
                        MsgBox("Ocorreu um erro ao remover a equipe selecionada!", MsgBoxStyle.Exclamation)
                    End If
                Else
                    qrySql = "DELETE FROM `os_agenda_equipe` WHERE `id_os_agenda` = " & txtCodigoPrincipal.Text & " AND `id_equipe` = " & tvEquipe.SelectedNode.Parent.Name & " "
                    If Executar(qrySql) Then
                        tvEquipe.SelectedNode.Parent.Remove()
                    Else
                        MsgBox("Ocorreu um erro ao remover a equipe selecionada!", MsgBoxStyle.Exclamation)
                    End If
                End If

            Catch ex As Exception

            End Try
        End If
    End Sub

    ''' <summary>
    ''' Only a loose collaborator row is removed; team members are removed through the team tree.
    ''' </summary>
    Private Sub btDelColaborador_Click(sender As Object, e As EventArgs) Handles btDelColaborador.Click
        Dim qrySql As String = ""

        If txtCodigoPrincipal.Text = "" Then
            Exit Sub
        End If

        If lvColaborador.SelectedItems.Count = 1 Then
            qrySql = "DELETE FROM `os_agenda_equipe` WHERE `id_os_agenda` = " & txtCodigoPrincipal.Text & " AND `id_equipe` = 0 AND `id_colaborador` = " & lvColaborador.SelectedItems(0).SubItems(0).Text & " "

            If Executar(qrySql) Then
                ListarColaboradores()
            Else
                MsgBox("Ocorreu um erro ao excluir o colaborador selecionado!", MsgBoxStyle.Exclamation)
            End If

        End If
    End Sub

    ''' <summary>
    ''' Removes the selected vehicle from this schedule by the id in the list's first column, then
    ''' reloads the list.
    ''' </summary>
    Private Sub btDelVeiculo_Click(sender As Object, e As EventArgs) Handles btDelVeiculo.Click
        Dim qrySql As String = ""

        If txtCodigoPrincipal.Text = "" Then
            Exit Sub
        End If

        If lvVeiculos.SelectedItems.Count = 1 Then
            qrySql = "DELETE FROM `os_agenda_veiculo` WHERE `id_os_agenda` = " & txtCodigoPrincipal.Text & " AND `id_veiculo` = " & lvVeiculos.SelectedItems(0).SubItems(0).Text & " "

            If Executar(qrySql) Then
                ListarVeiculos()
            Else
                MsgBox("Ocorreu um erro ao excluir o veiculo selecionado!", MsgBoxStyle.Exclamation)
            End If

        End If
    End Sub

    Private Sub btLimparVeiculo_Click(sender As Object, e As EventArgs) Handles btLimparVeiculo.Click
        txtCodigoVeiculo.Clear()
        txtDescricaoVeiculo.Clear()
        txtIndicativo.Clear()
        txtCodigoVeiculo.Select()
    End Sub

    ''' <summary>
    ''' The vehicle search is limited to active vehicles, matching the filter in LocalizarVeiculo.
    ''' </summary>
    Private Sub btPesqVeiculo_Click(sender As Object, e As EventArgs) Handles btPesqVeiculo.Click
        modPesquisa.PesquisarVeiculo(Me, "LocalizarVeiculo", "`ativo` = 1")
    End Sub

    ''' <summary>
    ''' Same save-first rule as for teams and collaborators, since vehicle rows are keyed by the
    ''' schedule id.
    ''' </summary>
    Private Sub btAddVeiculo_Click(sender As Object, e As EventArgs) Handles btAddVeiculo.Click
        If txtCodigoPrincipal.Text = "" Then
            If MsgBox("Para adicionar colaboradores o agendamento precisa ser salvo!" & vbNewLine & vbNewLine & "Deseja salvar o agendamento agora?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                If Not SalvarAgendamento() Then
                    Exit Sub
                End If
            Else
                Exit Sub
            End If
        End If

        If txtCodigoVeiculo.Text <> "" Then
            AdicionarVeiculo(txtCodigoVeiculo.Text)
        End If

    End Sub

    ''' <summary>
    ''' Replaces the schedule's copy of one vehicle: the existing row is deleted, then description,
    ''' plate and call sign are read again and inserted. This read has no `ativo` filter. If the
    ''' vehicle id has no row, the delete has still happened and nothing is inserted.
    ''' </summary>
    Private Sub AdicionarVeiculo(ByVal pIdVeiculo As Integer)
        Dim qrySql As String = ""
        Dim objRs As New Recordset

        qrySql = "DELETE "
        qrySql &= "FROM `os_agenda_veiculo` "
        qrySql &= "WHERE `id_os_agenda` = " & txtCodigoPrincipal.Text & " "
        qrySql &= "AND `id_veiculo` = " & pIdVeiculo & " "

        If Not Executar(qrySql) Then
            MsgBox("Ocorreu um erro ao excluir possíveis veículos avulsos!", MsgBoxStyle.Critical)
        End If

        qrySql = "SELECT `descricao`, `placa`, `indicativo` "
        qrySql &= "FROM " & strBD_Veiculos & ".`veiculo` "
        qrySql &= "WHERE `id` = " & pIdVeiculo & " "

        If Consultar(qrySql, objRs) Then
            If objRs.RecordCount > 0 Then
                qrySql = "INSERT "
                qrySql &= "INTO `os_agenda_veiculo` SET "
                qrySql &= "`id_os_agenda` = " & txtCodigoPrincipal.Text & ", "
                qrySql &= "`id_veiculo` = " & pIdVeiculo & ", "
                ' Stored values are trimmed so the list shows them without padding spaces.
                qrySql &= "`descricao` = '" & SetStringMySql(objRs.Fields("descricao").Value.ToString).Trim & "', "
                qrySql &= "`placa` = '" & SetStringMySql(objRs.Fields("placa").Value.ToString).Trim & "', "
                qrySql &= "`indicativo` = '" & SetStringMySql(objRs.Fields("indicativo").Value.ToString.Trim) & "' "

                If Executar(qrySql) Then
                    ListarVeiculos()
                    btLimparVeiculo.PerformClick()
                Else
                    MsgBox("Ocorreu um erro ao gravar o veículo " & Format(pIdVeiculo, "00000") & " - " & objRs.Fields("descricao").Value.ToString & "!", MsgBoxStyle.Critical)
                End If

            End If
        End If

    End Sub

    ''' <summary>
    ''' F3 opens the vehicle search; Enter with a code loads the vehicle's details.
    ''' </summary>
    Private Sub txtCodigoVeiculo_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCodigoVeiculo.KeyDown
        If e.KeyCode = Keys.F3 Then
            btPesqVeiculo.PerformClick()
        ElseIf e.KeyCode = Keys.Enter And txtCodigoVeiculo.Text.Length > 0 Then
            LocalizarVeiculo(txtCodigoVeiculo.Text)
        End If
    End Sub

    Private Sub txtCodigoVeiculo_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCodigoVeiculo.KeyPress
        SomenteInteger(e.KeyChar, txtCodigoVeiculo)
    End Sub

    ''' <summary>
    ''' A note also needs a saved schedule; an empty note is ignored, and the timestamp comes from
    ''' GetDataHoraMySQL rather than from dtpData.
    ''' </summary>
    Private Sub btAddNotaServico_Click(sender As Object, e As EventArgs) Handles btAddNotaServico.Click
        If txtCodigoPrincipal.Text = "" Then
            If MsgBox("Para adicionar notas de serviço o agendamento precisa ser salvo!" & vbNewLine & vbNewLine & "Deseja salvar o agendamento agora?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                If Not SalvarAgendamento() Then
                    Exit Sub
                End If
            Else
                Exit Sub
            End If
        End If

        If txtNotaServico.Text <> "" Then
            Dim qrySql As String = ""

            qrySql = "INSERT "
            qrySql &= "INTO `os_agenda_notas` SET "
            qrySql &= "`id_os_agenda` = " & txtCodigoPrincipal.Text & ", "
            qrySql &= "`descricao` = '" & SetStringMySql(txtNotaServico.Text) & "', "
            ' The note timestamp uses the same yyyy-MM-dd HH:mm:ss literal as the schedule date.
            qrySql &= "`data_hora` = '" & Format(GetDataHoraMySQL, "yyyy-MM-dd HH:mm:ss") & "' "

            If Executar(qrySql) Then
                ListarNotasServico()
                txtNotaServico.Clear()
                txtNotaServico.Select()
            Else
                MsgBox("Ocorreu um erro ao inserir a nota de serviço!", MsgBoxStyle.Exclamation)
            End If

        End If
    End Sub

    ''' <summary>
    ''' Needs no saved-schedule check, because the note is deleted by its own id taken from the
    ''' list's first column.
    ''' </summary>
    Private Sub btDelNotaServico_Click(sender As Object, e As EventArgs) Handles btDelNotaServico.Click
        Dim qrySql As String

        If lvNotasServico.SelectedItems.Count = 1 Then
            qrySql = "DELETE FROM `os_agenda_notas` WHERE `id` = " & lvNotasServico.SelectedItems(0).SubItems(0).Text & " "

            If Executar(qrySql) Then
                ListarNotasServico()
            Else
                MsgBox("Ocorreu um erro ao excluir a nota de serviço selecionada!", MsgBoxStyle.Exclamation)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Selecting all on focus lets a typed value replace the formatted one.
    ''' </summary>
    Private Sub txtTempo_GotFocus(sender As Object, e As EventArgs) Handles txtTempo.GotFocus
        txtTempo.SelectAll()
    End Sub

    Private Sub txtTempo_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtTempo.KeyPress
        SomenteDouble(e.KeyChar, txtTempo)
    End Sub

    ''' <summary>
    ''' Reformats the estimated time on leaving the box: with an invariant-style culture 1234.567
    ''' becomes "1,234.57" and 3 becomes "3"; the parse and format both follow the current culture.
    ''' </summary>
    Private Sub txtTempo_LostFocus(sender As Object, e As EventArgs) Handles txtTempo.LostFocus
        If txtTempo.Text <> "" Then
            txtTempo.Text = Format(Convert.ToDouble(txtTempo.Text), "###,###,##0.##")
        End If
    End Sub

    ''' <summary>
    ''' Handles the Excluir button. The schedule row is deleted first and a failure stops there; the
    ''' team, note and vehicle deletes then run with their results ignored. Only txtCodigoPrincipal
    ''' is cleared, so the other fields remain and the next save inserts a new schedule.
    ''' </summary>
    Private Sub btCancelar_Click(sender As Object, e As EventArgs) Handles btExcluir.Click
        Dim qrySql As String

        If txtCodigoPrincipal.Text <> "" Then
            If MsgBox("Tem certeza de que deseja excluir o agendamento selecionado?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                qrySql = "DELETE FROM os_agenda WHERE id = " & txtCodigoPrincipal.Text
                If Not Executar(qrySql) Then
                    MsgBox("Ocorreu um erro ao excluir o agendamento!", MsgBoxStyle.Critical)
                    Exit Sub
                End If

                qrySql = "DELETE FROM os_agenda_equipe WHERE id_os_agenda = " & txtCodigoPrincipal.Text
                Executar(qrySql)

                qrySql = "DELETE FROM os_agenda_notas WHERE id_os_agenda = " & txtCodigoPrincipal.Text
                Executar(qrySql)

                qrySql = "DELETE FROM os_agenda_veiculo WHERE id_os_agenda = " & txtCodigoPrincipal.Text
                Executar(qrySql)

                MsgBox("Agendamento excluído!", MsgBoxStyle.Information)
                txtCodigoPrincipal.Clear()
            End If
        End If
    End Sub
End Class

Imports ADODB
Imports Modulos
Imports Modulos.classPrincipal
Imports Modulos.classMySQL

''' <summary>
''' A Windows Forms dialog for concluding or rejecting one service order, identified by a protocol
''' and sub-protocol, through ADODB queries on MySQL. On load it reads the order from `os` and fills
''' the text boxes. When the order has a consumer unit with a meter, it also loads the meter data
''' and the last billed reading. It lists the order's history and the active collaborators, checking
''' those already linked to the order's vehicle movements. ConcluirOs runs several checks, then
''' updates `os`. On rejection it stores a reason; on approval it rewrites `os_conclusao`, marks the
''' unit `uc` as situation 'C', and writes audit, history and collaborator rows. Closing the form
''' asks an owner named frmOrdemServico to run Pesquisar again.
''' </summary>
Public Class frmOrdemServicoConclusaoSuspensaoInadimplemcia
    ''' <summary>
    ''' Concatenated unquoted into the WHERE clauses on `os` and `os_agenda` and into the inserts,
    ''' so it has to hold a numeric id.
    ''' </summary>
    Private protocolo As String = ""
    Private sub_protocolo As Integer = 0
    ''' <summary>
    ''' When True, collaborators are not listed on load, not required at conclusion and not
    ''' inserted. Only the three-argument constructor can set it.
    ''' </summary>
    Private concluir_sem_colaboradores As Boolean = False
    ''' <summary>
    ''' Public so the caller can read the outcome. It becomes True only at the end of a successful
    ''' approval; a rejection leaves it False even though `os` was updated.
    ''' </summary>
    Public concluiu As Boolean = False
    ''' <summary>
    ''' Set to True only by LocalizarOS when the order row has a non-null id_uc. ConcluirOs refuses
    ''' approval while it is False.
    ''' </summary>
    Private possuiUc As Boolean = False

    ''' <summary>
    ''' This constructor leaves concluir_sem_colaboradores False, so collaborators are loaded and
    ''' their selection is checked on conclusion.
    ''' </summary>
    Public Sub New(ByVal pProtocolo As String, ByVal pSubProtocolo As Integer)

        ' Esta chamada é exigida pelo Windows Form Designer.
        InitializeComponent()

        ' Adicione qualquer inicialização depois da chamada InitializeComponent().
        protocolo = pProtocolo
        sub_protocolo = pSubProtocolo

    End Sub
    ''' <summary>
    ''' Same as the two-argument constructor, but lets the caller skip every collaborator step by
    ''' passing True.
    ''' </summary>
    Public Sub New(ByVal pProtocolo As String, ByVal pSubProtocolo As Integer, ByVal sem_colaboradores As Boolean)

        ' Esta chamada é exigida pelo Windows Form Designer.
        InitializeComponent()

        ' Adicione qualquer inicialização depois da chamada InitializeComponent().
        protocolo = pProtocolo
        sub_protocolo = pSubProtocolo
        concluir_sem_colaboradores = sem_colaboradores
    End Sub

    ''' <summary>
    ''' Runs for every way of closing: btFechar, Escape, or the Me.Close at the end of ConcluirOs.
    ''' </summary>
    Private Sub frmOrdemServicoConclusaoSuspensaoInadimplemcia_FormClosed(sender As System.Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        If Me.Owner IsNot Nothing Then

            ' The owner is matched by form name and Pesquisar is called late-bound through
            ' CallByName. Any other owner is only brought to the front.
            Select Case Me.Owner.Name

                Case "frmOrdemServico"

                    CallByName(Me.Owner, "Pesquisar", CallType.Method)

            End Select

            Me.Owner.BringToFront()

        End If

        MyBase.Dispose()
    End Sub

    Private Sub frmOrdemServicoConclusaoSuspensaoInadimplemcia_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        ' Escape goes through Close, so FormClosed still refreshes the owner.
        If e.KeyCode = Keys.Escape Then Me.Close()

    End Sub

    Private Sub frmOrdemServicoConclusaoSuspensaoInadimplemcia_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load

        MetodosLoad()

    End Sub

    ''' <summary>
    ''' Order matters. LocalizarOS writes txtCodigo and txtSubCodigo, and ListarHistorico and
    ''' LocalizarColaboradores read those boxes rather than the fields.
    ''' </summary>
    Public Sub MetodosLoad()

        LocalizarOS(protocolo, sub_protocolo)
        ListarHistorico()

        If Not concluir_sem_colaboradores Then

            LocalizarColaboradores()

        End If

        ' Presets the conclusion date picker from BuscaUltimaDesalocacaoOS. ConcluirOs saves that
        ' value unless the user changes it.
        dtpDataConclusao.Value = BuscaUltimaDesalocacaoOS(protocolo, sub_protocolo)

    End Sub

    ''' <summary>
    ''' Works in two passes. First it collects the collaborator ids recorded on the order's vehicle
    ''' movements, then it lists every active collaborator and checks those whose id was collected.
    ''' </summary>
    Private Sub LocalizarColaboradores()
        Dim SQL As String = String.Empty
        Dim rst As New ADODB.Recordset
        Dim intColaboradores() As Integer = {}
        Dim indice As Integer = 0
        Dim lvwItem As New ListViewItem
        Dim texto As String = String.Empty
        Dim enc_col As Boolean = False
        Dim nome_col As String = String.Empty

        lvColaborador.Items.Clear()

        Try
            Dim texto_nome As String

            ' Joins the movement details to `movto_veiculo_os` and filters by the protocol text
            ' boxes, which LocalizarOS must already have filled.
            SQL = "SELECT `id_colaborador` " & _
                " FROM " & strBD_Veiculos & ".`movto_veiculo_det` `d`, " & strBD_Veiculos & ".`movto_veiculo_os` `o` " & _
                " WHERE `d`.`id_movto_veiculo` = `o`.`id_movto_veiculo` " & _
                "   AND `protocolo` = " & txtCodigo.Text & _
                "   AND `sub_protocolo` =" & txtSubCodigo.Text

            If Consultar(SQL, rst, True, True) Then

                With rst

                    If .State = ADODB.ObjectStateEnum.adStateOpen Then

                        If .RecordCount > 0 Then

                            ' The array is sized from RecordCount, one slot per movement row. A
                            ' null id_colaborador is stored as 0, and the same collaborator can
                            ' appear more than once.
                            ReDim intColaboradores(.RecordCount - 1)

                            Do While Not .EOF

                                intColaboradores(indice) = IIf(IsDBNull(.Fields("id_colaborador").Value), 0, .Fields("id_colaborador").Value)
                                indice = indice + 1
                                .MoveNext()

                            Loop

                        End If

                        .Close()

                    End If

                End With

            End If

            ' The second query reuses the same Recordset, which the first pass closed after
            ' reading it.
            SQL = "SELECT `id`, `nome` FROM " & strBD_Veiculos & ".`colaborador` WHERE `ativo` = 1 ORDER BY `nome`"

            If Consultar(SQL, rst, True, True) Then

                With rst

                    If .State = ADODB.ObjectStateEnum.adStateOpen Then

                        If .RecordCount > 0 Then

                            Do While Not .EOF

                                enc_col = False

                                ' Pads the id to five digits, for example 12 becomes "00012". This
                                ' text is the item's first column and goes back as id_colaborador
                                ' in ConcluirOs.
                                texto = Format(IIf(IsDBNull(.Fields("id").Value), 0, .Fields("id").Value), "00000")
                                nome_col = IIf(IsDBNull(.Fields("nome").Value), "", .Fields("nome").Value)

                                texto_nome = texto & "-" & nome_col

                                If intColaboradores.Count > 0 Then

                                    ' indice is reused as the loop variable now that the array is
                                    ' filled.
                                    For Each indice In intColaboradores

                                        ' Compares an Integer with the padded string. VB converts
                                        ' the string to a number, so 12 matches "00012".
                                        If indice = texto Then

                                            enc_col = True

                                            Exit For

                                        End If

                                    Next

                                End If

                                With Me.lvColaborador

                                    ' The two branches differ only in the Checked value given to
                                    ' the new row.
                                    If enc_col Then

                                        .Items.Add(texto)
                                        .Items(.Items.Count - 1).SubItems.Add(nome_col)
                                        .Items(.Items.Count - 1).Checked = True

                                    Else

                                        .Items.Add(texto)
                                        .Items(.Items.Count - 1).SubItems.Add(nome_col)
                                        .Items(.Items.Count - 1).Checked = False

                                    End If

                                End With

                                .MoveNext()

                            Loop

                        End If

                        .Close()

                    End If

                End With

            End If

        Catch ex As Exception

            MessageBox.Show("Erro na consulta" & vbNewLine & ex.Message, strTituloMensagem, MessageBoxButtons.OK, MessageBoxIcon.Error)

        Finally

            ' The Recordset is released in Finally, because each .Close above only runs when the
            ' recordset was opened.
            rst = Nothing

        End Try

    End Sub

    ''' <summary>
    ''' Reads one `os` row by id and id_sub. A subquery brings the unit's meter id along. If no row
    ''' is found, no box is changed and possuiUc stays False.
    ''' </summary>
    Private Sub LocalizarOS(ByVal id_protocolo As String, ByVal id_sub As Integer)
        Dim SQL As String = String.Empty
        Dim rst As New ADODB.Recordset
        Dim dataVencto As Date

        Try

            SQL = "SELECT " & _
                "  `data`, `id_class_comercial`, `descr_class_comercial`, `id_uc`, `solicitante`, `descricao_motivo`, `prazo`, `ti`, `id_reclamante`, `nome`, `historico`, " & _
                "(SELECT `uc`.`id_medidor` FROM `uc` WHERE `uc`.`id` = `os`.`id_uc`) `id_medidor` " & _
                "  FROM `os` WHERE `id` = " & id_protocolo & _
                "   AND `id_sub` = " & id_sub

            If Consultar(SQL, rst, True, True) Then

                With rst

                    If .State = ADODB.ObjectStateEnum.adStateOpen Then

                        If .RecordCount > 0 Then

                            ' The code boxes are filled only when the order exists. Later queries
                            ' and the conclusion statements read them instead of the fields.
                            txtCodigo.Text = id_protocolo
                            txtSubCodigo.Text = id_sub

                            ' The date is written as dd/MM/yyyy HH:mm:ss. ConcluirOs later parses
                            ' this text back to check the conclusion date.
                            txtDataSolicitacao.Text = Format(IIf(IsDBNull(.Fields("data").Value), Nothing, .Fields("data").Value), "dd/MM/yyyy HH:mm:ss")

                            txtCodigoComercial.Text = IIf(IsDBNull(.Fields("id_class_comercial").Value), "", .Fields("id_class_comercial").Value)
                            txtDescrCodComercial.Text = IIf(IsDBNull(.Fields("descr_class_comercial").Value), "", .Fields("descr_class_comercial").Value)
                            txtNomeSolicitante.Text = IIf(IsDBNull(.Fields("solicitante").Value), "", .Fields("solicitante").Value)
                            txtMotivo.Text = IIf(IsDBNull(.Fields("descricao_motivo").Value), "", .Fields("descricao_motivo").Value)

                            ' id_uc decides what txtCodigoVar holds: the unit code, or the
                            ' complainant code when there is no unit. ConcluirOs uses txtCodigoVar
                            ' as a `uc` id.
                            If Not IsDBNull(.Fields("id_uc").Value) Then

                                possuiUc = True
                                lblVar.Text = "Código UC:"
                                txtCodigoVar.Text = IIf(IsDBNull(.Fields("id_uc").Value), 0, .Fields("id_uc").Value)

                            Else

                                lblVar.Text = "Cód Recl.:"
                                txtCodigoVar.Text = IIf(IsDBNull(.Fields("id_reclamante").Value), 0, .Fields("id_reclamante").Value)

                            End If

                            txtDescricaoVar.Text = IIf(IsDBNull(.Fields("nome").Value), "", .Fields("nome").Value)

                            ' Defaults used for nulls: TI "U" and prazo "0".
                            txtTI.Text = IIf(IsDBNull(.Fields("ti").Value), "U", .Fields("ti").Value)

                            txtPrazo.Text = IIf(IsDBNull(.Fields("prazo").Value), "0", .Fields("prazo").Value)

                            txtHistorico.Text = IIf(IsDBNull(.Fields("historico").Value), "", .Fields("historico").Value)

                            ' The prazo is a number of days added to the request date. For
                            ' example, prazo "5" on a request of day D gives D + 5. A prazo of 0
                            ' or a non-numeric prazo shows "<Sem prazo>".
                            If CDbl(IIf(IsNumeric(txtPrazo.Text), txtPrazo.Text, 0)) > 0 Then

                                dataVencto = CDate(IIf(IsDate(txtDataSolicitacao.Text), txtDataSolicitacao.Text, Now))

                                txtDataVencto.Text = Format(dataVencto.AddDays(IIf(IsNumeric(txtPrazo.Text), txtPrazo.Text, 0)), "dd/MM/yyyy")

                            Else

                                txtDataVencto.Text = "<Sem prazo>"

                            End If

                            ' The meter and the last billed reading are loaded only when both the
                            ' unit and its meter exist. Otherwise the meter boxes stay empty, and
                            ' ConcluirOs neither requires a reading nor writes meter columns.
                            If Not IsDBNull(.Fields("id_uc").Value) And Not IsDBNull(.Fields("id_medidor").Value) Then

                                LocalizarMedidor(IIf(IsDBNull(.Fields("id_medidor").Value), 0, .Fields("id_medidor").Value))
                                Busca_Ultima_Leitura_Faturada(.Fields("id_uc").Value)

                            End If

                        End If

                        .Close()

                    End If

                End With

            End If

        Catch ex As Exception

            MessageBox.Show("Erro na consulta" & vbNewLine & ex.Message, strTituloMensagem, MessageBoxButtons.OK, MessageBoxIcon.Error)

        Finally

            rst = Nothing

        End Try

    End Sub

    '
    ' Ultima Leitura Faturada
    '
    Private Sub Busca_Ultima_Leitura_Faturada(ByVal pIdUC As Double)

        ' Fills txtUltLeitFat with the last billed reading of one unit, read from the billing
        ' database.
        Dim SQL As String
        Dim RST As New ADODB.Recordset

        Try

            SQL = ""
            ' COALESCE prefers ultleit and falls back to ult_leit_kwh_fp. The LEFT JOIN keeps the
            ' `uc` row when no billing row matches, and the null result then shows "0".
            SQL &= " SELECT COALESCE(`uc_faturamento`.`ultleit`, `uc_faturamento`.`ult_leit_kwh_fp`) AS `ultima_leitura` " & vbNewLine
            ' Backticks are stripped from the configured database names before they are quoted
            ' again, so a name already quoted is not quoted twice.
            SQL &= " FROM `" & strBD_FatD.Replace("`", "") & "`.`uc` " & vbNewLine
            SQL &= " LEFT JOIN `" & strBD_Faturamento.Replace("`", "") & "`.`uc_faturamento` ON `uc`.`unid_id_fatwin` = `uc_faturamento`.`id` " & vbNewLine
            SQL &= " WHERE `uc`.`id` = " & pIdUC & "; "

            If Consultar(SQL, RST, True, True) Then

                With RST

                    If .State = ADODB.ObjectStateEnum.adStateOpen Then

                        If .RecordCount > 0 Then

                            txtUltLeitFat.Text = IIf(IsDBNull(.Fields("ultima_leitura").Value), "0", .Fields("ultima_leitura").Value)

                        End If

                        .Close()

                    End If

                End With

            End If

        Catch ex As Exception
            MessageBox.Show("Erro na consulta" & vbNewLine & ex.Message, strTituloMensagem, MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            RST = Nothing
        End Try

    End Sub

    '
    ' Validar Código Infomado para o Medidor
    '
    Private Sub LocalizarMedidor(ByVal pIdMedidor As Double)
        ' Loads the meter's description, seals and constant into the form. txtCodigoMedidor is
        ' filled only when the meter row exists, and ConcluirOs tests that box to decide whether a
        ' reading is required.
        Dim SQL As String = String.Empty
        Dim rst As New ADODB.Recordset

        Try

            SQL = "SELECT " & _
                "  `descricao_fabricante`, `modelo`, `numero`, `numero_digitos`, `descricao_tipo_medidor`, `descricao_tensao`, `descricao_corrente`, `const_kwh`, `ultima_leitura_kwh`, `lacre_medidor`, `lacre_caixa`, `outros_lacres` " & _
                " FROM `" & strBD_Medicao.Replace("`", "") & "`.`medidor` WHERE `id` = " & pIdMedidor

            If Consultar(SQL, rst, True, True) Then

                With rst

                    If .State = ADODB.ObjectStateEnum.adStateOpen Then

                        If .RecordCount > 0 Then
                            txtCodigoMedidor.Text = pIdMedidor
                            txtMarca.Text = IIf(IsDBNull(.Fields("descricao_fabricante").Value), "", .Fields("descricao_fabricante").Value)
                            txtModelo.Text = IIf(IsDBNull(.Fields("modelo").Value), "", .Fields("modelo").Value)
                            txtNrMedidor.Text = IIf(IsDBNull(.Fields("numero").Value), "", .Fields("numero").Value)
                            txtNrDigitos.Text = IIf(IsDBNull(.Fields("numero_digitos").Value), "", .Fields("numero_digitos").Value)
                            txtTipoMedidor.Text = IIf(IsDBNull(.Fields("descricao_tipo_medidor").Value), "", .Fields("descricao_tipo_medidor").Value)
                            txtTensao.Text = IIf(IsDBNull(.Fields("descricao_tensao").Value), "", .Fields("descricao_tensao").Value)
                            txtCorrente.Text = IIf(IsDBNull(.Fields("descricao_corrente").Value), "", .Fields("descricao_corrente").Value)
                            txtConstante.Text = IIf(IsDBNull(.Fields("const_kwh").Value), "", .Fields("const_kwh").Value)
                            txtLacreMedidor.Text = IIf(IsDBNull(.Fields("lacre_medidor").Value), "", .Fields("lacre_medidor").Value)
                            txtLacreCaixa.Text = IIf(IsDBNull(.Fields("lacre_caixa").Value), "", .Fields("lacre_caixa").Value)
                            txtOutrosLacres.Text = IIf(IsDBNull(.Fields("outros_lacres").Value), "", .Fields("outros_lacres").Value)

                        End If

                        .Close()

                    End If

                End With

            End If

        Catch ex As Exception

            MessageBox.Show("Erro na consulta" & vbNewLine & ex.Message, strTituloMensagem, MessageBoxButtons.OK, MessageBoxIcon.Error)

        Finally

            rst = Nothing

        End Try

    End Sub

    ''' <summary>
    ''' Finds the agenda entry of this protocol and sub-protocol, then lists its notes newest first.
    ''' When the lookup gives 0, the list is left empty.
    ''' </summary>
    Private Sub ListarNotasServico()
        Dim SQL As String = String.Empty
        Dim rst As New ADODB.Recordset
        Dim id_os_agenda As Integer = 0

        lvNotasServico.Items.Clear()

        Dim id As Double = 0
        Dim dataNota As Date = Nothing
        Dim nota As String = String.Empty

        Try

            ' Uses the fields rather than the text boxes. The fourth argument, 0, is the value
            ' treated as "no agenda".
            id_os_agenda = GetValorCampoTabela("`id`", "`os_agenda`", "`protocolo` = " & protocolo & " AND `sub_protocolo` = " & sub_protocolo, 0, True, "")

            If id_os_agenda > 0 Then

                SQL = "SELECT `id`, `data_hora`, `descricao` " & _
                    "  FROM `os_agenda_notas` " & _
                    " WHERE `id_os_agenda` = " & id_os_agenda & " " & _
                    " ORDER BY `data_hora` DESC "

                If Consultar(SQL, rst, True, True) Then

                    With rst

                        If .State = ADODB.ObjectStateEnum.adStateOpen Then

                            If .RecordCount > 0 Then

                                Do While Not .EOF

                                    id = IIf(IsDBNull(.Fields("id").Value), 0, .Fields("id").Value)

                                    ' A null timestamp is shown as the current time. The date and
                                    ' time go into separate columns.
                                    dataNota = IIf(IsDBNull(.Fields("data_hora").Value), Now, .Fields("data_hora").Value)
                                    nota = IIf(IsDBNull(.Fields("descricao").Value), "", .Fields("descricao").Value)

                                    With lvNotasServico

                                        .Items.Add(id)

                                        .Items(.Items.Count - 1).SubItems.Add(Format(dataNota, "dd/MM/yyyy"))
                                        .Items(.Items.Count - 1).SubItems.Add(Format(dataNota, "HH:mm:ss"))
                                        .Items(.Items.Count - 1).SubItems.Add(nota)

                                    End With

                                    rst.MoveNext()

                                Loop

                            End If

                            .Close()

                        End If

                    End With

                End If

            End If

        Catch ex As Exception

            MessageBox.Show("Erro na consulta" & vbNewLine & ex.Message, strTituloMensagem, MessageBoxButtons.OK, MessageBoxIcon.Error)

        Finally

            rst = Nothing

        End Try

    End Sub

    ''' <summary>
    ''' Lists the history entries newest first. It filters only by the protocol in txtCodigo, not by
    ''' sub-protocol.
    ''' </summary>
    Private Sub ListarHistorico()
        Dim SQL As String = String.Empty
        Dim rst As New ADODB.Recordset
        Dim dataNota As Date = Nothing
        Dim nota As String = String.Empty

        lvHistorico.Items.Clear()

        Try

            SQL = "SELECT `data`, `historico` FROM `os_historico` WHERE `id_atendimento` = " & txtCodigo.Text & " ORDER BY `data` DESC "

            If Consultar(SQL, rst, True, True) Then

                With rst

                    If .State = ADODB.ObjectStateEnum.adStateOpen Then

                        If .RecordCount > 0 Then

                            Do While Not .EOF

                                dataNota = IIf(IsDBNull(.Fields("data").Value), Now, .Fields("data").Value)
                                nota = IIf(IsDBNull(.Fields("historico").Value), "", .Fields("historico").Value)

                                ' The date becomes the item text, and the time and the history
                                ' text become its subitems.
                                lvHistorico.Items.Add(Format(dataNota, "dd/MM/yyyy"))

                                With lvHistorico

                                    .Items(.Items.Count - 1).SubItems.Add(Format(dataNota, "HH:mm:ss"))
                                    .Items(.Items.Count - 1).SubItems.Add(nota)

                                End With

                                rst.MoveNext()

                            Loop

                        End If

                        .Close()

                    End If

                End With

            End If

        Catch ex As Exception

            MessageBox.Show("Erro na consulta" & vbNewLine & ex.Message, strTituloMensagem, MessageBoxButtons.OK, MessageBoxIcon.Error)

        Finally

            rst = Nothing

        End Try

    End Sub

    Private Sub btFechar_Click(sender As System.Object, e As System.EventArgs) Handles btFechar.Click

        Me.Close()

    End Sub

    Private Sub btConcluir_Click(sender As System.Object, e As System.EventArgs) Handles btConcluir.Click

        ConcluirOs(True)

    End Sub

    Private Sub btReprovar_Click(sender As System.Object, e As System.EventArgs) Handles btReprovar.Click

        ConcluirOs(False)

    End Sub

    ''' <summary>
    ''' Confirms, validates, then updates `os`. Every check that fails returns before anything is
    ''' written. After the update, the approved and rejected paths write different tables, and the
    ''' form closes once the update has been attempted.
    ''' </summary>
    Private Sub ConcluirOs(ByVal aprovada As Boolean)

        Dim SQL As String = String.Empty
        Dim texto As String = String.Empty
        Dim Dr As DialogResult
        Dim id_ramal As Double = 0

        ' The confirmation shows the exact date and time that will be saved. Answering No aborts
        ' before any validation.
        Dr = MessageBox.Show("Tem certeza que deseja " & IIf(aprovada, "concluir", "reprovar") & " esta Ordem de Serviço com a data de " & dtpDataConclusao.Value.ToString("dd/MM/yyyy : HH:mm:ss"), "Confirmação de Importação", MessageBoxButtons.YesNo, MessageBoxIcon.Question)

        If Dr = Windows.Forms.DialogResult.No Then

            Exit Sub

        End If

        ' A reading is required only when approving and a meter was loaded. Rejection never asks
        ' for it.
        If txtCodigoMedidor.Text.Trim <> "" And txtMedidorLeitura.Text.Trim.Length <= 0 And aprovada Then

            MsgBox("É necessário informar a leitura atual do medidor.", MsgBoxStyle.Exclamation, "Informação requerida")
            txtMedidorLeitura.Focus()
            Exit Sub

        End If

        ' Having no checked collaborator only warns, and the user may continue. The check is
        ' skipped entirely in the no-collaborator mode.
        If lvColaborador.CheckedItems.Count < 1 And Not concluir_sem_colaboradores Then

            If MsgBox("Nenhum colocaborador foi selecionado para a conclusão." & vbNewLine & vbNewLine & "Deseja salvar mesmo assim?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Atenção.") = MsgBoxResult.No Then

                Exit Sub

            End If

        End If

        ' Approval needs a consumer unit, because the approved path updates `uc` by txtCodigoVar.
        ' Rejection is allowed without one.
        If aprovada And Not possuiUc Then

            MsgBox("Esta OS não possui unidade consumidora e não pode ser concluída.", MsgBoxStyle.Exclamation, "Atenção")
            Exit Sub

        End If

        ' Parses the text written by LocalizarOS. The conclusion must not be earlier than the
        ' request; an equal time passes.
        If dtpDataConclusao.Value < Convert.ToDateTime(txtDataSolicitacao.Text) Then

            MsgBox("A data e hora de conclusão deve ser maior do que a data e hora de abertura da OS!", MsgBoxStyle.Exclamation, "Atenção")
            Exit Sub


        Else

            ' Reads id_ramal before the update so it can be copied into `os_conclusao` on
            ' approval.
            id_ramal = GetValorCampoTabela("id_ramal", "uc", "id=" & txtCodigoVar.Text, 0, True, "")

            ' Both paths set status 'Concluída'. Only status_sub tells approval from rejection.
            SQL = "UPDATE `os` SET " & _
                " `data_conclusao` = '" & Format(dtpDataConclusao.Value, "yyyy-MM-dd HH:mm:ss") & "', `status` = 'Concluída'"

            If aprovada Then

                SQL &= ", `status_sub` = 'Aprovada'"

            Else

                ' MySQL assigns single-table UPDATE columns left to right, so data_reprovacao
                ' receives the new data_conclusao set earlier in the same statement.
                SQL &= ", `data_reprovacao` = `data_conclusao`, `status_sub` = 'Reprovada' "

            End If

            SQL &= "WHERE `id` = " & protocolo & " AND `id_sub` = " & sub_protocolo & " "

            ' If this update fails, nothing else is written and an error is shown. The form still
            ' closes below.
            If Executar(SQL, True, True, 0) Then

                If Not aprovada Then

                    ' A blank or cancelled reason is stored as a fixed placeholder. A failed
                    ' insert is only reported, and the `os` update stays in place.
                    texto = InputBox("Por favor, digite o motivo da reprovação:", "Motivo da Reprovação", "", -1, -1)

                    If texto.Trim.Length = 0 Then

                        texto = "<MOTIVO NÃO INFORMADO>"

                    End If

                    SQL = "INSERT INTO `os_reprovacao` SET  " & _
                        " `protocolo` = " & protocolo & ", " & _
                        "`sub_protocolo` = " & sub_protocolo & ", " & _
                        "`motivo` = '" & SetStringMySql(texto, False) & "', " & _
                        "`data_hora` = '" & SetDateMySql(dtpDataConclusao.Value, True) & "', " & _
                        "`data_hora_usuario` = CURRENT_TIMESTAMP() , `id_usuario` = " & usuario.id

                    If Not Executar(SQL, True, True, 0) Then

                        MsgBox("Ocorreu um erro ao gravar o motivo da reprovação!", MsgBoxStyle.Exclamation)

                    End If

                Else

                    ' Deleting first means concluding the same order again leaves one
                    ' `os_conclusao` row instead of adding a second.
                    dbConnection.Execute("DELETE FROM `os_conclusao` WHERE `id` =" & txtCodigo.Text & " AND `id_sub` = " & txtSubCodigo.Text)

                    SQL = " INSERT INTO `os_conclusao` SET" & vbNewLine & _
                        " `id` = " & protocolo & vbNewLine & _
                        ", `id_sub` = " & sub_protocolo & vbNewLine & _
                        ", `data` = '" & SetDateMySql(dtpDataConclusao.Value, True) & "'" & vbNewLine & _
                        ", `id_class_comercial` = '" & SetStringMySql(txtCodigoComercial.Text, False) & "'" & vbNewLine & _
                        ", `descr_class_comercial` = '" & SetStringMySql(txtDescrCodComercial.Text, False) & "'" & vbNewLine & _
                        ", `historico` = '" & SetStringMySql(txtObservacao.Text, False) & "'" & vbNewLine & _
                        ", `id_ramal` = " & SetDoubleMySql(id_ramal) & vbNewLine & _
                        ", `id_usuario` = " & usuario.id & vbNewLine & _
                        ", `data_hora_usuario` = '" & SetDateMySql(dtpDataConclusao.Value, True) & "'" & vbNewLine

                    ' Meter columns are appended only when txtCodigoMedidor holds a number greater
                    ' than 0, which happens only when LocalizarMedidor found the meter.
                    If IIf(IsNumeric(txtCodigoMedidor.Text), txtCodigoMedidor.Text, 0) > 0 Then

                        SQL &= ", `id_medidor` = " & IIf(IsNumeric(txtCodigoMedidor.Text), txtCodigoMedidor.Text, 0) & vbNewLine
                        SQL &= ", `medidor_marca` = '" & SetStringMySql(txtMarca.Text, False) & "'" & vbNewLine
                        SQL &= ", `medidor_modelo` = '" & SetStringMySql(txtModelo.Text, False) & "'" & vbNewLine
                        SQL &= ", `medidor_numero` = '" & SetStringMySql(txtNrMedidor.Text, False) & "'" & vbNewLine
                        ' A blank digit count is stored as 9.
                        SQL &= ", `medidor_num_digitos` = " & IIf(txtNrDigitos.Text.Trim = "", 9, txtNrDigitos.Text) & vbNewLine
                        SQL &= ", `medidor_tensao` = '" & SetStringMySql(txtTensao.Text, False) & "'" & vbNewLine
                        SQL &= ", `medidor_corrente` = '" & SetStringMySql(txtCorrente.Text, False) & "'" & vbNewLine
                        SQL &= ", `medidor_constante` = " & SetDoubleMySql(txtConstante.Text) & vbNewLine
                        SQL &= ", `medidor_leitura_kwh` = " & SetDoubleMySql(IIf(txtMedidorLeitura.Text.Length > 0, txtMedidorLeitura.Text, 0)) & vbNewLine
                        SQL &= ", `medidor_lacre` = '" & SetStringMySql(txtLacreMedidor.Text, False) & "'" & vbNewLine
                        SQL &= ", `medidor_lacre_caixa` = '" & SetStringMySql(txtLacreCaixa.Text, False) & "'" & vbNewLine
                        SQL &= ", `medidor_outros_lacres` = '" & SetStringMySql(txtOutrosLacres.Text, False) & "'" & vbNewLine
                        ' This is the last appended column, so it has no trailing line break. The
                        ' closing of the SET list needs no extra text.
                        SQL &= ", `ultima_leitura_faturada` = '" & SetDoubleMySql(txtUltLeitFat.Text) & "'"

                    End If

                    ' The insert's result is not checked, and the steps below run either way.
                    Executar(SQL, True, True, 0)

                    ' The unit is marked 'C' with the typed reading (0 when it is not numeric).
                    ' Then a history line such as "[dd/MM/yyyy]: Cortado: 123/1" is added for
                    ' protocol 123, sub-protocol 1.
                    Call FW_AtualizaSituacaoUnidade(txtCodigoVar.Text, "C", dtpDataConclusao.Value, "OS", "N", IIf(IsNumeric(txtMedidorLeitura.Text), txtMedidorLeitura.Text, 0))

                    classFatWin.FW_AtualizaHistoricoUnidade(txtCodigoVar.Text, "[" & Format(dtpDataConclusao.Value, "dd/MM/yyyy") & "]: Cortado: " & protocolo & "/" & sub_protocolo)

                    FW_Atualiza_Concorte(protocolo, sub_protocolo, txtCodigoVar.Text, dtpDataConclusao.Value, IIf(IsNumeric(txtMedidorLeitura.Text), txtMedidorLeitura.Text, 0))

                    ' SalvarAuditoria is called with "O" before the `uc` update and with "U" after
                    ' it, so the two calls bracket that statement.
                    SalvarAuditoria("uc", txtCodigoVar.Text, "O", protocolo, sub_protocolo, txtCodigoComercial.Text, "")

                    ' Writes the same 'C' situation and the cut date straight into `uc`, filtered
                    ' by the unit code.
                    SQL = "UPDATE `uc` SET `situacao` = 'C', `data_corte` = '" & SetDateMySql(dtpDataConclusao.Value, False) & "' WHERE `id` = " & txtCodigoVar.Text & " "

                    Executar(SQL, True, True, 0)

                    SalvarAuditoria("uc", txtCodigoVar.Text, "U", protocolo, sub_protocolo, txtCodigoComercial.Text, "")
                    ' The consumer id is looked up from `uc` at this point and passed to the
                    ' history entry.
                    GravarHistoricoOs("UC CORTADA", txtCodigoVar.Text, GetValorCampoTabela("id_consumidor", "uc", "id=" & txtCodigoVar.Text, 0, True, ""), 0, txtCodigo.Text, txtSubCodigo.Text, "0")

                    ' Existing collaborator rows are deleted even in the no-collaborator mode,
                    ' which therefore leaves the order with none.
                    dbConnection.Execute("DELETE FROM `os_conclusao_colaborador` WHERE `id` = " & txtCodigo.Text & " and `id_sub` = " & txtSubCodigo.Text)

                    If Not concluir_sem_colaboradores Then

                        For Each lvwItem As ListViewItem In lvColaborador.CheckedItems

                            ' SubItems(0) is the item's own text, the padded id such as "00012",
                            ' which MySQL reads as the number 12. SubItems(1) is the name.
                            SQL = "INSERT INTO `os_conclusao_colaborador` SET " & _
                                " `id` = " & txtCodigo.Text & "," & _
                                " `id_sub` = " & txtSubCodigo.Text & "," & _
                                " `id_colaborador` = " & lvwItem.SubItems.Item(0).Text & "," & _
                                " `nome` = '" & SetStringMySql(lvwItem.SubItems.Item(1).Text, True) & "'"

                            Executar(SQL, True, True, 0)

                        Next

                    End If

                    ' The second history entry marks the order itself as concluded, after the
                    ' unit-related writes.
                    GravarHistoricoOs("ORDEM DE SERVIÇO CONCLUÍDA", txtCodigoVar.Text, 0, 0, txtCodigo.Text, sub_protocolo, "0")

                    ' Reached only on the approved path.
                    concluiu = True

                End If

            Else

                MsgBox("Ocorreu um erro ao concluir a OS!", MsgBoxStyle.Critical)

            End If

            ' Runs after both a successful and a failed update. FormClosed then refreshes an owner
            ' named frmOrdemServico.
            Me.Close()

        End If

    End Sub

    Private Sub txtMedidorLeitura_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtMedidorLeitura.KeyPress
        If Not Char.IsDigit(e.KeyChar) And Not e.KeyChar = ControlChars.Back And e.KeyChar = " "c Then
            e.Handled = True
        End If
    End Sub
End Class

' Closes a service order, one os row keyed by protocolo and sub_protocolo, after an inspection, as
' either approved or rejected. The constructor stores the key. Load disables the owner, fills the
' header through LocalizarOS, lists the history and presets the conclusion date. FormClosed
' re-enables and refreshes the owner. Both buttons check the chosen date and compare elapsed
' working days with the order's deadline before calling ConcluirOs. ConcluirOs updates the order,
' writes rejection, history and conclusion rows, may charge a repeat-inspection fee and, for some
' commercial classes, changes the consumer unit or opens a follow-up sub-order, then closes the
' form.
Imports ADODB
Imports Modulos

Public Class frmOrdemServicoConclusaoVistoria

    ''' <summary>
    ''' The order number is kept as text and placed as-is into every SQL statement the form builds.
    ''' Together with sub_protocolo it selects exactly one os row.
    ''' </summary>
    Private protocolo As String = ""
    Private sub_protocolo As Integer = 0

    ''' <summary>
    ''' Only the key is stored here. Loading waits for the Load event, when the controls exist and
    ''' Owner has been set by Show.
    ''' </summary>
    Public Sub New(ByVal pProtocolo As String, ByVal pSubProtocolo As Integer)
        InitializeComponent()

        Me.protocolo = pProtocolo
        Me.sub_protocolo = pSubProtocolo
    End Sub

    ''' <summary>
    ''' Undoes what Load did to the owner. When the owner's Name is frmOrdemServico, its Pesquisar
    ''' method is invoked late-bound so its list reflects the new status. Any other owner is only
    ''' re-enabled and brought forward.
    ''' </summary>
    Private Sub frmOrdemServicoAgenda_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Dim T As String

        If Not Owner Is Nothing Then
            T = Owner.Name

            Select Case T
                Case "frmOrdemServico"
                    CallByName(Owner, "Pesquisar", CallType.Method)
            End Select

            ' Load disabled the owner to make this form behave like a modal dialog. Re-enabling it
            ' here is what returns control to it, whatever button closed the form.
            Owner.Enabled = True
            Owner.BringToFront()
        End If

        MyBase.Dispose()
    End Sub

    ''' <summary>
    ''' Fills the read-only header controls from the os row. ListarHistorico and the buttons later
    ''' read txtCodigo, txtDataSolicitacao and txtPrazo back from these controls rather than from
    ''' the database.
    ''' </summary>
    Private Sub LocalizarOS(ByVal id_protocolo As String, ByVal id_sub As Integer)

        ' The nested select resolves the commercial classification code to its description, so a
        ' single query returns everything the header shows.
        Dim strSQL As String = "select data,id_class_comercial,(select descricao from classificacao_comercial where id=id_class_comercial) as descricao_class_comercial,solicitante,descricao_motivo,prazo,ti,id_uc,id_reclamante,nome,historico, data_prevista_religamento " & _
                                "from os where id=" & id_protocolo & " and id_sub=" & id_sub
        Dim rs As New Recordset

        If classMySQL.Consultar(strSQL, rs) Then
            ' When no row matches, every control keeps its designer contents and nothing signals
            ' the miss.
            If rs.RecordCount > 0 Then
                txtCodigo.Text = id_protocolo
                txtSubCodigo.Text = id_sub
                txtDataSolicitacao.Text = Format(rs.Fields("data").Value, "dd/MM/yyyy HH:mm:ss")
                ' Concatenating with an empty string turns a DBNull code into "" instead of
                ' raising an error.
                txtCodigoComercial.Text = rs.Fields("id_class_comercial").Value & ""
                txtDescrCodComercial.Text = rs.Fields("descricao_class_comercial").Value.ToString
                txtNomeSolicitante.Text = rs.Fields("solicitante").Value.ToString
                txtMotivo.Text = rs.Fields("descricao_motivo").Value.ToString
                ' An order tied to a consumer unit shows its id_uc. Otherwise the label switches
                ' and the reclamante id is shown, with the same text box reused for either.
                If Not IsDBNull(rs.Fields("id_uc").Value) Then
                    lblVar.Text = "Código UC:"
                    txtCodigoVar.Text = rs.Fields("id_uc").Value
                Else
                    lblVar.Text = "Cód Recl.:"
                    txtCodigoVar.Text = rs.Fields("id_reclamante").Value
                End If
                txtDescricaoVar.Text = rs.Fields("nome").Value.ToString
                txtTI.Text = rs.Fields("ti").Value.ToString
                txtPrazo.Text = rs.Fields("prazo").Value & ""
                txtHistorico.Text = rs.Fields("historico").Value.ToString
                ' The due date counts calendar days from the opening date, while the buttons count
                ' working days. For example, an order opened on day 10 with prazo 5 shows day 15.
                ' A null or non-positive prazo shows "<Sem prazo>".
                If Not IsDBNull(rs.Fields("prazo").Value) Then
                    If rs.Fields("prazo").Value > 0 Then
                        Dim data As DateTime

                        data = CDate(rs.Fields("data").Value)

                        txtDataVencto.Text = Format(data.AddDays(rs.Fields("prazo").Value), "dd/MM/yyyy")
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
    ''' Disables the owner first. LocalizarOS must run before ListarHistorico because the history
    ''' query reads txtCodigo, which LocalizarOS fills.
    ''' </summary>
    Private Sub frmOrdemServicoConclusao_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        If Not Owner Is Nothing Then
            Owner.Enabled = False
        End If

        LocalizarOS(protocolo, sub_protocolo)
        ListarHistorico()

        ' Presets the conclusion picker with the value BuscaUltimaDesalocacaoOS returns for this
        ' order, so the user normally only confirms it.
        dtpConclusao.Value = BuscaUltimaDesalocacaoOS(protocolo, sub_protocolo)
    End Sub

    ''' <summary>
    ''' Finds the os_agenda row whose protocolo and sub_protocolo match the form's fields, then
    ''' lists its notes newest first. GetValorCampoTabela falls back to 0 when no agenda row exists,
    ''' and then the list stays empty.
    ''' </summary>
    Private Sub ListarNotasServico(ByVal pProtocolo As Long, ByVal pSubProtocolo As Integer)
        Dim strSQL As String = ""
        Dim rs As New Recordset
        Dim protocolo_atendimento As Integer

        lvNotasServico.Items.Clear()

        protocolo_atendimento = classPrincipal.GetValorCampoTabela("`id`", "`os_agenda`", "`protocolo` = " & protocolo & " AND `sub_protocolo` = " & sub_protocolo, 0)
        If protocolo_atendimento > 0 Then
            strSQL = "SELECT `id`, `data_hora`, `descricao` "
            strSQL += "FROM `os_agenda_notas` "
            strSQL += "WHERE `id_os_agenda` = " & protocolo_atendimento & " "
            strSQL += "ORDER BY `data_hora` DESC "

            If classMySQL.Consultar(strSQL, rs) Then
                While Not rs.EOF
                    ' Each note becomes one row: the id as the main text, then date, time and
                    ' description as sub-items taken from the same data_hora value.
                    lvNotasServico.Items.Add(rs.Fields("id").Value)
                    lvNotasServico.Items(lvNotasServico.Items.Count - 1).SubItems.Add(Format(rs.Fields("data_hora").Value, "dd/MM/yyyy"))
                    lvNotasServico.Items(lvNotasServico.Items.Count - 1).SubItems.Add(Format(rs.Fields("data_hora").Value, "HH:mm:ss"))
                    lvNotasServico.Items(lvNotasServico.Items.Count - 1).SubItems.Add(rs.Fields("descricao").Value.ToString)

                    rs.MoveNext()
                End While
            End If
        End If
    End Sub

    ''' <summary>
    ''' Lists os_historico entries for the order, newest first, splitting each timestamp into a date
    ''' column and a time column.
    ''' </summary>
    Private Sub ListarHistorico()
        Dim strSQL As String = ""
        Dim rs As New Recordset

        lvHistorico.Items.Clear()

        strSQL = "SELECT `data`, `historico` "
        strSQL += "FROM `os_historico` "
        ' The id comes from txtCodigo, so this depends on LocalizarOS having found the order.
        strSQL += "WHERE `id_atendimento` = " & txtCodigo.Text & " "
        strSQL += "ORDER BY `data` DESC "

        If classMySQL.Consultar(strSQL, rs) Then
            While Not rs.EOF
                lvHistorico.Items.Add(Format(rs.Fields("data").Value, "dd/MM/yyyy"))
                lvHistorico.Items(lvHistorico.Items.Count - 1).SubItems.Add(Format(rs.Fields("data").Value, "HH:mm:ss"))
                lvHistorico.Items(lvHistorico.Items.Count - 1).SubItems.Add(rs.Fields("historico").Value.ToString)

                rs.MoveNext()
            End While
        End If
    End Sub

    Private Sub btFechar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Approval needs two confirmations. The second shows the exact conclusion timestamp, and
    ''' answering No cancels the whole action.
    ''' </summary>
    Private Sub btConcluir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btConcluir.Click
        Dim continuar As Boolean = True

        If MsgBox("Deseja concluir com Aprovação?", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2) = MsgBoxResult.Yes Then
            Dim result As DialogResult = MessageBox.Show("Tem certeza que deseja concluir esta Ordem de Serviço com a data de " & dtpConclusao.Value.ToString("dd/MM/yyyy : HH:mm:ss"), "Confirmação de Importação", MessageBoxButtons.YesNo, MessageBoxIcon.Question)

            If result = Windows.Forms.DialogResult.No Then
                Exit Sub
            Else
                Dim nDiasUteis As Integer
                Dim dtDataVencto As DateTime
                Dim qtdeDiasNaoUteis As Integer

                ' The conclusion may not come before the opening timestamp parsed back from the
                ' header text box. An equal timestamp is accepted.
                If dtpConclusao.Value < Convert.ToDateTime(txtDataSolicitacao.Text) Then
                    MsgBox("A data e hora de conclusão deve ser maior do que a data e hora de abertura da OS!", MsgBoxStyle.Exclamation, "Atenção")
                    Exit Sub
                End If

                ' Counts Sundays (Weekday 1), Saturdays (Weekday 7) and holidays from the day
                ' after the opening date through the conclusion date, inclusive. It subtracts them
                ' from the days in that span, with a floor of 0. Example: opened on a Friday and
                ' concluded the next Wednesday, 5 days with 2 weekend days, giving 3.
                If IsNumeric(txtPrazo.Text) And txtPrazo.Text <> "0" Then
                    nDiasUteis = DateDiff(DateInterval.Day, Convert.ToDateTime(txtDataSolicitacao.Text).Date, dtpConclusao.Value.Date)
                    dtDataVencto = Convert.ToDateTime(txtDataSolicitacao.Text).Date.AddDays(1)
                    qtdeDiasNaoUteis = 0
                    While dtDataVencto.Date <= dtpConclusao.Value.Date
                        If Weekday(dtDataVencto.Date) = 1 Then
                            qtdeDiasNaoUteis += 1
                        ElseIf Weekday(dtDataVencto.Date) = 7 Then
                            qtdeDiasNaoUteis += 1
                        Else
                            If Not classPrincipal.VerificaFeriado(dtDataVencto) Then
                            Else
                                qtdeDiasNaoUteis += 1
                            End If
                        End If
                        dtDataVencto = dtDataVencto.AddDays(1)
                    End While
                    nDiasUteis -= qtdeDiasNaoUteis
                    If nDiasUteis < 0 Then nDiasUteis = 0
                End If

                ' nDiasUteis is only computed when prazo is numeric and not "0". Otherwise it
                ' stays 0 and no deadline warning appears. Example: prazo 2 with 3 working days
                ' elapsed asks for confirmation, and answering No leaves continuar False so
                ' nothing is saved.
                If IsNumeric(txtPrazo.Text) AndAlso nDiasUteis > txtPrazo.Text Then
                    continuar = MsgBox("A data de conclusão ultrapassa o prazo. Tem certeza que deseja concluir com esta data?", MsgBoxStyle.DefaultButton2 + MsgBoxStyle.YesNo, classPrincipal.strTituloMensagem) = MsgBoxResult.Yes
                End If

                If continuar Then
                    ConcluirOs(True)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Rejection needs one confirmation. Unlike approval, the date check runs before the
    ''' working-day count and there is no second timestamp prompt.
    ''' </summary>
    Private Sub btReprovar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btReprovar.Click
        Dim continuar As Boolean = True

        If MsgBox("Deseja concluir com Reprovação?", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2) = MsgBoxResult.Yes Then
            If dtpConclusao.Value < Convert.ToDateTime(txtDataSolicitacao.Text) Then
                MsgBox("A data e hora da reprovação deve ser maior do que a data e hora de abertura da OS!", MsgBoxStyle.Exclamation, "Atenção")
                Exit Sub
            End If

            Dim nDiasUteis As Integer
            Dim dtDataVencto As DateTime
            Dim qtdeDiasNaoUteis As Integer

            ' This is the same working-day count used by the approval handler: weekend days and
            ' holidays after the opening day, up to the chosen date, are removed from the elapsed
            ' days, and the result never drops below 0.
            If IsNumeric(txtPrazo.Text) And txtPrazo.Text <> "0" Then
                nDiasUteis = DateDiff(DateInterval.Day, Convert.ToDateTime(txtDataSolicitacao.Text).Date, dtpConclusao.Value.Date)
                dtDataVencto = Convert.ToDateTime(txtDataSolicitacao.Text).Date.AddDays(1)
                qtdeDiasNaoUteis = 0
                While dtDataVencto.Date <= dtpConclusao.Value.Date
                    If Weekday(dtDataVencto.Date) = 1 Then
                        qtdeDiasNaoUteis += 1
                    ElseIf Weekday(dtDataVencto.Date) = 7 Then
                        qtdeDiasNaoUteis += 1
                    Else
                        If Not classPrincipal.VerificaFeriado(dtDataVencto) Then
                        Else
                            qtdeDiasNaoUteis += 1
                        End If
                    End If
                    dtDataVencto = dtDataVencto.AddDays(1)
                End While
                nDiasUteis -= qtdeDiasNaoUteis
                If nDiasUteis < 0 Then nDiasUteis = 0
            End If

            If IsNumeric(txtPrazo.Text) AndAlso nDiasUteis > txtPrazo.Text Then
                continuar = MsgBox("A data da reprovação ultrapassa o prazo. Tem certeza que deseja reprovar com esta data?", MsgBoxStyle.DefaultButton2 + MsgBoxStyle.YesNo, classPrincipal.strTituloMensagem) = MsgBoxResult.Yes
            End If

            If continuar Then
                ' Only orders of class 30.01.01 need a written reason and go through the separate
                ' reason form. Every other class is concluded as rejected right here.
                If txtCodigoComercial.Text = "30.01.01" Then
                    If txtOBS.Text.Length <= 0 Then
                        MsgBox("Informar o motivo da reprovação antes de continuar.", MsgBoxStyle.Exclamation, "Informação requerida")
                        txtOBS.Focus()
                        Exit Sub
                    End If

                    ' Each of the three ids is read from the os row, with 0 as the fallback when
                    ' the column gives nothing.
                    Dim uc As Integer = classPrincipal.GetValorCampoTabela("`id_uc`", "`os`", "`id` = " & protocolo & " AND `id_sub` = " & sub_protocolo, 0)
                    Dim consumidor As Integer = classPrincipal.GetValorCampoTabela("`id_consumidor`", "`os`", "`id` = " & protocolo & " AND `id_sub` = " & sub_protocolo, 0)
                    Dim reclamante As Integer = classPrincipal.GetValorCampoTabela("`id_reclamante`", "`os`", "`id` = " & protocolo & " AND `id_sub` = " & sub_protocolo, 0)

                    ' The reason form opens non-modally with this form as its owner. This handler
                    ' then ends without calling ConcluirOs, which is Public, so it can be invoked
                    ' from outside the form.
                    With New frmOrdemServicoConclusaoMotivoReprovacao(protocolo, sub_protocolo, txtCodigoComercial.Text, txtDescrCodComercial.Text, uc, consumidor, reclamante)
                        .Show(Me)
                    End With
                Else
                    ConcluirOs(False)

                    Exit Sub
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Runs the whole conclusion sequence. Only the first UPDATE gates the rest. Failures of later
    ''' statements either show a message or pass silently, and the form closes on every path.
    ''' </summary>
    Public Sub ConcluirOs(ByVal aprovada As Boolean)
        Dim strSQL As String = ""
        Dim sqlExecutar As String
        Dim uc, consumidor, reclamante As Integer
        Dim retorno As Integer

        strSQL = "UPDATE `os` SET "
        ' The same formatted timestamp, to the second, is written to data_conclusao, os_reprovacao
        ' and os_conclusao, so the three records agree.
        strSQL += "`data_conclusao` = '" & Format(dtpConclusao.Value, "yyyy-MM-dd HH:mm:ss") & "', "
        If Not aprovada Then
            ' MySQL evaluates single-table UPDATE assignments left to right, so data_reprovacao
            ' receives the new data_conclusao just set, not the old one.
            strSQL += "`data_reprovacao` = `data_conclusao`, "
        End If
        strSQL += "`status` = 'Concluída', "
        If aprovada Then
            strSQL += "`status_sub` = 'Aprovada' "
        Else
            strSQL += "`status_sub` = 'Reprovada' "
        End If
        strSQL += "WHERE `id` = " & protocolo & " "
        strSQL += "AND `id_sub` = " & sub_protocolo & " "

        sqlExecutar = strSQL

        If classMySQL.Executar(sqlExecutar, True, True, retorno) Then
            If Not aprovada Then
                ' The rejection reason comes from txtOBS. data_hora_usuario copies the data_hora
                ' value set earlier in the same statement.
                strSQL = "INSERT "
                strSQL += "INTO `os_reprovacao` SET "
                strSQL += "`protocolo` = " & protocolo & ", "
                strSQL += "`sub_protocolo` = " & sub_protocolo & ", "
                strSQL += "`motivo` = '" & classPrincipal.SetStringMySql(txtOBS.Text, False) & "', "
                strSQL += "`data_hora` = '" & Format(dtpConclusao.Value, "yyyy-MM-dd HH:mm:ss") & "', "
                strSQL += "`data_hora_usuario` = `data_hora`, "
                strSQL += "`id_usuario` = " & classPrincipal.usuario.id & " "

                sqlExecutar = strSQL

                ' A failed reason insert only warns the user. The order stays concluded and
                ' processing continues.
                If Not classMySQL.Executar(sqlExecutar, True, True, retorno) Then
                    MsgBox("Ocorreu um erro ao gravar o motivo da reprovação!", MsgBoxStyle.Exclamation)
                End If
            End If

            ' These ids are read after the update and feed both the history entries and the unit
            ' changes below. nova_ligacao is passed on to GravarHistoricoOs.
            uc = classPrincipal.GetValorCampoTabela("`id_uc`", "`os`", "`id` = " & protocolo & " AND `id_sub` = " & sub_protocolo, 0)
            consumidor = classPrincipal.GetValorCampoTabela("`id_consumidor`", "`os`", "`id` = " & protocolo & " AND `id_sub` = " & sub_protocolo, 0)
            reclamante = classPrincipal.GetValorCampoTabela("`id_reclamante`", "`os`", "`id` = " & protocolo & " AND `id_sub` = " & sub_protocolo, 0)
            Dim nova_ligacao As Integer = classPrincipal.GetValorCampoTabela("`uc_nova_ligacao`", "`os`", "`id` = " & protocolo & " AND `id_sub` = " & sub_protocolo, 0)

            ' Writes a fixed status line, e.g. "{123-2} 30.01.01-<descr>: CONCLUÍDA C/
            ' REPROVAÇÃO". A second entry carrying the observation text is added only when txtOBS
            ' is not empty.
            classPrincipal.GravarHistoricoOs("{" & protocolo & "-" & sub_protocolo & "} " & txtCodigoComercial.Text & "-" & txtDescrCodComercial.Text & ": CONCLUÍDA " & IIf(aprovada, "C/ APROVAÇÃO", "C/ REPROVAÇÃO"), uc, consumidor, reclamante, protocolo, sub_protocolo, nova_ligacao)
            If txtOBS.Text.Length > 0 Then
                classPrincipal.GravarHistoricoOs("{" & protocolo & "-" & sub_protocolo & "} " & txtCodigoComercial.Text & "-" & txtDescrCodComercial.Text & ": " & txtOBS.Text, uc, consumidor, reclamante, protocolo, sub_protocolo, nova_ligacao)
            End If

            ' Records the conclusion details. procedente is 1 for approval and 0 for rejection,
            ' and data_hora_usuario copies the `data` column set earlier in this statement.
            strSQL = "INSERT INTO `os_conclusao` SET "
            strSQL += "`id` = " & protocolo & ", "
            strSQL += "`id_sub` = " & sub_protocolo & ", "
            strSQL += "`data` = '" & Format(dtpConclusao.Value, "yyyy-MM-dd HH:mm:ss") & "', "
            strSQL += "`id_class_comercial` = '" & classPrincipal.SetStringMySql(txtCodigoComercial.Text, True) & "', "
            strSQL += "`descr_class_comercial` = '" & classPrincipal.SetStringMySql(txtDescrCodComercial.Text, True) & "', "
            strSQL += "`historico` = '" & classPrincipal.SetStringMySql(txtOBS.Text, True) & "', "
            strSQL += "`justificativa`='" & classPrincipal.SetStringMySql(txtJustificativa.Text, True) & "',"
            strSQL += "`procedente` = " & IIf(aprovada, 1, 0) & ", "
            strSQL += "`data_hora_usuario` = `data`, "
            ' The seal columns are included only when their text box has content, so empty ones
            ' are left to the table's defaults. id_usuario is always last, which keeps the comma
            ' before it valid.
            If txtLacreCaixa.Text.Length > 0 Then strSQL += "`medidor_lacre_caixa` = '" & classPrincipal.SetStringMySql(txtLacreCaixa.Text, True) & "', "
            If txtLacreMedidor.Text.Length > 0 Then strSQL += "`medidor_lacre` = '" & classPrincipal.SetStringMySql(txtLacreMedidor.Text, True) & "', "
            If txtLacreOutros.Text.Length > 0 Then strSQL += "`medidor_outros_lacres` = '" & classPrincipal.SetStringMySql(txtLacreOutros.Text, True) & "', "
            strSQL += "`id_usuario` = " & classPrincipal.usuario.id & " "

            sqlExecutar = strSQL

            ' The inspection-fee check runs only when the conclusion row was stored.
            If classMySQL.Executar(sqlExecutar, True, True, retorno) Then
                Dim rsVist As New Recordset
                Dim strQtdeVist As String = ""
                Dim cobrarTaxa As Boolean = False

                ''Verificação de protocolos vistoriados anteriormente
                ''para decidir sobre a cobrança de taxa de vistoria
                strSQL = "SELECT COUNT(*) AS `qtde` "
                strSQL += "FROM `os` "
                strSQL += "WHERE `id` = " & protocolo & " "
                ' This counts earlier sub-orders of the same protocol with inspection class
                ' 30.01.01. A count of 1 means the current one is the second, hence the ordinal
                ' shifted by one.
                strSQL += "AND `id_sub` < " & sub_protocolo & " "
                strSQL += "AND `id_class_comercial` = '30.01.01' "

                If classMySQL.Consultar(strSQL, rsVist) Then
                    If rsVist.Fields("qtde").Value > 0 Then
                        ' Counts from 1 to 9 map to ordinals. A larger count matches no case, so
                        ' the message is shown with an empty ordinal.
                        Select Case rsVist.Fields("qtde").Value
                            Case 1
                                strQtdeVist = "segunda"

                            Case 2
                                strQtdeVist = "terceira"

                            Case 3
                                strQtdeVist = "quarta"

                            Case 4
                                strQtdeVist = "quinta"

                            Case 5
                                strQtdeVist = "sexta"

                            Case 6
                                strQtdeVist = "sétima"

                            Case 7
                                strQtdeVist = "oitava"

                            Case 8
                                strQtdeVist = "nona"

                            Case 9
                                strQtdeVist = "décima"

                        End Select

                        Dim resp As Windows.Forms.DialogResult

                        resp = MessageBox.Show("Esta é a " & strQtdeVist & " vistoria feita para este protocolo!" & vbNewLine & vbNewLine & "Deseja cobrar a taxa de vistoria?", "Cobrança de Taxa", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                        If resp = Windows.Forms.DialogResult.Yes Then
                            cobrarTaxa = True
                        Else
                            cobrarTaxa = False
                        End If
                    End If
                End If

                ' CobraServico is called only after the user explicitly answers Yes. With no
                ' earlier inspections, no question is asked and no fee is charged.
                If cobrarTaxa Then
                    CobraServico(protocolo, sub_protocolo)
                End If
            End If

            ' The class-specific unit changes run for approvals even when the os_conclusao insert
            ' failed, because they sit outside that check.
            If aprovada Then
                If txtCodigoComercial.Text = "30.12.06" Then
                    'gerações de 30.12.06
                    sqlExecutar = "UPDATE `uc` SET `situacao` = 'D' WHERE `id` = " & uc & " "
                    classMySQL.Executar(sqlExecutar, True, True, retorno)

                    Dim rsGera As New Recordset

                    ' Loads the parent sub-order and its commercial class. The id_uc filter means
                    ' nothing is generated if the order no longer points at this unit.
                    strSQL = "SELECT id_sub_parent, (SELECT id_class_comercial FROM os os2 WHERE os2.id = os.id AND os2.id_sub = os.id_sub_parent) AS id_class_comercial_parent, ti, data_prevista_religamento "
                    strSQL += "FROM os "
                    strSQL += "WHERE id = " & protocolo & " "
                    strSQL += "AND id_sub = " & sub_protocolo & " "
                    strSQL += "AND id_uc = " & uc & " "

                    If classMySQL.Consultar(strSQL, rsGera) Then
                        If rsGera.RecordCount > 0 Then
                            ' Val turns a null or empty parent id into 0, which means no parent.
                            Dim id_sub_parent As Integer = Val(rsGera.Fields("id_sub_parent").Value.ToString)

                            If id_sub_parent > 0 Then
                                Dim id_class_comercial_parent As String = rsGera.Fields("id_class_comercial_parent").Value.ToString

                                If id_class_comercial_parent = "30.12.08" Then
                                    ''Gera 30.12.07, que fica com status pendente na criação
                                    Dim ti As String = rsGera.Fields("ti").Value.ToString

                                    ' The InserirRegistro calls with "I" and "F" bracket the
                                    ' AbrirOS call that creates the new 30.12.07 sub-order. It
                                    ' reuses the consumer, unit, ti and this form's solicitante
                                    ' and observation text.
                                    classPrincipal.InserirRegistro(protocolo, "30.12.07", "I")
                                    Dim subProt As Integer = classPrincipal.AbrirOS(protocolo, consumidor, "30.12.07", txtNomeSolicitante.Text, txtOBS.Text, uc, ti, 0, "", 0, "", 0, 0, classPrincipal.usuario.id_posto_atendimento, classPrincipal.usuario.ds_posto_atendimento)
                                    ' The history entry uses the sub-protocol returned by AbrirOS
                                    ' and looks up the 30.12.07 description, with "" as the
                                    ' fallback.
                                    classPrincipal.GravarHistoricoOs("{" & protocolo & "-" & subProt & "} 30.12.07-" & classPrincipal.GetValorCampoTabela("descricao", "classificacao_comercial", "id='30.12.07'", "") & ": INCLUÍDA", uc, consumidor, reclamante, protocolo, subProt, nova_ligacao)

                                    classPrincipal.InserirRegistro(protocolo, "30.12.07", "F")
                                End If
                            End If
                        End If
                    End If
                ElseIf txtCodigoComercial.Text = "30.12.07" Then
                    'desalocação
                    sqlExecutar = "UPDATE `uc` SET `situacao` = 'L' WHERE `id` = " & uc & " "
                    ' Concluding a 30.12.07 order sets the unit's situacao to 'L'. Any other class
                    ' leaves the unit unchanged.
                    classMySQL.Executar(sqlExecutar, True, True, retorno)
                End If
            End If
        Else
            ' When the main UPDATE fails, nothing else is written, and the form still closes right
            ' after this message.
            MsgBox("Ocorreu um erro ao concluir a OS!", MsgBoxStyle.Critical)
        End If

        'Finalizar
        Me.Close()
    End Sub

End Class

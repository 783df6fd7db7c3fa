' Shows one service order with its history and any linked project, and lets the user send the
' order to a project. The constructor stores the order's key pair and the calling form. Load reads
' the order, keeps the consumer or claimant ids in fields, lists the history and looks for an
' existing project, which decides whether saving is allowed. Salvar uses those fields to insert
' the project and its log rows, mark the order 'Em Projeto' and close any open inspection
' sub-order as rejected. On close, the calling form's Pesquisar method is invoked by name.
Imports ADODB
Imports Modulos
Imports Modulos.classPrincipal

Public Class frmOrdemServicoProjeto
    ''' <summary>
    ''' os_id and os_id_sub are matched against `os`.`id` and `os`.`id_sub`, and every query and
    ''' write in this form is keyed on them.
    ''' </summary>
    Dim os_id As Long, os_id_sub As Integer
    ''' <summary>
    ''' id_uc, id_consumidor and id_reclamante stay 0 until LocalizarSolicitacao fills them. Salvar
    ''' writes all three into history rows, so Load must run before Salvar.
    ''' </summary>
    Private id_uc As Integer = 0
    Private id_consumidor As Integer = 0
    Private id_reclamante As Integer = 0
    ''' <summary>
    ''' May be Nothing. When set, closing this form calls its Pesquisar method.
    ''' </summary>
    Private form_origem As Form

    ''' <summary>
    ''' Only stores the keys and the caller. Nothing is read from the database until Load.
    ''' </summary>
    Sub New(ByVal pId As Long, ByVal pIdSub As Integer, ByVal pForm_Origem As Form)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        os_id = pId
        os_id_sub = pIdSub
        form_origem = pForm_Origem
    End Sub

    Private Sub btFechar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btCancelar.Click
        Me.Close()
    End Sub

    Private Sub frmOrdemServicoVisualizacao_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' CallByName binds late: the method is looked up by name when the form closes, so
        ' form_origem must expose a Pesquisar method that takes no arguments.
        If Not form_origem Is Nothing Then CallByName(form_origem, "Pesquisar", CallType.Method)

        Me.Owner.BringToFront()
        Me.Dispose()
    End Sub

    Private Sub frmOrdemServicoVisualizacao_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            ' SuppressKeyPress stops the Escape keystroke from also reaching the focused control.
            e.SuppressKeyPress = True
            Me.Close()
        End If
    End Sub

    Private Sub frmOrdemServicoVisualizacao_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '-- Lê dados da solicitação
        LocalizarSolicitacao()
    End Sub

    ''' <summary>
    ''' Fills the form from the order row, its history rows and any project row in the warehouse
    ''' database. The last step also decides whether btSalvar is enabled.
    ''' </summary>
    Private Sub LocalizarSolicitacao()
        Dim strSQL As String = ""
        Dim Rst, Rst2 As New Recordset

        strSQL = "SELECT * "
        strSQL += "FROM `os` "
        ' With os_id 1234 and os_id_sub 2 the filter reads `id` = 1234 AND `id_sub` = 2.
        strSQL += "WHERE `id` = " & os_id & " "
        strSQL += "AND `id_sub` = " & os_id_sub & " "

        If classMySQL.Consultar(strSQL, Rst, True, True) Then
            If Rst.RecordCount > 0 Then
                txtProtocolo.Text = os_id
                txtSubProtocolo.Text = os_id_sub
                ' Joins the class code and its description, as in "30.01.01 - Vistoria".
                txtDescrSolServico.Text = Rst.Fields("id_class_comercial").Value & " - " & Rst.Fields("descr_class_comercial").Value.ToString
                txtHistorico.Text = Rst.Fields("historico").Value.ToString
                txtPrazo.Text = Rst.Fields("prazo").Value.ToString
                txtSolicitante.Text = Rst.Fields("solicitante").Value.ToString
                If IsDBNull(Rst.Fields("data").Value) Then
                    txtDataOs.Text = ""
                Else
                    txtDataOs.Text = Format(Rst.Fields("data").Value, "dd/MM/yyyy")
                End If
                ' An order with no consumer is tied to a claimant, and id_consumidor and id_uc
                ' then stay 0. An order with a consumer sets id_consumidor and id_uc instead, and
                ' id_reclamante stays 0.
                If IsDBNull(Rst.Fields("id_consumidor").Value) Then
                    txtCodigoReclamante.Text = Rst.Fields("id_reclamante").Value
                    id_reclamante = Rst.Fields("id_reclamante").Value
                Else
                    txtCodigoReclamante.Text = Rst.Fields("id_consumidor").Value
                    id_consumidor = Rst.Fields("id_consumidor").Value
                    id_uc = Rst.Fields("id_uc").Value
                End If
                txtNomeReclamante.Text = Rst.Fields("nome").Value.ToString

                strSQL = "SELECT `data`, `historico` "
                strSQL += "FROM `os_historico` "
                ' History is filtered on id_atendimento = os_id alone, so rows from every
                ' sub-number of the protocol are listed, newest first.
                strSQL += "WHERE `id_atendimento` = " & os_id & " "
                strSQL += "ORDER BY `data` DESC "

                If classMySQL.Consultar(strSQL, Rst2, True, True) Then
                    Do Until Rst2.EOF
                        lvHistorico.Items.Add(Format(Rst2.Fields("data").Value, "dd/MM/yyyy"))
                        ' The same `data` value is split across two columns: the date goes in the
                        ' item text and the time in the first subitem.
                        lvHistorico.Items(lvHistorico.Items.Count - 1).SubItems.Add(Format(Rst2.Fields("data").Value, "HH:mm:ss"))
                        lvHistorico.Items(lvHistorico.Items.Count - 1).SubItems.Add(Rst2.Fields("historico").Value.ToString)
                        Rst2.MoveNext()
                    Loop
                    Rst2.Close()
                End If
            End If
            Rst.Close()
        End If

        ' Reuses Rst and runs even when the order was not found. Only one row is read, the first
        ' one returned for this protocolo and protocolo_sub pair.
        strSQL = "select id,beneficiado,descricao from " & classPrincipal.strBD_Almox & ".orcamento_projeto where protocolo=" & os_id & " and protocolo_sub=" & os_id_sub
        If classMySQL.Consultar(strSQL, Rst, True, True) Then
            If Rst.RecordCount > 0 Then
                ' The project id is zero-padded to five digits, so 42 shows as "00042".
                txtCodigoProjeto.Text = Format(Rst.Fields("id").Value, "00000")
                ' Appending "" turns a DBNull into an empty string instead of raising an error.
                txtBeneficiado.Text = Rst.Fields("beneficiado").Value & ""
                txtDescricaoProjeto.Text = Rst.Fields("descricao").Value & ""

                ' A project already exists, so the reason box shows its description and saving is
                ' disabled. This keeps a second project from being created here.
                txtDescricaoMotivo.Enabled = False
                txtDescricaoMotivo.Text = txtDescricaoProjeto.Text
                btSalvar.Enabled = False
            Else
                txtDescricaoMotivo.Enabled = True
                btSalvar.Enabled = True
            End If
            Rst.Close()
        End If
    End Sub

    Private Sub btSalvar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btSalvar.Click
        Salvar()
    End Sub

    Private Sub Salvar()
        Dim strSQL As String = ""
        Dim id_projeto As Double = 0
        ' One server timestamp is taken here and reused in every row written below, so all records
        ' share the same time.
        Dim dtProjeto As Date = GetDataHoraMySQL()
        ' Finds the open inspection child (class 30.01.01, not concluded, cancelled or rejected)
        ' under this sub-order. It yields 0 when there is none, and the rejection rows and update
        ' below are then skipped.
        Dim sub_protocolo_reprovada As Integer = CInt(GetValorCampoTabela("`id_sub`", "`os`", "`id` = " & os_id & " AND `id_sub_parent` = " & os_id_sub & " AND `id_class_comercial` = '30.01.01' AND `data_conclusao` IS NULL AND `data_cancelamento` IS NULL AND `data_reprovacao` IS NULL", 0))
        ' Falls back to 0 when the lookup finds nothing, and is passed on to both
        ' GravarHistoricoOs calls.
        Dim uc_nova_ligacao As Integer = GetValorCampoTabela("`uc_nova_ligacao`", "`os`", "`id` = " & os_id & " AND `id_sub` = " & os_id_sub, 0)

        Try
            ' The first transaction holds only the project insert.
            classMySQL.Executar("START TRANSACTION")

            '-- Grava o projeto no BD almoxarifado
            strSQL = "insert into " & classPrincipal.strBD_Almox & ".orcamento_projeto set "
            strSQL += "protocolo=" & os_id & ","
            strSQL += "protocolo_sub=" & os_id_sub & ","
            strSQL += "beneficiado='" & SetStringMySql(txtNomeReclamante.Text) & "',"
            strSQL += "descricao='" & SetStringMySql(txtDescricaoMotivo.Text) & "',"
            strSQL += "data_inicio='" & Format(dtProjeto, "yyyy-MM-dd") & "',"
            strSQL += "id_usuario=" & usuario.id & ","
            strSQL += "nome_usuario='" & SetStringMySql(usuario.nome) & "'"

            '-- Verifica se o projeto foi gravado com sucesso
            If ExecutarObrigatorio(strSQL) Then
                ' The project row is committed on its own before the rest runs. If a later step
                ' fails, the Catch removes it with a DELETE on the key pair.
                classMySQL.Executar("COMMIT")
                '-- Captura o ID do projeto inserido
                id_projeto = GetLastInsertID(classPrincipal.strBD_Almox & ".orcamento_projeto")

                ' The second transaction wraps every step below. Each step runs only when the
                ' previous Executar returned True. A False result raises an exception, and the
                ' Catch below rolls back whatever already ran.
                classMySQL.Executar("START TRANSACTION")

                '-- Grava a observação na movimentação do projeto
                strSQL = "insert into " & classPrincipal.strBD_Almox & ".orcamento_proj_obs set "
                strSQL += "id_projeto=" & id_projeto & ","
                strSQL += "data='" & Format(dtProjeto, "yyyy-MM-dd HH:mm:ss") & "',"
                ' For order 1234-2 the text ends in "OS N.º1234-2".
                strSQL += "observacao='PROJETO CADASTRADO ATRAVÉS DA OS N.º" & os_id & "-" & os_id_sub & "',"
                strSQL += "id_usuario=" & usuario.id & ","
                strSQL += "descricao_usuario='" & SetStringMySql(usuario.nome) & "'"

                '-- Verifica se a observação foi gravada com sucesso
                If ExecutarObrigatorio(strSQL) Then
                    strSQL = "insert into os_historico set "
                    strSQL += "historico='OS ENVIADA PARA PROJETO',"
                    strSQL += "data='" & Format(dtProjeto, "yyyy-MM-dd HH:mm:ss") & "',"
                    ' Whichever ids the order's branch in LocalizarSolicitacao left unset are
                    ' written as 0.
                    strSQL += "id_uc=" & id_uc & ","
                    strSQL += "id_consumidor=" & id_consumidor & ","
                    strSQL += "id_reclamante=" & id_reclamante & ","
                    strSQL += "id_atendimento=" & os_id & ","
                    strSQL += "id_usuario=" & usuario.id & ","
                    strSQL += "data_hora_usuario='" & Format(dtProjeto, "yyyy-MM-dd HH:mm:ss") & "'"

                    '-- Verifica se foi cadastrado no histórico da Ordem de Serviço
                    If ExecutarObrigatorio(strSQL) Then
                        '-- Grava o novo status e data de alteração da ordem de serviço
                        If ExecutarObrigatorio("update os set status='Em Projeto',data_projeto='" & Format(dtProjeto, "yyyy-MM-dd HH:mm:ss") & "' where id=" & os_id & " and id_sub=" & os_id_sub) Then

                            ' The statement is built even when there is no open inspection, but
                            ' the AndAlso below keeps it from running in that case.
                            strSQL = "INSERT INTO `os_reprovacao_motivo` SET "
                            strSQL += "`protocolo` = " & os_id & ", "
                            strSQL += "`sub_protocolo` = " & sub_protocolo_reprovada & ", "
                            ' A fixed motive id, paired with the description 'Outros'.
                            strSQL += "`id_motivo` = 15, "
                            strSQL += "`descricao_motivo` = 'Outros' "

                            If sub_protocolo_reprovada <> 0 AndAlso ExecutarObrigatorio(strSQL) Then
                                ' Concludes and rejects the inspection sub-order in one update,
                                ' using the same timestamp for both dates.
                                strSQL = "UPDATE `os` SET "
                                strSQL += "`data_conclusao` = '" & Format(dtProjeto, "yyyy-MM-dd HH:mm:ss") & "', "
                                strSQL += "`data_reprovacao` = '" & Format(dtProjeto, "yyyy-MM-dd HH:mm:ss") & "', "
                                strSQL += "`status` = 'Concluída', "
                                strSQL += "`status_sub` = 'Reprovada' "
                                strSQL += "WHERE `id` = " & os_id & " "
                                strSQL += "AND `id_sub` = " & sub_protocolo_reprovada & " "

                                If ExecutarObrigatorio(strSQL) Then
                                    strSQL = "INSERT "
                                    strSQL += "INTO `os_reprovacao` SET "
                                    strSQL += "`protocolo` = " & os_id & ", "
                                    strSQL += "`sub_protocolo` = " & sub_protocolo_reprovada & ", "
                                    strSQL += "`motivo` = 'ENVIADO PARA PROJETO', "
                                    strSQL += "`data_hora` = '" & Format(dtProjeto, "yyyy-MM-dd HH:mm:ss") & "', "
                                    ' In a MySQL INSERT … SET, a column may refer to one set
                                    ' earlier in the same list, so data_hora_usuario copies the
                                    ' data_hora value.
                                    strSQL += "`data_hora_usuario` = `data_hora`, "
                                    strSQL += "`id_usuario` = " & usuario.id & " "

                                    If ExecutarObrigatorio(strSQL) Then
                                        ' Logs against the inspection sub-order, not os_id_sub.
                                        ' With child 3 of order 1234 the text begins "{1234-3}
                                        ' 30.01.01-Vistoria:".
                                        GravarHistoricoOs("{" & os_id & "-" & sub_protocolo_reprovada & "} 30.01.01-Vistoria: " & "ORDEM DE SERVIÇO CONCLUÍDA C/ REPROVAÇÃO", id_uc, id_consumidor, id_reclamante, os_id, sub_protocolo_reprovada, uc_nova_ligacao)

                                        ' Records the inspection's conclusion with procedente 0
                                        ' and the same text as both historico and justificativa.
                                        strSQL = "INSERT INTO `os_conclusao` SET "
                                        strSQL += "`id` = " & os_id & ", "
                                        strSQL += "`id_sub` = " & sub_protocolo_reprovada & ", "
                                        strSQL += "`data` = '" & Format(dtProjeto, "yyyy-MM-dd HH:mm:ss") & "', "
                                        strSQL += "`id_class_comercial` = '30.01.01', "
                                        strSQL += "`descr_class_comercial` = 'Vistoria', "
                                        strSQL += "`historico` = 'ENVIADO PARA PROJETO', "
                                        strSQL += "`justificativa` = 'ENVIADO PARA PROJETO', "
                                        strSQL += "`procedente` =  0, "
                                        strSQL += "`data_hora_usuario` = `data`, "
                                        strSQL += "`id_usuario` = " & usuario.id & " "

                                        ' The result of this last insert is checked as well.
                                        ExecutarObrigatorio(strSQL)
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
                ' Runs once the project insert and the chain above have completed.
                GravarHistoricoOs("ENVIADO PARA PROJETO", id_uc, id_consumidor, id_reclamante, os_id, os_id_sub, uc_nova_ligacao)
            End If

            ' Commits the second transaction, then closes the form.
            classMySQL.Executar("COMMIT")
            ' Reached only when no step threw. Close fires FormClosed, which then calls the
            ' calling form's Pesquisar.
            Me.Close()
        Catch ex As Exception
            ' After a failure the form stays open, because Me.Close is skipped.
            MsgBox("Erro: " & ex.Message, vbExclamation, strTituloMensagem)
            ' Undoes only the transaction still open. The DELETE removes every project with this
            ' protocolo and protocolo_sub pair, not only the one just inserted.
            classMySQL.Executar("ROLLBACK")
            '-- Apaga o projeto do BD almoxarifado
            classMySQL.Executar("DELETE FROM " & classPrincipal.strBD_Almox & ".orcamento_projeto WHERE protocolo = " & os_id & " AND protocolo_sub=" & os_id_sub)
        End Try
    End Sub

    ''' <summary>
    ''' Turns a False from Executar into an exception and otherwise returns True. Each If around it
    ''' in Salvar is therefore true whenever it is reached, and any failed write goes straight to
    ''' the Catch.
    ''' </summary>
    Private Function ExecutarObrigatorio(ByVal pSQL As String) As Boolean
        If Not classMySQL.Executar(pSQL) Then Throw New Exception("Falha ao gravar os dados.")
        Return True
    End Function
End Class

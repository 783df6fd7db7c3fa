' Loads a service order into the form and records the closing or cancellation of an ombudsman case
' in MySQL. LocalizarOS reads the `os` row by its sequence number and fills the text boxes. It
' then reuses the protocol and sub-protocol it just wrote into those boxes to fetch conclusion,
' cancellation or rejection details, so the first query must run before the others. Salvar runs
' three statements inside one transaction on the shared dbConnection: it updates `ouvidoria`, then
' inserts a `ouvidoria_conclusao` row and a `ouvidoria_controle` row. Each statement goes through
' ExecutarComando, which binds the free-text values to the `?` placeholders in order.
Imports ADODB
Imports Modulos

Partial Public Class frmReclamacaoOuvidoriaConclusao
    Inherits System.Windows.Forms.Form

#Region "Métodos"
    ''' <summary>
    ''' pId is matched against `sequencia_os` by concatenation into the SQL. If no row comes back,
    ''' the text boxes keep whatever they held before, and the later lookups use those values.
    ''' </summary>
    Public Sub LocalizarOS(ByVal pId As Integer)
        Dim auxIdUC As Integer = 0
        Dim auxIdUCNL As Integer = 0
        Dim auxProcedente As String = ""
        Dim strSQL As String = ""
        ' One recordset serves every query below, and each block closes it before the next
        ' Consultar call reuses it.
        Dim rst As New ADODB.Recordset
        'ORDEM DE SERVIÇO
        strSQL = "SELECT * "
        strSQL += "  FROM `os` "
        strSQL += " WHERE `sequencia_os` = " & pId
        If classMySQL.Consultar(strSQL, rst, True, True) Then
            With rst
                If .State = ADODB.ObjectStateEnum.adStateOpen Then
                    If .RecordCount > 0 Then
                        ' Every nullable column is replaced with 0 or an empty string before
                        ' assignment, so a DBNull never reaches a Text property.
                        txtOSSequencia.Text = IIf(IsDBNull(.Fields("sequencia_os").Value), 0, .Fields("sequencia_os").Value)
                        txtOSProtocolo.Text = IIf(IsDBNull(.Fields("id").Value), 0, .Fields("id").Value)
                        txtOSProtocoloSub.Text = IIf(IsDBNull(.Fields("id_sub").Value), 0, .Fields("id_sub").Value)
                        txtOSStatus.Text = IIf(IsDBNull(.Fields("status").Value), "", .Fields("status").Value)
                        txtOSStatusSub.Text = IIf(IsDBNull(.Fields("status_sub").Value), "", .Fields("status_sub").Value)
                        txtOSPrazo.Text = IIf(IsDBNull(.Fields("prazo").Value), "", .Fields("prazo").Value)
                        txtOSIdClassComercial.Text = IIf(IsDBNull(.Fields("id_class_comercial").Value), 0, .Fields("id_class_comercial").Value)
                        txtOSDescricaoClassComercial.Text = IIf(IsDBNull(.Fields("descr_class_comercial").Value), "", .Fields("descr_class_comercial").Value)
                        ' A null date becomes the 01/01/1900 sentinel, and the check below then
                        ' blanks it. For example, null becomes "01/01/1900 00:00:00"; IsDate is
                        ' true and the date parts are equal, so the box ends up as "". This also
                        ' blanks a real date on that day and any text that is not a date. An empty
                        ' box is what the IsDate tests further down rely on.
                        txtOSDataSolicitacao.Text = IIf(IsDBNull(.Fields("data").Value), "01/01/1900 00:00:00", .Fields("data").Value)
                        If Convert.ToDateTime(IIf(IsDate(txtOSDataSolicitacao.Text), txtOSDataSolicitacao.Text, "01/01/1900")).Date = Convert.ToDateTime("01/01/1900").Date Then
                            txtOSDataSolicitacao.Text = ""
                        End If
                        txtOSDataConclusao.Text = IIf(IsDBNull(.Fields("data_conclusao").Value), "01/01/1900 00:00:00", .Fields("data_conclusao").Value)
                        If Convert.ToDateTime(IIf(IsDate(txtOSDataConclusao.Text), txtOSDataConclusao.Text, "01/01/1900")).Date = Convert.ToDateTime("01/01/1900").Date Then
                            txtOSDataConclusao.Text = ""
                        End If
                        txtOSDataCancelada.Text = IIf(IsDBNull(.Fields("data_cancelamento").Value), "01/01/1900 00:00:00", .Fields("data_cancelamento").Value)
                        If Convert.ToDateTime(IIf(IsDate(txtOSDataCancelada.Text), txtOSDataCancelada.Text, "01/01/1900")).Date = Convert.ToDateTime("01/01/1900").Date Then
                            txtOSDataCancelada.Text = ""
                        End If
                        txtOSDataReprovada.Text = IIf(IsDBNull(.Fields("data_reprovacao").Value), "01/01/1900 00:00:00", .Fields("data_reprovacao").Value)
                        If Convert.ToDateTime(IIf(IsDate(txtOSDataReprovada.Text), txtOSDataReprovada.Text, "01/01/1900")).Date = Convert.ToDateTime("01/01/1900").Date Then
                            txtOSDataReprovada.Text = ""
                        End If
                        txtIdConsumidor.Text = IIf(IsDBNull(.Fields("id_consumidor").Value), 0, .Fields("id_consumidor").Value)
                        ' Falls back to `id_reclamante` when `id_consumidor` is null or 0.
                        If txtIdConsumidor.Text = "0" Then txtIdConsumidor.Text = IIf(IsDBNull(.Fields("id_reclamante").Value), 0, .Fields("id_reclamante").Value)
                        txtNomeConsumidor.Text = IIf(IsDBNull(.Fields("nome").Value), "", .Fields("nome").Value)
                        ' Likewise falls back to `solicitante` when `nome` is null or blank after
                        ' trimming.
                        If txtNomeConsumidor.Text.Trim = "" Then txtNomeConsumidor.Text = IIf(IsDBNull(.Fields("solicitante").Value), "", .Fields("solicitante").Value)
                        auxIdUC = IIf(IsDBNull(.Fields("id_uc").Value), 0, .Fields("id_uc").Value)
                        auxIdUCNL = IIf(IsDBNull(.Fields("uc_nova_ligacao").Value), 0, .Fields("uc_nova_ligacao").Value)
                        ' The value of `uc_nova_ligacao` only decides which table is searched for
                        ' `zlc`: `uc` when it is zero, `uc_nova_ligacao` otherwise. Both lookups
                        ' filter on auxIdUC.
                        If auxIdUCNL = 0 Then
                            txtZLC.Text = classPrincipal.FormatZonaLivroConta(GetValorCampoTabela("zlc", "uc", "id = " & auxIdUC, "           ", True, ""))
                        Else
                            txtZLC.Text = classPrincipal.FormatZonaLivroConta(GetValorCampoTabela("zlc", "uc_nova_ligacao", "id = " & auxIdUC, "           ", True, ""))
                        End If
                        txtOSReclamacao.Text = IIf(IsDBNull(.Fields("historico").Value), "", .Fields("historico").Value)
                        txtOSMediacao.Text = IIf(IsDBNull(.Fields("mediacao").Value), "", .Fields("mediacao").Value)
                        txtOSAcao.Text = IIf(IsDBNull(.Fields("acao").Value), "", .Fields("acao").Value)
                        ' The user id defaults to 0 when null, and the resolved full name is
                        ' prefixed with "Usuário: ".
                        txtOSUsuarioSolicitacao.Text = "Usuário: " & GetNomeCompletoUsuario(IIf(IsDBNull(.Fields("id_usuario").Value), 0, .Fields("id_usuario").Value))
                    End If
                    .Close()
                End If
            End With
        End If
        'CONCLUSÃO DA OS
        If IsDate(txtOSDataConclusao.Text) Then
            strSQL = "SELECT * "
            strSQL += "  FROM `os_conclusao` "
            ' The id and id_sub come from the text boxes filled by the first query, not from pId.
            strSQL += " WHERE `id` = " & txtOSProtocolo.Text & " "
            strSQL += "   AND `id_sub` = " & txtOSProtocoloSub.Text & " "
            strSQL += "ORDER BY `id` DESC "
            If classMySQL.Consultar(strSQL, rst, True, True) Then
                With rst
                    If .State = ADODB.ObjectStateEnum.adStateOpen Then
                        If .RecordCount > 0 Then
                            ' A null `procedente` leaves the situation blank. A value of 1 gives
                            ' "PROCEDENTE", and any other value gives "IMPROCEDENTE"; for example,
                            ' 2 yields "IMPROCEDENTE".
                            If IsDBNull(.Fields("procedente").Value) = True Then
                                auxProcedente = ""
                            Else
                                auxProcedente = IIf(IIf(IsDBNull(.Fields("procedente").Value), 0, .Fields("procedente").Value) = 1, "PROCEDENTE", "IMPROCEDENTE")
                            End If
                            txtOsConclusaoSituacao.Text = auxProcedente
                            txtOSConclusaoHistorico.Text = IIf(IsDBNull(.Fields("historico").Value), "", .Fields("historico").Value)
                            txtOSConclusaoJusitificativa.Text = IIf(IsDBNull(.Fields("justificativa").Value), "", .Fields("justificativa").Value)
                            txtOSUsuarioConclusao.Text = "Usuário: " & GetNomeCompletoUsuario(IIf(IsDBNull(.Fields("id_usuario").Value), 0, .Fields("id_usuario").Value))
                        End If
                        .Close()
                    End If
                End With
            End If
        End If
        'CANCELADO
        If IsDate(txtOSDataCancelada.Text) Then
            strSQL = "SELECT * "
            strSQL += "  FROM `os_cancelamento` "
            strSQL += " WHERE `protocolo` = " & txtOSProtocolo.Text & " "
            strSQL += "   AND `sub_protocolo` = " & txtOSProtocoloSub.Text & " "
            ' Only the first row is read, so the descending order makes the row with the highest
            ' `id` the one shown.
            strSQL += "ORDER BY `id` DESC "
            If classMySQL.Consultar(strSQL, rst, True, True) Then
                With rst
                    If .State = ADODB.ObjectStateEnum.adStateOpen Then
                        If .RecordCount > 0 Then
                            txtOSMotivoCanceladoReprovado.Text = IIf(IsDBNull(.Fields("motivo").Value), "", .Fields("motivo").Value)
                            txtOSUsuarioCanceladoReprovado.Text = "Usuário: " & GetNomeCompletoUsuario(IIf(IsDBNull(.Fields("id_usuario").Value), 0, .Fields("id_usuario").Value))
                        End If
                        .Close()
                    End If
                End With
            End If
        ElseIf IsDate(txtOSDataReprovada.Text) Then
            strSQL = "SELECT * "
            strSQL += "  FROM `os_reprovacao` "
            strSQL += " WHERE `protocolo` = " & txtOSProtocolo.Text & " "
            strSQL += "   AND `sub_protocolo` = " & txtOSProtocoloSub.Text & " "
            strSQL += "ORDER BY `id` DESC "
            If classMySQL.Consultar(strSQL, rst, True, True) Then
                With rst
                    If .State = ADODB.ObjectStateEnum.adStateOpen Then
                        If .RecordCount > 0 Then
                            txtOSMotivoCanceladoReprovado.Text = IIf(IsDBNull(.Fields("motivo").Value), "", .Fields("motivo").Value)
                            txtOSUsuarioCanceladoReprovado.Text = "Usuário: " & GetNomeCompletoUsuario(IIf(IsDBNull(.Fields("id_usuario").Value), 0, .Fields("id_usuario").Value))
                        End If
                        .Close()
                    End If
                End With
            End If
        End If
        rst = Nothing
    End Sub
    ''' <summary>
    ''' Any astrTipo that differs from the conclude button's caption is treated as a cancellation.
    ''' The picker value dtpConclusao is stored as the conclusion or cancellation date, while the
    ''' server time read once into datDataHoraAtual stamps both inserts, so the two audit rows get
    ''' the same timestamp.
    ''' </summary>
    Private Sub Salvar(ByVal astrTipo As String)
        Dim datDataHoraAtual As Date = GetDataHoraMySQL()
        Dim strSQL As String = ""

        Try
            ' The transaction is opened with a raw statement on the same connection that
            ' ExecutarComando uses. This lets all three writes commit or roll back together.
            dbConnection.Execute("START TRANSACTION")

            'Ouvidoria
            strSQL = "UPDATE `ouvidoria` SET " & vbNewLine
            If astrTipo = tsbConcluir.Text Then
                strSQL += " `data_conclusao` = '" & Format(dtpConclusao.Value, "yyyy-MM-dd HH:mm:ss") & "', " & vbNewLine
                strSQL += " `status` = 'Concluído', " & vbNewLine
                strSQL += " `status_sub` = 'EC', " & vbNewLine
                strSQL += " `status_enc` = 'EC', " & vbNewLine
                ' `procedente` is set to 1 when rbtProcedente is checked, 2 when rbtScript is
                ' checked, and 0 otherwise. A cancellation always writes 0.
                strSQL += " `procedente` = " & IIf(rbtProcedente.Checked = True, 1, IIf(rbtScript.Checked = True, 2, 0)) & ", " & vbNewLine
            Else
                strSQL += " `data_cancelamento` = '" & Format(dtpConclusao.Value, "yyyy-MM-dd HH:mm:ss") & "', " & vbNewLine
                strSQL += " `status` = 'Cancelado', " & vbNewLine
                strSQL += " `status_sub` = 'CA', " & vbNewLine
                strSQL += " `procedente` = 0, " & vbNewLine
            End If
            ' Placeholders are positional: ExecutarComando appends its values in argument order.
            ' The number and order of `?` marks in each statement must therefore match the
            ' arguments passed. This statement takes a single value, the RTF of the closing text.
            strSQL += " `conclusao` = ? " & vbNewLine
            strSQL += "WHERE `id` = " & ilngIdOuvidoria & " "

            ExecutarComando(strSQL, richtbTextoEncerramento.Rtf)

            '--------------------------------------------------------------------------------------------------------------------------------------
            'Conclusão  
            strSQL = "INSERT INTO `ouvidoria_conclusao` SET " & vbNewLine
            strSQL += " `id_ouvidoria` = " & ilngIdOuvidoria & ", " & vbNewLine
            strSQL += " `data_movimento` = '" & Format(dtpConclusao.Value, "yyyy-MM-dd HH:mm:ss") & "', " & vbNewLine
            strSQL += " `conclusao` = ?, " & vbNewLine
            strSQL += " `id_usuario` = " & classPrincipal.usuario.id & ", " & vbNewLine
            strSQL += " `nome_usuario` = ?, " & vbNewLine
            strSQL += " `data_hora_usuario` = '" & Format(datDataHoraAtual, "yyyy-MM-dd HH:mm:ss") & "' "

            ' There are two placeholders here, filled in order by the closing-text RTF and then by
            ' the user name.
            ExecutarComando(strSQL, richtbTextoEncerramento.Rtf, classPrincipal.usuario.nome)

            '--------------------------------------------------------------------------------------------------------------------------------------
            'Controle
            Dim strDescricaoTipo As String
            strSQL = "INSERT INTO `ouvidoria_controle` SET " & vbNewLine
            strSQL += " `id_ouvidoria` = " & ilngIdOuvidoria & ", " & vbNewLine
            ' Control type 2 marks a conclusion and 3 a cancellation. The description is read from
            ' `ouvidoria_controle_tipos` with the same id, so the stored description matches the
            ' type written.
            If astrTipo = tsbConcluir.Text Then
                strSQL += " `id_ouvidoria_controle_tipos` = 2, " & vbNewLine
                strDescricaoTipo = GetValorCampoTabela("`descricao`", "`ouvidoria_controle_tipos`", "`id` = 2", "", True, "").ToString
            Else
                strSQL += " `id_ouvidoria_controle_tipos` = 3, " & vbNewLine
                strDescricaoTipo = GetValorCampoTabela("`descricao`", "`ouvidoria_controle_tipos`", "`id` = 3", "", True, "").ToString
            End If
            strSQL += " `descricao_ouvidoria_controle_tipos` = ?, " & vbNewLine
            strSQL += " `data_movimento` = '" & Format(datDataHoraAtual, "yyyy-MM-dd HH:mm:ss") & "', " & vbNewLine
            strSQL += " `motivo` = 'TÉRMINO DO PROCESSO DE OUVIDORIA', " & vbNewLine
            strSQL += " `id_usuario` = " & classPrincipal.usuario.id & ", " & vbNewLine
            strSQL += " `nome_usuario` = ?, " & vbNewLine
            strSQL += " `data_hora_usuario` = '" & Format(datDataHoraAtual, "yyyy-MM-dd HH:mm:ss") & "' "

            ' The type description and then the user name fill the two placeholders, in that
            ' order.
            ExecutarComando(strSQL, strDescricaoTipo, classPrincipal.usuario.nome)
            '------------------------------------------------------------------------------------------------------------
            dbConnection.Execute("COMMIT")
            MsgBox("O registro da Conclusão foi gravado com sucesso!", vbInformation)
            tsbConcluir.Enabled = False
            tsbCancelar.Enabled = False
        Catch ex As Exception
            ' The message box appears before the rollback, which then undoes every statement
            ' already executed since START TRANSACTION.
            MsgBox("Erro " & ex.Message.ToString, vbCritical, strTituloMensagem)
            dbConnection.Execute("ROLLBACK")
        End Try
    End Sub
    ''' <summary>
    ''' Each value becomes an input parameter of type adLongVarWChar, appended in argument order to
    ''' match the `?` marks in pSQL. Math.Max keeps the declared size at least 1 even for an empty
    ''' string. A call with no values runs pSQL with no parameters.
    ''' </summary>
    Private Sub ExecutarComando(ByVal pSQL As String, ByVal ParamArray pValores() As String)
        Dim cmd As New ADODB.Command
        cmd.ActiveConnection = dbConnection
        cmd.CommandType = ADODB.CommandTypeEnum.adCmdText
        cmd.CommandText = pSQL
        For Each valor As String In pValores
            cmd.Parameters.Append(cmd.CreateParameter("", ADODB.DataTypeEnum.adLongVarWChar, ADODB.ParameterDirectionEnum.adParamInput, Math.Max(valor.Length, 1), valor))
        Next
        cmd.Execute()
        cmd = Nothing
    End Sub
#End Region
End Class

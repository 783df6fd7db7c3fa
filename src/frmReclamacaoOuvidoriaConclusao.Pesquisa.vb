' Fills the complaint-conclusion form for the record whose id is held in ilngIdOuvidoria, reading
' through Modulos.classMySQL.Consultar into ADODB recordsets. Pesquisar runs three queries in
' order. The complaint row sets the outcome radio button, the text boxes and the closing text. The
' linked service-order row sets txtOSSequencia, which then drives LocalizarOS. The control rows of
' type 1 or 6 build the forwarding and analysis histories. One recordset is reused for the three
' outer queries and closed after each, while a second serves the nested forwarding lookup inside
' the loop.
Imports ADODB
Imports System.Windows.Forms
Partial Public Class frmReclamacaoOuvidoriaConclusao
    Inherits System.Windows.Forms.Form

#Region "Rotinas"
    ''' <summary>
    ''' Appends to txtEncaminhamento and txtAnalise instead of replacing their text, so calling it
    ''' again on the same form adds the history entries a second time.
    ''' </summary>
    Private Sub Pesquisar()
        Dim lintTipoOuvidoria As Integer = 1

        Dim lintID As Integer = 0
        Dim lstrTipo As String = ""
        ' Missing database dates fall back to this 1900-01-01 midnight value, so a null never
        ' reaches a DateTime variable and prints as 01/01/1900 00:00:00.
        Dim ldtmDataMovimento As DateTime = "01/01/1900 00:00:00"
        Dim lstrMotivo As String = ""
        Dim lintIDEncaminhamento As Integer = 0
        Dim ldtmDataInicio As DateTime = "01/01/1900 00:00:00"
        Dim ldtmDataLimite As DateTime = "01/01/1900 00:00:00"
        Dim ldtmDataTermino As DateTime = "01/01/1900 00:00:00"
        Dim lstrDescricaoSetor As String = ""
        Dim lstrDescricaoUsuario As String = ""
        Dim lstrObservacao As String = ""

        Dim lstrSQL As String = ""
        ' lrecPesquisa is reused for the complaint, service-order and control queries, and each
        ' block closes it before the next query opens it again.
        Dim lrecPesquisa As New Recordset
        Dim lrecPesquisaApoio As New Recordset

        'Pesquisa dados do reclamação
        lstrSQL = "SELECT * "
        lstrSQL = lstrSQL & "  FROM `ouvidoria` "
        lstrSQL = lstrSQL & " WHERE `id` = " & ilngIdOuvidoria & " "
        If Modulos.classMySQL.Consultar(lstrSQL, lrecPesquisa, True, True) = True Then
            With lrecPesquisa
                If .State = ADODB.ObjectStateEnum.adStateOpen Then
                    If .RecordCount > 0 Then
                        ' A null procedente maps to 0 (Improcedente), overriding the default of 1.
                        ' A value other than 0, 1 or 2 matches no case below and leaves the radio
                        ' buttons as they were.
                        lintTipoOuvidoria = IIf(IsDBNull(.Fields("procedente").Value) = True, 0, .Fields("procedente").Value)
                        Select Case lintTipoOuvidoria

                            Case 0 'Improcedente
                                rbtImprocedente.Checked = True

                            Case 1 'Procedente
                                rbtProcedente.Checked = True

                            Case 2 'Script
                                rbtScript.Checked = True

                        End Select
                        ' Null protocol numbers show as 0 rather than blank.
                        txtProtocolo.Text = IIf(IsDBNull(.Fields("protocolo").Value) = True, 0, .Fields("protocolo").Value)
                        txtProtocoloSub.Text = IIf(IsDBNull(.Fields("protocolo_sub").Value) = True, 0, .Fields("protocolo_sub").Value)
                        txtReclamacao.Text = IIf(IsDBNull(.Fields("relato").Value) = True, "", .Fields("relato").Value)
                        txtMediacao.Text = IIf(IsDBNull(.Fields("mediacao").Value) = True, "", .Fields("mediacao").Value)
                        txtComunicacaoAcao.Text = IIf(IsDBNull(.Fields("acao").Value) = True, "", .Fields("acao").Value)
                        txtOuvidoriaUsuario.Text = IIf(IsDBNull(.Fields("nome_usuario").Value) = True, "", .Fields("nome_usuario").Value)
                        ' A stored conclusion containing the RTF header anywhere is loaded as
                        ' formatted text, and anything else goes in as plain text.
                        If InStr(IIf(IsDBNull(.Fields("conclusao").Value) = True, "", .Fields("conclusao").Value), "{\rtf") > 0 Then
                            richtbTextoEncerramento.Rtf = IIf(IsDBNull(.Fields("conclusao").Value) = True, "", .Fields("conclusao").Value)
                        Else
                            richtbTextoEncerramento.Text = IIf(IsDBNull(.Fields("conclusao").Value) = True, "", .Fields("conclusao").Value)
                            ' The editing lock is applied only in this plain-text branch: when the
                            ' conclude button is already disabled, saving, editing and the toolbar
                            ' are turned off too.
                            If Not tsbConcluir.Enabled Then
                                tsbSalvarTextoEncerramento.Enabled = False
                                richtbTextoEncerramento.ReadOnly = True
                                tspBarraFerramentas.Enabled = False
                            End If
                        End If
                    End If
                    .Close()
                End If
            End With
        End If
        'OS
        lstrSQL = "SELECT * "
        lstrSQL = lstrSQL & "  FROM `ouvidoria_os` "
        lstrSQL = lstrSQL & " WHERE `id_ouvidoria` = " & ilngIdOuvidoria
        If Modulos.classMySQL.Consultar(lstrSQL, lrecPesquisa, True, True) = True Then
            With lrecPesquisa
                If .State = ADODB.ObjectStateEnum.adStateOpen Then
                    If .RecordCount > 0 Then
                        ' A null sequence shows as 0, which is still non-empty and so still
                        ' reaches LocalizarOS below. With no service-order row, the box keeps
                        ' whatever text it had.
                        txtOSSequencia.Text = IIf(IsDBNull(.Fields("os_sequencia").Value) = True, 0, .Fields("os_sequencia").Value)
                    End If
                    .Close()
                End If
            End With
        End If
        ' LocalizarOS is skipped only when the box is empty.
        If txtOSSequencia.Text <> "" Then
            LocalizarOS(CInt(txtOSSequencia.Text))
        End If
        lstrSQL = "SELECT * "
        lstrSQL = lstrSQL & "  FROM `ouvidoria_controle` "
        lstrSQL = lstrSQL & " WHERE `id_ouvidoria` = " & ilngIdOuvidoria & " "
        ' Only control rows with type id 1 or 6 are read, oldest id first, so both histories are
        ' built in id order.
        lstrSQL = lstrSQL & "   AND `id_ouvidoria_controle_tipos` IN(1, 6) "
        lstrSQL = lstrSQL & " ORDER BY `id` ASC "
        If Modulos.classMySQL.Consultar(lstrSQL, lrecPesquisa, True, True) = True Then
            With lrecPesquisa
                If .State = ADODB.ObjectStateEnum.adStateOpen Then
                    If .RecordCount > 0 Then
                        Do While Not .EOF

                            lintID = IIf(IsDBNull(.Fields("id").Value) = True, 0, .Fields("id").Value)
                            ' Reset on every row so that a forwarding found for an earlier row is
                            ' not repeated for a row that has none.
                            lintIDEncaminhamento = 0
                            lstrSQL = "SELECT * "
                            lstrSQL = lstrSQL & "  FROM `ouvidoria_encaminhamento` "
                            lstrSQL = lstrSQL & " WHERE `id_ouvidoria_controle` = " & lintID & " "
                            lstrSQL = lstrSQL & "   AND `id_ouvidoria_controle_ouvidoria` = " & ilngIdOuvidoria & " "
                            lstrSQL = lstrSQL & " ORDER BY `id` ASC "
                            If Modulos.classMySQL.Consultar(lstrSQL, lrecPesquisaApoio, True, True) = True Then
                                With lrecPesquisaApoio
                                    If .State = ADODB.ObjectStateEnum.adStateOpen Then
                                        If .RecordCount > 0 Then
                                            ' Only the first forwarding row (lowest id) is read,
                                            ' so any further forwardings for the same control row
                                            ' are ignored.
                                            lintIDEncaminhamento = IIf(IsDBNull(.Fields("id").Value) = True, 0, .Fields("id").Value)
                                            ldtmDataInicio = IIf(IsDBNull(.Fields("data_inicio").Value) = True, "01/01/1900 00:00:00", .Fields("data_inicio").Value)
                                            ldtmDataLimite = IIf(IsDBNull(.Fields("data_limite").Value) = True, "01/01/1900 00:00:00", .Fields("data_limite").Value)
                                            ldtmDataTermino = IIf(IsDBNull(.Fields("data_termino").Value) = True, "01/01/1900 00:00:00", .Fields("data_termino").Value)
                                            lstrDescricaoSetor = IIf(IsDBNull(.Fields("descricao_ouvidoria_setor").Value) = True, "", .Fields("descricao_ouvidoria_setor").Value)
                                            lstrDescricaoUsuario = IIf(IsDBNull(.Fields("descricao_ouvidoria_usuario").Value) = True, "", .Fields("descricao_ouvidoria_usuario").Value)
                                            lstrObservacao = IIf(IsDBNull(.Fields("observacao").Value) = True, "", .Fields("observacao").Value)
                                        End If
                                        .Close()
                                    End If
                                End With
                            End If

                            If lintIDEncaminhamento > 0 Then
                                ' The type, date and text shown for this forwarding come from the
                                ' next control row, not from the row that was forwarded. If there
                                ' is no next row, the type and text are left blank. The loop
                                ' does not skip that next row, so it is checked for a forwarding
                                ' of its own too.
                                .MoveNext()
                                If Not (.EOF) Then
                                    ' For example, with control rows 10 and 11 where 10 has a
                                    ' forwarding, the entry pairs 10's forwarding dates, sector
                                    ' and user with row 11's type description and motivo. Row 11
                                    ' is then examined for its own forwarding on the next pass.
                                    lstrTipo = IIf(IsDBNull(.Fields("descricao_ouvidoria_controle_tipos").Value) = True, "", .Fields("descricao_ouvidoria_controle_tipos").Value)
                                    ldtmDataMovimento = IIf(IsDBNull(.Fields("data_movimento").Value) = True, "01/01/1900 00:00:00", .Fields("data_movimento").Value)
                                    lstrMotivo = IIf(IsDBNull(.Fields("motivo").Value) = True, "", .Fields("motivo").Value)
                                Else
                                    lstrTipo = ""
                                    ldtmDataMovimento = "01/01/1900 00:00:00"
                                    lstrMotivo = ""
                                End If

                                ' Trim makes whitespace-only text count as empty, so the separator
                                ' goes only between entries and never before the first.
                                If txtEncaminhamento.Text.Trim <> "" Then
                                    txtEncaminhamento.Text &= vbCrLf & "=============" & vbCrLf
                                End If
                                ' Dates use a 24-hour clock. Sector, user and observation come
                                ' from the forwarding row, while the type and text in the analysis
                                ' entry come from the following control row.
                                txtEncaminhamento.Text &= "Encaminhado: " & Format(ldtmDataInicio, "dd/MM/yyyy HH:mm:ss") & ". Setor: " & lstrDescricaoSetor & ". Usuário: " & lstrDescricaoUsuario & "." & vbCrLf
                                txtEncaminhamento.Text &= "Observação: " & lstrObservacao

                                If txtAnalise.Text.Trim <> "" Then
                                    txtAnalise.Text &= vbCrLf & "=============" & vbCrLf
                                End If
                                txtAnalise.Text &= "Prazo: " & Format(ldtmDataLimite, "dd/MM/yyyy HH:mm:ss") & ". Finalizado: " & Format(ldtmDataTermino, "dd/MM/yyyy HH:mm:ss") & ". Tipo: " & lstrTipo & "." & vbCrLf
                                txtAnalise.Text &= "Texto: " & lstrMotivo
                            Else
                                ' Rows without a forwarding must advance here, or the loop would
                                ' read the same row forever. The other branch has already moved
                                ' forward.
                                .MoveNext()
                            End If
                        Loop
                    End If
                    ' Closed only when the query left it open. The nested recordset was closed
                    ' after each lookup that opened it.
                    .Close()
                End If
            End With
        End If

        ' Drops both recordset references once the form fields have been filled.
        lrecPesquisa = Nothing
        lrecPesquisaApoio = Nothing

    End Sub
#End Region
End Class

' Loads one service order into this complaint form and then fills the conclusion and cancellation
' or reprovação panels from their own tables. The first query's results drive the later ones: the
' protocol and sub-protocol text boxes supply their keys, and the date text boxes decide which
' follow-up tables are read at all. One ADODB recordset is reused for every query and is closed
' after each read that opened it. A focus handler on the deadline picker proposes a date fifteen
' days ahead of the time returned by classPrincipal.GetDataHoraMySQL.
Imports System.Windows.Forms
Imports Modulos

Partial Public Class frmReclamacaoOuvidoria
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' If the `os` query fails or finds no row, no text box is written, so the follow-up lookups
    ''' below run against whatever the protocol and date boxes already held.
    ''' </summary>
    Public Sub LocalizarAtendimentoComercial(ByVal pId As Long)
        ' These start at 0, so a missing or NULL unit column gives an id of 0 in the `zlc` lookup.
        Dim _idUC As Integer = 0
        Dim _idUCNovaLigacao As Integer = 0
        Dim strSituacao As String = ""
        Dim strSQL As String = ""
        Dim rst As New ADODB.Recordset
        'carregando informações sobre a OS
        strSQL = "SELECT * "
        strSQL += "  FROM `os` "
        strSQL += " WHERE `sequencia_os` = " & pId
        If (classMySQL.Consultar(strSQL, rst, True, True)) Then
            With rst
                If (.State = ADODB.ObjectStateEnum.adStateOpen) Then
                    If (.RecordCount > 0) Then
                        ' Each NULL column becomes 0 for numeric fields or an empty string for
                        ' text fields, so the controls never receive DBNull.
                        Me.txtOSSequencia.Text = IIf(IsDBNull(.Fields("sequencia_os").Value), 0, .Fields("sequencia_os").Value)
                        Me.txtOSProtocolo.Text = IIf(IsDBNull(.Fields("id").Value), 0, .Fields("id").Value)
                        Me.txtOSProtocoloSub.Text = IIf(IsDBNull(.Fields("id_sub").Value), 0, .Fields("id_sub").Value)
                        Me.txtOSStatus.Text = IIf(IsDBNull(.Fields("status").Value), "", .Fields("status").Value)
                        Me.txtOSStatusSub.Text = IIf(IsDBNull(.Fields("status_sub").Value), "", .Fields("status_sub").Value)
                        Me.txtOSPrazo.Text = IIf(IsDBNull(.Fields("prazo").Value), "", .Fields("prazo").Value)
                        Me.txtOSIdClassComercial.Text = IIf(IsDBNull(.Fields("id_class_comercial").Value), 0, .Fields("id_class_comercial").Value)
                        Me.txtOSDescricaoClassComercial.Text = IIf(IsDBNull(.Fields("descr_class_comercial").Value), "", .Fields("descr_class_comercial").Value)
                        ' A NULL date is first replaced by the 01/01/1900 marker, then the check
                        ' below blanks the box. For example, NULL becomes "01/01/1900 00:00:00",
                        ' its date equals 01/01/1900, and the text becomes "", so IsDate fails
                        ' later and the matching follow-up query is skipped.
                        Me.txtOSDataSolicitacao.Text = IIf(IsDBNull(.Fields("data").Value), "01/01/1900 00:00:00", .Fields("data").Value)
                        ' Text that is not a date is also compared as 01/01/1900, so unreadable
                        ' values are blanked the same way as the marker.
                        If (CDate(IIf(IsDate(Me.txtOSDataSolicitacao.Text), Me.txtOSDataSolicitacao.Text, "01/01/1900")).Date = CDate("01/01/1900").Date) Then
                            Me.txtOSDataSolicitacao.Text = ""
                        End If
                        Me.txtOSDataConclusao.Text = IIf(IsDBNull(.Fields("data_conclusao").Value), "01/01/1900 00:00:00", .Fields("data_conclusao").Value)
                        If (CDate(IIf(IsDate(Me.txtOSDataConclusao.Text), Me.txtOSDataConclusao.Text, "01/01/1900")).Date = CDate("01/01/1900").Date) Then
                            Me.txtOSDataConclusao.Text = ""
                        End If
                        Me.txtOSDataCancelada.Text = IIf(IsDBNull(.Fields("data_cancelamento").Value), "01/01/1900 00:00:00", .Fields("data_cancelamento").Value)
                        If (CDate(IIf(IsDate(Me.txtOSDataCancelada.Text), Me.txtOSDataCancelada.Text, "01/01/1900")).Date = CDate("01/01/1900").Date) Then
                            Me.txtOSDataCancelada.Text = ""
                        End If
                        Me.txtOSDataReprovada.Text = IIf(IsDBNull(.Fields("data_reprovacao").Value), "01/01/1900 00:00:00", .Fields("data_reprovacao").Value)
                        If (CDate(IIf(IsDate(Me.txtOSDataReprovada.Text), Me.txtOSDataReprovada.Text, "01/01/1900")).Date = CDate("01/01/1900").Date) Then
                            Me.txtOSDataReprovada.Text = ""
                        End If
                        ' A NULL id_consumidor becomes the text "0", which triggers the fallback
                        ' to id_reclamante.
                        Me.txtIdConsumidor.Text = IIf(IsDBNull(.Fields("id_consumidor").Value), 0, .Fields("id_consumidor").Value)
                        If (Me.txtIdConsumidor.Text = "0") Then
                            Me.txtIdConsumidor.Text = IIf(IsDBNull(.Fields("id_reclamante").Value), 0, .Fields("id_reclamante").Value)
                        End If
                        ' The name comes from `nome`, or from `solicitante` when that is blank.
                        ' When the consumer id is a positive number, the `consumidor` lookup below
                        ' replaces it, and the name found so far is passed along in that call.
                        Me.txtNomeConsumidor.Text = IIf(IsDBNull(.Fields("nome").Value), "", .Fields("nome").Value)
                        If (Me.txtNomeConsumidor.Text.Trim() = "") Then
                            Me.txtNomeConsumidor.Text = IIf(IsDBNull(.Fields("solicitante").Value), "", .Fields("solicitante").Value)
                        End If
                        If (IsNumeric(Me.txtIdConsumidor.Text)) Then
                            If (CLng(Me.txtIdConsumidor.Text) > 0) Then
                                Me.txtNomeConsumidor.Text = classPrincipal.GetValorCampoTabela("`nome`", "`consumidor`", "`id` = " & CLng(Me.txtIdConsumidor.Text), Me.txtNomeConsumidor.Text, True, "")
                            End If
                        End If
                        ' The row's uc_nova_ligacao value picks the table for the `zlc` lookup:
                        ' zero reads `uc`, any other value reads `uc_nova_ligacao`. Both branches
                        ' filter on _idUC.
                        _idUC = IIf(IsDBNull(.Fields("id_uc").Value), 0, .Fields("id_uc").Value)
                        _idUCNovaLigacao = IIf(IsDBNull(.Fields("uc_nova_ligacao").Value), 0, .Fields("uc_nova_ligacao").Value)
                        If (_idUCNovaLigacao = 0) Then
                            Me.txtZLC.Text = classPrincipal.FormatZonaLivroConta(classPrincipal.GetValorCampoTabela("zlc", "uc", "id = " & _idUC, "           ", True, ""))
                        Else
                            Me.txtZLC.Text = classPrincipal.FormatZonaLivroConta(classPrincipal.GetValorCampoTabela("zlc", "uc_nova_ligacao", "id = " & _idUC, "           ", True, ""))
                        End If
                        Me.txtOSReclamacao.Text = IIf(IsDBNull(.Fields("historico").Value), "", .Fields("historico").Value)
                        Me.txtOSMediacao.Text = IIf(IsDBNull(.Fields("mediacao").Value), "", .Fields("mediacao").Value)
                        Me.txtOSAcao.Text = IIf(IsDBNull(.Fields("acao").Value), "", .Fields("acao").Value)
                        ' A NULL id_usuario is passed as 0 to the user-name lookup.
                        Me.txtOSUsuarioSolicitacao.Text = "Usuário: " & classPrincipal.GetNomeCompletoUsuario(IIf(IsDBNull(.Fields("id_usuario").Value), 0, .Fields("id_usuario").Value))
                    End If
                    .Close()
                End If
            End With
        End If
        'localizando informações sobre a conclusao da OS
        If (IsDate(Me.txtOSDataConclusao.Text)) Then
            ' This query runs only when a conclusion date survived the blanking above. Val then
            ' CLng turns an empty or non-numeric protocol box into 0.
            strSQL = "SELECT * "
            strSQL += "  FROM `os_conclusao` "
            strSQL += " WHERE `id` = " & CLng(Val(Me.txtOSProtocolo.Text)) & " "
            strSQL += "   AND `id_sub` = " & CLng(Val(Me.txtOSProtocoloSub.Text)) & " "
            strSQL += "ORDER BY `id` DESC "
            If (classMySQL.Consultar(strSQL, rst, True, True)) Then
                With rst
                    If (.State = ADODB.ObjectStateEnum.adStateOpen) Then
                        If (.RecordCount > 0) Then
                            ' procedente equal to 1 shows PROCEDENTE, any other non-null value (0,
                            ' 2 and so on) shows IMPROCEDENTE, and NULL leaves the situation
                            ' blank.
                            If (IsDBNull(.Fields("procedente").Value)) Then
                                strSituacao = ""
                            Else
                                strSituacao = IIf(IIf(IsDBNull(.Fields("procedente").Value), 0, .Fields("procedente").Value) = 1, "PROCEDENTE", "IMPROCEDENTE")
                            End If
                            ' Only the current row is read, which is the first one in `id`
                            ' descending order.
                            Me.txtOsConclusaoSituacao.Text = strSituacao
                            Me.txtOSConclusaoHistorico.Text = IIf(IsDBNull(.Fields("historico").Value), "", .Fields("historico").Value)
                            Me.txtOSConclusaoJusitificativa.Text = IIf(IsDBNull(.Fields("justificativa").Value), "", .Fields("justificativa").Value)
                            Me.txtOSUsuarioConclusao.Text = "Usuário: " & classPrincipal.GetNomeCompletoUsuario(IIf(IsDBNull(.Fields("id_usuario").Value), 0, .Fields("id_usuario").Value))
                        End If
                        .Close()
                    End If
                End With
            End If
        End If
        'localizando informações sobre o cancelamento ou reprovação da OS, em função da data que está preenchida
        If (IsDate(Me.txtOSDataCancelada.Text)) Then
            ' A cancellation date takes precedence. The reprovação table is queried only when
            ' there is no cancellation date, so at most one of the two fills the shared motive
            ' fields. The descending `id` order makes the first row, the one read here, the
            ' highest id.
            strSQL = "SELECT * "
            strSQL += "  FROM `os_cancelamento` "
            strSQL += " WHERE `protocolo` = " & CLng(Val(Me.txtOSProtocolo.Text)) & " "
            strSQL += "   AND `sub_protocolo` = " & CLng(Val(Me.txtOSProtocoloSub.Text)) & " "
            strSQL += "ORDER BY `id` DESC "
            If (classMySQL.Consultar(strSQL, rst, True, True)) Then
                With rst
                    If (.State = ADODB.ObjectStateEnum.adStateOpen) Then
                        If (.RecordCount > 0) Then
                            ' Cancellation and reprovação share these two boxes, so their contents
                            ' depend on which branch ran.
                            Me.txtOSMotivoCanceladoReprovado.Text = IIf(IsDBNull(.Fields("motivo").Value), "", .Fields("motivo").Value)
                            Me.txtOSUsuarioCanceladoReprovado.Text = "Usuário: " & classPrincipal.GetNomeCompletoUsuario(IIf(IsDBNull(.Fields("id_usuario").Value), 0, .Fields("id_usuario").Value))
                        End If
                        .Close()
                    End If
                End With
            End If
        ElseIf (IsDate(Me.txtOSDataReprovada.Text)) Then
            ' The reprovação lookup uses the same protocolo and sub_protocolo keys and the same
            ' newest-first order as the cancellation lookup.
            strSQL = "SELECT * "
            strSQL += "  FROM `os_reprovacao` "
            strSQL += " WHERE `protocolo` = " & CLng(Val(Me.txtOSProtocolo.Text)) & " "
            strSQL += "   AND `sub_protocolo` = " & CLng(Val(Me.txtOSProtocoloSub.Text)) & " "
            strSQL += "ORDER BY `id` DESC "
            If (classMySQL.Consultar(strSQL, rst, True, True)) Then
                With rst
                    If (.State = ADODB.ObjectStateEnum.adStateOpen) Then
                        If (.RecordCount > 0) Then
                            Me.txtOSMotivoCanceladoReprovado.Text = IIf(IsDBNull(.Fields("motivo").Value), "", .Fields("motivo").Value)
                            Me.txtOSUsuarioCanceladoReprovado.Text = "Usuário: " & classPrincipal.GetNomeCompletoUsuario(IIf(IsDBNull(.Fields("id_usuario").Value), 0, .Fields("id_usuario").Value))
                        End If
                        .Close()
                    End If
                End With
            End If
        End If
        ' The recordset has already been closed in each branch that opened it; this only drops the
        ' reference.
        rst = Nothing
    End Sub

    Private Sub dtpPrazo_GotFocus(sender As Object, e As System.EventArgs) Handles dtpPrazo.GotFocus
        ' This runs on every focus, so any date the user picked is replaced each time the picker
        ' is re-entered. For example, a current day of the 10th yields the 25th when no month
        ' boundary is crossed.
        Dim dtHoje As DateTime = classPrincipal.GetDataHoraMySQL
        Me.dtpPrazo.Value = DateAdd(DateInterval.Day, 15, dtHoje)
    End Sub
End Class

' Shows the logged-in user a reminder of pending ombudsman forwardings for the sectors the user
' belongs to, and pushes their next reminder back when the window closes. On load, a query joins
' forwarding, control and ombudsman rows with status_enc 'PE' that are due now. Each row is
' written as a text block into irtCaixaTexto, and its forwarding id is recorded in
' iIdsEncaminhamentoListados. On close, those ids limit an UPDATE that increments the notification
' count and sets the next notification time. The load handler must run first, because the list it
' fills decides whether closing updates anything.
Imports Modulos.classPrincipal
Imports Modulos.classMySQL
Imports ADODB

Public Class classNotificacaoOuvidoria

   ''' <summary>
   ''' The form whose icon this window copies during load.
   ''' </summary>
   Private iFormularioOrigem As System.Windows.Forms.Form

   ''' <summary>
   ''' Forwarding ids shown by the load handler; the close handler joins them with commas to choose
   ''' which rows to postpone.
   ''' </summary>
   Private iIdsEncaminhamentoListados As New System.Collections.Generic.List(Of String)

   Public Sub New(pFormOwner As Form)

      iFormularioOrigem = pFormOwner
      InicializaComponentes()

   End Sub

   Sub EventoFormulario_Carregando(sender As Object, e As EventArgs)

      ' The same instant is written into the SQL as yyyy-MM-dd HH:mm:ss, so the due test compares
      ' against the time returned by GetDataHoraMySQL.
      Dim lAgoraTempoAtual As DateTime = Modulos.classPrincipal.GetDataHoraMySQL()

      Dim lSTR_COMANDO_SQL As String = ""
      Dim lRST_SQL As New ADODB.Recordset

      ' Atribui o icone do formulario do cadastro de ordens de servico ao fomulario
      Me.Icon = iFormularioOrigem.Icon

      lSTR_COMANDO_SQL = "SELECT `ouvidoria`.`id`, " & vbCrLf
      lSTR_COMANDO_SQL &= "      `ouvidoria`.`protocolo`,  " & vbCrLf
      lSTR_COMANDO_SQL &= "      `ouvidoria`.`protocolo_sub`,  " & vbCrLf
      lSTR_COMANDO_SQL &= "      `ouvidoria`.`id_classificacao_comercial`, " & vbCrLf
      lSTR_COMANDO_SQL &= "      `ouvidoria`.`descricao_classificacao_comercial`, " & vbCrLf
      lSTR_COMANDO_SQL &= "      `ouvidoria`.`nome_usuario`, " & vbCrLf
      lSTR_COMANDO_SQL &= "      `ouvidoria_encaminhamento`.`id` `id_encaminhamento`, " & vbCrLf
      lSTR_COMANDO_SQL &= "      `ouvidoria_encaminhamento`.`observacao`, " & vbCrLf
      lSTR_COMANDO_SQL &= "      `ouvidoria_encaminhamento`.`descricao_ouvidoria_usuario`, " & vbCrLf
      lSTR_COMANDO_SQL &= "      `ouvidoria_encaminhamento`.`descricao_ouvidoria_setor` " & vbCrLf
      lSTR_COMANDO_SQL &= "  FROM " & Modulos.classPrincipal.mySqlDataBase & ".`ouvidoria_encaminhamento`, " & vbCrLf
      lSTR_COMANDO_SQL &= "       " & Modulos.classPrincipal.mySqlDataBase & ".`ouvidoria_controle`, " & vbCrLf
      lSTR_COMANDO_SQL &= "       " & Modulos.classPrincipal.mySqlDataBase & ".`ouvidoria` " & vbCrLf
      lSTR_COMANDO_SQL &= " WHERE `ouvidoria_controle`.`id` = `ouvidoria_encaminhamento`.`id_ouvidoria_controle` " & vbCrLf
      lSTR_COMANDO_SQL &= "   AND `ouvidoria_controle`.`id_ouvidoria` = `ouvidoria_encaminhamento`.`id_ouvidoria_controle_ouvidoria` " & vbCrLf
      lSTR_COMANDO_SQL &= "   AND `ouvidoria`.`id` = `ouvidoria_controle`.`id_ouvidoria` " & vbCrLf
      lSTR_COMANDO_SQL &= "   AND `ouvidoria`.`status_enc` = 'PE' " & vbCrLf
      ' A forwarding is due when it has never been notified or its next time has passed. For
      ' example, with data_notificacao at 10:00 and now at 10:05 the row is listed, but with 10:20
      ' it waits.
      lSTR_COMANDO_SQL &= "   AND (`ouvidoria_encaminhamento`.`data_notificacao` IS NULL OR `ouvidoria_encaminhamento`.`data_notificacao` <= '" & Format(lAgoraTempoAtual, "yyyy-MM-dd HH:mm:ss") & "') " & vbCrLf
      lSTR_COMANDO_SQL &= "   AND EXISTS(SELECT * " & vbCrLf
      lSTR_COMANDO_SQL &= "                FROM `ouvidoria_usuario_setor` " & vbCrLf
      ' The user id is concatenated into the subquery, so only forwardings to a sector linked to
      ' this user qualify.
      lSTR_COMANDO_SQL &= "               WHERE `ouvidoria_usuario_setor`.`id_ouvidoria_usuario` = " & Modulos.classPrincipal.usuario.id & " " & vbCrLf
      lSTR_COMANDO_SQL &= "                 AND `ouvidoria_usuario_setor`.`id_ouvidoria_setor` = `ouvidoria_encaminhamento`.`id_ouvidoria_setor`) "

      ' If the query reports failure, nothing is shown and the id list stays empty, so closing
      ' makes no update.
      If Modulos.classMySQL.Consultar(lSTR_COMANDO_SQL, lRST_SQL, True, True) Then
         With lRST_SQL
            If (.State = ObjectStateEnum.adStateOpen) Then
               If .RecordCount > 0 Then
                  While Not .EOF
                     ' For De, Para, Setor, Protocolo and id, a database null prints as 0, while
                     ' Tipo and Obs print an empty string instead.
                     irtCaixaTexto.Text &=
                        "De:" & IIf(IsDBNull(.Fields("nome_usuario").Value), 0, .Fields("nome_usuario").Value) & vbCrLf

                     irtCaixaTexto.Text &=
                        "Para:" & IIf(IsDBNull(.Fields("descricao_ouvidoria_usuario").Value), 0, .Fields("descricao_ouvidoria_usuario").Value) & vbCrLf

                     irtCaixaTexto.Text &=
                        "Setor:" & IIf(IsDBNull(.Fields("descricao_ouvidoria_setor").Value), 0, .Fields("descricao_ouvidoria_setor").Value) & vbCrLf

                     ' These three appends form one line; protocolo 123, protocolo_sub 2 and id 45
                     ' give "Protocolo:123/2 - 45".
                     irtCaixaTexto.Text &=
                        "Protocolo:" & IIf(IsDBNull(.Fields("protocolo").Value), 0, .Fields("protocolo").Value)
                     irtCaixaTexto.Text &=
                        "/" & IIf(IsDBNull(.Fields("protocolo_sub").Value), 0, .Fields("protocolo_sub").Value)
                     irtCaixaTexto.Text &=
                        " - " & IIf(IsDBNull(.Fields("id").Value), 0, .Fields("id").Value) & vbCrLf

                     irtCaixaTexto.Text &=
                        "Tipo: " & IIf(IsDBNull(.Fields("id_classificacao_comercial").Value), "", .Fields("id_classificacao_comercial").Value) &
                        " - " & IIf(IsDBNull(.Fields("descricao_classificacao_comercial").Value), "", .Fields("descricao_classificacao_comercial").Value) & vbCrLf

                     irtCaixaTexto.Text &=
                        "Obs: " & IIf(IsDBNull(.Fields("observacao").Value), "", .Fields("observacao").Value)

                     ' Recording the id here ties the later postponement to exactly the
                     ' forwardings the user saw.
                     iIdsEncaminhamentoListados.Add(CStr(.Fields("id_encaminhamento").Value))

                     ' The separator is added only when another record follows, so no separator
                     ' trails the last block.
                     .MoveNext()
                     If Not .EOF Then
                        irtCaixaTexto.Text &= vbCrLf & "========" & vbCrLf
                     End If
                  End While
                  ' The caret goes back to the start, so the window opens showing the first record
                  ' rather than the end of the text.
                  irtCaixaTexto.SelectionStart = 0
                  irtCaixaTexto.SelectionLength = 0
               End If

               .Close()
            End If
         End With
      End If

      lRST_SQL = Nothing
   End Sub

   Sub EventoFormulario_Fechado(sender As Object, e As FormClosedEventArgs)
      ' Only the forwardings listed when the alert opened are counted and postponed; the clock is
      ' read again for the new reminder time.
      If iIdsEncaminhamentoListados.Count = 0 Then Exit Sub

      ' A new server time is read because the window may stay open for a while, and the next
      ' reminder counts from the closing moment.
      Dim lAgoraTempoAtual As DateTime = Modulos.classPrincipal.GetDataHoraMySQL()

      Dim lSTR_COMANDO_SQL As String = ""

      ' Atualiza a notificação atual
      lSTR_COMANDO_SQL = "UPDATE " & Modulos.classPrincipal.mySqlDataBase & ".`ouvidoria_encaminhamento`, " & vbCrLf
      lSTR_COMANDO_SQL &= "      " & Modulos.classPrincipal.mySqlDataBase & ".`ouvidoria_controle`, " & vbCrLf
      lSTR_COMANDO_SQL &= "      " & Modulos.classPrincipal.mySqlDataBase & ".`ouvidoria` " & vbCrLf
      lSTR_COMANDO_SQL &= "   SET `ouvidoria_encaminhamento`.`quantidade_notificacao` = `ouvidoria_encaminhamento`.`quantidade_notificacao` + 1, " & vbCrLf
      ' Closing at 14:00 sets the next reminder to 14:15 and adds one to quantidade_notificacao.
      lSTR_COMANDO_SQL &= "       `ouvidoria_encaminhamento`.`data_notificacao` = '" & Format(DateAdd(DateInterval.Minute, 15, lAgoraTempoAtual), "yyyy-MM-dd HH:mm:ss") & "' " & vbCrLf
      lSTR_COMANDO_SQL &= " WHERE `ouvidoria_controle`.`id` = `ouvidoria_encaminhamento`.`id_ouvidoria_controle` " & vbCrLf
      lSTR_COMANDO_SQL &= "   AND `ouvidoria_controle`.`id_ouvidoria` = `ouvidoria_encaminhamento`.`id_ouvidoria_controle_ouvidoria` " & vbCrLf
      lSTR_COMANDO_SQL &= "   AND `ouvidoria`.`id` = `ouvidoria_controle`.`id_ouvidoria` " & vbCrLf
      lSTR_COMANDO_SQL &= "   AND `ouvidoria`.`status_enc` = 'PE' " & vbCrLf
      ' The due, status and sector conditions from the load query are repeated, so rows that were
      ' shown but are no longer due or pending are left unchanged.
      lSTR_COMANDO_SQL &= "   AND (`ouvidoria_encaminhamento`.`data_notificacao` IS NULL OR `ouvidoria_encaminhamento`.`data_notificacao` <= '" & Format(lAgoraTempoAtual, "yyyy-MM-dd HH:mm:ss") & "') "
      lSTR_COMANDO_SQL &= "   AND EXISTS(SELECT * "
      lSTR_COMANDO_SQL &= "                FROM `ouvidoria_usuario_setor` "
      lSTR_COMANDO_SQL &= "               WHERE `ouvidoria_usuario_setor`.`id_ouvidoria_usuario` = " & Modulos.classPrincipal.usuario.id & " "
      lSTR_COMANDO_SQL &= "                 AND `ouvidoria_usuario_setor`.`id_ouvidoria_setor` = `ouvidoria_encaminhamento`.`id_ouvidoria_setor`) "
      ' The joined ids, such as "12,15,20", are bound to the placeholder, and FIND_IN_SET returns
      ' their position, which is above 0 only for listed ids.
      lSTR_COMANDO_SQL &= "   AND FIND_IN_SET(`ouvidoria_encaminhamento`.`id`, ?) > 0 "

      Modulos.classMySQL.ExecutarParametros(lSTR_COMANDO_SQL, String.Join(",", iIdsEncaminhamentoListados.ToArray()))
   End Sub

End Class

Imports Modulos

Partial Public Class frmOrdemServicoConclusao
  Inherits System.Windows.Forms.Form

  Private Function TextoSql(ByVal valor As String) As String
    ' Backslash is doubled before quotes because MySQL treats it as an escape, so a value ending
    ' in a backslash would otherwise swallow the closing quote.
    Return Replace(Replace(valor, "\", "\\"), "'", "''")
  End Function

#Region "Concluir"
  Private Sub btConcluir_Click(sender As System.Object, e As System.EventArgs) Handles btConcluir.Click

    ' Convert.ToDateTime throws if the opening date text is empty or not a date. A completion
    ' equal to the opening time passes.
    If dtpConclusao.Value < Convert.ToDateTime(txtDataSolicitacao.Text) Then
      MsgBox("A data e hora de conclusão deve ser maior do que a data e hora de abertura da OS!", MsgBoxStyle.Exclamation, "Atenção")
      Exit Sub
    End If

    If txtCodigoComercial.Text = "200.01" Then

      ' Verificar se código tem alguma origem
      ' Se código for de vistoria de corte, pedir para que seja informado Origem, Tipo e Detalhe
      If TxtCodigoOrigem.Text = "" Then
        MsgBox("Favor informar a Origem!", MsgBoxStyle.Exclamation, "Atenção")
        TxtCodigoOrigem.Focus()
        Exit Sub
      End If

      If TxtCodigoTipo.Text = "" Then
        MsgBox("Favor informar o Tipo!", MsgBoxStyle.Exclamation, "Atenção")
        TxtCodigoTipo.Focus()
        Exit Sub
      End If

      ' The detail is required only when a cause has been filled in.
      If TxtCodigoDetalhe.Text = "" And TxtCodigoCausa.Text <> "" Then
        MsgBox("Favor informar o Detalhe!", MsgBoxStyle.Exclamation, "Atenção")
        TxtCodigoDetalhe.Focus()
        Exit Sub
      End If

    End If

    ' The grouping check wins over bConcluirTodos: with grouping on, the listed orders are not
    ' visited.
    If txtCodigoComercial.Text = "200.01" And conclui_agrupamento = True Then
      ConcluirOs(True)
      sConcluiManobra(protocolo, sub_protocolo)
      Dim ssql As String
      Dim rrs As ADODB.Recordset

      ' The query must run while protocolo still holds the parent order, before the loop reassigns
      ' it.
      ssql = "SELECT * FROM `ordem_servico_agrupamento` WHERE `protocolo_mae` = '" & TextoSql(protocolo) & "' AND `sub_mae` = '" & sub_protocolo & "'"
      rrs = New ADODB.Recordset
      If classMySQL.Consultar(ssql, rrs, True, True) = True Then
        Do While rrs.EOF = False
          ' This overwrites the form's protocolo and sub_protocolo, so after the loop they hold
          ' the last grouped order, not the parent.
          protocolo = rrs.Fields("protocolo_agrupado").Value
          sub_protocolo = rrs.Fields("sub_agrupado").Value
          LocalizarOS(protocolo, sub_protocolo)
          ListarHistorico()
          Application.DoEvents()
          ' Grouped orders are only concluded here; sConcluiManobra runs only for the parent.
          ConcluirOs(True)
          rrs.MoveNext()
        Loop
      End If

    ElseIf txtCodigoComercial.Text = "200.01" And conclui_agrupamento = False And bConcluirTodos = False Then
      ConcluirOs(True)
      sConcluiManobra(protocolo, sub_protocolo)
    ElseIf txtCodigoComercial.Text = "200.01" And conclui_agrupamento = False And bConcluirTodos = True Then
      Dim item As ListViewItem
      For Each item In lvOS.Items
        protocolo = item.SubItems(1).Text
        ' Columns 1 and 3 of the list hold the protocol and sub-protocol; the sub-protocol text
        ' must be numeric to convert to Integer.
        sub_protocolo = item.SubItems(3).Text
        LocalizarOS(protocolo, sub_protocolo)
        ListarHistorico()
        Application.DoEvents()
        ConcluirOs(True)
        sConcluiManobra(protocolo, sub_protocolo)
      Next
    Else
      ConcluirOs(True)
      sConcluiManobra(protocolo, sub_protocolo)
    End If

    Me.Close()

  End Sub

  Private Sub btReprovar_Click(sender As System.Object, e As System.EventArgs) Handles btReprovar.Click
    ' Rejecting code 200.01 skips the confirmation and the date check below.
    If txtCodigoComercial.Text = "200.01" And conclui_agrupamento = False Then
      ConcluirOs(False)
      sConcluiManobra(protocolo, sub_protocolo)
    ElseIf txtCodigoComercial.Text = "200.01" And conclui_agrupamento = True Then
      ConcluirOs(False)
      sConcluiManobra(protocolo, sub_protocolo)

      Dim ssql As String
      Dim rrs As ADODB.Recordset

      ssql = "SELECT * FROM `ordem_servico_agrupamento` WHERE `protocolo_mae` = '" & TextoSql(protocolo) & "' AND `sub_mae` = '" & sub_protocolo & "'"
      rrs = New ADODB.Recordset
      If classMySQL.Consultar(ssql, rrs, True, True) = True Then
        Do While rrs.EOF = False
          protocolo = rrs.Fields("protocolo_agrupado").Value
          sub_protocolo = rrs.Fields("sub_agrupado").Value
          LocalizarOS(protocolo, sub_protocolo)
          ListarHistorico()
          Application.DoEvents()
          ConcluirOs(False)
          rrs.MoveNext()
        Loop
      End If

    Else
      ' DefaultButton2 makes No the default, so pressing Enter does not reject.
      If MsgBox("Deseja concluir com Reprovação?", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2) = MsgBoxResult.Yes Then
        If dtpConclusao.Value < Convert.ToDateTime(txtDataSolicitacao.Text) Then
          MsgBox("A data e hora de conclusão deve ser maior do que a data e hora de abertura da OS!", MsgBoxStyle.Exclamation, "Atenção")
          Exit Sub
        End If

        Dim iIdUC As Integer
        Dim iCliente As Integer
        Dim iReclamante As Integer

        iIdUC = classPrincipal.GetValorCampoTabela("`id_uc`", "`os`", "`id` = '" & TextoSql(protocolo) & "' AND `id_sub` = " & sub_protocolo, 0, True, "")
        iCliente = classPrincipal.GetValorCampoTabela("`id_consumidor`", "`os`", "`id` = '" & TextoSql(protocolo) & "' AND `id_sub` = " & sub_protocolo, 0, True, "")
        iReclamante = classPrincipal.GetValorCampoTabela("`id_reclamante`", "`os`", "`id` = '" & TextoSql(protocolo) & "' AND `id_sub` = " & sub_protocolo, 0, True, "")

        If txtCodigoComercial.Text = "30.01.01" Then
          ' For 30.01.01 this form does not call ConcluirOs itself; CLng throws if protocolo is
          ' not numeric.
          Dim frmNovo As New frmOrdemServicoConclusaoMotivoReprovacao(CLng(protocolo), sub_protocolo, txtCodigoComercial.Text, txtDescrCodComercial.Text, iIdUC, iCliente, iReclamante)
          frmNovo.Show(Me)
        Else
          ConcluirOs(False)
          sConcluiManobra(protocolo, sub_protocolo)
        End If
      End If
    End If

    Me.Close()

  End Sub
#End Region

End Class

' Concludes a service order (OS), identified by protocol and sub-protocol, as approved or
' reproved, and records its history, conclusion row and manobra data. The constructor stores the
' OS key and the seccionador protocol list. Load fills the header, lists the history and builds
' the list of linked OS. Load also sets two flags: bConcluirTodos (more than one linked OS) and
' conclui_agrupamento (the OS is a mother in ordem_servico_agrupamento). The Concluir and Reprovar
' buttons pick a path from the commercial code and these flags; for groups or linked lists they
' overwrite the protocolo and sub_protocolo fields and reload the header before each ConcluirOs
' call, because ConcluirOs reads the key from those fields and the description from the header
' text boxes.
Imports Modulos

Partial Public Class frmOrdemServicoConclusao
  Inherits System.Windows.Forms.Form

  ''' <summary>
  ''' Doubles backslashes and single quotes so the value can sit inside a quoted literal in the
  ''' concatenated SQL below, e.g. O'B\x becomes O''B\\x; backslashes are replaced first so the
  ''' added quotes are not touched.
  ''' </summary>
  Private Function TextoSql(ByVal valor As String) As String
    Return Replace(Replace(valor, "\", "\\"), "'", "''")
  End Function

  ''' <summary>
  ''' The key fields must be set here, before Load runs, because every query in Load reads them.
  ''' </summary>
  Public Sub New(ByVal pProtocolo As String, ByVal pSubProtocolo As Integer, ByVal pSeccs As String)
    InitializeComponent()

    protocolo = pProtocolo
    sub_protocolo = pSubProtocolo
    sSeccs = pSeccs
  End Sub

  Private Sub frmOrdemServicoConclusao_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
    ' LocalizarOS must run first: ListarHistorico reads txtCodigo, and the linked-OS query below
    ' reads txtCodigoComercial, both of which it fills.
    LocalizarOS(protocolo, sub_protocolo)
    ListarHistorico()
    dtpConclusao.Value = BuscaUltimaDesalocacaoOS(protocolo, sub_protocolo)

    ' OS vinculadas: as da lista de protocolos do seccionador (sSeccs, ex. "( '1', '2' )") com a
    ' mesma classificação, ainda não concluídas. As colunas 1 e 3 levam protocolo e sub-protocolo.
    lvOS.Items.Clear()
    ' Appending "" turns Nothing into empty text; stripping brackets and quotes from "( '1', '2'
    ' )" leaves " 1,  2 ", which splits into "1" and "2" after Trim, while blank pieces are
    ' skipped.
    For Each id As String In (sSeccs & "").Replace("(", "").Replace(")", "").Replace("'", "").Split(",")
      If id.Trim <> "" Then
        Dim rs As ADODB.Recordset = classMySQL.ExecutarParametros("SELECT `id`, `id_sub`, `descr_class_comercial` FROM `os` WHERE `id` = ? AND `id_class_comercial` = ? AND `status` <> 'Concluída'", id.Trim, txtCodigoComercial.Text)
        Do While Not rs.EOF
          ' The id is added twice because SubItems(0) is the item text itself, so the next three
          ' adds land at indexes 1, 2 and 3.
          With lvOS.Items.Add(rs.Fields("id").Value.ToString)
            .SubItems.Add(rs.Fields("id").Value.ToString)
            .SubItems.Add(rs.Fields("descr_class_comercial").Value.ToString)
            .SubItems.Add(rs.Fields("id_sub").Value.ToString)
          End With
          rs.MoveNext()
        Loop
      End If
    Next
    ' With zero or one linked OS the single-order path is used; two or more switch 200.01
    ' conclusion to the loop over lvOS.
    bConcluirTodos = lvOS.Items.Count > 1
    ' True as soon as one row names this OS as mother; only emptiness is tested, and the rows are
    ' read again when concluding.
    conclui_agrupamento = Not classMySQL.ExecutarParametros("SELECT `id` FROM `ordem_servico_agrupamento` WHERE `protocolo_mae` = ? AND `sub_mae` = ?", protocolo, sub_protocolo).EOF
  End Sub

  Private Sub btFechar_Click(sender As System.Object, e As System.EventArgs) Handles btFechar.Click
    Me.Close()
  End Sub

  ''' <summary>
  ''' Preenche o cabeçalho com a OS pId-pIdSub; sem linha, os campos ficam como estão.
  ''' </summary>
  Private Sub LocalizarOS(ByVal pId As String, ByVal pIdSub As Integer)
    ' If no row matches, every header field keeps its previous text, including txtCodigo, which
    ' ListarHistorico then uses.
    Dim rs As ADODB.Recordset = classMySQL.ExecutarParametros("SELECT `data`, `id_class_comercial`, `descr_class_comercial`, `solicitante`, `descricao_motivo`, `prazo`, `ti`, `id_uc`, `id_reclamante`, `nome`, `historico` FROM `os` WHERE `id` = ? AND `id_sub` = ?", pId, pIdSub)

    If Not rs.EOF Then
      txtCodigo.Text = pId
      txtSubCodigo.Text = pIdSub
      txtDataSolicitacao.Text = Format(rs.Fields("data").Value, "dd/MM/yyyy HH:mm:ss")
      txtCodigoComercial.Text = rs.Fields("id_class_comercial").Value & ""
      txtDescrCodComercial.Text = rs.Fields("descr_class_comercial").Value.ToString
      txtNomeSolicitante.Text = rs.Fields("solicitante").Value.ToString
      txtMotivo.Text = rs.Fields("descricao_motivo").Value.ToString
      ' The variable label and code show the UC when id_uc is set, otherwise the claimant.
      If Not IsDBNull(rs.Fields("id_uc").Value) Then
        lblVar.Text = "Código UC:"
        txtCodigoVar.Text = rs.Fields("id_uc").Value
      Else
        lblVar.Text = "Cód Recl.:"
        txtCodigoVar.Text = rs.Fields("id_reclamante").Value.ToString
      End If
      txtDescricaoVar.Text = rs.Fields("nome").Value.ToString
      txtTI.Text = rs.Fields("ti").Value.ToString
      txtPrazo.Text = rs.Fields("prazo").Value & ""
      txtHistorico.Text = rs.Fields("historico").Value.ToString
      ' Val of an empty or non-numeric deadline is 0, giving "<Sem prazo>"; a deadline of 5 shows
      ' the opening day plus 5 days.
      If Val(txtPrazo.Text) > 0 Then
        txtDataVencto.Text = Format(CDate(rs.Fields("data").Value).AddDays(Val(txtPrazo.Text)), "dd/MM/yyyy")
      Else
        txtDataVencto.Text = "<Sem prazo>"
      End If
    End If
  End Sub

  Private Sub ListarHistorico()
    ' Filters only by the protocol in txtCodigo, not the sub-protocol, so entries of every
    ' sub-order of that protocol appear, newest first.
    Dim rs As ADODB.Recordset = classMySQL.ExecutarParametros("SELECT `data`, `historico` FROM `os_historico` WHERE `id_atendimento` = ? ORDER BY `data` DESC", txtCodigo.Text)

    lvHistorico.Items.Clear()
    Do While Not rs.EOF
      With lvHistorico.Items.Add(Format(rs.Fields("data").Value, "dd/MM/yyyy"))
        .SubItems.Add(Format(rs.Fields("data").Value, "HH:mm:ss"))
        .SubItems.Add(rs.Fields("historico").Value.ToString)
      End With
      rs.MoveNext()
    Loop
  End Sub

  ''' <summary>
  ''' Conclui a OS protocolo-sub_protocolo na data de dtpConclusao, aprovada ou reprovada, e grava o
  ''' histórico, a linha de os_conclusao e, reprovada, a observação como motivo em os_reprovacao.
  ''' Pública: frmOrdemServicoConclusaoMotivoReprovacao a chama
  ''' pelo nome.
  ''' </summary>
  Public Sub ConcluirOs(ByVal aprovada As Boolean)
    ' This yyyy-MM-dd HH:mm:ss text is used as the conclusion date in os, os_reprovacao and
    ' os_conclusao.
    Dim strData As String = Format(dtpConclusao.Value, "yyyy-MM-dd HH:mm:ss")
    Dim strStatusSub As String = IIf(aprovada, "Aprovada", "Reprovada")

    ' MySQL evaluates single-table SET assignments left to right, so data_conclusao inside the IF
    ' already holds the new date; a reproval therefore copies it into data_reprovacao, while an
    ' approval leaves data_reprovacao unchanged. strStatusSub is passed twice because it fills two
    ' placeholders.
    classMySQL.ExecutarParametros("UPDATE `os` SET `data_conclusao` = ?, `data_reprovacao` = IF(? = 'Reprovada', `data_conclusao`, `data_reprovacao`), `status` = 'Concluída', `status_sub` = ? WHERE `id` = ? AND `id_sub` = ?",
                                  strData, strStatusSub, strStatusSub, protocolo, sub_protocolo)
    If Not aprovada Then
      ' The observation becomes the reproval reason; data_hora takes the chosen conclusion date,
      ' while data_hora_usuario takes the server clock.
      classMySQL.ExecutarParametros("INSERT INTO `os_reprovacao` (`protocolo`, `sub_protocolo`, `motivo`, `data_hora`, `data_hora_usuario`, `id_usuario`) VALUES (?, ?, ?, ?, NOW(), ?)", protocolo, sub_protocolo, txtOBS.Text, strData, classPrincipal.usuario.id)
    End If

    ' Read back after the update to pass the customer keys to the history writer; appending "" and
    ' Val turn null columns into 0.
    Dim rs As ADODB.Recordset = classMySQL.ExecutarParametros("SELECT `id_uc`, `id_consumidor`, `id_reclamante`, `uc_nova_ligacao` FROM `os` WHERE `id` = ? AND `id_sub` = ?", protocolo, sub_protocolo)
    Dim uc As Integer = Val(rs.Fields("id_uc").Value & "")
    Dim consumidor As Integer = Val(rs.Fields("id_consumidor").Value & "")
    Dim reclamante As Integer = Val(rs.Fields("id_reclamante").Value & "")
    Dim nova_ligacao As String = Val(rs.Fields("uc_nova_ligacao").Value & "")

    ' Writes e.g. "{123-1} 200.01-Desc: CONCLUÍDA C/ APROVAÇÃO"; code and description come from
    ' the header, so the header must describe the order being concluded.
    classPrincipal.GravarHistoricoOs("{" & protocolo & "-" & sub_protocolo & "} " & txtCodigoComercial.Text & "-" & txtDescrCodComercial.Text & ": CONCLUÍDA " & IIf(aprovada, "C/ APROVAÇÃO", "C/ REPROVAÇÃO"), uc, consumidor, reclamante, protocolo, sub_protocolo, nova_ligacao)
    ' A second history entry carries the observation only when some was typed.
    If txtOBS.Text.Length > 0 Then
      classPrincipal.GravarHistoricoOs("{" & protocolo & "-" & sub_protocolo & "} " & txtCodigoComercial.Text & "-" & txtDescrCodComercial.Text & ": " & txtOBS.Text, uc, consumidor, reclamante, protocolo, sub_protocolo, nova_ligacao)
    End If

    ' procedente is 1 or 0 from the approval flag; here data_hora_usuario receives the conclusion
    ' date rather than the server clock.
    classMySQL.ExecutarParametros("INSERT INTO `os_conclusao` (`id`, `id_sub`, `data`, `id_class_comercial`, `descr_class_comercial`, `historico`, `justificativa`, `procedente`, `data_hora_usuario`, `medidor_lacre_caixa`, `medidor_lacre`, `medidor_outros_lacres`, `id_usuario`) VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?)",
                                  protocolo, sub_protocolo, strData, txtCodigoComercial.Text, txtDescrCodComercial.Text, txtOBS.Text, txtJustificativa.Text, IIf(aprovada, 1, 0), strData, txtLacreCaixa.Text, txtLacreMedidor.Text, txtLacreOutros.Text, classPrincipal.usuario.id)
  End Sub

  ''' <summary>
  ''' Grava a origem, o tipo, a causa e o detalhe (DEC/FEC) e o motivo da manobra informados, que
  ''' frmExportacaoManobras lê de os_conclusao_dec_fec e os_motivo_causas.
  ''' </summary>
  Private Sub sConcluiManobra(ByVal pProtocolo As String, ByVal pSubProtocolo As Integer)
    ' The DEC/FEC row is written only when an origin is given; empty type, cause or detail codes
    ' are passed as Nothing instead of empty text, while their descriptions go as typed.
    If TxtCodigoOrigem.Text <> "" Then
      classMySQL.ExecutarParametros("INSERT INTO `" & classPrincipal.strBD_FatD & "`.`os_conclusao_dec_fec` (`protocolo`, `sub_protocolo`, `id_dec_fec_origem`, `nome_dec_fec_origem`, `id_dec_fec_tipo`, `nome_dec_fec_tipo`, `id_dec_fec_causa`, `nome_dec_fec_causa`, `id_dec_fec_detalhe`, `nome_dec_fec_detalhe`) VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?, ?)",
                                    pProtocolo, pSubProtocolo, TxtCodigoOrigem.Text, TxtDescricaoOrigem.Text, IIf(TxtCodigoTipo.Text = "", Nothing, TxtCodigoTipo.Text), TxtDescricaoTipo.Text, IIf(TxtCodigoCausa.Text = "", Nothing, TxtCodigoCausa.Text), TxtDescricaoCausa.Text, IIf(TxtCodigoDetalhe.Text = "", Nothing, TxtCodigoDetalhe.Text), TxtDescricaoDetalhe.Text)
    End If
    ' Written independently of the DEC/FEC row, whenever a sub-cause code is present.
    If TxtCodigoMotivoCausas.Text <> "" Then
      classMySQL.ExecutarParametros("INSERT INTO `" & classPrincipal.strBD_FatD & "`.`os_motivo_causas` (`protocolo`, `sub_protocolo`, `id_motivo`, `descricao_motivo`) VALUES (?, ?, ?, ?)", pProtocolo, pSubProtocolo, TxtCodigoMotivoCausas.Text, TxtDescricaoMotivoCausas.Text)
    End If
  End Sub

#Region "Concluir"
  Private Sub btConcluir_Click(sender As System.Object, e As System.EventArgs) Handles btConcluir.Click

    ' Parses the opening date that LocalizarOS formatted into the header, so a conclusion earlier
    ' than the opening stops everything.
    If dtpConclusao.Value < Convert.ToDateTime(txtDataSolicitacao.Text) Then
      MsgBox("A data e hora de conclusão deve ser maior do que a data e hora de abertura da OS!", MsgBoxStyle.Exclamation, "Atenção")
      Exit Sub
    End If

    ' For 200.01, origin and type are required; detail is required only when a cause was chosen.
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

      If TxtCodigoDetalhe.Text = "" And TxtCodigoCausa.Text <> "" Then
        MsgBox("Favor informar o Detalhe!", MsgBoxStyle.Exclamation, "Atenção")
        TxtCodigoDetalhe.Focus()
        Exit Sub
      End If

    End If

    ' The mother gets the manobra rows; each grouped child is then concluded as approved, but
    ' without sConcluiManobra.
    If txtCodigoComercial.Text = "200.01" And conclui_agrupamento = True Then
      ConcluirOs(True)
      sConcluiManobra(protocolo, sub_protocolo)
      Dim ssql As String
      Dim rrs As ADODB.Recordset

      ' The mother key is quoted into the SQL text through TextoSql; sub_mae is compared as quoted
      ' text.
      ssql = "SELECT * FROM `ordem_servico_agrupamento` WHERE `protocolo_mae` = '" & TextoSql(protocolo) & "' AND `sub_mae` = '" & sub_protocolo & "'"
      rrs = New ADODB.Recordset
      If classMySQL.Consultar(ssql, rrs, True, True) = True Then
        Do While rrs.EOF = False
          ' Overwriting the key fields makes ConcluirOs act on the child, and after the loop they
          ' hold the last child; the form closes right after.
          protocolo = rrs.Fields("protocolo_agrupado").Value
          sub_protocolo = rrs.Fields("sub_agrupado").Value
          ' Reloading the header is needed because ConcluirOs takes code and description for
          ' history and os_conclusao from the text boxes.
          LocalizarOS(protocolo, sub_protocolo)
          ListarHistorico()
          ' Lets the form repaint with each child's data between conclusions.
          Application.DoEvents()
          ConcluirOs(True)
          rrs.MoveNext()
        Loop
        rrs.Close()
      End If

    ElseIf txtCodigoComercial.Text = "200.01" And conclui_agrupamento = False And bConcluirTodos = False Then
      ConcluirOs(True)
      sConcluiManobra(protocolo, sub_protocolo)
    ElseIf txtCodigoComercial.Text = "200.01" And conclui_agrupamento = False And bConcluirTodos = True Then
      ' Each listed OS is concluded with the same origin, type, cause, detail and sub-cause
      ' entered once on this form.
      Dim item As ListViewItem
      For Each item In lvOS.Items
        protocolo = item.SubItems(1).Text
        sub_protocolo = item.SubItems(3).Text
        LocalizarOS(protocolo, sub_protocolo)
        ListarHistorico()
        Application.DoEvents()
        ConcluirOs(True)
        sConcluiManobra(protocolo, sub_protocolo)
      Next
    Else
      ' Codes other than 200.01 also call sConcluiManobra, which writes only for the fields that
      ' were filled.
      ConcluirOs(True)
      sConcluiManobra(protocolo, sub_protocolo)
    End If

    Me.Close()

  End Sub

  Private Sub btReprovar_Click(sender As System.Object, e As System.EventArgs) Handles btReprovar.Click
    ' For 200.01 there is no confirmation and no date check; the observation is the reason for
    ' every reproved order.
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
      ' Grouped children are reproved with the same reason but get no manobra rows, as in the
      ' approval path.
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
        rrs.Close()
      End If

    Else
      ' DefaultButton2 makes No the default; answering No skips everything but still closes the
      ' form.
      If MsgBox("Deseja concluir com Reprovação?", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2) = MsgBoxResult.Yes Then
        If dtpConclusao.Value < Convert.ToDateTime(txtDataSolicitacao.Text) Then
          MsgBox("A data e hora de conclusão deve ser maior do que a data e hora de abertura da OS!", MsgBoxStyle.Exclamation, "Atenção")
          Exit Sub
        End If

        Dim iIdUC As Integer
        Dim iCliente As Integer
        Dim iReclamante As Integer

        ' Each key is read separately from os for the reproval-reason form, with 0 passed to
        ' GetValorCampoTabela.
        iIdUC = classPrincipal.GetValorCampoTabela("`id_uc`", "`os`", "`id` = '" & TextoSql(protocolo) & "' AND `id_sub` = " & sub_protocolo, 0, True, "")
        iCliente = classPrincipal.GetValorCampoTabela("`id_consumidor`", "`os`", "`id` = '" & TextoSql(protocolo) & "' AND `id_sub` = " & sub_protocolo, 0, True, "")
        iReclamante = classPrincipal.GetValorCampoTabela("`id_reclamante`", "`os`", "`id` = '" & TextoSql(protocolo) & "' AND `id_sub` = " & sub_protocolo, 0, True, "")

        ' Only 30.01.01 asks for a reason in a modal form, which concludes the order itself
        ' through ConcluirOs; the form closes afterwards either way.
        If txtCodigoComercial.Text = "30.01.01" Then
          Dim frmNovo As New frmOrdemServicoConclusaoMotivoReprovacao(CLng(protocolo), sub_protocolo, txtCodigoComercial.Text, txtDescrCodComercial.Text, iIdUC, iCliente, iReclamante)
          frmNovo.ShowDialog(Me)
        Else
          ConcluirOs(False)
          sConcluiManobra(protocolo, sub_protocolo)
        End If
      End If
    End If

    Me.Close()

  End Sub
#End Region

#Region "Sub-causas e OS vinculadas"
  ''' <summary>
  ''' Mostra a sub-causa pId do cadastro de motivos de causas; a pesquisa a devolve por este nome.
  ''' </summary>
  Public Sub LocalizarMotivoCausa(ByVal pId As Integer)
    Dim rs As ADODB.Recordset = classMySQL.ExecutarParametros("SELECT `descricao` FROM `motivo_causas` WHERE `id` = ?", pId)

    ' An unknown code shows a warning and clears both sub-cause fields through the clear button's
    ' handler.
    If rs.EOF Then
      MsgBox("A sub-causa '" & pId & "' não foi localizada!", MsgBoxStyle.Exclamation, "Atenção")
      btLimparMotivoCausa_Click(Nothing, Nothing)
    Else
      TxtCodigoMotivoCausas.Text = pId
      TxtDescricaoMotivoCausas.Text = rs.Fields("descricao").Value.ToString
    End If
  End Sub

  Private Sub btPesquisarMotivoCausa_Click(sender As System.Object, e As System.EventArgs) Handles btPesquisarMotivoCausa.Click
    Dim vPesquisa As New Apoio.UI.frmPesquisaSimples
    vPesquisa.p0TituloJanelaPesquisa = "Pesquisar Sub-Causas"
    vPesquisa.p1FormOrigem = Me
    ' The search form calls this method by name on p1FormOrigem, so renaming LocalizarMotivoCausa
    ' or making it Private breaks the lookup.
    vPesquisa.p2MetodoOrigem = "LocalizarMotivoCausa"
    vPesquisa.p3Tabela = "`motivo_causas`"
    vPesquisa.p5OrdemListagem = "`descricao`"
    vPesquisa.p6Colunas = {{"Código", "D"}, {"Descrição", "E"}}
    vPesquisa.p7ColunasLista = {"`id`", "`descricao`"}
    vPesquisa.p8ColunasFiltro = {"`id`", "`descricao`"}
    vPesquisa.Show(Me)
  End Sub

  Private Sub btLimparMotivoCausa_Click(sender As System.Object, e As System.EventArgs) Handles btLimparMotivoCausa.Click
    TxtCodigoMotivoCausas.Clear()
    TxtDescricaoMotivoCausas.Clear()
  End Sub

  Private Sub TxtCodigoMotivoCausas_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles TxtCodigoMotivoCausas.KeyDown
    ' Enter looks up only a positive numeric code; Val of empty text is 0, so an empty field does
    ' nothing.
    If e.KeyCode = Keys.Enter And Val(TxtCodigoMotivoCausas.Text) > 0 Then LocalizarMotivoCausa(Val(TxtCodigoMotivoCausas.Text))
  End Sub

  Private Sub TxtCodigoMotivoCausas_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TxtCodigoMotivoCausas.KeyPress
    classPrincipal.SomenteInteger(e.KeyChar)
  End Sub

  Private Sub txtCapacidade_GotFocus(sender As Object, e As System.EventArgs) Handles txtCapacidade.GotFocus
    ' Selecting all on focus lets a new value replace the old one as it is typed.
    txtCapacidade.SelectAll()
  End Sub

  Private Sub txtCapacidade_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtCapacidade.KeyPress
    classPrincipal.SomenteDouble(e.KeyChar, txtCapacidade)
  End Sub

  ''' <summary>Abre a OS vinculada escolhida (colunas 1 e 3: protocolo e sub-protocolo).</summary>
  Private Sub lvOS_DoubleClick(sender As Object, e As System.EventArgs) Handles lvOS.DoubleClick
    If lvOS.SelectedItems.Count > 0 Then
      ' Reads protocol and sub-protocol from columns 1 and 3 filled in Load; CLng and CInt convert
      ' them for the view form.
      Dim frm As New frmOrdemServicoVisualizacao(CLng(lvOS.SelectedItems(0).SubItems(1).Text), CInt(lvOS.SelectedItems(0).SubItems(3).Text))
      frm.Show(Me)
    End If
  End Sub
#End Region

End Class

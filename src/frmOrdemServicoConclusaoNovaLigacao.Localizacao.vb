Imports ADODB
Imports Modulos
Imports Modulos.classPrincipal

Partial Public Class frmOrdemServicoConclusaoNovaLigacao
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The order number and sub-number stored here are the filters used by every later query of the
    ''' form. They are set after InitializeComponent and before Load runs, so LocalizarOS and
    ''' CarregaVistorias already see them. The number arrives as text and is converted with CLng
    ''' only where it is written into SQL text.
    ''' </summary>
    Public Sub New(ByVal pProtocolo As String, ByVal pSubProtocolo As Integer)
        InitializeComponent()

        protocolo = pProtocolo
        sub_protocolo = pSubProtocolo
    End Sub

    ''' <summary>
    ''' Rebuilds the voltage list from the tensao table in ascending order. Clearing first keeps a
    ''' second call from duplicating entries. When the query fails nothing is added, and the
    ''' recordset is closed only if it was actually opened.
    ''' </summary>
    Private Sub CarregaComboTensao()

        Dim sql As String = ""
        Dim rst As New ADODB.Recordset

        cmbTensao.Items.Clear()

        sql = "SELECT `tensao` "
        sql &= "FROM `tensao` "
        sql &= "ORDER BY `tensao` "

        If classMySQL.Consultar(sql, rst, True, True) Then

            Do Until rst.EOF

                cmbTensao.Items.Add(rst.Fields("tensao").Value)

                rst.MoveNext()

            Loop

            ' With a single voltage it is preselected, so the user does not have to choose it.
            If cmbTensao.Items.Count = 1 Then
                cmbTensao.SelectedIndex = 0
            End If

        End If

        If rst.State = ADODB.ObjectStateEnum.adStateOpen Then
            rst.Close()
        End If

    End Sub

    ''' <summary>
    ''' Runs the same voltage query as CarregaComboTensao and refills cmbTensao the same way,
    ''' including preselecting a lone value. The zone, book and account boxes are not touched here.
    ''' </summary>
    Private Sub CarregaZLC()

        Dim sql As String = ""
        Dim rst As New ADODB.Recordset

        cmbTensao.Items.Clear()

        sql = "SELECT `tensao` "
        sql &= "FROM `tensao` "
        sql &= "ORDER BY `tensao` "

        If classMySQL.Consultar(sql, rst, True, True) Then

            Do Until rst.EOF

                cmbTensao.Items.Add(rst.Fields("tensao").Value)

                rst.MoveNext()

            Loop

            If cmbTensao.Items.Count = 1 Then
                cmbTensao.SelectedIndex = 0
            End If

        End If

    End Sub

    ''' <summary>
    ''' Lists in lvVistorias the inspections that hang from this order, one row per os record.
    ''' Rejection and cancellation reasons are joined in by protocol and sub-protocol. The list is
    ''' cleared first, so calling it again shows the current state instead of appending. The locals
    ''' are overwritten for each row, and only data carries over from the previous row when its
    ''' column is null.
    ''' </summary>
    Private Sub CarregaVistorias()

        Dim status As String = ""
        Dim status_sub As String = ""
        Dim vistoria_id As Double = 0
        Dim vistoria_sub_id As Integer = 0
        Dim data As Date = GetDataHoraMySQL()
        Dim data_conclusao As Date = GetDataHoraMySQL()
        Dim data_reprovacao As Date = GetDataHoraMySQL()
        Dim motivo_reprovacao As String = ""
        Dim data_cancelamento As Date = GetDataHoraMySQL()
        Dim motivo_cancelamento As String = ""
        Dim ti As String = ""
        Dim prazo As Integer = 0

        Dim sql As String = ""
        Dim rst As New ADODB.Recordset

        lvVistorias.Items.Clear()

        ' Rows are the order's child records (id = protocolo, id_sub_parent = sub_protocolo) with
        ' commercial class 30.01.01. CLng keeps the protocol numeric in the SQL text and throws if
        ' it is not a number.
        sql = "SELECT `os`.*, `os_reprovacao`.`motivo` `motivo_reprovacao`, `os_cancelamento`.`motivo` `motivo_cancelamento` "
        sql &= " FROM " & strBancoDados & ".`os` "
        sql &= " LEFT JOIN " & strBancoDados & ".`os_reprovacao` ON(`os_reprovacao`.`protocolo` = `os`.`id` AND `os_reprovacao`.`sub_protocolo` = `os`.`id_sub`) "
        sql &= " LEFT JOIN " & strBancoDados & ".`os_cancelamento` ON(`os_cancelamento`.`protocolo` = `os`.`id` AND `os_cancelamento`.`sub_protocolo` = `os`.`id_sub`) "
        sql &= "WHERE `os`.`id` = " & CLng(Me.protocolo) & " "
        sql &= "  AND `os`.`id_sub_parent` = " & sub_protocolo & " "

        ' Complemento
        sql &= "  AND `os`.`id_class_comercial` = '30.01.01' "

        If classMySQL.Consultar(sql, rst, True, True) Then

            With rst

                ' 1 is ADODB adStateOpen. The recordset is closed only when it was actually
                ' opened.
                If .State = ADODB.ObjectStateEnum.adStateOpen Then

                    If .RecordCount > 0 Then

                        Do While Not .EOF

                            ' A null status is shown as "Incluída", so such rows can be opened by
                            ' double-click.
                            status = IIf(IsDBNull(.Fields("status").Value), "Incluída", .Fields("status").Value)

                            status_sub = IIf(IsDBNull(.Fields("status_sub").Value), "", .Fields("status_sub").Value)

                            vistoria_id = IIf(IsDBNull(.Fields("id").Value), 0, .Fields("id").Value)

                            vistoria_sub_id = IIf(IsDBNull(.Fields("id_sub").Value), 0, .Fields("id_sub").Value)

                            ' A null date keeps the previous row's value, or the server time for
                            ' the first row.
                            data = IIf(IsDBNull(.Fields("data").Value), data, .Fields("data").Value)

                            ' A null date becomes the 1900-01-01 marker that is compared below to
                            ' show a blank cell. 01/01 reads the same in day-first and month-first
                            ' cultures, so parsing does not depend on locale.
                            data_conclusao = IIf(IsDBNull(.Fields("data_conclusao").Value), "01/01/1900 00:00:00", .Fields("data_conclusao").Value)

                            data_reprovacao = IIf(IsDBNull(.Fields("data_reprovacao").Value), "01/01/1900 00:00:00", .Fields("data_reprovacao").Value)

                            motivo_reprovacao = IIf(IsDBNull(.Fields("motivo_reprovacao").Value), "", .Fields("motivo_reprovacao").Value)

                            data_cancelamento = IIf(IsDBNull(.Fields("data_cancelamento").Value), "01/01/1900 00:00:00", .Fields("data_cancelamento").Value)

                            motivo_cancelamento = IIf(IsDBNull(.Fields("motivo_cancelamento").Value), "", .Fields("motivo_cancelamento").Value)

                            ti = IIf(IsDBNull(.Fields("ti").Value), "", .Fields("ti").Value)

                            prazo = IIf(IsDBNull(.Fields("prazo").Value), 0, .Fields("prazo").Value)

                            With lvVistorias.Items

                                'vistoria / sub_vistoria
                                .Add(status)
                                ' Column order is fixed: status, sub status, id, id_sub, date,
                                ' completion, rejection date and reason, cancellation date and
                                ' reason, ti, deadline. The double-click handler reads id and
                                ' id_sub by index 2 and 3.
                                With .Item(.Count - 1).SubItems
                                    .Add(status_sub)
                                    .Add(CStr(vistoria_id))
                                    .Add(CStr(vistoria_sub_id))
                                    .Add(CStr(data))

                                    ' Each date is compared with the same marker the null case
                                    ' stored, so only real dates are written. CStr formats them in
                                    ' the current culture.
                                    If data_conclusao = Convert.ToDateTime("01/01/1900 00:00:00") Then
                                        .Add("")
                                    Else
                                        .Add(CStr(data_conclusao))
                                    End If

                                    If data_reprovacao = Convert.ToDateTime("01/01/1900 00:00:00") Then
                                        ' Two blanks keep the later columns aligned when there is
                                        ' no rejection.
                                        .Add("")
                                        .Add("")
                                    Else
                                        .Add(CStr(data_reprovacao))
                                        .Add(motivo_reprovacao)
                                    End If

                                    If data_cancelamento = Convert.ToDateTime("01/01/1900 00:00:00") Then
                                        ' Two blanks keep ti and the deadline in their columns
                                        ' when there is no cancellation.
                                        .Add("")
                                        .Add("")
                                    Else
                                        .Add(CStr(data_cancelamento))
                                        .Add(motivo_cancelamento)
                                    End If

                                    .Add(ti)
                                    .Add(CStr(prazo))

                                End With

                            End With

                            .MoveNext()

                        Loop

                    End If

                    .Close()

                End If

            End With

        End If

        ' On a failed query nothing was opened, so only the reference is dropped.
        rst = Nothing

    End Sub

    ''' <summary>
    ''' Double-clicking opens the inspection conclusion form for the selected rows, passing the id
    ''' and id_sub cells.
    ''' </summary>
    Private Sub lvVistorias_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lvVistorias.MouseDoubleClick
        If lvVistorias.Items.Count > 0 Then

            ' Every selected row is checked, so a multi-selection can open several inspection
            ' forms at once.
            For Each lvItem As ListViewItem In lvVistorias.SelectedItems

                ' Only included inspections open. Other statuses are ignored silently.
                If lvItem.SubItems(0).Text = "Incluída" Then

                    ' vistoria incluída
                    Dim vistoria As New frmOrdemServicoConclusaoVistoria(lvItem.SubItems(2).Text, CInt(lvItem.SubItems(3).Text))
                    ' The form is shown non-modally with this form as owner, so the user can keep
                    ' working here while it is open.
                    vistoria.Show(Me)

                End If
            Next

        End If
    End Sub

    ''' <summary>
    ''' Leaving the book field proposes the next free account for the zone and book, and this
    ''' replaces whatever account was in txtConta.
    ''' </summary>
    Private Sub txtLivro_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLivro.Leave
        ' The next code is looked up only when both zone and book are filled in.
        If txtZona.Text.Length > 0 And txtLivro.Text.Length > 0 Then
            ' localizar próxima ZLC
            LocalizarProximaZLC()
        End If
    End Sub

    ''' <summary>
    ''' Asks the billing database for the highest numeric account in the given zone and book and
    ''' adds one. Zone and book are sent as parameters, not built into the SQL. For example, if the
    ''' highest account is "000041", CAST gives 41 and the query returns 42. With no account yet,
    ''' IFNULL turns the missing maximum into 0 and the result is 1.
    ''' </summary>
    Private Sub LocalizarProximaZLC()
        ' Próxima conta livre na zona e livro informados
        Dim rst As ADODB.Recordset = classMySQL.ExecutarParametros("SELECT IFNULL(MAX(CAST(`conta` AS UNSIGNED)), 0) + 1 AS `proxima` FROM `" & strBD_FatWin & "`.`uc_faturamento` WHERE `zona` = ? AND `livro` = ?", txtZona.Text, txtLivro.Text)

        ' The aggregate query always returns one row, so the field is read without an EOF check.
        ' Format pads to six digits, e.g. 42 becomes "000042", which fits the 11-character ZLC.
        txtConta.Text = Format(CLng(rst.Fields("proxima").Value), "000000")
    End Sub

#Region "Carga e dados da OS"
    ''' <summary>
    ''' Load order matters. LocalizarOS sets IdUC, idConsumidor and uc_nova_ligacao, which the
    ''' conclusion uses later. The inspection list and the default conclusion time come after it.
    ''' </summary>
    Private Sub frmOrdemServicoConclusaoNovaLigacao_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        CarregaComboTensao()
        CarregaTabelaComboBox(cmbDisjuntor, "disjuntor", "id", "descricao", "`ativo` = 1", "descricao", "ASC", strBD_Medicao, False)
        CarregaTabelaComboBox(cmbTipoPadraoMedicao, "tipo_padrao_medicao", "id", "descricao", "`ativo` = 1", "descricao", "ASC", strBD_Medicao, False)
        LocalizarOS()
        CarregaVistorias()
        ' The conclusion time starts at the value BuscaUltimaDesalocacaoOS returns for this order
        ' and sub-order. btConcluir later rejects a time earlier than the request time.
        dtpConclusao.Value = BuscaUltimaDesalocacaoOS(protocolo, sub_protocolo)
    End Sub

    Private Sub frmOrdemServicoConclusaoNovaLigacao_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Pesquisar is invoked by name through late binding, and only when the owner is the form
        ' named frmOrdemServico. Any other owner is left alone.
        If Owner IsNot Nothing AndAlso Owner.Name = "frmOrdemServico" Then CallByName(Owner, "Pesquisar", CallType.Method)
    End Sub

    ''' <summary>
    ''' Preenche o cabeçalho com a OS e, da unidade a ligar (uc_nova_ligacao, ou a uc já cadastrada),
    ''' a ZLC, a rota, a sequência e o medidor. Sem ZLC, a zona, o livro e a conta ficam editáveis.
    ''' </summary>
    Private Sub LocalizarOS()
        ' Both joins use os.id_uc. The order's uc_nova_ligacao flag decides, column by column,
        ' whether values come from the staging uc_nova_ligacao row or from the registered uc, so
        ' one query serves both cases.
        Dim rs As ADODB.Recordset = classMySQL.ExecutarParametros("SELECT `os`.*, IF(`os`.`uc_nova_ligacao` = 1, `uc_nova_ligacao`.`zlc`, `uc`.`zlc`) AS `zlc_uc`, IF(`os`.`uc_nova_ligacao` = 1, `uc_nova_ligacao`.`rota`, `uc`.`rota`) AS `rota_uc`, " &
                                                                  "IF(`os`.`uc_nova_ligacao` = 1, `uc_nova_ligacao`.`sequencia`, `uc`.`sequencia`) AS `sequencia_uc`, IF(`os`.`uc_nova_ligacao` = 1, `uc_nova_ligacao`.`id_medidor`, `uc`.`id_medidor`) AS `id_medidor_uc` " &
                                                                  "FROM `os` LEFT JOIN `uc_nova_ligacao` ON `uc_nova_ligacao`.`id` = `os`.`id_uc` LEFT JOIN `uc` ON `uc`.`id` = `os`.`id_uc` WHERE `os`.`id` = ? AND `os`.`id_sub` = ?", protocolo, sub_protocolo)
        ' Without the order row, the header stays blank and IdUC, idConsumidor and the flag are
        ' not assigned.
        If rs.EOF Then Exit Sub

        ' Appending "" turns a null into an empty string, which Val reads as 0, so a null flag
        ' counts as an already registered unit.
        uc_nova_ligacao = Val(rs.Fields("uc_nova_ligacao").Value & "") = 1
        IdUC = Val(rs.Fields("id_uc").Value & "")
        idConsumidor = Val(rs.Fields("id_consumidor").Value & "")
        txtCodigo.Text = protocolo
        txtSubCodigo.Text = sub_protocolo
        txtDataSolicitacao.Text = Format(rs.Fields("data").Value, "dd/MM/yyyy HH:mm:ss")
        txtCodigoComercial.Text = rs.Fields("id_class_comercial").Value.ToString
        txtDescrCodComercial.Text = rs.Fields("descr_class_comercial").Value.ToString
        txtNomeSolicitante.Text = rs.Fields("solicitante").Value.ToString
        txtMotivo.Text = rs.Fields("descricao_motivo").Value.ToString
        txtCodigoVar.Text = IdUC
        txtDescricaoVar.Text = rs.Fields("nome").Value.ToString
        txtTI.Text = rs.Fields("ti").Value.ToString
        txtPrazo.Text = rs.Fields("prazo").Value.ToString
        txtHistorico.Text = rs.Fields("historico").Value.ToString
        ' The due date is the request time plus prazo days, e.g. prazo 5 gives five days after the
        ' request. A prazo of 0 or blank shows "<Sem prazo>".
        txtDataVencto.Text = IIf(Val(txtPrazo.Text) > 0, Format(CDate(rs.Fields("data").Value).AddDays(Val(txtPrazo.Text)), "dd/MM/yyyy"), "<Sem prazo>")

        Dim zlc As String = rs.Fields("zlc_uc").Value.ToString
        ' Only a full 11-character ZLC is split into 3 zone, 2 book and 6 account digits, e.g.
        ' "00112000345" gives zone "001", book "12" and account "000345". Any other length, empty
        ' included, leaves the boxes blank and enables them and the search button so the user can
        ' build the code.
        If zlc.Length = 11 Then
            txtZona.Text = zlc.Substring(0, 3)
            txtLivro.Text = zlc.Substring(3, 2)
            txtConta.Text = zlc.Substring(5, 6)
        Else
            For Each ctl As Control In {txtZona, txtLivro, txtConta, btPesqZLC}
                ctl.Enabled = True
            Next
        End If
        txtRota.Text = rs.Fields("rota_uc").Value.ToString
        txtSequencia.Text = rs.Fields("sequencia_uc").Value.ToString
        ' The meter is loaded only for a positive id, so a null or 0 id_medidor leaves the meter
        ' fields untouched.
        If Val(rs.Fields("id_medidor_uc").Value & "") > 0 Then LocalizarMedidor(rs.Fields("id_medidor_uc").Value)
    End Sub
#End Region

#Region "Medidor, ramal e transformador"
    ''' <summary>Mostra o medidor pIdMedidor; a pesquisa de medidores o devolve por este nome.</summary>
    Public Sub LocalizarMedidor(ByVal pIdMedidor As Long)
        Dim rs As ADODB.Recordset = classMySQL.ExecutarParametros("SELECT * FROM `" & strBD_Medicao & "`.`medidor` WHERE `id` = ?", pIdMedidor)

        ' Fields are cleared before the result is checked, so a code that is not found leaves the
        ' meter section empty instead of showing the previous meter. txtGrandezaMedida is cleared
        ' but not refilled here.
        btLimparMedidor_Click(Nothing, Nothing)
        If rs.EOF Then
            MsgBox("O medidor '" & pIdMedidor & "' não foi localizado!", MsgBoxStyle.Exclamation, strTituloMensagem)
        Else
            txtCodigoMedidor.Text = pIdMedidor
            txtNumeroMedidor.Text = rs.Fields("numero").Value.ToString
            txtModelo.Text = rs.Fields("modelo").Value.ToString
            txtFabricante.Text = rs.Fields("descricao_fabricante").Value.ToString
            txtTipoMedidor.Text = rs.Fields("descricao_tipo_medidor").Value.ToString
            txtTipoFase.Text = rs.Fields("descricao_tipo_fase").Value.ToString
            txtTensao.Text = rs.Fields("descricao_tensao").Value.ToString
            txtCorrente.Text = rs.Fields("descricao_corrente").Value.ToString
            txtConstanteKwh.Text = rs.Fields("const_kwh").Value.ToString
            txtUltimaLeitura.Text = rs.Fields("ultima_leitura_kwh").Value.ToString
            txtLacreMedidor.Text = rs.Fields("lacre_medidor").Value.ToString
            txtLacreCaixa.Text = rs.Fields("lacre_caixa").Value.ToString
            txtOutrosLacres.Text = rs.Fields("outros_lacres").Value.ToString
            ' The transformer code is copied only when the meter has a positive one. Otherwise
            ' txtCodigoTransformador keeps its content, because btLimparMedidor_Click does not
            ' clear it.
            If Val(rs.Fields("id_transformador").Value & "") > 0 Then txtCodigoTransformador.Text = rs.Fields("id_transformador").Value
        End If
    End Sub

    Private Sub btPesquisarMedidor_Click(sender As Object, e As System.EventArgs) Handles btPesquisarMedidor.Click
        Medicao.UI.modPesquisa.PesquisarMedidor(Me, "LocalizarMedidor", strBD_Medicao)
    End Sub

    Private Sub btLimparMedidor_Click(sender As Object, e As System.EventArgs) Handles btLimparMedidor.Click
        For Each txt As TextBox In {txtCodigoMedidor, txtNumeroMedidor, txtModelo, txtFabricante, txtTipoMedidor, txtTipoFase, txtGrandezaMedida, txtTensao, txtCorrente, txtConstanteKwh, txtUltimaLeitura, txtLacreMedidor, txtLacreCaixa, txtOutrosLacres}
            txt.Clear()
        Next
    End Sub

    ''' <summary>
    ''' Mostra o ramal Id_Ramal (ativo) e as unidades ligadas nele; as pesquisas de ramal o devolvem
    ''' por este nome.
    ''' </summary>
    Public Sub LocalizarRamal(ByVal Id_Ramal As Long)
        ' Only active branches are found. For an inactive or missing id, the message appears after
        ' the fields and the unit list have been cleared.
        Dim rs As ADODB.Recordset = classMySQL.ExecutarParametros("SELECT * FROM `" & strBD_Medicao & "`.`ramal` WHERE `id` = ? AND `ativo` = 1", Id_Ramal)

        btLimparRamal_Click(Nothing, Nothing)
        If rs.EOF Then
            MsgBox("O ramal '" & Id_Ramal & "' não foi localizado!", MsgBoxStyle.Exclamation, strTituloMensagem)
            Exit Sub
        End If
        txtCodigoRamal.Text = Id_Ramal
        ' Each flag goes through Val of its text, so null counts as 0 and only 1 adds the letter.
        ' The letters come out in A, B, C, N order, e.g. fase_a, fase_c and fase_n set to 1 give
        ' "ACN".
        txtFaseLigacaoRamal.Text = IIf(Val(rs.Fields("fase_a").Value & "") = 1, "A", "") & IIf(Val(rs.Fields("fase_b").Value & "") = 1, "B", "") & IIf(Val(rs.Fields("fase_c").Value & "") = 1, "C", "") & IIf(Val(rs.Fields("fase_n").Value & "") = 1, "N", "")
        ' A null, or any value other than "S", shows as aerial.
        txtTipoLigacaoRamal.Text = IIf(rs.Fields("tipo_ligacao").Value.ToString = "S", "Subterrânea", "Aérea")
        ' Val turns a null stock code into 0.
        txtCodigoAlmoxRamal.Text = Val(rs.Fields("id_almox").Value & "")
        txtDescricaoAlmoxRamal.Text = rs.Fields("descricao_almox").Value.ToString
        txtFormacaoRamal.Text = rs.Fields("descricao_formacao").Value.ToString

        ' The variable is reused for the second query. The units on this branch fill
        ' lvRamalAgrupado, which btLimparRamal_Click emptied above.
        rs = classMySQL.ExecutarParametros("SELECT `id`, `nome` FROM `uc` WHERE `id_ramal` = ?", Id_Ramal)
        Do While Not rs.EOF
            ' Items.Add returns the new item, so the name is attached to that same row.
            lvRamalAgrupado.Items.Add(rs.Fields("id").Value.ToString).SubItems.Add(rs.Fields("nome").Value.ToString)
            rs.MoveNext()
        Loop
    End Sub

    Private Sub btPesqRamal_Click(sender As Object, e As System.EventArgs) Handles btPesqRamal.Click
        ' The search is limited to active branches, matching the ativo filter in LocalizarRamal.
        PesquisarRamal(Me, "LocalizarRamal", strBD_Medicao, "`ativo` = 1")
    End Sub

    Private Sub btPesqRamalAgrupado_Click(sender As Object, e As System.EventArgs) Handles btPesqRamalAgrupado.Click
        ' The grouped search gets the filter `id_ramal` <> 0 and reports back by calling
        ' LocalizarRamal.
        PesquisarRamalAgrupado(Me, "LocalizarRamal", "`id_ramal` <> 0 ")
    End Sub

    Private Sub btNovoRamal_Click(sender As Object, e As System.EventArgs) Handles btNovoRamal.Click
        ' The branch registration dialog receives the database names and this form, and is shown
        ' modally.
        Dim frm As New Medicao.UI.frmCadastroRamal(strBD_Medicao, strBD_Almox, strBD_Vida, strBancoDados, Me)
        frm.ShowDialog(Me)
    End Sub

    Private Sub btLimparRamal_Click(sender As Object, e As System.EventArgs) Handles btLimparRamal.Click
        For Each txt As TextBox In {txtCodigoRamal, txtFaseLigacaoRamal, txtTipoLigacaoRamal, txtCodigoAlmoxRamal, txtDescricaoAlmoxRamal, txtFormacaoRamal}
            txt.Clear()
        Next
        lvRamalAgrupado.Items.Clear()
    End Sub

    Private Sub txtCodigoRamal_LostFocus(sender As Object, e As System.EventArgs) Handles txtCodigoRamal.LostFocus
        ' A typed code is looked up only when it is positive and both phase and type are empty,
        ' i.e. no branch is shown yet. A branch already loaded is not reloaded just because focus
        ' leaves the box.
        If Val(txtCodigoRamal.Text) > 0 And txtFaseLigacaoRamal.Text & txtTipoLigacaoRamal.Text = "" Then LocalizarRamal(Val(txtCodigoRamal.Text))
    End Sub

    ''' <summary>Mostra o transformador pId; a pesquisa de transformadores o devolve por este nome.</summary>
    Public Sub LocalizarTransformador(ByVal pId As Long)
        ' Only existence is checked. The box gets the code when the id exists and is cleared
        ' otherwise.
        If classMySQL.ExecutarParametros("SELECT `id` FROM `" & strBD_Medicao & "`.`transformador` WHERE `id` = ?", pId).EOF Then
            MsgBox("O transformador '" & pId & "' não foi localizado!", MsgBoxStyle.Exclamation, strTituloMensagem)
            txtCodigoTransformador.Clear()
        Else
            txtCodigoTransformador.Text = pId
        End If
    End Sub

    Private Sub btPesqTransformador_Click(sender As Object, e As System.EventArgs) Handles btPesqTransformador.Click
        ' The generic search lists id, number, description and power from the transformer table,
        ' ordered by number and filterable on the first three columns. It returns the chosen id by
        ' calling LocalizarTransformador.
        Dim vPesquisa As New Apoio.UI.frmPesquisaSimples
        vPesquisa.p0TituloJanelaPesquisa = "Pesquisar Transformadores"
        vPesquisa.p1FormOrigem = Me
        vPesquisa.p2MetodoOrigem = "LocalizarTransformador"
        vPesquisa.p3Tabela = "`" & strBD_Medicao & "`.`transformador`"
        vPesquisa.p5OrdemListagem = "`numero`"
        vPesquisa.p6Colunas = {{"Código", "D"}, {"Número", "E"}, {"Descrição", "E"}, {"Potência", "D"}}
        vPesquisa.p7ColunasLista = {"`id`", "`numero`", "`descricao`", "`potencia`"}
        vPesquisa.p8ColunasFiltro = {"`id`", "`numero`", "`descricao`"}
        vPesquisa.Show(Me)
    End Sub

    Private Sub btLimparTransformador_Click(sender As Object, e As System.EventArgs) Handles btLimparTransformador.Click
        txtCodigoTransformador.Clear()
    End Sub

    Private Sub txtCodigo_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtCodigoMedidor.KeyDown, txtCodigoRamal.KeyDown, txtCodigoTransformador.KeyDown
        ' Enter with a positive code triggers a lookup. The box that raised the event chooses
        ' which one, and any box that is neither meter nor branch is treated as the transformer
        ' box.
        If e.KeyCode <> Keys.Enter OrElse Val(CType(sender, TextBox).Text) <= 0 Then Exit Sub
        If sender Is txtCodigoMedidor Then
            LocalizarMedidor(Val(txtCodigoMedidor.Text))
        ElseIf sender Is txtCodigoRamal Then
            LocalizarRamal(Val(txtCodigoRamal.Text))
        Else
            LocalizarTransformador(Val(txtCodigoTransformador.Text))
        End If
    End Sub
#End Region

#Region "Zona, livro, conta, rota e sequência"
    Private Sub btPesqZLC_Click(sender As Object, e As System.EventArgs) Handles btPesqZLC.Click
        ' Zone and book must both be filled before the next account can be proposed.
        If txtZona.Text.Length = 0 Or txtLivro.Text.Length = 0 Then
            MsgBox("Informe a zona e o livro!", MsgBoxStyle.Exclamation, strTituloMensagem)
            txtZona.Focus()
        Else
            LocalizarProximaZLC()
        End If
    End Sub

    Private Sub txtZLC_GotFocus(sender As Object, e As System.EventArgs) Handles txtZona.GotFocus, txtLivro.GotFocus, txtConta.GotFocus, txtRota.GotFocus, txtSequencia.GotFocus
        ' Selecting all on focus lets typing replace the old value at once.
        CType(sender, TextBox).SelectAll()
    End Sub

    Private Sub txtZLC_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtZona.KeyDown, txtLivro.KeyDown, txtConta.KeyDown
        ' Enter moves to the next control in tab order.
        If e.KeyCode = Keys.Enter Then SelectNextControl(sender, True, True, True, True)
    End Sub

    Private Sub txtCodigo_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodigoMedidor.KeyPress, txtCodigoRamal.KeyPress, txtCodigoTransformador.KeyPress, txtZona.KeyPress, txtLivro.KeyPress, txtConta.KeyPress, txtRota.KeyPress, txtSequencia.KeyPress
        SomenteInteger(e.KeyChar)
    End Sub

    ''' <summary>Completa com zeros à esquerda a zona (3), o livro (2), a conta (6) e a rota (3).</summary>
    Private Sub txtZLC_LostFocus(sender As Object, e As System.EventArgs) Handles txtZona.LostFocus, txtLivro.LostFocus, txtConta.LostFocus, txtRota.LostFocus, txtSequencia.LostFocus
        Dim txt As TextBox = sender
        ' Sequence is never padded. Route pads to 3 characters and the other boxes to their
        ' MaxLength, e.g. route "5" becomes "005". Empty boxes stay empty, so a missing part still
        ' fails the 11-character check in btConcluir_Click.
        If txt.Text <> "" And txt IsNot txtSequencia Then txt.Text = txt.Text.PadLeft(IIf(txt Is txtRota, 3, txt.MaxLength), "0"c)
    End Sub
#End Region

#Region "Concluir"
    Private Sub btFechar_Click(sender As Object, e As System.EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

    Private Sub btConcluir_Click(sender As Object, e As System.EventArgs) Handles btConcluir.Click
        ' Zone, book and account joined must give 11 characters, the same layout that LocalizarOS
        ' splits.
        Dim zlc As String = txtZona.Text & txtLivro.Text & txtConta.Text
        Dim mensagem As String = ""
        ' For a new connection the unit is not in uc yet, so 0 is used: any uc row with a nonzero
        ' id holding the same ZLC or meter counts as a conflict. For an existing unit, its own row
        ' is excluded.
        Dim uc_propria As Integer = IIf(uc_nova_ligacao, 0, IdUC)

        ' Checks run in order and only the first failure is reported. The two duplicate queries at
        ' the end run only when every field check has passed.
        If txtCodigoMedidor.Text = "" Then
            mensagem = "Por favor, informe o medidor instalado!"
        ElseIf txtUltimaLeitura.Text = "" Then
            mensagem = "Por favor, informe a leitura do medidor!"
        ElseIf txtCodigoRamal.Text = "" Then
            mensagem = "Por favor, informe o ramal instalado!"
        ElseIf zlc.Length <> 11 Then
            mensagem = "Por favor, informe a zona, o livro e a conta!"
        ElseIf cmbFase.Text = "" Or cmbTensao.Text = "" Then
            mensagem = "Por favor, selecione a fase e a tensão da unidade consumidora!"
        ElseIf dtpConclusao.Value < Convert.ToDateTime(txtDataSolicitacao.Text) Then
            mensagem = "A data e hora de conclusão deve ser maior do que a data e hora de abertura da OS!"
        ElseIf Not classMySQL.ExecutarParametros("SELECT `id` FROM `uc` WHERE `zlc` = ? AND `id` <> ?", zlc, uc_propria).EOF Then
            mensagem = "A zona, livro e conta " & FormatZonaLivroConta(zlc) & " já pertence a outra unidade consumidora!"
        ElseIf Not classMySQL.ExecutarParametros("SELECT `id` FROM `uc` WHERE `id_medidor` = ? AND `id` <> ?", txtCodigoMedidor.Text, uc_propria).EOF Then
            mensagem = "O medidor informado já está instalado em outra unidade consumidora!"
        End If

        If mensagem <> "" Then
            MsgBox(mensagem, MsgBoxStyle.Exclamation, strTituloMensagem)
        ElseIf MessageBox.Show("Tem certeza que deseja concluir esta Ordem de Serviço com a data de " & dtpConclusao.Value.ToString("dd/MM/yyyy : HH:mm:ss"), strTituloMensagem, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
            ConcluirOs(True)
        End If
    End Sub

    Private Sub btReprovar_Click(sender As Object, e As System.EventArgs) Handles btReprovar.Click
        ' A rejection needs a non-blank reason, which ConcluirOs writes to os_reprovacao and to
        ' the history.
        If txtMotivoReprova.Text.Trim = "" Then
            MsgBox("Informar o texto do motivo da reprovação antes de continuar.", MsgBoxStyle.Exclamation, "Informação requerida")
            txtMotivoReprova.Focus()
        ElseIf MsgBox("Deseja concluir com Reprovação?", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2) = MsgBoxResult.Yes Then
            ConcluirOs(False)
        End If
    End Sub

    ''' <summary>
    ''' Conclui a OS na data de dtpConclusao. Reprovada, grava o motivo em os_reprovacao; aprovada,
    ''' cadastra em uc a unidade a ligar (de uc_nova_ligacao), ou atualiza a uc já cadastrada, com a
    ''' ZLC, a rota, o medidor, o ramal e as fases, ligada, e passa as OS dela para essa uc.
    ''' </summary>
    Public Sub ConcluirOs(ByVal aprovada As Boolean)
        ' The time is formatted once in MySQL's text layout and reused in every write below, so
        ' all rows of this conclusion carry the same timestamp.
        Dim strData As String = Format(dtpConclusao.Value, "yyyy-MM-dd HH:mm:ss")
        Dim strStatusSub As String = IIf(aprovada, "Aprovada", "Reprovada")

        ' The rejection date is set only when the sub-status is Reprovada. An approval keeps
        ' whatever data_reprovacao already held.
        classMySQL.ExecutarParametros("UPDATE `os` SET `data_conclusao` = ?, `data_reprovacao` = IF(? = 'Reprovada', ?, `data_reprovacao`), `status` = 'Concluída', `status_sub` = ? WHERE `id` = ? AND `id_sub` = ?",
                                      strData, strStatusSub, strData, strStatusSub, protocolo, sub_protocolo)

        If Not aprovada Then
            classMySQL.ExecutarParametros("INSERT INTO `os_reprovacao` (`protocolo`, `sub_protocolo`, `motivo`, `data_hora`, `data_hora_usuario`, `id_usuario`) VALUES (?, ?, ?, ?, NOW(), ?)", protocolo, sub_protocolo, txtMotivoReprova.Text, strData, usuario.id)
        Else
            Dim zlc As String = txtZona.Text & txtLivro.Text & txtConta.Text
            If uc_nova_ligacao Then
                ' The new unit is created from the staging row's consumer, name and address. Its
                ' remaining fields are filled by the uc UPDATE further down.
                classMySQL.ExecutarParametros("INSERT INTO `uc` (`id_consumidor`, `nome`, `endereco`, `numero`, `complemento`, `bairro`, `cidade`, `uf`, `cep`, `id_endereco`) " &
                                              "SELECT `id_consumidor`, `nome`, `endereco`, `numero`, `complemento`, `bairro`, `cidade`, `uf`, `cep`, `id_endereco` FROM `uc_nova_ligacao` WHERE `id` = ?", IdUC)
                ' GetLastInsertID gives the id of the uc row just inserted, and that id becomes
                ' the unit for the rest of the conclusion.
                Dim id_nova As Integer = GetLastInsertID("uc")
                ' Every order of this protocol that pointed at the staging row is moved to the new
                ' uc and no longer marked as a new connection. IdUC and the flag are reassigned
                ' only after this, because this WHERE still needs the staging id.
                classMySQL.ExecutarParametros("UPDATE `os` SET `id_uc` = ?, `uc_nova_ligacao` = 0 WHERE `id` = ? AND `id_uc` = ? AND `uc_nova_ligacao` = 1", id_nova, protocolo, IdUC)
                IdUC = id_nova
                uc_nova_ligacao = False
            Else
                ' For an existing unit, the audit with "O" is written before the UPDATE below and
                ' the one with "U" after it. A new unit gets only the "U" one.
                SalvarAuditoria("uc", IdUC, "O", protocolo, sub_protocolo, txtCodigoComercial.Text, "")
            End If

            ' The unit gets situacao 'L', the ZLC parts, route, sequence, meter, branch, the first
            ' letter of the phase type and the ticked phases in A, B, C, N order. A null grupo
            ' becomes 'B', and an existing one is kept.
            classMySQL.ExecutarParametros("UPDATE `uc` SET `zlc` = ?, `zona` = ?, `livro` = ?, `conta` = ?, `rota` = ?, `sequencia` = ?, `grupo` = IFNULL(`grupo`, 'B'), `situacao` = 'L', `id_medidor` = ?, `numero_medidor` = ?, `id_ramal` = ?, `tipo_fase` = ?, `fase_ligacao` = ?, `data_ligacao` = ? WHERE `id` = ?",
                                          zlc, txtZona.Text, txtLivro.Text, txtConta.Text, txtRota.Text, Val(txtSequencia.Text), txtCodigoMedidor.Text, txtNumeroMedidor.Text, txtCodigoRamal.Text, Strings.Left(cmbFase.Text, 1),
                                          IIf(chkFaseA.Checked, "A", "") & IIf(chkFaseB.Checked, "B", "") & IIf(chkFaseC.Checked, "C", "") & IIf(chkFaseN.Checked, "N", ""), strData, IdUC)
            SalvarAuditoria("uc", IdUC, "U", protocolo, sub_protocolo, txtCodigoComercial.Text, "")

            ' O medidor fica instalado, no transformador informado
            classMySQL.ExecutarParametros("UPDATE `" & strBD_Medicao & "`.`medidor` SET `situacao` = 'I', `ultima_leitura_kwh` = ?, `id_transformador` = ?, `descricao_transformador` = (SELECT `descricao` FROM `" & strBD_Medicao & "`.`transformador` WHERE `id` = ?) WHERE `id` = ?",
                                          SetDoubleMySql(txtUltimaLeitura.Text), Val(txtCodigoTransformador.Text), Val(txtCodigoTransformador.Text), txtCodigoMedidor.Text)
            SalvarRelMedidores(protocolo, sub_protocolo, txtCodigoMedidor.Text, IdUC, idConsumidor, 1, txtTipoFase.Text, txtTipoMedidor.Text, txtCodigoComercial.Text, txtDescrCodComercial.Text, txtTI.Text, dtpConclusao.Value)
            ' This history line uses IdUC after the reassignment, so for a new connection it is
            ' recorded against the newly created unit.
            GravarHistoricoOs("UC LIGADA: " & FormatZonaLivroConta(zlc), IdUC, idConsumidor, 0, protocolo, sub_protocolo, "0")
        End If

        ' The conclusion record is written for both outcomes, with procedente 1 for approval and 0
        ' for rejection. The meter and branch values on screen are saved even on rejection.
        classMySQL.ExecutarParametros("INSERT INTO `os_conclusao` (`id`, `id_sub`, `data`, `id_class_comercial`, `descr_class_comercial`, `historico`, `justificativa`, `procedente`, `id_medidor`, `medidor_numero`, `medidor_marca`, `medidor_modelo`, `medidor_leitura_kwh`, `medidor_lacre`, `medidor_lacre_caixa`, `medidor_outros_lacres`, `id_ramal`, `id_usuario`, `data_hora_usuario`) " &
                                      "VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, NOW())",
                                      protocolo, sub_protocolo, strData, txtCodigoComercial.Text, txtDescrCodComercial.Text, txtOBS.Text, txtJustificativa.Text, IIf(aprovada, 1, 0), Val(txtCodigoMedidor.Text), txtNumeroMedidor.Text, txtFabricante.Text, txtModelo.Text, txtUltimaLeitura.Text, txtLacreMedidor.Text, txtLacreCaixa.Text, txtOutrosLacres.Text, Val(txtCodigoRamal.Text), usuario.id)

        ' This is read after the approval branch. An approved new connection has already cleared
        ' uc_nova_ligacao, so "1" is written only when a new connection is rejected.
        Dim nova_ligacao As String = IIf(uc_nova_ligacao, 1, 0)
        GravarHistoricoOs("{" & protocolo & "-" & sub_protocolo & "} " & txtCodigoComercial.Text & "-" & txtDescrCodComercial.Text & ": CONCLUÍDA " & IIf(aprovada, "C/ APROVAÇÃO", "C/ REPROVAÇÃO: " & txtMotivoReprova.Text), IdUC, idConsumidor, 0, protocolo, sub_protocolo, nova_ligacao)
        ' Observations get their own history line only when they are not blank.
        If txtOBS.Text.Trim <> "" Then GravarHistoricoOs("{" & protocolo & "-" & sub_protocolo & "} " & txtCodigoComercial.Text & "-" & txtDescrCodComercial.Text & ": " & txtOBS.Text, IdUC, idConsumidor, 0, protocolo, sub_protocolo, nova_ligacao)

        ' Closing after all writes also fires FormClosed, which asks an order-list owner to run
        ' Pesquisar.
        Me.Close()
    End Sub
#End Region
End Class

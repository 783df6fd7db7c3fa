<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmAtendimentoNovaLigacao
    Inherits System.Windows.Forms.Form

    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents is what lets the Handles clauses in this class bind to these controls' events.
    ''' Assigning a different control to one of these fields moves those handlers to the new
    ''' control.
    ''' </summary>
    Friend WithEvents rbDoacaoNaoAplica As System.Windows.Forms.RadioButton
    Friend WithEvents btPesqZLC As System.Windows.Forms.Button
    Friend WithEvents txtConta As System.Windows.Forms.TextBox
    Friend WithEvents txtLivro As System.Windows.Forms.TextBox
    Friend WithEvents txtZona As System.Windows.Forms.TextBox
    Friend WithEvents lblZLC As System.Windows.Forms.Label
    Friend WithEvents Label66 As System.Windows.Forms.Label
    Friend WithEvents Label65 As System.Windows.Forms.Label
    Friend WithEvents txtClasseTarifaria As System.Windows.Forms.TextBox
    Friend WithEvents chkDoacaoKit As System.Windows.Forms.CheckBox
    Friend WithEvents chkDoacaoPadrao As System.Windows.Forms.CheckBox
    Friend WithEvents chkDoacaoRamal As System.Windows.Forms.CheckBox
    Friend WithEvents txtEmissorRG As System.Windows.Forms.TextBox
    Friend WithEvents Label69 As System.Windows.Forms.Label
    Friend WithEvents Label70 As System.Windows.Forms.Label
    Friend WithEvents btRefreshNacionalidade As System.Windows.Forms.Button
    Friend WithEvents cmbNacionalidade As System.Windows.Forms.ComboBox
    Friend WithEvents cmbConjunto As System.Windows.Forms.ComboBox
    Friend WithEvents Label71 As System.Windows.Forms.Label
    Friend WithEvents cmbEstadoCivil As System.Windows.Forms.ComboBox
    Friend WithEvents Label72 As System.Windows.Forms.Label
    Friend WithEvents btPesquisarDivida As System.Windows.Forms.ToolStripButton
    Friend WithEvents btAddLogra As System.Windows.Forms.Button
    Friend WithEvents btAddLograEntrega As System.Windows.Forms.Button
    Friend WithEvents btLimparFormEndereco As System.Windows.Forms.Button
    Friend WithEvents txtNomeUC As System.Windows.Forms.TextBox
    Friend WithEvents Label67 As System.Windows.Forms.Label
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents Label64 As System.Windows.Forms.Label
    Friend WithEvents txtRegImovel As System.Windows.Forms.TextBox
    Friend WithEvents txtFaxConsumidor As System.Windows.Forms.TextBox
    Friend WithEvents txtCelularConsumidor As System.Windows.Forms.TextBox
    Friend WithEvents txtTelefoneConsumidor As System.Windows.Forms.TextBox
    Friend WithEvents Txt_Numero_Caixa As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_Numero_Caixa As System.Windows.Forms.Label
    Friend WithEvents GroupBox16 As System.Windows.Forms.GroupBox
    Friend WithEvents Label68 As System.Windows.Forms.Label
    Friend WithEvents txtHistorico As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Holds Nothing until assigned, unlike the Integer fields below, which start at 0. Code that
    ''' reads it before it is set must allow for Nothing.
    ''' </summary>
    Private protocolo As String
    ''' <summary>
    ''' Stays 0 until Salvar stores the sub-protocol of the opened service order. btCancelar_Click
    ''' reads 0 as "nothing saved yet" and only then records the closing "F" entry itself.
    ''' </summary>
    Private sub_protocolo As Integer
    ''' <summary>
    ''' Every id here starts at 0. Code that takes 0 to mean "not yet loaded" must not receive 0 as
    ''' a real id.
    ''' </summary>
    Private id_uc As Integer
    ''' <summary>
    ''' When this is 0 at save time, Salvar inserts a new consumidor row and keeps its id here. Any
    ''' other value makes Salvar update that row instead.
    ''' </summary>
    Private id_consumidor As Integer
    ''' <summary>
    ''' Used to load the complainant, to select their load survey, and to pass on to the protocol
    ''' and order records. Salvar never changes it.
    ''' </summary>
    Private id_reclamante As Integer
    ''' <summary>
    ''' Read only in the consumer branch of LocalizarSolicitante, and Val turns an empty or null
    ''' value into 0. It stays 0 for a complainant, so LocalizarFaturasAberto lists no invoices.
    ''' </summary>
    Private ConsReg_Fatwin As Integer
    ''' <summary>
    ''' Either "C" or "R", set once in the constructor. It chooses the table read in
    ''' LocalizarSolicitante, the carga column filtered in AtualizaCarga, and the id handed to the
    ''' load-survey form.
    ''' </summary>
    Private tipo_registro As String
    ''' <summary>
    ''' Dim at class level declares a Private field, the same access as the fields above. It starts
    ''' False until something sets it.
    ''' </summary>
    Dim nova_uc As Boolean

    ''' <summary>
    ''' Holds Nothing until an instance is created. Adding to or iterating it earlier raises
    ''' NullReferenceException.
    ''' </summary>
    Private listaItens As List(Of String)
    ''' <summary>
    ''' Holds Nothing until created. A TextBox using it as AutoCompleteCustomSource shows no
    ''' suggestions until the collection is filled.
    ''' </summary>
    Private sugestoes As AutoCompleteStringCollection
    ''' <summary>
    ''' Set to True only while cbClasse_KeyUp rebuilds sugestoes. A KeyUp that arrives during the
    ''' rebuild then returns at once instead of rebuilding again.
    ''' </summary>
    Private isUpdatingSuggestions As Boolean
    ''' <summary>
    ''' Starts at 0. Any limit taken from it before assignment allows no items.
    ''' </summary>
    Private MaxItensExibidos As Integer

    ''' <summary>
    ''' Replaced by the constructor argument. It is later escaped with Replace before going into a
    ''' filter string, so it must not be Nothing by then.
    ''' </summary>
    Private codigoClassificacaoComercial As String = ""

#Region " Construtor "

    ''' <summary>
    ''' Opened by the customer service screen for the chosen requester: a consumer (pIdConsumidor),
    ''' or a complainant who is not a consumer yet (pIdReclamante), who becomes one on saving.
    ''' </summary>
    Public Sub New(ByVal pProtocolo As String, ByVal pCodigoClassificacaoComercial As String, ByVal pIdConsumidor As Integer, ByVal pIdReclamante As Integer)
        InitializeComponent()

        protocolo = pProtocolo
        codigoClassificacaoComercial = pCodigoClassificacaoComercial
        id_consumidor = pIdConsumidor
        id_reclamante = pIdReclamante
        ' IIf evaluates both arms and returns Object, which is converted to String here. A
        ' positive consumer id selects "C"; zero or a negative one selects "R". For example, (0,
        ' 57) works for complainant 57.
        tipo_registro = IIf(pIdConsumidor > 0, "C", "R")
        ' Opening the screen records an "I" entry for the protocol; Salvar and Cancelar record the "F".
        classPrincipal.InserirRegistro(protocolo, codigoClassificacaoComercial, "I", 0, 0, "", 0, "", 0, "", "")

        ' These combos must be filled before listaItens is copied from cbClasse below. Otherwise
        ' the class search would have nothing to match against.
        CarregaComboClasse(cbClasse, False)
        CarregaVencimento(cbDataVencimento, False)
        CarregaBanco(cbBancos, "C")
        ' CarregaLista clears each combo first, so calling it again replaces the items rather than
        ' appending to them.
        CarregaLista(cbTensao, "SELECT `tensao` FROM `tensao` ORDER BY `tensao`")
        ' strBD_FatWin names the billing database's schema. The other lists come from the
        ' connection's default schema.
        CarregaLista(cmbConjunto, "SELECT `codigo` FROM `" & classPrincipal.strBD_FatWin & "`.`conjunto` ORDER BY `codigo`")
        CarregaLista(cmbNacionalidade, "SELECT `descricao` FROM `nacionalidade` ORDER BY `descricao`")
        ' The id is padded to three digits so Salvar can read it back with Left(…, 3). For
        ' example, id 7 shows as "007 - …", and Val("007") gives 7.
        CarregaLista(cbAgrupamentos, "SELECT CONCAT(LPAD(`id`, 3, '0'), ' - ', `descricao`) FROM `agrupamento` ORDER BY `id`")

        ' The class list is searched by any part of its text; the typed text gets up to
        ' MaxItensExibidos suggestions.
        listaItens = cbClasse.Items.Cast(Of String).ToList
        sugestoes = New AutoCompleteStringCollection
        MaxItensExibidos = 10
        cbClasse.AutoCompleteCustomSource = sugestoes
        cbClasse.AutoCompleteSource = AutoCompleteSource.CustomSource
        cbClasse.AutoCompleteMode = AutoCompleteMode.Suggest

        txtProtocolo.Text = protocolo
        ' This must run before any invoice lookup, because it sets ConsReg_Fatwin, which
        ' LocalizarFaturasAberto depends on.
        LocalizarSolicitante()
        ' Relies on tipo_registro and the ids set above to choose whose survey is listed.
        AtualizaCarga()
    End Sub

#End Region

#Region " Localizar "

    ''' <summary>
    ''' Puts the first column of each returned row into the combo as text; a DBNull value becomes an
    ''' empty string. When Consultar returns False, the combo is left empty.
    ''' </summary>
    Private Sub CarregaLista(ByVal pCombo As ComboBox, ByVal pSQL As String)
        Dim rs As New ADODB.Recordset

        pCombo.Items.Clear()
        If classMySQL.Consultar(pSQL, rs, True, True) Then
            Do While Not rs.EOF
                pCombo.Items.Add(rs.Fields(0).Value.ToString)
                rs.MoveNext()
            Loop
        End If
    End Sub

    ''' <summary>
    ''' Fills the requester and the consumer tab from the consumer, or from the complainant, and lists
    ''' the consumer's overdue invoices.
    ''' </summary>
    Private Sub LocalizarSolicitante()
        Dim rs As ADODB.Recordset

        If tipo_registro = "C" Then
            rs = classMySQL.ExecutarParametros("SELECT * FROM `consumidor` WHERE `id` = ?", id_consumidor)
            ' With no matching row, every field keeps its initial content and the overdue-invoice
            ' lookup at the end is skipped.
            If rs.EOF Then Exit Sub
            txtTipoSolicitante.Text = "Consumidor"
            txtCodigoConsumidor.Text = id_consumidor
            txtIe.Text = rs.Fields("ie").Value.ToString
            txtEmissorRG.Text = rs.Fields("emissor_rg").Value.ToString
            cmbNacionalidade.Text = rs.Fields("nacionalidade").Value.ToString
            ' FindStringExact returns -1 for a value not in the list, which leaves the combo with
            ' no selection.
            cmbEstadoCivil.SelectedIndex = cmbEstadoCivil.FindStringExact(rs.Fields("estado_civil").Value.ToString)
            ' A null or non-date value leaves the box empty. The dd/MM/yyyy format matches what
            ' Salvar accepts back through TryParseExact.
            If IsDate(rs.Fields("data_nascimento").Value) Then txtDataNascimento.Text = Format(rs.Fields("data_nascimento").Value, "dd/MM/yyyy")
            txtNomePai.Text = rs.Fields("nome_pai").Value.ToString
            txtNomeMae.Text = rs.Fields("nome_mae").Value.ToString
            txtFaxConsumidor.Text = rs.Fields("fax").Value.ToString
            ' An empty or zero address id is not shown, since Val("") is 0.
            If Val(rs.Fields("id_endereco").Value.ToString) > 0 Then txtCodigoEnderecoC.Text = rs.Fields("id_endereco").Value.ToString
            txtQuadraC.Text = rs.Fields("quadra").Value.ToString
            txtLoteC.Text = rs.Fields("lote").Value.ToString
            txtDistritoC.Text = rs.Fields("distrito").Value.ToString
            txtMunicipioC.Text = rs.Fields("municipio").Value.ToString
            ConsReg_Fatwin = Val(rs.Fields("consreg_fatwin").Value.ToString)
        Else
            ' The alias gives the complainant's cidade the same name as the consumer's municipio.
            ' That lets the municipio read below and the shared reads after the branch use one set
            ' of field names.
            rs = classMySQL.ExecutarParametros("SELECT *, `cidade` AS `municipio` FROM `reclamante` WHERE `id` = ?", id_reclamante)
            If rs.EOF Then Exit Sub
            txtTipoSolicitante.Text = "Reclamante"
            txtCodigoConsumidor.Text = id_reclamante
            txtMunicipioC.Text = rs.Fields("municipio").Value.ToString
        End If
        ' Each column read from here on must exist in both consumidor and reclamante.
        txtNomeSolicitante.Text = rs.Fields("nome").Value.ToString
        ' The requester's name becomes the default for both the consumer and the unit name. The
        ' user may change them before saving.
        txtNomeConsumidor.Text = txtNomeSolicitante.Text
        txtNomeUC.Text = txtNomeSolicitante.Text
        txtCpfCnpj.Text = rs.Fields("cpf_cnpj").Value.ToString
        txtRg.Text = rs.Fields("rg").Value.ToString
        txtEmailConsumidor.Text = rs.Fields("email").Value.ToString
        txtTelefoneConsumidor.Text = rs.Fields("telefone").Value.ToString
        txtCelularConsumidor.Text = rs.Fields("celular").Value.ToString
        txtLogradouroC.Text = rs.Fields("endereco").Value.ToString
        txtNumeroC.Text = rs.Fields("numero").Value.ToString
        txtComplementoC.Text = rs.Fields("complemento").Value.ToString
        txtBairroC.Text = rs.Fields("bairro").Value.ToString
        txtUfC.Text = rs.Fields("uf").Value.ToString
        txtCepC.Text = rs.Fields("cep").Value.ToString

        LocalizarFaturasAberto()
    End Sub

    ''' <summary>The consumer's open and overdue invoices in the billing database.</summary>
    Private Sub LocalizarFaturasAberto()
        Dim rs As ADODB.Recordset
        Dim itm As ListViewItem
        Dim dblTotal As Double = 0

        lvFaturaAberto.Items.Clear()
        ' Zero means the requester has no billing record, so the list stays empty and the count
        ' and total show 0 and 0.00.
        If ConsReg_Fatwin > 0 Then
            rs = classMySQL.ExecutarParametros("SELECT `numnf`, `mesano`, `valortot` FROM `" & classPrincipal.strBD_FatWin & "`.`nf` " &
                                               "WHERE `cons_id` = ? AND `flgst` = '' AND `datavenc` < CURDATE() ORDER BY `datavenc`", ConsReg_Fatwin)
            Do While Not rs.EOF
                itm = lvFaturaAberto.Items.Add(rs.Fields("numnf").Value.ToString)
                itm.SubItems.Add(rs.Fields("mesano").Value.ToString)
                itm.SubItems.Add(Format(rs.Fields("valortot").Value, "#,##0.00"))
                ' The raw value is summed, not the formatted text. For example, 120.5 and 80 give
                ' 200.5, shown with the current culture's separators.
                dblTotal += rs.Fields("valortot").Value
                rs.MoveNext()
            Loop
        End If
        txtQtdeFaturasAberto.Text = lvFaturaAberto.Items.Count
        txtTotalFaturaAberto.Text = Format(dblTotal, "#,##0.00")
    End Sub

    ''' <summary>Fills one of the three address blocks from the street (logra_rua) pId.</summary>
    Private Function LocalizarEndereco(ByVal pId As Integer, ByVal pCodigo As TextBox, ByVal pLogradouro As TextBox, ByVal pBairro As TextBox, ByVal pDistrito As TextBox, ByVal pMunicipio As TextBox, ByVal pUf As TextBox, ByVal pCep As TextBox) As Boolean
        Dim rs As ADODB.Recordset = classMySQL.ExecutarParametros("SELECT * FROM `logra_rua` WHERE `id` = ?", pId)

        ' An unknown id leaves the boxes unchanged. The three callers here ignore the returned
        ' False.
        If rs.EOF Then Return False
        ' Number, complement, quadra and lote are not part of logra_rua, so they keep whatever the
        ' user typed.
        pCodigo.Text = pId
        pLogradouro.Text = rs.Fields("descricao").Value.ToString
        pBairro.Text = rs.Fields("descricao_bairro").Value.ToString
        pDistrito.Text = rs.Fields("descricao_distrito").Value.ToString
        pMunicipio.Text = rs.Fields("descricao_municipio").Value.ToString
        pUf.Text = rs.Fields("descricao_uf").Value.ToString
        pCep.Text = rs.Fields("cep").Value.ToString
        Return True
    End Function

    ''' <summary>
    ''' PesquisarEndereco hands this method's name to the search form as text. Renaming it, or
    ''' making it non-Public, breaks that link without any compile error.
    ''' </summary>
    Public Sub LocalizarEnderecoUc(ByVal pId As Integer)
        LocalizarEndereco(pId, txtCodigoEnderecoUc, txtLogradouroUc, txtBairroUc, txtDistritoUc, txtMunicipioUc, txtUfUc, txtCepUc)
        ' Keeps the delivery block equal to the unit's while the tick box is on.
        If chkUsarEnderecoUc.Checked Then CopiarEnderecoUc()
    End Sub

    Public Sub LocalizarEnderecoConsumidor(ByVal pId As Integer)
        LocalizarEndereco(pId, txtCodigoEnderecoC, txtLogradouroC, txtBairroC, txtDistritoC, txtMunicipioC, txtUfC, txtCepC)
    End Sub

    Public Sub LocalizarEnderecoEntrega(ByVal pId As Integer)
        LocalizarEndereco(pId, txtCodigoEnderecoEntrega, txtLogradouroEntrega, txtBairroEntrega, txtDistritoEntrega, txtMunicipioEntrega, txtUfEntrega, txtCepEntrega)
    End Sub

    ''' <summary>
    ''' pMetodo must name a Public method of this form, because the search form is given Me and that
    ''' name.
    ''' </summary>
    Private Sub PesquisarEndereco(ByVal pTitulo As String, ByVal pMetodo As String)
        Dim F As New Apoio.UI.frmPesquisaSimples
        F.p0TituloJanelaPesquisa = pTitulo
        F.p1FormOrigem = Me
        F.p2MetodoOrigem = pMetodo
        F.p3Tabela = "`logra_rua`"
        F.p6Colunas = Cadastro.UI.modPesquisaSimples.p6_logra_rua_colunas
        F.p7ColunasLista = Cadastro.UI.modPesquisaSimples.p7_logra_rua_colunasLista
        F.p8ColunasFiltro = Cadastro.UI.modPesquisaSimples.p8_logra_rua_colunasFiltro
        F.Show(Me)
    End Sub

    ''' <summary>The delivery address is the unit's while chkUsarEnderecoUc is ticked.</summary>
    Private Sub CopiarEnderecoUc()
        ' Also copies number, complement, quadra and lote, which a street lookup never fills.
        txtCodigoEnderecoEntrega.Text = txtCodigoEnderecoUc.Text
        txtLogradouroEntrega.Text = txtLogradouroUc.Text
        txtNumeroEntrega.Text = txtNumeroUc.Text
        txtComplementoEntrega.Text = txtComplementoUc.Text
        txtQuadraEntrega.Text = txtQuadraUc.Text
        txtLoteEntrega.Text = txtLoteUc.Text
        txtBairroEntrega.Text = txtBairroUc.Text
        txtDistritoEntrega.Text = txtDistritoUc.Text
        txtMunicipioEntrega.Text = txtMunicipioUc.Text
        txtUfEntrega.Text = txtUfUc.Text
        txtCepEntrega.Text = txtCepUc.Text
    End Sub

    ''' <summary>An unknown CNAE id clears the three CNAE fields.</summary>
    Public Sub LocalizarCnae(ByVal pId As Integer)
        Dim rs As ADODB.Recordset = classMySQL.ExecutarParametros("SELECT `codigo`, `descricao` FROM `cnae` WHERE `id` = ?", pId)

        ' Cleared first, so a failed lookup never leaves the description of a previous CNAE beside
        ' a new id.
        txtCodigoCnae.Clear()
        txtDescricaoCnae.Clear()
        If rs.EOF Then
            txtIdCnae.Clear()
        Else
            txtIdCnae.Text = pId
            txtCodigoCnae.Text = rs.Fields("codigo").Value.ToString
            txtDescricaoCnae.Text = rs.Fields("descricao").Value.ToString
        End If
    End Sub

    ''' <summary>
    ''' The id is shown even when no uc row matches, unlike LocalizarUcAgrupa. The integer is
    ''' concatenated straight into the filter text.
    ''' </summary>
    Public Sub LocalizarUCProxima(ByVal pIdUc As Integer)
        txtCodigoUCProxima.Text = pIdUc
        txtNomeUCProxima.Text = classPrincipal.GetValorCampoTabela("nome", "uc", "`id` = " & pIdUc, "", True, "").ToString
    End Sub

    ''' <summary>The unit whose invoices this one's are grouped with; an unknown code clears it.</summary>
    Public Sub LocalizarUcAgrupa(ByVal pIdUc As Integer)
        txtNomeUcAgrupa.Text = classPrincipal.GetValorCampoTabela("nome", "uc", "`id` = " & pIdUc, "", True, "").ToString
        ' An empty name is taken as "not found", so the code box is cleared. For example, an
        ' unknown 999 leaves both boxes empty. A unit whose name is empty is treated the same way.
        txtCodigoUcAgrupa.Text = IIf(txtNomeUcAgrupa.Text = "", "", pIdUc)
    End Sub

    ''' <summary>
    ''' Public because the load-survey form calls it back by name: the requester's survey, in watts.
    ''' </summary>
    Public Sub AtualizaCarga()
        Dim rs As ADODB.Recordset
        Dim itm As ListViewItem
        Dim dblTotal As Double = 0

        lvCarga.Items.Clear()
        ' Only the two fixed column names can be concatenated here. The id itself goes in as a
        ' parameter.
        rs = classMySQL.ExecutarParametros("SELECT `carga_det`.* FROM `carga` INNER JOIN `carga_det` ON `carga_det`.`id` = `carga`.`id` " &
                                           "WHERE `carga`.`" & IIf(tipo_registro = "C", "id_consumidor", "id_reclamante") & "` = ? ORDER BY `carga_det`.`descricao`", IIf(tipo_registro = "C", id_consumidor, id_reclamante))
        Do While Not rs.EOF
            ' Equipment ids are padded to five digits; for example, 42 shows as "00042".
            itm = lvCarga.Items.Add(Format(rs.Fields("id_equipamento").Value, "00000"))
            itm.SubItems.Add(rs.Fields("descricao").Value.ToString)
            itm.SubItems.Add(rs.Fields("quantidade").Value.ToString)
            itm.SubItems.Add(Format(rs.Fields("potencia_unitario").Value, "#,##0.00"))
            ' Salvar sums this column back from SubItems(4). The column order here must not
            ' change.
            itm.SubItems.Add(Format(rs.Fields("potencia_total").Value, "#,##0.00"))
            dblTotal += rs.Fields("potencia_total").Value
            rs.MoveNext()
        Loop
        txtTotalCarga.Text = Format(dblTotal, "#,##0.00")
    End Sub

#End Region

#Region " Salvar "

    ''' <summary>
    ''' Records the consumer (new for a complainant, updated for a consumer), the requested unit in
    ''' uc_nova_ligacao and the 30.01 service order for it, with the inspection order when a date is
    ''' scheduled.
    ''' </summary>
    Private Sub Salvar()
        Dim strDescricao As String
        Dim dblCarga As Double = 0
        Dim subVistoria As Integer = 0

        ' Copying before validation makes the tested and saved delivery fields match the unit's.
        If chkUsarEnderecoUc.Checked Then CopiarEnderecoUc()
        ' A non-empty message from TestarCampos stops the save before anything is written.
        Dim strMsg As String = classPrincipal.TestarCampos(txtNomeSolicitante, txtCpfCnpj, txtNomeConsumidor, txtLogradouroUc, txtNumeroUc, cbClasse, cbFase, cbDataVencimento)
        If strMsg.Length > 0 Then
            MsgBox(strMsg, MsgBoxStyle.Exclamation, "Informação requerida")
            Exit Sub
        End If
        ' An empty date is allowed and stored as NULL through NULLIF in strCampos. Other text must
        ' be exactly dd/MM/yyyy: 05/03/1980 passes, while 5/3/1980 is rejected.
        If txtDataNascimento.Text <> "" And Not Date.TryParseExact(txtDataNascimento.Text, "dd/MM/yyyy", Globalization.CultureInfo.InvariantCulture, Globalization.DateTimeStyles.None, Nothing) Then
            MsgBox("Data de nascimento inválida! Informe no formato dd/mm/aaaa.", MsgBoxStyle.Exclamation)
            TabControl1.SelectedTab = TabPageConsumidor
            txtDataNascimento.Select()
            Exit Sub
        End If
        ' Text typed into the class box must have been matched to a class.
        If cbClasse.SelectedIndex = -1 Then
            MsgBox("Selecione a classe!", MsgBoxStyle.Exclamation)
            TabControl1.SelectedTab = TabPageUC
            cbClasse.Select()
            Exit Sub
        End If
        ' Answering No leaves nothing written, so the form can still be edited and saved.
        If MsgBox("Deseja salvar os dados?", MsgBoxStyle.Question Or MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub

        ' The consumer: a complainant becomes a consumer; a consumer's data is brought up to date.
        Dim objConsumidor() As Object = {txtNomeConsumidor.Text, txtCpfCnpj.Text, txtRg.Text, txtEmissorRG.Text, txtIe.Text, txtDataNascimento.Text, txtNomeMae.Text, txtNomePai.Text,
                                         cmbNacionalidade.Text, cmbEstadoCivil.Text, txtTelefoneConsumidor.Text, txtCelularConsumidor.Text, txtFaxConsumidor.Text, txtEmailConsumidor.Text,
                                         Val(txtCodigoEnderecoC.Text), txtLogradouroC.Text, txtNumeroC.Text, txtComplementoC.Text, txtQuadraC.Text, txtLoteC.Text, txtBairroC.Text,
                                         txtDistritoC.Text, txtMunicipioC.Text, txtUfC.Text, txtCepC.Text, classPrincipal.usuario.id}
        ' The 26 placeholders are bound in order to the 26 values of objConsumidor. A new column
        ' must be added at the same position in both.
        Dim strCampos As String = "`nome` = ?, `cpf_cnpj` = ?, `rg` = ?, `emissor_rg` = ?, `ie` = ?, `data_nascimento` = STR_TO_DATE(NULLIF(?, ''), '%d/%m/%Y'), `nome_mae` = ?, `nome_pai` = ?, " &
                                  "`nacionalidade` = ?, `estado_civil` = ?, `telefone` = ?, `celular` = ?, `fax` = ?, `email` = ?, " &
                                  "`id_endereco` = ?, `endereco` = ?, `numero` = ?, `complemento` = ?, `quadra` = ?, `lote` = ?, `bairro` = ?, `distrito` = ?, `municipio` = ?, `uf` = ?, `cep` = ?, " &
                                  "`id_usuario` = ?, `data_hora_usuario` = NOW()"
        ' Zero is the complainant case. After the insert, the new id replaces the 0, so the unit
        ' and the orders refer to the new consumer.
        If id_consumidor = 0 Then
            classMySQL.ExecutarParametros("INSERT INTO `consumidor` SET " & strCampos & ", `data_cadastro` = NOW()", objConsumidor)
            id_consumidor = classPrincipal.GetLastInsertID("consumidor")
        Else
            ' The id is an Integer concatenated into the text; only the field values are
            ' parameters.
            classMySQL.ExecutarParametros("UPDATE `consumidor` SET " & strCampos & " WHERE `id` = " & id_consumidor, objConsumidor)
        End If
        txtCodigoConsumidor.Text = id_consumidor

        ' The unit: it becomes a uc row when the connection order is concluded.
        For Each itm As ListViewItem In lvCarga.Items
            ' Parses the potencia_total text that AtualizaCarga formatted. Under the same culture
            ' that formatted it, "1.500,00" reads back as 1500.
            dblCarga += CDbl(itm.SubItems(4).Text)
        Next
        ' Values bind positionally to the placeholders. The class text is split as id in the first
        ' four characters and name from the eighth: "0012 - X" gives 12 and "X". The bank id is
        ' the first five characters and the grouping id the first three, matching the LPAD in the
        ' constructor. doacao becomes "S", "N" or "". Kit, padrão and ramal count only when the
        ' donation was accepted, whatever their boxes show.
        classMySQL.ExecutarParametros("INSERT INTO `uc_nova_ligacao` SET `protocolo` = ?, `id_consumidor` = ?, `nome` = ?, `cpf_cnpj` = ?, `rg` = ?, `ie` = ?, `telefone` = ?, `celular` = ?, `fax` = ?, `email` = ?, " &
                                      "`registro_imovel` = ?, `numero_caixa` = ?, `tipo_ligacao` = ?, `grupo` = ?, `id_classe` = ?, `classe` = ?, `id_cnae` = ?, `tipo_fase` = ?, `fase_ligacao` = ?, `tensao` = ?, `regiao` = ?, `conjunto` = ?, " &
                                      "`dia_vencimento` = ?, `aparelho_saude` = ?, `estufa` = ?, `id_banco` = ?, `agencia` = ?, `conta_corrente` = ?, " &
                                      "`id_endereco` = ?, `endereco` = ?, `numero` = ?, `complemento` = ?, `quadra` = ?, `lote` = ?, `bairro` = ?, `distrito` = ?, `cidade` = ?, `uf` = ?, `cep` = ?, " &
                                      "`id_endereco_entrega` = ?, `endereco_entrega` = ?, `numero_entrega` = ?, `complemento_entrega` = ?, `quadra_entrega` = ?, `lote_entrega` = ?, `bairro_entrega` = ?, `distrito_entrega` = ?, `cidade_entrega` = ?, `uf_entrega` = ?, `cep_entrega` = ?, " &
                                      "`id_agrupamento` = ?, `id_uc_agrupamento` = ?, `id_uc_proxima` = ?, `localizacao_proxima` = ?, `doacao` = ?, `doacao_kit` = ?, `doacao_padrao` = ?, `doacao_ramal` = ?, `carga` = ?, `historico` = ?, " &
                                      "`id_usuario` = ?, `data_hora_usuario` = NOW()",
                                      protocolo, id_consumidor, txtNomeUC.Text, txtCpfCnpj.Text, txtRg.Text, txtIe.Text, txtTelefoneConsumidor.Text, txtCelularConsumidor.Text, txtFaxConsumidor.Text, txtEmailConsumidor.Text,
                                      txtRegImovel.Text, Txt_Numero_Caixa.Text, cbTipoLigacao.Text, IIf(rbGrupoA.Checked, "A", "B"), Val(Strings.Left(cbClasse.Text, 4)), Mid(cbClasse.Text, 8), Val(txtIdCnae.Text), cbFase.Text, cbFaseLigacao.Text, cbTensao.Text, cbRegiao.Text, cmbConjunto.Text,
                                      cbDataVencimento.Text, IIf(chkAparelhoSaude.Checked, 1, 0), IIf(chkEstufa.Checked, 1, 0), Val(Strings.Left(cbBancos.Text, 5)), txtAgencia.Text, txtContaCorrente.Text,
                                      Val(txtCodigoEnderecoUc.Text), txtLogradouroUc.Text, txtNumeroUc.Text, txtComplementoUc.Text, txtQuadraUc.Text, txtLoteUc.Text, txtBairroUc.Text, txtDistritoUc.Text, txtMunicipioUc.Text, txtUfUc.Text, txtCepUc.Text,
                                      Val(txtCodigoEnderecoEntrega.Text), txtLogradouroEntrega.Text, txtNumeroEntrega.Text, txtComplementoEntrega.Text, txtQuadraEntrega.Text, txtLoteEntrega.Text, txtBairroEntrega.Text, txtDistritoEntrega.Text, txtMunicipioEntrega.Text, txtUfEntrega.Text, txtCepEntrega.Text,
                                      Val(Strings.Left(cbAgrupamentos.Text, 3)), Val(txtCodigoUcAgrupa.Text), Val(txtCodigoUCProxima.Text), cbLocalizacaoProxima.Text, IIf(rbDoacaoAceito.Checked, "S", IIf(rbDoacaoNaoAceito.Checked, "N", "")),
                                      IIf(rbDoacaoAceito.Checked And chkDoacaoKit.Checked, 1, 0), IIf(rbDoacaoAceito.Checked And chkDoacaoPadrao.Checked, 1, 0), IIf(rbDoacaoAceito.Checked And chkDoacaoRamal.Checked, 1, 0),
                                      classPrincipal.SetDoubleMySql(dblCarga), txtHistorico.Text, classPrincipal.usuario.id)
        ' This id is the uc_nova_ligacao row, not a uc row. The orders, the documents and
        ' btDocumentos_Click all use it.
        id_uc = classPrincipal.GetLastInsertID("uc_nova_ligacao")
        nova_uc = True
        txtCodigoUC.Text = id_uc

        ' The service order: id_uc holds the requested unit, and uc_nova_ligacao = 1 marks it as a new connection.
        strDescricao = classPrincipal.GetValorCampoTabela("descricao", "classificacao_comercial", "id='" & codigoClassificacaoComercial.Replace("'", "''") & "'", "", True, "").ToString
        ' This "F" entry pairs with the "I" the constructor wrote. The complainant's name is sent
        ' only for an "R" requester.
        classPrincipal.InserirRegistro(protocolo, codigoClassificacaoComercial, "F", id_uc, id_consumidor, txtNomeConsumidor.Text, 0, "", id_reclamante, IIf(tipo_registro = "R", txtNomeSolicitante.Text, ""), "")
        ' The survey total in watts is divided by 1000, so 4500 is sent as 4.5. Any region other
        ' than "Rural", empty included, is sent as "U". The returned sub-protocol identifies the
        ' order from here on.
        sub_protocolo = classPrincipal.AbrirOS(protocolo, id_consumidor, codigoClassificacaoComercial, txtNomeSolicitante.Text, txtHistorico.Text, id_uc, IIf(cbRegiao.Text = "Rural", "R", "U"), dblCarga / 1000, cbFase.Text, 0, "", 0, 0, classPrincipal.usuario.id_posto_atendimento, classPrincipal.usuario.ds_posto_atendimento, 1)
        ' For example, protocol P, sub-protocol 2 and code 30.01 produce "{P-2} 30.01-<descricao>:
        ' INCLUÍDA.".
        classPrincipal.GravarHistoricoOs("{" & protocolo & "-" & sub_protocolo & "} " & codigoClassificacaoComercial & "-" & strDescricao & ": INCLUÍDA.", id_uc, id_consumidor, id_reclamante, protocolo, sub_protocolo, 1)

        ' The inspection of the new connection, when its date is scheduled.
        If dtpDataAgendamentoVistoria.Checked Then
            ' Unlike the main order, it passes sub_protocolo as its twelfth argument, where the
            ' main order passes 0. It gets its own sub-protocol, kept in subVistoria.
            subVistoria = classPrincipal.AbrirOS(protocolo, id_consumidor, "30.01.01", txtNomeSolicitante.Text, txtHistorico.Text, id_uc, IIf(cbRegiao.Text = "Rural", "R", "U"), dblCarga / 1000, cbFase.Text, 0, "", sub_protocolo, 0, classPrincipal.usuario.id_posto_atendimento, classPrincipal.usuario.ds_posto_atendimento, 1)
            ' The date is written in a fixed yyyy-MM-dd HH:mm:ss text, whatever the culture. The
            ' row is found by protocol and the inspection's sub-protocol.
            classMySQL.ExecutarParametros("UPDATE `os` SET `data_agendamento` = ? WHERE `id` = ? AND `id_sub` = ?", Format(dtpDataAgendamentoVistoria.Value, "yyyy-MM-dd HH:mm:ss"), protocolo, subVistoria)
            ' The scheduling is recorded in the main order's history, not the inspection's.
            classPrincipal.GravarHistoricoOs("{" & protocolo & "-" & sub_protocolo & "} " & codigoClassificacaoComercial & "-" & strDescricao & ": 30.01.01-VISTORIA - PROTOCOLO: " & protocolo & "-" & subVistoria & " AGENDADA PARA " & Format(dtpDataAgendamentoVistoria.Value, "dd/MM/yyyy HH:mm") & ".", id_uc, id_consumidor, id_reclamante, protocolo, sub_protocolo, 1)
        End If

        ' With the button off, the same form cannot insert a second uc_nova_ligacao row for this
        ' protocol. Closing no longer needs a cancel entry.
        btSalvar.Enabled = False
        btCancelar.Text = "Fechar"
        MsgBox("Solicitação de ligação nova salva! Protocolo: " & protocolo & "-" & sub_protocolo, MsgBoxStyle.Information)

        ' The setting is read on every save; CBool converts whatever GetConfig returns.
        If CBool(classPrincipal.GetConfig("os.abertura.imprimirDocumentos", False, "", "")) Then
            Relatorio.UI.modImpressao.ImprimeOS(protocolo, id_uc, "LIGAÇÃO NOVA", codigoClassificacaoComercial & " - " & strDescricao, Me, False, sub_protocolo, "uc_nova_ligacao", False, "")
        End If
    End Sub

#End Region

#Region " Eventos "

    Private Sub btSalvar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btSalvar.Click
        Salvar()
    End Sub

    Private Sub btCancelar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btCancelar.Click
        ' After a save, Salvar has already written the "F" entry and sub_protocolo holds the
        ' order's sub-protocol, so closing writes nothing more.
        If sub_protocolo = 0 Then
            classPrincipal.InserirRegistro(protocolo, codigoClassificacaoComercial, "F", 0, 0, "", 0, "", 0, "", "")
        End If
        Me.Close()
    End Sub

    ''' <summary>The documents of the saved request: the new-connection contract.</summary>
    Private Sub btDocumentos_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btDocumentos.Click
        ' id_uc stays 0 until Salvar succeeds, so the contract is only printed for a saved
        ' request.
        If id_uc = 0 Then
            MsgBox("Salve a solicitação antes de imprimir os documentos!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        Relatorio.UI.modImpressao.ImprimirContratoNovaLigacao(Me, False, id_uc, "uc_nova_ligacao", "consumidor")
    End Sub

    ''' <summary>The load survey of the requester; it calls AtualizaCarga back when it closes.</summary>
    Private Sub btCadastroCarga_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btCadastroCarga.Click
        ' Uses the same id that AtualizaCarga filters on, so the survey edited and the list
        ' refreshed belong to the same requester.
        Dim frm As New frmLevantamentoCarga(IIf(tipo_registro = "C", id_consumidor, id_reclamante), tipo_registro, Me, "AtualizaCarga")
        frm.Show(Me)
    End Sub

    Private Sub btPesqEnderecoUc_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btPesqEnderecoUc.Click
        PesquisarEndereco("Localizar Endereço da Unidade Consumidora", "LocalizarEnderecoUc")
    End Sub

    Private Sub btPesqEnderecoConsumidor_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btPesqEnderecoConsumidor.Click
        PesquisarEndereco("Localizar Endereço do Consumidor", "LocalizarEnderecoConsumidor")
    End Sub

    Private Sub btPesqEnderecoEntrega_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btPesqEnderecoEntrega.Click
        PesquisarEndereco("Localizar Endereço de Entrega", "LocalizarEnderecoEntrega")
    End Sub

    Private Sub btPesqUCProxima_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btPesqUCProxima.Click
        ' The method name is passed as text and must match LocalizarUCProxima exactly.
        Cadastro.UI.modPesquisaSimples.PesquisarUnidadeConsumidora(Me, "LocalizarUCProxima", "")
    End Sub

    Private Sub btPesquisarUcAgrupa_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btPesquisarUcAgrupa.Click
        Cadastro.UI.modPesquisaSimples.PesquisarUnidadeConsumidora(Me, "LocalizarUcAgrupa", "")
    End Sub

    Private Sub btLimparUcAgrupa_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btLimparUcAgrupa.Click
        ' Clearing both boxes makes Salvar store 0 as id_uc_agrupamento, since Val("") is 0.
        txtCodigoUcAgrupa.Clear()
        txtNomeUcAgrupa.Clear()
    End Sub

    Private Sub txtCodigoUcAgrupa_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles txtCodigoUcAgrupa.KeyDown
        ' Enter with a code looks the unit up, and F3 opens the search. SuppressKeyPress keeps
        ' either key from reaching the text box.
        If e.KeyCode = Keys.Enter And txtCodigoUcAgrupa.Text <> "" Then
            e.SuppressKeyPress = True
            LocalizarUcAgrupa(CInt(txtCodigoUcAgrupa.Text))
        ElseIf e.KeyCode = Keys.F3 Then
            e.SuppressKeyPress = True
            btPesquisarUcAgrupa.PerformClick()
        End If
    End Sub

    Private Sub txtCodigoUcAgrupa_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles txtCodigoUcAgrupa.KeyPress
        classPrincipal.SomenteInteger(e.KeyChar, sender)
    End Sub

    Private Sub btPesquisarCnae_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btPesquisarCnae.Click
        Dim F As New Apoio.UI.frmPesquisaSimples
        F.p0TituloJanelaPesquisa = "Localizar CNAE"
        F.p1FormOrigem = Me
        F.p2MetodoOrigem = "LocalizarCnae"
        F.p3Tabela = "`cnae`"
        F.p5OrdemListagem = "`codigo`"
        ' Each header pairs with the column in the same position of p7ColunasLista, so the two
        ' arrays must stay aligned.
        F.p6Colunas = {{"Id", "D"}, {"Código", "C"}, {"Descrição", "E"}}
        F.p7ColunasLista = {"`id`", "`codigo`", "`descricao`"}
        ' Only code and description are searched, not the id.
        F.p8ColunasFiltro = {"`codigo`", "`descricao`"}
        F.Show(Me)
    End Sub

    Private Sub txtIdCnae_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles txtIdCnae.KeyDown
        If e.KeyCode = Keys.Enter And txtIdCnae.Text <> "" Then
            e.SuppressKeyPress = True
            LocalizarCnae(CInt(txtIdCnae.Text))
        ElseIf e.KeyCode = Keys.F3 Then
            e.SuppressKeyPress = True
            btPesquisarCnae.PerformClick()
        End If
    End Sub

    Private Sub txtIdCnae_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles txtIdCnae.KeyPress
        classPrincipal.SomenteInteger(e.KeyChar, sender)
    End Sub

    Private Sub txtIdCnae_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles txtIdCnae.LostFocus
        ' An emptied id also clears the code and description, so no orphan description is left.
        If txtIdCnae.Text = "" Then
            txtCodigoCnae.Clear()
            txtDescricaoCnae.Clear()
        ElseIf txtIdCnae.Text <> classPrincipal.GetNumericFromString(txtIdCnae.Text) OrElse txtCodigoCnae.Text = "" Then
            LocalizarCnae(Val(txtIdCnae.Text))
        End If
    End Sub

    Private Sub cbClasse_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles cbClasse.KeyUp
        ' Ignores keys released while the suggestions are being rebuilt.
        If isUpdatingSuggestions Then Exit Sub
        Select Case e.KeyCode
            Case Keys.Enter
                SelecionarClasseDigitada()
                Exit Sub
            ' Navigation keys leave the suggestion list as it is, so moving through it does not
            ' rebuild it.
            Case Keys.Up, Keys.Down, Keys.Escape
                Exit Sub
        End Select
        isUpdatingSuggestions = True
        sugestoes.Clear()
        ' Matches anywhere in the item text, ignoring case, and keeps the first MaxItensExibidos
        ' matches in list order.
        sugestoes.AddRange(listaItens.Where(Function(i) i.IndexOf(cbClasse.Text, StringComparison.OrdinalIgnoreCase) > -1).Take(MaxItensExibidos).ToArray)
        isUpdatingSuggestions = False
    End Sub

    ''' <summary>Enter picks the first class whose text holds what was typed.</summary>
    Private Sub SelecionarClasseDigitada()
        ' Does nothing when an item is already selected or the box is empty.
        If cbClasse.SelectedIndex > -1 Or cbClasse.Text = "" Then Exit Sub
        Dim strItem As String = listaItens.FirstOrDefault(Function(i) i.IndexOf(cbClasse.Text, StringComparison.OrdinalIgnoreCase) > -1)
        ' For example, typed text "comer" selects the first item containing it, in any case. Text
        ' that matches nothing leaves the selection at -1, which Salvar rejects.
        If strItem IsNot Nothing Then cbClasse.SelectedIndex = cbClasse.Items.IndexOf(strItem)
    End Sub

    Private Sub cbClasse_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles cbClasse.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' KeyUp also handles Enter. Once this call has selected an item, that second call
            ' returns early because SelectedIndex is no longer -1.
            e.SuppressKeyPress = True
            SelecionarClasseDigitada()
        End If
    End Sub

    Private Sub cbClasse_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cbClasse.TextChanged
        ' Clearing the class text also clears the tariff class shown from it.
        If cbClasse.Text = "" Then txtClasseTarifaria.Clear()
    End Sub

    ''' <summary>
    ''' The classes are the billing database's tariff classes; for group B the chosen one is the
    ''' unit's tariff class too.
    ''' </summary>
    Private Sub cbClasse_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cbClasse.SelectedIndexChanged
        ' Group A, or no selection, leaves the tariff class empty.
        If cbClasse.SelectedIndex > -1 And rbGrupoB.Checked Then
            ' The four-digit id is widened to five digits. For example, "0012 - X" shows as "00012
            ' / X".
            txtClasseTarifaria.Text = Format(Val(Strings.Left(cbClasse.Text, 4)), "00000") & " / " & Mid(cbClasse.Text, 8)
        Else
            txtClasseTarifaria.Clear()
        End If
    End Sub

    ''' <summary>The connection phases offered are those with as many live wires as the phase type.</summary>
    Private Sub cbFase_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cbFase.SelectedIndexChanged
        Dim strFases() As String = {"", "AN", "BN", "CN", "ABN", "ACN", "BCN", "ABCN", "AB", "AC", "BC", "ABC"}

        cbFaseLigacao.Items.Clear()
        ' Counting letters without N, index 0 offers AN, BN and CN; index 1 offers ABN, ACN, BCN,
        ' AB, AC and BC; index 2 offers ABCN and ABC. With no selection (-1), only the empty entry
        ' is offered.
        cbFaseLigacao.Items.AddRange(strFases.Where(Function(f) f.Replace("N", "").Length = cbFase.SelectedIndex + 1).ToArray)
    End Sub

    Private Sub chkUsarEnderecoUc_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkUsarEnderecoUc.CheckedChanged
        ' Every control in GroupBox13 except the tick box itself is disabled while the box is
        ' ticked and re-enabled when it is cleared.
        For Each ctl As Control In GroupBox13.Controls
            If ctl IsNot chkUsarEnderecoUc Then ctl.Enabled = Not chkUsarEnderecoUc.Checked
        Next
        ' Copies at once, so the disabled fields already show the unit's address.
        If chkUsarEnderecoUc.Checked Then CopiarEnderecoUc()
    End Sub

    Private Sub rbDoacaoAceito_Click(ByVal sender As Object, ByVal e As EventArgs) Handles rbDoacaoAceito.Click
        ' Only enables the three boxes; which parts are donated is still the user's choice.
        chkDoacaoKit.Enabled = True
        chkDoacaoPadrao.Enabled = True
        chkDoacaoRamal.Enabled = True
    End Sub

    Private Sub rbDoacaoNaoAceito_Click(ByVal sender As Object, ByVal e As EventArgs) Handles rbDoacaoNaoAceito.Click
        ' Unticks and disables the three boxes. Salvar also ignores them unless the donation was
        ' accepted.
        For Each chk As CheckBox In {chkDoacaoKit, chkDoacaoPadrao, chkDoacaoRamal}
            chk.Checked = False
            chk.Enabled = False
        Next
    End Sub

    Private Sub txtNumero_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles txtNumeroUc.KeyPress, txtNumeroEntrega.KeyPress
        classPrincipal.SomenteInteger(e.KeyChar, sender)
    End Sub

    Private Sub txtCampo_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles txtAgencia.GotFocus, txtBairroC.GotFocus, txtBairroEntrega.GotFocus, txtBairroUc.GotFocus,
            txtCepC.GotFocus, txtCepEntrega.GotFocus, txtCepUc.GotFocus, txtCodigoCnae.GotFocus, txtCodigoConsumidor.GotFocus, txtCodigoUC.GotFocus, txtCodigoUCProxima.GotFocus,
            txtCodigoUcAgrupa.GotFocus, txtComplementoC.GotFocus, txtComplementoEntrega.GotFocus, txtComplementoUc.GotFocus, txtContaCorrente.GotFocus, txtCpfCnpj.GotFocus,
            txtDataNascimento.GotFocus, txtDescricaoCnae.GotFocus, txtDistritoC.GotFocus, txtDistritoEntrega.GotFocus, txtDistritoUc.GotFocus, txtEmailConsumidor.GotFocus,
            txtIdCnae.GotFocus, txtIe.GotFocus, txtLogradouroC.GotFocus, txtLogradouroEntrega.GotFocus, txtLogradouroUc.GotFocus, txtLoteC.GotFocus, txtLoteEntrega.GotFocus,
            txtLoteUc.GotFocus, txtMunicipioC.GotFocus, txtMunicipioEntrega.GotFocus, txtMunicipioUc.GotFocus, txtNomeConsumidor.GotFocus, txtNomeMae.GotFocus, txtNomePai.GotFocus,
            txtNomeSolicitante.GotFocus, txtNomeUCProxima.GotFocus, txtNomeUcAgrupa.GotFocus, txtNumeroC.GotFocus, txtNumeroEntrega.GotFocus, txtNumeroUc.GotFocus,
            txtQtdeFaturasAberto.GotFocus, txtQuadraC.GotFocus, txtQuadraEntrega.GotFocus, txtQuadraUc.GotFocus, txtRg.GotFocus, txtTipoSolicitante.GotFocus, txtTotalCarga.GotFocus,
            txtTotalFaturaAberto.GotFocus, txtUfC.GotFocus, txtUfEntrega.GotFocus, txtUfUc.GotFocus
        ' sender is Object, so SelectAll is resolved at run time. A control without SelectAll
        ' added to this Handles list would fail here.
        sender.SelectAll()
    End Sub

#End Region

End Class

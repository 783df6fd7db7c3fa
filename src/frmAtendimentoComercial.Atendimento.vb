Partial Public Class frmAtendimentoComercial
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The p-fields mirror the simple search form's settings and are copied to it in
    ''' btPesquisarSub_Click. p1FormOrigem is this form, so the search calls back into it.
    ''' </summary>
    Dim p1FormOrigem As Form = Me
    ''' <summary>
    ''' Name of the public method the simple search calls by name. It resolves to the seven-argument
    ''' LocalizarConsumidor overload, which matches the seven columns returned.
    ''' </summary>
    Public p2MetodoOrigem As String = "LocalizarConsumidor"
    ''' <summary>
    ''' View that both the local search and the simple search read.
    ''' </summary>
    Dim p3Tabela As String = "`vwpesquisa_consumidores`"
    ''' <summary>
    ''' Extra SQL condition. The local search puts it first among the AND conditions.
    ''' </summary>
    Public p4CriterioOpcional As String = ""
    Dim p5OrdemListagem As String = "`nome_consumidor`"
    ''' <summary>
    ''' p6Colunas and p7ColunasLista are paired by position and both hold 27 entries. Adding,
    ''' removing or moving a column in one without the other shifts every header onto the wrong
    ''' data.
    ''' </summary>
    Public p6Colunas As String(,) = {{"", "C"}, {"Consumidor", "D"}, {"Nome Consumidor", "E"}, {"CPF/CNPJ", "E"}, {"RG", "E"}, _
            {"Data Nascimento", "C"}, {"Unidade", "D"}, {"Zona/Livro/Conta", "E"}, {"Nome Unidade Consumidora", "E"}, _
            {"Medidor", "E"}, {"CPF/CNPJ", "E"}, {"RG", "E"}, {"Endereço", "E"}, {"Número", "D"}, {"CEP", "C"}, _
            {"Complemento", "E"}, {"Bairro", "E"}, {"Distrito", "E"}, {"Cidade", "E"}, {"UF", "C"}, {"Situação", "C"}, _
            {"Tipo Reg.", "U"}, {"Rota", "D"}, {"Seq", "D"}, {"Caixa", "D"}, {"Matricula", "D"}, {"Data Ligação", "C"}}
    ''' <summary>
    ''' The cast makes routes sort and show as numbers, so "10" comes after "9". The alias keeps the
    ''' column name `rota` that the filter list uses.
    ''' </summary>
    Public p7ColunasLista As String() = {"`img_situacao`", "`id_consumidor`", "`nome_consumidor`", "`cpf_cnpj_consumidor`", "`rg_consumidor`", _
        "`data_nascimento`", "`id_uc`", "`zlc`", "`nome_uc`", "`numero_medidor`", "`cpf_cnpj_uc`", "`rg_uc`", "`endereco`", _
        "`numero`", "`cep`", "`complemento`", "`bairro`", "`distrito`", "`cidade`", "`uf`", "`situacao`", "`tipo_c`", _
        "CAST(`rota` AS UNSIGNED) AS `rota`", "`sequencia`", "`numero_caixa`", "`matricula`", "`data_ligacao`"}
    ''' <summary>
    ''' The filter list has 25 entries. It skips `img_situacao` at the start and `data_ligacao` at
    ''' the end, so its indexes sit one lower than those of the display lists.
    ''' </summary>
    Public p8ColunasFiltro As String() = {"`id_consumidor`", "`nome_consumidor`", _
                        "replace(replace(replace(`cpf_cnpj_consumidor`,'.',''),'/',''),'-','')", _
                        "`rg_consumidor`", "`data_nascimento`", _
                        "`id_uc`", _
                        "replace(`zlc`,'.','')", _
                        "`nome_uc`", "`numero_medidor`", _
                        "replace(replace(replace(`cpf_cnpj_uc`,'.',''),'/',''),'-','')", _
                        "`rg_uc`", _
                        "`endereco`", "`numero`", "`cep`", "`complemento`", "`bairro`", "`distrito`", "`cidade`", "`uf`", "`situacao`", "tipo_c", _
                        "`rota`", "`sequencia`", "`numero_caixa`", "`matricula`"}
    ''' <summary>
    ''' Passed to the simple search with the other settings.
    ''' </summary>
    Dim p9RetornarResultado As Boolean = True
    ''' <summary>
    ''' An empty value means no GROUP BY is added.
    ''' </summary>
    Dim p10GroupBy As String = ""

    ''' <summary>
    ''' The caller sets this before showing the form; "1" checks rbTipoTelefonico on load.
    ''' </summary>
    Friend pAtendimentoTelefonico As String = "" 'Eu nao tenho certeza de que essa variável ainda conste em algum lugar do sistema

    ''' <summary>
    ''' The database names are read when the form is built, so a later change to them does not reach
    ''' this query.
    ''' </summary>
    Dim sql_UC_Dividas As String = " SELECT DISTINCT `uc`.`id` " & vbNewLine _
    & " FROM `" & Modulos.classPrincipal.strBD_FatWin & "`.`nf` " & vbNewLine _
    & " LEFT JOIN `" & Modulos.classPrincipal.strBD_FatWin & "`.`consum` ON `nf`.`cons_id` = `consum`.`consreg` " & vbNewLine _
    & " LEFT JOIN `" & Modulos.classPrincipal.strBD_MelreLia & "`.`consumidor` ON `consum`.`consreg` = `consumidor`.`consreg_fatwin` " & vbNewLine _
    & " LEFT JOIN `" & Modulos.classPrincipal.strBD_FatWin & "`.`uc_faturamento` ON `nf`.`unid_id` = `uc_faturamento`.`id` " & vbNewLine _
    & " LEFT JOIN `" & Modulos.classPrincipal.strBD_MelreLia & "`.`uc` ON `uc_faturamento`.`id` = `uc`.`unid_id_fatwin` " & vbNewLine _
    & " WHERE ((`nf`.`flgst` = '' AND `nf`.`datavenc` < DATE(NOW())) OR (`nf`.`flgst` IN ('R', 'J') AND `nf`.`datapag` <> '0000-00-00')) " & vbNewLine _
    & "   AND `consumidor`.`id` = '{@idconsumidor}'"

    Public Sub New()
        InitializeComponent()
        ' This runs after InitializeComponent because the grid must already exist. It keeps the
        ' header's font family and size and only resets the style to Regular.
        dtgResultado.ColumnHeadersDefaultCellStyle.Font = New Font(dtgResultado.ColumnHeadersDefaultCellStyle.Font, FontStyle.Regular)
    End Sub

#Region " Atendimento em curso "
    ' O consumidor, a unidade e o reclamante escolhidos, e o protocolo do atendimento aberto ("" sem atendimento).
    Private idConsumidor As Integer = 0
    ''' <summary>
    ''' 0 means no unit is chosen. ValidarAtendimento then blocks the services that need one.
    ''' </summary>
    Private idUc As Integer = 0
    ''' <summary>
    ''' Set only after a new claimant is inserted. While it is above 0, txtNomeConsumidor holds the
    ''' claimant's name, so that text is passed as the claimant name in several calls.
    ''' </summary>
    Private idReclamante As Integer = 0
    ''' <summary>
    ''' Text of the server clock as yyyyMMddHHmmss (14 digits). It is turned into a number when
    ''' orders are opened.
    ''' </summary>
    Private protocolo As String = ""
    ' True enquanto a aba Consumidor recebe os dados de um reclamante novo (btNovoReclamante).
    Private novoReclamante As Boolean = False
    ''' <summary>
    ''' The chosen unit's region (uc.regiao). It is shown as the installation type and passed to the
    ''' forms that open orders.
    ''' </summary>
    Private ti As String = ""
#End Region

#Region " Pesquisa "

    ''' <summary>
    ''' Refaz a pesquisa que está na tela; as telas de ouvidoria abertas daqui a chamam (CallByName) ao fechar.
    ''' </summary>
    Public Sub Pesquisar()
        ' Re-runs the search only when there are criteria, so it never triggers the empty-criteria
        ' warning.
        If txtCriterios.Text.Trim <> "" Then btPesquisar.PerformClick()
    End Sub

    ''' <summary>
    ''' Lista em dtgResultado as linhas de p3Tabela em que cada palavra de pCriterios está em alguma
    ''' das colunas p8ColunasFiltro (ou só em pColunaFiltro). Com pExato, a coluna tem de ser igual ao
    ''' critério inteiro. Retorna o número de linhas.
    ''' </summary>
    Friend Function Pesquisar(ByVal pCriterios As String, Optional ByVal pColunaFiltro As String = "", Optional ByVal pExato As Boolean = False) As Integer
        ' Dots, slashes and hyphens are removed, so a typed CPF/CNPJ with punctuation matches the
        ' filter columns that strip the same characters. The removal also applies to words.
        pCriterios = Trim(pCriterios.Replace(".", "").Replace("/", "").Replace("-", ""))
        If pCriterios = "" Then
            MsgBox("Por favor, informe os critérios da pesquisa!", MsgBoxStyle.Exclamation)
            txtCriterios.Select()
            Return 0
        End If

        ' Values are added in the same order as their ? placeholders are written into the
        ' conditions.
        Dim objValores As New List(Of Object)
        Dim strCondicoes As New List(Of String)
        ' The optional condition carries no values, so it does not shift the parameter order.
        If p4CriterioOpcional <> "" Then strCondicoes.Add(p4CriterioOpcional)
        If pExato Then
            ' In exact mode the whole criterion must equal one column, so callers always pass a
            ' column from p8ColunasFiltro.
            strCondicoes.Add(pColunaFiltro & " = ?")
            objValores.Add(pCriterios)
        Else
            ' Each word is an OR across the columns, and the words are joined by AND. "rua 12"
            ' needs "rua" in some column and "12" in some column, maybe a different one. Two words
            ' over 25 columns bind 50 values.
            For Each strPalavra As String In Split(pCriterios, " ")
                ' Consecutive spaces produce empty pieces, which are skipped.
                If strPalavra = "" Then Continue For
                Dim strFiltros As New List(Of String)
                ' A column chosen in cmbFiltrarPor narrows each word's test to that one column.
                For Each strColuna As String In IIf(pColunaFiltro = "", p8ColunasFiltro, New String() {pColunaFiltro})
                    strFiltros.Add(strColuna & " LIKE ?")
                    objValores.Add("%" & strPalavra & "%")
                Next
                strCondicoes.Add("(" & Join(strFiltros.ToArray(), " OR ") & ")")
            Next
        End If

        ' The WHERE is never empty, because a non-blank criterion yields at least one word or the
        ' exact condition.
        Dim strSQL As String = "SELECT " & Join(p7ColunasLista, ", ") & " FROM " & p3Tabela & " WHERE " & Join(strCondicoes.ToArray(), " AND ")
        If p10GroupBy <> "" Then strSQL &= " GROUP BY " & p10GroupBy
        strSQL &= " ORDER BY " & p5OrdemListagem

        Dim frmAguarde As New Apoio.UI.frmAguarde
        frmAguarde.Show(Me)
        ' The first call creates the grid columns, which must exist before the rows are sized and
        ' cleared.
        AjustarColunas()
        dtgResultado.Rows.Clear()
        Try
            Dim rsPesquisa As ADODB.Recordset = Modulos.classMySQL.ExecutarParametros(strSQL, objValores.ToArray())
            Do While Not rsPesquisa.EOF
                ' One slot per grid column, so every row fits the grid even if the query returns
                ' fewer fields.
                Dim objLinha(dtgResultado.Columns.Count - 1) As Object
                ' Field 0 is img_situacao, shown as an icon instead of text.
                objLinha(0) = ImagemSituacao(rsPesquisa.Fields(0).Value)
                ' Copies up to the smaller of the field count and the column count. Extra fields
                ' are dropped, and missing ones stay Nothing.
                For i As Integer = 1 To Math.Min(rsPesquisa.Fields.Count, dtgResultado.Columns.Count) - 1
                    objLinha(i) = rsPesquisa.Fields(i).Value
                Next
                dtgResultado.Rows.Add(objLinha)
                rsPesquisa.MoveNext()
            Loop
        Catch ex As Exception
            ' The failing SQL is logged with the message. The grid keeps whatever rows were added
            ' before the error.
            Modulos.classPrincipal.GravaErro("Erro na pesquisa de consumidores: " & ex.Message, strSQL)
            MsgBox("Ocorreu um erro ao pesquisar os consumidores!" & vbNewLine & ex.Message, MsgBoxStyle.Exclamation)
        End Try
        ' The wait window closes even after an error, because the exception is caught above.
        frmAguarde.Close()
        ' The second call refreshes the header count for the new rows.
        AjustarColunas()
        If dtgResultado.RowCount > 0 Then dtgResultado.Select()
        ' PesquisarExato uses the count to load the result directly when there is exactly one.
        Return dtgResultado.RowCount
    End Function

    ''' <summary>A imagem da situação da unidade: L, D, C e I nas imagens 0 a 3; sem unidade, a 4.</summary>
    Private Function ImagemSituacao(ByVal pSituacao As Object) As Image
        ' Takes the first letter of the trimmed, upper-cased status. The appended space keeps Left
        ' from failing on an empty or null status, and a space is not in "LDCI", so it gives -1.
        ' Example: "c" gives "C", index 2.
        Dim intImagem As Integer = "LDCI".IndexOf(Microsoft.VisualBasic.Left(Convert.ToString(pSituacao).Trim.ToUpper & " ", 1))
        Return ImageList1.Images(IIf(intImagem < 0, 4, intImagem))
    End Function

    Private Sub AjustarColunas()
        If dtgResultado.Columns.Count = 0 Then
            ' The first column holds images, 24 pixels wide. Only the first call builds the
            ' columns.
            dtgResultado.Columns.Add(New DataGridViewImageColumn With {.Name = "col0", .HeaderText = p6Colunas(0, 0), .Width = 24})
            ' GetUpperBound(0) is 26 for the 27 header pairs, so columns 1 to 26 are text columns.
            For i As Integer = 1 To p6Colunas.GetUpperBound(0)
                dtgResultado.Columns.Add("col" & i, p6Colunas(i, 0))
                ' The second item of each header pair sets alignment: C and U centred, D right,
                ' anything else left.
                Select Case p6Colunas(i, 1)
                    Case "C", "U"
                        dtgResultado.Columns(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.TopCenter
                    Case "D"
                        dtgResultado.Columns(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.TopRight
                    Case Else
                        dtgResultado.Columns(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.TopLeft
                End Select
            Next
        End If
        Select Case dtgResultado.RowCount
            Case 0
                GroupBox2.Text = "Resultado da Pesquisa (Nenhum registro encontrado)"
            Case 1
                GroupBox2.Text = "Resultado da Pesquisa (1 registro encontrado)"
            Case Else
                GroupBox2.Text = "Resultado da Pesquisa (" & dtgResultado.RowCount & " registros encontrados)"
        End Select
    End Sub

    ''' <summary>Carrega o consumidor e a unidade da linha selecionada da pesquisa.</summary>
    Friend Sub SelecionarResultado()
        If dtgResultado.CurrentRow Is Nothing Then Exit Sub
        ' Cells 1 and 6 are id_consumidor and id_uc by position in p7ColunasLista, so moving those
        ' columns changes what is loaded.
        LocalizarConsumidor(Val(dtgResultado.CurrentRow.Cells(1).Value & ""), Val(dtgResultado.CurrentRow.Cells(6).Value & ""))
    End Sub

    ''' <summary>Pesquisa exata por uma coluna (código, CPF/CNPJ); um único resultado já é carregado.</summary>
    Private Sub PesquisarExato(ByVal pValor As String, ByVal pColuna As String)
        If Trim(pValor) = "" Then Exit Sub
        ' Only a single match loads at once. Several matches stay in the list for the user to
        ' pick.
        If Pesquisar(pValor, pColuna, True) = 1 Then SelecionarResultado()
    End Sub

    ''' <summary>
    ''' Retorno da pesquisa simples (btPesquisarSub), que entrega as sete primeiras colunas de
    ''' p7ColunasLista: a segunda é o consumidor e a sétima a unidade.
    ''' </summary>
    Public Sub LocalizarConsumidor(ByVal pSituacao As Object, ByVal pIdConsumidor As Object, ByVal pNome As Object, ByVal pCpfCnpj As Object, ByVal pRg As Object, ByVal pDataNascimento As Object, ByVal pIdUc As Object)
        ' Only the consumer and unit arguments are used. An empty unit gives 0, which loads the
        ' consumer without a unit.
        LocalizarConsumidor(CInt(Val(pIdConsumidor & "")), CInt(Val(pIdUc & "")))
    End Sub

#End Region

#Region " Consumidor e unidade "

    ''' <summary>Preenche as abas com o consumidor e a unidade (0: sem unidade) e mostra os avisos.</summary>
    Public Sub LocalizarConsumidor(ByVal pIdConsumidor As Integer, Optional ByVal pIdUc As Integer = 0)
        ' The previous consumer, unit and warnings are cleared first. An unknown id therefore
        ' leaves the tabs empty.
        LimparFormulario()
        Dim rs As ADODB.Recordset = Modulos.classMySQL.ExecutarParametros("SELECT * FROM `consumidor` WHERE `id` = ?", pIdConsumidor)
        If rs.EOF Then
            MsgBox("Consumidor " & pIdConsumidor & " não encontrado!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        idConsumidor = pIdConsumidor
        txtCodigoConsumidor.Text = pIdConsumidor
        ' txtCodigo mirrors the id, so its LostFocus check sees no change and does not search
        ' again.
        txtCodigo.Text = pIdConsumidor
        txtNomeConsumidor.Text = Campo(rs, "nome")
        txtNome.Text = txtNomeConsumidor.Text
        ' A tipo_pessoa that starts with J means a legal entity, and anything else a person.
        ' Changing the radio buttons also switches the CPF/CNPJ mask.
        rbPessoaJuridica.Checked = (Campo(rs, "tipo_pessoa").ToUpper.StartsWith("J"))
        rbPessoaFisica.Checked = Not rbPessoaJuridica.Checked
        ' Only digits are kept, so the text fits the masked box.
        txtCpfCnpjConsumidor.Text = Modulos.classPrincipal.GetNumericFromString(Campo(rs, "cpf_cnpj"))
        txtRgConsumidor.Text = Campo(rs, "rg")
        cmbEstadoCivil.Text = Campo(rs, "estado_civil")
        txtIeConsumidor.Text = Campo(rs, "ie")
        ' IsDate skips null or invalid birth dates, and the picker keeps its previous value.
        If IsDate(rs.Fields("data_nascimento").Value) Then dtpDataNascto.Value = rs.Fields("data_nascimento").Value
        txtTelefone.Text = Campo(rs, "telefone")
        txtCelular.Text = Campo(rs, "celular")
        txtFax.Text = Campo(rs, "fax")
        txtEmail.Text = Campo(rs, "email")
        txtMatricula.Text = Campo(rs, "matricula")
        txtConsReg.Text = Campo(rs, "consreg_fatwin")
        txtCodigoEnderecoC.Text = Campo(rs, "id_endereco")
        txtEnderecoC.Text = Campo(rs, "endereco")
        txtNumeroC.Text = Campo(rs, "numero")
        txtComplementoC.Text = Campo(rs, "complemento")
        txtBairroC.Text = Campo(rs, "bairro")
        txtDistritoC.Text = Campo(rs, "distrito")
        txtMunicipioC.Text = Campo(rs, "municipio")
        txtUfC.Text = Campo(rs, "uf")
        txtCepC.Text = Campo(rs, "cep")
        ' The active NIS, or "" when there is none. ControlarNis relies on this text.
        txtNis.Text = Valor("SELECT `nis` FROM `consumidor_nis` WHERE `ativo` = 1 AND `id_consumidor` = ?", pIdConsumidor)
        ' A unit is loaded only when a positive id comes in.
        If pIdUc > 0 Then LocalizarUC(pIdUc)
        ' Runs after the unit load. It uses idConsumidor and the consreg text filled above.
        VerificarAvisos()
    End Sub

    Private Sub LocalizarUC(ByVal pIdUc As Integer)
        Dim rs As ADODB.Recordset = Modulos.classMySQL.ExecutarParametros("SELECT * FROM `uc` WHERE `id` = ?", pIdUc)
        ' An unknown unit leaves idUc at the 0 set by LimparFormulario.
        If rs.EOF Then Exit Sub
        idUc = pIdUc
        ' The region is kept in ti for opening orders and also shown as the installation type.
        ti = Campo(rs, "regiao")
        txtCodigoUc.Text = pIdUc
        txtNomeUc.Text = Campo(rs, "nome")
        txtSitucaoUc.Text = Campo(rs, "situacao")
        txtZlc.Text = Modulos.classPrincipal.FormatZonaLivroConta(Campo(rs, "zlc"))
        txtTipoInstalacao.Text = ti
        txtClasse.Text = Campo(rs, "classe")
        txtDiaVencto.Text = Campo(rs, "dia_vencimento")
        txtTensao.Text = Campo(rs, "tensao")
        txtFase.Text = Campo(rs, "tipo_fase")
        txtFaseLigacao.Text = Campo(rs, "fase_ligacao")
        txtGrupo.Text = Campo(rs, "grupo")
        txtNumeroMedidor.Text = Campo(rs, "numero_medidor")
        ' A missing bank id gives Val 0, and the name is "" unless bank 0 exists.
        txtBanco.Text = Valor("SELECT `descricao` FROM `banco` WHERE `id` = ?", Val(Campo(rs, "id_banco")))
        ' Trim removes the joining space when both delivery parts are empty.
        txtLocalEntrega.Text = Trim(Campo(rs, "endereco_entrega") & " " & Campo(rs, "numero_entrega"))
        txtEndereco.Text = Campo(rs, "endereco")
        txtNumero.Text = Campo(rs, "numero")
        txtComplemento.Text = Campo(rs, "complemento")
        txtBairro.Text = Campo(rs, "bairro")
        txtDistrito.Text = Campo(rs, "distrito")
        txtMunicipio.Text = Campo(rs, "cidade")
        txtUf.Text = Campo(rs, "uf")
        txtCep.Text = Campo(rs, "cep")
    End Sub

    ''' <summary>A primeira coluna da primeira linha da consulta, como texto ("" sem linha ou nula).</summary>
    Private Shared Function Valor(ByVal pSQL As String, ByVal ParamArray pValores() As Object) As String
        Dim rs As ADODB.Recordset = Modulos.classMySQL.ExecutarParametros(pSQL, pValores)
        If rs.EOF Then Return ""
        ' Only the first field of the first row is used, and Convert.ToString gives "" for
        ' Nothing.
        Return Convert.ToString(Modulos.classPrincipal.ValidarCampo(rs.Fields(0), ""))
    End Function

    Private Shared Function Campo(ByVal pRecordset As ADODB.Recordset, ByVal pCampo As String) As String
        Return Convert.ToString(Modulos.classPrincipal.ValidarCampo(pRecordset.Fields(pCampo), ""))
    End Function

    ''' <summary>Os avisos de dívidas, consumidor vital e parcelamento em aberto do consumidor escolhido.</summary>
    Private Sub VerificarAvisos()
        Dim rs As New ADODB.Recordset
        ' The consumer id is written into the quoted placeholder of the debt query. The panel
        ' shows only when the query succeeds and finds a unit. It counts invoices with empty flgst
        ' past due, or with flgst R or J and a non-zero payment date.
        Panel1.Visible = Modulos.classMySQL.Consultar(sql_UC_Dividas.Replace("{@idconsumidor}", idConsumidor), rs, False, True) AndAlso rs.RecordCount > 0
        ' The panel shows when any unit of the consumer has aparelho_saude = 1.
        Panel3.Visible = Valor("SELECT `id` FROM `uc` WHERE `id_consumidor` = ? AND `aparelho_saude` = 1 LIMIT 1", idConsumidor) <> ""
        ' Uses the consreg text filled by LocalizarConsumidor, so it depends on that order of
        ' calls.
        Panel2.Visible = GetParcelamentoEmAberto(Val(txtConsReg.Text))
    End Sub

    ''' <summary>Limpa as abas e os avisos; o protocolo em curso fica.</summary>
    Private Sub LimparFormulario()
        Modulos.classPrincipal.LimparForm(TabPageConsumidor)
        Modulos.classPrincipal.LimparForm(TabPageUnidadeConsumidora)
        txtCodigo.Clear()
        txtNome.Clear()
        idConsumidor = 0
        idUc = 0
        ti = ""
        Panel1.Visible = False
        Panel2.Visible = False
        Panel3.Visible = False
        ' Also locks the claimant fields and hides the address lookup controls.
        EditarReclamante(False)
    End Sub

    ''' <summary>Abre ou fecha a aba Consumidor para os dados de um reclamante novo.</summary>
    Private Sub EditarReclamante(ByVal pEditar As Boolean)
        novoReclamante = pEditar
        For Each txt As TextBoxBase In New TextBoxBase() {txtNomeConsumidor, txtCpfCnpjConsumidor, txtRgConsumidor, txtTelefone, txtCelular, txtEmail, txtNumeroC, txtComplementoC, txtCodigoEnderecoC}
            ' Only the fields a new claimant types become editable. The rest stay as they are.
            txt.ReadOnly = Not pEditar
        Next
        ' Ficam sobre o começo do endereço, que fica atrás deles.
        For Each ctl As Control In New Control() {txtCodigoEnderecoC, btLocalizaEndereco, btLimparFormEndereco}
            ctl.Visible = pEditar
            ctl.BringToFront()
        Next
    End Sub

    ''' <summary>Retorno da pesquisa de logradouros: o endereço do reclamante.</summary>
    Public Sub LocalizarEnderecoC(ByVal pIdEndereco As Object)
        Dim rs As ADODB.Recordset = Modulos.classMySQL.ExecutarParametros("SELECT * FROM `logra_rua` WHERE `id` = ?", Val(pIdEndereco & ""))
        If rs.EOF Then
            MsgBox("Endereço não encontrado!", MsgBoxStyle.Exclamation)
            ' The code is selected so the user can type over it.
            txtCodigoEnderecoC.SelectAll()
            Exit Sub
        End If
        txtCodigoEnderecoC.Text = Campo(rs, "id")
        txtEnderecoC.Text = Campo(rs, "descricao")
        txtCepC.Text = Campo(rs, "cep")
        txtBairroC.Text = Campo(rs, "descricao_bairro")
        txtDistritoC.Text = Campo(rs, "descricao_distrito")
        txtMunicipioC.Text = Campo(rs, "descricao_municipio")
        txtUfC.Text = Campo(rs, "descricao_uf")
        txtNumeroC.Select()
    End Sub

#End Region

#Region " Início e fim do atendimento "

    ''' <summary>Grava o início do atendimento (evento "I") e mostra o protocolo. Retorna False se não começou.</summary>
    Friend Function IniciarAtendimento() As Boolean
        ' An open protocol counts as started, so callers may call this before each service without
        ' opening a second one.
        If protocolo <> "" Then Return True
        ' A new claimant and a chosen consumer never coexist. Starting a claimant clears the
        ' consumer, and loading a consumer ends claimant editing.
        If novoReclamante Then
            If Trim(txtNomeConsumidor.Text) = "" Then
                MsgBox("Por favor, informe o nome do reclamante!", MsgBoxStyle.Exclamation)
                txtNomeConsumidor.Select()
                Return False
            End If
            ' The claimant row is written first, so its id can go into the start record.
            Modulos.classMySQL.ExecutarParametros("INSERT INTO `reclamante` (`nome`, `cpf_cnpj`, `rg`, `telefone`, `celular`, `email`, `endereco`, `numero`, `complemento`, `bairro`, `cidade`, `uf`, `cep`, `id_usuario`, `data_hora_usuario`) VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, NOW())",
                                                  txtNomeConsumidor.Text, Modulos.classPrincipal.GetNumericFromString(txtCpfCnpjConsumidor.Text), txtRgConsumidor.Text, txtTelefone.Text, txtCelular.Text, txtEmail.Text, txtEnderecoC.Text, txtNumeroC.Text, txtComplementoC.Text, txtBairroC.Text, txtMunicipioC.Text, txtUfC.Text, txtCepC.Text, Modulos.classPrincipal.usuario.id)
            idReclamante = Modulos.classPrincipal.GetLastInsertID("reclamante")
            ' The claimant fields lock again once saved.
            EditarReclamante(False)
        ElseIf idConsumidor = 0 Then
            MsgBox("Por favor, selecione o consumidor ou informe um novo reclamante antes de iniciar o atendimento!", MsgBoxStyle.Exclamation)
            txtCriterios.Select()
            Return False
        End If
        ' The protocol is the server time to the second, in the form yyyyMMddHHmmss.
        Dim strProtocolo As String = Format(Modulos.classPrincipal.GetDataHoraMySQL(), "yyyyMMddHHmmss")
        ' Event "I" with no classification marks the start of the whole visit.
        If Not Modulos.classPrincipal.InserirRegistro(strProtocolo, "", "I", 0, idConsumidor, txtNomeConsumidor.Text, idUc, txtNomeUc.Text, idReclamante, IIf(idReclamante > 0, txtNomeConsumidor.Text, ""), "") Then
            MsgBox("Ocorreu um erro ao iniciar o protocolo de atendimento!", MsgBoxStyle.Critical)
            Return False
        End If
        ' The protocol is kept only after the start record succeeds.
        protocolo = strProtocolo
        txtProtocolo.Text = protocolo
        AtualizarBotoes()
        Return True
    End Function

    ''' <summary>Grava o fim do atendimento (evento "F") e libera a tela para o próximo.</summary>
    Friend Sub FinalizarAtendimento()
        If protocolo = "" Then
            MsgBox("Não há atendimento iniciado!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        ' Event "F" closes the protocol. The consumer and unit stay on screen, and only the
        ' protocol and claimant are cleared.
        Modulos.classPrincipal.InserirRegistro(protocolo, "", "F", 0, idConsumidor, txtNomeConsumidor.Text, idUc, txtNomeUc.Text, idReclamante, "", "")
        protocolo = ""
        idReclamante = 0
        txtProtocolo.Clear()
        AtualizarBotoes()
    End Sub

    Private Sub AtualizarBotoes()
        ' While a protocol is open, the services menu works, but the visit type and the
        ' new-claimant button are locked.
        btIniciarAtendimento.Enabled = (protocolo = "")
        btFinalizarAtendimento.Enabled = (protocolo <> "")
        tsMenuInferior.Enabled = (protocolo <> "")
        gpbTipoAtendimento.Enabled = (protocolo = "")
        btNovoReclamante.Enabled = (protocolo = "")
    End Sub

    ''' <summary>Confere o atendimento iniciado e, com pExigirUC, a unidade escolhida; senão avisa.</summary>
    Private Function ValidarAtendimento(Optional ByVal pExigirUC As Boolean = True) As Boolean
        If protocolo = "" Then
            MsgBox("Por favor, inicie o atendimento antes de escolher o serviço!", MsgBoxStyle.Exclamation)
            Return False
        End If
        ' pExigirUC is False for the services that do not need a unit.
        If pExigirUC And idUc = 0 Then
            MsgBox("Por favor, selecione uma unidade consumidora para este serviço!", MsgBoxStyle.Exclamation)
            Return False
        End If
        Return True
    End Function

#End Region

#Region " Serviços do atendimento "

    ''' <summary>O código ("30.02.01") e a descrição ("Religação Normal") do item de menu.</summary>
    Private Shared Function CodigoItem(ByVal pItem As Object) As String
        ' Example: "30.02.01 - Religação Normal" gives "30.02.01". Text without " - " comes back
        ' whole.
        Return Trim(Split(CType(pItem, ToolStripItem).Text, " - ")(0))
    End Function

    Private Shared Function DescricaoItem(ByVal pItem As Object) As String
        Dim strTexto As String = CType(pItem, ToolStripItem).Text
        ' In the example, InStr finds " - " at position 9, and 9 + 3 = 12 is where "Religação
        ' Normal" starts.
        Return Trim(Mid(strTexto, InStr(strTexto, " - ") + 3))
    End Function

    ''' <summary>Abre a ordem de serviço da classificação no protocolo e grava o seu histórico. Retorna o sub-protocolo (0 se falhou).</summary>
    Friend Function RegistrarOS(ByVal pCodigo As String, ByVal pHistorico As String) As Integer
        ' protocolo must be non-empty for CDbl, so every caller validates the visit first. The
        ' result is the new sub-number.
        Dim intSub As Integer = Modulos.classPrincipal.AbrirOS(CDbl(protocolo), idConsumidor, pCodigo, txtNomeConsumidor.Text, pHistorico, idUc, ti, 0, txtFase.Text, 0, "", 0, 0, Modulos.classPrincipal.usuario.id_posto_atendimento, Modulos.classPrincipal.usuario.ds_posto_atendimento)
        ' History is written only when the order was opened.
        If intSub > 0 Then Modulos.classPrincipal.GravarHistoricoOs(pHistorico, idUc, idConsumidor, idReclamante, CDbl(protocolo), intSub)
        Return intSub
    End Function

    Private Sub mnuInformacao_Click(sender As Object, e As EventArgs) Handles mnuInformacao1001.Click, mnuInformacao1002.Click, mnuInformacao1003.Click, mnuInformacao1004.Click, mnuInformacao1005.Click, mnuInformacao1006.Click, mnuInformacao1007.Click, mnuInformacao1008.Click, mnuInformacao1009.Click, mnuInformacao1010.Click, mnuInformacao1011.Click, mnuInformacao1012.Click
        Dim strCodigo As String = CodigoItem(sender)
        ' Code 10.07 needs a unit and opens the invoice form. The other information items need
        ' only the open protocol.
        If strCodigo = "10.07" Then
            If Not ValidarAtendimento() Then Exit Sub
            Dim frmFatura As New frmAtendimentoFatura(protocolo, strCodigo, txtZlc.Text, idConsumidor, txtNomeConsumidor.Text, idUc, txtNomeUc.Text)
            frmFatura.Show(Me)
            Exit Sub
        End If
        If Not ValidarAtendimento(False) Then Exit Sub
        ' O arquivo HTML de cada informação é o cadastrado para a classificação (Caminho dos HTML de Informações).
        Dim strCaminho As String = Valor("SELECT `caminho` FROM `caminho_html_informacao` WHERE `id_class_comercial` = ?", strCodigo)
        ' An empty path or a missing file shows the path and stops.
        If strCaminho = "" OrElse Not IO.File.Exists(strCaminho) Then
            MsgBox("O arquivo com as informações de " & strCodigo & " - " & DescricaoItem(sender) & " não foi encontrado:" & vbNewLine & strCaminho, MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        Dim frmInfo As New frmInformacao(strCaminho, protocolo, strCodigo, idConsumidor, txtNomeConsumidor.Text, idUc, txtNomeUc.Text, idReclamante, IIf(idReclamante > 0, txtNomeConsumidor.Text, ""))
        frmInfo.Show(Me)
    End Sub

    Private Sub mnuReclamacao_Click(sender As Object, e As EventArgs) Handles mnuReclamacao2001.Click, mnuReclamacao2002.Click, mnuReclamacao2003.Click, mnuReclamacao2004.Click, mnuReclamacao2005.Click, mnuReclamacao2006.Click, mnuReclamacao2007.Click, mnuReclamacao2008.Click, mnuReclamacao2009.Click, mnuReclamacao2010.Click, mnuReclamacao2011.Click, mnuReclamacao2012.Click, mnuReclamacao2013.Click, mnuReclamacao2014.Click, mnuReclamacao2015.Click, mnuReclamacao2016.Click, mnuReclamacao2017.Click
        ' Every claim requires a chosen unit.
        If Not ValidarAtendimento() Then Exit Sub
        Dim strCodigo As String = CodigoItem(sender)
        ' Code 20.08 opens the damage request form and opens no order here.
        If strCodigo = "20.08" Then
            Dim frmDano As New frmNovoDanoEletricoSolicitacao(protocolo, idUc)
            frmDano.Show(Me)
            Exit Sub
        End If
        Dim intSub As Integer = RegistrarOS(strCodigo, "")
        If intSub = 0 Then Exit Sub
        ' As classificações marcadas para a ouvidoria abrem a reclamação de ouvidoria sobre a OS aberta.
        If Valor("SELECT `ouvidoria` FROM `classificacao_comercial` WHERE `id` = ?", strCodigo) = "1" Then
            Dim frmOuvidoria As New frmReclamacaoOuvidoria(0, True, "PE", "ND")
            frmOuvidoria.Show(Me)
            frmOuvidoria.LocalizarConsumidor(idConsumidor)
            ' The ombudsman form is located by the sequencia_os of the order just opened.
            frmOuvidoria.LocalizarAtendimentoComercial(Val(Valor("SELECT `sequencia_os` FROM `os` WHERE `id` = ? AND `id_sub` = ?", protocolo, intSub)))
        Else
            ' The 14-digit protocol fits in a Long.
            Dim frmEdit As New frmReclamacaoEdit(CLng(protocolo), intSub)
            frmEdit.Show(Me)
        End If
    End Sub

    Private Sub mnuSolicitacaoServicos_Click(sender As Object, e As EventArgs) Handles mnuSolicitacaoServicos3001.Click, mnuSolicitacaoServicos300201.Click, mnuSolicitacaoServicos300202.Click, mnuSolicitacaoServicos3003.Click, mnuSolicitacaoServicos3004.Click, mnuSolicitacaoServicos3005.Click, mnuSolicitacaoServicos3006.Click, mnuSolicitacaoServicos3007.Click, mnuSolicitacaoServicos3008.Click, mnuSolicitacaoServicos3009.Click, mnuSolicitacaoServicos3010.Click, mnuSolicitacaoServicos3011.Click, mnuSolicitacaoServicos301201.Click, mnuSolicitacaoServicos301202.Click, mnuSolicitacaoServicos301203.Click, mnuSolicitacaoServicos301204.Click, mnuSolicitacaoServicos301205.Click, mnuSolicitacaoServicos301206.Click, mnuSolicitacaoServicos301207.Click, mnuSolicitacaoServicos301208.Click, mnuSolicitacaoServicos301209.Click, mnuSolicitacaoServicos301210.Click, mnuSolicitacaoServicos301211.Click, mnuSolicitacaoServicos301212.Click, mnuSolicitacaoServicos301213.Click, mnuSolicitacaoServicos301214.Click, mnuSolicitacaoServicos3013.Click
        Dim strCodigo As String = CodigoItem(sender)
        ' A ligação nova é pedida para uma unidade que ainda não existe.
        If Not ValidarAtendimento(strCodigo <> "30.01") Then Exit Sub
        Dim frmServico As Form
        ' Codes not listed just register an order with the item's description.
        Select Case strCodigo
            Case "30.01"
                frmServico = New frmAtendimentoNovaLigacao(protocolo, strCodigo, idConsumidor, idReclamante)
            Case "30.05"
                frmServico = New frmAtendimentoFatura(protocolo, strCodigo, txtZlc.Text, idConsumidor, txtNomeConsumidor.Text, idUc, txtNomeUc.Text)
            Case "30.06", "30.07", "30.10"
                frmServico = New frmAtendimentoMedidor(protocolo, strCodigo, txtZlc.Text, idConsumidor, idUc, ti)
            Case "30.08"
                frmServico = New frmAtendimentoAltCarga(protocolo, strCodigo, txtZlc.Text, idConsumidor, idUc, ti)
            Case "30.12.01"
                frmServico = New frmTransfLigacao(protocolo, strCodigo, idUc)
            Case "30.12.02"
                frmServico = New frmConveniosTaxasDiversos(protocolo, strCodigo, idUc)
            Case "30.12.10"
                frmServico = New frmOrdemServicoAlterarDataVencto(protocolo, strCodigo, txtZlc.Text, idConsumidor, idUc, ti)
            Case "30.12.03"
                ControlarNis(strCodigo, DescricaoItem(sender))
                Exit Sub
            Case Else
                RegistrarServico(strCodigo, DescricaoItem(sender))
                Exit Sub
        End Select
        ' Every branch that reaches here has assigned frmServico; the others exit.
        frmServico.Show(Me)
    End Sub

    Private Sub mnuUrgenciaEmergencia_Click(sender As Object, e As EventArgs) Handles mnuUrgenciaEmergencia20001.Click, mnuUrgenciaEmergencia20002.Click, mnuUrgenciaEmergencia20003.Click, mnuUrgenciaEmergencia20004.Click, mnuUrgenciaEmergencia20005.Click
        ' Uma emergência na rede pode ser avisada por quem não tem unidade.
        If Not ValidarAtendimento(False) Then Exit Sub
        RegistrarServico(CodigoItem(sender), DescricaoItem(sender))
    End Sub

    ''' <summary>
    ''' Controle NIS/BPC: com um benefício ativo, pergunta se ele deve ser desativado e pede o motivo
    ''' (frmBeneficios_Motivo_Desativacao); sem benefício ativo, registra a solicitação.
    ''' </summary>
    Private Sub ControlarNis(ByVal pCodigo As String, ByVal pDescricao As String)
        ' An empty NIS means no active benefit, so the request is simply registered.
        If txtNis.Text = "" Then
            RegistrarServico(pCodigo, pDescricao)
            Exit Sub
        End If
        If MsgBox("O consumidor possui o NIS/BPC " & txtNis.Text & " ativo. Deseja desativá-lo?", MsgBoxStyle.Question Or MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then Exit Sub
        Dim frmMotivo As New frmBeneficios_Motivo_Desativacao
        ' Cancelling the reason form leaves the benefit active and registers nothing.
        If frmMotivo.ShowDialog(Me) <> DialogResult.OK Then Exit Sub
        ' Only rows still active for the consumer are changed.
        Modulos.classMySQL.ExecutarParametros("UPDATE `consumidor_nis` SET `ativo` = 0, `motivo_desativacao` = ?, `data_desativacao` = NOW(), `id_usuario` = ?, `data_hora_usuario` = NOW() WHERE `ativo` = 1 AND `id_consumidor` = ?",
                                              frmMotivo.motivo, Modulos.classPrincipal.usuario.id, idConsumidor)
        ' The description records the NIS and the reason given.
        RegistrarServico(pCodigo, "Desativação do NIS/BPC " & txtNis.Text & ": " & frmMotivo.motivo)
        ' Clearing the text makes the next request treat the consumer as without an active
        ' benefit.
        txtNis.Clear()
    End Sub

    ''' <summary>Registra a ordem de serviço do item e informa o protocolo e o sub-protocolo dela.</summary>
    Private Sub RegistrarServico(ByVal pCodigo As String, ByVal pDescricao As String)
        Dim intSub As Integer = RegistrarOS(pCodigo, pDescricao)
        ' Nothing is shown when no order was opened (sub-number 0).
        If intSub > 0 Then MsgBox("Ordem de serviço " & pCodigo & " - " & pDescricao & " registrada: protocolo " & protocolo & "-" & intSub & ".", MsgBoxStyle.Information)
    End Sub

    ''' <summary>Os atendimentos sem ordem de serviço: registro de início e fim com a descrição como observação.</summary>
    Private Sub mnuOutros_Click(sender As Object, e As EventArgs) Handles mnuOutros40.Click, mnuOutros50.Click, mnuOutros60.Click, mnuOutros70.Click, mnuOutros90.Click
        If Not ValidarAtendimento(False) Then Exit Sub
        Dim strCodigo As String = CodigoItem(sender)
        Dim strNomeReclamante As String = IIf(idReclamante > 0, txtNomeConsumidor.Text, "")
        ' A start and an end row are written together under the item's code within the open
        ' protocol.
        Modulos.classPrincipal.InserirRegistro(protocolo, strCodigo, "I", 0, idConsumidor, txtNomeConsumidor.Text, idUc, txtNomeUc.Text, idReclamante, strNomeReclamante, DescricaoItem(sender))
        ' The end row carries only the protocol, the code and the event.
        Modulos.classPrincipal.InserirRegistro(protocolo, strCodigo, "F", 0, 0, "", 0, "", 0, "", "")
        MsgBox("Atendimento " & strCodigo & " - " & DescricaoItem(sender) & " registrado no protocolo " & protocolo & ".", MsgBoxStyle.Information)
    End Sub

    ''' <summary>Retorno da consulta de solicitações: abre a ordem de serviço escolhida.</summary>
    Public Sub AbrirOrdemServico(ByVal pProtocolo As Object, ByVal pSubProtocolo As Object)
        Dim frmOS As New frmOrdemServicoVisualizacao(CLng(pProtocolo), CInt(pSubProtocolo))
        frmOS.Show(Me)
    End Sub

#End Region

#Region " Eventos "

    Private Sub frmAtendimentoComercial_Load(sender As Object, e As EventArgs) Handles Me.Load
        cmbFiltrarPor.Items.Clear()
        ' The first entry has an empty value, which makes the search use every filter column.
        cmbFiltrarPor.Items.Add(New clsMeuItemData("", "[TODAS AS COLUNAS]"))
        For i As Integer = 0 To p8ColunasFiltro.GetUpperBound(0)
            ' Filter index i takes its label from header i + 1, because the filter list has no
            ' image column at the start.
            cmbFiltrarPor.Items.Add(New clsMeuItemData(p8ColunasFiltro(i), p6Colunas(i + 1, 0)))
        Next
        cmbFiltrarPor.SelectedIndex = 0
        If pAtendimentoTelefonico = "1" Then rbTipoTelefonico.Checked = True
        ' Sets the initial empty state and locked claimant fields before the buttons are adjusted.
        LimparFormulario()
        AjustarColunas()
        AtualizarBotoes()
        txtCriterios.Select()
    End Sub

    Private Sub frmAtendimentoComercial_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' With no open protocol the form closes without asking.
        If protocolo = "" Then Exit Sub
        If MsgBox("O atendimento do protocolo " & protocolo & " está aberto. Deseja finalizá-lo e fechar a tela?", MsgBoxStyle.Question Or MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            FinalizarAtendimento()
        Else
            ' Refusing keeps the form open with the protocol still running.
            e.Cancel = True
        End If
    End Sub

    Private Sub frmAtendimentoComercial_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        If Me.Owner IsNot Nothing Then Me.Owner.BringToFront()
    End Sub

    Private Sub frmAtendimentoComercial_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' Close still goes through FormClosing, so an open visit is confirmed first.
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

    Private Sub btFechar_Click(sender As Object, e As EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

    Private Sub btAjuda_Click(sender As Object, e As EventArgs) Handles btAjuda.Click
        Dim frmAjuda As New frmAtendimentoAjuda
        frmAjuda.Show(Me)
    End Sub

    Private Sub btIniciarAtendimento_Click(sender As Object, e As EventArgs) Handles btIniciarAtendimento.Click
        IniciarAtendimento()
    End Sub

    Private Sub btFinalizarAtendimento_Click(sender As Object, e As EventArgs) Handles btFinalizarAtendimento.Click
        FinalizarAtendimento()
    End Sub

    Private Sub btPesquisar_Click(sender As Object, e As EventArgs) Handles btPesquisar.Click
        ' The chosen item's value is the filter column, or "" for all columns.
        Pesquisar(txtCriterios.Text, CType(cmbFiltrarPor.SelectedItem, clsMeuItemData).pobjValor)
    End Sub

    Private Sub btPesquisarSub_Click(sender As Object, e As EventArgs) Handles btPesquisarSub.Click
        Dim vPesquisa As New Apoio.UI.frmPesquisaSimples
        vPesquisa.p0TituloJanelaPesquisa = "Pesquisar Consumidores"
        vPesquisa.p1FormOrigem = p1FormOrigem
        vPesquisa.p2MetodoOrigem = p2MetodoOrigem
        vPesquisa.p3Tabela = p3Tabela
        vPesquisa.p4CriterioOpcional = p4CriterioOpcional
        vPesquisa.p5OrdemListagem = p5OrdemListagem
        vPesquisa.p6Colunas = p6Colunas
        vPesquisa.p7ColunasLista = p7ColunasLista
        vPesquisa.p8ColunasFiltro = p8ColunasFiltro
        vPesquisa.p9RetornarResultado = p9RetornarResultado
        vPesquisa.p10GroupBy = p10GroupBy
        ' Seven returned columns match the parameters of the seven-argument LocalizarConsumidor.
        vPesquisa.p11QtdeColunasRetorno = 7
        vPesquisa.Show(Me)
    End Sub

    Private Sub btLimparPesquisa_Click(sender As Object, e As EventArgs) Handles btLimparPesquisa.Click
        txtCriterios.Clear()
        cmbFiltrarPor.SelectedIndex = 0
        dtgResultado.Rows.Clear()
        AjustarColunas()
        ' During an open visit, clearing the search keeps the loaded consumer.
        If protocolo = "" Then LimparFormulario()
        txtCriterios.Select()
    End Sub

    Private Sub btLimparFormEndereco_Click(sender As Object, e As EventArgs) Handles btLimparFormEndereco.Click
        For Each txt As TextBox In New TextBox() {txtCodigoEnderecoC, txtEnderecoC, txtNumeroC, txtComplementoC, txtBairroC, txtDistritoC, txtMunicipioC, txtUfC, txtCepC}
            txt.Clear()
        Next
        txtCodigoEnderecoC.Select()
    End Sub

    Private Sub btLocalizaEndereco_Click(sender As Object, e As EventArgs) Handles btLocalizaEndereco.Click
        Dim vPesquisa As New Apoio.UI.frmPesquisaSimples
        vPesquisa.p0TituloJanelaPesquisa = "Pesquisar Logradouros"
        vPesquisa.p1FormOrigem = Me
        ' The chosen street comes back through LocalizarEnderecoC.
        vPesquisa.p2MetodoOrigem = "LocalizarEnderecoC"
        vPesquisa.p3Tabela = "`logra_rua`"
        vPesquisa.p5OrdemListagem = "`descricao`"
        vPesquisa.p6Colunas = Cadastro.UI.modPesquisaSimples.p6_logra_rua_colunas
        vPesquisa.p7ColunasLista = Cadastro.UI.modPesquisaSimples.p7_logra_rua_colunasLista
        vPesquisa.p8ColunasFiltro = Cadastro.UI.modPesquisaSimples.p8_logra_rua_colunasFiltro
        vPesquisa.Show(Me)
    End Sub

    Private Sub btNovoReclamante_Click(sender As Object, e As EventArgs) Handles btNovoReclamante.Click
        ' Clears any loaded consumer so the tab starts empty for the claimant.
        LimparFormulario()
        EditarReclamante(True)
        TabControl1.SelectedTab = TabPageConsumidor
        txtNomeConsumidor.Select()
    End Sub

    ''' <summary>O histórico da unidade: as linhas de os_historico gravadas para ela.</summary>
    Private Sub btHistorico_Click(sender As Object, e As EventArgs) Handles btHistorico.Click
        ' The history needs a chosen unit.
        If Not ValidarAtendimento() Then Exit Sub
        Dim vPesquisa As New Apoio.UI.frmPesquisaSimples
        vPesquisa.p0TituloJanelaPesquisa = "Histórico da Unidade Consumidora " & idUc & " - " & txtNomeUc.Text
        vPesquisa.p1FormOrigem = Me
        vPesquisa.p3Tabela = "`os_historico`"
        ' idUc is an integer, so the condition is built directly in the SQL text.
        vPesquisa.p4CriterioOpcional = "`id_uc` = " & idUc
        vPesquisa.p5OrdemListagem = "`data` DESC"
        vPesquisa.p6Colunas = {{"Data", "C"}, {"Protocolo", "D"}, {"Sub", "D"}, {"Histórico", "E"}}
        vPesquisa.p7ColunasLista = {"`data`", "`id_atendimento`", "`id_sub`", "`historico`"}
        ' IFNULL keeps rows with a null history in the text filter.
        vPesquisa.p8ColunasFiltro = {"`data`", "`id_atendimento`", "IFNULL(`historico`, '')"}
        ' Listing only; the chosen row is not sent back.
        vPesquisa.p9RetornarResultado = False
        vPesquisa.Show(Me)
        vPesquisa.Pesquisar("")
    End Sub

    ''' <summary>As solicitações de serviço (ordens de serviço) da unidade; a escolhida é aberta.</summary>
    Private Sub tsbConsultaSolicitacaoServico_Click(sender As Object, e As EventArgs) Handles tsbConsultaSolicitacaoServico.Click
        If Not ValidarAtendimento() Then Exit Sub
        Dim vPesquisa As New Apoio.UI.frmPesquisaSimples
        vPesquisa.p0TituloJanelaPesquisa = "Solicitações de Serviço da Unidade Consumidora " & idUc & " - " & txtNomeUc.Text
        vPesquisa.p1FormOrigem = Me
        vPesquisa.p2MetodoOrigem = "AbrirOrdemServico"
        vPesquisa.p3Tabela = "`os`"
        vPesquisa.p4CriterioOpcional = "`id_uc` = " & idUc
        vPesquisa.p5OrdemListagem = "`data` DESC"
        vPesquisa.p6Colunas = {{"Protocolo", "D"}, {"Sub", "D"}, {"Data", "C"}, {"Classificação", "C"}, {"Descrição", "E"}, {"Situação", "E"}}
        vPesquisa.p7ColunasLista = {"`id`", "`id_sub`", "`data`", "`id_class_comercial`", "`descr_class_comercial`", "`status`"}
        vPesquisa.p8ColunasFiltro = {"`id`", "`id_class_comercial`", "IFNULL(`descr_class_comercial`, '')", "IFNULL(`status`, '')"}
        ' The first two columns, id and id_sub, are passed to AbrirOrdemServico.
        vPesquisa.p11QtdeColunasRetorno = 2
        vPesquisa.Show(Me)
        vPesquisa.Pesquisar("")
    End Sub

    Private Sub dtgResultado_KeyDown(sender As Object, e As KeyEventArgs) Handles dtgResultado.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            SelecionarResultado()
        End If
    End Sub

    ''' <summary>
    ''' Sob o Mono a grade trata o Enter como tecla de diálogo e não gera o KeyDown, então a linha
    ''' também é escolhida com o duplo clique.
    ''' </summary>
    Private Sub dtgResultado_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dtgResultado.CellDoubleClick
        ' A double click on the header (row -1) is ignored.
        If e.RowIndex >= 0 Then SelecionarResultado()
    End Sub

    Private Sub rbPessoaFisica_CheckedChanged(sender As Object, e As EventArgs) Handles rbPessoaFisica.CheckedChanged
        ' Choosing person or entity switches between the 11-digit CPF mask and the 14-digit CNPJ
        ' mask.
        txtCpfCnpjConsumidor.Mask = IIf(rbPessoaFisica.Checked, "000,000,000-00", "00,000,000/0000-00")
    End Sub

    Private Sub txtCriterios_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCriterios.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter
                e.SuppressKeyPress = True
                btPesquisar.PerformClick()
            Case Keys.Down
                e.SuppressKeyPress = True
                ' Down moves to the results only when there are rows.
                If dtgResultado.RowCount > 0 Then dtgResultado.Select()
        End Select
    End Sub

    ''' <summary>Enter no CPF/CNPJ lista o consumidor e todas as suas unidades.</summary>
    Private Sub txtCpfCnpjConsumidor_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCpfCnpjConsumidor.KeyDown
        ' While a new claimant is typed, Enter does not search. Item 2 of the filter list is the
        ' CPF/CNPJ with punctuation stripped.
        If e.KeyCode = Keys.Enter And Not novoReclamante Then
            e.SuppressKeyPress = True
            PesquisarExato(Modulos.classPrincipal.GetNumericFromString(txtCpfCnpjConsumidor.Text), p8ColunasFiltro(2))
        End If
    End Sub

    Private Sub txtCodigo_GotFocus(sender As Object, e As EventArgs) Handles txtCodigo.GotFocus
        txtCodigo.SelectAll()
    End Sub

    Private Sub txtCodigo_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCodigo.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter
                e.SuppressKeyPress = True
                ' Item 0 of the filter list is id_consumidor.
                PesquisarExato(txtCodigo.Text, p8ColunasFiltro(0))
            Case Keys.F3
                e.SuppressKeyPress = True
                btPesquisarSub.PerformClick()
        End Select
    End Sub

    ''' <summary>Ao sair do código com outro consumidor digitado, ele é pesquisado.</summary>
    Private Sub txtCodigo_LostFocus(sender As Object, e As EventArgs) Handles txtCodigo.LostFocus
        ' Searches only when a different positive code was typed. After a load the text equals
        ' idConsumidor, so leaving the box does nothing.
        If Val(txtCodigo.Text) > 0 And Val(txtCodigo.Text) <> idConsumidor Then PesquisarExato(txtCodigo.Text, p8ColunasFiltro(0))
    End Sub

    Private Sub txtCodigoEnderecoC_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCodigoEnderecoC.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter
                e.SuppressKeyPress = True
                ' Only a positive code is looked up.
                If Val(txtCodigoEnderecoC.Text) > 0 Then LocalizarEnderecoC(txtCodigoEnderecoC.Text)
            Case Keys.F3
                e.SuppressKeyPress = True
                btLocalizaEndereco.PerformClick()
        End Select
    End Sub

    Private Sub txtCodigoEnderecoC_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCodigoEnderecoC.KeyPress
        Modulos.classPrincipal.SomenteInteger(e.KeyChar)
    End Sub

#End Region

End Class

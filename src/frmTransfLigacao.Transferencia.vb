' Transfers a consumer unit to a new holder and records the change. LocalizarUC clears the form
' and loads the unit's stored row. When that row has a consumer, it also lists the consumer's
' units with debts. The new holder comes either from a typed code (LocalizarConsumidor) or from
' search forms that call this form's methods back by the name passed to them, as do the address,
' grouping and load-survey lookups. btSalvar_Click validates the form and may ask for a voting
' place before Salvar writes the service order, audits, the uc update and the uc_transf row. The
' protocol it writes to txtProtocolo enables printing and stops FormClosed from writing its own
' closing entry.
Imports ADODB
Imports Modulos

Partial Public Class frmTransfLigacao
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Clears the whole form first, so a code with no row leaves everything blank and no field from
    ''' the previous unit survives. The code box is reselected at the end in either case.
    ''' </summary>
    Sub LocalizarUC(pIdUc As Integer)
        Dim SQL As String = ""
        Dim RS As New ADODB.Recordset

        classPrincipal.LimparForm(Me)
        ' numero_medidor is aliased to nro_medidor, the name read back when the meter box is
        ' filled.
        SQL = "SELECT `registro_imovel`, `id_endereco`, `endereco`, `bairro`, `cep`, `cidade`, `distrito`, `numero`, `complemento`, `zlc`,"
        SQL &= "`numero_medidor` `nro_medidor`, "
        SQL &= "`uf`, `situacao`, `id_classe`, `id_classe_tarifaria`, `descricao_classe`, `descricao_classe_tar`, `grupo`, `id_consumidor`, `nome`, `cpf_cnpj`, `rg`, `telefone`, `fax`, `celular`, `id_endereco_entrega`, "
        SQL &= "`endereco_entrega`, `cidade_entrega`, `uf_entrega`, `bairro_entrega`, `numero_entrega`, `cep_entrega`, `distrito_entrega`, `complemento_entrega`, "
        SQL &= "`demanda_contratada`, `demanda_contratada_fp`, `demanda_contratada_ponta`, `data_contrato_demanda`, `conjunto`, `tipo_fase`, `fase_ligacao`, "
        SQL &= "`tipo_ligacao`, `id_agrupamento`, `id_uc_agrupamento`, `tensao`, `regiao`, `dia_vencimento`, `aparelho_saude`, `vip_comercial`, `qh`, `pagamento_governo`, `vip_tecnico`, "
        SQL &= "`vencimento_prox_mes`, `isento_iluminacao`, `aliquota_diferente`, `id_banco`, `unid_id_fatwin` "
        SQL &= "FROM `uc` "
        SQL &= "WHERE `id` = " & pIdUc & " "
        If classMySQL.Consultar(SQL, RS) Then
            If RS.RecordCount > 0 Then
                txtCodUC.Text = pIdUc
                ' Calling .ToString on a NULL column gives an empty string, so these assignments
                ' put blanks in the boxes rather than failing.
                txtUnidIdFatwin.Text = RS.Fields("unid_id_fatwin").Value.ToString
                'Endereço da ucon
                If Not IsDBNull(RS.Fields("id_endereco").Value) Then
                    ' The same id goes into two boxes; txtcodPrincipalEnd is the one compared with
                    ' the delivery address below and copied by chkEntrega_CheckedChanged.
                    txtcodPrincipalEnd.Text = RS.Fields("id_endereco").Value
                    txtCodEndUC.Text = txtcodPrincipalEnd.Text
                End If
                txtEndUC.Text = RS.Fields("endereco").Value.ToString
                txtNumeroUC.Text = RS.Fields("numero").Value.ToString
                txtComplementoUC.Text = RS.Fields("complemento").Value.ToString
                txtcepUC.Text = RS.Fields("cep").Value.ToString
                txtBairroUC.Text = RS.Fields("bairro").Value.ToString
                txtDistritoUC.Text = RS.Fields("distrito").Value.ToString
                txtMunicipioUC.Text = RS.Fields("cidade").Value.ToString
                txtUfUc.Text = RS.Fields("uf").Value.ToString
                txtRegImovel.Text = RS.Fields("registro_imovel").Value.ToString
                txtMedidorUC.Text = RS.Fields("nro_medidor").Value.ToString
                ' Single-letter status codes become labels. Any other value leaves txtSituacaoUC
                ' as LimparForm left it.
                If RS.Fields("situacao").Value.ToString = "L" Then
                    txtSituacaoUC.Text = "Ligado"
                ElseIf RS.Fields("situacao").Value.ToString = "D" Then
                    txtSituacaoUC.Text = "Desligado"
                ElseIf RS.Fields("situacao").Value.ToString = "C" Then
                    txtSituacaoUC.Text = "Cortado"
                ElseIf RS.Fields("situacao").Value.ToString = "I" Then
                    txtSituacaoUC.Text = "Inativo"
                ElseIf RS.Fields("situacao").Value.ToString = "N" Then
                    txtSituacaoUC.Text = "Não Cortado"
                End If
                If Not IsDBNull(RS.Fields("id_classe").Value) Then
                    ' Items begin with the class id padded to four digits, e.g. id 12 is found by
                    ' the prefix "0012 - ". No match gives -1, which clears the selection. Setting
                    ' the index raises cmbClasse_SelectedIndexChanged, and the stored tariff class
                    ' written just below replaces whatever that handler put in txtClasseTarifaria.
                    cmbClasse.SelectedIndex = cmbClasse.FindString(Format(RS.Fields("id_classe").Value, "0000") & " - ")
                Else
                    cmbClasse.SelectedIndex = -1
                End If
                'clase tarifaria
                If Not IsDBNull(RS.Fields("id_classe_tarifaria").Value) Then
                    If RS.Fields("grupo").Value.ToString = "B" Then
                        ' The tariff class is shown only for group B, as a five-digit id plus
                        ' description; e.g. id 3 shows as "00003 / " followed by the description.
                        txtClasseTarifaria.Text = Format(RS.Fields("id_classe_tarifaria").Value, "00000") & " / " & RS.Fields("descricao_classe_tar").Value.ToString
                    End If
                End If
                'consumidor
                txtCodConsAtual.Text = RS.Fields("id_consumidor").Value
                txtNomeConsAtual.Text = RS.Fields("nome").Value.ToString
                txtCPFConsAtual.Text = RS.Fields("cpf_cnpj").Value.ToString
                txtRgConsAtual.Text = RS.Fields("rg").Value.ToString

                ' The group letter is matched as a prefix, e.g. "B" selects "Grupo B", the exact
                ' text cmbClasse_SelectedIndexChanged checks.
                cmbGrupo.SelectedIndex = cmbGrupo.FindString("Grupo " & RS.Fields("grupo").Value)

                ' zlc is shown as 3-2-6 characters, e.g. "12345678901" becomes "123-45-678901". A
                ' shorter value keeps its dashes with empty parts, e.g. "12345" gives "123-45-".
                txtZlc.Text = Mid(RS.Fields("zlc").Value.ToString, 1, 3) & "-" & Mid(RS.Fields("zlc").Value.ToString, 4, 2) & "-" & Mid(RS.Fields("zlc").Value.ToString, 6, 6)
                txtTelefone.Text = RS.Fields("telefone").Value & ""
                txtFax.Text = RS.Fields("fax").Value & ""
                txtCelular.Text = RS.Fields("celular").Value & ""

                'endereco de entrega
                If Not IsDBNull(RS.Fields("id_endereco_entrega").Value) Then
                    If Not IsDBNull(RS.Fields("id_endereco_entrega").Value) Then
                        txtCodPrincipalEndEntrega.Text = RS.Fields("id_endereco_entrega").Value
                        txtCodigoEnderecoEntrega.Text = txtCodPrincipalEndEntrega.Text
                    End If
                    txtEnderecoEntrega.Text = RS.Fields("endereco_entrega").Value.ToString
                    txtNumeroEntrega.Text = RS.Fields("numero_entrega").Value.ToString
                    txtComplementoEntrega.Text = RS.Fields("complemento_entrega").Value.ToString
                    txtCepEntrega.Text = RS.Fields("cep_entrega").Value.ToString
                    txtBairroEntrega.Text = RS.Fields("bairro_entrega").Value.ToString
                    txtDistritoEntrega.Text = RS.Fields("distrito_entrega").Value.ToString
                    txtMunicipioEntrega.Text = RS.Fields("cidade_entrega").Value.ToString
                    txtUFentrega.Text = RS.Fields("uf_entrega").Value.ToString
                End If
                ' The delivery address counts as the unit's own when the principal ids,
                ' complements and numbers all match, including when all of them are blank.
                ' Checking the box raises chkEntrega_CheckedChanged, which locks the delivery
                ' boxes and refills them from the unit's address.
                If txtcodPrincipalEnd.Text = txtCodPrincipalEndEntrega.Text And txtComplementoUC.Text = txtComplementoEntrega.Text And txtNumeroUC.Text = txtNumeroEntrega.Text Then
                    chkEntrega.Checked = True
                End If

                txtDemandaContratada.Text = RS.Fields("demanda_contratada").Value.ToString
                txtDemandaFP.Text = RS.Fields("demanda_contratada_fp").Value.ToString
                txtDemandaPonta.Text = RS.Fields("demanda_contratada_ponta").Value.ToString
                ' The picker's check box shows whether a contract date exists; a NULL or non-date
                ' value leaves it unchecked and the Value untouched.
                If IsDate(RS.Fields("data_contrato_demanda").Value) Then
                    txtDataContrato.Value = RS.Fields("data_contrato_demanda").Value
                    txtDataContrato.Checked = True
                Else
                    txtDataContrato.Checked = False
                End If

                ' The conjunto value must match an item exactly (items come from
                ' CarregaComboConjunto); no match leaves nothing selected.
                cmbConjunto.SelectedIndex = cmbConjunto.FindStringExact(RS.Fields("conjunto").Value.ToString)

                cmbTipoFase.SelectedIndex = cmbTipoFase.FindString(RS.Fields("tipo_fase").Value)

                If cmbFaseLigacao.FindStringExact(RS.Fields("fase_ligacao").Value.ToString) = -1 Then
                    cmbFaseLigacao.SelectedIndex = cmbFaseLigacao.FindStringExact("fase_ligacao")
                Else
                    cmbFaseLigacao.SelectedIndex = cmbFaseLigacao.FindStringExact(RS.Fields("fase_ligacao").Value.ToString)
                End If
                cmbDiaVencimento.SelectedIndex = cmbDiaVencimento.FindStringExact(RS.Fields("dia_vencimento").Value.ToString)
                cmbTipoLigacao.SelectedIndex = cmbTipoLigacao.FindString(RS.Fields("tipo_ligacao").Value)
                'tensao
                If cmbTensao.FindStringExact(RS.Fields("tensao").Value.ToString) = -1 Then
                    cmbTensao.SelectedIndex = cmbTensao.FindStringExact("tensao")
                Else
                    cmbTensao.SelectedIndex = cmbTensao.FindStringExact(RS.Fields("tensao").Value.ToString)
                End If
                cmbRegiao.SelectedIndex = cmbRegiao.FindString(RS.Fields("regiao").Value)
                ' A NULL health-device flag is read as 0, so the box is checked only when the
                ' column equals 1.
                chkAparelhoSaude.Checked = IIf(IIf(IsDBNull(RS.Fields("aparelho_saude").Value), 0, RS.Fields("aparelho_saude").Value) = 1, True, False)
                chkVipComercial.Checked = RS.Fields("vip_comercial").Value
                chkQH.Checked = RS.Fields("qh").Value
                chkPagamentoGoverno.Checked = RS.Fields("pagamento_governo").Value
                chkVipTecnico.Checked = RS.Fields("vip_tecnico").Value
                chkVencimentoProxMes.Checked = RS.Fields("vencimento_prox_mes").Value
                chkAliquotaDiferente.Checked = RS.Fields("aliquota_diferente").Value
                ' Bank items start with a five-digit id, e.g. id 1 is found by "00001 - ". Salvar
                ' reads that prefix back with Val(Left(...,5)).
                cmbBanco.SelectedIndex = cmbBanco.FindString(Format(RS.Fields("id_banco").Value, "00000") & " - ")
                ' The debt list filters by txtCodConsAtual, so it is loaded only when the unit has
                ' a current consumer.
                If txtCodConsAtual.Text.Length > 0 Then
                    LocalizarUCsComDivida()
                End If
            End If
        End If
        ' Leaves the code selected so typing the next unit code replaces it.
        txtCodUC.SelectAll()
    End Sub
    ''' <summary>
    ''' Receives a chosen person's values. Only id, name, document numbers and pTipo reach the form.
    ''' txtTipo gets pTipo, which btSalvar_Click compares with "C" before offering the voting-place
    ''' form.
    ''' </summary>
    Sub LocalizarConsumidor(pId As Integer, pNome As String, pCpfCnpj As String, pRg As String, pMatricula As String, pEndereco As String, pNumero As String, pCep As String, pBairro As String, pDistrito As String, pMunicipio As String, pUf As String, pTipo As String)
        txtCodConsNovo.Text = pId
        txtNomeConsNovo.Text = pNome
        txtCPFConsNovo.Text = pCpfCnpj
        txtRgConsNovo.Text = pRg
        txtTipo.Text = pTipo
        txtCodConsNovo.Select()
        txtCodConsNovo.SelectAll()

    End Sub

    ''' <summary>
    ''' Clears the new-holder boxes first, so a code that has no consumer row leaves them empty and
    ''' Salvar's numeric check then blocks the save. A found row is always marked type "C".
    ''' </summary>
    Sub LocalizarConsumidor(pIdConsumidor As Integer)
        Dim SQL As String = ""
        Dim RS As New ADODB.Recordset

        txtCodConsNovo.Clear()
        txtNomeConsNovo.Clear()
        txtCPFConsNovo.Clear()
        txtRgConsNovo.Clear()
        txtTipo.Clear()

        SQL = "SELECT `nome`, `cpf_cnpj`, `rg` "
        SQL &= "FROM `consumidor` "
        SQL &= "WHERE `id` = " & pIdConsumidor & " "
        If classMySQL.Consultar(SQL, RS) Then
            If RS.RecordCount > 0 Then


                txtCodConsNovo.Text = pIdConsumidor
                txtNomeConsNovo.Text = RS.Fields("nome").Value.ToString
                txtCPFConsNovo.Text = RS.Fields("cpf_cnpj").Value.ToString
                txtRgConsNovo.Text = RS.Fields("rg").Value.ToString
                txtTipo.Text = "C"

            End If
        End If
        txtCodConsNovo.Select()
        txtCodConsNovo.SelectAll()
    End Sub

    ''' <summary>
    ''' Enter loads the unit only when the text is numeric; other keys pass through.
    ''' </summary>
    Private Sub txtCodUC_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCodUC.KeyDown

        If e.KeyCode = Keys.Enter Then
            If IsNumeric(txtCodUC.Text) Then
                LocalizarUC(txtCodUC.Text)
            End If
        End If
    End Sub

    Private Sub txtCodUC_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCodUC.KeyPress
        SomenteInteger(e.KeyChar)
    End Sub

    Private Sub btPesqUC_Click(sender As Object, e As EventArgs) Handles btPesqUC.Click
        ' The search form calls LocalizarUC on this form with the chosen unit id.
        Cadastro.UI.modPesquisaSimples.PesquisarUnidadeConsumidora(Me, "LocalizarUC", "")
    End Sub

    Private Sub btLimparFormUC_Click(sender As Object, e As EventArgs) Handles btLimparFormUC.Click
        classPrincipal.LimparForm(Me)
    End Sub

    Private Sub txtCodConsNovo_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCodConsNovo.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' The KeyPress filter keeps this box to digits, so a non-empty text is what CInt
            ' converts here.
            If CStr(txtCodConsNovo.Text) <> "" Then
                ' Suppressing the key press keeps Enter from reaching KeyPress and the box after
                ' the lookup has run.
                e.SuppressKeyPress = True
                LocalizarConsumidor(CInt(txtCodConsNovo.Text))
            End If
        End If
        If e.KeyCode = Keys.F3 Then
            e.SuppressKeyPress = True
            ' F3 opens the same consumer/complainant search as Button2; its choice comes back
            ' through a method named LocalizarConsumidor.
            Cadastro.UI.modPesquisaUnion.PesquisarConsumidorReclamante(Me, "LocalizarConsumidor", "consumidor", "reclamante", "", "", Nothing)
        End If
    End Sub

    Private Sub txtCodConsNovo_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCodConsNovo.KeyPress
        classPrincipal.SomenteInteger(e.KeyChar, sender)
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Cadastro.UI.modPesquisaUnion.PesquisarConsumidorReclamante(Me, "LocalizarConsumidor", "consumidor", "reclamante", "", "", Nothing)
    End Sub

    ''' <summary>
    ''' Clears the chosen new holder. With txtCodConsNovo empty, Salvar's IsNumeric check refuses to
    ''' save until another holder is chosen.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        txtCodConsNovo.Text = ""
        txtNomeConsNovo.Text = ""
        txtCPFConsNovo.Text = ""
        txtRgConsNovo.Text = ""
    End Sub
    ''' <summary>
    ''' Also clears the hidden principal code. If saved like this, Val("") stores 0 as
    ''' id_endereco_entrega.
    ''' </summary>
    Private Sub btLimpaEnderecoEntrega_Click(sender As Object, e As EventArgs) Handles btLimpaEnderecoEntrega.Click
        txtCodigoEnderecoEntrega.Text = ""
        txtEnderecoEntrega.Text = ""
        txtMunicipioEntrega.Text = ""
        txtBairroEntrega.Text = ""
        txtDistritoEntrega.Text = ""
        txtUFentrega.Text = ""
        txtCepEntrega.Text = ""
        txtNumeroEntrega.Text = ""
        txtComplementoEntrega.Text = ""
        txtCodPrincipalEndEntrega.Text = ""
    End Sub

    ''' <summary>
    ''' Fills the unit's street data from logra_rua and sets both address code boxes; number and
    ''' complement are left as typed. An id with no row changes nothing.
    ''' </summary>
    Sub LocalizarEndereco(pId As Integer)
        Dim SQL As String = ""
        Dim RS As New ADODB.Recordset

        SQL = "SELECT * "
        SQL &= "FROM `logra_rua` "
        SQL &= "WHERE `id` = " & pId & " "

        If classMySQL.Consultar(SQL, RS) Then
            If RS.RecordCount > 0 Then

                txtCodEndUC.Text = pId
                txtcodPrincipalEnd.Text = txtCodEndUC.Text
                txtEndUC.Text = RS.Fields("descricao").Value.ToString
                txtcepUC.Text = RS.Fields("cep").Value.ToString
                txtBairroUC.Text = RS.Fields("descricao_bairro").Value.ToString
                txtDistritoUC.Text = RS.Fields("descricao_distrito").Value.ToString
                txtMunicipioUC.Text = RS.Fields("descricao_municipio").Value.ToString
                txtUfUc.Text = RS.Fields("descricao_uf").Value.ToString

            End If
        End If
    End Sub

    ''' <summary>
    ''' Opens a modeless search over logra_rua owned by this form; the chosen id comes back through
    ''' LocalizarEnderecoEntrega, the method named in p2MetodoOrigem.
    ''' </summary>
    Private Sub btLocalizaEnderecoEntrega_Click(sender As Object, e As EventArgs) Handles btLocalizaEnderecoEntrega.Click
        Dim F As New Apoio.UI.frmPesquisaSimples
        F.p0TituloJanelaPesquisa = "Localizar Endereço de Entrega"
        F.p1FormOrigem = Me
        F.p2MetodoOrigem = "LocalizarEnderecoEntrega"
        F.p3Tabela = "`logra_rua`"
        F.p4CriterioOpcional = ""
        F.p5OrdemListagem = ""
        F.p6Colunas = Cadastro.UI.modPesquisaSimples.p6_logra_rua_colunas
        F.p7ColunasLista = Cadastro.UI.modPesquisaSimples.p7_logra_rua_colunasLista
        F.p8ColunasFiltro = Cadastro.UI.modPesquisaSimples.p8_logra_rua_colunasFiltro
        F.p9RetornarResultado = True

        F.Show(Me)
    End Sub

    ''' <summary>
    ''' Checked means "deliver to the unit's address": the delivery boxes are locked and copied from
    ''' the unit. Unchecking unlocks and empties them, so a separate address must be chosen again.
    ''' This handler also runs when LocalizarUC checks the box.
    ''' </summary>
    Private Sub chkEntrega_CheckedChanged(sender As Object, e As EventArgs) Handles chkEntrega.CheckedChanged
        txtCodPrincipalEndEntrega.Enabled = Not chkEntrega.Checked
        txtCodigoEnderecoEntrega.Enabled = Not chkEntrega.Checked
        btLocalizaEnderecoEntrega.Enabled = Not chkEntrega.Checked
        btLimpaEnderecoEntrega.Enabled = Not chkEntrega.Checked
        txtEnderecoEntrega.Enabled = Not chkEntrega.Checked
        txtBairroEntrega.Enabled = Not chkEntrega.Checked
        txtMunicipioEntrega.Enabled = Not chkEntrega.Checked
        txtDistritoEntrega.Enabled = Not chkEntrega.Checked
        txtUFentrega.Enabled = Not chkEntrega.Checked
        txtNumeroEntrega.Enabled = Not chkEntrega.Checked
        txtCepEntrega.Enabled = Not chkEntrega.Checked
        txtComplementoEntrega.Enabled = Not chkEntrega.Checked

        If chkEntrega.Checked = True Then
            txtCodigoEnderecoEntrega.Text = txtCodEndUC.Text
            txtComplementoEntrega.Text = txtComplementoUC.Text
            txtNumeroEntrega.Text = txtNumeroUC.Text
            txtCodPrincipalEndEntrega.Text = txtcodPrincipalEnd.Text
            ' The length test avoids converting an empty code to the Integer parameter. The lookup
            ' refreshes street, CEP and place names from logra_rua for the copied id.
            If txtCodigoEnderecoEntrega.Text.Length > 0 Then
                LocalizarEnderecoEntrega(txtCodigoEnderecoEntrega.Text)
            End If
        Else
            txtCodPrincipalEndEntrega.Clear()
            txtCodigoEnderecoEntrega.Clear()
            txtEnderecoEntrega.Clear()
            txtBairroEntrega.Clear()
            txtMunicipioEntrega.Clear()
            txtDistritoEntrega.Clear()
            txtUFentrega.Clear()
            txtNumeroEntrega.Clear()
            txtCepEntrega.Clear()
            txtComplementoEntrega.Clear()
        End If
    End Sub

    Private Sub txtCodigoEnderecoEntrega_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCodigoEnderecoEntrega.KeyDown
        If e.KeyCode = Keys.Enter Then
            If CStr(txtCodigoEnderecoEntrega.Text) <> "" Then
                e.SuppressKeyPress = True
                ' CInt is applied to digits only, because KeyPress filters the box; Enter is
                ' suppressed as in the consumer code box.
                LocalizarEnderecoEntrega(CInt(txtCodigoEnderecoEntrega.Text))
            End If
        End If
        If e.KeyCode = Keys.F3 Then
            e.SuppressKeyPress = True
            ' F3 reuses the search button's handler so both open the same logra_rua search.
            Me.btLocalizaEnderecoEntrega.PerformClick()
        End If
    End Sub

    Private Sub txtCodigoEnderecoEntrega_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCodigoEnderecoEntrega.KeyPress
        SomenteInteger(e.KeyChar)
    End Sub

    ''' <summary>
    ''' The due day is checked first because Salvar writes cmbDiaVencimento.Text into the uc row. On
    ''' failure the user is taken to the tab and the list is dropped open.
    ''' </summary>
    Private Sub btSalvar_Click(sender As Object, e As EventArgs) Handles btSalvar.Click


        If cmbDiaVencimento.SelectedIndex = -1 Then
            MsgBox("Selecione o dia de vencimento da fatura!", vbExclamation)
            tabunid.SelectedTab = tabInf
            cmbDiaVencimento.Select()
            cmbDiaVencimento.DroppedDown = True
            Exit Sub
        End If

        ' The voting-place step applies only to people of type "C" and only when both cooperative
        ' flags are on. It runs before Salvar's own checks and confirmation, so the dialog can
        ' appear even if the save is then declined.
        If Me.txtTipo.Text = "C" Then
            If classPrincipal.cooperativa And classPrincipal.cooperativa_localvotacao Then
                '========= Abre o cadastro de local de votação, caso o consumidor seja novo
                If IIf(IsNumeric(txtCodConsNovo.Text), txtCodConsNovo.Text, 0) > 0 Then
                    ' A consumer with no eleicao_local row gets the modal registration form; one
                    ' that already has a row is not asked again.
                    If classPrincipal.VerificaRegistroTabela("`id_consumidor`", "`eleicao_local`", "`id_consumidor` = " & IIf(IsNumeric(Me.txtCodConsNovo.Text), Me.txtCodConsNovo.Text, 0) & " ") = False Then
                        Dim fLVot As New Cadastro.UI.frmCadastroLocalVotacao(IIf(IsNumeric(Me.txtCodConsNovo.Text), Me.txtCodConsNovo.Text, 0), 0)
                        fLVot.ShowDialog(Me)
                    End If
                End If
            End If
        End If
        Salvar()
    End Sub

    ''' <summary>
    ''' Printing needs a numeric protocol, which exists only after Salvar (or a protocol placed in
    ''' the box) has filled txtProtocolo.
    ''' </summary>
    Private Sub txtProtocolo_TextChanged(sender As Object, e As EventArgs) Handles txtProtocolo.TextChanged
        If IsNumeric(txtProtocolo.Text) Then
            Me.btImprimir.Enabled = True
        Else
            Me.btImprimir.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Lists uc_transf rows of type 'D', the type Salvar inserts; the chosen row is sent back
    ''' through a method named Localizar.
    ''' </summary>
    Private Sub btPesquisar_Click(sender As Object, e As EventArgs) Handles btPesquisar.Click
        Dim F As New Apoio.UI.frmPesquisaSimples
        F.p0TituloJanelaPesquisa = "Localizar Transferência de Titularidade"
        F.p1FormOrigem = Me
        F.p2MetodoOrigem = "Localizar"
        F.p3Tabela = "`uc_transf`"
        F.p4CriterioOpcional = "`tipo_reg` = 'D'"

        F.p5OrdemListagem = ""
        F.p6Colunas = Cadastro.UI.modPesquisaSimples.p6_uc_transf_colunas
        F.p7ColunasLista = Cadastro.UI.modPesquisaSimples.p7_uc_transf_colunasLista
        F.p8ColunasFiltro = Cadastro.UI.modPesquisaSimples.p8_uc_transf_colunasFiltro
        F.p9RetornarResultado = True

        F.Show(Me)

    End Sub

    Private Sub btImprimir_Click(sender As Object, e As EventArgs) Handles btImprimir.Click
        ' Prints using whatever protocol the box holds; the button is enabled only while that text
        ' is numeric.
        Relatorio.UI.modImpressao.ImprimirTranseferenciaTitularidade(txtProtocolo.Text, Me)
    End Sub

    Private Sub CarregaComboConjunto()
        Dim rst As New ADODB.Recordset

        cmbConjunto.Items.Clear()
        ' The conjunto table is read from the database whose name is in
        ' classPrincipal.strBD_FatWin. Items hold only the code, which LocalizarUC matches
        ' exactly.
        If classMySQL.Consultar("SELECT `codigo` FROM `" & classPrincipal.strBD_FatWin & "`.`conjunto` ORDER BY `codigo`", rst, True, True) Then
            Do While Not rst.EOF
                cmbConjunto.Items.Add(rst.Fields("codigo").Value.ToString)
                rst.MoveNext()
            Loop
        End If
    End Sub

    Private Sub CarregaComboTensao()
        Dim rst As New ADODB.Recordset

        cmbTensao.Items.Clear()
        ' Items hold only the tensao value, which LocalizarUC looks up by exact text.
        If classMySQL.Consultar("SELECT `tensao` FROM `tensao` ORDER BY `tensao`", rst, True, True) Then
            Do While Not rst.EOF
                cmbTensao.Items.Add(rst.Fields("tensao").Value.ToString)
                rst.MoveNext()
            Loop
        End If
    End Sub

    ''' <summary>
    ''' Fills the delivery address from logra_rua, as LocalizarEndereco does for the unit's address.
    ''' </summary>
    Sub LocalizarEnderecoEntrega(pId As Integer)
        ' Uses a parameterized query. A missing row leaves every box as it was. Only
        ' txtCodigoEnderecoEntrega is set, so txtCodPrincipalEndEntrega keeps whatever value it
        ' had.
        Dim RS As ADODB.Recordset = classMySQL.ExecutarParametros("SELECT * FROM `logra_rua` WHERE `id` = ?", pId)

        If Not RS.EOF Then
            txtCodigoEnderecoEntrega.Text = pId
            txtEnderecoEntrega.Text = RS.Fields("descricao").Value.ToString
            txtCepEntrega.Text = RS.Fields("cep").Value.ToString
            txtBairroEntrega.Text = RS.Fields("descricao_bairro").Value.ToString
            txtDistritoEntrega.Text = RS.Fields("descricao_distrito").Value.ToString
            txtMunicipioEntrega.Text = RS.Fields("descricao_municipio").Value.ToString
            txtUFentrega.Text = RS.Fields("descricao_uf").Value.ToString
        End If
    End Sub

    ''' <summary>
    ''' Lists the current holder's units that have debts, with the same rule as
    ''' GetDividaAtivaConsumidor: open and overdue, or paid back by a returned or legal charge.
    ''' </summary>
    Private Sub LocalizarUCsComDivida()
        Dim RS As ADODB.Recordset
        Dim item As ListViewItem
        Dim dblTotal As Double = 0

        lvDivida.Items.Clear()
        ' The inner join lists only the consumer's units with at least one matching invoice. Each
        ' row counts those invoices and sums their valortot, grouped per unit.
        RS = classMySQL.ExecutarParametros("SELECT `uc`.`id`, `uc`.`zlc`, `uc`.`rota`, `uc`.`sequencia`, `uc`.`id_classe`, `uc`.`situacao`, `uc`.`endereco`, COUNT(*) `qtde`, SUM(`nf`.`valortot`) `total` " &
                                           "FROM `uc` INNER JOIN `" & classPrincipal.strBD_FatWin & "`.`nf` ON `nf`.`unid_id` = `uc`.`unid_id_fatwin` AND `nf`.`cons_id` = `uc`.`id_consumidor` " &
                                           "WHERE `uc`.`id_consumidor` = ? AND ((`nf`.`flgst` = '' AND `nf`.`datavenc` < CURDATE()) OR (`nf`.`flgst` IN ('R', 'J') AND `nf`.`datapag` <> '0000-00-00')) " &
                                           "GROUP BY `uc`.`id` ORDER BY `uc`.`id`", txtCodConsAtual.Text)
        Do While Not RS.EOF
            item = lvDivida.Items.Add(RS.Fields("id").Value.ToString)
            item.SubItems.Add(RS.Fields("zlc").Value.ToString)
            item.SubItems.Add(RS.Fields("rota").Value.ToString)
            item.SubItems.Add(RS.Fields("sequencia").Value.ToString)
            item.SubItems.Add(RS.Fields("id_classe").Value.ToString)
            item.SubItems.Add(RS.Fields("situacao").Value.ToString)
            item.SubItems.Add(RS.Fields("endereco").Value.ToString)
            item.SubItems.Add(RS.Fields("qtde").Value.ToString)
            ' "#,##0.00" shows two decimals with the culture's group separator, e.g. 1234.5 as
            ' 1,234.50 under an English culture.
            item.SubItems.Add(Format(RS.Fields("total").Value, "#,##0.00"))
            ' Sums the per-unit totals, e.g. units owing 100.50 and 20 give 120.50 in
            ' txtValorDivida.
            dblTotal += RS.Fields("total").Value
            RS.MoveNext()
        Loop
        ' The count is of units listed, not of invoices; the invoice count per unit is in the qtde
        ' column.
        txtQtdeDivida.Text = lvDivida.Items.Count
        txtValorDivida.Text = Format(dblTotal, "#,##0.00")
    End Sub

    ''' <summary>
    ''' Passes the unit to the new holder under this protocol: opens and concludes the service order,
    ''' keeps the former holder in its history, audits the uc row before and after the change and
    ''' records the transfer in uc_transf, where Pesquisar finds it.
    ''' </summary>
    Private Sub Salvar()
        Dim subProtocolo As Integer

        ' Or evaluates both tests; either code being non-numeric stops the save before the
        ' confirmation.
        If Not IsNumeric(txtCodUC.Text) Or Not IsNumeric(txtCodConsNovo.Text) Then
            MsgBox("Informe a unidade consumidora e o novo titular!", vbExclamation)
            Exit Sub
        End If
        If MsgBox("Deseja salvar os dados?", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.No Then Exit Sub

        ' Writes the "F" entry on the protocol first. AbrirOS returns the sub-protocol that ties
        ' the history line, both audits and ConcluirOS to the same service order.
        InserirRegistro(protocolo, codigoClassificacaoComercial, "F", 0, 0, "", 0, "", 0, "", "")
        subProtocolo = AbrirOS(protocolo, txtCodConsNovo.Text, codigoClassificacaoComercial, txtNomeConsNovo.Text, txtMotivo.Text, txtCodUC.Text, "", 0, "", 0, "", 0, 0, usuario.id_posto_atendimento, usuario.ds_posto_atendimento, "")
        GravarHistoricoOs("Titular anterior: " & txtCodConsAtual.Text & " - " & txtNomeConsAtual.Text & "  " & txtMotivo.Text, txtCodUC.Text, txtCodConsNovo.Text, 0, protocolo, subProtocolo, "0")
        ' The "O" audit must come before the UPDATE so it captures the row as it was; the "U"
        ' audit after it captures the new row.
        SalvarAuditoria("uc", txtCodUC.Text, "O", protocolo, subProtocolo, codigoClassificacaoComercial, "")

        ' Bank and class ids come from the first five and four characters of the combo texts, e.g.
        ' "00001 - ..." gives 1. A blank grouping unit gives Val("") = 0. The delivery columns
        ' take the delivery boxes, which hold the unit's own address when chkEntrega is checked.
        classMySQL.ExecutarParametros("UPDATE `uc` SET `id_consumidor` = ?, `nome` = ?, `cpf_cnpj` = ?, `rg` = ?, `telefone` = ?, `fax` = ?, `celular` = ?, `dia_vencimento` = ?, `id_banco` = ?, `id_classe` = ?, `id_agrupamento` = ?, `id_uc_agrupamento` = ?, " &
                                      "`id_endereco_entrega` = ?, `endereco_entrega` = ?, `numero_entrega` = ?, `complemento_entrega` = ?, `bairro_entrega` = ?, `distrito_entrega` = ?, `cidade_entrega` = ?, `uf_entrega` = ?, `cep_entrega` = ? WHERE `id` = ?",
                                      txtCodConsNovo.Text, txtNomeConsNovo.Text, txtCPFConsNovo.Text, txtRgConsNovo.Text, txtTelefone.Text, txtFax.Text, txtCelular.Text, cmbDiaVencimento.Text, Val(Strings.Left(cmbBanco.Text, 5)), Val(Strings.Left(cmbClasse.Text, 4)), classPrincipal.GetValorComboBoxDDS(cbAgrupamentos, 0), Val(txtCodigoUcAgrupa.Text),
                                      Val(txtCodigoEnderecoEntrega.Text), txtEnderecoEntrega.Text, txtNumeroEntrega.Text, txtComplementoEntrega.Text, txtBairroEntrega.Text, txtDistritoEntrega.Text, txtMunicipioEntrega.Text, txtUFentrega.Text, txtCepEntrega.Text, txtCodUC.Text)
        ' tipo_reg 'D' is the value btPesquisar_Click filters on when searching transfers.
        classMySQL.ExecutarParametros("INSERT INTO `uc_transf` (`protocolo`, `id_uc`, `nome`, `id_consumidor`, `tipo_reg`) VALUES (?, ?, ?, ?, 'D')",
                                      protocolo, txtCodUC.Text, txtNomeConsNovo.Text, txtCodConsNovo.Text)

        SalvarAuditoria("uc", txtCodUC.Text, "U", protocolo, subProtocolo, codigoClassificacaoComercial, "")
        ConcluirOS(protocolo, "Concluída", "Aprovada", subProtocolo)
        ' Filling the protocol box also enables btImprimir through TextChanged and marks the form
        ' as saved for FormClosed.
        txtProtocolo.Text = protocolo
        MsgBox("Transferência de titularidade salva!", vbInformation)
        ' Prints the transfer authorization for the unit, then the transfer document for the same
        ' protocol.
        Relatorio.UI.modImpressao.ImprimirAutorizacaoTransferencia(txtCodUC.Text, protocolo, Me)
        Relatorio.UI.modImpressao.ImprimirTranseferenciaTitularidade(protocolo, Me)
    End Sub

    ''' <summary>
    ''' Public because the load-survey form calls it back by name once the survey is saved.
    ''' </summary>
    Public Sub AtualizaCarga()
        Dim RS As ADODB.Recordset
        Dim item As ListViewItem
        Dim dblTotal As Double = 0

        lvCarga.Items.Clear()
        ' Lists the survey lines of every carga row for the unit, ordered by description. Val
        ' turns a blank unit box into 0.
        RS = classMySQL.ExecutarParametros("SELECT `carga_det`.* FROM `carga` INNER JOIN `carga_det` ON `carga_det`.`id` = `carga`.`id` WHERE `carga`.`id_uc` = ? ORDER BY `carga_det`.`descricao`", Val(txtCodUC.Text))
        Do While Not RS.EOF
            ' The equipment id is shown padded to five digits, e.g. 7 as 00007.
            item = lvCarga.Items.Add(Format(RS.Fields("id_equipamento").Value, "00000"))
            item.SubItems.Add(RS.Fields("descricao").Value.ToString)
            item.SubItems.Add(RS.Fields("quantidade").Value.ToString)
            item.SubItems.Add(Format(RS.Fields("potencia_unitario").Value, "#,##0.00"))
            item.SubItems.Add(Format(RS.Fields("potencia_total").Value, "#,##0.00"))
            ' The total adds potencia_total over every listed line and is shown with two decimals.
            dblTotal += RS.Fields("potencia_total").Value
            RS.MoveNext()
        Loop
        txtTotalCarga.Text = Format(dblTotal, "#,##0.00")
    End Sub

    ''' <summary>Search callback: the unit whose invoices this unit's are grouped with.</summary>
    Public Sub LocalizarUcAgrupa(ByVal pIdUc As Integer)
        txtCodigoUcAgrupa.Text = pIdUc
        ' Shows the grouping unit's nome from uc next to its code; Salvar stores only Val of the
        ' code.
        txtNomeUcAgrupa.Text = classPrincipal.GetValorCampoTabela("nome", "uc", "`id` = " & pIdUc, "", True, "").ToString
    End Sub

    Private Sub frmTransfLigacao_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Fills the load list as soon as the form loads, from whatever the unit box holds at that
        ' moment.
        AtualizaCarga()
    End Sub

    ''' <summary>
    ''' The constructor opened the attendance with an "I" entry; leaving without saving closes it
    ''' with the "F" entry that Salvar otherwise writes.
    ''' </summary>
    Private Sub frmTransfLigacao_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' An empty protocol box means Salvar never finished, since it fills the box only after all
        ' writes.
        If txtProtocolo.Text = "" Then
            InserirRegistro(protocolo, codigoClassificacaoComercial, "F", 0, 0, "", 0, "", 0, "", "")
        End If
        ' Returns focus to the opening form before this one is disposed.
        If Owner IsNot Nothing Then Owner.BringToFront()
        Me.Dispose()
    End Sub

    Private Sub frmTransfLigacao_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' Ctrl+S and Esc go through the buttons, so the same validation and close logic run as
        ' with a click.
        If e.Control And e.KeyCode = Keys.S Then
            e.SuppressKeyPress = True
            btSalvar.PerformClick()
        ElseIf e.KeyCode = Keys.Escape Then
            e.SuppressKeyPress = True
            btCancelar.PerformClick()
        End If
    End Sub

    Private Sub btCancelar_Click(sender As Object, e As EventArgs) Handles btCancelar.Click
        Me.Close()
    End Sub

    Private Sub btCadastroCarga_Click(sender As Object, e As EventArgs) Handles btCadastroCarga.Click
        ' The survey needs a numeric unit code, which is converted with CDbl and opened in "U"
        ' mode.
        If Not IsNumeric(txtCodUC.Text) Then
            MsgBox("Informe a unidade consumidora!", vbExclamation)
            Exit Sub
        End If
        ' The survey calls AtualizaCarga back by name when it closes.
        Dim frm As New frmLevantamentoCarga(CDbl(txtCodUC.Text), "U", Me, "AtualizaCarga")
        frm.Show(Me)
    End Sub

    Private Sub btNovoConsumidor_Click(sender As Object, e As EventArgs) Handles btNovoConsumidor.Click
        ' Opens an empty consumer registration modally; the new person still has to be chosen as
        ' holder afterwards.
        Dim frm As New Cadastro.UI.frmCadastroConsumidor(0, 0, "", "")
        frm.ShowDialog(Me)
    End Sub

    Private Sub btPesquisarFatura_Click(sender As Object, e As EventArgs) Handles btPesquisarFatura.Click
        ' The debt query filters by the current consumer code, so a unit must be loaded first.
        If txtCodConsAtual.Text = "" Then
            MsgBox("Informe a unidade consumidora!", vbExclamation)
            Exit Sub
        End If
        LocalizarUCsComDivida()
    End Sub

    Private Sub btPesquisarUcAgrupa_Click(sender As Object, e As EventArgs) Handles btPesquisarUcAgrupa.Click
        ' The chosen unit comes back through LocalizarUcAgrupa.
        Cadastro.UI.modPesquisaSimples.PesquisarUnidadeConsumidora(Me, "LocalizarUcAgrupa", "")
    End Sub

    Private Sub btLimparUcAgrupa_Click(sender As Object, e As EventArgs) Handles btLimparUcAgrupa.Click
        txtCodigoUcAgrupa.Clear()
        txtNomeUcAgrupa.Clear()
    End Sub

    ''' <summary>
    ''' The classes are the billing database's tariff classes; for group B the chosen one is also
    ''' the unit's tariff class, shown as LocalizarUC shows the stored one.
    ''' </summary>
    Private Sub cmbClasse_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbClasse.SelectedIndexChanged
        If cmbClasse.SelectedIndex > -1 And cmbGrupo.Text = "Grupo B" Then
            ' Rebuilds the tariff-class text from the class item, e.g. "0012 - ABC" gives
            ' Val("0012") = 12 → "00012", plus Mid from position 8 → "ABC", so "00012 / ABC".
            ' Nothing changes unless cmbGrupo shows exactly "Grupo B".
            txtClasseTarifaria.Text = Format(Val(Strings.Left(cmbClasse.Text, 4)), "00000") & " / " & Mid(cmbClasse.Text, 8)
        End If
    End Sub

    Private Sub txtTelefone_GotFocus(sender As Object, e As EventArgs) Handles txtTelefone.GotFocus, txtCelular.GotFocus, txtFax.GotFocus
        ' Digits only while editing; LostFocus formats the number again.
        sender.Text = classPrincipal.GetNumericFromString(sender.Text)
        sender.SelectAll()
    End Sub

    Private Sub txtTelefone_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtTelefone.KeyPress, txtCelular.KeyPress, txtFax.KeyPress
        classPrincipal.SomenteInteger(e.KeyChar, sender, False)
    End Sub

    Private Sub txtTelefone_LostFocus(sender As Object, e As EventArgs) Handles txtTelefone.LostFocus, txtCelular.LostFocus, txtFax.LostFocus
        sender.Text = classPrincipal.FormatTelefone(sender.Text, "48")
    End Sub

End Class

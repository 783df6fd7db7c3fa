''' <summary>
''' Records a load survey (a "carga") for a consumer unit, consumer or complainant: it loads the
''' subject and its existing carga, lists equipment with quantity and power, totals the watts, and
''' saves the header plus one carga_det row per used item. The constructor only stores the id, the
''' type code, the origin form and a callback name, and Load then needs an Owner. Load uses the
''' owner's Name to set which controls are usable, then loads by pTipo through LocalizarUC,
''' LocalizarConsumidor or LocalizarReclamante. Each of these fills the header and calls
''' LocalizarEquipamentos, which rebuilds the list and ends in SomarList. Saving goes btSalvar →
''' Salvar → pSalvou, and closing the form calls the callback on the origin form.
''' </summary>
Public Class frmLevantamentoCarga

    ''' <summary>
    ''' Id of the UC, consumer or complainant to load; it is a Double but is passed to Integer
    ''' parameters, so it is converted on each call.
    ''' </summary>
    Private pId As Double = 0
    ''' <summary>
    ''' "U", "C" or "R" picks the lookup method, the radio button and the link column Salvar writes;
    ''' any other value loads nothing and writes no link column.
    ''' </summary>
    Private pTipo As String = ""
    Private form_origem As Form = Nothing
    ''' <summary>
    ''' Name of a public parameterless method on form_origem, invoked by name when this form closes.
    ''' </summary>
    Private istr_Metodo_AtualizaCarga As String = ""
    ''' <summary>
    ''' Set only by Salvar; btSalvar closes the form only when it is True after the call.
    ''' </summary>
    Private pSalvou As Boolean = False

    ''' <summary>
    ''' Nothing is loaded here; all loading happens in Load, which also requires an Owner, so
    ''' callers must show this form with an owner argument.
    ''' </summary>
    Public Sub New(ByVal _pId As Double, ByVal _pTipo As String, Optional ByVal pFormOrigem As Form = Nothing, Optional ByVal pMetodo_AtualizaCarga As String = Nothing)

        InitializeComponent()

        pId = _pId
        pTipo = _pTipo
        form_origem = pFormOrigem
        istr_Metodo_AtualizaCarga = pMetodo_AtualizaCarga

    End Sub

    Private Sub frmLevantamentoCarga_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed

        ' Runs on every close, whether or not anything was saved, so the origin form refreshes
        ' even after a cancel; CallByName resolves the method at run time, so a wrong name fails
        ' only when the form closes.
        If form_origem IsNot Nothing And istr_Metodo_AtualizaCarga IsNot Nothing Then
            'Chama o metodo passado por parâmetro, para atualizar o form de origem(NovaLigacao ou AlteraCarga)
            CallByName(form_origem, istr_Metodo_AtualizaCarga, CallType.Method)
        End If
        ' Returns the owner window to the front once this form goes away.
        If Owner IsNot Nothing Then Owner.BringToFront()
        Me.Dispose()

    End Sub

    ''' <summary>
    ''' Keyboard shortcuts: Ctrl+N new, Ctrl+S save, Esc close; SuppressKeyPress keeps the key from
    ''' also reaching the focused control. PerformClick raises Click only on a selectable button, so
    ''' Ctrl+N does nothing when btNovo is hidden.
    ''' </summary>
    Private Sub frmLevantamentoCarga_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown

        If e.Control Then

            Select Case e.KeyCode
                Case Keys.N
                    e.SuppressKeyPress = True
                    btNovo.PerformClick()

                Case Keys.S
                    e.SuppressKeyPress = True
                    btSalvar.PerformClick()

            End Select


        Else

            Select Case e.KeyCode
                Case Keys.Escape
                    e.SuppressKeyPress = True
                    btFechar.PerformClick()

            End Select

        End If

    End Sub

    ''' <summary>
    ''' Load only prepares the screen; the owner's Name decides the layout, and an owner name not
    ''' listed below keeps the designer layout and loads nothing.
    ''' </summary>
    Private Sub frmLevamentoCarga_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        ' OWNER OBRIGATÓRIO PARA ESTE FORMULÁRIO
        If Me.Owner Is Nothing Then
            ' Without an owner the form stays open but uncleared and unloaded.
            MsgBox("O Owner do frmLevantamentoCarga não foi definido!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        '--------------------------------------------------------------------
        ' TELA FORM
        '--------------------------------------------------------------------
        Modulos.classPrincipal.LimparForm(Me)


        ' FORMS CHAMADORES - Conforme o nome do Owner, podemos dar uma ligeira customizada na tela
        Select Case Me.Owner.Name

            ' Called from a new call screen: the subject is fixed, so the type radios and the code
            ' search are locked and only saving is offered.
            Case "frmAtendimentoNovaLigacao"

                ' TELA FORM
                btNovo.Visible               = False
                btSalvar.Visible             = True
                ToolStripSeparator1.Visible  = False
                rbConsumidor.Enabled         = False
                rbReclamante.Enabled         = False
                txtCodUC.Enabled             = False
                btPesqUC.Enabled             = False
                btLimparFormPesqUC.Enabled   = False


                ' SELECIONA TIPO (rbConsumidor/rbReclamante) pela variavel recebida -> pTipo
                Select Case pTipo
                    ' LocalizarUC clears the form again itself; both UC and consumer subjects
                    ' check the consumer radio.
                    Case "U"
                        LocalizarUC(pId)
                        rbConsumidor.Checked = True
                    Case "C"
                        LocalizarConsumidor(pId)
                        rbConsumidor.Checked = True
                    Case "R"
                        LocalizarReclamante(pId)
                        rbReclamante.Checked = True
                End Select


            ' Same fixed-subject layout as the new call case, for the load change screen.
            Case "frmAtendimentoAltCarga"

                ' TELA FORM
                btNovo.Visible               = False
                btSalvar.Visible             = True
                ToolStripSeparator1.Visible  = False
                rbConsumidor.Enabled         = False
                rbReclamante.Enabled         = False
                txtCodUC.Enabled             = False
                btPesqUC.Enabled             = False
                btLimparFormPesqUC.Enabled   = False


                ' SELECIONA TIPO (rbConsumidor/rbReclamante) pela variavel recebida -> pTipo
                Select Case pTipo
                    Case "U"
                        LocalizarUC(pId)
                        rbConsumidor.Checked = True
                    Case "C"
                        LocalizarConsumidor(pId)
                        rbConsumidor.Checked = True
                    Case "R"
                        LocalizarReclamante(pId)
                        rbReclamante.Checked = True
                End Select


            ' Opened from the main window: nothing is preloaded, and the user types or searches a
            ' UC code and may start a new survey.
            Case "frmPrincipal"

                ' TELA FORM
                rbConsumidor.Enabled        = False
                rbReclamante.Enabled        = False
                btNovo.Visible              = True
                btSalvar.Visible            = True
                ToolStripSeparator1.Visible = True
                txtCodUC.Enabled            = True
                btPesqUC.Enabled            = True
                btLimparFormPesqUC.Enabled  = True


            ' Same fixed-subject layout, for the call transfer screen.
            Case "frmTransfLigacao"

                ' TELA FORM
                btNovo.Visible              = False
                btSalvar.Visible            = True
                ToolStripSeparator1.Visible = False
                rbConsumidor.Enabled        = False
                rbReclamante.Enabled        = False
                txtCodUC.Enabled            = False
                btPesqUC.Enabled            = False
                btLimparFormPesqUC.Enabled  = False

                ' SELECIONA TIPO (rbConsumidor/rbReclamante) pela variavel recebida -> pTipo
                Select Case pTipo
                    Case "U"
                        LocalizarUC(pId)
                        rbConsumidor.Checked = True
                    Case "C"
                        LocalizarConsumidor(pId)
                        rbConsumidor.Checked = True
                    Case "R"
                        LocalizarReclamante(pId)
                        rbReclamante.Checked = True
                End Select


        End Select

        ' SE RESPONSÁVEL FOR VAZIO, PREENCHE COM O NOME DO USUÁRIO LOGADO
        If txtResponsavel.Text = "" Then
            ' This runs after the lookups, so a responsible name read from an existing carga is
            ' kept and only an empty field gets the logged user's name.
            txtResponsavel.Text = Modulos.classPrincipal.usuario.nome
        End If

        ' MOSTRA BOTÃO IMPORTAR CARGA APENAS PARA PRITAVEX
        If Trim(modImpressaoFatwin.LeConfig("aneel.sigla_distribuidora")).ToUpper() = "PRITAVEX" Then
            btnImportarCarga.Visible = True
        End If

    End Sub

    ''' <summary>
    ''' Loads a consumer and its carga, if any; the LEFT JOIN still returns the consumer row when no
    ''' carga exists, with NULL carga columns. Only the first returned row is read.
    ''' </summary>
    Public Sub LocalizarConsumidor(ByVal pIdConsumidor As Integer)

        Dim sqlstr As String = ""
        Dim rs As New ADODB.Recordset

        ' PEGA AS INFORMAÇÕES DA C.C.
        sqlstr = "SELECT "
        sqlstr += "  `consumidor`.`nome`, "
        sqlstr += "  `carga`.`id` as id_carga, "
        sqlstr += "  `carga`.`id_uc`, "
        sqlstr += "  `carga`.`data`, "
        sqlstr += "  `carga`.`responsavel` "
        sqlstr += "FROM `consumidor` "
        sqlstr += "  LEFT JOIN `carga` "
        sqlstr += "    ON `consumidor`.`id` = `carga`.`id_consumidor` "
        ' The integer id is concatenated directly into the SQL text.
        sqlstr += "WHERE `consumidor`.`id` = " & pIdConsumidor & " "

        ' PASSA O SQL PARA CLASSE DE CONSULTA
        If Modulos.classMySQL.Consultar(sqlstr, rs, True, True) Then

            If rs.RecordCount > 0 Then

                txtCodUC.Text   = pIdConsumidor
                txtNomeUC.Text  = rs("nome").Value.ToString
                ' The consumer query has no address column, so any address left on screen is
                ' cleared.
                txtEndereco.Clear()

                ' VERIFICA SE A CARGA JÁ EXISTE OU NÃO
                If Val(rs("id_carga").Value.ToString) = 0 Then

                    ' AINDA NÃO TEM CARGA CADASTRADA
                    LocalizarEquipamentos(0)

                Else

                    ' JÁ EXISTE CARGA CADASTRADA
                    txtCodigoCarga.Text     = rs("id_carga").Value
                    txtData.Value           = rs("data").Value
                    txtResponsavel.Text     = rs("responsavel").Value.ToString
                    LocalizarEquipamentos(rs("id_carga").Value)

                End If

            End If

        End If

    End Sub

    ''' <summary>
    ''' Same flow as LocalizarConsumidor for a complainant, joined on carga.id_reclamante, and it
    ''' also fills the address.
    ''' </summary>
    Public Sub LocalizarReclamante(ByVal pIdReclamante As Integer)

        Dim sqlstr As String = ""
        Dim rs As New ADODB.Recordset

        ' PEGA AS INFORMAÇÕES DO RECLAMANTE
        sqlstr = "SELECT "
        sqlstr += "  `reclamante`.`nome`, "
        sqlstr += "  `reclamante`.`endereco`, "
        sqlstr += "  `carga`.`id` as id_carga, "
        sqlstr += "  `carga`.`id_uc`, "
        sqlstr += "  `carga`.`data`, "
        sqlstr += "  `carga`.`responsavel` "
        sqlstr += "FROM `reclamante` "
        sqlstr += "  LEFT JOIN `carga` "
        sqlstr += "    ON `reclamante`.`id` = `carga`.`id_reclamante` "
        sqlstr += "WHERE `reclamante`.`id` = " & pIdReclamante & " "

        ' PASSA O SQL PARA CLASSE DE CONSULTA
        If Modulos.classMySQL.Consultar(sqlstr, rs, True, True) Then

            If rs.RecordCount > 0 Then

                txtCodUC.Text   = pIdReclamante
                txtNomeUC.Text  = rs("nome").Value.ToString
                txtEndereco.Text = rs("endereco").Value.ToString

                ' VERIFICA SE A CARGA JÁ EXISTE OU NÃO
                If Val(rs("id_carga").Value.ToString) = 0 Then
                    ' NÃO EXISTE CARGA
                    LocalizarEquipamentos(0)
                Else
                    ' JÁ EXISTE CARGA
                    txtCodigoCarga.Text     = rs("id_carga").Value
                    txtData.Value           = rs("data").Value
                    txtResponsavel.Text     = rs("responsavel").Value.ToString
                    LocalizarEquipamentos(rs("id_carga").Value)

                End If

            End If

        End If

    End Sub

    ''' <summary>
    ''' Rebuilds lvEquip. Column 0 is the id as five digits, 1 the description, 2 the quantity, 3
    ''' the unit power, 4 the total power, and 5 a typing flag used by lvEquip_KeyDown. Zero means
    ''' no carga: only the standard equipment is listed, all with quantity 0.
    ''' </summary>
    Public Sub LocalizarEquipamentos(Optional ByVal pIdCarga As Integer = 0)

        Dim sqlstr As String = ""
        Dim rs As New ADODB.Recordset

        ' LIMPA O LISTVIEW
        lvEquip.Items.Clear()

        ' BUSCA TODOS OS EQUIPAMENTOS PADRÕES DA EMPRESA
        sqlstr += " SELECT `id`, " & vbNewLine
        sqlstr += "        `descricao`, " & vbNewLine
        sqlstr += "        `potencia` " & vbNewLine
        sqlstr += " FROM `carga_equipamento` " & vbNewLine
        ' Standard equipment (empresa = 1) is always listed, used or not.
        sqlstr += " WHERE `empresa` = 1 " & vbNewLine & vbNewLine

        ' BUSCA EQUIPAMENTOS PERSONALIZADOS PARA A CARGA SELECIONADA
        If pIdCarga <> 0 Then

            ' Custom equipment (empresa = 0) appears only when carga_det rows of this carga point
            ' to it; carga_det.id holds the carga id, as written by Salvar.
            sqlstr += " UNION ALL " & vbNewLine & vbNewLine
            sqlstr += " SELECT `carga_equipamento`.`id`, " & vbNewLine
            sqlstr += "        `carga_equipamento`.`descricao`, " & vbNewLine
            sqlstr += "        `carga_equipamento`.`potencia` " & vbNewLine
            sqlstr += " FROM `carga_det` " & vbNewLine
            sqlstr += " LEFT JOIN `carga_equipamento` ON `carga_det`.`id_equipamento` = `carga_equipamento`.`id`" & vbNewLine
            sqlstr += " WHERE `carga_equipamento`.`empresa` = 0 " & vbNewLine
            sqlstr += "   AND `carga_det`.`id` = " & pIdCarga & " " & vbNewLine

        End If

        ' With the UNION this ORDER BY sorts the combined rows.
        sqlstr += " ORDER BY `descricao` "

        ' PASSA O SQL PARA CLASSE DE CONSULTA
        If Modulos.classMySQL.Consultar(sqlstr, rs, True, True) Then

            While Not rs.EOF

                ' INSERE AS COLUNAS
                lvEquip.Items.Add(Format(rs("id").Value, "00000"))
                lvEquip.Items(lvEquip.Items.Count - 1).SubItems.Add(rs("descricao").Value.ToString)
                ' Quantity, total and typing flag start at 0; the next pass puts stored values
                ' into the rows that were used.
                lvEquip.Items(lvEquip.Items.Count - 1).SubItems.Add(0)
                lvEquip.Items(lvEquip.Items.Count - 1).SubItems.Add(rs("potencia").Value)
                lvEquip.Items(lvEquip.Items.Count - 1).SubItems.Add(0)
                lvEquip.Items(lvEquip.Items.Count - 1).SubItems.Add(0)

                ' MOVE PARA O PRÓXIMO REGISTRO
                rs.MoveNext()

            End While

            rs.Close()

        End If

        ' BUSCA OS DETALHES DA CARGA SE ENVIADO UM ID
        If pIdCarga > 0 Then

            ' SQL PARA BUSCA AS INFORMAÇÕES NA TABELA CARGA_DET
            sqlstr = "SELECT `id_equipamento`, `quantidade`, `potencia_unitario`, `potencia_total` "
            sqlstr += "FROM `carga_det` "
            sqlstr += "WHERE `id` = " & pIdCarga & " "

            If Modulos.classMySQL.Consultar(sqlstr, rs, True, True) Then

                While Not rs.EOF

                    ' PASSA PELOS ITENS DO LISTVIEW
                    For Each itm As ListViewItem In lvEquip.Items

                        ' VERIFICA SE O ITEM ACIMA É IGUAL AO ID DA TABELA CARGA_DET
                        If rs("id_equipamento").Value = Convert.ToInt32(itm.SubItems(0).Text) Then
                            ' OS DADOS SÃO A MESMA COISA, ALTERA OS VALORES DA QUANTIDADE E A POTÊNCIA RECUPERADOS DO BANCO
                            itm.SubItems(2).Text    = rs("quantidade").Value
                            itm.SubItems(3).Text    = rs("potencia_unitario").Value
                            itm.SubItems(4).Text    = rs("potencia_total").Value
                        End If

                    Next

                    ' MOVE PARA O PRÓXIMO REGISTRO
                    rs.MoveNext()

                End While

                rs.Close()

            End If

        End If

        ' TOTALIZA PARA COLOCAR O VALOR DA POTÊNCIA NO TXT
        SomarList()

    End Sub

    ''' <summary>
    ''' Writes the carga header, then replaces its detail rows. pSalvou is reset first, so any early
    ''' exit or failed header write leaves it False. An empty responsible name or a row whose total
    ''' reads "Erro!" stops the save before any SQL runs.
    ''' </summary>
    Private Sub Salvar(ByVal pExibirMensagem As Boolean)

        Dim sqlstr As String
        Dim rs As ADODB.Recordset

        pSalvou = False

        ' VALIDAÇÕES
        If txtResponsavel.Text = "" Then
            MsgBox("Por favor, digite o nome do responsável pelo levantamento de carga!", MsgBoxStyle.Exclamation)
            txtResponsavel.Select()
        Else

            ' ANTES DE SALVAR A CARGA, PASSAR NO LISTVIEW E VER SE ENCONTRA ALGUM ITEM COM CARACTER DE ERRO NA CONVERSÃO
            For Each itm As ListViewItem In lvEquip.Items
                ' "Erro!" is what lvEquip_KeyDown writes when quantity × unit power cannot be
                ' computed.
                If itm.SubItems(4).Text = "Erro!" Then
                    MsgBox("Existe um ou mais equipamentos com erro na carga!" & vbNewLine & vbNewLine & _
                           "Por favor, verifique antes de salvar.", MsgBoxStyle.Exclamation)
                    Exit Sub
                End If
            Next

            sqlstr = ""
            rs = New ADODB.Recordset

            ' INSERE OU ALTERA
            If txtCodigoCarga.Text = "" Then
                ' INSERT NOVO
                sqlstr = "INSERT INTO `carga` SET "
            Else
                ' UPDATE PARA A LIGAÇÃO EXISTENTE COM O ID ENVIADO
                sqlstr = "UPDATE `carga` SET "
            End If


            ' SALVA OS DADOS DA CARGA
            Select Case pTipo
                Case "U"
                    sqlstr += "`id_uc` = " & txtCodUC.Text & ", "
                Case "C"
                    sqlstr += "`id_consumidor` = " & txtCodUC.Text & ", "
                Case "R"
                    sqlstr += "`id_reclamante` = " & txtCodUC.Text & ", "
            End Select
            ' The picker value is written as a yyyy-MM-dd literal.
            sqlstr += "`data` = '" & Format(txtData.Value, "yyyy-MM-dd") & "', "
            sqlstr += "`responsavel` = '" & Modulos.classPrincipal.SetStringMySql(txtResponsavel.Text, True) & "', "
            sqlstr += "`data_hora_usuario` = '" & Format(Modulos.classPrincipal.GetDataHoraMySQL(), "yyyy-MM-dd HH:mm:ss") & "', "
            sqlstr += "`id_usuario` = '" & Modulos.classPrincipal.usuario.id & "' "
            If txtCodigoCarga.Text <> "" Then
                ' Only the UPDATE gets a WHERE clause; the INSERT lets the database assign the id.
                sqlstr += "WHERE `id` = " & txtCodigoCarga.Text & " "
            End If

            If Modulos.classMySQL.Executar(sqlstr, True, True, 0) Then

                ' PEGA O ULTIMO ID ARMAZENADO
                If txtCodigoCarga.Text = "" Then
                    txtCodigoCarga.Text = Modulos.classPrincipal.GetLastInsertID("`carga`")
                End If

                'apaga carga det anterior qdo editando
                If txtCodigoCarga.Text <> "" Then
                    ' EXCLUI A CARGA_DET DA CARGA ANTERIOR
                    sqlstr = "DELETE FROM `carga_det` WHERE `id` = " & txtCodigoCarga.Text & " "
                    Modulos.classMySQL.Executar(sqlstr, True, True, 0)
                End If

                ' INSERE AS LINHAS
                For Each itm As ListViewItem In lvEquip.Items

                    ' Only rows with a positive quantity are written, e.g. Val("3") = 3 is saved
                    ' and "0" is skipped. A custom item left at 0 therefore drops out of the carga
                    ' and is not listed on the next load, while standard items always come back.
                    If Val(itm.SubItems(2).Text) > 0 Then ' VAI SALVAR SOMENTE OS EQUIPAMENTOS QUE TIVEREM QUANTIDADE MAIOR QUE ZERO

                        sqlstr = "INSERT INTO `carga_det` SET "
                        sqlstr += "`id` = " & txtCodigoCarga.Text & ", "
                        sqlstr += "`id_equipamento` = " & itm.SubItems(0).Text & ", "
                        sqlstr += "`descricao` = '" & Modulos.classPrincipal.SetStringMySql(itm.SubItems(1).Text, True) & "', "
                        sqlstr += "`quantidade` = " & itm.SubItems(2).Text & ", "
                        sqlstr += "`potencia_unitario` = '" & Modulos.classPrincipal.SetDoubleMySql(itm.SubItems(3).Text) & "', "
                        sqlstr += "`potencia_total` = '" & Modulos.classPrincipal.SetDoubleMySql(itm.SubItems(4).Text) & "' "

                        ' A failed detail row shows a message but the loop goes on, and pSalvou
                        ' still becomes True.
                        If Modulos.classMySQL.Executar(sqlstr, True, True, 0) = False Then
                            MsgBox("Erro ao gravar o equipamento " & itm.SubItems(0).Text & " - " & itm.SubItems(1).Text & "!", MsgBoxStyle.Exclamation)
                        End If

                    End If

                Next

                pSalvou = True

            End If

            ' SE FOR INSERT ...
            If pSalvou AndAlso txtCodigoCarga.Text = "" Then
                txtCodigoCarga.Text = Modulos.classPrincipal.GetLastInsertID("carga")
                ' CARREGA LISTA DE EQUIPAMENTOS
                LocalizarEquipamentos(txtCodigoCarga.Text)
            End If

            ' Focus returns to the code field with its text selected, ready for the next code.
            txtCodUC.Select()
            txtCodUC.SelectAll()

        End If

    End Sub

    ''' <summary>
    ''' Sums column 4 into txtTotalW: Double.TryParse uses the current culture and skips text it
    ''' cannot read, such as "Erro!". For example, totals 720 and 60 give 780.
    ''' </summary>
    Private Sub SomarList()

        Dim soma As Double = 0
        Dim valor As Double = 0

        For Each itm As ListViewItem In lvEquip.Items
            If Double.TryParse(itm.SubItems(4).Text, valor) Then
                soma += valor
            End If
        Next

        txtTotalW.Text = soma

        ' Striping is reapplied here because every list change ends in this call.
        Modulos.classPrincipal.ZebrarListView(lvEquip)

    End Sub

    Private Sub btFechar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Also called back by name from frmPesquisaSimples (see btPesqUC_Click), so it must stay
    ''' public with this signature. It clears the whole form first, so loading a new code drops the
    ''' previous subject's data.
    ''' </summary>
    Public Sub LocalizarUC(ByVal pIdUc As Integer)

        Dim sqlstr As String = ""
        Dim rs As New ADODB.Recordset

        ' ZERA OBJETOS
        Modulos.classPrincipal.LimparForm(Me)

        sqlstr = "SELECT "
        sqlstr += "  `uc`.`nome`, "
        sqlstr += "  `uc`.`endereco`, "
        sqlstr += "  `carga`.`id` as id_carga, "
        sqlstr += "  `carga`.`id_uc`, "
        sqlstr += "  `carga`.`data`, "
        sqlstr += "  `carga`.`responsavel` "
        sqlstr += "FROM `uc` "
        sqlstr += "  LEFT JOIN `carga` "
        sqlstr += "    ON `uc`.`id` = `carga`.`id_uc` "
        ' The join is on carga.id_uc, so only a carga linked to the UC itself is found.
        sqlstr += "WHERE `uc`.`id` = " & pIdUc & " "

        ' PASSA O SQL PARA CLASSE DE CONSULTA
        If Modulos.classMySQL.Consultar(sqlstr, rs, True, True) Then

            If rs.RecordCount > 0 Then

                txtCodUC.Text    = pIdUc
                txtNomeUC.Text   = rs("nome").Value.ToString
                txtEndereco.Text = rs("endereco").Value.ToString

                ' VERIFICA SE A CARGA JÁ EXISTE OU NÃO
                If Val(rs("id_carga").Value.ToString) = 0 Then

                    ' AINDA NÃO TEM CARGA CADASTRADA
                    LocalizarEquipamentos(0)

                Else

                    ' JÁ EXISTE CARGA CADASTRADA
                    txtCodigoCarga.Text = rs("id_carga").Value
                    txtData.Value       = rs("data").Value
                    txtResponsavel.Text = rs("responsavel").Value.ToString
                    LocalizarEquipamentos(rs("id_carga").Value)

                End If

            End If

        End If

        ' Selecting the code lets the next typed code replace it.
        txtCodUC.Select()
        txtCodUC.SelectAll()

    End Sub

    Private Sub txtCodUC_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCodUC.KeyDown

        ' Enter runs the lookup; the text is converted to the Integer parameter on the call.
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            If txtCodUC.Text <> "" Then
                LocalizarUC(txtCodUC.Text)
            End If
        End If

        ' F3 opens the same search as the search button.
        If e.KeyCode = Keys.F3 Then
            e.SuppressKeyPress = True
            btPesqUC.PerformClick()
        End If

    End Sub

    Private Sub txtCodUC_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodUC.KeyPress
        ' Each typed character is passed to SomenteInteger along with this textbox.
        Modulos.classPrincipal.SomenteInteger(e.KeyChar, txtCodUC, False)
    End Sub

    ''' <summary>
    ''' Opens the generic search on table `uc`, modeless and owned by this form. It gets this form
    ''' and the method name "LocalizarUC" to call with the chosen id.
    ''' </summary>
    Private Sub btPesqUC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btPesqUC.Click
        '--------------------------------------------------------------------------------------------------
        ' CHAMA FRM PESQUISA SIMPLES
        '--------------------------------------------------------------------------------------------------
        Dim proxTel As New Apoio.UI.frmPesquisaSimples
        proxTel.p0TituloJanelaPesquisa                              = "Pesquisar Unidade Consumidora"
        proxTel.p1FormOrigem                                        = Me
        proxTel.p2MetodoOrigem                                      = "LocalizarUC"
        proxTel.p3Tabela                                            = "`uc`"
        proxTel.p4CriterioOpcional                                  = ""    ' SELECT * FROM `TABELAX` WHERE X=Y ORDER BY (PORÉM SÓ ESTES)
        proxTel.p5OrdemListagem                                     = ""
        proxTel.p6Colunas                                           = Cadastro.UI.modPesquisaSimples.p6_uc_colunas
        proxTel.p7ColunasLista                                      = Cadastro.UI.modPesquisaSimples.p7_uc_colunasLista
        proxTel.p8ColunasFiltro                                     = Cadastro.UI.modPesquisaSimples.p8_uc_colunasFiltro
        proxTel.Show(Me)

    End Sub

    ''' <summary>
    ''' Clears only the subject fields; the carga code and the equipment list stay as they were.
    ''' </summary>
    Private Sub btLimparFormPesqUC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btLimparFormPesqUC.Click
        txtCodUC.Clear()
        txtNomeUC.Clear()
        txtEndereco.Clear()
    End Sub

    ''' <summary>
    ''' Clears the whole form for a fresh entry; the button is visible only when the owner is
    ''' frmPrincipal.
    ''' </summary>
    Private Sub btNovo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btNovo.Click

        ' ZERA OBJETOS
        Modulos.classPrincipal.LimparForm(Me)

        txtCodUC.Select()

    End Sub

    Private Sub btSalvar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btSalvar.Click

        ' A subject code is required; the message depends on pTipo, and an unknown pTipo gets no
        ' message.
        If txtCodUC.Text = "" Then

            ' CAMPO UC, CONSUMIDOR, RECLAMANTE  É OBRIGATÓRIO
            Select Case pTipo
                Case "U"
                    MsgBox("É necessário informar o código da unidade consumidora!", MsgBoxStyle.Critical, "Erro ao salvar")
                Case "C"
                    MsgBox("É necessário informar o código do consumidor!", MsgBoxStyle.Critical, "Erro ao salvar")
                Case "R"
                    MsgBox("É necessário informar o código do reclamante!", MsgBoxStyle.Critical, "Erro ao salvar")
            End Select
        Else

            ' SALVA A CARGA E INFORMA PARAMETRO DE EXIBIR MENSAGEM DE OK
            Salvar(True)

            ' FECHA TELA FORM
            If pSalvou Then Me.Close()

        End If

    End Sub

    ''' <summary>
    ''' Calculator-style quantity entry on the selected row. Column 5 is a flag: "0" means the next
    ''' digit replaces the quantity, "1" means it is appended. Example: select a row showing 3 (flag
    ''' reset to "0"), press 1 → "1", press 2 → "12"; Backspace → "1", again → "0"; Delete → "0". A
    ''' quantity of "0" is always replaced rather than grown, so no leading zeros build up. Nothing
    ''' happens unless exactly one row is selected.
    ''' </summary>
    Private Sub lvEquip_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lvEquip.KeyDown

        Dim poten As Double = 0.0

        If lvEquip.SelectedItems.Count = 1 Then

            ' DEFINE SE INSERE/REMOVE ALGARISMOS DA QUANTIDADE NO ITEM SELECIONADO
            Select Case e.KeyCode
                Case Keys.D0, Keys.NumPad0
                    ' Each digit case follows the same rule, replace when the quantity is "0" or
                    ' the flag is "0", otherwise append, and then sets the flag so later digits
                    ' append.
                    If lvEquip.SelectedItems(0).SubItems(2).Text = "0" Or lvEquip.SelectedItems(0).SubItems(5).Text = "0" Then
                        lvEquip.SelectedItems(0).SubItems(2).Text = "0"
                    Else
                        lvEquip.SelectedItems(0).SubItems(2).Text += "0"
                    End If
                    lvEquip.SelectedItems(0).SubItems(5).Text = "1"
                Case Keys.D1, Keys.NumPad1
                    If lvEquip.SelectedItems(0).SubItems(2).Text = "0" Or lvEquip.SelectedItems(0).SubItems(5).Text = "0" Then
                        lvEquip.SelectedItems(0).SubItems(2).Text = "1"
                    Else
                        lvEquip.SelectedItems(0).SubItems(2).Text += "1"
                    End If
                    lvEquip.SelectedItems(0).SubItems(5).Text = "1"
                Case Keys.D2, Keys.NumPad2
                    If lvEquip.SelectedItems(0).SubItems(2).Text = "0" Or lvEquip.SelectedItems(0).SubItems(5).Text = "0" Then
                        lvEquip.SelectedItems(0).SubItems(2).Text = "2"
                    Else
                        lvEquip.SelectedItems(0).SubItems(2).Text += "2"
                    End If
                    lvEquip.SelectedItems(0).SubItems(5).Text = "1"
                Case Keys.D3, Keys.NumPad3
                    If lvEquip.SelectedItems(0).SubItems(2).Text = "0" Or lvEquip.SelectedItems(0).SubItems(5).Text = "0" Then
                        lvEquip.SelectedItems(0).SubItems(2).Text = "3"
                    Else
                        lvEquip.SelectedItems(0).SubItems(2).Text += "3"
                    End If
                    lvEquip.SelectedItems(0).SubItems(5).Text = "1"
                Case Keys.D4, Keys.NumPad4
                    If lvEquip.SelectedItems(0).SubItems(2).Text = "0" Or lvEquip.SelectedItems(0).SubItems(5).Text = "0" Then
                        lvEquip.SelectedItems(0).SubItems(2).Text = "4"
                    Else
                        lvEquip.SelectedItems(0).SubItems(2).Text += "4"
                    End If
                    lvEquip.SelectedItems(0).SubItems(5).Text = "1"
                Case Keys.D5, Keys.NumPad5
                    If lvEquip.SelectedItems(0).SubItems(2).Text = "0" Or lvEquip.SelectedItems(0).SubItems(5).Text = "0" Then
                        lvEquip.SelectedItems(0).SubItems(2).Text = "5"
                    Else
                        lvEquip.SelectedItems(0).SubItems(2).Text += "5"
                    End If
                    lvEquip.SelectedItems(0).SubItems(5).Text = "1"
                Case Keys.D6, Keys.NumPad6
                    If lvEquip.SelectedItems(0).SubItems(2).Text = "0" Or lvEquip.SelectedItems(0).SubItems(5).Text = "0" Then
                        lvEquip.SelectedItems(0).SubItems(2).Text = "6"
                    Else
                        lvEquip.SelectedItems(0).SubItems(2).Text += "6"
                    End If
                    lvEquip.SelectedItems(0).SubItems(5).Text = "1"
                Case Keys.D7, Keys.NumPad7
                    If lvEquip.SelectedItems(0).SubItems(2).Text = "0" Or lvEquip.SelectedItems(0).SubItems(5).Text = "0" Then
                        lvEquip.SelectedItems(0).SubItems(2).Text = "7"
                    Else
                        lvEquip.SelectedItems(0).SubItems(2).Text += "7"
                    End If
                    lvEquip.SelectedItems(0).SubItems(5).Text = "1"
                Case Keys.D8, Keys.NumPad8
                    If lvEquip.SelectedItems(0).SubItems(2).Text = "0" Or lvEquip.SelectedItems(0).SubItems(5).Text = "0" Then
                        lvEquip.SelectedItems(0).SubItems(2).Text = "8"
                    Else
                        lvEquip.SelectedItems(0).SubItems(2).Text += "8"
                    End If
                    lvEquip.SelectedItems(0).SubItems(5).Text = "1"
                Case Keys.D9, Keys.NumPad9
                    If lvEquip.SelectedItems(0).SubItems(2).Text = "0" Or lvEquip.SelectedItems(0).SubItems(5).Text = "0" Then
                        lvEquip.SelectedItems(0).SubItems(2).Text = "9"
                    Else
                        lvEquip.SelectedItems(0).SubItems(2).Text += "9"
                    End If
                    lvEquip.SelectedItems(0).SubItems(5).Text = "1"
                Case Keys.Back
                    ' Backspace removes the last digit and never leaves the text empty; it does
                    ' not change the flag.
                    If lvEquip.SelectedItems(0).SubItems(2).Text.Length = 1 Then
                        lvEquip.SelectedItems(0).SubItems(2).Text = "0"
                    Else
                        lvEquip.SelectedItems(0).SubItems(2).Text = Strings.Left(lvEquip.SelectedItems(0).SubItems(2).Text, lvEquip.SelectedItems(0).SubItems(2).Text.Length - 1)
                    End If
                Case Keys.Delete
                    lvEquip.SelectedItems(0).SubItems(2).Text = "0"
                Case Keys.Help

            End Select

            ' BLOQUEIA TECLAS
            Select Case e.KeyCode
                Case Keys.Up, Keys.Down

                Case Else
                    e.SuppressKeyPress = True


            End Select

            ' MULTIPLICA PARA MOSTRAR A POTÊNCIA FINAL NA COLUNA E SOMA O TOTAL DO LIST NO TXT QUE ESTÁ EMBAIXO
            Try
                poten = Convert.ToDouble(lvEquip.SelectedItems(0).SubItems(2).Text) * Convert.ToDouble(lvEquip.SelectedItems(0).SubItems(3).Text)
                lvEquip.SelectedItems(0).SubItems(4).Text = poten
                SomarList()
            Catch ex As Exception
                ' On failure the row and the total show "Erro!", which blocks Salvar until the row
                ' is corrected; the operands are logged with the UC code.
                lvEquip.SelectedItems(0).SubItems(4).Text = "Erro!"
                txtTotalW.Text = "Erro!"
                Modulos.classPrincipal.GravaErro("Levantamento de Carga: " & lvEquip.SelectedItems(0).SubItems(2).Text & " * " & lvEquip.SelectedItems(0).SubItems(3).Text & " - UC: " & txtCodUC.Text, "")
            End Try


        End If

    End Sub

    ''' <summary>
    ''' A new selection resets the typing flag, so the first digit typed on a row replaces its
    ''' quantity. sender is used late-bound.
    ''' </summary>
    Private Sub lvEquip_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvEquip.SelectedIndexChanged

        ' ZERA OS CAMPOS
        If sender.SelectedItems.Count > 0 Then
            sender.SelectedItems(0).SubItems(5).Text = "0"
        End If

    End Sub

    ''' <summary>
    ''' Public entry point that adds one catalog equipment by id as a new row with quantity 0. It
    ''' returns on an empty code, adds nothing when the id is not found, and adds a second row if
    ''' the id is already listed. The total is not recalculated, which is not needed at quantity 0.
    ''' </summary>
    Public Sub InsereEquipamentoCadastrado(ByVal pCodigoEquipamento As String)

        If pCodigoEquipamento = "" Then Exit Sub

        Dim sqlstr As String = ""
        Dim rs As New ADODB.Recordset

        ' CONSULTA O EQUIPAMENTO CADASTRADO
        sqlstr = "SELECT `descricao`, `potencia` "
        sqlstr += "FROM `carga_equipamento` "
        sqlstr += "WHERE `id` = " & pCodigoEquipamento & " "

        ' PASSA O SQL PARA CLASSE DE CONSULTA
        If Modulos.classMySQL.Consultar(sqlstr, rs, True, True) Then

            ' SE ACHOU É PORQUE TEM O CÓDIGO
            If rs.RecordCount = 1 Then
                ' The id is padded to five digits to match the rows built by
                ' LocalizarEquipamentos.
                lvEquip.Items.Add(Format(Convert.ToInt32(pCodigoEquipamento), "00000"))
                lvEquip.Items(lvEquip.Items.Count - 1).SubItems.Add(rs("descricao").Value.ToString)
                lvEquip.Items(lvEquip.Items.Count - 1).SubItems.Add(0)
                lvEquip.Items(lvEquip.Items.Count - 1).SubItems.Add(rs("potencia").Value)
                lvEquip.Items(lvEquip.Items.Count - 1).SubItems.Add(0)
                lvEquip.Items(lvEquip.Items.Count - 1).SubItems.Add(0)
            End If

        Else

            MsgBox("Ocorreu um problema ao adicionar o novo equipamento à lista!", MsgBoxStyle.Exclamation)

        End If

    End Sub

    Private Sub btCadastrarEquipamento_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btCadastrarEquipamento.Click
        ' Opens equipment registration modeless, owned by this form.
        Dim frmProxTela As New Cadastro.UI.frmCadastroEquipamento
        frmProxTela.Show(Me)
    End Sub

    ''' <summary>
    ''' Imports quantities from a CSV in three stages. It first checks the file: not empty, a header
    ''' exactly equal to the expected names once quotes are removed, and six comma-separated fields
    ''' on every line. After confirmation it rebuilds the list, merges the rows, and saves through
    ''' btSalvar.
    ''' </summary>
    Private Sub btnImportarCarga_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImportarCarga.Click

        Dim ofd As New OpenFileDialog
        ofd.Title = "Selecione o arquivo CSV"
        ofd.Filter = "Arquivos CSV (*.csv)|*.csv"
        ofd.Multiselect = False

        Dim result As DialogResult = ofd.ShowDialog()

        If result = DialogResult.OK Then
            Dim filePath As String = ofd.FileName
            Dim fileSize As Long = New IO.FileInfo(filePath).Length
            'verif se arquivo está vazio
            If fileSize = 0 Then
                MessageBox.Show("O arquivo selecionado está vazio.", "Arquivo Vazio", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If

            'verif se cabeçalho eh padrao
            Dim expectedHeaders As String() = {"id_MelreLia", "Aparelho", "Quantidade", "Potência", "Potencia Total", "Proibido BT"}
            Dim headerLine As String = IO.File.ReadLines(filePath).FirstOrDefault()
            If headerLine IsNot Nothing Then
                Dim actualHeaders As String() = headerLine.Replace("""", "").Split(","c)
                If Not actualHeaders.SequenceEqual(expectedHeaders) Then
                    MessageBox.Show("O arquivo selecionado não está no formato correto. Certifique-se de que a primeira linha contém os cabeçalhos esperados.", "Formato Inválido", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Sub
                End If
            Else
                MessageBox.Show("O arquivo selecionado está vazio ou não é possível ler a primeira linha.", "Erro de Leitura", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If

            'verif se arquivo tem numero de colunas certo
            Dim lineCount As Integer = 0
            Dim invalidLines As New List(Of Integer)()
            Using reader As New IO.StreamReader(filePath)
                While Not reader.EndOfStream
                    Dim line As String = reader.ReadLine()
                    lineCount += 1
                    Dim columns As String() = line.Split(","c)
                    If columns.Length <> expectedHeaders.Length Then
                        invalidLines.Add(lineCount)
                    End If
                End While
            End Using

            ' exibe mensagem se houver linhas com numero incorreto de colunas
            If invalidLines.Count > 0 Then
                Dim message As String = $"As seguintes linhas têm um número incorreto de colunas:{Environment.NewLine}{String.Join(", ", invalidLines)}"
                MessageBox.Show(message, "Linhas Inválidas", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If


            Dim confirmResult As DialogResult = MessageBox.Show("Arquivo está válido! " & vbNewLine & "Tem certeza de que deseja importar os dados do arquivo CSV? (Caso este arquivo já seja importado novamente, poderá duplicar novos equipamentos)", "Confirmação de Importação", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If confirmResult = DialogResult.Yes Then

                ' The list is rebuilt with standard equipment only at quantity 0, so the CSV is
                ' the only source of quantities and custom rows of the current carga drop from the
                ' screen.
                LocalizarEquipamentos(0)
                Dim equipmentData As New List(Of String())()

                ' Read data from CSV and import to listview
                Dim firstLine As Boolean = True
                Using reader As New IO.StreamReader(filePath)
                    While Not reader.EndOfStream
                        Dim line As String = reader.ReadLine()
                        ' Skip the first line
                        If firstLine Then
                            firstLine = False
                        Else
                            ' Quotes are stripped before splitting, e.g.
                            ' "5","Lamp","2","60","120","N" gives six plain fields.
                            Dim columns As String() = line.Replace("""", "").Split(","c)
                            equipmentData.Add(columns)
                        End If
                    End While
                End Using

                For Each data As String() In equipmentData
                    ' An id of "0" marks equipment not in the catalog: it is inserted as custom
                    ' equipment, then added to the list.
                    If data(0) = "0" Then
                        Dim sqlstr As String = ""
                        Dim rs As New ADODB.Recordset

                        ' Insere na tabela CARGA_EQUIPAMENTO e armazena Id
                        sqlstr += " INSERT INTO `carga_equipamento` " & vbNewLine
                        sqlstr += " SET `descricao` = '" & Modulos.classPrincipal.SetStringMySql(data(1), True) & "', " & vbNewLine
                        ' Dots become commas before SetDoubleMySql, e.g. "1.5" → "1,5".
                        sqlstr += "     `potencia` = '" & Modulos.classPrincipal.SetDoubleMySql(data(3).Replace(".", ",")) & "', " & vbNewLine
                        sqlstr += "     `data_hora_usuario` = '" & Format(Modulos.classPrincipal.GetDataHoraMySQL(), "yyyy-MM-dd HH:mm:ss") & "', " & vbNewLine
                        sqlstr += "     `id_usuario` = '" & Modulos.classPrincipal.usuario.id & "', " & vbNewLine
                        ' False is stored as 0, the empresa value LocalizarEquipamentos uses for
                        ' custom equipment that is listed only through carga_det.
                        sqlstr += "     `empresa` = False ;"

                        If Modulos.classMySQL.Executar(sqlstr, True, True, 0) Then
                            ' aqui pega o last ID para setar o Id do List, para não inserir novamente
                            data(0) = Format(Modulos.classPrincipal.GetLastInsertID("carga_equipamento"), "00000")
                        End If

                        data(3) = data(3).Replace(".", ",")
                        data(4) = data(4).Replace(".", ",")
                        ' The six fields fill the six columns in order, so the CSV's last field
                        ' goes into the typing-flag column.
                        Dim newItem As New ListViewItem(data)
                        lvEquip.Items.Add(newItem)
                    Else
                        'se Id possui dado, vamos procurar a linha correspondente no lvEquip e atualizar os dados
                        Dim existingItem As ListViewItem = lvEquip.FindItemWithText(Format(Convert.ToInt32(data(0)), "00000"))
                        If existingItem IsNot Nothing Then
                            ' se Id já existe, atualiza o listview com base nos novos dados do csv
                            existingItem.SubItems(2).Text = data(2)
                            existingItem.SubItems(3).Text = data(3).Replace(".", ",")
                            existingItem.SubItems(4).Text = data(4).Replace(".", ",")
                        End If
                    End If
                Next


                SomarList()
                MessageBox.Show("Importação concluída com sucesso.", "Sucesso", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ' Saving goes through btSalvar, so it still needs a subject code and the
                ' responsible name, and a successful save closes the form.
                btSalvar.PerformClick()

            Else
                MessageBox.Show("A importação foi cancelada pelo usuário.", "Cancelado", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        End If

    End Sub

End Class

Namespace Global.Cadastro.UI

    ''' <summary>
    ''' A tela comum dos cadastros simples: lista as linhas de uma tabela e inclui, altera e exclui
    ''' linhas dela. Cada tela de cadastro herda esta e, no seu construtor, diz a tabela (Configurar)
    ''' e os campos (AdicionarCampo, AdicionarLista, AdicionarCombo).
    ''' </summary>
    Public Class frmCadastroPadrao

#Region "Configuração"
        ''' <summary>
        ''' Um campo da tela: a coluna, o título, o tipo (T texto, M texto longo, N número, D data,
        ''' S senha, B sim/não, L lista de valores, C escolha de outra tabela) e o controle.
        ''' </summary>
        Protected Class clsCampo
            ''' <summary>
            ''' Coluna is the table column the field reads and writes. Controle is the control that
            ''' AdicionarCampo creates for it.
            ''' </summary>
            Public Coluna As String
            Public Titulo As String
            Public Tipo As String
            Public Obrigatorio As Boolean
            Public Controle As Control
            ''' <summary>
            ''' BancoLista and TabelaLista are the source of a "C" field or of a table-filled "L"
            ''' field. An "L" field with an empty TabelaLista takes its values from AdicionarLista.
            ''' </summary>
            Public BancoLista As String = ""
            Public TabelaLista As String = ""
            ''' <summary>
            ''' When not empty, the combo's chosen description is saved in this column of the
            ''' screen's own table. Listar then hides the id column and shows this one under the
            ''' field's title.
            ''' </summary>
            Public ColunaDescricao As String = ""
            ''' <summary>
            ''' When ColunaIdLista equals ColunaDescricaoLista, AdicionarCombo makes the field type
            ''' "L" instead of "C".
            ''' </summary>
            Public ColunaDescricaoLista As String = "descricao"
            Public ColunaIdLista As String = "id"
        End Class

        ''' <summary>
        ''' An empty banco leaves the table name without a database prefix.
        ''' </summary>
        Protected strBanco As String = ""
        Protected strTabela As String = ""
        Protected strChave As String = "id"
        Protected strOrdem As String = ""
        ''' <summary>
        ''' strFiltro becomes the WHERE clause of the list. Its "?" marks are bound in order from
        ''' objFiltroValores, and an empty filter lists every row.
        ''' </summary>
        Protected strFiltro As String = ""
        Protected objFiltroValores() As Object = {}
        ''' <summary>
        ''' The order in which fields are added is the order of the panel, of the SELECT columns and
        ''' of the INSERT columns.
        ''' </summary>
        Protected lstCampos As New List(Of clsCampo)

        ''' <summary>Grava a auditoria (tabela_auditoria) da linha antes ("O") e depois ("U") de alterá-la.</summary>
        Protected bolAuditoria As Boolean = False

        ''' <summary>A chave da linha mostrada nos campos; Nothing quando é uma linha nova.</summary>
        Protected objChave As Object = Nothing

        ''' <summary>
        ''' Set at load when the table has data_hora_usuario. The save then also writes id_usuario
        ''' and NOW().
        ''' </summary>
        Private bolUsuario As Boolean = False
        ''' <summary>
        ''' True while the grid is rebound or its selection cleared, so SelectionChanged does not
        ''' call Mostrar for those passing selections.
        ''' </summary>
        Private bolCarregando As Boolean = False

        ''' <summary>Título da tela, banco (vazio = o da conexão), tabela, coluna chave e ordem da lista.</summary>
        Protected Sub Configurar(ByVal pTitulo As String, ByVal pBanco As String, ByVal pTabela As String, Optional ByVal pChave As String = "id", Optional ByVal pOrdem As String = "")
            ' The table, database and order must be set before Load, which reads NomeTabela and
            ' calls Listar.
            Me.Text = pTitulo
            strBanco = pBanco
            strTabela = pTabela
            strChave = pChave
            strOrdem = pOrdem
        End Sub

        ''' <summary>A tabela, com o banco quando dado, pronta para o SQL.</summary>
        Protected ReadOnly Property NomeTabela As String
            Get
                ' Banco "fat" and tabela "codigos" give `fat`.`codigos`; an empty banco gives
                ' `codigos`.
                Return IIf(strBanco = "", "", "`" & strBanco & "`.") & "`" & strTabela & "`"
            End Get
        End Property

        ''' <summary>
        ''' Creates the control for the type. "B" gets a check box and "L"/"C" a drop-down list that
        ''' takes no free text. Other types get a text box; "S" masks input with * and "M" is 60
        ''' pixels high and multiline with a vertical scroll bar. The field is returned so callers
        ''' can set more on it.
        ''' </summary>
        Protected Function AdicionarCampo(ByVal pColuna As String, ByVal pTitulo As String, Optional ByVal pObrigatorio As Boolean = False, Optional ByVal pTipo As String = "T") As clsCampo
            Dim ctlCampo As Control
            Select Case pTipo
                Case "B"
                    ctlCampo = New CheckBox
                Case "L", "C"
                    ctlCampo = New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList}
                Case Else
                    ctlCampo = New TextBox With {.PasswordChar = IIf(pTipo = "S", "*"c, ChrW(0)), .Multiline = (pTipo = "M"), .Height = IIf(pTipo = "M", 60, 20), .ScrollBars = IIf(pTipo = "M", ScrollBars.Vertical, ScrollBars.None)}
            End Select
            ctlCampo.Name = "txt" & pColuna
            ctlCampo.AccessibleDescription = pTitulo
            AdicionarControle(pTitulo, ctlCampo)
            Dim cmpCampo As New clsCampo With {.Coluna = pColuna, .Titulo = pTitulo, .Tipo = pTipo, .Obrigatorio = pObrigatorio, .Controle = ctlCampo}
            lstCampos.Add(cmpCampo)
            Return cmpCampo
        End Function

        ''' <summary>Põe um controle com seu título no painel dos campos.</summary>
        Protected Sub AdicionarControle(ByVal pTitulo As String, ByVal pControle As Control)
            ' The title label goes in first and the control right after it. The panel's columns at
            ' load therefore place each title beside its control.
            pControle.Anchor = AnchorStyles.Left Or AnchorStyles.Right
            pnlCampos.Controls.Add(New Label With {.Text = pTitulo & ":", .AutoSize = True, .Anchor = AnchorStyles.Left})
            pnlCampos.Controls.Add(pControle)
        End Sub

        ''' <summary>Um campo que só aceita os valores dados.</summary>
        Protected Sub AdicionarLista(ByVal pColuna As String, ByVal pTitulo As String, ByVal pObrigatorio As Boolean, ByVal ParamArray pValores() As String)
            ' The chosen text itself is saved. Mostrar finds it again with FindStringExact.
            CType(AdicionarCampo(pColuna, pTitulo, pObrigatorio, "L").Controle, ComboBox).Items.AddRange(pValores)
        End Sub

        ''' <summary>
        ''' Um campo escolhido entre as linhas de outra tabela: a coluna recebe o id (pColunaIdLista) e,
        ''' quando dada, pColunaDescricao recebe a descrição escolhida. Quando o id é a própria
        ''' descrição, o campo é uma lista dos valores da tabela.
        ''' </summary>
        Protected Sub AdicionarCombo(ByVal pColuna As String, ByVal pTitulo As String, ByVal pBancoLista As String, ByVal pTabelaLista As String, ByVal pColunaDescricao As String, Optional ByVal pObrigatorio As Boolean = False, Optional ByVal pColunaDescricaoLista As String = "descricao", Optional ByVal pColunaIdLista As String = "id")
            ' For example, ("id_conjunto", …, "conjunto", "descricao_conjunto") makes a "C" field
            ' that saves the row id in id_conjunto and its description in descricao_conjunto. If
            ' the id and description columns are both "descricao", it makes an "L" field filled at
            ' load with that column's values.
            Dim cmpCampo As clsCampo = AdicionarCampo(pColuna, pTitulo, pObrigatorio, IIf(pColunaIdLista = pColunaDescricaoLista, "L", "C"))
            cmpCampo.BancoLista = pBancoLista
            cmpCampo.TabelaLista = pTabelaLista
            cmpCampo.ColunaDescricao = pColunaDescricao
            cmpCampo.ColunaDescricaoLista = pColunaDescricaoLista
            cmpCampo.ColunaIdLista = pColunaIdLista
        End Sub

        ''' <summary>
        ''' Returns Nothing when no field uses that column. Listar relies on this to fall back to a
        ''' description column.
        ''' </summary>
        Protected Function Campo(ByVal pColuna As String) As clsCampo
            Return lstCampos.Find(Function(c) c.Coluna = pColuna)
        End Function
#End Region

#Region "Lista"
        Private Sub frmCadastroPadrao_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
            ' With nine or more fields the panel gets four columns: label, control at 50%, label,
            ' control at 50%. The form also widens to 1000.
            If lstCampos.Count > 8 Then
                ' Muitos campos: dois por linha, para a lista caber abaixo deles.
                pnlCampos.ColumnCount = 4
                pnlCampos.ColumnStyles(1).Width = 50
                pnlCampos.ColumnStyles.Add(New ColumnStyle(SizeType.AutoSize))
                pnlCampos.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 50))
                Me.Width = 1000
            End If
            ' "C" combos are filled with id and description, sorted by description.
            For Each cmpCampo As clsCampo In lstCampos.FindAll(Function(c) c.Tipo = "C")
                classPrincipal.CarregaTabelaComboBox(cmpCampo.Controle, cmpCampo.TabelaLista, cmpCampo.ColunaIdLista, cmpCampo.ColunaDescricaoLista, "", cmpCampo.ColunaDescricaoLista, "ASC", cmpCampo.BancoLista, False)
            Next
            ' A table-filled "L" combo gets the text of its single column, sorted by it. If the
            ' query fails, the combo stays empty.
            For Each cmpCampo As clsCampo In lstCampos.FindAll(Function(c) c.Tipo = "L" And c.TabelaLista <> "")
                Dim rstLista As ADODB.Recordset = Nothing
                If classMySQL.Consultar("SELECT `" & cmpCampo.ColunaIdLista & "` FROM " & IIf(cmpCampo.BancoLista = "", "", "`" & cmpCampo.BancoLista & "`.") & "`" & cmpCampo.TabelaLista & "` ORDER BY 1", rstLista) Then
                    Do While Not rstLista.EOF
                        CType(cmpCampo.Controle, ComboBox).Items.Add(classPrincipal.ValidarCampo(rstLista.Fields(0), "").ToString)
                        rstLista.MoveNext()
                    Loop
                End If
            Next
            Try
                ' LIMIT 0 reads only the column names. If it fails, bolUsuario stays False and the
                ' screen still lists.
                Dim rstColunas As ADODB.Recordset = classMySQL.ExecutarParametros("SELECT * FROM " & NomeTabela & " LIMIT 0")
                For intCampo As Integer = 0 To rstColunas.Fields.Count - 1
                    If rstColunas.Fields(intCampo).Name = "data_hora_usuario" Then bolUsuario = True
                Next
            Catch ex As Exception
            End Try
            ' Listar comes after the combos are filled, because Mostrar needs their items to
            ' select a value.
            Listar()
        End Sub

        ''' <summary>A consulta da lista: a chave e as colunas dos campos, com o filtro e a ordem.</summary>
        Protected Overridable Function SQLLista() As String
            ' The key always comes first, "S" columns are never read, and each combo's description
            ' column follows its id. For limites_dec_fec this gives SELECT `id`, `id_conjunto`,
            ' `descricao_conjunto`, `ano`, `dec`, `fec` FROM `limites_dec_fec` … ORDER BY `ano`,
            ' `id_conjunto`.
            Dim strColunas As String = "`" & strChave & "`"
            For Each cmpCampo As clsCampo In lstCampos
                If cmpCampo.Coluna <> strChave And cmpCampo.Tipo <> "S" Then strColunas &= ", `" & cmpCampo.Coluna & "`"
                If cmpCampo.ColunaDescricao <> "" Then strColunas &= ", `" & cmpCampo.ColunaDescricao & "`"
            Next
            Dim strSQL As String = "SELECT " & strColunas & " FROM " & NomeTabela
            If strFiltro <> "" Then strSQL &= " WHERE " & strFiltro
            ' Without a set order, rows are sorted by the key.
            Return strSQL & " ORDER BY " & IIf(strOrdem = "", "`" & strChave & "`", strOrdem)
        End Function

        ''' <summary>
        ''' Enche a lista com as linhas da tabela (as que atendem strFiltro, cujos "?" recebem
        ''' objFiltroValores) e volta a mostrar a linha de objChave.
        ''' </summary>
        Protected Sub Listar()
            Dim strSQL As String = SQLLista()
            bolCarregando = True
            dgvRegistros.DataSource = Nothing
            ' A failed query is logged and shown, and the grid stays empty.
            Try
                dgvRegistros.DataSource = classPrincipal.Convert_Record_Set_To_DataTable(classMySQL.ExecutarParametros(strSQL, objFiltroValores))
            Catch ex As Exception
                classPrincipal.GravaErro("Erro ao listar " & strTabela & ": " & ex.Message, strSQL)
                MessageBox.Show("Erro ao listar: " & ex.Message, classPrincipal.strTituloMensagem, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
            ' The bound grid starts with nothing selected. A row is selected only when it matches
            ' objChave.
            dgvRegistros.ClearSelection()
            bolCarregando = False
            For Each dgcColuna As DataGridViewColumn In dgvRegistros.Columns
                ' A column takes the title of its field, or of the combo whose description it
                ' holds. Any other column is titled "Código" when its name starts with "id", and
                ' otherwise keeps its name.
                Dim cmpCampo As clsCampo = If(Campo(dgcColuna.Name), lstCampos.Find(Function(c) c.ColunaDescricao = dgcColuna.Name))
                dgcColuna.HeaderText = If(cmpCampo Is Nothing, If(dgcColuna.Name.StartsWith("id"), "Código", dgcColuna.Name), cmpCampo.Titulo)
                If cmpCampo IsNot Nothing AndAlso cmpCampo.Coluna = dgcColuna.Name AndAlso cmpCampo.ColunaDescricao <> "" Then dgcColuna.Visible = False
            Next
            For Each dgrLinha As DataGridViewRow In dgvRegistros.Rows
                ' Keys are compared as text, so 5 and "5" match. After a save, or with objChave
                ' set before load, that row is selected and shown.
                If objChave IsNot Nothing AndAlso dgrLinha.Cells(strChave).Value.ToString = objChave.ToString Then
                    dgvRegistros.CurrentCell = dgrLinha.Cells(strChave)
                    dgrLinha.Selected = True
                    Mostrar(dgrLinha)
                    Exit Sub
                End If
            Next
            ' No row matches the key, so the fields are cleared for a new row.
            Novo()
        End Sub

        Private Sub dgvRegistros_SelectionChanged(ByVal sender As Object, ByVal e As EventArgs) Handles dgvRegistros.SelectionChanged
            ' Skipped while bolCarregando is set, and when the selection was only cleared.
            If bolCarregando Or dgvRegistros.SelectedRows.Count = 0 Then Exit Sub
            Mostrar(dgvRegistros.SelectedRows(0))
        End Sub

        ''' <summary>Mostra a linha nos campos.</summary>
        Protected Overridable Sub Mostrar(ByVal pLinha As DataGridViewRow)
            ' Taking the key from the row makes the next save an update of this row. Password
            ' fields are always shown empty.
            objChave = pLinha.Cells(strChave).Value
            For Each cmpCampo As clsCampo In lstCampos
                If cmpCampo.Tipo = "S" Then
                    cmpCampo.Controle.Text = ""
                    Continue For
                End If
                Dim objValor As Object = classPrincipal.ValidarCampo(pLinha.Cells(cmpCampo.Coluna).Value, "")
                Select Case cmpCampo.Tipo
                    Case "B"
                        ' Any non-zero number or the text "True" checks the box. Val("True") is 0,
                        ' so the second test is what handles Boolean columns.
                        CType(cmpCampo.Controle, CheckBox).Checked = (Val(objValor.ToString) <> 0 Or objValor.ToString = "True")
                    Case "C"
                        ' "C" selects the item whose id matches. "L" selects the exact text, or -1
                        ' when the value is not in the list.
                        CType(cmpCampo.Controle, ComboBox).SelectedIndex = classPrincipal.GetSelectedIndexComboBoxDDS(cmpCampo.Controle, objValor)
                    Case "L"
                        CType(cmpCampo.Controle, ComboBox).SelectedIndex = CType(cmpCampo.Controle, ComboBox).FindStringExact(objValor.ToString)
                    Case "D"
                        ' Non-date values show empty.
                        cmpCampo.Controle.Text = If(IsDate(objValor), CDate(objValor).ToShortDateString, "")
                    Case Else
                        cmpCampo.Controle.Text = objValor.ToString
                End Select
            Next
        End Sub
#End Region

#Region "Botões"
        ''' <summary>Limpa os campos para uma linha nova.</summary>
        Protected Overridable Sub Novo()
            ' With objChave set to Nothing, the next save inserts. The guard keeps ClearSelection
            ' from reaching Mostrar.
            objChave = Nothing
            bolCarregando = True
            dgvRegistros.ClearSelection()
            bolCarregando = False
            For Each cmpCampo As clsCampo In lstCampos
                If TypeOf cmpCampo.Controle Is CheckBox Then CType(cmpCampo.Controle, CheckBox).Checked = False
                If TypeOf cmpCampo.Controle Is ComboBox Then CType(cmpCampo.Controle, ComboBox).SelectedIndex = -1 Else cmpCampo.Controle.Text = ""
            Next
        End Sub

        Private Sub btNovo_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btNovo.Click
            Novo()
        End Sub

        Private Sub btFechar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btFechar.Click
            Me.Close()
        End Sub

        ''' <summary>Outras regras da tela antes de gravar: a mensagem do erro, ou vazio.</summary>
        Protected Overridable Function Validar() As String
            ' Runs only after the required-field and type checks pass. A non-empty message stops
            ' the save.
            Return ""
        End Function

        ''' <summary>O que a tela grava além da linha, depois de incluí-la ou alterá-la.</summary>
        Protected Overridable Sub AposSalvar(ByVal pNovo As Boolean)
        End Sub

        ''' <summary>O que a tela apaga além da linha, depois de excluí-la.</summary>
        Protected Overridable Sub AposExcluir(ByVal pChave As Object)
        End Sub

        ''' <summary>O valor do campo para o SQL (Nothing grava NULL).</summary>
        Private Function Valor(ByVal pCampo As clsCampo) As Object
            ' "B" gives 1 or 0. A "C" with nothing chosen gives 0 when its id column starts with
            ' "id", otherwise "", and else the chosen id. An empty "N" or "D" gives Nothing, which
            ' is saved as NULL, and a date keeps only its day part. Every other type gives the
            ' trimmed text.
            Dim strTexto As String = pCampo.Controle.Text.Trim
            Select Case pCampo.Tipo
                Case "B"
                    Return IIf(CType(pCampo.Controle, CheckBox).Checked, 1, 0)
                Case "C"
                    Return If(CType(pCampo.Controle, ComboBox).SelectedIndex < 0, If(pCampo.ColunaIdLista.StartsWith("id"), 0, ""), classPrincipal.GetValorComboBoxDDS(pCampo.Controle, 0))
                Case "N"
                    Return If(strTexto = "", Nothing, CObj(CDbl(strTexto)))
                Case "D"
                    Return If(strTexto = "", Nothing, CObj(CDate(strTexto).Date))
                Case Else
                    Return strTexto
            End Select
        End Function

        Private Sub btSalvar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btSalvar.Click
            ' Check boxes always have a value, so they are not required. A password on an existing
            ' row may stay blank. After that, only the first typed value that is not a number
            ' ("N") or not a date ("D") is reported; for example "abc" in Ano gives "O campo Ano
            ' deve ser um número."
            Dim strMensagem As String = classPrincipal.TestarCampos(lstCampos.FindAll(Function(c) c.Obrigatorio And c.Tipo <> "B" And Not (c.Tipo = "S" And objChave IsNot Nothing)).Select(Function(c) c.Controle).ToArray)
            For Each cmpCampo As clsCampo In lstCampos
                Dim strTexto As String = cmpCampo.Controle.Text.Trim
                If strMensagem = "" And strTexto <> "" And ((cmpCampo.Tipo = "N" And Not IsNumeric(strTexto)) Or (cmpCampo.Tipo = "D" And Not IsDate(strTexto))) Then
                    strMensagem = "O campo " & cmpCampo.Titulo & " deve ser " & IIf(cmpCampo.Tipo = "N", "um número.", "uma data.")
                End If
            Next
            If strMensagem = "" Then strMensagem = Validar()
            If strMensagem <> "" Then
                MessageBox.Show(strMensagem, classPrincipal.strTituloMensagem, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If

            ' The lists run in parallel: column i has the mark at index i. Values exist only for
            ' "?" marks, since NOW() takes none.
            Dim lstColunas As New List(Of String)
            Dim lstMarcas As New List(Of String)
            Dim lstValores As New List(Of Object)
            Dim objChaveNova As Object = Nothing
            For Each cmpCampo As clsCampo In lstCampos
                ' A blank password is left out, so an update keeps the stored hash. A typed
                ' password is hashed in SQL with SHA2(?, 256).
                If cmpCampo.Tipo = "S" And cmpCampo.Controle.Text = "" Then Continue For
                ' Read-only text boxes are never written.
                If TypeOf cmpCampo.Controle Is TextBox AndAlso CType(cmpCampo.Controle, TextBox).ReadOnly Then Continue For
                lstColunas.Add(cmpCampo.Coluna)
                lstMarcas.Add(IIf(cmpCampo.Tipo = "S", "SHA2(?, 256)", "?"))
                lstValores.Add(Valor(cmpCampo))
                ' When the key is itself a field, as with num in codigos, the typed value becomes
                ' the row's key.
                If cmpCampo.Coluna = strChave Then objChaveNova = Valor(cmpCampo)
                If cmpCampo.ColunaDescricao <> "" Then
                    lstColunas.Add(cmpCampo.ColunaDescricao)
                    lstMarcas.Add("?")
                    lstValores.Add(classPrincipal.GetValorComboBoxDDS(cmpCampo.Controle, 1))
                End If
            Next
            ' The user columns go last, and only tables that have data_hora_usuario get them.
            If bolUsuario Then
                lstColunas.AddRange({"id_usuario", "data_hora_usuario"})
                lstMarcas.AddRange({"?", "NOW()"})
                lstValores.Add(classPrincipal.usuario.id)
            End If

            Dim bolNovo As Boolean = (objChave Is Nothing)
            Try
                Dim strAuditoria As String = IIf(strBanco = "", "", "`" & strBanco & "`.") & strTabela
                ' With auditing on, the row is recorded before the change ("O") and after it
                ' ("U"). An insert has no "O".
                If bolAuditoria And Not bolNovo Then classPrincipal.SalvarAuditoria(strAuditoria, objChave, "O", 0, 0, "")
                If bolNovo Then
                    classMySQL.ExecutarParametros("INSERT INTO " & NomeTabela & " (`" & String.Join("`, `", lstColunas) & "`) VALUES (" & String.Join(", ", lstMarcas) & ")", lstValores.ToArray)
                    ' The typed key, when there is one, otherwise the id just generated.
                    objChave = If(objChaveNova, classPrincipal.GetLastInsertID(strTabela))
                Else
                    ' The old key goes last, for the WHERE. An edited typed key therefore updates
                    ' the row it came from, and objChave then takes the new key so Listar can
                    ' select it again.
                    lstValores.Add(objChave)
                    classMySQL.ExecutarParametros("UPDATE " & NomeTabela & " SET " & String.Join(", ", lstColunas.Select(Function(c, i) "`" & c & "` = " & lstMarcas(i))) & " WHERE `" & strChave & "` = ?", lstValores.ToArray)
                    If objChaveNova IsNot Nothing Then objChave = objChaveNova
                End If
                If bolAuditoria Then classPrincipal.SalvarAuditoria(strAuditoria, objChave, "U", 0, 0, "")
                ' The hook runs inside the Try, so its errors are reported as a save error.
                AposSalvar(bolNovo)
            Catch ex As Exception
                classPrincipal.GravaErro("Erro ao gravar em " & strTabela & ": " & ex.Message, "")
                MessageBox.Show("Erro ao gravar: " & ex.Message, classPrincipal.strTituloMensagem, MessageBoxButtons.OK, MessageBoxIcon.Error)
                ' A failed insert puts objChave back to Nothing, so the next save inserts again.
                If bolNovo Then objChave = Nothing
                Exit Sub
            End Try
            ' Listar reloads the grid and shows the saved row through objChave.
            Listar()
        End Sub

        Private Sub btExcluir_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btExcluir.Click
            If objChave Is Nothing Then
                MessageBox.Show("Escolha na lista o registro a excluir.", classPrincipal.strTituloMensagem, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If
            If MessageBox.Show("Excluir o registro " & objChave.ToString & "?", classPrincipal.strTituloMensagem, MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> DialogResult.Yes Then Exit Sub
            Try
                ' The hook receives the key before objChave is cleared.
                classMySQL.ExecutarParametros("DELETE FROM " & NomeTabela & " WHERE `" & strChave & "` = ?", objChave)
                AposExcluir(objChave)
            Catch ex As Exception
                classPrincipal.GravaErro("Erro ao excluir de " & strTabela & ": " & ex.Message, "")
                MessageBox.Show("Erro ao excluir: " & ex.Message, classPrincipal.strTituloMensagem, MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End Try
            ' Clearing the key makes Listar end in Novo.
            objChave = Nothing
            Listar()
        End Sub
#End Region

#Region "Relatório"
        Friend WithEvents btImprimir As Button
        ''' <summary>
        ''' The name of the .rpt file under rel. When empty, the print button is hidden.
        ''' </summary>
        Private strRelatorio As String = ""

        ''' <summary>
        ''' Faz da tela um relatório: ela só lista as linhas (as que atendem os filtros da tela) e
        ''' imprime as linhas listadas com a definição rel\pRelatorio.rpt.
        ''' </summary>
        Protected Sub ModoRelatorio(ByVal pRelatorio As String)
            ' In report mode the screen only lists rows: the insert, save and delete buttons are
            ' hidden.
            btNovo.Visible = False
            btSalvar.Visible = False
            btExcluir.Visible = False
            strRelatorio = pRelatorio
            ' The new button takes the size of btFechar. Assigning it to the WithEvents field
            ' connects btImprimir_Click.
            btImprimir = New Button With {.Name = "btImprimir", .Text = "Imprimir", .Size = btFechar.Size, .Visible = (pRelatorio <> "")}
            pnlBotoes.Controls.Add(btImprimir)
        End Sub

        Private Sub btImprimir_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btImprimir.Click
            ' Prints what the grid holds, which is the DataTable built by Listar with the screen's
            ' filter.
            If dgvRegistros.Rows.Count = 0 Then
                MessageBox.Show("Sem registros para imprimir!", classPrincipal.strTituloMensagem, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If
            Dim cryRpt As New CrystalDecisions.CrystalReports.Engine.ReportDocument
            Try
                ' A missing or unreadable file shows an error and nothing is printed.
                cryRpt.Load(Global.MelreLia.My.Application.Info.DirectoryPath & "\rel\" & strRelatorio & ".rpt")
            Catch ex As Exception
                MessageBox.Show("Não foi possível localizar o arquivo `" & strRelatorio & ".rpt`!", classPrincipal.strTituloMensagem, MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End Try
            cryRpt.SetDataSource(dgvRegistros.DataSource)
            ' The header subreport cab_retrato.rpt gets the screen title through
            ' GetCabecalhoRelatorio.
            cryRpt.Subreports.Item("cab_retrato.rpt").SetDataSource(classPrincipal.GetCabecalhoRelatorio(Me.Text, ""))
            Dim frmImprimir As New Apoio.UI.frmRelatorio
            frmImprimir.Text = Me.Text
            frmImprimir.cryRpt = cryRpt
            ' The preview opens without blocking and is owned by this form.
            frmImprimir.Show(Me)
        End Sub
#End Region

    End Class

End Namespace

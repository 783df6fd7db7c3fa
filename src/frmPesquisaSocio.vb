Imports ADODB
Imports Modulos.classPrincipal
Imports Modulos.classMySQL
Imports Relatorio.UI.modImpressao

''' <summary>
''' Search form over consumers and their consumer units, with a per-row count of invoices taken from
''' the billing database; results go either to the grid or to an address report.
''' </summary>
Public Class frmPesquisaSocio
    Private p1FormOrigem As Form = Me
    Private p2MetodoOrigem As String = "LocalizarConsumidor"
    Private p3Tabela As String = "`vwpesquisa_consumidores`"
    Private p4CriterioOpcional As String = ""
    Private p5OrdemListagem As String = "`nome_consumidor`"
    ''' <summary>
    ''' Grid header text and alignment for each result column, in the same order as the columns
    ''' selected in Pesquisar (31 entries, indexed by grid column). The code E sets left, C centre
    ''' and D right alignment; "U" matches no case in AjustarColunas and keeps the grid default.
    ''' </summary>
    Private p6Colunas As String(,) = {
        {"", "C"},
        {"Matricula", "D"},
        {"Consumidor", "D"},
        {"Nome Consumidor", "E"},
        {"CPF/CNPJ", "E"},
        {"RG", "E"},
        {"Data Nascimento", "C"},
        {"Unidade", "D"},
        {"Zona/Livro/Conta", "E"},
        {"Nome Unidade Consumidora", "E"},
        {"Medidor", "E"},
        {"CPF/CNPJ", "E"},
        {"RG", "E"},
        {"Endereço", "E"},
        {"Número", "D"},
        {"CEP", "C"},
        {"Complemento", "E"},
        {"Bairro", "E"},
        {"Distrito", "E"},
        {"Cidade", "E"},
        {"UF", "C"},
        {"Situação", "C"},
        {"Tipo Reg.", "U"},
        {"Rota", "D"},
        {"Seq", "D"},
        {"Caixa", "D"},
        {"Data Ligação", "C"},
        {"Mes/Ano Fat", "C"},
        {"NumFat", "D"},
        {"Data Venc.", "C"},
        {"Vlr Fat.", "D"}
    }
    Private p7ColunasLista As String() = {
        "`img_situacao`",
        "`matricula`",
        "`id_consumidor`",
        "`nome_consumidor`",
        "`cpf_cnpj_consumidor`",
        "`rg_consumidor`",
        "`data_nascimento`",
        "`id_uc`",
        "`zlc`",
        "`nome_uc`",
        "`numero_medidor`",
        "`cpf_cnpj_uc`",
        "`rg_uc`",
        "`endereco`",
        "`numero`",
        "`cep`",
        "`complemento`",
        "`bairro`",
        "`distrito`",
        "`cidade`",
        "`uf`",
        "`situacao`",
        "`tipo_c`",
        "`rota`",
        "`sequencia`",
        "`numero_caixa`",
        "`data_ligacao`"
    }
    ''' <summary>
    ''' Expressions searched when "[TODAS AS COLUNAS]" is selected. CPF/CNPJ and zona/livro/conta
    ''' have '.', '/' and '-' removed so they compare equal to the criteria, which Pesquisar strips
    ''' the same way.
    ''' </summary>
    Private p8ColunasFiltro As String() = {
        "`id_consumidor`",
        "`matricula`",
        "`nome_consumidor`",
        "REPLACE(REPLACE(REPLACE(`cpf_cnpj_consumidor`,'.',''),'/',''),'-','')",
        "`rg_consumidor`",
        "`data_nascimento`",
        "`id_uc`",
        "REPLACE(`vw`.`zlc`,'.','')",
        "`nome_uc`",
        "`numero_medidor`",
        "REPLACE(REPLACE(REPLACE(`cpf_cnpj_uc`,'.',''),'/',''),'-','')",
        "`rg_uc`",
        "`endereco`",
        "`numero`",
        "`cep`",
        "`complemento`",
        "`bairro`",
        "`distrito`",
        "`cidade`",
        "`uf`",
        "`situacao`",
        "tipo_c",
        "`rota`",
        "`sequencia`",
        "`numero_caixa`"
    }
    ''' <summary>
    ''' Must be True for verificaSeEmDia to query anything.
    ''' </summary>
    Private p9RetornarResultado As Boolean = True
    Private p10GroupBy As String = ""
    Public pAtendimentoTelefonico As String = ""

    ''' <summary>
    ''' The sender's name is not "btnRpt", so Pesquisar takes the grid path.
    ''' </summary>
    Private Sub btPesquisar_Click(sender As Object, e As EventArgs) Handles btPesquisar.Click
        Pesquisar(txtCriterios.Text, dtgResultado, sender)
    End Sub

    ''' <summary>
    ''' Builds one SELECT from the view joined to an invoice summary, adds filters from the criteria
    ''' box and combo, then either prints it as a report or loads it into the grid.
    ''' </summary>
    Private Sub Pesquisar(pCriterios As String, ByRef pDataGridView As DataGridView, Optional btnsender As Object = "")
        Dim oFormAguarde As New Apoio.UI.frmAguarde
        oFormAguarde.Show(Me)

        Dim mSQL As String = ""
        ' Name of the billing schema, used as the qualifier of the `nf` table in the join.
        Dim mRver As String = GetConfig("integracao.bd.fatwin", "", "", "")
        ' Punctuation is stripped first, so "123.456.789-00" becomes "12345678900" and can match
        ' the REPLACE expressions in p8ColunasFiltro.
        pCriterios = SetStringMySql(pCriterios.Replace(".", "").Replace("/", "").Replace("-", ""), False)

        ' Each space-separated word becomes its own AND group in the all-columns search.
        Dim spt As String() = Split(pCriterios, " ")
        ' SQL column name held by the selected combo item; empty for the all-columns entry.
        Dim col As String = CType(cmbFiltrarPor.SelectedItem, clsMeuItemData).pobjValor

        Dim mDataInicio As Date = Now
        Dim mDataFim As Date

        ' Column order here is 1 + 26 view columns + 4 invoice columns = 31, matching p6Colunas
        ' position by position, because AjustarColunas sets headers by index.
        mSQL = " SELECT "
        mSQL += " IFNULL(SIT.quant, 0) As sit, " & vbNewLine
        mSQL += " `vw`.`matricula`, `vw`.`id_consumidor`, `vw`.`nome_consumidor`, `vw`.`cpf_cnpj_consumidor`, `vw`.`rg_consumidor`, `vw`.`data_nascimento`, " & vbNewLine
        mSQL += " `vw`.`id_uc`, `vw`.`zlc`, `vw`.`nome_uc`, `vw`.`numero_medidor`, " & vbNewLine
        mSQL += " `vw`.`cpf_cnpj_uc`, `vw`.`rg_uc`, `vw`.`endereco`, `vw`.`numero`, `vw`.`cep`, `vw`.`complemento`, " & vbNewLine
        mSQL += " `vw`.`bairro`, `vw`.`distrito`, `vw`.`cidade`, `vw`.`uf`, `vw`.`situacao`, `vw`.`tipo_c`, " & vbNewLine
        mSQL += " `vw`.`rota`, `vw`.`sequencia`, `vw`.`numero_caixa`, `vw`.`data_ligacao`, " & vbNewLine
        ' Turns anomes_fat into month/year, e.g. '202401' becomes '01/2024'.
        mSQL += " CONCAT(RIGHT(anomes_fat, 2),'/',LEFT(anomes_fat, 4)), " & vbNewLine
        mSQL += " numnf, " & vbNewLine
        mSQL += " datavenc, " & vbNewLine
        mSQL += " valortot " & vbNewLine
        mSQL += " FROM `vwpesquisa_consumidores` `vw` " & vbNewLine
        ' Invoice subquery grouped per zona, livro and conta. ZLC is rebuilt as "zona.livro.conta"
        ' so it can join the view's zlc, and quant is the number of invoices in each group.
        mSQL += " LEFT JOIN (SELECT CONCAT(`nf`.`zona`, '.',`nf`.`livro`,'.',`nf`.`conta`) AS ZLC, `anomes_fat`, `datavenc`, `valortot`, `numnf`, COUNT(*) as quant  " & vbNewLine
        mSQL += " FROM `" & mRver & "`.`nf`  " & vbNewLine
        mSQL += " WHERE `nf`.`flgst` <> 'C' " & vbNewLine

        ' String comparison against the current year followed by "01". In 2025 it keeps anomes_fat
        ' up to '202501'.
        mSQL += " AND nf.anomes_fat <= '" & Now.Year & "01' "

        ' Paid invoices ('P') count only when paid on or after the date chosen in dtEmDiaAte;
        ' every other non-cancelled status counts.
        mSQL += " AND (nf.`flgst` NOT IN ('P') OR (nf.`flgst` IN ('P') AND nf.`datapag` >= '" & Format(dtEmDiaAte.Value, "yyyy-MM-dd") & "')) " & vbNewLine
        ' LEFT JOIN keeps consumers without matching invoices, and IFNULL turns their count into
        ' 0.
        mSQL += " GROUP BY ZONA, LIVRO, CONTA) SIT ON SIT.ZLC = vw.ZLC " & vbNewLine

        ' "1 = 1" lets every later condition start with AND.
        mSQL += " WHERE 1 = 1 AND `vw`.`matricula` > 0 "
        ' FILTRO (BOTAO DE PESQUISA) 
        If Not txtCriterios.Text = String.Empty Then

            ' Index 0 is the all-columns entry and index 1 is matrícula, matching the order built
            ' in PreencheComboFiltro.
            If cmbFiltrarPor.SelectedIndex > 0 Then
                If cmbFiltrarPor.SelectedIndex = 1 Then
                    Dim mMatricula As Long = 0
                    ' TryParse leaves 0 on failure, so "abc" produces matricula = 0. Together with
                    ' `matricula` > 0 this returns no rows.
                    Long.TryParse(txtCriterios.Text.Trim(), mMatricula)
                    mSQL += "AND " & col & " = " & mMatricula & vbNewLine
                Else
                    ' Uses the raw text box value, not the stripped pCriterios, escaping
                    ' backslashes and quotes itself.
                    mSQL += "AND " & col & "LIKE('%" & txtCriterios.Text.Replace("\", "\\").Replace("'", "''") & "%')" & vbNewLine
                End If
            Else
                ' "maria centro" requires both words, each found in at least one filter column.
                For Each word In spt
                    mSQL += " AND ("
                    For Each columnFilter In p8ColunasFiltro
                        mSQL += columnFilter & " LIKE('%" & word & "%') OR "
                    Next
                    ' Drops the trailing " OR " (4 characters) left by the inner loop.
                    mSQL = Strings.Left(mSQL, mSQL.Length - 4)
                    mSQL += ") "
                Next
            End If
        End If

        ' The report path orders by route and sequence as well, hands the SQL to
        ' ImprimirSocioEndereco and returns without touching the grid.
        If (btnsender.name = "btnRpt") Then

            mSQL += vbNewLine + "ORDER BY `nome_consumidor`, `rota`, `sequencia`"
            ImprimirSocioEndereco(Me, mSQL, False)
            oFormAguarde.Close()
            Return
        End If

        mSQL += vbNewLine + "ORDER BY `nome_consumidor`"
        'Adicionamos os registros na Grid de Resultados.
        pDataGridView.Columns.Clear()
        ' Columns are cleared just before, so the grid is rebuilt from this query's result.
        FillDataGridNovo(mSQL, pDataGridView, ImageList1)
        mDataFim = Now

        ' Freezing the first column fails when the grid has no columns; the empty Catch ignores
        ' that.
        Try : pDataGridView.Columns(0).Frozen = True : Catch ex As Exception : End Try
        oFormAguarde.Close()

        'Ajustamos a exibição dos dados conforme o modelo.
        If pDataGridView.RowCount = 0 Then
            ' With no rows, AjustarColunas(True) creates the columns from p6Colunas so headers
            ' still show.
            AjustarColunas(True)
        Else
            AjustarColunas(False)
            pDataGridView.Select()
        End If

        dtgResultado.AutoResizeColumns(DataGridViewAutoSizeColumnsMode.DisplayedCells)

        Me.BringToFront()
    End Sub

    ''' <summary>
    ''' Enter runs the search through the button, so a disabled button also blocks it. Down moves
    ''' focus to the results when there are any. SuppressKeyPress stops the key reaching the text
    ''' box.
    ''' </summary>
    Private Sub txtCriterios_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCriterios.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter
                e.SuppressKeyPress = True
                If btPesquisar.Enabled Then btPesquisar.PerformClick()
            Case Keys.Down
                e.SuppressKeyPress = True
                If (dtgResultado.RowCount > 0) Then dtgResultado.Select()
        End Select
    End Sub

    ''' <summary>
    ''' Applies p6Colunas headers and alignment by column index and updates the result count
    ''' caption. Errors such as the grid having fewer columns than p6Colunas end the loop silently,
    ''' and the caption is still updated.
    ''' </summary>
    Private Sub AjustarColunas(pAjustarLarguras As Boolean)
        Try
            If dtgResultado.Columns.Count = 0 Then
                For i As Integer = 0 To p6Colunas.GetUpperBound(0) Step 1
                    dtgResultado.Columns.Add(p6Colunas(i, 0), p6Colunas(i, 0))
                Next
            End If

            ' Length / 2 is the row count of the two-column array, here 31.
            For i As Integer = 0 To ((p6Colunas.Length / 2) - 1) Step 1
                dtgResultado.Columns(i).HeaderText = p6Colunas(i, 0)

                Select Case p6Colunas(i, 1)
                    Case "E"
                        dtgResultado.Columns(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.TopLeft
                    Case "C"
                        dtgResultado.Columns(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.TopCenter
                    Case "D"
                        dtgResultado.Columns(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.TopRight
                End Select
            Next

            If pAjustarLarguras Then
                dtgResultado.AutoResizeColumns(DataGridViewAutoSizeColumnsMode.DisplayedCells)
            End If
        Catch ex As Exception
        End Try

        ' Singular wording for exactly one row, plural otherwise.
        Select Case dtgResultado.RowCount
            Case 0
                GroupBox2.Text = "Resultado da Pesquisa (Nenhum registro encontrado)"
            Case 1
                GroupBox2.Text = "Resultado da Pesquisa (" & dtgResultado.RowCount & " registro encontrado)"
            Case Else
                GroupBox2.Text = "Resultado da Pesquisa (" & dtgResultado.RowCount & " registros encontrados)"
        End Select
    End Sub

    ''' <summary>
    ''' Item values are the SQL columns used by Pesquisar. The first two positions are relied on
    ''' there: index 0 searches every column, index 1 compares matrícula numerically.
    ''' </summary>
    Private Sub PreencheComboFiltro(ByRef cmb As ComboBox)
        cmbFiltrarPor.Items.Clear()
        cmbFiltrarPor.Items.Add(New clsMeuItemData("", "[TODAS AS COLUNAS]"))
        cmbFiltrarPor.Items.Add(New clsMeuItemData("`matricula`", "MATRÍCULA"))
        cmbFiltrarPor.Items.Add(New clsMeuItemData("`id_consumidor`", "ID CONSUMIDOR"))
        cmbFiltrarPor.Items.Add(New clsMeuItemData("`nome_consumidor`", "NOME CONSUMIDOR"))
        cmbFiltrarPor.Items.Add(New clsMeuItemData("`cpf_cnpj_consumidor`", "CPF/CNPJ"))
        cmbFiltrarPor.Items.Add(New clsMeuItemData("`nome_uc`", "NOME UC"))
        cmbFiltrarPor.Items.Add(New clsMeuItemData("`rg_uc`", "RG"))
        cmbFiltrarPor.Items.Add(New clsMeuItemData("`endereco`", "ENDEREÇO"))
        cmbFiltrarPor.Items.Add(New clsMeuItemData("`cep`", "CEP"))
        cmbFiltrarPor.Items.Add(New clsMeuItemData("`complemento`", "COMPLEMENTO"))
        cmbFiltrarPor.Items.Add(New clsMeuItemData("`bairro`", "BAIRRO"))
        cmbFiltrarPor.Items.Add(New clsMeuItemData("`distrito`", "DISTRITO"))
        cmbFiltrarPor.Items.Add(New clsMeuItemData("`cidade`", "CIDADE"))
        cmbFiltrarPor.Items.Add(New clsMeuItemData("`situacao`", "SITUAÇÃO"))
        cmbFiltrarPor.Items.Add(New clsMeuItemData("`rota`", "ROTA"))

        cmbFiltrarPor.SelectedIndex = 0
    End Sub

    Private Sub frmPesquisaSocio_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        PreencheComboFiltro(cmbFiltrarPor)

        Dim mimg As Image
        ' Rescales the report button image to 16x16.
        mimg = New Bitmap(btnRpt.Image, New Size(16, 16))
        btnRpt.Image = mimg

    End Sub

    Private Sub btFechar_Click(sender As Object, e As EventArgs) Handles btFechar.Click

        Me.Close()
    End Sub

    ''' <summary>
    ''' Resets the criteria and filter to the all-columns state and empties the grid.
    ''' </summary>
    Private Sub btLimparPesquisa_Click(sender As Object, e As EventArgs) Handles btLimparPesquisa.Click
        txtCriterios.Text = ""
        cmbFiltrarPor.SelectedIndex = 0
        dtgResultado.Columns.Clear()
    End Sub

    ''' <summary>
    ''' Returns 1 when the billing table has at least one matching invoice for the given
    ''' "zona.livro.conta" key, else 0. It also returns 0 when not exactly one row is selected,
    ''' p9RetornarResultado is False, the configuration is missing or the query fails.
    ''' </summary>
    Private Function verificaSeEmDia(idConsumidor As String) As Integer
        Dim oRsNfs As Recordset
        Dim mSQL As String = ""
        Dim mstatus As Integer = 0
        If dtgResultado.SelectedRows.Count = 1 And p9RetornarResultado Then

            mSQL = ""
            oRsNfs = New ADODB.Recordset
            Dim mRver As String = GetConfig("integracao.bd.fatwin", "", "", "")
            ' Without the billing schema name the query cannot be built, so the user is warned and
            ' 0 is returned.
            If mRver = "" Then
                MsgBox("Configuração do Faturamento ausente!", MsgBoxStyle.OkCancel, "Erro!")
                Return 0
            End If


            mSQL = "SELECT COUNT(*) as quant "
            mSQL += "FROM `" & mRver & "`.`nf` "
            ' idConsumidor must be in "zona.livro.conta" form to match the concatenation;
            ' backslashes and quotes are escaped.
            mSQL += "WHERE CONCAT(`nf`.`zona`, '.',`nf`.`livro`,'.',`nf`.`conta`)= '" & Replace(Replace(idConsumidor, "\", "\\"), "'", "''") & "' "
            ' AND binds tighter than OR, so this reads as (no status and due before dtEmDiaAte) OR
            ' (status R or J with a non-zero payment date).
            mSQL += "AND (`flgst` = '' AND datavenc <'" & Format(dtEmDiaAte.Value, "yyyy-MM-dd") & "' "
            mSQL += "OR (`flgst` IN ('R', 'J') AND `datapag` <> '0000-00-00')) "


            If Consultar(mSQL, oRsNfs, False, True) Then
                If oRsNfs.RecordCount > 0 Then
                    ' COUNT(*) always yields one row; only a non-zero count sets the status to 1.
                    If (oRsNfs.Fields("quant").Value = 0) Then
                        mstatus = 0
                    Else
                        mstatus = 1
                    End If
                End If
            End If
        End If
        Return mstatus

    End Function

    ''' <summary>
    ''' Passing the button as sender makes Pesquisar take the report path.
    ''' </summary>
    Private Sub btnRpt_Click(sender As Object, e As EventArgs) Handles btnRpt.Click
        Pesquisar(txtCriterios.Text, dtgResultado, sender)

    End Sub
End Class

Imports System.Runtime.InteropServices
Imports ADODB
Imports Apoio.UI
Imports Modulos.classMySQL
Imports Modulos.classPrincipal
Imports System.Collections.Generic

''' <summary>
''' Lists installment agreements from MySQL in a grid and lets the user narrow the list by a text
''' search and by one profile filter at a time. On load, a toolbar button is built for each profile,
''' and the button keeps its SQL HAVING clause in its tooltip. The load then presses "Parcelamentos
''' em Aberto" in code. Each press copies that clause into the shared `filtro` field and calls
''' BuscaParcelamentos, which builds the query, fills the grid and aligns its columns. While this
''' form is the active window, a timer fills the S, P and V icon cells of visible rows.
''' Double-clicking a row opens frmBaixaParcelamento for that row.
''' </summary>
Public Class frmControle_Parcelamentos

#Region "Variaveis"
    ''' <summary>
    ''' Array de colunas por tabela/view passadas 
    ''' para funçoes de GERA_LIKE, SQL, etc
    ''' </summary>
    ''' <remarks></remarks>
    Dim colunas_para_filtrar As String() = {"parcelamento_fatd.id",
                                            "parcelamento_fatd.protocolo",
                                            "parcelamento_fatd.id_uc",
                                            "parcelamento_fatd.zlc",
                                            "parcelamento_fatd.nome",
                                            "parcelamento_fatd.valor_total_divida",
                                            "parcelamento_fatd.valor_parcelado",
                                            "parcelamento_fatd.valor_entrada",
                                            "parcelamento_fatd.quantidade_parcelas",
                                            "parcelamento_fatd.tipo_parcela",
                                            "os.data",
                                            "os.data_conclusao",
                                            "os.data_reprovacao",
                                            "uc.cpf_cnpj",
                                            "consumidor.cpf_cnpj"}

    ''' <summary>A janela ativa do programa (a da user32 não existe fora do Windows).</summary>
    Private Function GetActiveWindow() As IntPtr
        ' Returns the handle of the application's currently active form, or IntPtr.Zero when none
        ' of its forms is active, so Timer1_Tick can compare it with this form's own handle.
        Return If(Form.ActiveForm Is Nothing, IntPtr.Zero, Form.ActiveForm.Handle)
    End Function
#End Region

#Region "Carregamento"
    ''' <summary>
    ''' Construtor da Tela de Controle de Parcelamentos
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub frmControle_Parcelamentos_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Building the toolbar also triggers the first search, because Monta_Botoes_Tool_Strip
        ' ends by pressing the "em Aberto" button in code.
        Monta_Botoes_Tool_Strip()
    End Sub
#End Region

#Region "Montagem da tela de Controle"

    ''' <summary>
    ''' Cria e configura Botoes para filtro de perfis
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub Monta_Botoes_Tool_Strip()
        ' Maps each button caption to the SQL text that is appended after the WHERE clause in
        ' BuscaParcelamentos, or to "Separador" for a divider.
        Dim filtros_perfis As New Dictionary(Of String, String)
        Dim toolBtn_status As ToolStripButton
        Dim mudafonte As New System.Drawing.Font("Segoe UI", 8, FontStyle.Bold)

        ' A single space appends nothing, so the query returns every agreement that matches the
        ' text search.
        filtros_perfis("Todos os Parcelamentos") = " "
        ' The filters use HAVING because they refer to SELECT aliases such as `Qtd. Parc. a
        ' Vencer`, which MySQL accepts in HAVING but not in WHERE. For example, a row with 0
        ' overdue and 2 upcoming installments passes this filter but fails the "Pagos" filter
        ' below.
        filtros_perfis("Parcelamentos em Aberto") = " HAVING `Qtd. Parc. a Vencer` <> 0 OR `Qtd. Parc. Vencidas` <> 0 "
        filtros_perfis("Parcelamentos Pagos") = " HAVING `Qtd. Parc. a Vencer` = 0 AND `Qtd. Parc. Vencidas` = 0 "
        ' Divider keys must be distinct ("-", "--", "---"), because assigning an existing
        ' dictionary key overwrites its entry and would drop a divider.
        filtros_perfis("-") = "Separador"
        filtros_perfis("Parcelamentos Reprovados") = " HAVING `Situação Sub OS.` = 'Reprovada'"
        filtros_perfis("Parcelamentos em Andamento") = " HAVING `Situação OS.` = 'Incluída'"
        filtros_perfis("--") = "Separador"
        filtros_perfis("Parcelados em Fatura") = " HAVING `Tipo Parcelamento` = 'Fatura'"
        filtros_perfis("Parcelados em Cartão") = " HAVING `Tipo Parcelamento` = 'Cartão'"
        filtros_perfis("---") = "Separador"
        ' Any clause containing "SA-" also makes BuscaParcelamentos read the sistema_antigo tables
        ' instead of os_parcela, so all three "Sistema Antigo" profiles switch the data source as
        ' well as filtering it.
        filtros_perfis("Sistema Antigo Todos") = " HAVING `Código Parcelamento` LIKE 'SA-%'"
        filtros_perfis("Sistema Antigo em Aberto") = " HAVING `Código Parcelamento` LIKE 'SA-%' AND (`Qtd. Parc. a Vencer` <> 0 OR `Qtd. Parc. Vencidas` <> 0) "
        filtros_perfis("Sistema Antigo Pagos") = "  HAVING `Código Parcelamento` LIKE 'SA-%' AND (`Qtd. Parc. a Vencer` = 0 AND `Qtd. Parc. Vencidas` = 0)"

        Try

            For Each perfil As KeyValuePair(Of String, String) In filtros_perfis

                ' Any key containing a hyphen becomes a divider, so a button caption must never
                ' contain "-".
                If perfil.Key.Contains("-") Then
                    Me.tspFiltros.Items.Add(New ToolStripSeparator())
                Else
                    'Constroi Botoes de Toolstrip e adiciona handler para click
                    toolBtn_status = New ToolStripButton(perfil.Key)
                    With toolBtn_status
                        .DisplayStyle = ToolStripItemDisplayStyle.Text
                        .TextAlign = ContentAlignment.MiddleCenter
                        .TextDirection = ToolStripTextDirection.Horizontal
                        .Text = perfil.Key
                        ' The tooltip is the only place where the button's SQL clause is kept, and
                        ' toolStripButton_Click reads it back into `filtro`.
                        .ToolTipText = perfil.Value
                        .Checked = False
                        ' CheckOnClick lets the button show as pressed; toolStripButton_Click
                        ' unchecks all the others so that only one profile looks active.
                        .CheckOnClick = True
                        .Font = mudafonte
                    End With
                    ' Every profile button shares this one handler, which finds the clicked button
                    ' through the sender.
                    AddHandler toolBtn_status.Click, AddressOf toolStripButton_Click
                    Me.tspFiltros.Items.Add(toolBtn_status)
                End If

            Next

            'Clica no Filtro "Parcelamentos em Aberto"
            For Each ItemToolStrip As ToolStripItem In Me.tspFiltros.Items
                If TypeOf ItemToolStrip Is ToolStripButton Then
                    Dim ToolBtnStrip As ToolStripButton = DirectCast(ItemToolStrip, ToolStripButton)
                    ' Matched by caption, so renaming this dictionary key without changing the
                    ' string here leaves the grid empty on opening.
                    If ToolBtnStrip.Text = "Parcelamentos em Aberto" Then
                        ' PerformClick runs toolStripButton_Click, which sets `filtro` and runs
                        ' the first search.
                        ToolBtnStrip.PerformClick()
                    End If
                End If
            Next

        Catch ex As Exception
            ' A failure while building the buttons is only reported, so the form may still open
            ' with a partial toolbar and no data.
            MessageBox.Show("Erro ao gerar Filtros" & vbNewLine & ex.Message, strTituloMensagem, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Click do botao dos filtros de perfil
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub toolStripButton_Click(sender As Object, e As EventArgs)
        Dim toolbtnclick As ToolStripButton, toolbtnItem As ToolStripItem

        'Desmarca outros itens do Toolstrip
        If TypeOf sender Is ToolStripButton Then
            ' Only ToolStripButton senders are handled; anything else leaves both the filter and
            ' the grid as they were.
            toolbtnclick = DirectCast(sender, ToolStripButton)
            For Each toolbtnItem In Me.tspFiltros.Items
                ' Reference comparison keeps the clicked button's own state as CheckOnClick left
                ' it. Clicking an already pressed button therefore unchecks it, yet the search
                ' below still runs with its clause.
                If TypeOf toolbtnItem Is ToolStripButton AndAlso Not toolbtnItem Is toolbtnclick Then
                    Dim toolBtn As ToolStripButton = DirectCast(toolbtnItem, ToolStripButton)
                    toolBtn.Checked = False
                End If
            Next

            ' Stores the clause in the shared field read by BuscaParcelamentos, so later searches
            ' from the text box or the Pesquisar button keep this profile.
            filtro = toolbtnclick.ToolTipText
            BuscaParcelamentos()
        End If
    End Sub

    ''' <summary>
    ''' Criterios de pesquisa no banco - preenchidos pelo click dos botoes 
    ''' de filtro de perfil
    ''' </summary>
    ''' <remarks></remarks>
    Private filtro As String = ""

    ''' <summary>
    ''' Pega conteudo do TxtBox txtFiltro_Pesquisa e monta um Like()
    ''' para várias colunas (lista passada como parâmetro)
    ''' </summary>
    ''' <param name="colunas_filtro"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function MontaFiltroCampos(colunas_filtro) As String
        ' Builds a condition of the form (col1 LIKE … OR col2 LIKE …) for each "|"-separated term
        ' and joins the groups with OR. For example, "ana|123" with columns a and b gives "(a
        ' LIKE('%ana%') OR b LIKE('%ana%')) OR (a LIKE('%123%') OR b LIKE('%123%')) ".
        Dim strFiltro As String = ""
        Dim strValor As String = txtFiltro_Pesquisa.Text
        ' The text passes through SetStringMySql before it is split and placed inside the quoted
        ' LIKE patterns.
        strValor = SetStringMySql(strValor, False)
        Dim arrValor As String() = Split(strValor, "|")
        For Each linha In arrValor
            strFiltro += "("
            For Each campo As String In colunas_filtro
                ' A blank term gives LIKE('%%'), which any non-NULL value matches, so an empty
                ' search box excludes only rows in which every listed column is NULL.
                strFiltro += campo & " LIKE('%" & linha & "%') OR "
            Next
            ' Removing the last four characters strips the trailing " OR " left by the inner loop
            ' before the group is closed.
            strFiltro = Strings.Left(strFiltro, strFiltro.Length - 4) & ") OR "
        Next
        ' Strips the final " OR " between groups; the result is appended after "WHERE 1 = 1 AND"
        ' without outer parentheses.
        strFiltro = Strings.Left(strFiltro, strFiltro.Length - 4) & " "
        Return strFiltro
    End Function

    ''' <summary>
    ''' Alinha Colunas da Grid principal 
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub Alinha_Colunas_Grid()
        ' Columns are looked up by the SELECT aliases in BuscaParcelamentos, so an alias renamed
        ' there must be renamed here too. A missing name yields no column, and the resulting
        ' exception surfaces through BuscaParcelamentos' message box.
        With dgvParcelamentos
            .Columns("Código Parcelamento").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns("Protocolo").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("Sub Protocolo").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("Identificador").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("Consumidor").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Columns("CPF/CNPJ").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("Valor Contrato").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns("Valor Parcelado").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns("Valor de Entrada").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns("Qtd de Parcelas").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns("Tipo Parcelamento").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Columns("Data Solicitação").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("Data Conclusão").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("Data Reprovação").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("Situação OS.").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("Situação Sub OS.").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("Situação UC").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("Qtd. Parc. Vencidas").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns("Qtd. Parc. a Vencer").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        End With
    End Sub

    ''' <summary>
    ''' Atualiza status do Parcelamento e da OS
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub Atualiza_Status()
        ' On Error Resume Next makes any failing statement, such as a missing column or image
        ' index, pass on to the next statement, so one bad row does not stop the loop.
        On Error Resume Next
        Dim strValor As String = "",
            situacao_os As String = "",
            situacao_os_sub As String = ""
        Dim qtd_parc_vencidas As Integer = 0,
            qtd_parc_nao_vencidas As Integer = 0

        With dgvParcelamentos
            ' Columns 0 to 2 are the S, P and V icon columns, because they are the first three
            ' items of the SELECT; freezing them keeps them visible while scrolling sideways.
            .Columns(0).Frozen = True
            .Columns(1).Frozen = True
            .Columns(2).Frozen = True
        End With

        For Each linha As DataGridViewRow In dgvParcelamentos.Rows

            ' Only rows currently on screen whose S cell is still empty are processed. Each row is
            ' therefore filled once as it scrolls into view, and a new search, which rebuilds the
            ' grid, makes them be filled again.
            If linha.Displayed AndAlso Not linha.IsNewRow AndAlso String.IsNullOrEmpty(Convert.ToString(linha.Cells("S").Value)) Then

                situacao_os = IIf(String.IsNullOrEmpty(Convert.ToString(linha.Cells("Situação OS.").Value)), "", Convert.ToString(linha.Cells("Situação OS.").Value))
                situacao_os_sub = IIf(String.IsNullOrEmpty(Convert.ToString(linha.Cells("Situação Sub OS.").Value)), "", Convert.ToString(linha.Cells("Situação Sub OS.").Value))
                ' The order of the checks matters: the OS status is tested before the sub-status,
                ' so a "Reprovada" sub-status is shown only when the OS is neither "Incluída" nor
                ' "Cancelamento".
                If situacao_os = "Incluída" Then 'OS - incluída
                    linha.Cells("S").Value = imglistStatus.Images(7)
                    linha.Cells("S").ToolTipText = "Ordem de Serviço Incluída"
                Else
                    ' An empty status means no matching OS row was joined, which includes every
                    ' row from the sistema_antigo tables; it shares an image with "Incluída" and
                    ' differs only in tooltip.
                    If situacao_os = "" Then ' Sistema Antigo
                        linha.Cells("S").Value = imglistStatus.Images(7)
                        linha.Cells("S").ToolTipText = "Sistema Antigo"
                    Else
                        If situacao_os = "Cancelamento" Then 'OS - cancelada
                            linha.Cells("S").Value = imglistStatus.Images(5)
                            linha.Cells("S").ToolTipText = "Ordem de Serviço Cancelada"
                        Else
                            If situacao_os_sub = "Reprovada" Then 'OS - reprovada
                                linha.Cells("S").Value = imglistStatus.Images(0)
                                linha.Cells("S").ToolTipText = "Ordem de Serviço Reprovada"
                            Else
                                linha.Cells("S").Value = imglistStatus.Images(2)
                                linha.Cells("S").ToolTipText = "Ordem de Serviço Aprovada"
                            End If
                        End If
                    End If
                End If

                'Parcelas vencidas e não vencidas - Sistema antigo e novo
                strValor = IIf(String.IsNullOrEmpty(Convert.ToString(linha.Cells("Qtd. Parc. Vencidas").Value)), "", Convert.ToString(linha.Cells("Qtd. Parc. Vencidas").Value))
                ' A non-numeric or blank count becomes 0. A numeric string is converted to Integer
                ' by the assignment.
                qtd_parc_vencidas = IIf(IsNumeric(strValor), strValor, 0)
                strValor = IIf(String.IsNullOrEmpty(Convert.ToString(linha.Cells("Qtd. Parc. a Vencer").Value)), "", Convert.ToString(linha.Cells("Qtd. Parc. a Vencer").Value))
                qtd_parc_nao_vencidas = IIf(IsNumeric(strValor), strValor, 0)

                ' Worked case: 0 overdue and 3 upcoming gives P "em aberto" and V "a vencer",
                ' while 2 overdue gives V "vencidas" whatever the upcoming count is. Both at 0
                ' give the closed and all-paid tooltips.
                If (qtd_parc_vencidas + qtd_parc_nao_vencidas) > 0 Then
                    linha.Cells("P").Value = imglistStatus.Images(1)
                    linha.Cells("P").ToolTipText = "Parcelamento em aberto"
                Else
                    linha.Cells("P").Value = imglistStatus.Images(2)
                    linha.Cells("P").ToolTipText = "Parcelamento encerrado"
                End If

                If qtd_parc_vencidas > 0 Then
                    linha.Cells("V").Value = imglistStatus.Images(0)
                    linha.Cells("V").ToolTipText = "Há parcelas vencidas"
                Else
                    If qtd_parc_nao_vencidas > 0 Then
                        linha.Cells("V").Value = imglistStatus.Images(6)
                        linha.Cells("V").ToolTipText = "Há parcelas a vencer"
                    Else
                        linha.Cells("V").Value = imglistStatus.Images(2)
                        linha.Cells("V").ToolTipText = "Todas as Parcelas Pagas"
                    End If
                End If

            End If
            ' Called on every row, including skipped ones, so the window keeps processing messages
            ' during a long pass.
            Application.DoEvents()
        Next
    End Sub

    ''' <summary>
    ''' Atualização de status das Ordens de Serviço no momento que a tela esteja ativa
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    <DebuggerStepThrough>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        ' Icons are refreshed only while this form is the application's active form, so the pass
        ' does not run while another form is active.
        If GetActiveWindow() = Me.Handle Then Atualiza_Status()
    End Sub

#End Region

#Region "Busca e Pesquisa"

    ''' <summary>
    ''' Busca/Carrega Grid Principal
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub BuscaParcelamentos()
        ' The wait form is owned by this one and is closed in Finally whether the query succeeds
        ' or fails.
        Dim frmAguarde As New frmAguarde()
        frmAguarde.Show(Me)
        Dim strSQL As String = ""
        Dim tabela As String = ""
        Dim tabela_det As String = ""
        ' The table pair is chosen from the text of the current profile clause: only the "Sistema
        ' Antigo" clauses contain "SA-".
        If filtro.Contains("SA-") Then
            tabela = "sistema_antigo_parcelamento"
            tabela_det = "sistema_antigo_parcelamento_det"
        Else
            tabela = "os_parcela"
            tabela_det = "os_parcela_det"
        End If
        Try
            ' The same img_ctrl value is returned three times, as S, P and V, to create the icon
            ' columns that Atualiza_Status later fills.
            strSQL &= " SELECT `parcelamento_fatd`.`img_ctrl` AS `S`" & vbNewLine
            strSQL &= " 	 , `parcelamento_fatd`.`img_ctrl` AS `P`" & vbNewLine
            strSQL &= "      , `parcelamento_fatd`.`img_ctrl` AS `V`" & vbNewLine
            strSQL &= "      , `parcelamento_fatd`.`id` AS `Código Parcelamento`" & vbNewLine
            strSQL &= "      , `parcelamento_fatd`.`protocolo` AS `Protocolo`" & vbNewLine
            strSQL &= "      , `parcelamento_fatd`.`sub_protocolo` AS `Sub Protocolo`" & vbNewLine
            strSQL &= "      , `parcelamento_fatd`.`zlc` AS `Identificador`" & vbNewLine
            strSQL &= "      , `parcelamento_fatd`.`nome` AS `Consumidor`" & vbNewLine
            strSQL &= " 	 , `consumidor`.`cpf_cnpj` AS `CPF/CNPJ`" & vbNewLine
            ' FORMAT with the 'pt_BR' locale returns text, so these value columns hold formatted
            ' strings rather than numbers in the grid.
            strSQL &= "      , FORMAT(`parcelamento_fatd`.`valor_total_divida`, 2, 'pt_BR') AS `Valor Contrato`" & vbNewLine
            strSQL &= "      , FORMAT(`parcelamento_fatd`.`valor_parcelado`   , 2, 'pt_BR') AS `Valor Parcelado`" & vbNewLine
            strSQL &= "      , FORMAT(`parcelamento_fatd`.`valor_entrada`     , 2, 'pt_BR') AS `Valor de Entrada`" & vbNewLine
            strSQL &= "      , `parcelamento_fatd`.`quantidade_parcelas` AS `Qtd de Parcelas`" & vbNewLine
            strSQL &= "      , (CASE WHEN `parcelamento_fatd`.`tipo_parcela` = 'F' THEN 'Fatura' ELSE 'Cartão' END) `Tipo Parcelamento`" & vbNewLine
            strSQL &= "      , `os`.`data`            AS `Data Solicitação`" & vbNewLine
            strSQL &= "      , `os`.`data_conclusao`  AS `Data Conclusão`" & vbNewLine
            strSQL &= "      , `os`.`data_reprovacao` AS `Data Reprovação`" & vbNewLine
            strSQL &= "      , `os`.`status` AS `Situação OS.`" & vbNewLine
            strSQL &= "      , `os`.`status_sub` AS `Situação Sub OS.`" & vbNewLine
            strSQL &= "      , (CASE WHEN `uc`.`situacao` = 'L' THEN 'Ligado' WHEN `uc`.`situacao` = 'C' THEN 'Cortado' WHEN `uc`.`situacao` = 'D' THEN 'Desligado' ELSE 'Inativo' END)  AS `Situação UC`" & vbNewLine & vbNewLine

            ' Counts installments with no payment date whose billing reference falls in a month
            ' before the current one (earlier than the first day of this month), which the screen
            ' treats as overdue.
            strSQL &= "      , (SELECT COUNT(*)" & vbNewLine
            strSQL &= " 	    FROM `" & strBD_MelreLia & "`.`" & tabela_det & "`" & vbNewLine
            strSQL &= "         LEFT JOIN `" & strBD_Faturamento & "`.`parcelamento` ON `" & tabela_det & "`.`id_parcela` = `parcelamento`.`id_parcela` AND `" & tabela_det & "`.`numero_parcela` = `parcelamento`.`numero_parcela`" & vbNewLine
            strSQL &= "         WHERE `" & tabela_det & "`.`id_parcela` = `parcelamento_fatd`.`id`" & vbNewLine
            strSQL &= "           AND `" & tabela_det & "`.`data_pagamento` IS NULL" & vbNewLine
            strSQL &= "           AND `parcelamento`.`flg` IN ('')" & vbNewLine
            strSQL &= "           AND `anomes_fat` IS NULL" & vbNewLine
            strSQL &= "           AND `" & tabela_det & "`.`data_referencia_faturamento` < DATE_FORMAT(NOW(), '%Y-%m-01')) AS `Qtd. Parc. Vencidas`" & vbNewLine & vbNewLine

            ' Same conditions as the overdue count, except that the billing reference must be on
            ' or after the first day of the current month, so each unpaid installment lands in
            ' exactly one of the two counts.
            strSQL &= " 	 , (SELECT COUNT(*)" & vbNewLine
            strSQL &= "         FROM `" & strBD_MelreLia & "`.`" & tabela_det & "`" & vbNewLine
            strSQL &= "         LEFT JOIN `" & strBD_Faturamento & "`.`parcelamento` ON `" & tabela_det & "`.`id_parcela` = `parcelamento`.`id_parcela` AND `" & tabela_det & "`.`numero_parcela` = `parcelamento`.`numero_parcela`" & vbNewLine
            strSQL &= "         WHERE `" & tabela_det & "`.`id_parcela` = `parcelamento_fatd`.`id`" & vbNewLine
            strSQL &= "           AND `" & tabela_det & "`.`data_pagamento` IS NULL" & vbNewLine
            strSQL &= "           AND `parcelamento`.`flg` IN ('')" & vbNewLine
            strSQL &= "           AND `anomes_fat` IS NULL" & vbNewLine
            strSQL &= "           AND `" & tabela_det & "`.`data_referencia_faturamento` >= DATE_FORMAT(NOW(), '%Y-%m-01')) AS `Qtd. Parc. a Vencer`" & vbNewLine & vbNewLine

            strSQL &= " FROM `" & strBD_MelreLia & "`.`" & tabela & "` AS `parcelamento_fatd`" & vbNewLine
            ' The OS join also requires this fixed commercial classification. Without a match, the
            ' OS columns come back NULL, which Atualiza_Status shows as "Sistema Antigo".
            strSQL &= " LEFT JOIN `" & strBD_MelreLia & "`.`os` ON `os`.`id` = `parcelamento_fatd`.`protocolo` AND `os`.`id_sub` = `parcelamento_fatd`.`sub_protocolo` AND `os`.`id_class_comercial` = '30.12.09'" & vbNewLine
            strSQL &= " LEFT JOIN `" & strBD_MelreLia & "`.`uc` ON `uc`.`id` = `parcelamento_fatd`.`id_uc`" & vbNewLine
            strSQL &= " LEFT JOIN `" & strBD_MelreLia & "`.`consumidor` ON `consumidor`.`id` = `uc`.`id_consumidor`" & vbNewLine
            ' "1 = 1" lets the text-search condition be appended with a plain AND.
            strSQL &= " WHERE 1 = 1" & vbNewLine
            strSQL &= "   AND " & MontaFiltroCampos(colunas_para_filtrar) & vbNewLine
            strSQL &= filtro
            ' Clearing the columns first lets FillDataGrid build them from the new result, and the
            ' alignment step needs those columns to exist.
            dgvParcelamentos.Columns.Clear()
            FillDataGrid(strSQL, dgvParcelamentos)
            Alinha_Colunas_Grid()
        Catch ex As Exception
            MessageBox.Show("Erro: " & ex.Message, strTituloMensagem, MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            frmAguarde.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Click do botao pesquisar
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub Btn_Pesquisar_Click(sender As Object, e As EventArgs) Handles btn_Pesquisar.Click
        ' Searches with the current text and keeps the profile clause already held in `filtro`.
        BuscaParcelamentos()
    End Sub

    ''' <summary>
    ''' Enter na caixa de Pesquisa aciona busca
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub txtFiltro_Pesquisa_KeyDown(sender As Object, e As KeyEventArgs) Handles txtFiltro_Pesquisa.KeyDown
        ' Enter runs the same search as the Pesquisar button.
        If e.KeyCode = Keys.Enter Then BuscaParcelamentos()
    End Sub

    ''' <summary>
    ''' Click do botao fechar
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btn_Fechar_Click(sender As Object, e As EventArgs) Handles btn_Fechar.Click
        Me.Close()
    End Sub

#End Region

#Region "Ações click Grid"

    ''' <summary>
    ''' Acessar tela de parcelamento por duplo click
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub dgvParcelamentos_DoubleClick(sender As Object, e As EventArgs) Handles dgvParcelamentos.DoubleClick
        ' An empty grid makes the double-click do nothing, with no message.
        If dgvParcelamentos.Rows.Count > 0 Then
            If dgvParcelamentos.SelectedRows.Count > 0 Then
                ' Values come from the current row, not from the selection that was checked above.
                ' They are passed as strings, together with the literal "BuscaParcelamentos", to
                ' the form that is opened.
                Dim protocolo As Object = dgvParcelamentos("Protocolo", dgvParcelamentos.CurrentRow.Index).Value
                Dim sub_protocolo As Object = dgvParcelamentos("Sub Protocolo", dgvParcelamentos.CurrentRow.Index).Value
                Dim id_parcelamento As Object = dgvParcelamentos("Código Parcelamento", dgvParcelamentos.CurrentRow.Index).Value
                Dim frmBaixaParcelamento As New frmBaixaParcelamento(CStr(protocolo), CStr(sub_protocolo), CStr(id_parcelamento), "BuscaParcelamentos")
                ' Opened without blocking and owned by this form, so the list stays usable while
                ' it is open.
                frmBaixaParcelamento.Show(Me)
            Else
                MessageBox.Show("Selecione um parcelamento!", strTituloMensagem, MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        End If
    End Sub

#End Region

End Class

' Lists installment agreements from the database in a grid and lets the user open one for
' settlement. The list can be narrowed by free-text words, one status choice from a check list and
' an optional date range. Loading the form sets the date range to the current month by the
' database clock, builds the status list with "Cartão em aberto" checked, and then runs Pesquisar.
' Pesquisar joins the SQL from GetFiltrosCampoPesquisa and GetFiltrosCampoFiltros, fills
' dtgResultado and aligns its columns by alias name. A timer then calls PintaPrazos while this
' form is active, and it replaces the S, P and V cells of visible rows with status icons.
Imports Modulos.classPrincipal
Imports Apoio.UI

Public Class frmControleParcelamento

    ''' <summary>
    ''' Each entry becomes one LIKE test per search word. The table prefixes must name tables that
    ''' appear in Pesquisar's FROM clause (os_parcela, os, uc, consumidor), or the query fails.
    ''' </summary>
    Private istrColunasFiltro() As String = New String() {"os_parcela.id", "os_parcela.protocolo", "os_parcela.id_uc", "os_parcela.zlc", "os_parcela.nome", "os_parcela.valor_total_divida", "os_parcela.valor_parcelado", "os_parcela.valor_entrada", "os_parcela.quantidade_parcelas", "os_parcela.tipo_parcela", "os.data", "os.data_conclusao", "os.data_reprovacao", "uc.cpf_cnpj", "consumidor.cpf_cnpj"}

#Region "Métodos de Formularios"

    Private Sub frmControleParcelamento_Activated(sender As Object, e As System.EventArgs) Handles Me.Activated
        ' Runs on every activation, so the search box regains focus whenever the user returns to
        ' this form.
        txtCriterios.Select()
    End Sub

    Private Sub frmControleParcelamento_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The form must be shown with an owner. Owner is read here and again on close, and a
        ' Nothing owner throws.
        Me.Icon = Me.Owner.Icon
        Me.WindowState = FormWindowState.Maximized

        ' Dates and filter items must exist before Pesquisar, because it reads dtp_Inicio,
        ' dtp_Termino and the checked state of lvFiltro.
        InicializaDatas()
        MontarFiltroOS()
        Me.Pesquisar()
        txtCriterios.Focus()
        txtCriterios.SelectAll()
    End Sub

    Private Sub frmControleProjeto_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Puts the owning form back in front once this one closes.
        Me.Owner.BringToFront()


        MyBase.Dispose()
    End Sub
#End Region

#Region "Métodos de controles"

    Private Sub tsbPesquisa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbPesquisa.Click
        Pesquisar()
    End Sub

    Private Sub tsbLimparPesquisa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbLimparPesquisa.Click

        ' Clears the words, the date filter and the grid, and resets the dates to the current
        ' month. The checked status item is left as it is.
        txtCriterios.Clear()
        chkFiltrarData.Checked = False
        dtgResultado.DataSource = Nothing
        InicializaDatas()

    End Sub

    Private Sub tsbFechar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbFechar.Click
        Me.Close()
    End Sub

    Private Sub txtCriterios_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCriterios.KeyDown

        ' Enter in the criteria box runs the same search as the toolbar button.
        If e.KeyCode = Keys.Enter Then
            Pesquisar()
        End If
    End Sub

    Private Sub chkFiltrarData_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkFiltrarData.CheckedChanged
        ' The date controls are only enabled when the box is checked. Pesquisar checks
        ' chkFiltrarData on its own, so values left in disabled pickers are ignored.
        gbx_Filtro_Data.Enabled = chkFiltrarData.Checked
    End Sub

    Private Sub tsbBaixar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbBaixar.Click

        ' Does nothing on an empty grid and warns when no row is selected. The values passed come
        ' from CurrentRow.
        If dtgResultado.Rows.Count > 0 Then
            If dtgResultado.SelectedRows.Count > 0 Then
                Dim objfrmBaixa As frmBaixaParcelamento
                ' The column names are the SQL aliases from Pesquisar, so renaming an alias there
                ' breaks this lookup.
                objfrmBaixa = New frmBaixaParcelamento(dtgResultado.Item("Protocolo", dtgResultado.CurrentRow.Index).Value, dtgResultado.Item("Sub.", dtgResultado.CurrentRow.Index).Value, dtgResultado.Item("Código Parcela", dtgResultado.CurrentRow.Index).Value, "Pesquisar")
                objfrmBaixa.Show(Me)
            Else
                MessageBox.Show("Selecione um parcelamento!", strTituloMensagem, MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        End If

    End Sub

    ''' <summary>
    ''' ItemCheck fires before the new state is applied, so e.CurrentValue is the old state. When an
    ''' unchecked item is being checked while another is already checked, every other item is
    ''' cleared, which keeps at most one status filter active. Unchecking the only checked item
    ''' leaves none, and then no status clause is added.
    ''' </summary>
    Private Sub lvFiltro_ItemCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs) Handles lvFiltro.ItemCheck
        ' se item selecionado
        If lvFiltro.CheckedItems.Count > 0 Then
            ' se tiver algum desmarcado
            If e.CurrentValue = CheckState.Unchecked Then
                For Each lvIitem As ListViewItem In lvFiltro.Items
                    If lvIitem.Index <> e.Index Then
                        lvIitem.Checked = False
                    End If
                Next
            End If
        End If
    End Sub

    ''' <summary>
    ''' Clicking an item's text also checks it, and that goes through the ItemCheck handler above,
    ''' so the others are cleared.
    ''' </summary>
    Private Sub lvFiltro_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvFiltro.SelectedIndexChanged
        Dim objItensSel As ListView.SelectedListViewItemCollection
        objItensSel = lvFiltro.SelectedItems
        For Each item As ListViewItem In objItensSel
            item.Checked = True
        Next
    End Sub

    Private Sub dtgResultado_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtgResultado.DoubleClick
        ' Double-clicking the grid goes through the button, so the same empty-grid and selection
        ' checks apply.
        tsbBaixar.PerformClick()
    End Sub

#End Region

#Region "Métodos Internos"

    Private Sub InicializaDatas()

        ' Uses the database server's clock rather than the local one, so the default range follows
        ' the server's month.
        Dim dteDataBanco As Date = Modulos.classPrincipal.GetDataHoraMySQL()

        dtp_Inicio.Value = DateSerial(dteDataBanco.Year, dteDataBanco.Month, 1)
        ' The 1st of the month plus one month minus one day gives the last day of the month, for
        ' example the 29th for a February in a leap year.
        dtp_Termino.Value = dtp_Inicio.Value.AddMonths(1).AddDays(-1)

    End Sub

    Private Sub MontarFiltroOS()

        ' These texts must match the Case labels in GetFiltrosCampoFiltros exactly. An item whose
        ' text has no matching Case adds no clause.
        lvFiltro.Items.Add("Todas cartão")
        lvFiltro.Items.Add("Todas faturamento")
        lvFiltro.Items.Add("Cartão em aberto")
        lvFiltro.Items.Add("Cartão encerradas")
        lvFiltro.Items.Add("Fatur. em aberto")
        lvFiltro.Items.Add("Fatur. encerradas")
        lvFiltro.Items.Add("Reprovadas")

        For Each item As ListViewItem In lvFiltro.Items
            ' Only "Cartão em aberto" starts checked, so the first search lists open card
            ' installment plans only.
            If item.Text = "Cartão em aberto" Then
                item.Checked = True
            Else
                item.Checked = False
            End If
        Next

    End Sub

#End Region

#Region "Métodos de Banco de Dados"

    ''' <summary>
    ''' Builds and runs the listing query. The wait form is closed in Finally, so it goes away on
    ''' success and on error alike.
    ''' </summary>
    Sub Pesquisar()

        'instancia o formulário de aguarde
        Dim objfrmAguarde As New frmAguarde
        'exibe o formulário
        objfrmAguarde.Show(Me)

        'define comando SQL
        Dim strQuery As String = ""

        Try

            ' The first day of this month, taken from the database clock, is the cut-off between
            ' overdue and not-yet-due unpaid installments in both subqueries.
            Dim dteDataBanco As Date = GetDataHoraMySQL()

            ' S, P and V repeat img_ctrl as placeholder columns that PintaPrazos later overwrites
            ' with icons. Money is formatted as pt_BR text, so those columns hold strings, not
            ' numbers. Unpaid detail rows referenced before the cut-off count as "Qtd. Vencidas",
            ' and those on or after it count as "Qtd. A Vencer". In MySQL, LEFT JOIN binds tighter
            ' than the comma joins, so its ON can only see uc. uc must stay the last table before
            ' it. The WHERE ends in "AND ", followed by the word groups and then the status
            ' clauses, which begin with "AND".
            strQuery = "" _
                & "SELECT " _
                & "       `os_parcela`.`img_ctrl` `S` " _
                & "     , `os_parcela`.`img_ctrl` `P` " _
                & "     , `os_parcela`.`img_ctrl` `V` " _
                & "     , `os_parcela`.`id` 'Código Parcela'" _
                & "     , `os_parcela`.`protocolo` 'Protocolo'" _
                & "     , `os_parcela`.`sub_protocolo` 'Sub.'" _
                & "     , `os_parcela`.`id_uc` 'Código U.C.'" _
                & "     , `os_parcela`.`zlc` 'Identificador'" _
                & "     , `os_parcela`.`nome` 'Nome'" _
                & "     , FORMAT(`os_parcela`.`valor_total_divida`, 2, 'pt_BR') 'Vlr.Tot.Dívida'" _
                & "     , FORMAT(`os_parcela`.`valor_parcelado`, 2, 'pt_BR') 'Vlr.Parc.'" _
                & "     , FORMAT(`os_parcela`.`valor_entrada`, 2, 'pt_BR') 'Vlr.Entrada'" _
                & "     , `os_parcela`.`quantidade_parcelas` 'Qtd.Parc.'" _
                & "     , (CASE WHEN `os_parcela`.`tipo_parcela` = 'F' THEN 'Fatura' ELSE 'Cartão' END) 'Tipo'" _
                & "     , `os`.`data` 'Dt.Solicitação'" _
                & "     , `os`.`data_conclusao` 'Dt.Conclusão'" _
                & "     , `os`.`data_reprovacao` 'Dt.Reprovação'" _
                & "     , `os`.`status` 'Sit.O.S.'" _
                & "     , `os`.`status_sub` 'Sub.Sit.O.S.'" _
                & "     , (CASE WHEN `uc`.`situacao` = 'L' THEN 'Ligado' WHEN `uc`.`situacao` = 'C' THEN 'Suspenso' ELSE 'Desligado' END)  'Sit.U.C.'" _
                & "     , `uc`.`cpf_cnpj` 'Cpf/Cnpj U.C.'" _
                & "     , `consumidor`.`cpf_cnpj` 'Cpf/Cnpj Consumidor'" _
                & "     , (SELECT COUNT(*) FROM `os_parcela_det`" _
                & "          WHERE `os_parcela_det`.`id_parcela` = `os_parcela`.`id` " _
                & "           AND `os_parcela_det`.`data_pagamento` IS NULL" _
                & "           AND `os_parcela_det`.`data_referencia_faturamento` < '" & Format(CDate("01/" & Format(dteDataBanco, "MM/yyyy")), "yyyy-MM-dd") & "'" _
                & "       ) 'Qtd. Vencidas'" _
                & "     , (SELECT COUNT(*) FROM `os_parcela_det`" _
                & "          WHERE `os_parcela_det`.`id_parcela` = `os_parcela`.`id` " _
                & "           AND `os_parcela_det`.`data_pagamento` IS NULL" _
                & "           AND `os_parcela_det`.`data_referencia_faturamento` >= '" & Format(CDate("01/" & Format(dteDataBanco, "MM/yyyy")), "yyyy-MM-dd") & "'" _
                & "       ) 'Qtd. A Vencer' " _
                & " FROM `os_parcela`, `os`, `uc` " _
                & " LEFT JOIN `consumidor` ON(`consumidor`.`id` = `uc`.`id_consumidor`) " _
                & "WHERE `os`.`id` = `os_parcela`.`protocolo` " _
                & "  AND `os`.`id_sub` = `os_parcela`.`sub_protocolo` " _
                & "  AND `os`.`id_class_comercial` = '30.12.09' " _
                & "  AND `uc`.`id` = `os_parcela`.`id_uc` " _
                & "  AND " & GetFiltrosCampoPesquisa(istrColunasFiltro) & GetFiltrosCampoFiltros()

            ' Appended after the status clauses. The range runs from 00:00:00 on the start day to
            ' 23:59:59 on the end day, so both chosen days are included in full. Neither clause is
            ' added if neither radio button is checked.
            If chkFiltrarData.Checked Then
                If rbDataSolicitacao.Checked Then
                    strQuery &= IIf(strQuery.Trim <> "", vbCrLf, "") _
                        & " AND `os`.`data` BETWEEN '" & Format(dtp_Inicio.Value, "yyyy-MM-dd") & " 00:00:00' AND '" & Format(dtp_Termino.Value, "yyyy-MM-dd") & " 23:59:59' "
                ElseIf rbDataConclusao.Checked Then
                    strQuery &= IIf(strQuery.Trim <> "", vbCrLf, "") _
                        & " AND `os`.`data_conclusao` BETWEEN '" & Format(dtp_Inicio.Value, "yyyy-MM-dd") & " 00:00:00' AND '" & Format(dtp_Termino.Value, "yyyy-MM-dd") & " 23:59:59' "
                End If
            End If

            ' Alinhamento_Colunas looks columns up by their alias names. If a name is absent, it
            ' throws and the error is reported by the Catch below.
            dtgResultado.Columns.Clear()
            Modulos.classMySQL.FillDataGrid(strQuery, dtgResultado)

            Alinhamento_Colunas()

        Catch ex As Exception
            MessageBox.Show("Erro: " & ex.Message, strTituloMensagem, MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            'fecha formulario de aguarde
            objfrmAguarde.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Builds one parenthesised OR group per word across all given columns, joined with AND, so
    ''' every word must appear in some column. Example: "ana 12" gives "(c1 LIKE('%ana%') OR … )
    ''' AND(c1 LIKE('%12%') OR … ) ". An empty box splits into one empty word, so LIKE('%%') matches
    ''' any non-null value and, with os_parcela.id always set, matches every row. Repeated spaces
    ''' add similar empty groups.
    ''' </summary>
    Private Function GetFiltrosCampoPesquisa(ByVal astrColunasFiltro) As String

        Dim strFiltros As String = ""

        Dim strCriterio As String = txtCriterios.Text
        ' The text passes through SetStringMySql before it is split, so each word is inserted into
        ' the SQL in that form.
        strCriterio = SetStringMySql(strCriterio, False)
        Dim strPalavras() As String = Split(strCriterio, " ")

        For Each strPalavra As String In strPalavras

            strFiltros &= "("

            For Each strCampo As String In astrColunasFiltro

                strFiltros &= strCampo & " LIKE('%" & strPalavra & "%') OR "

            Next

            ' Removes the trailing " OR " (4 characters) and closes the group, followed by " AND"
            ' (4 characters).
            strFiltros = Strings.Left(strFiltros, strFiltros.Length - 4) & ") AND"

        Next

        ' Removes the " AND" after the last group. Its width must stay equal to the 4
        ' characters cut here.
        strFiltros = Strings.Left(strFiltros, strFiltros.Length - 4) & " "
        ' The trailing space keeps the following "AND" from GetFiltrosCampoFiltros separate from
        ' the last parenthesis.
        Return strFiltros

    End Function

    ''' <summary>
    ''' Each checked item adds a clause that begins with "AND", and the result is appended directly
    ''' after the word groups. With no item checked, the result is an empty string and no status
    ''' restriction applies.
    ''' </summary>
    Private Function GetFiltrosCampoFiltros() As String

        Dim strFiltros As String = ""

        For Each lvIitem As ListViewItem In lvFiltro.Items
            'verifica itens selecionados
            If lvIitem.Checked Then
                'itens selecionados
                Select Case lvIitem.Text
                    Case "Todas cartão"
                        strFiltros &= "AND (`os_parcela`.`tipo_parcela` = 'C') "
                    Case "Todas faturamento"
                        strFiltros &= "AND (`os_parcela`.`tipo_parcela` = 'F') "
                    Case "Cartão em aberto"
                        ' "Em aberto" means at least one unpaid detail row exists. "Encerradas"
                        ' below means at least one paid detail row exists, so a partly paid plan
                        ' matches both.
                        strFiltros &= "AND (`os_parcela`.`tipo_parcela` = 'C' AND (SELECT COUNT(*) FROM `os_parcela_det` WHERE `os_parcela_det`.`id_parcela` = `os_parcela`.`id` AND `os_parcela_det`.`data_pagamento` IS NULL)>0) "
                    Case "Cartão encerradas"
                        strFiltros &= "AND (`os_parcela`.`tipo_parcela` = 'C' AND (SELECT COUNT(*) FROM `os_parcela_det` WHERE `os_parcela_det`.`id_parcela` = `os_parcela`.`id` AND `os_parcela_det`.`data_pagamento` IS NOT NULL)>0) "
                    Case "Fatur. em aberto"
                        strFiltros &= "AND (`os_parcela`.`tipo_parcela` = 'F' AND (SELECT COUNT(*) FROM `os_parcela_det` WHERE `os_parcela_det`.`id_parcela` = `os_parcela`.`id` AND `os_parcela_det`.`data_pagamento` IS NULL)>0) "
                    Case "Fatur. encerradas"
                        strFiltros &= "AND (`os_parcela`.`tipo_parcela` = 'F' AND (SELECT COUNT(*) FROM `os_parcela_det` WHERE `os_parcela_det`.`id_parcela` = `os_parcela`.`id` AND `os_parcela_det`.`data_pagamento` IS NOT NULL)>0) "
                    Case "Reprovadas"
                        ' Unlike the others, this clause has no trailing space. The date clause
                        ' added after it starts with a line break, so the two stay separated.
                        strFiltros &= "AND (`os`.`status_sub` = 'Reprovada')"
                End Select
            End If
        Next

        Return strFiltros

    End Function

    ''' <summary>
    ''' Every name here must match an alias in Pesquisar's SELECT. Codes, amounts and counts go to
    ''' the right, dates and statuses are centred, and text goes to the left.
    ''' </summary>
    Private Sub Alinhamento_Colunas()
        With dtgResultado
            .Columns("Código Parcela").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns("Protocolo").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("Sub.").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("Código U.C.").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns("Identificador").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("Nome").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Columns("Vlr.Tot.Dívida").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns("Vlr.Parc.").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns("Vlr.Entrada").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns("Qtd.Parc.").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns("Tipo").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Columns("Dt.Solicitação").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("Dt.Conclusão").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("Dt.Reprovação").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("Sit.O.S.").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("Sub.Sit.O.S.").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("Sit.U.C.").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("Cpf/Cnpj U.C.").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("Cpf/Cnpj Consumidor").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("Qtd. Vencidas").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns("Qtd. A Vencer").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        End With

    End Sub

    ''' <summary>
    ''' With On Error Resume Next, a failing statement, such as ToString on a cell whose Value is
    ''' Nothing, is skipped and the loop carries on with the next statement.
    ''' </summary>
    Private Sub PintaPrazos()
        On Error Resume Next
        Dim strPrazo As String = ""
        Dim strSit As String = ""
        Dim strSubSit As String = ""
        Dim intVencidas As Integer = 0
        Dim intAVencer As Integer = 0

        With dtgResultado
            ' Freezes the S, P and V icon columns so they stay visible when the grid scrolls
            ' sideways.
            .Columns(0).Frozen = True
            .Columns(1).Frozen = True
            .Columns(2).Frozen = True
        End With

        ' Only displayed rows whose S cell text is still empty are painted. Once S holds an image
        ' its text is no longer empty, so each row is done once, and rows scrolled into view are
        ' filled on later ticks.
        For Each objRow As DataGridViewRow In dtgResultado.Rows
            'carrega somente se estiver visivel
            If objRow.Displayed And String.IsNullOrEmpty(objRow.Cells("S").Value.ToString) Then

                strSit = IIf(String.IsNullOrEmpty(objRow.Cells("Sit.O.S.").Value.ToString), "", objRow.Cells("Sit.O.S.").Value.ToString)
                strSubSit = IIf(String.IsNullOrEmpty(objRow.Cells("Sub.Sit.O.S.").Value.ToString), "", objRow.Cells("Sub.Sit.O.S.").Value.ToString)

                ' "Concluída" with sub-status "Reprovada" gets image 7, and "Concluída" otherwise
                ' gets image 3. Any other status gets image 5. These indices match the legend
                ' drawn in pnlLegendas_Paint.
                Select Case strSit
                    Case Is = "Concluída"
                        If strSubSit = "Reprovada" Then
                            objRow.Cells("S").Value = imglistStatus.Images(7)
                            objRow.Cells("S").ToolTipText = "Ordem de Serviço Reprovada"
                        Else
                            objRow.Cells("S").Value = imglistStatus.Images(3)
                            objRow.Cells("S").ToolTipText = "Ordem de Serviço Aprovada"
                        End If

                    Case Else
                        objRow.Cells("S").Value = imglistStatus.Images(5)
                        objRow.Cells("S").ToolTipText = "Falta Concluir Ordem de Serviço"
                End Select

                strPrazo = IIf(String.IsNullOrEmpty(objRow.Cells("Qtd. Vencidas").Value.ToString), "", objRow.Cells("Qtd. Vencidas").Value.ToString)
                ' An empty or non-numeric count is treated as 0.
                intVencidas = IIf(IsNumeric(strPrazo), strPrazo, 0)

                strPrazo = IIf(String.IsNullOrEmpty(objRow.Cells("Qtd. A Vencer").Value.ToString), "", objRow.Cells("Qtd. A Vencer").Value.ToString)
                intAVencer = IIf(IsNumeric(strPrazo), strPrazo, 0)

                ' Example: 2 overdue and 3 to come gives P image 1 (open) and V image 0 (overdue).
                ' 0 and 3 gives P image 1 and V image 6. 0 and 0 gives P image 3 and V image 2
                ' (all paid).
                If intVencidas + intAVencer > 0 Then
                    objRow.Cells("P").Value = imglistStatus.Images(1)
                    objRow.Cells("P").ToolTipText = "Parcelamento em aberto"
                Else
                    objRow.Cells("P").Value = imglistStatus.Images(3)
                    objRow.Cells("P").ToolTipText = "Parcelamento encerrado"
                End If

                If intVencidas > 0 Then
                    objRow.Cells("V").Value = imglistStatus.Images(0)
                    objRow.Cells("V").ToolTipText = "Há parcelas vencidas"
                Else
                    If intAVencer > 0 Then
                        objRow.Cells("V").Value = imglistStatus.Images(6)
                        objRow.Cells("V").ToolTipText = "Há parcelas a vencer"
                    Else
                        objRow.Cells("V").Value = imglistStatus.Images(2)
                        objRow.Cells("V").ToolTipText = "Todas as Parcelas Pagas"
                    End If
                End If

            End If
            ' Lets pending window messages, such as scrolling and repainting, run between rows
            ' while the loop walks the whole grid.
            Application.DoEvents()
        Next
    End Sub

    ''' <summary>A janela ativa do programa (a da user32 não existe fora do Windows).</summary>
    Private Function GetActiveWindow() As IntPtr
        Return If(Form.ActiveForm Is Nothing, IntPtr.Zero, Form.ActiveForm.Handle)
    End Function
    <DebuggerStepThrough()> _
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        ' Icons are painted only while this form is the application's active form. When another
        ' form is in front, or no form of the application is active, the tick does nothing.
        If GetActiveWindow = Me.Handle Then
            PintaPrazos()
        End If
    End Sub

#End Region

#Region "Formatação de Legendas"

    ''' <summary>
    ''' Draws a three-column legend explaining the S, P and V icons. It uses the same image indices
    ''' and texts that PintaPrazos assigns, so the two must be changed together.
    ''' </summary>
    <DebuggerStepThrough()> _
    Private Sub pnlLegendas_Paint(sender As Object, e As System.Windows.Forms.PaintEventArgs) Handles pnlLegendas.Paint

        ' The fonts are created on every paint and disposed at the end of the handler.
        Dim fontNegrito As New Font("Segoe UI", 8, FontStyle.Bold)
        Dim fontNormal As New Font("Segoe UI", 8, FontStyle.Regular)

        Dim intColuna1 As Integer = 180
        Dim intColuna2 As Integer = intColuna1 + 220
        ' Column 1 starts at x=180, and columns 2 and 3 start 220 px further each, at 400 and 620.
        ' Rows are 20 px apart starting at y=20.
        Dim intColuna3 As Integer = intColuna2 + 220

        Dim intLinha1 As Integer = 20
        Dim intLinha2 As Integer = intLinha1 + 20
        Dim intLinha3 As Integer = intLinha2 + 20
        Dim intLinha4 As Integer = intLinha3 + 20

        ' Clears to the standard control colour first, because every paint redraws the whole
        ' legend.
        e.Graphics.Clear(Color.FromKnownColor(KnownColor.Control))

        'coluna 1

        e.Graphics.DrawString("S", fontNegrito, Brushes.Black, intColuna1, intLinha1 - 15)
        ' Headings sit 15 px above the first row. In each column the icon is drawn at x+10 and its
        ' text at x+25, 2 px lower, to line up with the icon.
        e.Graphics.DrawString("- Situação Ordem de Serviço:", fontNegrito, Brushes.Black, intColuna1 + 10, intLinha1 - 15)
        'ordem de servico falta concluir
        e.Graphics.DrawImage(imglistStatus.Images.Item(5), intColuna1 + 10, intLinha1)
        e.Graphics.DrawString("Falta Concluir Ordem de Serviço", fontNormal, Brushes.Black, intColuna1 + 25, intLinha1 + 2)
        'ordem de servico reprovada
        e.Graphics.DrawImage(imglistStatus.Images.Item(7), intColuna1 + 10, intLinha2)
        e.Graphics.DrawString("Ordem de Serviço Reprovada", fontNormal, Brushes.Black, intColuna1 + 25, intLinha2 + 2)
        'ordem de servico aprovada
        e.Graphics.DrawImage(imglistStatus.Images.Item(3), intColuna1 + 10, intLinha3)
        e.Graphics.DrawString("Ordem de Serviço Aprovada", fontNormal, Brushes.Black, intColuna1 + 25, intLinha3 + 2)

        ' Vertical separator 25 px left of column 2, running from y=0 to y=75 to cover the three
        ' rows.
        e.Graphics.DrawLine(Pens.Black, intColuna2 - 25, intLinha1 - 20, intColuna2 - 25, intLinha1 + 55)

        'coluna 2
        e.Graphics.DrawString("P", fontNegrito, Brushes.Black, intColuna2, intLinha1 - 15)
        e.Graphics.DrawString("- Situação do Parcelamento:", fontNegrito, Brushes.Black, intColuna2 + 10, intLinha1 - 15)
        'legenda parcelamento em aberto
        e.Graphics.DrawImage(imglistStatus.Images.Item(1), intColuna2 + 10, intLinha1)
        ' Column 2 has only two entries, open and closed, matching the two outcomes for P in
        ' PintaPrazos.
        e.Graphics.DrawString("Parcelamento em aberto", fontNormal, Brushes.Black, intColuna2 + 25, intLinha1 + 2)
        'legenda parcelamento encerrado
        e.Graphics.DrawImage(imglistStatus.Images.Item(3), intColuna2 + 10, intLinha2)
        e.Graphics.DrawString("Parcelamento encerrado", fontNormal, Brushes.Black, intColuna2 + 25, intLinha2 + 2)

        ' Same separator placed before column 3, at x=595.
        e.Graphics.DrawLine(Pens.Black, intColuna3 - 25, intLinha1 - 20, intColuna3 - 25, intLinha1 + 55)

        'coluna 3
        e.Graphics.DrawString("V", fontNegrito, Brushes.Black, intColuna3, intLinha1 - 15)
        e.Graphics.DrawString("- Situação das Parcelas:", fontNegrito, Brushes.Black, intColuna3 + 10, intLinha1 - 15)
        'legenda parcelas vencidas
        e.Graphics.DrawImage(imglistStatus.Images.Item(0), intColuna3 + 10, intLinha1)
        ' Overdue (0), to come (6) and all paid (2) follow the order in which PintaPrazos checks
        ' the V cases.
        e.Graphics.DrawString("Há parcelas vencidas", fontNormal, Brushes.Black, intColuna3 + 25, intLinha1 + 2)
        'legenda parcelas a vencer
        e.Graphics.DrawImage(imglistStatus.Images.Item(6), intColuna3 + 10, intLinha2)
        e.Graphics.DrawString("Há parcelas a vencer", fontNormal, Brushes.Black, intColuna3 + 25, intLinha2 + 2)
        'legenda parcelas quitadas
        e.Graphics.DrawImage(imglistStatus.Images.Item(2), intColuna3 + 10, intLinha3)
        e.Graphics.DrawString("Todas as Parcelas Pagas", fontNormal, Brushes.Black, intColuna3 + 25, intLinha3 + 2)
        ' Releases the fonts created at the start of this handler.
        fontNegrito.Dispose()
        fontNormal.Dispose()

    End Sub

#End Region

End Class

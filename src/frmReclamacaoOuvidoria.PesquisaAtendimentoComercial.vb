Imports Modulos.classPrincipal
Imports Modulos.classMySQL

Partial Public Class frmReclamacaoOuvidoria
    Inherits Form

#Region "Interface de Usuário"

#Region "Atributos"

#End Region

#Region "Métodos"

    ''' <summary>
    ''' Builds one SELECT from the shared search fields set by btnLocalizaProtocoloOs_Click (table,
    ''' list and filter columns, optional criterion, grouping, order), fills the grid, relabels its
    ''' columns and shows the elapsed time in the status bar.
    ''' </summary>
    Private Sub PesquisaAtendimentoComercial_Pesquisar(ByVal pCriterios As String, ByRef pDataGridView As DataGridView)
        Dim DataHoraSistema As Date = GetDataHoraMySQL()
        Dim StringSQL As String = ""
        Dim frmAguarde As New Apoio.UI.frmAguarde()
        frmAguarde.Show(iFormulario)

        ' Each criterion word is placed inside a quoted LIKE literal, so backslashes and single
        ' quotes are doubled before splitting.
        pCriterios = Replace(pCriterios, "\", "\\")
        pCriterios = Replace(pCriterios, "'", "''")
        ' Words split on single spaces are ANDed, so every word must match somewhere. Two spaces
        ' in a row, or an empty box, yield an empty word whose LIKE('%%') matches any non-null
        ' value.
        Dim Criterio() As String = Split(pCriterios, " ")
        Dim DataHoraInicio As Date = GetDataHoraMySQL()
        Dim DataHoraTermino As Date = Nothing

        StringSQL = "SELECT "
        For Each strColunasLista As String In i7ColunasLista
            StringSQL &= strColunasLista & ", "
        Next
        ' Drops the trailing ", " left by the loop: "a, b, " becomes "a, b ".
        StringSQL = Microsoft.VisualBasic.Left(StringSQL, StringSQL.Length - 2) & " "

        StringSQL &= "FROM " & i3Tabela & " "

        StringSQL &= "WHERE "
        ' The fixed criterion, when present, is ANDed ahead of the typed words.
        If i4CriterioOpcional <> "" Then
            StringSQL &= i4CriterioOpcional & " AND "
        End If

        For Each strCriterio As String In Criterio
            StringSQL &= "("
            For Each strColunasFiltro As String In i8ColunasFiltro
                StringSQL &= strColunasFiltro & " LIKE('%" & strCriterio & "%') OR "
            Next
            StringSQL = Microsoft.VisualBasic.Left(StringSQL, StringSQL.Length - 4) & ") AND "
        Next
        StringSQL = Microsoft.VisualBasic.Left(StringSQL, StringSQL.Length - 4) & " "

        If i10GroupBy <> "" Then
            StringSQL &= "GROUP BY " & i10GroupBy & " "
        End If

        If i5OrdemListagem <> "" Then
            StringSQL &= "ORDER BY " & i5OrdemListagem & " "
        End If

        ' AjustarColunas runs after the fill and relabels columns by position from i6Colunas, so
        ' the SELECT list order must match i6Colunas row by row.
        pDataGridView.Columns.Clear()
        FillDataGrid(StringSQL, pDataGridView)
        PesquisaAtendimentoComercial_AjustarColunas()

        DataHoraTermino = GetDataHoraMySQL()
        ' The interval comes from two server-clock reads. Its ticks are turned into a Date only
        ' for formatting, so 1.25 s shows as 00:00:01:250. An interval of 24 hours or more wraps,
        ' because HH shows only the hour of the day.
        iBarraEstado_Rotulo(1).Text = "Tempo: " & New Date(DataHoraTermino.Ticks - DataHoraInicio.Ticks).ToString("HH\:mm\:ss\:fff")

        frmAguarde.Close()
        ' Focus moves to the grid only when there is something to select.
        If pDataGridView.RowCount > 0 Then
            pDataGridView.Select()
        End If
    End Sub

    ''' <summary>
    ''' On an empty grid, as at Load, it first creates one column per i6Colunas row. It then sets
    ''' each header and alignment by index. Any exception here is caught and ignored, so the record
    ''' count below is still written.
    ''' </summary>
    Private Sub PesquisaAtendimentoComercial_AjustarColunas()
        Try
            If iGradeDados.Columns.Count = 0 Then
                ' GetUpperBound(0) is the last row index: 13 rows give 0 to 12.
                For i As Integer = 0 To i6Colunas.GetUpperBound(0)
                    iGradeDados.Columns.Add(i6Colunas(i, 0), i6Colunas(i, 0))
                Next
            End If
            ' Length counts both dimensions, so a 13x2 array gives 26 / 2 - 1 = 12.
            For i As Integer = 0 To i6Colunas.Length / 2 - 1
                iGradeDados.Columns(i).HeaderText = i6Colunas(i, 0)
                ' Only "C" (center) and "D" (right) change the alignment. Every other code, such
                ' as "E", is left-aligned.
                iGradeDados.Columns(i).DefaultCellStyle.Alignment = IIf(i6Colunas(i, 1) = "C",
                                                                        DataGridViewContentAlignment.TopCenter,
                                                                        IIf(i6Colunas(i, 1) = "D",
                                                                            DataGridViewContentAlignment.TopRight,
                                                                            DataGridViewContentAlignment.TopLeft))
            Next
        Catch ex As Exception
        End Try
        iBarraEstado_Rotulo(0).Text = iGradeDados.RowCount & " registro(s) encontrado(s)."
    End Sub

#End Region

#Region "Disparadores de Evento"

#Region "Formulário"

    ''' <summary>
    ''' Focus returns to the criteria box every time the search window is activated.
    ''' </summary>
    Private Sub EventoPesquisaAtendimentoComerical_Formulario_Ativado(sender As Object, e As EventArgs)
        iCaixaTexto(0).Select()
    End Sub

    ''' <summary>
    ''' Undoes the owner disable done at Load, brings the owner forward and disposes the search
    ''' window.
    ''' </summary>
    Private Sub EventoPesquisaAtendimentoComerical_Formulario_Fechado(sender As Object, e As FormClosedEventArgs)
        If iFormulario.Owner IsNot Nothing Then
            iFormulario.Owner.Enabled = True
        End If
        iFormulario.Owner.BringToFront()
        iFormulario.Dispose()
    End Sub

    ''' <summary>
    ''' KeyPreview routes Escape here first. The press is only suppressed, and the closing happens
    ''' on key release in the KeyUp handler.
    ''' </summary>
    Private Sub EventoPesquisaAtendimentoComerical_Formulario_TeclaPressionadaBaixo(sender As Object, e As KeyEventArgs)
        If e.KeyCode = Keys.Escape Then
            e.SuppressKeyPress = True
        End If
    End Sub

    Private Sub EventoPesquisaAtendimentoComerical_Formulario_TeclaPressionadaCima(sender As Object, e As KeyEventArgs)
        If e.KeyCode = Keys.Escape Then
            e.SuppressKeyPress = True
            iFormulario.Close()
        End If
    End Sub

#End Region

#Region "Formulário - Carregando"

    ''' <summary>
    ''' Show is not modal, so the owner is disabled here until FormClosed re-enables it. The columns
    ''' are built before any search so the empty grid shows its headers.
    ''' </summary>
    Private Sub EventoPesquisaAtendimentoComerical_Formulario_Carregando(sender As Object, e As EventArgs)
        iFormulario.Icon = iFormulario.Owner.Icon

        iFormulario.Owner.Enabled = False
        PesquisaAtendimentoComercial_AjustarColunas()
    End Sub

#End Region

#Region "Botao de Pesquisa"

    ''' <summary>
    ''' The search uses the current text of the criteria box.
    ''' </summary>
    Private Sub EventoPesquisaAtendimentoComerical_BotaoPesquisa(sender As Object, e As EventArgs)
        PesquisaAtendimentoComercial_Pesquisar(iCaixaTexto(0).Text, iGradeDados)
    End Sub

#End Region

#Region "Caixa de Texto - Iniciar Digitação"

    ''' <summary>
    ''' Enter searches. Down moves into the grid only when it has rows. Escape closes the window.
    ''' </summary>
    Private Sub EventoPesquisaAtendimentoComerical_CaixaTexto_TeclaPressionadaBaixo(sender As Object, e As KeyEventArgs)
        Select Case e.KeyCode
            Case Keys.Enter
                e.SuppressKeyPress = True
                PesquisaAtendimentoComercial_Pesquisar(iCaixaTexto(0).Text, iGradeDados)
            Case Keys.Down
                e.SuppressKeyPress = False
                If iGradeDados.RowCount > 0 Then
                    iGradeDados.Select()
                    iGradeDados.Focus()
                End If
            Case Keys.Escape
                e.SuppressKeyPress = True
                iFormulario.Close()
        End Select
    End Sub

#End Region

#Region "Grade de Dados - Duplo Clique"

    ''' <summary>
    ''' MultiSelect is off, so a single selected row is the only case handled. Cell 0 holds the
    ''' first SELECT column and is converted to UInt64. The window's Name chooses which lookup
    ''' receives it, and the window closes even when no row is selected.
    ''' </summary>
    Private Sub EventoPesquisaAtendimentoComercial_GradeDados_DuploClique(sender As Object, e As EventArgs)
        With iGradeDados
            If .SelectedRows.Count = 1 Then
                If iFormulario.Name = "frmPesquisaSimples_AtendimentosComerciais" Then
                    LocalizarAtendimentoComercial(Convert.ToUInt64(.SelectedRows(0).Cells(0).Value))
                ElseIf iFormulario.Name = "frmPesquisaSimples_Consumidores" Then
                    LocalizarConsumidor(Convert.ToUInt64(.SelectedRows(0).Cells(0).Value))
                End If
            End If
            ' Closed once the grid has finished its double-click: the grid still uses its handle
            ' after raising the event, and closing disposes it.
            iFormulario.BeginInvoke(New MethodInvoker(AddressOf iFormulario.Close))
        End With
    End Sub

#End Region

#Region "Grade de Dados - Pesquisa Sequencial"

    ''' <summary>
    ''' Typing while the grid has focus sends the keys to the criteria box and keeps the caret at
    ''' the end, so the user can keep typing without clicking. For A to Z and D0 to D9 the key code
    ''' equals the uppercase ASCII code: Keys.A is 65, Chr gives "A", and LCase gives "a".
    ''' </summary>
    Private Sub EventoPesquisaAtendimentoComercial_GradeDados_TeclaPressionadaBaixo(sender As Object, e As KeyEventArgs)
        With iCaixaTexto(0)
            Select Case e.KeyCode
                Case Keys.A To Keys.Z, Keys.D0 To Keys.D9
                    .Select()
                    .Text &= LCase(Chr(e.KeyCode))
                    If .Text <> "" Then
                        .SelectionStart = .Text.Length
                    End If
                ' Numeric keypad codes are not the digit characters under Chr, so each one is
                ' mapped by hand.
                Case Keys.NumPad0 To Keys.NumPad9
                    .Select()
                    Select Case e.KeyCode
                        Case Keys.NumPad0
                            .Text &= "0"
                        Case Keys.NumPad1
                            .Text &= "1"
                        Case Keys.NumPad2
                            .Text &= "2"
                        Case Keys.NumPad3
                            .Text &= "3"
                        Case Keys.NumPad4
                            .Text &= "4"
                        Case Keys.NumPad5
                            .Text &= "5"
                        Case Keys.NumPad6
                            .Text &= "6"
                        Case Keys.NumPad7
                            .Text &= "7"
                        Case Keys.NumPad8
                            .Text &= "8"
                        Case Keys.NumPad9
                            .Text &= "9"
                    End Select
                    If .Text <> "" Then
                        .SelectionStart = .Text.Length
                    End If
                Case Keys.Space
                    .Select()
                    .Text &= " "
                    If .Text <> "" Then
                        .SelectionStart = .Text.Length
                    End If
                ' Removes one character from the end, and does nothing on an empty box.
                Case Keys.Back
                    .Select()
                    If .Text <> "" Then
                        .Text = Microsoft.VisualBasic.Left(.Text, .Text.Length - 1)
                        .SelectionStart = .Text.Length
                    End If
                ' Enter runs the same selection logic as a double-click, then closes the window
                ' directly.
                Case Keys.Enter
                    With iGradeDados
                        If .SelectedRows.Count = 1 Then
                            If iFormulario.Name = "frmPesquisaSimples_AtendimentosComerciais" Then
                                LocalizarAtendimentoComercial(Convert.ToUInt64(.SelectedRows(0).Cells(0).Value))
                            ElseIf iFormulario.Name = "frmPesquisaSimples_Consumidores" Then
                                LocalizarConsumidor(Convert.ToUInt64(.SelectedRows(0).Cells(0).Value))
                            End If
                        End If
                    End With
                    e.SuppressKeyPress = True
                    iFormulario.Close()
                ' Escape is only suppressed here, and the form's KeyUp handler closes the window.
                Case Keys.Escape
                    e.SuppressKeyPress = True
            End Select
        End With
    End Sub

#End Region

#End Region

#End Region

End Class

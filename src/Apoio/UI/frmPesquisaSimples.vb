Namespace Global.Apoio.UI

    ''' <summary>
    ''' Pesquisa genérica: lista as colunas p7ColunasLista da tabela p3Tabela que casam com cada palavra
    ''' digitada em alguma das colunas p8ColunasFiltro, e devolve a linha escolhida chamando, pelo nome,
    ''' o método p2MetodoOrigem do formulário p1FormOrigem com as p11QtdeColunasRetorno primeiras colunas.
    ''' </summary>
    Public Class frmPesquisaSimples

        ''' <summary>
        ''' The caller fills the p0–p12 fields before showing the form. Pesquisar builds a
        ''' parameterized query from the typed words, fills the grid and updates the count caption
        ''' through AjustarColunas. RetornarResultado passes the chosen row back to p1FormOrigem by
        ''' calling p2MetodoOrigem by name. While the form is open its Owner is disabled, and it is
        ''' enabled again on close.
        ''' </summary>
        Public p0TituloJanelaPesquisa As String = ""
        Public p1FormOrigem As Form
        Public p2MetodoOrigem As String = ""
        Public p3Tabela As String = ""
        Public p4CriterioOpcional As String = ""
        Public p5OrdemListagem As String = ""
        ''' <summary>
        ''' Row i holds the header in (i,0) and the alignment code in (i,1): "C" centers, "D" aligns
        ''' right, anything else aligns left.
        ''' </summary>
        Public p6Colunas As String(,)
        Public p7ColunasLista As String()
        Public p8ColunasFiltro As String()
        Public p9RetornarResultado As Boolean = True
        Public p10GroupBy As String = ""
        Public p11QtdeColunasRetorno As Integer = 1
        ''' <summary>Valor acrescentado ao fim da chamada de retorno, quando não é Nothing.</summary>
        Public p12ParametroRetorno As Object = Nothing

#Region "Métodos"

        Public Sub Pesquisar(ByVal pCriterios As String)
            Dim frmAguarde As New frmAguarde()
            ' frmAguarde pumps messages when shown, so it paints before the query blocks the
            ' thread.
            frmAguarde.Show(Me)

            Dim objValores As New List(Of Object)
            Dim strCondicoes As New List(Of String)
            ' This raw SQL condition is ANDed in front of the word filters.
            If p4CriterioOpcional <> "" Then strCondicoes.Add(p4CriterioOpcional)
            ' "joao silva" against columns nome and cpf gives (nome LIKE ? OR cpf LIKE ?) AND
            ' (nome LIKE ? OR cpf LIKE ?). An empty box or a double space yields an empty word,
            ' whose "%%" matches any non-null value.
            For Each strCriterio As String In Split(pCriterios, " ")
                Dim strFiltros As New List(Of String)
                For Each strColunaFiltro As String In p8ColunasFiltro
                    strFiltros.Add(strColunaFiltro & " LIKE ?")
                    ' Values are added in the same order as their placeholders.
                    objValores.Add("%" & strCriterio & "%")
                Next
                strCondicoes.Add("(" & Join(strFiltros.ToArray(), " OR ") & ")")
            Next

            ' Columns, table, grouping and ordering are joined as raw SQL. Only the typed words
            ' are parameters.
            Dim StringSQL As String = "SELECT " & Join(p7ColunasLista, ", ") & " FROM " & p3Tabela & " "
            StringSQL &= "WHERE " & Join(strCondicoes.ToArray(), " AND ") & " "
            If p10GroupBy <> "" Then
                StringSQL &= "GROUP BY " & p10GroupBy & " "
            End If
            If p5OrdemListagem <> "" Then
                StringSQL &= "ORDER BY " & p5OrdemListagem & " "
            End If

            ' Creates the columns before the rows are added.
            AjustarColunas()
            dtgResultado.Rows.Clear()
            Try
                Dim rsPesquisa As ADODB.Recordset = Modulos.classMySQL.ExecutarParametros(StringSQL, objValores.ToArray())
                Do While Not rsPesquisa.EOF
                    Dim objLinha(dtgResultado.Columns.Count - 1) As Object
                    ' Copies as many fields as both sides have. Extra fields are dropped, and
                    ' extra columns stay Nothing.
                    For i As Integer = 0 To Math.Min(rsPesquisa.Fields.Count, dtgResultado.Columns.Count) - 1
                        objLinha(i) = rsPesquisa.Fields(i).Value
                    Next
                    dtgResultado.Rows.Add(objLinha)
                    rsPesquisa.MoveNext()
                Loop
            Catch ex As Exception
                ' After an error the grid keeps the rows read so far, and the wait window still
                ' closes.
                MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
            frmAguarde.Close()

            ' Run again to refresh the count caption for the new rows.
            AjustarColunas()
            If dtgResultado.RowCount > 0 Then dtgResultado.Select()
        End Sub

        Private Sub AjustarColunas()
            ' Columns are built only once, so later changes to p6Colunas have no effect.
            If dtgResultado.Columns.Count = 0 Then
                For i As Integer = 0 To p6Colunas.GetUpperBound(0)
                    dtgResultado.Columns.Add("col" & i, p6Colunas(i, 0))
                    Select Case p6Colunas(i, 1)
                        Case "C"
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

        ''' <summary>Devolve a linha selecionada ao formulário de origem e fecha a pesquisa.</summary>
        Public Sub RetornarResultado()
            ' With no row selected, nothing is returned and the form stays open.
            If dtgResultado.CurrentRow Is Nothing Then Exit Sub
            If p9RetornarResultado Then
                Dim objArgumentos As New List(Of Object)
                For i As Integer = 0 To p11QtdeColunasRetorno - 1
                    objArgumentos.Add(dtgResultado.CurrentRow.Cells(i).Value)
                Next
                ' The extra value always goes last, after the returned columns.
                If p12ParametroRetorno IsNot Nothing Then objArgumentos.Add(p12ParametroRetorno)
                ' Late-bound call: the target method must accept exactly this number of arguments.
                CallByName(p1FormOrigem, p2MetodoOrigem, CallType.Method, objArgumentos.ToArray())
            End If
            ' The form closes even when p9RetornarResultado is False.
            Me.Close()
        End Sub

#End Region

#Region "Eventos"

        Private Sub frmPesquisaSimples_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
            If p0TituloJanelaPesquisa <> "" Then Me.Text = p0TituloJanelaPesquisa
            ' Disabling the owner makes the form act as modal even when shown with Show.
            If Me.Owner IsNot Nothing Then Me.Owner.Enabled = False
            AjustarColunas()
        End Sub

        Private Sub frmPesquisaSimples_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles MyBase.FormClosed
            If Me.Owner IsNot Nothing Then
                Me.Owner.Enabled = True
                Me.Owner.BringToFront()
            End If
        End Sub

        Private Sub frmPesquisaSimples_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles MyBase.KeyDown
            If e.KeyCode = Keys.Escape Then
                e.SuppressKeyPress = True
                Me.Close()
            End If
        End Sub

        Private Sub btPesquisar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btPesquisar.Click
            Pesquisar(txtCriterios.Text)
        End Sub

        Private Sub txtCriterios_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles txtCriterios.KeyDown
            Select Case e.KeyCode
                Case Keys.Enter
                    e.SuppressKeyPress = True
                    Pesquisar(txtCriterios.Text)
                ' The Down arrow moves focus from the search box into the results.
                Case Keys.Down
                    e.SuppressKeyPress = True
                    If dtgResultado.RowCount > 0 Then dtgResultado.Select()
            End Select
        End Sub

        Private Sub dtgResultado_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles dtgResultado.DoubleClick
            ' A grade ainda trata o duplo clique depois deste evento: a pesquisa fecha só depois dele.
            Me.BeginInvoke(New MethodInvoker(AddressOf RetornarResultado))
        End Sub

        Private Sub dtgResultado_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles dtgResultado.KeyDown
            If e.KeyCode = Keys.Enter Then
                e.SuppressKeyPress = True
                RetornarResultado()
            End If
        End Sub

#End Region

    End Class

End Namespace

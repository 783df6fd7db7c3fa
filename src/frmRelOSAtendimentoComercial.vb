' Lists rows from the atendimento_comercial table in a grid, filtered by the words typed in the
' criteria box, and prints a protocol report for a double-clicked row. Loading the form, pressing
' Enter in the criteria box or clicking the search button runs Pesquisar, which builds the SQL and
' fills dtgResultado. The double-click handler then reads named columns from that grid, so it
' relies on SELECT * returning them. A waiting form stays open around each query and print step.
Imports Modulos

Public Class frmRelOSAtendimentoComercial

    ''' <summary>
    ''' Each search word must match at least one of these columns.
    ''' </summary>
    Dim p8ColunasFiltro() As String = {"nome_uc", "observacao", "protocolo", "sub_protocolo", "data_hora"}

    Private Sub frmRelOSAtendimentoComercial_Load(sender As Object, e As EventArgs) Handles Me.Load
        Pesquisar()
    End Sub

    Private Sub btFechar_Click(sender As Object, e As EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

    Private Sub txtCriterios_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCriterios.KeyDown
        If e.KeyCode = Keys.Enter Then
            Pesquisar()
        End If
    End Sub

    Public Sub Pesquisar()
        Dim sSQL As String = String.Empty

        Dim frm As New Apoio.UI.frmAguarde
        frm.Show(Me)

        Dim sCriterios As String = Me.txtCriterios.Text
        sCriterios = classPrincipal.SetStringMySql(sCriterios, False)

        ' Splitting on single spaces means empty text, or a double space, yields an empty word
        ' whose LIKE('%%') matches any non-null value.
        Dim sVetCriterios() As String = Split(sCriterios, " ")

        sSQL = "SELECT * FROM atendimento_comercial WHERE observacao NOT IN ('', 'Outros', 'Antecipação Parcelamento') "
        sSQL = sSQL & " AND "
        For Each sitem As String In sVetCriterios
            sSQL = sSQL & "("
            For Each sCampo As String In p8ColunasFiltro
                sSQL = sSQL & sCampo & " LIKE('%" & sitem & "%') OR "
            Next
            ' Drops the trailing " OR " and closes the group, so "ana 2023" gives (nome_uc
            ' LIKE('%ana%') OR ...) AND (nome_uc LIKE('%2023%') OR ...) AND.
            sSQL = Microsoft.VisualBasic.Left(sSQL, sSQL.Length - 4) & ") AND "
        Next
        ' Drops the last "AND " so the ORDER BY follows the final group.
        sSQL = Microsoft.VisualBasic.Left(sSQL, sSQL.Length - 4) & " ORDER BY data_hora DESC"

        Me.dtgResultado.Columns.Clear()
        classMySQL.FillDataGrid(sSQL, Me.dtgResultado)

        frm.Close()
    End Sub


    Private Sub dtgResultado_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dtgResultado.CellDoubleClick
        ' Acts only when exactly one row is selected, then reads values from the current row.
        If Me.dtgResultado.SelectedRows.Count = 1 Then


            Dim iProtocolo As Long = Me.dtgResultado.Item("protocolo", Me.dtgResultado.CurrentRow.Index).Value
            Dim iSubProtocolo As Integer = Me.dtgResultado.Item("sub_protocolo", Me.dtgResultado.CurrentRow.Index).Value
            Dim sObservacao As String = Me.dtgResultado.Item("observacao", Me.dtgResultado.CurrentRow.Index).Value
            Dim sCadastro As String = Me.dtgResultado.Item("nome_uc", Me.dtgResultado.CurrentRow.Index).Value
            Dim icod_classificacao_comercial As String = Me.dtgResultado.Item("codigo_classificacao_comercial", Me.dtgResultado.CurrentRow.Index).Value
            ' Looks up the classification description by id so the report can show it.
            Dim strCodClassificacao As String = classPrincipal.GetValorCampoTabela("descricao", "`classificacao_comercial`", "`id` = '" & classPrincipal.SetStringMySql(icod_classificacao_comercial, False) & "'", "", True, "")

            Dim iid_usuario As String = Me.dtgResultado.Item("id_usuario", Me.dtgResultado.CurrentRow.Index).Value.ToString
            Dim frm As New Apoio.UI.frmAguarde
            frm.Show(Me)

            Relatorio.UI.modImpressao.AtendimentoProtocolo(frmPrincipal, iProtocolo, 0, icod_classificacao_comercial, strCodClassificacao, False, sCadastro, "", sObservacao, iid_usuario)

            frm.Close()
        End If
    End Sub

    Private Sub btPesquisa_Click(sender As Object, e As EventArgs) Handles btPesquisa.Click
        Pesquisar()
    End Sub

End Class

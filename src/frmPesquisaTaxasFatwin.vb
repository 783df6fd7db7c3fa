Imports Modulos

''' <summary>
''' Pesquisa as taxas cobradas no banco do faturamento (tabela taxas): as da competência escolhida,
''' de uma zona/livro/conta e de um código de taxa, quando dados.
''' </summary>
Public Class frmPesquisaTaxasFatwin

    Private Sub frmPesquisaTaxasFatwin_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim rstTaxas As New ADODB.Recordset
        cmbTaxa.Items.Add("Todas")
        ' Only codes whose num starts with 904 are listed, each as "num - descri". The search
        ' later splits on " - " to get the code back. If Consultar returns False, the list holds
        ' only "Todas".
        If classMySQL.Consultar("SELECT `num`, `descri` FROM `" & classPrincipal.strBD_FatWin & "`.`codigos` WHERE LEFT(`num`, 3) = '904' ORDER BY `num`", rstTaxas, True, True) Then
            Do While Not rstTaxas.EOF
                cmbTaxa.Items.Add(rstTaxas.Fields("num").Value.ToString & " - " & rstTaxas.Fields("descri").Value.ToString)
                rstTaxas.MoveNext()
            Loop
        End If
        ' Index 0 is "Todas". The search sends an empty code when this index is selected, which
        ' switches the code filter off.
        cmbTaxa.SelectedIndex = 0
        ' Both pickers start on the server's current date, so the first search covers one month.
        dtpFinal.Value = classPrincipal.GetDataHoraMySQL()
        dtpInicial.Value = dtpFinal.Value
    End Sub

    Private Sub frmPesquisaTaxasFatwin_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

    Private Sub btFechar_Click(sender As Object, e As EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

    Private Sub txtZonaLivroConta_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtZonaLivroConta.KeyPress
        SomenteInteger(e.KeyChar)
    End Sub

    Private Sub btPesquisar_Click(sender As Object, e As EventArgs) Handles btPesquisar.Click
        ' Only month and year matter. The range runs from the first day of the initial month to
        ' the last day of the final month.
        Dim datInicio As Date = DateSerial(dtpInicial.Value.Year, dtpInicial.Value.Month, 1)
        ' Day 0 of the next month is the last day of this one. For example, a final month of 2
        ' gives DateSerial(y, 3, 0), the last day of February, 28 or 29.
        Dim datFim As Date = DateSerial(dtpFinal.Value.Year, dtpFinal.Value.Month + 1, 0)
        If datInicio > datFim Then
            MsgBox("A competência inicial é posterior à final.", MsgBoxStyle.Exclamation, classPrincipal.strTituloMensagem)
            Exit Sub
        End If
        ' An empty box means every account. Otherwise the text must have 11 characters, matched
        ' against zona, livro and conta concatenated without dots.
        If txtZonaLivroConta.Text <> "" And txtZonaLivroConta.Text.Length <> 11 Then
            MsgBox("Informe a zona, o livro e a conta com 11 dígitos.", MsgBoxStyle.Exclamation, classPrincipal.strTituloMensagem)
            txtZonaLivroConta.Focus()
            Exit Sub
        End If
        Dim f As String = "`" & classPrincipal.strBD_FatWin & "`."
        ' Each filter value is passed twice because each ? binds one value in order. The first
        ' copy feeds the "= ''" test, which turns that filter off when the value is empty.
        Dim rstTaxas As ADODB.Recordset = classMySQL.ExecutarParametros(
            "SELECT CONCAT(t.zona, '.', t.livro, '.', t.conta) AS `Zona/Livro/Conta`, t.unid_id AS `Unidade`, u.nome AS `Nome`, t.codigo AS `Código`, c.descri AS `Taxa`, " &
            "t.valor AS `Valor`, t.ref AS `Referência`, t.dt_ini AS `Cobrança de`, t.dt_fim AS `Cobrança até`, t.sit AS `Sit.` " &
            "FROM " & f & "`taxas` t LEFT JOIN " & f & "`codigos` c ON c.num = t.codigo LEFT JOIN " & f & "`uc_faturamento` u ON u.id = t.unid_id " &
            "WHERE t.dt_ini BETWEEN ? AND ? AND (? = '' OR CONCAT(t.zona, t.livro, t.conta) = ?) AND (? = '' OR t.codigo = ?) ORDER BY t.dt_ini, t.zona, t.livro, t.conta",
            Format(datInicio, "yyyy-MM-dd"), Format(datFim, "yyyy-MM-dd"), txtZonaLivroConta.Text, txtZonaLivroConta.Text,
            IIf(cmbTaxa.SelectedIndex > 0, Split(cmbTaxa.Text, " - ")(0), ""), IIf(cmbTaxa.SelectedIndex > 0, Split(cmbTaxa.Text, " - ")(0), ""))
        Dim dtTaxas As DataTable = classPrincipal.Convert_Record_Set_To_DataTable(rstTaxas)
        dtgResultado.DataSource = dtTaxas
        ' The "Standard" format prints the sum with two decimals and group separators.
        lblTotal.Text = dtTaxas.Rows.Count & " taxa(s), total " & Format(dtTaxas.AsEnumerable.Sum(Function(r) CDbl(r("Valor"))), "Standard")
        If dtTaxas.Rows.Count = 0 Then MsgBox("Nenhuma taxa encontrada.", MsgBoxStyle.Information, classPrincipal.strTituloMensagem)
    End Sub

End Class

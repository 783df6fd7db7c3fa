Imports Modulos

''' <summary>
''' Suspensão do fornecimento: registra o corte (data e leitura) nas faturas da unidade que estão em
''' processo de corte (concorte) e marca a unidade como cortada. Consultar abre os cortes do período.
''' </summary>
Public Class frmRegistraCorte

    Private Sub frmRegistraCorte_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        ' The owner is optional here, and its icon is used only when one exists.
        If Me.Owner IsNot Nothing Then
            Me.Icon = Me.Owner.Icon
        End If
        ' The cut date defaults to the database server's clock, not the workstation's.
        dtpDataCorte.Value = classPrincipal.GetDataHoraMySQL()
    End Sub

    Private Sub btPesquisarUC_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btPesquisarUC.Click
        ' The search screen gets this form and the name of the public LocalizarUC method below.
        Cadastro.UI.modPesquisaSimples.PesquisarUnidadeConsumidora(Me, "LocalizarUC")
    End Sub

    Private Sub txtCodigoUC_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles txtCodigoUC.KeyDown
        If e.KeyCode = Keys.Enter And txtCodigoUC.Text <> "" Then
            ' Suppressing the key stops the Enter keystroke from reaching the text box.
            e.SuppressKeyPress = True
            LocalizarUC(CInt(txtCodigoUC.Text))
        End If
    End Sub

    Private Sub txtCodigoUC_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles txtCodigoUC.KeyPress
        classPrincipal.SomenteInteger(e.KeyChar, txtCodigoUC, False)
    End Sub

    ''' <summary>
    ''' Chamado pela pesquisa com o código da unidade: mostra a unidade e as faturas dela ainda sem
    ''' corte, pela zona, livro e conta da sua ZLC.
    ''' </summary>
    Public Sub LocalizarUC(ByVal pIdUc As Integer)
        ' The dots are stripped from the ZLC in SQL, so "123.45.678" comes back as "12345678".
        Dim rstUC As ADODB.Recordset = classMySQL.ExecutarParametros("SELECT `nome`, REPLACE(`zlc`, '.', '') AS `zlc` FROM `uc` WHERE `id` = ?", pIdUc)
        ' The grid is cleared before the existence check, so a failed lookup never leaves the
        ' previous unit's invoices on screen.
        dwgFaturas.DataSource = Nothing
        If rstUC.EOF Then
            MsgBox("Unidade consumidora não encontrada!", MsgBoxStyle.Exclamation, classPrincipal.strTituloMensagem)
            txtCodigoUC.Clear()
            txtNome.Clear()
            txtZLC.Clear()
            Exit Sub
        End If
        Dim strZLC As String = rstUC.Fields("zlc").Value.ToString
        txtCodigoUC.Text = pIdUc
        txtNome.Text = rstUC.Fields("nome").Value.ToString
        ' Rebuilds the dotted form: three characters of zona, two of livro, and the rest as conta.
        ' For example, "12345678" becomes "123.45.678".
        txtZLC.Text = Strings.Left(strZLC, 3) & "." & Mid(strZLC, 4, 2) & "." & Mid(strZLC, 6)
        ' The same three parts feed the query. Only invoices without datacorte are listed, which
        ' are exactly the rows Registrar will update.
        dwgFaturas.DataSource = classPrincipal.Convert_Record_Set_To_DataTable(classMySQL.ExecutarParametros("SELECT `mesano` 'Mês/Ano', `numnf` 'Nota', `datavenc` 'Vencimento', `valor` 'Valor' FROM `" & classPrincipal.strBD_FatWin & "`.`concorte` " &
                                                                                                             "WHERE `zona` = ? AND `livro` = ? AND `conta` = ? AND `datacorte` IS NULL ORDER BY `mesano`", Strings.Left(strZLC, 3), Mid(strZLC, 4, 2), Mid(strZLC, 6)))
        dwgFaturas.AutoResizeColumns(DataGridViewAutoSizeColumnsMode.DisplayedCells)
    End Sub

    Private Sub tsbRegistrar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsbRegistrar.Click
        ' txtNome is filled only by a successful LocalizarUC, so an empty name means no unit is
        ' loaded.
        If txtNome.Text = "" Then
            MsgBox("Informe a unidade consumidora!", MsgBoxStyle.Exclamation, classPrincipal.strTituloMensagem)
            txtCodigoUC.Select()
        ElseIf Not IsNumeric(txtLeitura.Text) Then
            MsgBox("Informe a leitura do medidor!", MsgBoxStyle.Exclamation, classPrincipal.strTituloMensagem)
            txtLeitura.Select()
        ElseIf dwgFaturas.RowCount = 0 Then
            MsgBox("A unidade não tem faturas em processo de corte!", MsgBoxStyle.Exclamation, classPrincipal.strTituloMensagem)
        ElseIf MsgBox("Confirma o corte da unidade " & txtZLC.Text & " em " & Format(dtpDataCorte.Value, "dd/MM/yyyy") & "?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, classPrincipal.strTituloMensagem) = MsgBoxResult.Yes Then
            ' Splits the dotted ZLC built by LocalizarUC back into zona, livro and conta, in that
            ' order.
            Dim strZLC() As String = txtZLC.Text.Split("."c)
            Try
                ' Updates every pending invoice of the account at once, using the same datacorte
                ' IS NULL filter as the grid.
                classMySQL.ExecutarParametros("UPDATE `" & classPrincipal.strBD_FatWin & "`.`concorte` SET `datacorte` = ?, `leitura` = ?, `nome` = ? WHERE `zona` = ? AND `livro` = ? AND `conta` = ? AND `datacorte` IS NULL",
                                              dtpDataCorte.Value, CDbl(txtLeitura.Text), txtNome.Text, strZLC(0), strZLC(1), strZLC(2))
                ' This update is a separate statement from the invoice update, so a failure here
                ' leaves the invoice update already applied.
                classMySQL.ExecutarParametros("UPDATE `uc` SET `situacao` = 'C', `data_corte` = ? WHERE `id` = ?", dtpDataCorte.Value, CInt(txtCodigoUC.Text))
                MsgBox("Corte registrado!", MsgBoxStyle.Information, classPrincipal.strTituloMensagem)
                ' Reloading shows the grid empty once the invoices have their cut date.
                LocalizarUC(CInt(txtCodigoUC.Text))
            Catch ex As Exception
                MsgBox("Erro ao registrar o corte!" & vbCrLf & ex.Message, MsgBoxStyle.Critical, classPrincipal.strTituloMensagem)
            End Try
        End If
    End Sub

    Private Sub tsbConsultar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsbConsultar.Click
        Dim frmRCC As New frmRegistraCorteConsulta
        ' The consultation screen opens modeless, owned by this form.
        frmRCC.Show(Me)
    End Sub

    Private Sub tsbFechar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsbFechar.Click
        Me.Close()
    End Sub

End Class

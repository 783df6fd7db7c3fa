Imports Modulos

''' <summary>
''' Associados: os consumidores com matrícula, filtrados pelo nome ou pela matrícula, com a
''' situação de cada um (associado ou desassociado) e o total listado.
''' </summary>
Public Class frmAssociados

    Private Sub frmAssociados_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        If Me.Owner IsNot Nothing Then
            ' The window takes the owner's icon when there is an owner.
            Me.Icon = Me.Owner.Icon
        End If
        ' Load searches with empty criteria, which lists every consumer with a matricula.
        Pesquisar()
    End Sub

    Private Sub btPesquisar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btPesquisar.Click
        Pesquisar()
    End Sub

    Private Sub txtCriterios_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles txtCriterios.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' SuppressKeyPress stops the Enter from reaching the text box.
            e.SuppressKeyPress = True
            Pesquisar()
        End If
    End Sub

    Private Sub Pesquisar()
        Dim strCriterio As String = txtCriterios.Text.Trim
        Try
            ' The criterion is bound three times. Empty matches all consumers with matricula above
            ' 0. Otherwise "123" matches names containing 123 or matricula 123.
            dtgResultado.DataSource = classPrincipal.Convert_Record_Set_To_DataTable(classMySQL.ExecutarParametros(
                "SELECT `matricula` 'Matrícula', `id` 'Consumidor', `nome` 'Nome', `cpf_cnpj` 'CPF/CNPJ', `data_cadastro` 'Cadastro', " &
                "IF(`associado` = 1, 'Associado', 'Desassociado') 'Situação' FROM `consumidor` " &
                "WHERE `matricula` > 0 AND (? = '' OR `nome` LIKE CONCAT('%', ?, '%') OR `matricula` = ?) ORDER BY `matricula`",
                strCriterio, strCriterio, strCriterio))
        Catch ex As Exception
            ' After an error the grid keeps its previous rows, and the count below reflects them.
            MsgBox("Erro ao consultar!" & vbCrLf & ex.Message, MsgBoxStyle.Critical, classPrincipal.strTituloMensagem)
        End Try
        dtgResultado.AutoResizeColumns(DataGridViewAutoSizeColumnsMode.DisplayedCells)
        ' The count uses the culture's group separator, for example 1234 shown as 1,234 under a
        ' comma separator.
        txtQtde.Text = Format(dtgResultado.RowCount, "###,###0")
    End Sub

    Private Sub btFechar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

End Class

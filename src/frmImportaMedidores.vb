Imports GemBox.Spreadsheet
Imports Modulos

''' <summary>
''' Importa medidores de uma planilha (.xls) para a tabela medidor: a primeira linha traz os nomes
''' das colunas da tabela (numero obrigatório) e cada linha seguinte um medidor. Os números que já
''' estão cadastrados ficam de fora.
''' </summary>
Public Class frmImportaMedidores

    Private Sub btProcurar_Click(sender As Object, e As EventArgs) Handles btProcurar.Click
        If dlgArquivo.ShowDialog(Me) = DialogResult.OK Then txtArquivo.Text = dlgArquivo.FileName
    End Sub

    Private Sub btImportar_Click(sender As Object, e As EventArgs) Handles btImportar.Click
        Dim efPlanilha As New ExcelFile
        Dim lstColunas As New List(Of String)
        Dim lstTabela As New List(Of String)
        ' The schema name comes from strBD_Medicao with its backticks removed, so it cannot break
        ' the quoting around the name.
        Dim strTabela As String = "`" & classPrincipal.strBD_Medicao.Replace("`", "") & "`.`medidor`"
        Dim intImportados As Integer = 0
        Dim intExistentes As Integer = 0

        If Not IO.File.Exists(txtArquivo.Text) Then
            MsgBox("Selecione a planilha de medidores!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        Try
            ' LoadXls reads the .xls format. Any failure to open or parse the file ends the import
            ' before the database is touched.
            efPlanilha.LoadXls(txtArquivo.Text, XlsOptions.None)
        Catch ex As Exception
            MsgBox("Não foi possível ler a planilha!" & vbNewLine & ex.Message, MsgBoxStyle.Exclamation)
            Exit Sub
        End Try

        ' LIMIT 0 returns no rows but still returns the field list, which becomes the set of
        ' column names the sheet may use.
        Dim rstTabela As ADODB.Recordset = classMySQL.ExecutarParametros("SELECT * FROM " & strTabela & " LIMIT 0")
        For intCampo As Integer = 0 To rstTabela.Fields.Count - 1
            lstTabela.Add(rstTabela.Fields(intCampo).Name)
        Next
        Dim wsPlanilha As ExcelWorksheet = efPlanilha.Worksheets(0)
        For intColuna As Integer = 0 To wsPlanilha.CalculateMaxUsedColumns() - 1
            ' Row 0 is the header. Each name is trimmed and lowercased, and an empty header cell
            ' becomes "", which matches no column.
            Dim strColuna As String = If(wsPlanilha.Cells(0, intColuna).Value, "").ToString.Trim.ToLower
            ' The first unknown name, or the id column, cancels the whole import before any row is
            ' inserted.
            If Not lstTabela.Contains(strColuna) Or strColuna = "id" Then
                MsgBox("A coluna """ & strColuna & """ da planilha não existe na tabela de medidores!", MsgBoxStyle.Exclamation)
                Exit Sub
            End If
            lstColunas.Add(strColuna)
        Next
        If Not lstColunas.Contains("numero") Then
            MsgBox("A planilha deve ter a coluna ""numero""!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        For intLinha As Integer = 1 To wsPlanilha.Rows.Count - 1
            Dim objValores As New List(Of Object)
            For intColuna As Integer = 0 To lstColunas.Count - 1
                ' Values are read as invariant-culture strings and trimmed, and empty cells become
                ' "". Value j of a row belongs to column lstColunas(j), because headers were read
                ' left to right with no gaps.
                objValores.Add(Convert.ToString(If(wsPlanilha.Cells(intLinha, intColuna).Value, ""), Globalization.CultureInfo.InvariantCulture).Trim)
            Next
            Dim strNumero As String = objValores(lstColunas.IndexOf("numero"))
            ' Rows without a number are skipped and appear in neither count.
            If strNumero = "" Then Continue For
            ' A number that appears twice in the sheet is inserted the first time and counted as
            ' existing the second time, because this lookup runs row by row.
            If Not classMySQL.ExecutarParametros("SELECT `id` FROM " & strTabela & " WHERE `numero` = ?", strNumero).EOF Then
                intExistentes += 1
                Continue For
            End If
            ' Only names taken from the table's own field list are placed in the SQL. For example,
            ' headers numero and marca produce (`numero`, `marca`, `id_usuario`,
            ' `data_hora_usuario`) VALUES (?, ?, ?, NOW()), with the user id as the last
            ' parameter.
            classMySQL.ExecutarParametros("INSERT INTO " & strTabela & " (`" & String.Join("`, `", lstColunas) & "`, `id_usuario`, `data_hora_usuario`) VALUES (" & String.Join(", ", lstColunas.Select(Function(c) "?")) & ", ?, NOW())",
                                          objValores.Concat({CObj(classPrincipal.usuario.id)}).ToArray)
            intImportados += 1
        Next
        ' The message reports inserted rows, plus the already-registered numbers when there are
        ' any.
        MsgBox(intImportados & " medidor(es) importado(s)." & IIf(intExistentes > 0, vbNewLine & intExistentes & " já cadastrado(s).", ""), MsgBoxStyle.Information)
    End Sub

    Private Sub btFechar_Click(sender As Object, e As EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

End Class

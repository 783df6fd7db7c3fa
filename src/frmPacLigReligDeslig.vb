''' <summary>
''' Exports completed, approved service orders from a chosen date range to an Excel workbook.
''' Clicking export asks for a folder, then exportar builds a MySQL query joining os to uc and runs
''' it through Modulos.classMySQL.Consultar into an ADO recordset. It then copies the recordset, row
''' by row, into a GemBox worksheet under a bold header row. The folder dialog's selected path and
''' both date pickers are read inside exportar, so the dialog must have returned OK before exportar
''' runs. A wait form stays up while the query runs and is closed before the save result is
''' reported.
''' </summary>
Public Class frmPacLigReligDeslig

    Private Sub btFechar_Click(sender As Object, e As EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

    Private Sub btExportar_Click(sender As Object, e As EventArgs) Handles btExportar.Click
        ' The export runs only when a folder is confirmed, because the save path comes from
        ' SelectedPath later in exportar.
        If FolderBrowserDialog1.ShowDialog = DialogResult.OK Then
            exportar()
        End If
    End Sub

    Private Sub exportar()

        Dim Sql As String = ""
        Dim rs As New ADODB.Recordset
        ' The wait form is shown modeless with this form as owner, so the query and the sheet
        ' filling run while it is visible.
        Dim wa As New Apoio.UI.frmAguarde("Aguarde! Gerando planilha...")
        wa.Show(Me)

        ' The SELECT defines 19 columns in a fixed order (indexes 0 to 18), and the header and row
        ' copying below depend on that order.
        Sql = "SELECT "
        Sql = Sql & "os.descr_class_comercial AS Tipo, "
        ' Only ti values 'U' and 'R' get a label; any other value, including NULL, yields an empty
        ' string.
        Sql = Sql & "IF(os.ti='U','Urbana',IF(os.ti='R','Rural','')) 'Região', "
        Sql = Sql & "uc.Nome, "
        Sql = Sql & "os.sequencia_os AS Seq, "
        Sql = Sql & "os.id AS Protocolo, "
        ' zlc is split by position: the first 3 characters are the zone, characters 4 and 5 the
        ' book, and the last 6 the account. For example, "00112000345" gives "001", "12" and
        ' "000345".
        Sql = Sql & "LEFT(uc.zlc,3) zona, MID(uc.zlc,4,2) livro, RIGHT(uc.zlc,6) conta, "
        Sql = Sql & "DATE_FORMAT(os.data,'%d/%m/%Y') AS Solicitação, "
        Sql = Sql & "DATE_FORMAT(os.data_conclusao,'%d/%m/%Y') AS 'Data Conclusão', "
        ' The reference keeps the month and year of the conclusion date and fixes the day to 01,
        ' so any conclusion on the 15th of a month yields the first of that month.
        Sql = Sql & "DATE_FORMAT(os.data_conclusao ,'01/%m/%Y') 'Referência', "
        ' The class is chosen by the leading digit of id_classe: 1 to 3 give Industrial, 4
        ' Commercial, 5 Rural, 7 to 9 the later labels. A leading 6 is resolved by two digits, so
        ' "62..." gives Poder Público Estadual, while "65..." matches no branch and gives
        ' Indefinido.
        Sql = Sql & "IF(LEFT(uc.id_classe,1) <4,'Industrial', IF(LEFT(uc.id_classe,1) =4,'Comercial', IF(LEFT(uc.id_classe,1) =5,'Rural', IF(LEFT(uc.id_classe,2) =61,'Poder Público Municipal', IF(LEFT(uc.id_classe,2) =62,'Poder Público Estadual', IF(LEFT(uc.id_classe,2) =63,'Poder Público Federal', IF(LEFT(uc.id_classe,2) =64,'Iluminação Pública', IF(LEFT(uc.id_classe,1) =7,'Serviço Público', IF(LEFT(uc.id_classe,1) =8,'Consumo Próprio', IF(LEFT(uc.id_classe,1) =9,'Residencial','Indefinido')))))))))) 'Classe', "
        Sql = Sql & "os.tipo_fase 'Fase', "
        ' This is a constant because the WHERE clause keeps only orders whose status is
        ' 'Concluída'.
        Sql = Sql & "'Finalizada' AS 'Situação', "
        Sql = Sql & "os.valor 'Valor (R$)', "
        Sql = Sql & "uc.unid_id_fatwin 'Unid_ID', "
        Sql = Sql & "uc.grupo 'Grupo', "
        Sql = Sql & "DATE_FORMAT(os.data,'%H:%i:%s') AS 'Hora Solicitação', "
        Sql = Sql & "DATE_FORMAT(os.data_conclusao,'%H:%i:%s') AS 'Hora Conclusão' "
        Sql = Sql & "from os "
        Sql = Sql & "LEFT JOIN uc ON(uc.id = os.id_uc) "
        ' The prefix test trims the code and compares its first five characters, so any code under
        ' 30.01, 30.02 or 30.03 is kept. The exclusion compares the whole untrimmed value against
        ' '30.01.01' exactly.
        Sql = Sql & "WHERE LEFT(TRIM(os.id_class_comercial),5) IN ('30.01','30.02','30.03') AND os.id_class_comercial NOT IN('30.01.01') "
        ' Start and end times are literal text in the format patterns, so the pickers' time of day
        ' is ignored and the range runs from 00:00:00 on the start day to 23:59:59 on the end day.
        Sql = Sql & "and os.data  between '" & Format(Convert.ToDateTime(dtpInicio.Value.Date & " 00:00:00"), "yyyy-MM-dd 00:00:00") & "' and '" & Format(Convert.ToDateTime(dtpFim.Value.Date & " 23:59:59"), "yyyy-MM-dd 23:59:59") & "'"
        Sql = Sql & "AND os.status = 'Concluída' "
        Sql = Sql & "AND os.status_sub = 'Aprovada' "
        ' Rows are grouped by commercial class, then by region code, and then run in order of
        ' conclusion.
        Sql = Sql & "ORDER BY os.id_class_comercial ASC, os.ti ASC, os.data_conclusao ASC "

        ' Everything below runs only when Consultar returns True. Otherwise execution skips
        ' straight to the final close of the wait form.
        If Modulos.classMySQL.Consultar(Sql, rs, True, True) Then
            Dim ef As New GemBox.Spreadsheet.ExcelFile
            ef.DefaultFontName = "Calibri"
            ef.DefaultFontSize = 220
            ef.Worksheets.Add("Plan1")

            ' Row 0 is first filled with the field names. The fixed labels written next then
            ' replace every one of the 19 header cells, so the labels win.
            For w As Integer = 0 To rs.Fields.Count - 1
                ef.Worksheets(0).Cells(0, w).Style.Font.Weight = GemBox.Spreadsheet.ExcelFont.BoldWeight
                ef.Worksheets(0).Cells(0, w).Value = rs.Fields(w).Name
            Next

            ef.Worksheets(0).Cells(0, 0).Style.Font.Weight = GemBox.Spreadsheet.ExcelFont.BoldWeight
            ef.Worksheets(0).Cells(0, 0).Value = "Tipo"

            ef.Worksheets(0).Cells(0, 1).Style.Font.Weight = GemBox.Spreadsheet.ExcelFont.BoldWeight
            ef.Worksheets(0).Cells(0, 1).Value = "Região"

            ef.Worksheets(0).Cells(0, 2).Style.Font.Weight = GemBox.Spreadsheet.ExcelFont.BoldWeight
            ef.Worksheets(0).Cells(0, 2).Value = "Nome"

            ef.Worksheets(0).Cells(0, 3).Style.Font.Weight = GemBox.Spreadsheet.ExcelFont.BoldWeight
            ef.Worksheets(0).Cells(0, 3).Value = "Seq"

            ef.Worksheets(0).Cells(0, 4).Style.Font.Weight = GemBox.Spreadsheet.ExcelFont.BoldWeight
            ef.Worksheets(0).Cells(0, 4).Value = "Protocolo"

            ef.Worksheets(0).Cells(0, 5).Style.Font.Weight = GemBox.Spreadsheet.ExcelFont.BoldWeight
            ef.Worksheets(0).Cells(0, 5).Value = "Zona"

            ef.Worksheets(0).Cells(0, 6).Style.Font.Weight = GemBox.Spreadsheet.ExcelFont.BoldWeight
            ef.Worksheets(0).Cells(0, 6).Value = "Livro"

            ef.Worksheets(0).Cells(0, 7).Style.Font.Weight = GemBox.Spreadsheet.ExcelFont.BoldWeight
            ef.Worksheets(0).Cells(0, 7).Value = "Conta"

            ef.Worksheets(0).Cells(0, 8).Style.Font.Weight = GemBox.Spreadsheet.ExcelFont.BoldWeight
            ef.Worksheets(0).Cells(0, 8).Value = "Solicitação"

            ef.Worksheets(0).Cells(0, 9).Style.Font.Weight = GemBox.Spreadsheet.ExcelFont.BoldWeight
            ef.Worksheets(0).Cells(0, 9).Value = "Data Conclusão"

            ef.Worksheets(0).Cells(0, 10).Style.Font.Weight = GemBox.Spreadsheet.ExcelFont.BoldWeight
            ef.Worksheets(0).Cells(0, 10).Value = "Referência"

            ef.Worksheets(0).Cells(0, 11).Style.Font.Weight = GemBox.Spreadsheet.ExcelFont.BoldWeight
            ef.Worksheets(0).Cells(0, 11).Value = "Classe"

            ef.Worksheets(0).Cells(0, 12).Style.Font.Weight = GemBox.Spreadsheet.ExcelFont.BoldWeight
            ef.Worksheets(0).Cells(0, 12).Value = "Fase"

            ef.Worksheets(0).Cells(0, 13).Style.Font.Weight = GemBox.Spreadsheet.ExcelFont.BoldWeight
            ef.Worksheets(0).Cells(0, 13).Value = "Situação"

            ef.Worksheets(0).Cells(0, 14).Style.Font.Weight = GemBox.Spreadsheet.ExcelFont.BoldWeight
            ef.Worksheets(0).Cells(0, 14).Value = "Valor (R$)"

            ef.Worksheets(0).Cells(0, 15).Style.Font.Weight = GemBox.Spreadsheet.ExcelFont.BoldWeight
            ef.Worksheets(0).Cells(0, 15).Value = "Unid_ID"

            ef.Worksheets(0).Cells(0, 16).Style.Font.Weight = GemBox.Spreadsheet.ExcelFont.BoldWeight
            ef.Worksheets(0).Cells(0, 16).Value = "Grupo"

            ef.Worksheets(0).Cells(0, 17).Style.Font.Weight = GemBox.Spreadsheet.ExcelFont.BoldWeight
            ef.Worksheets(0).Cells(0, 17).Value = "Hora Solicitação"

            ef.Worksheets(0).Cells(0, 18).Style.Font.Weight = GemBox.Spreadsheet.ExcelFont.BoldWeight
            ef.Worksheets(0).Cells(0, 18).Value = "Hora Conclusão"

            ' ADO AbsolutePosition is 1-based. The first record therefore lands in row 1, just
            ' under the header, and each later record fills the next row.
            Do While Not rs.EOF
                ef.Worksheets(0).Cells(rs.AbsolutePosition.ToString, 1).Style.NumberFormat = "0"
                ef.Worksheets(0).Cells(rs.AbsolutePosition.ToString, 0).Value = rs.Fields(0).Value
                ef.Worksheets(0).Cells(rs.AbsolutePosition.ToString, 1).Value = rs.Fields(1).Value
                ef.Worksheets(0).Cells(rs.AbsolutePosition.ToString, 2).Value = rs.Fields(2).Value
                ef.Worksheets(0).Cells(rs.AbsolutePosition.ToString, 3).Value = rs.Fields(3).Value
                ef.Worksheets(0).Cells(rs.AbsolutePosition.ToString, 4).Value = rs.Fields(4).Value
                ef.Worksheets(0).Cells(rs.AbsolutePosition.ToString, 5).Value = rs.Fields(5).Value
                ef.Worksheets(0).Cells(rs.AbsolutePosition.ToString, 6).Value = rs.Fields(6).Value
                ef.Worksheets(0).Cells(rs.AbsolutePosition.ToString, 7).Value = rs.Fields(7).Value
                ef.Worksheets(0).Cells(rs.AbsolutePosition.ToString, 8).Value = rs.Fields(8).Value
                ef.Worksheets(0).Cells(rs.AbsolutePosition.ToString, 9).Value = rs.Fields(9).Value
                ef.Worksheets(0).Cells(rs.AbsolutePosition.ToString, 10).Value = rs.Fields(10).Value
                ef.Worksheets(0).Cells(rs.AbsolutePosition.ToString, 11).Value = rs.Fields(11).Value
                ef.Worksheets(0).Cells(rs.AbsolutePosition.ToString, 12).Value = rs.Fields(12).Value
                ef.Worksheets(0).Cells(rs.AbsolutePosition.ToString, 13).Value = rs.Fields(13).Value
                ef.Worksheets(0).Cells(rs.AbsolutePosition.ToString, 14).Value = rs.Fields(14).Value
                ef.Worksheets(0).Cells(rs.AbsolutePosition.ToString, 15).Value = rs.Fields(15).Value
                ef.Worksheets(0).Cells(rs.AbsolutePosition.ToString, 16).Value = rs.Fields(16).Value
                ef.Worksheets(0).Cells(rs.AbsolutePosition.ToString, 17).Value = rs.Fields(17).Value
                ef.Worksheets(0).Cells(rs.AbsolutePosition.ToString, 18).Value = rs.Fields(18).Value
                rs.MoveNext()
            Loop
            rs.Close()

            With ef.Worksheets(0)
                ' Only columns that actually hold data are auto-fitted, counted by
                ' CalculateMaxUsedColumns after all rows are written.
                Dim c As Integer = .CalculateMaxUsedColumns
                For i As Integer = 0 To c - 1
                    .Columns(i).AutoFit()
                Next
            End With

            ' The wait form is closed before the save, so the result message box is not left
            ' behind it.
            If Not wa.IsDisposed Then wa.Close()

            Try
                ' The file name uses only the month and year of each picker. Two exports covering
                ' the same months into the same folder therefore write to the same file name.
                ef.SaveXlsx(FolderBrowserDialog1.SelectedPath & "\PAC_LIG.RELIG.DESLIG.-" & Format(dtpInicio.Value, "MMyyyy") & "-" & Format(dtpFim.Value, "MMyyyy") & ".xlsx")
                MsgBox("Concluído!", MsgBoxStyle.Information)
            Catch ex As Exception
                ' A failed save shows the exception message, and the workbook exists only in
                ' memory.
                MsgBox("Ocorreu um erro ao gravar o arquivo!" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Exclamation)
            End Try
        End If
        If Not wa.IsDisposed Then wa.Close()
    End Sub

End Class

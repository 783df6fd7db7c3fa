''' <summary>
''' Exports the complaint orders of a date range to an Excel file, or closes the form. Choosing a
''' folder in the dialog starts the export, which reads the start and end pickers and the chosen
''' folder path. It queries the orders from MySQL, writes a header row and one row per record into a
''' GemBox workbook, and saves it in that folder while a wait window stays open.
''' </summary>
Public Class frmPACReclamacoes

    Private Sub btFechar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

    Private Sub btExportar_Click(sender As Object, e As EventArgs) Handles btExportar.Click
        ' The export only runs when a folder is confirmed, because the save path at the end is
        ' built from FolderBrowserDialog1.SelectedPath.
        If FolderBrowserDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            exportar()
        End If
    End Sub

    Private Sub exportar()
        Dim sSQL As String = ""
        Dim rs As New ADODB.Recordset

        ' The wait window is shown as owned by this form and closed before the save message. Both
        ' close calls check IsDisposed, so the second close is skipped once the first has run.
        Dim aguarde As New Apoio.UI.frmAguarde("Aguarde! Gerando planilha...")
        aguarde.Show(Me)


        sSQL = "SELECT "
        sSQL += "date_format(os.data ,'%Y-%m-%d') solicitado, "
        sSQL += "date_format(os.data ,'%H:%i:%S') hora_soli, "
        sSQL += "date_format(os.data_conclusao ,'%Y-%m-%d') concluido, "
        sSQL += "date_format(os.data_conclusao ,'%H:%i:%S') hora_conclu, "
        sSQL += "if(ifnull(os_conclusao.procedente,0)=1,'S','N') procedente, "
        sSQL += "os.prazo, 0 gravidade, 1 resolvida, "
        ' The nested IFs turn each listed classification code into a type number from 1 to 16,
        ' plus 17 for the last code. Any other code that passes the filter also falls through to
        ' 17.
        sSQL += "if(os.id_class_comercial = '200.01',1, "
        sSQL += "if(os.id_class_comercial = '20.06',2, "
        sSQL += "if(os.id_class_comercial = '20.08',3, "
        sSQL += "if(os.id_class_comercial = '20.01',4, "
        sSQL += "if(os.id_class_comercial = '20.02',5, "
        sSQL += "if(os.id_class_comercial = '20.13',6, "
        sSQL += "if(os.id_class_comercial = '20.12',7, "
        sSQL += "if(os.id_class_comercial = '20.14',8, "
        sSQL += "if(os.id_class_comercial = '20.11',9, "
        sSQL += "if(os.id_class_comercial = '20.15',10, "
        sSQL += "if(os.id_class_comercial = '20.05',11, "
        sSQL += "if(os.id_class_comercial = '20.03',12, "
        sSQL += "if(os.id_class_comercial = '20.09',13, "
        sSQL += "if(os.id_class_comercial = '20.04',14, "
        sSQL += "if(os.id_class_comercial = '20.10',15, "
        sSQL += "if(os.id_class_comercial = '20.07',16, "
        sSQL += "if(os.id_class_comercial = '20.17',17,17))))))))))))))))) tp_recl "

        sSQL += "from os "
        sSQL += "left join os_conclusao on(os_conclusao.id = os.id) "

        ' Only orders whose trimmed classification code begins with the two characters "20" are
        ' exported.
        sSQL += "where left(trim(os.id_class_comercial),2) = 20 "
        ' The range runs from 00:00:00 on the start date to 23:59:59 on the end date, so every day
        ' picked is covered through its last second.
        sSQL += "and os.data  between '" & Format(Convert.ToDateTime(dtpInicio.Value.Date & " 00:00:00"), "yyyy-MM-dd 00:00:00") & "' and '" & Format(Convert.ToDateTime(dtpFim.Value.Date & " 23:59:59"), "yyyy-MM-dd 23:59:59") & "'"
        ' A NULL completion date makes this comparison NULL in MySQL, so open orders drop out
        ' along with those whose completion date is blank.
        sSQL += " AND os.data_conclusao <>'' "

        ' If the query fails, no workbook is built, and control drops to the final close of the
        ' wait window.
        If Modulos.classMySQL.Consultar(sSQL, rs, True, True) Then
            Dim planilha As New GemBox.Spreadsheet.ExcelFile
            planilha.DefaultFontName = "Calibri"
            ' GemBox sizes fonts in twentieths of a point, so 220 gives 11-point text.
            planilha.DefaultFontSize = 220
            planilha.Worksheets.Add("Plan1")
            Dim p As Integer
            ' The loop writes the recordset's own field names in bold as headers. The fixed labels
            ' below then overwrite the first nine of them.
            For p = 0 To rs.Fields.Count - 1 Step 1
                planilha.Worksheets(0).Cells(0, p).Style.Font.Weight = GemBox.Spreadsheet.ExcelFont.BoldWeight
                planilha.Worksheets(0).Cells(0, p).Value = rs.Fields(p).Name
            Next

            planilha.Worksheets(0).Cells(0, 0).Style.Font.Weight = GemBox.Spreadsheet.ExcelFont.BoldWeight
            planilha.Worksheets(0).Cells(0, 0).Value = "Solicitação"
            planilha.Worksheets(0).Cells(0, 1).Style.Font.Weight = GemBox.Spreadsheet.ExcelFont.BoldWeight
            planilha.Worksheets(0).Cells(0, 1).Value = "Hora Sol"
            planilha.Worksheets(0).Cells(0, 2).Style.Font.Weight = GemBox.Spreadsheet.ExcelFont.BoldWeight
            planilha.Worksheets(0).Cells(0, 2).Value = "Conclusão"
            planilha.Worksheets(0).Cells(0, 3).Style.Font.Weight = GemBox.Spreadsheet.ExcelFont.BoldWeight
            planilha.Worksheets(0).Cells(0, 3).Value = "Hora Concl"
            planilha.Worksheets(0).Cells(0, 4).Style.Font.Weight = GemBox.Spreadsheet.ExcelFont.BoldWeight
            planilha.Worksheets(0).Cells(0, 4).Value = "Proc"
            planilha.Worksheets(0).Cells(0, 5).Style.Font.Weight = GemBox.Spreadsheet.ExcelFont.BoldWeight
            planilha.Worksheets(0).Cells(0, 5).Value = "Prazo"
            planilha.Worksheets(0).Cells(0, 6).Style.Font.Weight = GemBox.Spreadsheet.ExcelFont.BoldWeight
            planilha.Worksheets(0).Cells(0, 6).Value = "Gravidade"
            planilha.Worksheets(0).Cells(0, 7).Style.Font.Weight = GemBox.Spreadsheet.ExcelFont.BoldWeight
            planilha.Worksheets(0).Cells(0, 7).Value = "Resolvida"
            planilha.Worksheets(0).Cells(0, 8).Style.Font.Weight = GemBox.Spreadsheet.ExcelFont.BoldWeight
            planilha.Worksheets(0).Cells(0, 8).Value = "Tp Rec"

            ' AbsolutePosition starts at 1 for the first record, so data begins on row 1 just
            ' under the header row. The nine columns follow the order of the SELECT.
            While Not rs.EOF
                planilha.Worksheets(0).Cells(rs.AbsolutePosition.ToString, 1).Style.NumberFormat = "0"
                planilha.Worksheets(0).Cells(rs.AbsolutePosition.ToString, 0).Value = rs.Fields(0).Value
                planilha.Worksheets(0).Cells(rs.AbsolutePosition.ToString, 1).Value = rs.Fields(1).Value
                planilha.Worksheets(0).Cells(rs.AbsolutePosition.ToString, 2).Value = rs.Fields(2).Value
                planilha.Worksheets(0).Cells(rs.AbsolutePosition.ToString, 3).Value = rs.Fields(3).Value
                planilha.Worksheets(0).Cells(rs.AbsolutePosition.ToString, 4).Value = rs.Fields(4).Value
                planilha.Worksheets(0).Cells(rs.AbsolutePosition.ToString, 5).Value = rs.Fields(5).Value
                planilha.Worksheets(0).Cells(rs.AbsolutePosition.ToString, 6).Value = rs.Fields(6).Value
                planilha.Worksheets(0).Cells(rs.AbsolutePosition.ToString, 7).Value = rs.Fields(7).Value
                planilha.Worksheets(0).Cells(rs.AbsolutePosition.ToString, 8).Value = rs.Fields(8).Value
                rs.MoveNext()
            End While
            ' The columns are auto-fitted after all rows are written, so the widths match the
            ' longest value in each column.
            rs.Close()

            Dim ws As GemBox.Spreadsheet.ExcelWorksheet = planilha.Worksheets(0)
            Dim maxUsedCols As Integer = ws.CalculateMaxUsedColumns()
            For col As Integer = 0 To maxUsedCols - 1 Step 1
                ws.Columns(col).AutoFit()
            Next

            ' The wait window is closed before saving, so the success or error message is not
            ' hidden behind it.
            If Not aguarde.IsDisposed Then aguarde.Close()

            Try
                ' The file name holds the month and four-digit year of each picker. A range from
                ' March to May of one year gives PAC_Reclamacoes-03YYYY-05YYYY.xlsx. A later
                ' export with the same months in the same folder therefore uses the same name.
                planilha.SaveXlsx(FolderBrowserDialog1.SelectedPath & "\PAC_Reclamacoes-" & Format(dtpInicio.Value, "MMyyyy") & "-" & Format(dtpFim.Value, "MMyyyy") & ".xlsx")
                MsgBox("Concluído!", MsgBoxStyle.Information)
            Catch ex As Exception
                MsgBox("Ocorreu um erro ao gravar o arquivo!" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Exclamation)
            End Try
        End If

        ' This close covers the path where the query failed and the wait window is still open.
        If Not aguarde.IsDisposed Then aguarde.Close()
    End Sub

End Class

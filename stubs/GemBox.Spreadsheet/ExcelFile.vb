' Stand-in for the outside library GemBox.Spreadsheet, written over its callers in src/. It keeps
' the workbook in memory and hands the reading and writing of .xls and .xlsx files to the NuGet
' package NPOI; CSV is written here.
Imports System.IO
Imports System.Text
Imports NPOI.HSSF.UserModel
Imports NPOI.SS.UserModel
Imports NPOI.XSSF.UserModel

Namespace GemBox.Spreadsheet

    Public Enum CsvType
        SemicolonDelimited
    End Enum

    Public Enum XlsOptions
        None
    End Enum

    ''' <summary>
    ''' The licence call of the real library; this stand-in checks nothing.
    ''' </summary>
    Public NotInheritable Class SpreadsheetInfo
        Public Shared Sub SetLicense(ByVal serialKey As String)
        End Sub
    End Class

    ''' <summary>
    ''' A workbook: its worksheets and default font (size in twentieths of a point; left unset, the
    ''' written file keeps NPOI's default font).
    ''' </summary>
    Public Class ExcelFile
        Public Property DefaultFontName As String
        Public Property DefaultFontSize As Integer
        Public ReadOnly Property Worksheets As New ExcelWorksheetCollection

        Public Sub SaveXls(ByVal fileName As String)
            Gravar(New HSSFWorkbook, fileName)
        End Sub

        Public Sub SaveXlsx(ByVal fileName As String)
            Gravar(New XSSFWorkbook, fileName)
        End Sub

        ''' <summary>
        ''' Writes the first worksheet, one line a row up to the last used row and column.
        ''' </summary>
        Public Sub SaveCsv(ByVal fileName As String, ByVal csvType As CsvType)
            Dim sb As New StringBuilder
            If Worksheets.Count > 0 Then
                Dim ws As ExcelWorksheet = Worksheets(0)
                Dim intColunas As Integer = ws.CalculateMaxUsedColumns()
                For intLinha As Integer = 0 To ws.Rows.Count - 1
                    Dim strValores(intColunas - 1) As String
                    For intColuna As Integer = 0 To intColunas - 1
                        Dim objCelula As ExcelCell = Nothing
                        ws.Cells.dicCelulas.TryGetValue((CLng(intLinha) << 16) Or intColuna, objCelula)
                        Dim strValor As String = If(objCelula Is Nothing, "", Convert.ToString(objCelula.Value))
                        If strValor.IndexOfAny(New Char() {";"c, """"c, ControlChars.Cr, ControlChars.Lf}) >= 0 Then strValor = """" & strValor.Replace("""", """""") & """"
                        strValores(intColuna) = strValor
                    Next
                    sb.Append(String.Join(";", strValores)).Append(vbCrLf)
                Next
            End If
            File.WriteAllText(fileName, sb.ToString(), New UTF8Encoding(False))
        End Sub

        ''' <summary>
        ''' Replaces the worksheets with those of an .xls file.
        ''' </summary>
        Public Sub LoadXls(ByVal fileName As String, ByVal options As XlsOptions)
            Dim objWorkbook As IWorkbook
            Using fs As New FileStream(fileName, FileMode.Open, FileAccess.Read)
                objWorkbook = New HSSFWorkbook(fs)
            End Using
            Worksheets.lstItens.Clear()
            For s As Integer = 0 To objWorkbook.NumberOfSheets - 1
                Dim objSheet As ISheet = objWorkbook.GetSheetAt(s)
                Dim ws As ExcelWorksheet = Worksheets.Add(objSheet.SheetName)
                ' Only values are read here: number formats, fonts and column widths in the file
                ' are not loaded, and a formula cell keeps only its cached result. GemBox loads
                ' formatting and formulas as well.
                For Each objRow As IRow In objSheet
                    For Each objCell As ICell In objRow
                        ws.Cells(objRow.RowNum, objCell.ColumnIndex).Value = LerValor(objCell, objCell.CellType)
                    Next
                Next
            Next
        End Sub

        Private Shared Function LerValor(ByVal objCell As ICell, ByVal tipo As CellType) As Object
            Select Case tipo
                Case CellType.Numeric
                    If DateUtil.IsCellDateFormatted(objCell) Then Return objCell.DateCellValue
                    Return objCell.NumericCellValue
                Case CellType.String
                    Return objCell.StringCellValue
                Case CellType.Boolean
                    Return objCell.BooleanCellValue
                Case CellType.Formula
                    Return LerValor(objCell, objCell.CachedFormulaResultType)
                Case Else
                    Return Nothing
            End Select
        End Function

        Private Sub Gravar(ByVal objWorkbook As IWorkbook, ByVal fileName As String)
            Dim objFontePadrao As IFont = objWorkbook.GetFontAt(0)
            If Not String.IsNullOrEmpty(DefaultFontName) Then objFontePadrao.FontName = DefaultFontName
            If DefaultFontSize > 0 Then objFontePadrao.FontHeight = DefaultFontSize
            Dim dicEstilos As New Dictionary(Of String, ICellStyle)
            For Each ws As ExcelWorksheet In Worksheets.lstItens
                Dim objSheet As ISheet = objWorkbook.CreateSheet(ws.Name)
                For Each kv As KeyValuePair(Of Long, ExcelCell) In ws.Cells.dicCelulas
                    Dim intLinha As Integer = CInt(kv.Key >> 16), intColuna As Integer = CInt(kv.Key And &HFFFF)
                    Dim objRow As IRow = If(objSheet.GetRow(intLinha), objSheet.CreateRow(intLinha))
                    Dim objCell As ICell = objRow.CreateCell(intColuna)
                    Dim objValor As Object = kv.Value.Value
                    Dim strFormato As String = kv.Value.Style.NumberFormat
                    If TypeOf objValor Is Date Then
                        objCell.SetCellValue(CDate(objValor))
                        If String.IsNullOrEmpty(strFormato) Then strFormato = "dd/mm/yyyy hh:mm:ss"
                    ElseIf TypeOf objValor Is Boolean Then
                        objCell.SetCellValue(CBool(objValor))
                    ElseIf objValor IsNot Nothing AndAlso Not IsDBNull(objValor) AndAlso Not TypeOf objValor Is String AndAlso IsNumeric(objValor) Then
                        objCell.SetCellValue(CDbl(objValor))
                    ElseIf objValor IsNot Nothing AndAlso Not IsDBNull(objValor) Then
                        objCell.SetCellValue(Convert.ToString(objValor))
                    End If
                    Dim intPeso As Integer = kv.Value.Style.Font.Weight
                    If intPeso <> ExcelFont.NormalWeight OrElse Not String.IsNullOrEmpty(strFormato) Then
                        Dim strChave As String = intPeso & "|" & strFormato
                        If Not dicEstilos.ContainsKey(strChave) Then
                            Dim objEstilo As ICellStyle = objWorkbook.CreateCellStyle()
                            Dim objFonte As IFont = objWorkbook.CreateFont()
                            objFonte.FontName = objFontePadrao.FontName
                            objFonte.FontHeight = objFontePadrao.FontHeight
                            objFonte.IsBold = intPeso >= ExcelFont.BoldWeight
                            objEstilo.SetFont(objFonte)
                            If Not String.IsNullOrEmpty(strFormato) Then objEstilo.DataFormat = objWorkbook.CreateDataFormat().GetFormat(strFormato)
                            dicEstilos(strChave) = objEstilo
                        End If
                        objCell.CellStyle = dicEstilos(strChave)
                    End If
                Next
                For Each kv As KeyValuePair(Of Integer, Integer) In ws.dicLargurasColunas
                    objSheet.SetColumnWidth(kv.Key, kv.Value)
                Next
            Next
            Using fs As New FileStream(fileName, FileMode.Create, FileAccess.Write)
                objWorkbook.Write(fs)
            End Using
        End Sub
    End Class

    Public Class ExcelWorksheetCollection
        Friend ReadOnly lstItens As New List(Of ExcelWorksheet)

        Public Function Add(ByVal worksheetName As String) As ExcelWorksheet
            Dim ws As New ExcelWorksheet(worksheetName)
            lstItens.Add(ws)
            Return ws
        End Function

        Public ReadOnly Property Count As Integer
            Get
                Return lstItens.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As ExcelWorksheet
            Get
                Return lstItens(index)
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal worksheetName As String) As ExcelWorksheet
            Get
                Return lstItens.Find(Function(ws) ws.Name = worksheetName)
            End Get
        End Property
    End Class

    Public Class ExcelWorksheet
        Public ReadOnly Property Name As String
        Public ReadOnly Property Cells As New CellRange
        Friend ReadOnly dicLargurasColunas As New Dictionary(Of Integer, Integer)

        Friend Sub New(ByVal strNome As String)
            Name = strNome
        End Sub

        ''' <summary>
        ''' The used rows: Count is one past the last row that holds a cell.
        ''' </summary>
        Public ReadOnly Property Rows As ExcelRowCollection
            Get
                Return New ExcelRowCollection(If(Cells.dicCelulas.Count = 0, 0, CInt(Cells.dicCelulas.Keys.Max() >> 16) + 1))
            End Get
        End Property

        Public ReadOnly Property Columns(ByVal index As Integer) As ExcelColumn
            Get
                Return New ExcelColumn(Me, index)
            End Get
        End Property

        ''' <summary>
        ''' The number of used columns: one past the last column that holds a cell.
        ''' </summary>
        Public Function CalculateMaxUsedColumns() As Integer
            Return If(Cells.dicCelulas.Count = 0, 0, Cells.dicCelulas.Keys.Max(Function(k) CInt(k And &HFFFF)) + 1)
        End Function
    End Class

    Public Class ExcelRowCollection
        Public ReadOnly Property Count As Integer

        Friend Sub New(ByVal intQuantidade As Integer)
            Count = intQuantidade
        End Sub
    End Class

    Public Class ExcelColumn
        Private ReadOnly wsPlanilha As ExcelWorksheet
        Private ReadOnly intColuna As Integer

        Friend Sub New(ByVal ws As ExcelWorksheet, ByVal intIndice As Integer)
            wsPlanilha = ws
            intColuna = intIndice
        End Sub

        ''' <summary>
        ''' Widens the column to its longest text (widths in 1/256 of a character).
        ''' </summary>
        Public Sub AutoFit()
            ' Width comes only from the length of each value's default text, not from font or
            ' number format. A longest text of 10 characters gives (10 + 2) × 256 = 3072, capped
            ' at 255 characters, whereas GemBox measures the text in its font.
            Dim intMaior As Integer = 0
            For Each kv As KeyValuePair(Of Long, ExcelCell) In wsPlanilha.Cells.dicCelulas
                If CInt(kv.Key And &HFFFF) = intColuna Then intMaior = Math.Max(intMaior, Convert.ToString(kv.Value.Value).Length)
            Next
            wsPlanilha.dicLargurasColunas(intColuna) = Math.Min(255, intMaior + 2) * 256
        End Sub
    End Class

    ''' <summary>
    ''' The cells of a worksheet, by zero-based row and column or by an A1-style name.
    ''' </summary>
    Public Class CellRange
        Friend ReadOnly dicCelulas As New Dictionary(Of Long, ExcelCell)

        Default Public ReadOnly Property Item(ByVal row As Integer, ByVal column As Integer) As ExcelCell
            Get
                Dim lngChave As Long = (CLng(row) << 16) Or column
                If Not dicCelulas.ContainsKey(lngChave) Then dicCelulas(lngChave) = New ExcelCell
                Return dicCelulas(lngChave)
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal name As String) As ExcelCell
            Get
                Dim objReferencia As New NPOI.SS.Util.CellReference(name)
                Return Item(objReferencia.Row, objReferencia.Col)
            End Get
        End Property
    End Class

    Public Class ExcelCell
        Public Property Value As Object
        Public ReadOnly Property Style As New CellStyle
    End Class

    Public Class CellStyle
        Public Property NumberFormat As String = ""
        Public ReadOnly Property Font As New ExcelFont
    End Class

    ''' <summary>
    ''' A cell's font; Weight is 400 for normal and 700 for bold.
    ''' </summary>
    Public Class ExcelFont
        Friend Const NormalWeight As Integer = 400
        Public Const BoldWeight As Integer = 700
        Public Property Weight As Integer = NormalWeight
    End Class

End Namespace

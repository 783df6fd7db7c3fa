' Stand-in for the outside library Crystal Reports (assembly CrystalDecisions), written over its
' callers in src/. Crystal Reports is a renderer and is not rebuilt: a report definition (rel\*.rpt)
' is a blank placeholder file, and a report keeps the rows and parameter values it is given and
' shows, prints or writes them as plain text.
Imports System.Collections
Imports System.ComponentModel
Imports System.Drawing
Imports System.Drawing.Printing
Imports System.IO
Imports System.Text

Namespace CrystalDecisions.CrystalReports.Engine

    ''' <summary>
    ''' A report: the definition read by Load, the rows given by SetDataSource, the parameter values
    ''' and the sub-reports.
    ''' </summary>
    Public Class ReportDocument
        Inherits Component

        Friend strNome As String = ""
        Private ReadOnly lstTabelas As New List(Of Tabela)
        Private ReadOnly dicParametros As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)
        Private ReadOnly objSubreports As New Subreports
        Private ReadOnly objPrintOptions As New PrintOptions
        Private strLinhasImpressao() As String
        Private intLinhaImpressao, intPaginaImpressao, intPaginaInicial, intPaginaFinal As Integer

        ''' <summary>
        ''' Reads the report definition; a missing or unreadable file throws, as the callers expect.
        ''' </summary>
        Public Sub Load(ByVal filename As String)
            File.ReadAllText(filename)
            strNome = Path.GetFileNameWithoutExtension(filename.Replace("\"c, "/"c))
        End Sub

        ''' <summary>
        ''' Takes the rows of a DataSet, DataTable, DataView, ADODB Recordset (read by late binding, its
        ''' position left on the first row) or a list of objects. The rows are copied, so the caller may
        ''' close its recordset afterwards.
        ''' </summary>
        Public Sub SetDataSource(ByVal dataSet As Object)
            lstTabelas.Clear()
            If TypeOf dataSet Is DataSet Then
                For Each dt As DataTable In CType(dataSet, DataSet).Tables
                    lstTabelas.Add(Tabela.DeDataTable(dt))
                Next
            ElseIf TypeOf dataSet Is DataTable Then
                lstTabelas.Add(Tabela.DeDataTable(CType(dataSet, DataTable)))
            ElseIf TypeOf dataSet Is DataView Then
                lstTabelas.Add(Tabela.DeDataTable(CType(dataSet, DataView).ToTable()))
            ElseIf dataSet IsNot Nothing AndAlso dataSet.GetType().GetProperty("Fields") IsNot Nothing Then
                lstTabelas.Add(Tabela.DeRecordset(dataSet))
            ElseIf TypeOf dataSet Is IEnumerable Then
                lstTabelas.Add(Tabela.DeObjetos(CType(dataSet, IEnumerable)))
            End If
        End Sub

        Public Sub SetParameterValue(ByVal name As String, ByVal val As Object)
            dicParametros(name) = val
        End Sub

        ''' <summary>
        ''' Closes the report: drops its definition, rows and parameter values.
        ''' </summary>
        Public Sub Close()
            strNome = ""
            lstTabelas.Clear()
            dicParametros.Clear()
        End Sub

        Public ReadOnly Property Subreports As Subreports
            Get
                Return objSubreports
            End Get
        End Property

        Public ReadOnly Property PrintOptions As PrintOptions
            Get
                Return objPrintOptions
            End Get
        End Property

        ''' <summary>
        ''' Writes the report as plain text (the only format this stand-in renders).
        ''' </summary>
        Public Sub ExportToDisk(ByVal formatType As CrystalDecisions.Shared.ExportFormatType, ByVal fileName As String)
            File.WriteAllText(fileName, GerarTexto(), Encoding.UTF8)
        End Sub

        ''' <summary>
        ''' Prints the report text on PrintOptions.PrinterName (empty: the default printer); pages 0 to 0 mean every page.
        ''' </summary>
        Public Sub PrintToPrinter(ByVal nCopies As Integer, ByVal collated As Boolean, ByVal startPageN As Integer, ByVal endPageN As Integer)
            Using objDocumento As New PrintDocument
                objDocumento.DocumentName = strNome
                If objPrintOptions.PrinterName <> "" Then objDocumento.PrinterSettings.PrinterName = objPrintOptions.PrinterName
                objDocumento.PrinterSettings.Copies = CShort(nCopies)
                objDocumento.PrinterSettings.Collate = collated
                strLinhasImpressao = GerarTexto().Split(New String() {vbCrLf}, StringSplitOptions.None)
                intLinhaImpressao = 0
                intPaginaImpressao = 0
                intPaginaInicial = startPageN
                intPaginaFinal = endPageN
                AddHandler objDocumento.PrintPage, AddressOf ImprimirPagina
                objDocumento.Print()
            End Using
        End Sub

        Private Sub ImprimirPagina(ByVal sender As Object, ByVal e As PrintPageEventArgs)
            Using fntTexto As New Font(FontFamily.GenericMonospace, 9)
                Dim sngAltura As Single = fntTexto.GetHeight(e.Graphics)
                Dim intPorPagina As Integer = Math.Max(1, CInt(Math.Floor(e.MarginBounds.Height / sngAltura)))
                ' Pages before the first one asked for are passed over without printing.
                Do While intPaginaImpressao + 1 < intPaginaInicial AndAlso intLinhaImpressao < strLinhasImpressao.Length
                    intLinhaImpressao += intPorPagina
                    intPaginaImpressao += 1
                Loop
                For i As Integer = 0 To intPorPagina - 1
                    If intLinhaImpressao >= strLinhasImpressao.Length Then Exit For
                    e.Graphics.DrawString(strLinhasImpressao(intLinhaImpressao), fntTexto, Brushes.Black, e.MarginBounds.Left, e.MarginBounds.Top + i * sngAltura)
                    intLinhaImpressao += 1
                Next
                intPaginaImpressao += 1
                e.HasMorePages = intLinhaImpressao < strLinhasImpressao.Length AndAlso (intPaginaFinal <= 0 OrElse intPaginaImpressao < intPaginaFinal)
            End Using
        End Sub

        ''' <summary>
        ''' The report as plain text: its name, the parameter values, the rows and each sub-report.
        ''' </summary>
        Friend Function GerarTexto() As String
            Dim sb As New StringBuilder
            Escrever(sb, "")
            Return sb.ToString()
        End Function

        Private Sub Escrever(ByVal sb As StringBuilder, ByVal strRecuo As String)
            sb.Append(strRecuo).Append("Relatório: ").Append(strNome).Append(vbCrLf)
            For Each kv As KeyValuePair(Of String, Object) In dicParametros
                sb.Append(strRecuo).Append("  ").Append(kv.Key).Append(" = ").Append(Convert.ToString(kv.Value)).Append(vbCrLf)
            Next
            For Each objTabela As Tabela In lstTabelas
                sb.Append(strRecuo).Append("  ").Append(String.Join(" | ", objTabela.Colunas)).Append(vbCrLf)
                For Each objLinha As Object() In objTabela.Linhas
                    sb.Append(strRecuo).Append("  ").Append(String.Join(" | ", Array.ConvertAll(objLinha, Function(v) Convert.ToString(v)))).Append(vbCrLf)
                Next
            Next
            For Each objSub As ReportDocument In objSubreports.lstItens
                objSub.Escrever(sb, strRecuo & "    ")
            Next
        End Sub

    End Class

    ''' <summary>
    ''' The printer a report goes to.
    ''' </summary>
    Public Class PrintOptions
        Public Property PrinterName As String = ""
    End Class

    ''' <summary>
    ''' A report whose definition is compiled into the program; it is named after its class.
    ''' </summary>
    Public Class ReportClass
        Inherits ReportDocument

        Public Sub New()
            strNome = Me.GetType().Name
        End Sub
    End Class

    ''' <summary>
    ''' The sub-reports of a report, by name or position. A placeholder definition holds none, so a
    ''' sub-report comes into being the first time it is asked for.
    ''' </summary>
    Public Class Subreports
        Friend ReadOnly lstItens As New List(Of ReportDocument)

        Default Public ReadOnly Property Item(ByVal subreportName As String) As ReportDocument
            Get
                Dim objSub As ReportDocument = lstItens.Find(Function(r) String.Equals(r.strNome, subreportName, StringComparison.OrdinalIgnoreCase))
                If objSub Is Nothing Then
                    objSub = New ReportDocument With {.strNome = subreportName}
                    lstItens.Add(objSub)
                End If
                Return objSub
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As ReportDocument
            Get
                Do While lstItens.Count <= index
                    lstItens.Add(New ReportDocument With {.strNome = CStr(lstItens.Count)})
                Loop
                Return lstItens(index)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Rows copied from a data source: column names and one array of values a row.
    ''' </summary>
    Friend Class Tabela
        Public ReadOnly Colunas As New List(Of String)
        Public ReadOnly Linhas As New List(Of Object())

        Public Shared Function DeDataTable(ByVal dt As DataTable) As Tabela
            Dim objTabela As New Tabela
            For Each dc As DataColumn In dt.Columns
                objTabela.Colunas.Add(dc.ColumnName)
            Next
            For Each dr As DataRow In dt.Rows
                objTabela.Linhas.Add(dr.ItemArray)
            Next
            Return objTabela
        End Function

        Public Shared Function DeRecordset(ByVal rs As Object) As Tabela
            Dim objTabela As New Tabela
            For i As Integer = 0 To rs.Fields.Count - 1
                objTabela.Colunas.Add(CStr(rs.Fields(i).Name))
            Next
            If rs.RecordCount <> 0 Then
                rs.MoveFirst()
                Do Until rs.EOF
                    Dim objValores(objTabela.Colunas.Count - 1) As Object
                    For i As Integer = 0 To objValores.Length - 1
                        objValores(i) = rs.Fields(i).Value
                    Next
                    objTabela.Linhas.Add(objValores)
                    rs.MoveNext()
                Loop
                rs.MoveFirst()
            End If
            Return objTabela
        End Function

        Public Shared Function DeObjetos(ByVal lista As IEnumerable) As Tabela
            Dim objTabela As New Tabela
            Dim objPropriedades() As Reflection.PropertyInfo = Nothing
            For Each objItem As Object In lista
                If objPropriedades Is Nothing Then
                    objPropriedades = Array.FindAll(objItem.GetType().GetProperties(), Function(p) p.GetIndexParameters().Length = 0)
                    objTabela.Colunas.AddRange(Array.ConvertAll(objPropriedades, Function(p) p.Name))
                End If
                objTabela.Linhas.Add(Array.ConvertAll(objPropriedades, Function(p) p.GetValue(objItem, Nothing)))
            Next
            Return objTabela
        End Function
    End Class

End Namespace

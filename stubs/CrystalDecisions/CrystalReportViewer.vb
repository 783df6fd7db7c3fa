' Stand-in for the outside library Crystal Reports (assembly CrystalDecisions), written over its
' callers in src/: the report viewer control. It shows the report as plain text, with buttons to
' print it and to write it to a text file.
Imports System.Drawing
Imports System.Windows.Forms
Imports CrystalDecisions.CrystalReports.Engine

Namespace CrystalDecisions.Windows.Forms

    Public Class CrystalReportViewer
        Inherits UserControl

        Private ReadOnly txtRelatorio As New TextBox With {.Multiline = True, .ReadOnly = True, .WordWrap = False,
            .ScrollBars = ScrollBars.Both, .Dock = DockStyle.Fill, .BackColor = SystemColors.Window,
            .Font = New Font(FontFamily.GenericMonospace, 9)}
        Private ReadOnly tspFerramentas As New ToolStrip With {.Dock = DockStyle.Top}
        Private objReportSource As Object

        Public Sub New()
            tspFerramentas.Items.Add("Imprimir", Nothing, Sub() PrintReport())
            tspFerramentas.Items.Add("Exportar", Nothing, Sub() ExportReport())
            Controls.Add(txtRelatorio)
            Controls.Add(tspFerramentas)
        End Sub

        ''' <summary>
        ''' The ReportDocument shown; setting it shows it at once.
        ''' </summary>
        Public Property ReportSource As Object
            Get
                Return objReportSource
            End Get
            Set(ByVal value As Object)
                objReportSource = value
                RefreshReport()
            End Set
        End Property

        Public Sub RefreshReport()
            Dim objRelatorio As ReportDocument = TryCast(objReportSource, ReportDocument)
            txtRelatorio.Text = If(objRelatorio Is Nothing, "", objRelatorio.GerarTexto())
            txtRelatorio.Select(0, 0)
        End Sub

        ''' <summary>
        ''' Sets the zoom in percent of the normal size; a text view has no page to fit, so levels
        ''' under 25 keep the normal size.
        ''' </summary>
        Public Sub Zoom(ByVal zoomLevel As Integer)
            If zoomLevel >= 25 Then txtRelatorio.Font = New Font(FontFamily.GenericMonospace, 9.0F * zoomLevel / 100)
        End Sub

        Public Sub PrintReport()
            Dim objRelatorio As ReportDocument = TryCast(objReportSource, ReportDocument)
            If objRelatorio Is Nothing Then Exit Sub
            Try
                objRelatorio.PrintToPrinter(1, False, 0, 0)
            Catch ex As Exception
                MessageBox.Show(ex.Message, "Imprimir", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End Sub

        Public Sub ExportReport()
            Dim objRelatorio As ReportDocument = TryCast(objReportSource, ReportDocument)
            If objRelatorio Is Nothing Then Exit Sub
            Using dlgSalvar As New SaveFileDialog With {.Filter = "Texto (*.txt)|*.txt", .FileName = objRelatorio.strNome & ".txt"}
                If dlgSalvar.ShowDialog(Me) = DialogResult.OK Then
                    objRelatorio.ExportToDisk(CrystalDecisions.Shared.ExportFormatType.Text, dlgSalvar.FileName)
                End If
            End Using
        End Sub

    End Class

End Namespace

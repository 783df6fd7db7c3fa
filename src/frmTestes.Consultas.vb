' Wires the form's test buttons to printing and query routines, each called with fixed literal
' arguments and the form as owner. Most handlers pass straight through to a module routine. One
' handler loads a Crystal Reports file and hands the loaded document to a report viewer window.
' Handlers keep no state between clicks, so they can run in any order.
Imports System.Windows.Forms.DataVisualization.Charting
Imports CrystalDecisions.CrystalReports.Engine
Imports Relatorio.UI
Imports CrystalDecisions.Shared
Imports System.DirectoryServices
Imports ADODB
Imports Modulos
Imports GemBox.Spreadsheet


Partial Public Class frmTestes
    Inherits System.Windows.Forms.Form

    Private Sub DataGridView1_CellContentClick(sender As Object, e As DataGridViewCellEventArgs)

    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' When Utilizar_fatwin is "S" the click does nothing; any other value prints through
        ' modImpressaoFatD.
        If Utilizar_fatwin = "S" Then
        Else
            modImpressaoFatD.ImprimirFaturaGrupoB(0, 20, "201206", Me)
        End If
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        ImprimeOS("20130815163134", 4201, "BABABABA", "30.02 DESLIGAMENTO À PEDIDO SOLICITADO", Me, False, "1", "uc", False, "")
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        ImprimeCroquiOS("20130815163134", "2", 4201, Me, False, "uc")
    End Sub

    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        ImprimirReclamacao(Me, "20131029194338", 2, False)
    End Sub

    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        ' The caption and the SQL text go in as one-element arrays, matched by position.
        Dim novo As New Apoio.UI.frmResultado("Janela dos Infernos", {"Classificação Comercial"}, {"SELECT * FROM `classificacao_comercial` "}, 800, 600, FormWindowState.Maximized)
        novo.Show(Me)

    End Sub

    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click
        ImprimirContratoNovaLigacao(Me, False, 30, "uc_nova_ligacao", "consumidor")
    End Sub

    Private Sub Button8_Click(sender As Object, e As EventArgs) Handles Button8.Click

    End Sub

    Private Sub Button9_Click(sender As Object, e As EventArgs) Handles Button9.Click
        Dim rpt As New ReportDocument()
        Dim html As String = ""
        Dim rsUC As New Recordset
        Try
            ' The path is built from the executable's folder, so the report must sit in a rel
            ' subfolder beside it.
            rpt.Load(My.Application.Info.DirectoryPath & "\rel\rptAPR.rpt")
        Catch ex As Exception
            ' A missing or unreadable report file shows the error, and no window opens.
            MessageBox.Show(Me, ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try
        Dim novo As New Apoio.UI.frmRelatorio
        novo.Text = "Croqui"
        ' The viewer receives the loaded document rather than a path, which is why it is created
        ' only after loading succeeds.
        novo.cryRpt = rpt
        novo.Show(Me)
    End Sub

    Private Sub Button10_Click(sender As Object, e As EventArgs) Handles Button10.Click
        ImprimirAutorizacaoTransferencia(20946, 201408050942000, Me)
    End Sub

End Class

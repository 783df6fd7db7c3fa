' Designer-side part of a Windows form that holds a spreadsheet object, export flag, file path,
' row counter and data-table fields, and releases its designer components when disposed.
Imports System.Data
Imports GemBox.Spreadsheet
Imports Cadastro.Dominio
Imports Cadastro.Negocio
Imports Apoio.UI
Imports Modulos.Funcoes

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmRelatorioAnexo3QualidadeAtendimento
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Private exc_arq As New GemBox.Spreadsheet.ExcelFile

    Private booExportar As Boolean = False

    Private pCaminhoCsv As String = ""
    Private pNomeArquivo As String = ""
    Private pintLinha As Integer = 0

    Dim dtbTabela As New DataTable
    Dim dtwRegistros As DataRow
    Dim dtsDados As New DataSet

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Components stays Nothing when no designer component was created, so the check avoids
            ' a null call.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Sits in Finally so the base form is still disposed even if disposing the components
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class

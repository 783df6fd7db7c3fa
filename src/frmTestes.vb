Imports ADODB
Imports Apoio.UI
Imports Veiculos.UI
Imports Apoio
Imports Modulos
Imports GemBox.Spreadsheet
Imports System.Xml.Serialization
Imports Cadastro.UI
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports Cep_Nss
Imports System.Data.SqlClient
Imports MelreLia.Modulos.Objetos

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmTestes
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs as a field initializer, so the flag is read each time a form instance is created,
    ''' before InitializeComponent, and stays fixed for that instance's lifetime.
    ''' </summary>
    Dim Utilizar_fatwin As String = Modulos.classPrincipal.GetConfig("bd.utilizar.fatwin", Nothing, "", "")

    ''' <summary>
    ''' InitializeComponent must run first: the WithEvents control fields stay Nothing until it
    ''' assigns them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Descartar substituições de formulário para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally makes sure the base class releases the window handle even if disposing the
        ' container throws.
        Try
            ' When disposing is False the call comes from finalization, where other managed
            ' objects may already be finalized, so the container is left alone.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Button34 As Button

    Private Sub Button23_Click(sender As Object, e As EventArgs) Handles Button23.Click
        Dim frm As New frmImportaMedidores
        frm.Show(Me)
    End Sub

    Private Sub Button24_Click(sender As Object, e As EventArgs) Handles Button24.Click
        Dim frm As New frmEnvioEmail("Teste", "Teste de envio de e-mail.", "")
        frm.Show(Me)
    End Sub

    Private Sub btnNovoDanoEletricoSolicitacao_Click(sender As Object, e As EventArgs) Handles btnNovoDanoEletricoSolicitacao.Click
        Dim frm As New frmNovoDanoEletricoSolicitacao
        frm.Show(Me)
    End Sub
End Class

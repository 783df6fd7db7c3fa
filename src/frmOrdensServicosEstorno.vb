<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmOrdensServicosEstorno
    Inherits System.Windows.Forms.Form

    'Métodos Publicos

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    'Descartar substituições de formulário para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Components are released only when disposing is true. A call from the finalizer passes
        ' false, and then other managed objects must not be touched.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' This sits in Finally so the base form is always disposed, even if releasing the
            ' components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets the handlers bind to these controls through Handles clauses.
    ''' InitializeComponent must run before any of them is used, so New calls it first.
    ''' </summary>
    Friend WithEvents tspPrincipal As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbPesquisar As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbEstornar As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbExcluir As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbFechar As System.Windows.Forms.ToolStripButton
    Friend WithEvents gbxDadosOrdemServicoPrincipal As System.Windows.Forms.GroupBox
    Friend WithEvents txtProtocolo As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents gbxOrdensServicos As System.Windows.Forms.GroupBox
    Friend WithEvents dwgOrdensServicos As System.Windows.Forms.DataGridView
    Friend WithEvents btnLocalizar As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtClassificacaoComercial As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtSolicitante As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtDtConclusao As System.Windows.Forms.TextBox
    Friend WithEvents txtDtCancelada As System.Windows.Forms.TextBox
    Friend WithEvents txtDtReprovacao As System.Windows.Forms.TextBox
    Friend WithEvents txtDtSolicitacao As System.Windows.Forms.TextBox
    Friend WithEvents txtStatusSub As System.Windows.Forms.TextBox
    Friend WithEvents txtStatus As System.Windows.Forms.TextBox
    Friend WithEvents txtNomeConsumidor As System.Windows.Forms.TextBox
    Friend WithEvents txtIdConsumidor As System.Windows.Forms.TextBox
    Friend WithEvents txtNomeUC As System.Windows.Forms.TextBox
    Friend WithEvents txtIdUc As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtZLC As System.Windows.Forms.TextBox
    Friend WithEvents txtSeqOs As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtProtocoloSub As System.Windows.Forms.TextBox
    Friend WithEvents gbxMotivoEstornoExclusao As System.Windows.Forms.GroupBox
    Friend WithEvents txtMotivo As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents cmbMotivos As System.Windows.Forms.ComboBox
    Friend WithEvents dtpConclusao As System.Windows.Forms.DateTimePicker
    Friend WithEvents btnRecarregaMotivos As System.Windows.Forms.Button
    Friend WithEvents txtIdClassComercial As System.Windows.Forms.TextBox

    'Variáveis
    Dim istrEvento As String = "Estornado"
    ''' <summary>
    ''' Meter and service-line values come in pairs, one field with the Ant suffix and one without,
    ''' for both the OS and UC groups. This keeps the data from before and after the order apart.
    ''' Read and write the matching field of a pair, or the reversal will mix the two states.
    ''' </summary>
    Private ilngIdMedidorOS As Long = 0
    Private istrNrMedidorOS As String = ""
    Private ilngIdMedidorOSAnt As Long = 0
    Private istrNrMedidorOSAnt As String = ""
    Private ilngIdRamalOS As Long = 0
    Private ilngIdRamalOSAnt As Long = 0
    Private iintProcedente As Integer = 0
    ''' <summary>
    ''' These UC fields have an Ant version only, so they keep a single state of phase type,
    ''' connection phase and voltage.
    ''' </summary>
    Private istrUcTipoFaseAnt As String = ""
    Private istrUcFaseLigacaoAnt As String = ""
    Private istrUcTensaoAnt As String = ""
    Private ilngIdMedidorUC As Long = 0
    Private istrNrMedidorUC As String = ""
    Private ilngIdMedidorUCAnt As Long = 0
    Private istrNrMedidorUCAnt As String = ""
    Private ilngIdRamalUC As Long = 0
    Private ilngIdRamalUCAnt As Long = 0

End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmReligacaoAutomatica
    Inherits System.Windows.Forms.Form

    'Descartar substituições de formulário para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.tsMenuPrincipal = New System.Windows.Forms.ToolStrip()
        Me.btPesquisar = New System.Windows.Forms.ToolStripButton()
        Me.btGerarOS = New System.Windows.Forms.ToolStripButton()
        Me.btFechar = New System.Windows.Forms.ToolStripButton()
        Me.lvUnidades = New System.Windows.Forms.ListView()
        Me.colUC = New System.Windows.Forms.ColumnHeader()
        Me.colZLC = New System.Windows.Forms.ColumnHeader()
        Me.colNome = New System.Windows.Forms.ColumnHeader()
        Me.colProtocolo = New System.Windows.Forms.ColumnHeader()
        Me.colCorte = New System.Windows.Forms.ColumnHeader()
        Me.ssStatus = New System.Windows.Forms.StatusStrip()
        Me.lblQuantidade = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tsMenuPrincipal.SuspendLayout()
        Me.ssStatus.SuspendLayout()
        Me.SuspendLayout()
        '
        'tsMenuPrincipal
        '
        Me.tsMenuPrincipal.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btPesquisar, Me.btGerarOS, Me.btFechar})
        Me.tsMenuPrincipal.Name = "tsMenuPrincipal"
        '
        'btPesquisar
        '
        Me.btPesquisar.Name = "btPesquisar"
        Me.btPesquisar.Text = "&Pesquisar"
        '
        'btGerarOS
        '
        Me.btGerarOS.Name = "btGerarOS"
        Me.btGerarOS.Text = "&Gerar OS"
        '
        'btFechar
        '
        Me.btFechar.Name = "btFechar"
        Me.btFechar.Text = "&Fechar"
        '
        'lvUnidades
        '
        Me.lvUnidades.CheckBoxes = True
        Me.lvUnidades.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colUC, Me.colZLC, Me.colNome, Me.colProtocolo, Me.colCorte})
        Me.lvUnidades.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvUnidades.FullRowSelect = True
        Me.lvUnidades.Name = "lvUnidades"
        Me.lvUnidades.View = System.Windows.Forms.View.Details
        Me.colUC.Text = "Cód.UC"
        Me.colUC.Width = 70
        Me.colZLC.Text = "ZLC"
        Me.colZLC.Width = 100
        Me.colNome.Text = "Nome"
        Me.colNome.Width = 250
        Me.colProtocolo.Text = "O.S. de suspensão"
        Me.colProtocolo.Width = 130
        Me.colCorte.Text = "Corte"
        Me.colCorte.Width = 80
        '
        'ssStatus
        '
        Me.ssStatus.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblQuantidade})
        Me.ssStatus.Name = "ssStatus"
        Me.lblQuantidade.Name = "lblQuantidade"
        Me.lblQuantidade.Text = "Registro(s): 0"
        '
        'frmReligacaoAutomatica
        '
        Me.ClientSize = New System.Drawing.Size(680, 420)
        Me.Controls.Add(Me.lvUnidades)
        Me.Controls.Add(Me.ssStatus)
        Me.Controls.Add(Me.tsMenuPrincipal)
        Me.Name = "frmReligacaoAutomatica"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Religação Automática de Unidades com Suspensão Paga"
        Me.tsMenuPrincipal.ResumeLayout(False)
        Me.tsMenuPrincipal.PerformLayout()
        Me.ssStatus.ResumeLayout(False)
        Me.ssStatus.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tsMenuPrincipal As System.Windows.Forms.ToolStrip
    Friend WithEvents btPesquisar As System.Windows.Forms.ToolStripButton
    Friend WithEvents btGerarOS As System.Windows.Forms.ToolStripButton
    Friend WithEvents btFechar As System.Windows.Forms.ToolStripButton
    Friend WithEvents lvUnidades As System.Windows.Forms.ListView
    Friend WithEvents colUC As System.Windows.Forms.ColumnHeader
    Friend WithEvents colZLC As System.Windows.Forms.ColumnHeader
    Friend WithEvents colNome As System.Windows.Forms.ColumnHeader
    Friend WithEvents colProtocolo As System.Windows.Forms.ColumnHeader
    Friend WithEvents colCorte As System.Windows.Forms.ColumnHeader
    Friend WithEvents ssStatus As System.Windows.Forms.StatusStrip
    Friend WithEvents lblQuantidade As System.Windows.Forms.ToolStripStatusLabel
End Class

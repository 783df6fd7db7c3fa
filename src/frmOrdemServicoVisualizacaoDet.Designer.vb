<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmOrdemServicoVisualizacaoDet
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then components.Dispose()
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.tsMenuSuperior = New System.Windows.Forms.ToolStrip()
        Me.btFechar = New System.Windows.Forms.ToolStripButton()
        Me.dtgDetalhes = New System.Windows.Forms.DataGridView()
        Me.colCampo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colValor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.dtgDetalhes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tsMenuSuperior
        '
        Me.tsMenuSuperior.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btFechar})
        Me.tsMenuSuperior.Name = "tsMenuSuperior"
        '
        'btFechar
        '
        Me.btFechar.Name = "btFechar"
        Me.btFechar.Text = "Fechar"
        '
        'dtgDetalhes
        '
        Me.dtgDetalhes.AllowUserToAddRows = False
        Me.dtgDetalhes.AllowUserToDeleteRows = False
        Me.dtgDetalhes.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dtgDetalhes.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colCampo, Me.colValor})
        Me.dtgDetalhes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dtgDetalhes.Name = "dtgDetalhes"
        Me.dtgDetalhes.ReadOnly = True
        Me.dtgDetalhes.RowHeadersVisible = False
        Me.colCampo.HeaderText = "Campo"
        Me.colCampo.Name = "colCampo"
        Me.colValor.HeaderText = "Valor"
        Me.colValor.Name = "colValor"
        '
        'frmOrdemServicoVisualizacaoDet
        '
        Me.ClientSize = New System.Drawing.Size(520, 560)
        Me.Controls.Add(Me.dtgDetalhes)
        Me.Controls.Add(Me.tsMenuSuperior)
        Me.Name = "frmOrdemServicoVisualizacaoDet"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Detalhes da OS"
        CType(Me.dtgDetalhes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents tsMenuSuperior As System.Windows.Forms.ToolStrip
    Friend WithEvents btFechar As System.Windows.Forms.ToolStripButton
    Friend WithEvents dtgDetalhes As System.Windows.Forms.DataGridView
    Friend WithEvents colCampo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colValor As System.Windows.Forms.DataGridViewTextBoxColumn
End Class

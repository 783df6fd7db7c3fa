<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmOrdemServicoConsMovto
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
        Me.gbxVeiculos = New System.Windows.Forms.GroupBox()
        Me.dtgVeiculos = New System.Windows.Forms.DataGridView()
        Me.gbxColaboradores = New System.Windows.Forms.GroupBox()
        Me.dtgColaboradores = New System.Windows.Forms.DataGridView()
        CType(Me.dtgVeiculos, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtgColaboradores, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tsMenuSuperior
        '
        Me.tsMenuSuperior.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btFechar})
        Me.tsMenuSuperior.Name = "tsMenuSuperior"
        Me.btFechar.Name = "btFechar"
        Me.btFechar.Text = "Fechar"
        '
        'gbxVeiculos
        '
        Me.gbxVeiculos.Controls.Add(Me.dtgVeiculos)
        Me.gbxVeiculos.Location = New System.Drawing.Point(8, 30)
        Me.gbxVeiculos.Size = New System.Drawing.Size(760, 220)
        Me.gbxVeiculos.Name = "gbxVeiculos"
        Me.gbxVeiculos.Text = "Veículos"
        Me.dtgVeiculos.AllowUserToAddRows = False
        Me.dtgVeiculos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dtgVeiculos.Name = "dtgVeiculos"
        Me.dtgVeiculos.ReadOnly = True
        Me.dtgVeiculos.RowHeadersVisible = False
        '
        'gbxColaboradores
        '
        Me.gbxColaboradores.Controls.Add(Me.dtgColaboradores)
        Me.gbxColaboradores.Location = New System.Drawing.Point(8, 256)
        Me.gbxColaboradores.Size = New System.Drawing.Size(760, 180)
        Me.gbxColaboradores.Name = "gbxColaboradores"
        Me.gbxColaboradores.Text = "Colaboradores"
        Me.dtgColaboradores.AllowUserToAddRows = False
        Me.dtgColaboradores.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dtgColaboradores.Name = "dtgColaboradores"
        Me.dtgColaboradores.ReadOnly = True
        Me.dtgColaboradores.RowHeadersVisible = False
        '
        'frmOrdemServicoConsMovto
        '
        Me.ClientSize = New System.Drawing.Size(776, 444)
        Me.Controls.Add(Me.gbxColaboradores)
        Me.Controls.Add(Me.gbxVeiculos)
        Me.Controls.Add(Me.tsMenuSuperior)
        Me.Name = "frmOrdemServicoConsMovto"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Movimentação de Veículos e Colaboradores"
        CType(Me.dtgVeiculos, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtgColaboradores, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents tsMenuSuperior As System.Windows.Forms.ToolStrip
    Friend WithEvents btFechar As System.Windows.Forms.ToolStripButton
    Friend WithEvents gbxVeiculos As System.Windows.Forms.GroupBox
    Friend WithEvents dtgVeiculos As System.Windows.Forms.DataGridView
    Friend WithEvents gbxColaboradores As System.Windows.Forms.GroupBox
    Friend WithEvents dtgColaboradores As System.Windows.Forms.DataGridView
End Class

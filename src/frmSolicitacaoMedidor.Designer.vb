<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSolicitacaoMedidor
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
        Me.pnlFiltro = New System.Windows.Forms.Panel()
        Me.lblPeriodo = New System.Windows.Forms.Label()
        Me.dtpInicio = New System.Windows.Forms.DateTimePicker()
        Me.dtpFim = New System.Windows.Forms.DateTimePicker()
        Me.btPesquisar = New System.Windows.Forms.Button()
        Me.btFechar = New System.Windows.Forms.Button()
        Me.lblTotal = New System.Windows.Forms.Label()
        Me.dgvOrdens = New System.Windows.Forms.DataGridView()
        Me.pnlFiltro.SuspendLayout()
        CType(Me.dgvOrdens, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlFiltro
        '
        Me.pnlFiltro.Controls.Add(Me.lblPeriodo)
        Me.pnlFiltro.Controls.Add(Me.dtpInicio)
        Me.pnlFiltro.Controls.Add(Me.dtpFim)
        Me.pnlFiltro.Controls.Add(Me.btPesquisar)
        Me.pnlFiltro.Controls.Add(Me.btFechar)
        Me.pnlFiltro.Controls.Add(Me.lblTotal)
        Me.pnlFiltro.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlFiltro.Name = "pnlFiltro"
        Me.pnlFiltro.Size = New System.Drawing.Size(784, 64)
        '
        'lblPeriodo
        '
        Me.lblPeriodo.AutoSize = True
        Me.lblPeriodo.Location = New System.Drawing.Point(12, 13)
        Me.lblPeriodo.Name = "lblPeriodo"
        Me.lblPeriodo.Text = "Abertas de:"
        '
        'dtpInicio
        '
        Me.dtpInicio.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dtpInicio.Location = New System.Drawing.Point(90, 10)
        Me.dtpInicio.Name = "dtpInicio"
        Me.dtpInicio.Size = New System.Drawing.Size(100, 20)
        '
        'dtpFim
        '
        Me.dtpFim.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dtpFim.Location = New System.Drawing.Point(196, 10)
        Me.dtpFim.Name = "dtpFim"
        Me.dtpFim.Size = New System.Drawing.Size(100, 20)
        '
        'btPesquisar
        '
        Me.btPesquisar.Location = New System.Drawing.Point(302, 8)
        Me.btPesquisar.Name = "btPesquisar"
        Me.btPesquisar.Size = New System.Drawing.Size(75, 23)
        Me.btPesquisar.Text = "Pesquisar"
        '
        'btFechar
        '
        Me.btFechar.Location = New System.Drawing.Point(383, 8)
        Me.btFechar.Name = "btFechar"
        Me.btFechar.Size = New System.Drawing.Size(75, 23)
        Me.btFechar.Text = "Fechar"
        '
        'lblTotal
        '
        Me.lblTotal.AutoSize = True
        Me.lblTotal.Location = New System.Drawing.Point(12, 42)
        Me.lblTotal.Name = "lblTotal"
        Me.lblTotal.Text = "Medidores: 0"
        '
        'dgvOrdens
        '
        Me.dgvOrdens.AllowUserToAddRows = False
        Me.dgvOrdens.AllowUserToDeleteRows = False
        Me.dgvOrdens.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvOrdens.Name = "dgvOrdens"
        Me.dgvOrdens.ReadOnly = True
        '
        'frmSolicitacaoMedidor
        '
        Me.ClientSize = New System.Drawing.Size(784, 461)
        Me.Controls.Add(Me.dgvOrdens)
        Me.Controls.Add(Me.pnlFiltro)
        Me.Name = "frmSolicitacaoMedidor"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Solicitação de Medidores"
        Me.pnlFiltro.ResumeLayout(False)
        Me.pnlFiltro.PerformLayout()
        CType(Me.dgvOrdens, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlFiltro As System.Windows.Forms.Panel
    Friend WithEvents lblPeriodo As System.Windows.Forms.Label
    Friend WithEvents dtpInicio As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpFim As System.Windows.Forms.DateTimePicker
    Friend WithEvents btPesquisar As System.Windows.Forms.Button
    Friend WithEvents btFechar As System.Windows.Forms.Button
    Friend WithEvents lblTotal As System.Windows.Forms.Label
    Friend WithEvents dgvOrdens As System.Windows.Forms.DataGridView
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEspelhoTabelaMedidor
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
        Me.lblNumero = New System.Windows.Forms.Label()
        Me.txtNumero = New System.Windows.Forms.TextBox()
        Me.btPesquisar = New System.Windows.Forms.Button()
        Me.btFechar = New System.Windows.Forms.Button()
        Me.lblQuantidade = New System.Windows.Forms.Label()
        Me.dgvMedidores = New System.Windows.Forms.DataGridView()
        Me.pnlFiltro.SuspendLayout()
        CType(Me.dgvMedidores, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlFiltro
        '
        Me.pnlFiltro.Controls.Add(Me.lblNumero)
        Me.pnlFiltro.Controls.Add(Me.txtNumero)
        Me.pnlFiltro.Controls.Add(Me.btPesquisar)
        Me.pnlFiltro.Controls.Add(Me.btFechar)
        Me.pnlFiltro.Controls.Add(Me.lblQuantidade)
        Me.pnlFiltro.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlFiltro.Name = "pnlFiltro"
        Me.pnlFiltro.Size = New System.Drawing.Size(784, 40)
        '
        'lblNumero
        '
        Me.lblNumero.AutoSize = True
        Me.lblNumero.Location = New System.Drawing.Point(12, 13)
        Me.lblNumero.Name = "lblNumero"
        Me.lblNumero.Size = New System.Drawing.Size(110, 13)
        Me.lblNumero.Text = "Número do medidor:"
        '
        'txtNumero
        '
        Me.txtNumero.Location = New System.Drawing.Point(128, 10)
        Me.txtNumero.Name = "txtNumero"
        Me.txtNumero.Size = New System.Drawing.Size(150, 20)
        '
        'btPesquisar
        '
        Me.btPesquisar.Location = New System.Drawing.Point(284, 8)
        Me.btPesquisar.Name = "btPesquisar"
        Me.btPesquisar.Size = New System.Drawing.Size(75, 23)
        Me.btPesquisar.Text = "Pesquisar"
        '
        'btFechar
        '
        Me.btFechar.Location = New System.Drawing.Point(365, 8)
        Me.btFechar.Name = "btFechar"
        Me.btFechar.Size = New System.Drawing.Size(75, 23)
        Me.btFechar.Text = "Fechar"
        '
        'lblQuantidade
        '
        Me.lblQuantidade.AutoSize = True
        Me.lblQuantidade.Location = New System.Drawing.Point(456, 13)
        Me.lblQuantidade.Name = "lblQuantidade"
        Me.lblQuantidade.Size = New System.Drawing.Size(150, 13)
        Me.lblQuantidade.Text = "Registro(s): 0"
        '
        'dgvMedidores
        '
        Me.dgvMedidores.AllowUserToAddRows = False
        Me.dgvMedidores.AllowUserToDeleteRows = False
        Me.dgvMedidores.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvMedidores.Name = "dgvMedidores"
        Me.dgvMedidores.ReadOnly = True
        '
        'frmEspelhoTabelaMedidor
        '
        Me.ClientSize = New System.Drawing.Size(784, 461)
        Me.Controls.Add(Me.dgvMedidores)
        Me.Controls.Add(Me.pnlFiltro)
        Me.Name = "frmEspelhoTabelaMedidor"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Espelho da Tabela Medidor"
        Me.pnlFiltro.ResumeLayout(False)
        Me.pnlFiltro.PerformLayout()
        CType(Me.dgvMedidores, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlFiltro As System.Windows.Forms.Panel
    Friend WithEvents lblNumero As System.Windows.Forms.Label
    Friend WithEvents txtNumero As System.Windows.Forms.TextBox
    Friend WithEvents btPesquisar As System.Windows.Forms.Button
    Friend WithEvents btFechar As System.Windows.Forms.Button
    Friend WithEvents lblQuantidade As System.Windows.Forms.Label
    Friend WithEvents dgvMedidores As System.Windows.Forms.DataGridView
End Class

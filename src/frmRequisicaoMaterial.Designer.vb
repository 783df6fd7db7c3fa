<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRequisicaoMaterial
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
        Me.btAdicionar = New System.Windows.Forms.ToolStripButton()
        Me.btExcluir = New System.Windows.Forms.ToolStripButton()
        Me.btFechar = New System.Windows.Forms.ToolStripButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtSequencia = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtDescricao = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtQuantidade = New System.Windows.Forms.TextBox()
        Me.dtgItens = New System.Windows.Forms.DataGridView()
        CType(Me.dtgItens, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tsMenuSuperior
        '
        Me.tsMenuSuperior.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btAdicionar, Me.btExcluir, Me.btFechar})
        Me.tsMenuSuperior.Name = "tsMenuSuperior"
        Me.btAdicionar.Name = "btAdicionar"
        Me.btAdicionar.Text = "&Adicionar"
        Me.btExcluir.Name = "btExcluir"
        Me.btExcluir.Text = "&Excluir"
        Me.btFechar.Name = "btFechar"
        Me.btFechar.Text = "Fechar"
        '
        'Campos
        '
        Me.Label1.Location = New System.Drawing.Point(8, 36)
        Me.Label1.Size = New System.Drawing.Size(70, 20)
        Me.Label1.Text = "Seq. OS:"
        Me.txtSequencia.Location = New System.Drawing.Point(80, 33)
        Me.txtSequencia.Name = "txtSequencia"
        Me.txtSequencia.ReadOnly = True
        Me.txtSequencia.Size = New System.Drawing.Size(90, 20)
        Me.Label2.Location = New System.Drawing.Point(8, 64)
        Me.Label2.Size = New System.Drawing.Size(70, 20)
        Me.Label2.Text = "Material:"
        Me.txtDescricao.AccessibleDescription = "Material"
        Me.txtDescricao.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDescricao.Location = New System.Drawing.Point(80, 61)
        Me.txtDescricao.Name = "txtDescricao"
        Me.txtDescricao.Size = New System.Drawing.Size(330, 20)
        Me.Label3.Location = New System.Drawing.Point(420, 64)
        Me.Label3.Size = New System.Drawing.Size(45, 20)
        Me.Label3.Text = "Qtde.:"
        Me.txtQuantidade.AccessibleDescription = "Quantidade"
        Me.txtQuantidade.Location = New System.Drawing.Point(468, 61)
        Me.txtQuantidade.Name = "txtQuantidade"
        Me.txtQuantidade.Size = New System.Drawing.Size(80, 20)
        '
        'dtgItens
        '
        Me.dtgItens.AllowUserToAddRows = False
        Me.dtgItens.Location = New System.Drawing.Point(8, 92)
        Me.dtgItens.Name = "dtgItens"
        Me.dtgItens.ReadOnly = True
        Me.dtgItens.RowHeadersVisible = False
        Me.dtgItens.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dtgItens.Size = New System.Drawing.Size(540, 260)
        '
        'frmRequisicaoMaterial
        '
        Me.ClientSize = New System.Drawing.Size(556, 360)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.dtgItens, Me.txtQuantidade, Me.Label3, Me.txtDescricao, Me.Label2, Me.txtSequencia, Me.Label1, Me.tsMenuSuperior})
        Me.Name = "frmRequisicaoMaterial"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Requisição de Material"
        CType(Me.dtgItens, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents tsMenuSuperior As System.Windows.Forms.ToolStrip
    Friend WithEvents btAdicionar As System.Windows.Forms.ToolStripButton
    Friend WithEvents btExcluir As System.Windows.Forms.ToolStripButton
    Friend WithEvents btFechar As System.Windows.Forms.ToolStripButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtSequencia As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtDescricao As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtQuantidade As System.Windows.Forms.TextBox
    Friend WithEvents dtgItens As System.Windows.Forms.DataGridView
End Class

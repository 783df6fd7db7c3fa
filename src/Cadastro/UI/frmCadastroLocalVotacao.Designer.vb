Namespace Global.Cadastro.UI

    <Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
    Partial Class frmCadastroLocalVotacao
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
            Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
            Me.btNovo = New System.Windows.Forms.ToolStripButton()
            Me.btSalvar = New System.Windows.Forms.ToolStripButton()
            Me.btExcluir = New System.Windows.Forms.ToolStripButton()
            Me.btFechar = New System.Windows.Forms.ToolStripButton()
            Me.Label1 = New System.Windows.Forms.Label()
            Me.txtCodigo = New System.Windows.Forms.TextBox()
            Me.Label2 = New System.Windows.Forms.Label()
            Me.txtIdConsumidor = New System.Windows.Forms.TextBox()
            Me.btPesqConsumidor = New System.Windows.Forms.Button()
            Me.txtNomeConsumidor = New System.Windows.Forms.TextBox()
            Me.Label3 = New System.Windows.Forms.Label()
            Me.txtLocal = New System.Windows.Forms.TextBox()
            Me.lvLocais = New System.Windows.Forms.ListView()
            Me.colCodigo = New System.Windows.Forms.ColumnHeader()
            Me.colConsumidor = New System.Windows.Forms.ColumnHeader()
            Me.colNome = New System.Windows.Forms.ColumnHeader()
            Me.colLocal = New System.Windows.Forms.ColumnHeader()
            Me.ToolStrip1.SuspendLayout()
            Me.SuspendLayout()
            '
            'ToolStrip1
            '
            Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btNovo, Me.btSalvar, Me.btExcluir, Me.btFechar})
            Me.ToolStrip1.Name = "ToolStrip1"
            '
            'btNovo
            '
            Me.btNovo.Name = "btNovo"
            Me.btNovo.Text = "&Novo"
            '
            'btSalvar
            '
            Me.btSalvar.Name = "btSalvar"
            Me.btSalvar.Text = "&Salvar"
            '
            'btExcluir
            '
            Me.btExcluir.Name = "btExcluir"
            Me.btExcluir.Text = "&Excluir"
            '
            'btFechar
            '
            Me.btFechar.Name = "btFechar"
            Me.btFechar.Text = "&Fechar"
            '
            'Label1
            '
            Me.Label1.AutoSize = True
            Me.Label1.Location = New System.Drawing.Point(12, 38)
            Me.Label1.Name = "Label1"
            Me.Label1.Text = "Código:"
            '
            'txtCodigo
            '
            Me.txtCodigo.Location = New System.Drawing.Point(100, 35)
            Me.txtCodigo.Size = New System.Drawing.Size(70, 20)
            Me.txtCodigo.Name = "txtCodigo"
            Me.txtCodigo.ReadOnly = True
            Me.txtCodigo.TabStop = False
            '
            'Label2
            '
            Me.Label2.AutoSize = True
            Me.Label2.Location = New System.Drawing.Point(12, 64)
            Me.Label2.Name = "Label2"
            Me.Label2.Text = "Consumidor:"
            '
            'txtIdConsumidor
            '
            Me.txtIdConsumidor.Location = New System.Drawing.Point(100, 61)
            Me.txtIdConsumidor.Size = New System.Drawing.Size(70, 20)
            Me.txtIdConsumidor.Name = "txtIdConsumidor"
            Me.txtIdConsumidor.AccessibleDescription = "Consumidor"
            Me.txtIdConsumidor.TabIndex = 1
            '
            'btPesqConsumidor
            '
            Me.btPesqConsumidor.Location = New System.Drawing.Point(172, 60)
            Me.btPesqConsumidor.Size = New System.Drawing.Size(28, 22)
            Me.btPesqConsumidor.Name = "btPesqConsumidor"
            Me.btPesqConsumidor.TabIndex = 2
            Me.btPesqConsumidor.Text = "..."
            '
            'txtNomeConsumidor
            '
            Me.txtNomeConsumidor.Location = New System.Drawing.Point(204, 61)
            Me.txtNomeConsumidor.Size = New System.Drawing.Size(344, 20)
            Me.txtNomeConsumidor.Name = "txtNomeConsumidor"
            Me.txtNomeConsumidor.AccessibleDescription = "Nome do consumidor"
            Me.txtNomeConsumidor.ReadOnly = True
            Me.txtNomeConsumidor.TabStop = False
            '
            'Label3
            '
            Me.Label3.AutoSize = True
            Me.Label3.Location = New System.Drawing.Point(12, 90)
            Me.Label3.Name = "Label3"
            Me.Label3.Text = "Local de votação:"
            '
            'txtLocal
            '
            Me.txtLocal.Location = New System.Drawing.Point(100, 87)
            Me.txtLocal.Size = New System.Drawing.Size(448, 20)
            Me.txtLocal.Name = "txtLocal"
            Me.txtLocal.AccessibleDescription = "Local de votação"
            Me.txtLocal.MaxLength = 150
            Me.txtLocal.TabIndex = 3
            '
            'lvLocais
            '
            Me.lvLocais.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colCodigo, Me.colConsumidor, Me.colNome, Me.colLocal})
            Me.lvLocais.Location = New System.Drawing.Point(12, 116)
            Me.lvLocais.Size = New System.Drawing.Size(536, 272)
            Me.lvLocais.Name = "lvLocais"
            Me.lvLocais.FullRowSelect = True
            Me.lvLocais.GridLines = True
            Me.lvLocais.HideSelection = False
            Me.lvLocais.MultiSelect = False
            Me.lvLocais.View = System.Windows.Forms.View.Details
            Me.lvLocais.TabIndex = 4
            Me.lvLocais.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
            '
            'colCodigo
            '
            Me.colCodigo.Width = 50
            Me.colCodigo.Text = "Código"
            '
            'colConsumidor
            '
            Me.colConsumidor.Width = 70
            Me.colConsumidor.Text = "Consumidor"
            '
            'colNome
            '
            Me.colNome.Width = 200
            Me.colNome.Text = "Nome"
            '
            'colLocal
            '
            Me.colLocal.Width = 200
            Me.colLocal.Text = "Local de Votação"
            '
            'frmCadastroLocalVotacao
            '
            Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
            Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
            Me.ClientSize = New System.Drawing.Size(560, 400)
            Me.Controls.Add(Me.lvLocais)
            Me.Controls.Add(Me.txtLocal)
            Me.Controls.Add(Me.Label3)
            Me.Controls.Add(Me.txtNomeConsumidor)
            Me.Controls.Add(Me.btPesqConsumidor)
            Me.Controls.Add(Me.txtIdConsumidor)
            Me.Controls.Add(Me.Label2)
            Me.Controls.Add(Me.txtCodigo)
            Me.Controls.Add(Me.Label1)
            Me.Controls.Add(Me.ToolStrip1)
            Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
            Me.Name = "frmCadastroLocalVotacao"
            Me.Text = "Cadastro de Local de Votação"
            Me.ToolStrip1.ResumeLayout(False)
            Me.ToolStrip1.PerformLayout()
            Me.ResumeLayout(False)
            Me.PerformLayout()

        End Sub

        Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
        Friend WithEvents btNovo As System.Windows.Forms.ToolStripButton
        Friend WithEvents btSalvar As System.Windows.Forms.ToolStripButton
        Friend WithEvents btExcluir As System.Windows.Forms.ToolStripButton
        Friend WithEvents btFechar As System.Windows.Forms.ToolStripButton
        Friend WithEvents Label1 As System.Windows.Forms.Label
        Friend WithEvents txtCodigo As System.Windows.Forms.TextBox
        Friend WithEvents Label2 As System.Windows.Forms.Label
        Friend WithEvents txtIdConsumidor As System.Windows.Forms.TextBox
        Friend WithEvents btPesqConsumidor As System.Windows.Forms.Button
        Friend WithEvents txtNomeConsumidor As System.Windows.Forms.TextBox
        Friend WithEvents Label3 As System.Windows.Forms.Label
        Friend WithEvents txtLocal As System.Windows.Forms.TextBox
        Friend WithEvents lvLocais As System.Windows.Forms.ListView
        Friend WithEvents colCodigo As System.Windows.Forms.ColumnHeader
        Friend WithEvents colConsumidor As System.Windows.Forms.ColumnHeader
        Friend WithEvents colNome As System.Windows.Forms.ColumnHeader
        Friend WithEvents colLocal As System.Windows.Forms.ColumnHeader

    End Class

End Namespace

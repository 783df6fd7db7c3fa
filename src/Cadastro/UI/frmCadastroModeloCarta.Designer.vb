Namespace Global.Cadastro.UI
    <Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
    Partial Class frmCadastroModeloCarta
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
            Me.tspMenuSuperior = New System.Windows.Forms.ToolStrip()
            Me.tsbNovo = New System.Windows.Forms.ToolStripButton()
            Me.tsbSalvar = New System.Windows.Forms.ToolStripButton()
            Me.tsbExcluir = New System.Windows.Forms.ToolStripButton()
            Me.tsbFechar = New System.Windows.Forms.ToolStripButton()
            Me.dtgModelos = New System.Windows.Forms.DataGridView()
            Me.lblDescricao = New System.Windows.Forms.Label()
            Me.txtDescricao = New System.Windows.Forms.TextBox()
            Me.lblTipo = New System.Windows.Forms.Label()
            Me.cmbTipo = New System.Windows.Forms.ComboBox()
            Me.richtbModelo = New System.Windows.Forms.RichTextBox()
            Me.tspMenuSuperior.SuspendLayout()
            CType(Me.dtgModelos, System.ComponentModel.ISupportInitialize).BeginInit()
            Me.SuspendLayout()
            '
            'tspMenuSuperior
            '
            Me.tspMenuSuperior.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbNovo, Me.tsbSalvar, Me.tsbExcluir, Me.tsbFechar})
            Me.tspMenuSuperior.Location = New System.Drawing.Point(0, 0)
            Me.tspMenuSuperior.Name = "tspMenuSuperior"
            Me.tspMenuSuperior.Size = New System.Drawing.Size(784, 25)
            Me.tspMenuSuperior.TabIndex = 0
            '
            'tsbNovo
            '
            Me.tsbNovo.Name = "tsbNovo"
            Me.tsbNovo.Text = "Novo"
            '
            'tsbSalvar
            '
            Me.tsbSalvar.Name = "tsbSalvar"
            Me.tsbSalvar.Text = "Salvar"
            '
            'tsbExcluir
            '
            Me.tsbExcluir.Name = "tsbExcluir"
            Me.tsbExcluir.Text = "Excluir"
            '
            'tsbFechar
            '
            Me.tsbFechar.Name = "tsbFechar"
            Me.tsbFechar.Text = "Fechar"
            '
            'dtgModelos
            '
            Me.dtgModelos.AllowUserToAddRows = False
            Me.dtgModelos.AllowUserToDeleteRows = False
            Me.dtgModelos.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
            Me.dtgModelos.Location = New System.Drawing.Point(12, 28)
            Me.dtgModelos.MultiSelect = False
            Me.dtgModelos.Name = "dtgModelos"
            Me.dtgModelos.ReadOnly = True
            Me.dtgModelos.RowHeadersVisible = False
            Me.dtgModelos.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
            Me.dtgModelos.Size = New System.Drawing.Size(760, 150)
            Me.dtgModelos.TabIndex = 1
            '
            'lblDescricao
            '
            Me.lblDescricao.AutoSize = True
            Me.lblDescricao.Location = New System.Drawing.Point(12, 190)
            Me.lblDescricao.Name = "lblDescricao"
            Me.lblDescricao.Text = "Descrição:"
            '
            'txtDescricao
            '
            Me.txtDescricao.AccessibleDescription = "Descrição"
            Me.txtDescricao.Location = New System.Drawing.Point(85, 187)
            Me.txtDescricao.MaxLength = 150
            Me.txtDescricao.Name = "txtDescricao"
            Me.txtDescricao.Size = New System.Drawing.Size(400, 23)
            Me.txtDescricao.TabIndex = 2
            '
            'lblTipo
            '
            Me.lblTipo.AutoSize = True
            Me.lblTipo.Location = New System.Drawing.Point(500, 190)
            Me.lblTipo.Name = "lblTipo"
            Me.lblTipo.Text = "Tipo:"
            '
            'cmbTipo
            '
            Me.cmbTipo.AccessibleDescription = "Tipo"
            Me.cmbTipo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
            Me.cmbTipo.Location = New System.Drawing.Point(540, 187)
            Me.cmbTipo.Name = "cmbTipo"
            Me.cmbTipo.Size = New System.Drawing.Size(232, 23)
            Me.cmbTipo.TabIndex = 3
            '
            'richtbModelo
            '
            Me.richtbModelo.Location = New System.Drawing.Point(12, 216)
            Me.richtbModelo.Name = "richtbModelo"
            Me.richtbModelo.Size = New System.Drawing.Size(760, 333)
            Me.richtbModelo.TabIndex = 4
            Me.richtbModelo.Text = ""
            '
            'frmCadastroModeloCarta
            '
            Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
            Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
            Me.ClientSize = New System.Drawing.Size(784, 561)
            Me.Controls.Add(Me.richtbModelo)
            Me.Controls.Add(Me.cmbTipo)
            Me.Controls.Add(Me.lblTipo)
            Me.Controls.Add(Me.txtDescricao)
            Me.Controls.Add(Me.lblDescricao)
            Me.Controls.Add(Me.dtgModelos)
            Me.Controls.Add(Me.tspMenuSuperior)
            Me.Font = New System.Drawing.Font("Segoe UI", 9.0!)
            Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
            Me.MaximizeBox = False
            Me.Name = "frmCadastroModeloCarta"
            Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
            Me.Text = "Cadastro de Modelos de Cartas"
            Me.tspMenuSuperior.ResumeLayout(False)
            Me.tspMenuSuperior.PerformLayout()
            CType(Me.dtgModelos, System.ComponentModel.ISupportInitialize).EndInit()
            Me.ResumeLayout(False)
            Me.PerformLayout()

        End Sub
        Friend WithEvents tspMenuSuperior As System.Windows.Forms.ToolStrip
        Friend WithEvents tsbNovo As System.Windows.Forms.ToolStripButton
        Friend WithEvents tsbSalvar As System.Windows.Forms.ToolStripButton
        Friend WithEvents tsbExcluir As System.Windows.Forms.ToolStripButton
        Friend WithEvents tsbFechar As System.Windows.Forms.ToolStripButton
        Friend WithEvents dtgModelos As System.Windows.Forms.DataGridView
        Friend WithEvents lblDescricao As System.Windows.Forms.Label
        Friend WithEvents txtDescricao As System.Windows.Forms.TextBox
        Friend WithEvents lblTipo As System.Windows.Forms.Label
        Friend WithEvents cmbTipo As System.Windows.Forms.ComboBox
        Friend WithEvents richtbModelo As System.Windows.Forms.RichTextBox
    End Class
End Namespace

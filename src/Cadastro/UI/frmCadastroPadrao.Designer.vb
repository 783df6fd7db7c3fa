Namespace Global.Cadastro.UI

    <Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
    Partial Class frmCadastroPadrao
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
            Me.dgvRegistros = New System.Windows.Forms.DataGridView()
            Me.pnlCampos = New System.Windows.Forms.TableLayoutPanel()
            Me.pnlBotoes = New System.Windows.Forms.FlowLayoutPanel()
            Me.btFechar = New System.Windows.Forms.Button()
            Me.btExcluir = New System.Windows.Forms.Button()
            Me.btSalvar = New System.Windows.Forms.Button()
            Me.btNovo = New System.Windows.Forms.Button()
            CType(Me.dgvRegistros, System.ComponentModel.ISupportInitialize).BeginInit()
            Me.pnlBotoes.SuspendLayout()
            Me.SuspendLayout()
            '
            'dgvRegistros
            '
            Me.dgvRegistros.AllowUserToAddRows = False
            Me.dgvRegistros.AllowUserToDeleteRows = False
            Me.dgvRegistros.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
            Me.dgvRegistros.Dock = System.Windows.Forms.DockStyle.Fill
            Me.dgvRegistros.MultiSelect = False
            Me.dgvRegistros.Name = "dgvRegistros"
            Me.dgvRegistros.ReadOnly = True
            Me.dgvRegistros.RowHeadersVisible = False
            Me.dgvRegistros.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
            Me.dgvRegistros.TabIndex = 2
            '
            'pnlCampos
            '
            Me.pnlCampos.AutoSize = True
            Me.pnlCampos.ColumnCount = 2
            Me.pnlCampos.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.AutoSize))
            Me.pnlCampos.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
            Me.pnlCampos.Dock = System.Windows.Forms.DockStyle.Top
            Me.pnlCampos.Name = "pnlCampos"
            Me.pnlCampos.Padding = New System.Windows.Forms.Padding(6)
            Me.pnlCampos.TabIndex = 0
            '
            'pnlBotoes
            '
            Me.pnlBotoes.AutoSize = True
            Me.pnlBotoes.Controls.Add(Me.btFechar)
            Me.pnlBotoes.Controls.Add(Me.btExcluir)
            Me.pnlBotoes.Controls.Add(Me.btSalvar)
            Me.pnlBotoes.Controls.Add(Me.btNovo)
            Me.pnlBotoes.Dock = System.Windows.Forms.DockStyle.Bottom
            Me.pnlBotoes.FlowDirection = System.Windows.Forms.FlowDirection.RightToLeft
            Me.pnlBotoes.Name = "pnlBotoes"
            Me.pnlBotoes.TabIndex = 1
            '
            'btFechar
            '
            Me.btFechar.Name = "btFechar"
            Me.btFechar.Size = New System.Drawing.Size(90, 25)
            Me.btFechar.TabIndex = 3
            Me.btFechar.Text = "Fechar"
            '
            'btExcluir
            '
            Me.btExcluir.Name = "btExcluir"
            Me.btExcluir.Size = New System.Drawing.Size(90, 25)
            Me.btExcluir.TabIndex = 2
            Me.btExcluir.Text = "Excluir"
            '
            'btSalvar
            '
            Me.btSalvar.Name = "btSalvar"
            Me.btSalvar.Size = New System.Drawing.Size(90, 25)
            Me.btSalvar.TabIndex = 1
            Me.btSalvar.Text = "Salvar"
            '
            'btNovo
            '
            Me.btNovo.Name = "btNovo"
            Me.btNovo.Size = New System.Drawing.Size(90, 25)
            Me.btNovo.TabIndex = 0
            Me.btNovo.Text = "Novo"
            '
            'frmCadastroPadrao
            '
            Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
            Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
            Me.ClientSize = New System.Drawing.Size(700, 520)
            Me.Controls.Add(Me.dgvRegistros)
            Me.Controls.Add(Me.pnlBotoes)
            Me.Controls.Add(Me.pnlCampos)
            Me.Name = "frmCadastroPadrao"
            Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
            CType(Me.dgvRegistros, System.ComponentModel.ISupportInitialize).EndInit()
            Me.pnlBotoes.ResumeLayout(False)
            Me.ResumeLayout(False)
            Me.PerformLayout()

        End Sub
        Friend WithEvents dgvRegistros As System.Windows.Forms.DataGridView
        Friend WithEvents pnlCampos As System.Windows.Forms.TableLayoutPanel
        Friend WithEvents pnlBotoes As System.Windows.Forms.FlowLayoutPanel
        Friend WithEvents btFechar As System.Windows.Forms.Button
        Friend WithEvents btExcluir As System.Windows.Forms.Button
        Friend WithEvents btSalvar As System.Windows.Forms.Button
        Friend WithEvents btNovo As System.Windows.Forms.Button
    End Class

End Namespace

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCadastroMetas_DRP_DRC
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.btSalvar = New System.Windows.Forms.ToolStripButton()
        Me.btExcluir = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btFechar = New System.Windows.Forms.ToolStripButton()
        Me.dgvApuracao = New System.Windows.Forms.DataGridView()
        Me.id = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cadastro = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.drp_meta = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.drc_meta = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.gbDetalhe = New System.Windows.Forms.GroupBox()
        Me.txtDataCadastro = New System.Windows.Forms.DateTimePicker()
        Me.txtValorDRC = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtValorDRP = New System.Windows.Forms.TextBox()
        Me.lblTotal = New System.Windows.Forms.Label()
        Me.txtCodigoPrincipal = New System.Windows.Forms.TextBox()
        Me.ToolStrip1.SuspendLayout()
        CType(Me.dgvApuracao, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbDetalhe.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btSalvar, Me.btExcluir, Me.ToolStripSeparator1, Me.btFechar})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(540, 54)
        Me.ToolStrip1.TabIndex = 7
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'btSalvar
        '
        Me.btSalvar.AutoToolTip = False
        Me.btSalvar.Image = My.Resources.Resources.accept
        Me.btSalvar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btSalvar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btSalvar.Name = "btSalvar"
        Me.btSalvar.Size = New System.Drawing.Size(42, 51)
        Me.btSalvar.Text = "&Salvar"
        Me.btSalvar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'btExcluir
        '
        Me.btExcluir.AutoToolTip = False
        Me.btExcluir.Image = My.Resources.Resources.remove
        Me.btExcluir.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btExcluir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btExcluir.Name = "btExcluir"
        Me.btExcluir.Size = New System.Drawing.Size(46, 51)
        Me.btExcluir.Text = "&Excluir"
        Me.btExcluir.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 54)
        '
        'btFechar
        '
        Me.btFechar.Image = My.Resources.Resources.home
        Me.btFechar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btFechar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btFechar.Name = "btFechar"
        Me.btFechar.Size = New System.Drawing.Size(46, 51)
        Me.btFechar.Text = "&Fechar"
        Me.btFechar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'dgvApuracao
        '
        Me.dgvApuracao.AllowUserToAddRows = False
        Me.dgvApuracao.AllowUserToDeleteRows = False
        Me.dgvApuracao.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvApuracao.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.id, Me.cadastro, Me.drp_meta, Me.drc_meta})
        Me.dgvApuracao.Location = New System.Drawing.Point(86, 122)
        Me.dgvApuracao.Name = "dgvApuracao"
        Me.dgvApuracao.ReadOnly = True
        Me.dgvApuracao.Size = New System.Drawing.Size(358, 269)
        Me.dgvApuracao.TabIndex = 186
        '
        'id
        '
        Me.id.HeaderText = "id"
        Me.id.MaxInputLength = 30
        Me.id.Name = "id"
        Me.id.ReadOnly = True
        Me.id.Visible = False
        Me.id.Width = 60
        '
        'cadastro
        '
        Me.cadastro.HeaderText = "Cadastro"
        Me.cadastro.Name = "cadastro"
        Me.cadastro.ReadOnly = True
        Me.cadastro.Width = 80
        '
        'drp_meta
        '
        Me.drp_meta.HeaderText = "Meta DRP"
        Me.drp_meta.Name = "drp_meta"
        Me.drp_meta.ReadOnly = True
        Me.drp_meta.Width = 105
        '
        'drc_meta
        '
        Me.drc_meta.HeaderText = "Meta DRC"
        Me.drc_meta.Name = "drc_meta"
        Me.drc_meta.ReadOnly = True
        Me.drc_meta.Width = 105
        '
        'gbDetalhe
        '
        Me.gbDetalhe.Controls.Add(Me.txtDataCadastro)
        Me.gbDetalhe.Controls.Add(Me.txtValorDRC)
        Me.gbDetalhe.Controls.Add(Me.Label4)
        Me.gbDetalhe.Controls.Add(Me.Label5)
        Me.gbDetalhe.Controls.Add(Me.Label2)
        Me.gbDetalhe.Controls.Add(Me.txtValorDRP)
        Me.gbDetalhe.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbDetalhe.Location = New System.Drawing.Point(12, 57)
        Me.gbDetalhe.Name = "gbDetalhe"
        Me.gbDetalhe.Size = New System.Drawing.Size(519, 53)
        Me.gbDetalhe.TabIndex = 185
        Me.gbDetalhe.TabStop = False
        Me.gbDetalhe.Text = "Detalhes"
        '
        'txtDataCadastro
        '
        Me.txtDataCadastro.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDataCadastro.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.txtDataCadastro.Location = New System.Drawing.Point(74, 22)
        Me.txtDataCadastro.Name = "txtDataCadastro"
        Me.txtDataCadastro.Size = New System.Drawing.Size(95, 20)
        Me.txtDataCadastro.TabIndex = 1
        '
        'txtValorDRC
        '
        Me.txtValorDRC.AccessibleDescription = ""
        Me.txtValorDRC.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtValorDRC.Location = New System.Drawing.Point(415, 22)
        Me.txtValorDRC.MaxLength = 10
        Me.txtValorDRC.Name = "txtValorDRC"
        Me.txtValorDRC.Size = New System.Drawing.Size(95, 20)
        Me.txtValorDRC.TabIndex = 3
        Me.txtValorDRC.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(16, 26)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(52, 13)
        Me.Label4.TabIndex = 175
        Me.Label4.Text = "Cadastro:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(349, 26)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(60, 13)
        Me.Label5.TabIndex = 192
        Me.Label5.Text = "Meta DRC:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(181, 26)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(60, 13)
        Me.Label2.TabIndex = 190
        Me.Label2.Text = "Meta DRP:"
        '
        'txtValorDRP
        '
        Me.txtValorDRP.AccessibleDescription = ""
        Me.txtValorDRP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtValorDRP.Location = New System.Drawing.Point(247, 22)
        Me.txtValorDRP.MaxLength = 10
        Me.txtValorDRP.Name = "txtValorDRP"
        Me.txtValorDRP.Size = New System.Drawing.Size(95, 20)
        Me.txtValorDRP.TabIndex = 2
        Me.txtValorDRP.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblTotal
        '
        Me.lblTotal.AutoSize = True
        Me.lblTotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotal.ForeColor = System.Drawing.Color.Blue
        Me.lblTotal.Location = New System.Drawing.Point(83, 396)
        Me.lblTotal.Name = "lblTotal"
        Me.lblTotal.Size = New System.Drawing.Size(115, 13)
        Me.lblTotal.TabIndex = 192
        Me.lblTotal.Text = "Total de Registros:"
        '
        'txtCodigoPrincipal
        '
        Me.txtCodigoPrincipal.AccessibleDescription = ""
        Me.txtCodigoPrincipal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodigoPrincipal.Location = New System.Drawing.Point(458, 12)
        Me.txtCodigoPrincipal.MaxLength = 10
        Me.txtCodigoPrincipal.Name = "txtCodigoPrincipal"
        Me.txtCodigoPrincipal.Size = New System.Drawing.Size(70, 20)
        Me.txtCodigoPrincipal.TabIndex = 193
        Me.txtCodigoPrincipal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtCodigoPrincipal.Visible = False
        '
        'frmCadastroMetas_DRP_DRC
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(540, 418)
        Me.Controls.Add(Me.txtCodigoPrincipal)
        Me.Controls.Add(Me.lblTotal)
        Me.Controls.Add(Me.dgvApuracao)
        Me.Controls.Add(Me.gbDetalhe)
        Me.Controls.Add(Me.ToolStrip1)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCadastroMetas_DRP_DRC"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Cadastro de Metas (DRP - DRC)"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        CType(Me.dgvApuracao, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbDetalhe.ResumeLayout(False)
        Me.gbDetalhe.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents btSalvar As System.Windows.Forms.ToolStripButton
    Friend WithEvents btExcluir As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btFechar As System.Windows.Forms.ToolStripButton
    Friend WithEvents dgvApuracao As System.Windows.Forms.DataGridView
    Friend WithEvents gbDetalhe As System.Windows.Forms.GroupBox
    Friend WithEvents txtValorDRC As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtValorDRP As System.Windows.Forms.TextBox
    Friend WithEvents id As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cadastro As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents drp_meta As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents drc_meta As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents txtDataCadastro As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblTotal As System.Windows.Forms.Label
    Friend WithEvents txtCodigoPrincipal As System.Windows.Forms.TextBox
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRelatorioUnidadeConsumidora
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRelatorioUnidadeConsumidora))
        Me.btFechar = New System.Windows.Forms.ToolStripButton()
        Me.btImprimir = New System.Windows.Forms.ToolStripButton()
        Me.tsMenuPrincipal = New System.Windows.Forms.ToolStrip()
        Me.separador1 = New System.Windows.Forms.ToolStripSeparator()
        Me.cbxClassificacao = New System.Windows.Forms.ComboBox()
        Me.lblClassif = New System.Windows.Forms.Label()
        Me.lblOrdem = New System.Windows.Forms.Label()
        Me.gbxFiltros = New System.Windows.Forms.GroupBox()
        Me.txtNomeUC = New System.Windows.Forms.TextBox()
        Me.btLimparFormUC = New System.Windows.Forms.Button()
        Me.btPesquisarUC = New System.Windows.Forms.Button()
        Me.txtCodigoUC = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cbxRota = New System.Windows.Forms.ComboBox()
        Me.cbxOrdem = New System.Windows.Forms.ComboBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.cbxSituacao = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.tsMenuPrincipal.SuspendLayout()
        Me.gbxFiltros.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'btFechar
        '
        Me.btFechar.Image = CType(resources.GetObject("btFechar.Image"), System.Drawing.Image)
        Me.btFechar.ImageTransparentColor = System.Drawing.Color.Silver
        Me.btFechar.Name = "btFechar"
        Me.btFechar.Size = New System.Drawing.Size(46, 51)
        Me.btFechar.Text = "&Fechar"
        Me.btFechar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btFechar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'btImprimir
        '
        Me.btImprimir.Image = CType(resources.GetObject("btImprimir.Image"), System.Drawing.Image)
        Me.btImprimir.ImageTransparentColor = System.Drawing.Color.Silver
        Me.btImprimir.Name = "btImprimir"
        Me.btImprimir.Size = New System.Drawing.Size(57, 51)
        Me.btImprimir.Text = "&Imprimir"
        Me.btImprimir.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btImprimir.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'tsMenuPrincipal
        '
        Me.tsMenuPrincipal.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.tsMenuPrincipal.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btImprimir, Me.separador1, Me.btFechar})
        Me.tsMenuPrincipal.Location = New System.Drawing.Point(0, 0)
        Me.tsMenuPrincipal.Name = "tsMenuPrincipal"
        Me.tsMenuPrincipal.Size = New System.Drawing.Size(540, 54)
        Me.tsMenuPrincipal.TabIndex = 2
        Me.tsMenuPrincipal.Text = "ToolStrip1"
        '
        'separador1
        '
        Me.separador1.Name = "separador1"
        Me.separador1.Size = New System.Drawing.Size(6, 54)
        '
        'cbxClassificacao
        '
        Me.cbxClassificacao.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxClassificacao.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbxClassificacao.FormattingEnabled = True
        Me.cbxClassificacao.Items.AddRange(New Object() {"Crescente", "Descrescente"})
        Me.cbxClassificacao.Location = New System.Drawing.Point(348, 51)
        Me.cbxClassificacao.Name = "cbxClassificacao"
        Me.cbxClassificacao.Size = New System.Drawing.Size(150, 23)
        Me.cbxClassificacao.TabIndex = 7
        '
        'lblClassif
        '
        Me.lblClassif.AutoSize = True
        Me.lblClassif.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblClassif.Location = New System.Drawing.Point(264, 54)
        Me.lblClassif.Name = "lblClassif"
        Me.lblClassif.Size = New System.Drawing.Size(78, 15)
        Me.lblClassif.TabIndex = 6
        Me.lblClassif.Text = "Classificação:"
        '
        'lblOrdem
        '
        Me.lblOrdem.AutoSize = True
        Me.lblOrdem.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOrdem.Location = New System.Drawing.Point(18, 54)
        Me.lblOrdem.Name = "lblOrdem"
        Me.lblOrdem.Size = New System.Drawing.Size(74, 15)
        Me.lblOrdem.TabIndex = 4
        Me.lblOrdem.Text = "Ordenar por:"
        '
        'gbxFiltros
        '
        Me.gbxFiltros.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.gbxFiltros.Controls.Add(Me.cbxSituacao)
        Me.gbxFiltros.Controls.Add(Me.Label2)
        Me.gbxFiltros.Controls.Add(Me.cbxClassificacao)
        Me.gbxFiltros.Controls.Add(Me.lblClassif)
        Me.gbxFiltros.Controls.Add(Me.cbxOrdem)
        Me.gbxFiltros.Controls.Add(Me.cbxRota)
        Me.gbxFiltros.Controls.Add(Me.lblOrdem)
        Me.gbxFiltros.Controls.Add(Me.Label1)
        Me.gbxFiltros.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbxFiltros.Location = New System.Drawing.Point(12, 118)
        Me.gbxFiltros.Name = "gbxFiltros"
        Me.gbxFiltros.Padding = New System.Windows.Forms.Padding(15, 3, 15, 7)
        Me.gbxFiltros.Size = New System.Drawing.Size(516, 84)
        Me.gbxFiltros.TabIndex = 1
        Me.gbxFiltros.TabStop = False
        Me.gbxFiltros.Text = "Opções de Impressão"
        '
        'txtNomeUC
        '
        Me.txtNomeUC.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNomeUC.BackColor = System.Drawing.SystemColors.Control
        Me.txtNomeUC.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNomeUC.Location = New System.Drawing.Point(182, 22)
        Me.txtNomeUC.Name = "txtNomeUC"
        Me.txtNomeUC.ReadOnly = True
        Me.txtNomeUC.Size = New System.Drawing.Size(316, 23)
        Me.txtNomeUC.TabIndex = 4
        Me.txtNomeUC.TabStop = False
        '
        'btLimparFormUC
        '
        Me.btLimparFormUC.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btLimparFormUC.Image = CType(resources.GetObject("btLimparFormUC.Image"), System.Drawing.Image)
        Me.btLimparFormUC.Location = New System.Drawing.Point(152, 20)
        Me.btLimparFormUC.Name = "btLimparFormUC"
        Me.btLimparFormUC.Size = New System.Drawing.Size(24, 25)
        Me.btLimparFormUC.TabIndex = 3
        Me.btLimparFormUC.TabStop = False
        Me.btLimparFormUC.UseVisualStyleBackColor = True
        '
        'btPesquisarUC
        '
        Me.btPesquisarUC.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btPesquisarUC.Image = CType(resources.GetObject("btPesquisarUC.Image"), System.Drawing.Image)
        Me.btPesquisarUC.Location = New System.Drawing.Point(129, 20)
        Me.btPesquisarUC.Name = "btPesquisarUC"
        Me.btPesquisarUC.Size = New System.Drawing.Size(24, 25)
        Me.btPesquisarUC.TabIndex = 2
        Me.btPesquisarUC.TabStop = False
        Me.btPesquisarUC.UseVisualStyleBackColor = True
        '
        'txtCodigoUC
        '
        Me.txtCodigoUC.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodigoUC.Location = New System.Drawing.Point(73, 22)
        Me.txtCodigoUC.Name = "txtCodigoUC"
        Me.txtCodigoUC.Size = New System.Drawing.Size(50, 23)
        Me.txtCodigoUC.TabIndex = 1
        Me.txtCodigoUC.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(18, 25)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(49, 15)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "Código:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(308, 25)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(34, 15)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Rota:"
        '
        'cbxRota
        '
        Me.cbxRota.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxRota.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbxRota.FormattingEnabled = True
        Me.cbxRota.Location = New System.Drawing.Point(348, 22)
        Me.cbxRota.Name = "cbxRota"
        Me.cbxRota.Size = New System.Drawing.Size(150, 23)
        Me.cbxRota.TabIndex = 3
        '
        'cbxOrdem
        '
        Me.cbxOrdem.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxOrdem.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbxOrdem.FormattingEnabled = True
        Me.cbxOrdem.Items.AddRange(New Object() {"Código", "Nome do Consumidor"})
        Me.cbxOrdem.Location = New System.Drawing.Point(98, 51)
        Me.cbxOrdem.Name = "cbxOrdem"
        Me.cbxOrdem.Size = New System.Drawing.Size(150, 23)
        Me.cbxOrdem.TabIndex = 5
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.txtNomeUC)
        Me.GroupBox1.Controls.Add(Me.txtCodigoUC)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.btPesquisarUC)
        Me.GroupBox1.Controls.Add(Me.btLimparFormUC)
        Me.GroupBox1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(12, 57)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(15, 3, 15, 7)
        Me.GroupBox1.Size = New System.Drawing.Size(516, 55)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Unidade Consumidora"
        '
        'cbxSituacao
        '
        Me.cbxSituacao.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxSituacao.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbxSituacao.FormattingEnabled = True
        Me.cbxSituacao.Items.AddRange(New Object() {"TODOS", "Ligado", "Desligado", "Cortado", "Inativado", "Não Cortado"})
        Me.cbxSituacao.Location = New System.Drawing.Point(98, 22)
        Me.cbxSituacao.Name = "cbxSituacao"
        Me.cbxSituacao.Size = New System.Drawing.Size(150, 23)
        Me.cbxSituacao.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(37, 25)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(55, 15)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Situação:"
        '
        'frmRelatorioUnidadeConsumidora
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(540, 214)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.tsMenuPrincipal)
        Me.Controls.Add(Me.gbxFiltros)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmRelatorioUnidadeConsumidora"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Relatório de Unidade Consumidora"
        Me.tsMenuPrincipal.ResumeLayout(False)
        Me.tsMenuPrincipal.PerformLayout()
        Me.gbxFiltros.ResumeLayout(False)
        Me.gbxFiltros.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btFechar As System.Windows.Forms.ToolStripButton
    Friend WithEvents btImprimir As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsMenuPrincipal As System.Windows.Forms.ToolStrip
    Friend WithEvents separador1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cbxClassificacao As System.Windows.Forms.ComboBox
    Friend WithEvents lblClassif As System.Windows.Forms.Label
    Friend WithEvents lblOrdem As System.Windows.Forms.Label
    Friend WithEvents gbxFiltros As System.Windows.Forms.GroupBox
    Friend WithEvents cbxOrdem As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cbxRota As System.Windows.Forms.ComboBox
    Friend WithEvents txtNomeUC As System.Windows.Forms.TextBox
    Friend WithEvents btLimparFormUC As System.Windows.Forms.Button
    Friend WithEvents btPesquisarUC As System.Windows.Forms.Button
    Friend WithEvents txtCodigoUC As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents cbxSituacao As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label

End Class

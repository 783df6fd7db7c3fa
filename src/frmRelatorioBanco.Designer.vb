<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRelatorioBanco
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

    'OBSERVAÇÃO: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRelatorioBanco))
        Me.btFechar = New System.Windows.Forms.ToolStripButton()
        Me.btImprimir = New System.Windows.Forms.ToolStripButton()
        Me.tsMenuPrincipal = New System.Windows.Forms.ToolStrip()
        Me.separador1 = New System.Windows.Forms.ToolStripSeparator()
        Me.cbxClassificacao = New System.Windows.Forms.ComboBox()
        Me.lblClassif = New System.Windows.Forms.Label()
        Me.lblOrdem = New System.Windows.Forms.Label()
        Me.gbxFiltros = New System.Windows.Forms.GroupBox()
        Me.cbxOrdem = New System.Windows.Forms.ComboBox()
        Me.tsMenuPrincipal.SuspendLayout()
        Me.gbxFiltros.SuspendLayout()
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
        Me.tsMenuPrincipal.Size = New System.Drawing.Size(277, 54)
        Me.tsMenuPrincipal.TabIndex = 0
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
        Me.cbxClassificacao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbxClassificacao.FormattingEnabled = True
        Me.cbxClassificacao.Items.AddRange(New Object() {"Crescente", "Descrescente"})
        Me.cbxClassificacao.Location = New System.Drawing.Point(89, 56)
        Me.cbxClassificacao.Name = "cbxClassificacao"
        Me.cbxClassificacao.Size = New System.Drawing.Size(150, 21)
        Me.cbxClassificacao.TabIndex = 3
        '
        'lblClassif
        '
        Me.lblClassif.AutoSize = True
        Me.lblClassif.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblClassif.Location = New System.Drawing.Point(11, 59)
        Me.lblClassif.Name = "lblClassif"
        Me.lblClassif.Size = New System.Drawing.Size(72, 13)
        Me.lblClassif.TabIndex = 2
        Me.lblClassif.Text = "Classificação:"
        '
        'lblOrdem
        '
        Me.lblOrdem.AutoSize = True
        Me.lblOrdem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOrdem.Location = New System.Drawing.Point(11, 32)
        Me.lblOrdem.Name = "lblOrdem"
        Me.lblOrdem.Size = New System.Drawing.Size(66, 13)
        Me.lblOrdem.TabIndex = 0
        Me.lblOrdem.Text = "Ordenar por:"
        '
        'gbxFiltros
        '
        Me.gbxFiltros.Controls.Add(Me.cbxClassificacao)
        Me.gbxFiltros.Controls.Add(Me.lblClassif)
        Me.gbxFiltros.Controls.Add(Me.lblOrdem)
        Me.gbxFiltros.Controls.Add(Me.cbxOrdem)
        Me.gbxFiltros.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbxFiltros.Location = New System.Drawing.Point(12, 57)
        Me.gbxFiltros.Name = "gbxFiltros"
        Me.gbxFiltros.Size = New System.Drawing.Size(253, 86)
        Me.gbxFiltros.TabIndex = 1
        Me.gbxFiltros.TabStop = False
        Me.gbxFiltros.Text = "Opções de Impressão"
        '
        'cbxOrdem
        '
        Me.cbxOrdem.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxOrdem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbxOrdem.FormattingEnabled = True
        Me.cbxOrdem.Items.AddRange(New Object() {"Código", "Descrição", "Código Febraban"})
        Me.cbxOrdem.Location = New System.Drawing.Point(89, 29)
        Me.cbxOrdem.Name = "cbxOrdem"
        Me.cbxOrdem.Size = New System.Drawing.Size(150, 21)
        Me.cbxOrdem.TabIndex = 1
        '
        'frmRelatorioBanco
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(277, 152)
        Me.Controls.Add(Me.tsMenuPrincipal)
        Me.Controls.Add(Me.gbxFiltros)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmRelatorioBanco"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Relatório de Bancos"
        Me.tsMenuPrincipal.ResumeLayout(False)
        Me.tsMenuPrincipal.PerformLayout()
        Me.gbxFiltros.ResumeLayout(False)
        Me.gbxFiltros.PerformLayout()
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
End Class

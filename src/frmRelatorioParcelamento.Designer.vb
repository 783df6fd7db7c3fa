<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRelatorioParcelamento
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRelatorioParcelamento))
        Me.btFechar = New System.Windows.Forms.ToolStripButton()
        Me.btImprimir = New System.Windows.Forms.ToolStripButton()
        Me.tsMenuPrincipal = New System.Windows.Forms.ToolStrip()
        Me.separador1 = New System.Windows.Forms.ToolStripSeparator()
        Me.gbxFiltros = New System.Windows.Forms.GroupBox()
        Me.rdbAnalitico = New System.Windows.Forms.RadioButton()
        Me.rdbSintetico = New System.Windows.Forms.RadioButton()
        Me.txtZona = New System.Windows.Forms.TextBox()
        Me.txtLivro = New System.Windows.Forms.TextBox()
        Me.txtConta = New System.Windows.Forms.TextBox()
        Me.lblZlc = New System.Windows.Forms.Label()
        Me.tsMenuPrincipal.SuspendLayout
        Me.gbxFiltros.SuspendLayout
        Me.SuspendLayout
        '
        'btFechar
        '
        Me.btFechar.Image = CType(resources.GetObject("btFechar.Image"),System.Drawing.Image)
        Me.btFechar.ImageTransparentColor = System.Drawing.Color.Silver
        Me.btFechar.Name = "btFechar"
        Me.btFechar.Size = New System.Drawing.Size(56, 56)
        Me.btFechar.Text = "&Fechar"
        Me.btFechar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btFechar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'btImprimir
        '
        Me.btImprimir.Image = CType(resources.GetObject("btImprimir.Image"),System.Drawing.Image)
        Me.btImprimir.ImageTransparentColor = System.Drawing.Color.Silver
        Me.btImprimir.Name = "btImprimir"
        Me.btImprimir.Size = New System.Drawing.Size(70, 56)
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
        Me.tsMenuPrincipal.Size = New System.Drawing.Size(423, 59)
        Me.tsMenuPrincipal.TabIndex = 0
        Me.tsMenuPrincipal.Text = "ToolStrip1"
        '
        'separador1
        '
        Me.separador1.Name = "separador1"
        Me.separador1.Size = New System.Drawing.Size(6, 59)
        '
        'gbxFiltros
        '
        Me.gbxFiltros.Controls.Add(Me.rdbAnalitico)
        Me.gbxFiltros.Controls.Add(Me.rdbSintetico)
        Me.gbxFiltros.Controls.Add(Me.txtZona)
        Me.gbxFiltros.Controls.Add(Me.txtLivro)
        Me.gbxFiltros.Controls.Add(Me.txtConta)
        Me.gbxFiltros.Controls.Add(Me.lblZlc)
        Me.gbxFiltros.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbxFiltros.Location = New System.Drawing.Point(16, 70)
        Me.gbxFiltros.Margin = New System.Windows.Forms.Padding(4)
        Me.gbxFiltros.Name = "gbxFiltros"
        Me.gbxFiltros.Padding = New System.Windows.Forms.Padding(4)
        Me.gbxFiltros.Size = New System.Drawing.Size(383, 106)
        Me.gbxFiltros.TabIndex = 1
        Me.gbxFiltros.TabStop = false
        Me.gbxFiltros.Text = "Opções de Impressão"
        '
        'rdbAnalitico
        '
        Me.rdbAnalitico.AutoSize = true
        Me.rdbAnalitico.Checked = true
        Me.rdbAnalitico.Location = New System.Drawing.Point(273, 34)
        Me.rdbAnalitico.Name = "rdbAnalitico"
        Me.rdbAnalitico.Size = New System.Drawing.Size(91, 21)
        Me.rdbAnalitico.TabIndex = 38
        Me.rdbAnalitico.TabStop = true
        Me.rdbAnalitico.Text = "Analítico"
        Me.rdbAnalitico.UseVisualStyleBackColor = true
        '
        'rdbSintetico
        '
        Me.rdbSintetico.AutoSize = true
        Me.rdbSintetico.Location = New System.Drawing.Point(272, 61)
        Me.rdbSintetico.Name = "rdbSintetico"
        Me.rdbSintetico.Size = New System.Drawing.Size(92, 21)
        Me.rdbSintetico.TabIndex = 37
        Me.rdbSintetico.Text = "Sintético"
        Me.rdbSintetico.UseVisualStyleBackColor = true
        '
        'txtZona
        '
        Me.txtZona.AcceptsReturn = true
        Me.txtZona.BackColor = System.Drawing.SystemColors.Window
        Me.txtZona.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtZona.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtZona.Location = New System.Drawing.Point(72, 53)
        Me.txtZona.Margin = New System.Windows.Forms.Padding(4)
        Me.txtZona.MaxLength = 3
        Me.txtZona.Name = "txtZona"
        Me.txtZona.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtZona.Size = New System.Drawing.Size(49, 23)
        Me.txtZona.TabIndex = 33
        Me.txtZona.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtLivro
        '
        Me.txtLivro.AcceptsReturn = true
        Me.txtLivro.BackColor = System.Drawing.SystemColors.Window
        Me.txtLivro.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtLivro.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtLivro.Location = New System.Drawing.Point(127, 53)
        Me.txtLivro.Margin = New System.Windows.Forms.Padding(4)
        Me.txtLivro.MaxLength = 2
        Me.txtLivro.Name = "txtLivro"
        Me.txtLivro.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtLivro.Size = New System.Drawing.Size(37, 23)
        Me.txtLivro.TabIndex = 34
        Me.txtLivro.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtConta
        '
        Me.txtConta.AcceptsReturn = true
        Me.txtConta.BackColor = System.Drawing.SystemColors.Window
        Me.txtConta.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtConta.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtConta.Location = New System.Drawing.Point(168, 53)
        Me.txtConta.Margin = New System.Windows.Forms.Padding(4)
        Me.txtConta.MaxLength = 6
        Me.txtConta.Name = "txtConta"
        Me.txtConta.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtConta.Size = New System.Drawing.Size(75, 23)
        Me.txtConta.TabIndex = 35
        Me.txtConta.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblZlc
        '
        Me.lblZlc.BackColor = System.Drawing.SystemColors.Control
        Me.lblZlc.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblZlc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblZlc.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblZlc.Location = New System.Drawing.Point(11, 56)
        Me.lblZlc.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblZlc.Name = "lblZlc"
        Me.lblZlc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblZlc.Size = New System.Drawing.Size(55, 22)
        Me.lblZlc.TabIndex = 36
        Me.lblZlc.Text = "Z.L.C:"
        '
        'frmRelatorioParcelamento
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8!, 16!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(423, 187)
        Me.Controls.Add(Me.tsMenuPrincipal)
        Me.Controls.Add(Me.gbxFiltros)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = true
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = false
        Me.MinimizeBox = false
        Me.Name = "frmRelatorioParcelamento"
        Me.ShowInTaskbar = false
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Relatório de Parcelamentos"
        Me.tsMenuPrincipal.ResumeLayout(false)
        Me.tsMenuPrincipal.PerformLayout
        Me.gbxFiltros.ResumeLayout(false)
        Me.gbxFiltros.PerformLayout
        Me.ResumeLayout(false)
        Me.PerformLayout

End Sub
    Friend WithEvents btFechar As System.Windows.Forms.ToolStripButton
    Friend WithEvents btImprimir As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsMenuPrincipal As System.Windows.Forms.ToolStrip
    Friend WithEvents separador1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents gbxFiltros As System.Windows.Forms.GroupBox

    Friend WithEvents rdbAnalitico As System.Windows.Forms.RadioButton
    Friend WithEvents rdbSintetico As System.Windows.Forms.RadioButton
    Public WithEvents txtZona As System.Windows.Forms.TextBox
    Public WithEvents txtLivro As System.Windows.Forms.TextBox
    Public WithEvents txtConta As System.Windows.Forms.TextBox
    Public WithEvents lblZlc As System.Windows.Forms.Label
End Class

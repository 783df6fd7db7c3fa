<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAjudaVisualizaHistoricoAtualizacao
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAjudaVisualizaHistoricoAtualizacao))
        Me.tsMenuSuperior = New System.Windows.Forms.ToolStrip()
        Me.btFechar = New System.Windows.Forms.ToolStripButton()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.rtbHistorico = New System.Windows.Forms.RichTextBox()
        Me.tsMenuSuperior.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'tsMenuSuperior
        '
        Me.tsMenuSuperior.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.tsMenuSuperior.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btFechar})
        Me.tsMenuSuperior.Location = New System.Drawing.Point(0, 0)
        Me.tsMenuSuperior.Name = "tsMenuSuperior"
        Me.tsMenuSuperior.Padding = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.tsMenuSuperior.Size = New System.Drawing.Size(489, 54)
        Me.tsMenuSuperior.TabIndex = 6
        Me.tsMenuSuperior.Text = "ToolStripEx1"
        '
        'btFechar
        '
        Me.btFechar.Image = CType(resources.GetObject("btFechar.Image"), System.Drawing.Image)
        Me.btFechar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btFechar.Name = "btFechar"
        Me.btFechar.Size = New System.Drawing.Size(46, 51)
        Me.btFechar.Text = "Fechar"
        Me.btFechar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.rtbHistorico)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 54)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(489, 365)
        Me.Panel1.TabIndex = 7
        '
        'rtbHistorico
        '
        Me.rtbHistorico.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rtbHistorico.Location = New System.Drawing.Point(0, 0)
        Me.rtbHistorico.Name = "rtbHistorico"
        Me.rtbHistorico.ReadOnly = True
        Me.rtbHistorico.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.ForcedVertical
        Me.rtbHistorico.Size = New System.Drawing.Size(489, 365)
        Me.rtbHistorico.TabIndex = 0
        Me.rtbHistorico.TabStop = False
        Me.rtbHistorico.Text = ""
        '
        'frmAjudaVisualizaHistoricoAtualizacao
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(489, 419)
        Me.ControlBox = False
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.tsMenuSuperior)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.Name = "frmAjudaVisualizaHistoricoAtualizacao"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Visualização do Histórico de Atualizacões"
        Me.tsMenuSuperior.ResumeLayout(False)
        Me.tsMenuSuperior.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents tsMenuSuperior As System.Windows.Forms.ToolStrip
    Friend WithEvents btFechar As System.Windows.Forms.ToolStripButton
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents rtbHistorico As System.Windows.Forms.RichTextBox
End Class

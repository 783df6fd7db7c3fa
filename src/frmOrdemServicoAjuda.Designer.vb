<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmOrdemServicoAjuda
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
  Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
  Me.btFechar = New System.Windows.Forms.ToolStripButton()
  Me.ToolStrip1.SuspendLayout()
  Me.SuspendLayout()
  '
  'ToolStrip1
  '
  Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btFechar})
  Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
  Me.ToolStrip1.Name = "ToolStrip1"
  Me.ToolStrip1.Size = New System.Drawing.Size(284, 54)
  Me.ToolStrip1.TabIndex = 11
  Me.ToolStrip1.Text = "ToolStrip1"
  '
  'btFechar
  '
  Me.btFechar.AutoToolTip = False
  Me.btFechar.Image = My.Resources.Resources.home
  Me.btFechar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
  Me.btFechar.ImageTransparentColor = System.Drawing.Color.Magenta
  Me.btFechar.Name = "btFechar"
  Me.btFechar.Size = New System.Drawing.Size(46, 51)
  Me.btFechar.Text = "&Fechar"
  Me.btFechar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
  '
  'frmOrdemServicoAjuda
  '
  Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
  Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
  Me.ClientSize = New System.Drawing.Size(284, 308)
  Me.Controls.Add(Me.ToolStrip1)
  Me.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
  Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
  Me.KeyPreview = True
  Me.MaximizeBox = False
  Me.MinimizeBox = False
  Me.Name = "frmOrdemServicoAjuda"
  Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
  Me.Text = "Ajuda"
  Me.ToolStrip1.ResumeLayout(False)
  Me.ToolStrip1.PerformLayout()
  Me.ResumeLayout(False)
  Me.PerformLayout()

  End Sub
  Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
  Friend WithEvents btFechar As System.Windows.Forms.ToolStripButton
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmConverteFatwin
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.btConverter = New System.Windows.Forms.ToolStripButton()
        Me.btFechar = New System.Windows.Forms.ToolStripButton()
        Me.dtgResultado = New System.Windows.Forms.DataGridView()
        Me.lblResultado = New System.Windows.Forms.Label()
        Me.ToolStrip1.SuspendLayout()
        CType(Me.dtgResultado, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btConverter, Me.btFechar})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(684, 25)
        Me.ToolStrip1.TabIndex = 0
        '
        'btConverter
        '
        Me.btConverter.Name = "btConverter"
        Me.btConverter.Text = "Converter"
        Me.btConverter.ToolTipText = "Liga as unidades e os consumidores às do faturamento pela zona, livro e conta"
        '
        'btFechar
        '
        Me.btFechar.Name = "btFechar"
        Me.btFechar.Text = "Fechar"
        '
        'dtgResultado
        '
        Me.dtgResultado.AllowUserToAddRows = False
        Me.dtgResultado.AllowUserToDeleteRows = False
        Me.dtgResultado.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dtgResultado.Location = New System.Drawing.Point(12, 32)
        Me.dtgResultado.Name = "dtgResultado"
        Me.dtgResultado.ReadOnly = True
        Me.dtgResultado.Size = New System.Drawing.Size(660, 300)
        Me.dtgResultado.TabIndex = 1
        '
        'lblResultado
        '
        Me.lblResultado.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblResultado.AutoSize = True
        Me.lblResultado.Location = New System.Drawing.Point(12, 340)
        Me.lblResultado.Name = "lblResultado"
        Me.lblResultado.Text = ""
        '
        'frmConverteFatwin
        '
        Me.ClientSize = New System.Drawing.Size(684, 362)
        Me.Controls.Add(Me.lblResultado)
        Me.Controls.Add(Me.dtgResultado)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Name = "frmConverteFatwin"
        Me.Text = "Converter Faturamento"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        CType(Me.dtgResultado, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents btConverter As System.Windows.Forms.ToolStripButton
    Friend WithEvents btFechar As System.Windows.Forms.ToolStripButton
    Friend WithEvents dtgResultado As System.Windows.Forms.DataGridView
    Friend WithEvents lblResultado As System.Windows.Forms.Label
End Class

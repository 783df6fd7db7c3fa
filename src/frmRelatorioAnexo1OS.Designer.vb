<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRelatorioAnexo1OS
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
    'Você pode modificá-lo usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.dgwOS = New System.Windows.Forms.DataGridView()
        CType(Me.dgwOS, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dgwOS
        '
        Me.dgwOS.AllowUserToAddRows = False
        Me.dgwOS.AllowUserToDeleteRows = False
        Me.dgwOS.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgwOS.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgwOS.EnableHeadersVisualStyles = False
        Me.dgwOS.Location = New System.Drawing.Point(0, 0)
        Me.dgwOS.MultiSelect = False
        Me.dgwOS.Name = "dgwOS"
        Me.dgwOS.ReadOnly = True
        Me.dgwOS.RowHeadersVisible = False
        Me.dgwOS.ShowCellErrors = False
        Me.dgwOS.ShowCellToolTips = False
        Me.dgwOS.ShowEditingIcon = False
        Me.dgwOS.ShowRowErrors = False
        Me.dgwOS.Size = New System.Drawing.Size(794, 572)
        Me.dgwOS.TabIndex = 1
        '
        'frmRelatorioAnexo1OS
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(794, 572)
        Me.Controls.Add(Me.dgwOS)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmRelatorioAnexo1OS"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Relatório Anexo I - Listagem de Atendimentos"
        CType(Me.dgwOS, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents dgwOS As System.Windows.Forms.DataGridView
End Class

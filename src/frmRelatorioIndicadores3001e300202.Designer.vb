<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRelatorioIndicadores3001e300202
    Inherits System.Windows.Forms.Form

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

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblPeriodo = New System.Windows.Forms.Label()
        Me.dtpDataInicial = New System.Windows.Forms.DateTimePicker()
        Me.lblA = New System.Windows.Forms.Label()
        Me.dtpDataFinal = New System.Windows.Forms.DateTimePicker()
        Me.btImprimir = New System.Windows.Forms.Button()
        Me.btFechar = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblPeriodo
        '
        Me.lblPeriodo.AutoSize = True
        Me.lblPeriodo.Location = New System.Drawing.Point(12, 16)
        Me.lblPeriodo.Name = "lblPeriodo"
        Me.lblPeriodo.Text = "Conclusão:"
        '
        'dtpDataInicial
        '
        Me.dtpDataInicial.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dtpDataInicial.Location = New System.Drawing.Point(80, 12)
        Me.dtpDataInicial.Name = "dtpDataInicial"
        Me.dtpDataInicial.Size = New System.Drawing.Size(100, 20)
        Me.dtpDataInicial.TabIndex = 0
        '
        'lblA
        '
        Me.lblA.AutoSize = True
        Me.lblA.Location = New System.Drawing.Point(186, 16)
        Me.lblA.Name = "lblA"
        Me.lblA.Text = "a"
        '
        'dtpDataFinal
        '
        Me.dtpDataFinal.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dtpDataFinal.Location = New System.Drawing.Point(202, 12)
        Me.dtpDataFinal.Name = "dtpDataFinal"
        Me.dtpDataFinal.Size = New System.Drawing.Size(100, 20)
        Me.dtpDataFinal.TabIndex = 1
        '
        'btImprimir
        '
        Me.btImprimir.Location = New System.Drawing.Point(146, 45)
        Me.btImprimir.Name = "btImprimir"
        Me.btImprimir.Size = New System.Drawing.Size(75, 25)
        Me.btImprimir.TabIndex = 2
        Me.btImprimir.Text = "Imprimir"
        '
        'btFechar
        '
        Me.btFechar.Location = New System.Drawing.Point(227, 45)
        Me.btFechar.Name = "btFechar"
        Me.btFechar.Size = New System.Drawing.Size(75, 25)
        Me.btFechar.TabIndex = 3
        Me.btFechar.Text = "Fechar"
        '
        'frmRelatorioIndicadores3001e300202
        '
        Me.ClientSize = New System.Drawing.Size(318, 82)
        Me.Controls.Add(Me.lblPeriodo)
        Me.Controls.Add(Me.dtpDataInicial)
        Me.Controls.Add(Me.lblA)
        Me.Controls.Add(Me.dtpDataFinal)
        Me.Controls.Add(Me.btImprimir)
        Me.Controls.Add(Me.btFechar)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.Name = "frmRelatorioIndicadores3001e300202"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblPeriodo As System.Windows.Forms.Label
    Friend WithEvents dtpDataInicial As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblA As System.Windows.Forms.Label
    Friend WithEvents dtpDataFinal As System.Windows.Forms.DateTimePicker
    Friend WithEvents btImprimir As System.Windows.Forms.Button
    Friend WithEvents btFechar As System.Windows.Forms.Button
End Class

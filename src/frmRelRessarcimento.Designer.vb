<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRelRessarcimento
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then components.Dispose()
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblInicial = New System.Windows.Forms.Label()
        Me.dtpInicial = New System.Windows.Forms.DateTimePicker()
        Me.lblFinal = New System.Windows.Forms.Label()
        Me.dtpFinal = New System.Windows.Forms.DateTimePicker()
        Me.chkPendentes = New System.Windows.Forms.CheckBox()
        Me.btImprimir = New System.Windows.Forms.Button()
        Me.btFechar = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblInicial
        '
        Me.lblInicial.AutoSize = True
        Me.lblInicial.Location = New System.Drawing.Point(12, 15)
        Me.lblInicial.Name = "lblInicial"
        Me.lblInicial.TabIndex = 0
        Me.lblInicial.Text = "Laudos de:"
        '
        'dtpInicial
        '
        Me.dtpInicial.Location = New System.Drawing.Point(80, 12)
        Me.dtpInicial.Name = "dtpInicial"
        Me.dtpInicial.Size = New System.Drawing.Size(110, 20)
        Me.dtpInicial.TabIndex = 1
        Me.dtpInicial.Format = System.Windows.Forms.DateTimePickerFormat.Short
        '
        'lblFinal
        '
        Me.lblFinal.AutoSize = True
        Me.lblFinal.Location = New System.Drawing.Point(200, 15)
        Me.lblFinal.Name = "lblFinal"
        Me.lblFinal.TabIndex = 2
        Me.lblFinal.Text = "até"
        '
        'dtpFinal
        '
        Me.dtpFinal.Location = New System.Drawing.Point(230, 12)
        Me.dtpFinal.Name = "dtpFinal"
        Me.dtpFinal.Size = New System.Drawing.Size(110, 20)
        Me.dtpFinal.TabIndex = 3
        Me.dtpFinal.Format = System.Windows.Forms.DateTimePickerFormat.Short
        '
        'chkPendentes
        '
        Me.chkPendentes.AutoSize = True
        Me.chkPendentes.Location = New System.Drawing.Point(12, 45)
        Me.chkPendentes.Name = "chkPendentes"
        Me.chkPendentes.TabIndex = 4
        Me.chkPendentes.Text = "Somente os ainda não ressarcidos"
        '
        'btImprimir
        '
        Me.btImprimir.Location = New System.Drawing.Point(216, 75)
        Me.btImprimir.Name = "btImprimir"
        Me.btImprimir.Size = New System.Drawing.Size(75, 25)
        Me.btImprimir.TabIndex = 5
        Me.btImprimir.Text = "&Imprimir"
        '
        'btFechar
        '
        Me.btFechar.Location = New System.Drawing.Point(297, 75)
        Me.btFechar.Name = "btFechar"
        Me.btFechar.Size = New System.Drawing.Size(75, 25)
        Me.btFechar.TabIndex = 6
        Me.btFechar.Text = "&Fechar"
        '
        'frmRelRessarcimento
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(384, 110)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblInicial, Me.dtpInicial, Me.lblFinal, Me.dtpFinal, Me.chkPendentes, Me.btImprimir, Me.btFechar})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmRelRessarcimento"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Relatório de Ressarcimento de Danos Elétricos"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents lblInicial As System.Windows.Forms.Label
    Friend WithEvents dtpInicial As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblFinal As System.Windows.Forms.Label
    Friend WithEvents dtpFinal As System.Windows.Forms.DateTimePicker
    Friend WithEvents chkPendentes As System.Windows.Forms.CheckBox
    Friend WithEvents btImprimir As System.Windows.Forms.Button
    Friend WithEvents btFechar As System.Windows.Forms.Button
End Class

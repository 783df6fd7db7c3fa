<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDanoEletricoVistoriaAUnidadeConsumidora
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
        Me.lblData = New System.Windows.Forms.Label()
        Me.dtpData = New System.Windows.Forms.DateTimePicker()
        Me.lblResponsavel = New System.Windows.Forms.Label()
        Me.cmbResponsavel = New System.Windows.Forms.ComboBox()
        Me.lblObservacao = New System.Windows.Forms.Label()
        Me.txtObservacao = New System.Windows.Forms.TextBox()
        Me.btSalvar = New System.Windows.Forms.Button()
        Me.btFechar = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblData
        '
        Me.lblData.AutoSize = True
        Me.lblData.Location = New System.Drawing.Point(12, 15)
        Me.lblData.Name = "lblData"
        Me.lblData.TabIndex = 0
        Me.lblData.Text = "Data da vistoria:"
        '
        'dtpData
        '
        Me.dtpData.Location = New System.Drawing.Point(130, 12)
        Me.dtpData.Name = "dtpData"
        Me.dtpData.Size = New System.Drawing.Size(140, 20)
        Me.dtpData.TabIndex = 1
        Me.dtpData.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpData.CustomFormat = "dd/MM/yyyy HH:mm"
        '
        'lblResponsavel
        '
        Me.lblResponsavel.AutoSize = True
        Me.lblResponsavel.Location = New System.Drawing.Point(12, 44)
        Me.lblResponsavel.Name = "lblResponsavel"
        Me.lblResponsavel.TabIndex = 2
        Me.lblResponsavel.Text = "Responsável:"
        '
        'cmbResponsavel
        '
        Me.cmbResponsavel.Location = New System.Drawing.Point(130, 41)
        Me.cmbResponsavel.Name = "cmbResponsavel"
        Me.cmbResponsavel.Size = New System.Drawing.Size(322, 21)
        Me.cmbResponsavel.TabIndex = 3
        Me.cmbResponsavel.AccessibleDescription = "Responsável"
        Me.cmbResponsavel.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'lblObservacao
        '
        Me.lblObservacao.AutoSize = True
        Me.lblObservacao.Location = New System.Drawing.Point(12, 72)
        Me.lblObservacao.Name = "lblObservacao"
        Me.lblObservacao.TabIndex = 4
        Me.lblObservacao.Text = "Observação:"
        '
        'txtObservacao
        '
        Me.txtObservacao.Location = New System.Drawing.Point(12, 90)
        Me.txtObservacao.Name = "txtObservacao"
        Me.txtObservacao.Size = New System.Drawing.Size(440, 100)
        Me.txtObservacao.TabIndex = 5
        Me.txtObservacao.AccessibleDescription = "Observação"
        Me.txtObservacao.Multiline = True
        Me.txtObservacao.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        '
        'btSalvar
        '
        Me.btSalvar.Location = New System.Drawing.Point(296, 200)
        Me.btSalvar.Name = "btSalvar"
        Me.btSalvar.Size = New System.Drawing.Size(75, 25)
        Me.btSalvar.TabIndex = 6
        Me.btSalvar.Text = "&Salvar"
        '
        'btFechar
        '
        Me.btFechar.Location = New System.Drawing.Point(377, 200)
        Me.btFechar.Name = "btFechar"
        Me.btFechar.Size = New System.Drawing.Size(75, 25)
        Me.btFechar.TabIndex = 7
        Me.btFechar.Text = "&Fechar"
        '
        'frmDanoEletricoVistoriaAUnidadeConsumidora
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(464, 235)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblData, Me.dtpData, Me.lblResponsavel, Me.cmbResponsavel, Me.lblObservacao, Me.txtObservacao, Me.btSalvar, Me.btFechar})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmDanoEletricoVistoriaAUnidadeConsumidora"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Vistoria à Unidade Consumidora"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents lblData As System.Windows.Forms.Label
    Friend WithEvents dtpData As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblResponsavel As System.Windows.Forms.Label
    Friend WithEvents cmbResponsavel As System.Windows.Forms.ComboBox
    Friend WithEvents lblObservacao As System.Windows.Forms.Label
    Friend WithEvents txtObservacao As System.Windows.Forms.TextBox
    Friend WithEvents btSalvar As System.Windows.Forms.Button
    Friend WithEvents btFechar As System.Windows.Forms.Button
End Class

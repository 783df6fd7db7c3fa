<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDanoEletricoLaudo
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
        Me.dgvEquipamentos = New System.Windows.Forms.DataGridView()
        Me.lblData = New System.Windows.Forms.Label()
        Me.dtpData = New System.Windows.Forms.DateTimePicker()
        Me.rbProcedente = New System.Windows.Forms.RadioButton()
        Me.rbImprocedente = New System.Windows.Forms.RadioButton()
        Me.lblParecer = New System.Windows.Forms.Label()
        Me.txtParecer = New System.Windows.Forms.TextBox()
        Me.chkRessarcido = New System.Windows.Forms.CheckBox()
        Me.dtpRessarcimento = New System.Windows.Forms.DateTimePicker()
        Me.lblValor = New System.Windows.Forms.Label()
        Me.txtValor = New System.Windows.Forms.TextBox()
        Me.btSalvar = New System.Windows.Forms.Button()
        Me.btFechar = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'dgvEquipamentos
        '
        Me.dgvEquipamentos.Location = New System.Drawing.Point(12, 12)
        Me.dgvEquipamentos.Name = "dgvEquipamentos"
        Me.dgvEquipamentos.Size = New System.Drawing.Size(620, 160)
        Me.dgvEquipamentos.TabIndex = 0
        Me.dgvEquipamentos.AllowUserToAddRows = False
        Me.dgvEquipamentos.AllowUserToDeleteRows = False
        '
        'lblData
        '
        Me.lblData.AutoSize = True
        Me.lblData.Location = New System.Drawing.Point(12, 185)
        Me.lblData.Name = "lblData"
        Me.lblData.TabIndex = 1
        Me.lblData.Text = "Data do laudo:"
        '
        'dtpData
        '
        Me.dtpData.Location = New System.Drawing.Point(110, 182)
        Me.dtpData.Name = "dtpData"
        Me.dtpData.Size = New System.Drawing.Size(140, 20)
        Me.dtpData.TabIndex = 2
        Me.dtpData.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpData.CustomFormat = "dd/MM/yyyy HH:mm"
        '
        'rbProcedente
        '
        Me.rbProcedente.AutoSize = True
        Me.rbProcedente.Location = New System.Drawing.Point(270, 183)
        Me.rbProcedente.Name = "rbProcedente"
        Me.rbProcedente.TabIndex = 3
        Me.rbProcedente.Text = "Procedente"
        '
        'rbImprocedente
        '
        Me.rbImprocedente.AutoSize = True
        Me.rbImprocedente.Location = New System.Drawing.Point(380, 183)
        Me.rbImprocedente.Name = "rbImprocedente"
        Me.rbImprocedente.TabIndex = 4
        Me.rbImprocedente.Text = "Improcedente"
        '
        'lblParecer
        '
        Me.lblParecer.AutoSize = True
        Me.lblParecer.Location = New System.Drawing.Point(12, 212)
        Me.lblParecer.Name = "lblParecer"
        Me.lblParecer.TabIndex = 5
        Me.lblParecer.Text = "Parecer:"
        '
        'txtParecer
        '
        Me.txtParecer.Location = New System.Drawing.Point(12, 230)
        Me.txtParecer.Name = "txtParecer"
        Me.txtParecer.Size = New System.Drawing.Size(620, 80)
        Me.txtParecer.TabIndex = 6
        Me.txtParecer.AccessibleDescription = "Parecer"
        Me.txtParecer.Multiline = True
        Me.txtParecer.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        '
        'chkRessarcido
        '
        Me.chkRessarcido.AutoSize = True
        Me.chkRessarcido.Location = New System.Drawing.Point(12, 320)
        Me.chkRessarcido.Name = "chkRessarcido"
        Me.chkRessarcido.TabIndex = 7
        Me.chkRessarcido.Text = "Ressarcido em:"
        '
        'dtpRessarcimento
        '
        Me.dtpRessarcimento.Location = New System.Drawing.Point(110, 318)
        Me.dtpRessarcimento.Name = "dtpRessarcimento"
        Me.dtpRessarcimento.Size = New System.Drawing.Size(140, 20)
        Me.dtpRessarcimento.TabIndex = 8
        Me.dtpRessarcimento.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpRessarcimento.CustomFormat = "dd/MM/yyyy HH:mm"
        '
        'lblValor
        '
        Me.lblValor.AutoSize = True
        Me.lblValor.Location = New System.Drawing.Point(270, 321)
        Me.lblValor.Name = "lblValor"
        Me.lblValor.TabIndex = 9
        Me.lblValor.Text = "Valor total:"
        '
        'txtValor
        '
        Me.txtValor.Location = New System.Drawing.Point(340, 318)
        Me.txtValor.Name = "txtValor"
        Me.txtValor.Size = New System.Drawing.Size(100, 20)
        Me.txtValor.TabIndex = 10
        Me.txtValor.ReadOnly = True
        '
        'btSalvar
        '
        Me.btSalvar.Location = New System.Drawing.Point(476, 345)
        Me.btSalvar.Name = "btSalvar"
        Me.btSalvar.Size = New System.Drawing.Size(75, 25)
        Me.btSalvar.TabIndex = 11
        Me.btSalvar.Text = "&Salvar"
        '
        'btFechar
        '
        Me.btFechar.Location = New System.Drawing.Point(557, 345)
        Me.btFechar.Name = "btFechar"
        Me.btFechar.Size = New System.Drawing.Size(75, 25)
        Me.btFechar.TabIndex = 12
        Me.btFechar.Text = "&Fechar"
        '
        'frmDanoEletricoLaudo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(644, 380)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.dgvEquipamentos, Me.lblData, Me.dtpData, Me.rbProcedente, Me.rbImprocedente, Me.lblParecer, Me.txtParecer, Me.chkRessarcido, Me.dtpRessarcimento, Me.lblValor, Me.txtValor, Me.btSalvar, Me.btFechar})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmDanoEletricoLaudo"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Laudo de Dano Elétrico"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents dgvEquipamentos As System.Windows.Forms.DataGridView
    Friend WithEvents lblData As System.Windows.Forms.Label
    Friend WithEvents dtpData As System.Windows.Forms.DateTimePicker
    Friend WithEvents rbProcedente As System.Windows.Forms.RadioButton
    Friend WithEvents rbImprocedente As System.Windows.Forms.RadioButton
    Friend WithEvents lblParecer As System.Windows.Forms.Label
    Friend WithEvents txtParecer As System.Windows.Forms.TextBox
    Friend WithEvents chkRessarcido As System.Windows.Forms.CheckBox
    Friend WithEvents dtpRessarcimento As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblValor As System.Windows.Forms.Label
    Friend WithEvents txtValor As System.Windows.Forms.TextBox
    Friend WithEvents btSalvar As System.Windows.Forms.Button
    Friend WithEvents btFechar As System.Windows.Forms.Button
End Class

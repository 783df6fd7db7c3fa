<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDanoEletricoEncAssistencia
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
        Me.lvEquipamentos = New System.Windows.Forms.ListView()
        Me.lblAssistencia = New System.Windows.Forms.Label()
        Me.txtAssistencia = New System.Windows.Forms.TextBox()
        Me.lblData = New System.Windows.Forms.Label()
        Me.dtpData = New System.Windows.Forms.DateTimePicker()
        Me.btSalvar = New System.Windows.Forms.Button()
        Me.btFechar = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lvEquipamentos
        '
        Me.lvEquipamentos.Location = New System.Drawing.Point(12, 12)
        Me.lvEquipamentos.Name = "lvEquipamentos"
        Me.lvEquipamentos.Size = New System.Drawing.Size(520, 150)
        Me.lvEquipamentos.TabIndex = 0
        Me.lvEquipamentos.CheckBoxes = True
        Me.lvEquipamentos.FullRowSelect = True
        Me.lvEquipamentos.View = System.Windows.Forms.View.Details
        Me.lvEquipamentos.Columns.Add("Código", 60)
        Me.lvEquipamentos.Columns.Add("Equipamento", 160)
        Me.lvEquipamentos.Columns.Add("Marca", 100)
        Me.lvEquipamentos.Columns.Add("Assistência", 110)
        Me.lvEquipamentos.Columns.Add("Encaminhamento", 85)
        '
        'lblAssistencia
        '
        Me.lblAssistencia.AutoSize = True
        Me.lblAssistencia.Location = New System.Drawing.Point(12, 175)
        Me.lblAssistencia.Name = "lblAssistencia"
        Me.lblAssistencia.TabIndex = 1
        Me.lblAssistencia.Text = "Assistência técnica:"
        '
        'txtAssistencia
        '
        Me.txtAssistencia.Location = New System.Drawing.Point(150, 172)
        Me.txtAssistencia.Name = "txtAssistencia"
        Me.txtAssistencia.Size = New System.Drawing.Size(382, 20)
        Me.txtAssistencia.TabIndex = 2
        Me.txtAssistencia.AccessibleDescription = "Assistência técnica"
        '
        'lblData
        '
        Me.lblData.AutoSize = True
        Me.lblData.Location = New System.Drawing.Point(12, 203)
        Me.lblData.Name = "lblData"
        Me.lblData.TabIndex = 3
        Me.lblData.Text = "Data do encaminhamento:"
        '
        'dtpData
        '
        Me.dtpData.Location = New System.Drawing.Point(150, 200)
        Me.dtpData.Name = "dtpData"
        Me.dtpData.Size = New System.Drawing.Size(140, 20)
        Me.dtpData.TabIndex = 4
        Me.dtpData.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpData.CustomFormat = "dd/MM/yyyy HH:mm"
        '
        'btSalvar
        '
        Me.btSalvar.Location = New System.Drawing.Point(376, 230)
        Me.btSalvar.Name = "btSalvar"
        Me.btSalvar.Size = New System.Drawing.Size(75, 25)
        Me.btSalvar.TabIndex = 5
        Me.btSalvar.Text = "&Salvar"
        '
        'btFechar
        '
        Me.btFechar.Location = New System.Drawing.Point(457, 230)
        Me.btFechar.Name = "btFechar"
        Me.btFechar.Size = New System.Drawing.Size(75, 25)
        Me.btFechar.TabIndex = 6
        Me.btFechar.Text = "&Fechar"
        '
        'frmDanoEletricoEncAssistencia
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(544, 265)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.lvEquipamentos, Me.lblAssistencia, Me.txtAssistencia, Me.lblData, Me.dtpData, Me.btSalvar, Me.btFechar})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmDanoEletricoEncAssistencia"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Encaminhamento de Equipamentos à Assistência Técnica"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents lvEquipamentos As System.Windows.Forms.ListView
    Friend WithEvents lblAssistencia As System.Windows.Forms.Label
    Friend WithEvents txtAssistencia As System.Windows.Forms.TextBox
    Friend WithEvents lblData As System.Windows.Forms.Label
    Friend WithEvents dtpData As System.Windows.Forms.DateTimePicker
    Friend WithEvents btSalvar As System.Windows.Forms.Button
    Friend WithEvents btFechar As System.Windows.Forms.Button
End Class

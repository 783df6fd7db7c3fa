<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCadastroInspecaoTecnica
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
        Me.tsMenuSuperior = New System.Windows.Forms.ToolStrip()
        Me.btSalvar = New System.Windows.Forms.ToolStripButton()
        Me.btFechar = New System.Windows.Forms.ToolStripButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtProtocolo = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtUC = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.dtpData = New System.Windows.Forms.DateTimePicker()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtTecnico = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cmbSituacao = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtObservacao = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'tsMenuSuperior
        '
        Me.tsMenuSuperior.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btSalvar, Me.btFechar})
        Me.tsMenuSuperior.Name = "tsMenuSuperior"
        Me.btSalvar.Name = "btSalvar"
        Me.btSalvar.Text = "&Salvar"
        Me.btFechar.Name = "btFechar"
        Me.btFechar.Text = "Fechar"
        '
        'Campos
        '
        Me.Label1.Location = New System.Drawing.Point(8, 36)
        Me.Label1.Size = New System.Drawing.Size(80, 20)
        Me.Label1.Text = "Protocolo:"
        Me.txtProtocolo.Location = New System.Drawing.Point(92, 33)
        Me.txtProtocolo.Name = "txtProtocolo"
        Me.txtProtocolo.ReadOnly = True
        Me.txtProtocolo.Size = New System.Drawing.Size(120, 20)
        Me.Label2.Location = New System.Drawing.Point(8, 62)
        Me.Label2.Size = New System.Drawing.Size(80, 20)
        Me.Label2.Text = "U.C.:"
        Me.txtUC.Location = New System.Drawing.Point(92, 59)
        Me.txtUC.Name = "txtUC"
        Me.txtUC.ReadOnly = True
        Me.txtUC.Size = New System.Drawing.Size(360, 20)
        Me.Label3.Location = New System.Drawing.Point(8, 88)
        Me.Label3.Size = New System.Drawing.Size(80, 20)
        Me.Label3.Text = "Data:"
        Me.dtpData.CustomFormat = "dd/MM/yyyy HH:mm"
        Me.dtpData.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpData.Location = New System.Drawing.Point(92, 85)
        Me.dtpData.Name = "dtpData"
        Me.dtpData.Size = New System.Drawing.Size(150, 20)
        Me.Label4.Location = New System.Drawing.Point(8, 114)
        Me.Label4.Size = New System.Drawing.Size(80, 20)
        Me.Label4.Text = "Técnico:"
        Me.txtTecnico.AccessibleDescription = "Técnico"
        Me.txtTecnico.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtTecnico.Location = New System.Drawing.Point(92, 111)
        Me.txtTecnico.Name = "txtTecnico"
        Me.txtTecnico.Size = New System.Drawing.Size(360, 20)
        Me.Label5.Location = New System.Drawing.Point(8, 140)
        Me.Label5.Size = New System.Drawing.Size(80, 20)
        Me.Label5.Text = "Situação:"
        Me.cmbSituacao.AccessibleDescription = "Situação"
        Me.cmbSituacao.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSituacao.Items.AddRange(New Object() {"REGULAR", "IRREGULAR"})
        Me.cmbSituacao.Location = New System.Drawing.Point(92, 137)
        Me.cmbSituacao.Name = "cmbSituacao"
        Me.cmbSituacao.Size = New System.Drawing.Size(150, 21)
        Me.Label6.Location = New System.Drawing.Point(8, 166)
        Me.Label6.Size = New System.Drawing.Size(80, 20)
        Me.Label6.Text = "Observação:"
        Me.txtObservacao.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtObservacao.Location = New System.Drawing.Point(92, 163)
        Me.txtObservacao.Multiline = True
        Me.txtObservacao.Name = "txtObservacao"
        Me.txtObservacao.Size = New System.Drawing.Size(360, 90)
        '
        'frmCadastroInspecaoTecnica
        '
        Me.ClientSize = New System.Drawing.Size(462, 262)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.txtObservacao, Me.Label6, Me.cmbSituacao, Me.Label5, Me.txtTecnico, Me.Label4, Me.dtpData, Me.Label3, Me.txtUC, Me.Label2, Me.txtProtocolo, Me.Label1, Me.tsMenuSuperior})
        Me.Name = "frmCadastroInspecaoTecnica"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Inspeção Técnica"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents tsMenuSuperior As System.Windows.Forms.ToolStrip
    Friend WithEvents btSalvar As System.Windows.Forms.ToolStripButton
    Friend WithEvents btFechar As System.Windows.Forms.ToolStripButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtProtocolo As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtUC As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents dtpData As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtTecnico As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cmbSituacao As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtObservacao As System.Windows.Forms.TextBox
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmComunicacaoTensaoFornecimento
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
        Me.lblProtocolo = New System.Windows.Forms.Label()
        Me.txtProtocolo = New System.Windows.Forms.TextBox()
        Me.txtLaudo = New System.Windows.Forms.TextBox()
        Me.lblData = New System.Windows.Forms.Label()
        Me.dtpData = New System.Windows.Forms.DateTimePicker()
        Me.lblMeio = New System.Windows.Forms.Label()
        Me.cmbMeio = New System.Windows.Forms.ComboBox()
        Me.txtTexto = New System.Windows.Forms.TextBox()
        Me.btSalvar = New System.Windows.Forms.Button()
        Me.btFechar = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        Me.lblProtocolo.AutoSize = True
        Me.lblProtocolo.Location = New System.Drawing.Point(12, 15)
        Me.lblProtocolo.Text = "Protocolo:"
        Me.txtProtocolo.Location = New System.Drawing.Point(80, 12)
        Me.txtProtocolo.Name = "txtProtocolo"
        Me.txtProtocolo.ReadOnly = True
        Me.txtProtocolo.Size = New System.Drawing.Size(120, 20)
        Me.txtLaudo.Location = New System.Drawing.Point(12, 40)
        Me.txtLaudo.Name = "txtLaudo"
        Me.txtLaudo.ReadOnly = True
        Me.txtLaudo.Size = New System.Drawing.Size(520, 20)
        Me.lblData.AutoSize = True
        Me.lblData.Location = New System.Drawing.Point(12, 71)
        Me.lblData.Text = "Data:"
        Me.dtpData.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dtpData.Location = New System.Drawing.Point(80, 68)
        Me.dtpData.Name = "dtpData"
        Me.dtpData.Size = New System.Drawing.Size(120, 20)
        Me.lblMeio.AutoSize = True
        Me.lblMeio.Location = New System.Drawing.Point(220, 71)
        Me.lblMeio.Text = "Meio:"
        Me.cmbMeio.AccessibleDescription = "Meio"
        Me.cmbMeio.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMeio.Items.AddRange(New Object() {"Carta", "E-Mail", "Telefone", "Pessoalmente"})
        Me.cmbMeio.Location = New System.Drawing.Point(260, 68)
        Me.cmbMeio.Name = "cmbMeio"
        Me.cmbMeio.Size = New System.Drawing.Size(150, 21)
        Me.txtTexto.AccessibleDescription = "Texto"
        Me.txtTexto.Location = New System.Drawing.Point(12, 98)
        Me.txtTexto.Multiline = True
        Me.txtTexto.Name = "txtTexto"
        Me.txtTexto.Size = New System.Drawing.Size(520, 150)
        Me.btSalvar.Location = New System.Drawing.Point(376, 258)
        Me.btSalvar.Name = "btSalvar"
        Me.btSalvar.Size = New System.Drawing.Size(75, 25)
        Me.btSalvar.Text = "&Salvar"
        Me.btFechar.Location = New System.Drawing.Point(457, 258)
        Me.btFechar.Name = "btFechar"
        Me.btFechar.Size = New System.Drawing.Size(75, 25)
        Me.btFechar.Text = "&Fechar"
        '
        'frmComunicacaoTensaoFornecimento
        '
        Me.ClientSize = New System.Drawing.Size(544, 292)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblProtocolo, Me.txtProtocolo, Me.txtLaudo, Me.lblData, Me.dtpData, Me.lblMeio, Me.cmbMeio, Me.txtTexto, Me.btSalvar, Me.btFechar})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "frmComunicacaoTensaoFornecimento"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Comunicação do Laudo de Tensão de Fornecimento"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents lblProtocolo As System.Windows.Forms.Label
    Friend WithEvents txtProtocolo As System.Windows.Forms.TextBox
    Friend WithEvents txtLaudo As System.Windows.Forms.TextBox
    Friend WithEvents lblData As System.Windows.Forms.Label
    Friend WithEvents dtpData As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblMeio As System.Windows.Forms.Label
    Friend WithEvents cmbMeio As System.Windows.Forms.ComboBox
    Friend WithEvents txtTexto As System.Windows.Forms.TextBox
    Friend WithEvents btSalvar As System.Windows.Forms.Button
    Friend WithEvents btFechar As System.Windows.Forms.Button
End Class

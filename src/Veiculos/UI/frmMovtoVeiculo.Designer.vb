Namespace Global.Veiculos.UI

    <Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
    Partial Class frmMovtoVeiculo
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
            Me.cmbVeiculo = New System.Windows.Forms.ComboBox()
            Me.Label3 = New System.Windows.Forms.Label()
            Me.cmbColaborador = New System.Windows.Forms.ComboBox()
            Me.Label4 = New System.Windows.Forms.Label()
            Me.dtpSaida = New System.Windows.Forms.DateTimePicker()
            Me.Label5 = New System.Windows.Forms.Label()
            Me.txtKmSaida = New System.Windows.Forms.TextBox()
            Me.Label6 = New System.Windows.Forms.Label()
            Me.dtpChegada = New System.Windows.Forms.DateTimePicker()
            Me.Label7 = New System.Windows.Forms.Label()
            Me.txtKmChegada = New System.Windows.Forms.TextBox()
            Me.Label8 = New System.Windows.Forms.Label()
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
            Me.Label2.Text = "Veículo:"
            Me.cmbVeiculo.AccessibleDescription = "Veículo"
            Me.cmbVeiculo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
            Me.cmbVeiculo.Location = New System.Drawing.Point(92, 59)
            Me.cmbVeiculo.Name = "cmbVeiculo"
            Me.cmbVeiculo.Size = New System.Drawing.Size(300, 21)
            Me.Label3.Location = New System.Drawing.Point(8, 89)
            Me.Label3.Size = New System.Drawing.Size(80, 20)
            Me.Label3.Text = "Colaborador:"
            Me.cmbColaborador.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
            Me.cmbColaborador.Location = New System.Drawing.Point(92, 86)
            Me.cmbColaborador.Name = "cmbColaborador"
            Me.cmbColaborador.Size = New System.Drawing.Size(300, 21)
            Me.Label4.Location = New System.Drawing.Point(8, 116)
            Me.Label4.Size = New System.Drawing.Size(80, 20)
            Me.Label4.Text = "Saída:"
            Me.dtpSaida.CustomFormat = "dd/MM/yyyy HH:mm"
            Me.dtpSaida.Format = System.Windows.Forms.DateTimePickerFormat.Custom
            Me.dtpSaida.Location = New System.Drawing.Point(92, 113)
            Me.dtpSaida.Name = "dtpSaida"
            Me.dtpSaida.Size = New System.Drawing.Size(150, 20)
            Me.Label5.Location = New System.Drawing.Point(250, 116)
            Me.Label5.Size = New System.Drawing.Size(60, 20)
            Me.Label5.Text = "Km saída:"
            Me.txtKmSaida.AccessibleDescription = "Km saída"
            Me.txtKmSaida.Location = New System.Drawing.Point(312, 113)
            Me.txtKmSaida.Name = "txtKmSaida"
            Me.txtKmSaida.Size = New System.Drawing.Size(80, 20)
            Me.Label6.Location = New System.Drawing.Point(8, 142)
            Me.Label6.Size = New System.Drawing.Size(80, 20)
            Me.Label6.Text = "Chegada:"
            Me.dtpChegada.CustomFormat = "dd/MM/yyyy HH:mm"
            Me.dtpChegada.Format = System.Windows.Forms.DateTimePickerFormat.Custom
            Me.dtpChegada.Location = New System.Drawing.Point(92, 139)
            Me.dtpChegada.Name = "dtpChegada"
            Me.dtpChegada.ShowCheckBox = True
            Me.dtpChegada.Size = New System.Drawing.Size(150, 20)
            Me.Label7.Location = New System.Drawing.Point(250, 142)
            Me.Label7.Size = New System.Drawing.Size(60, 20)
            Me.Label7.Text = "Km cheg.:"
            Me.txtKmChegada.AccessibleDescription = "Km chegada"
            Me.txtKmChegada.Location = New System.Drawing.Point(312, 139)
            Me.txtKmChegada.Name = "txtKmChegada"
            Me.txtKmChegada.Size = New System.Drawing.Size(80, 20)
            Me.Label8.Location = New System.Drawing.Point(8, 168)
            Me.Label8.Size = New System.Drawing.Size(80, 20)
            Me.Label8.Text = "Observação:"
            Me.txtObservacao.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
            Me.txtObservacao.Location = New System.Drawing.Point(92, 165)
            Me.txtObservacao.Multiline = True
            Me.txtObservacao.Name = "txtObservacao"
            Me.txtObservacao.Size = New System.Drawing.Size(300, 60)
            '
            'frmMovtoVeiculo
            '
            Me.ClientSize = New System.Drawing.Size(402, 234)
            Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.txtObservacao, Me.Label8, Me.txtKmChegada, Me.Label7, Me.dtpChegada, Me.Label6, Me.txtKmSaida, Me.Label5, Me.dtpSaida, Me.Label4, Me.cmbColaborador, Me.Label3, Me.cmbVeiculo, Me.Label2, Me.txtProtocolo, Me.Label1, Me.tsMenuSuperior})
            Me.Name = "frmMovtoVeiculo"
            Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
            Me.Text = "Movimentação de Veículo"
            Me.ResumeLayout(False)
            Me.PerformLayout()
        End Sub

        Friend WithEvents tsMenuSuperior As System.Windows.Forms.ToolStrip
        Friend WithEvents btSalvar As System.Windows.Forms.ToolStripButton
        Friend WithEvents btFechar As System.Windows.Forms.ToolStripButton
        Friend WithEvents Label1 As System.Windows.Forms.Label
        Friend WithEvents txtProtocolo As System.Windows.Forms.TextBox
        Friend WithEvents Label2 As System.Windows.Forms.Label
        Friend WithEvents cmbVeiculo As System.Windows.Forms.ComboBox
        Friend WithEvents Label3 As System.Windows.Forms.Label
        Friend WithEvents cmbColaborador As System.Windows.Forms.ComboBox
        Friend WithEvents Label4 As System.Windows.Forms.Label
        Friend WithEvents dtpSaida As System.Windows.Forms.DateTimePicker
        Friend WithEvents Label5 As System.Windows.Forms.Label
        Friend WithEvents txtKmSaida As System.Windows.Forms.TextBox
        Friend WithEvents Label6 As System.Windows.Forms.Label
        Friend WithEvents dtpChegada As System.Windows.Forms.DateTimePicker
        Friend WithEvents Label7 As System.Windows.Forms.Label
        Friend WithEvents txtKmChegada As System.Windows.Forms.TextBox
        Friend WithEvents Label8 As System.Windows.Forms.Label
        Friend WithEvents txtObservacao As System.Windows.Forms.TextBox
    End Class

End Namespace

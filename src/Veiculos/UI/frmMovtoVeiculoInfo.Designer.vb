Namespace Global.Veiculos.UI

    <Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
    Partial Class frmMovtoVeiculoInfo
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
            Me.dtpChegada = New System.Windows.Forms.DateTimePicker()
            Me.Label3 = New System.Windows.Forms.Label()
            Me.dtpLocalizacao = New System.Windows.Forms.DateTimePicker()
            Me.Label4 = New System.Windows.Forms.Label()
            Me.dtpDesalocacao = New System.Windows.Forms.DateTimePicker()
            Me.Label5 = New System.Windows.Forms.Label()
            Me.dtpFimPrevisto = New System.Windows.Forms.DateTimePicker()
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
            'Campos (Tag: a coluna da OS)
            '
            Me.Label1.Location = New System.Drawing.Point(8, 36)
            Me.Label1.Size = New System.Drawing.Size(90, 20)
            Me.Label1.Text = "Protocolo:"
            Me.txtProtocolo.Location = New System.Drawing.Point(100, 33)
            Me.txtProtocolo.Name = "txtProtocolo"
            Me.txtProtocolo.ReadOnly = True
            Me.txtProtocolo.Size = New System.Drawing.Size(120, 20)
            Me.Label2.Location = New System.Drawing.Point(8, 65)
            Me.Label2.Size = New System.Drawing.Size(90, 20)
            Me.Label2.Text = "Chegada:"
            Me.dtpChegada.CustomFormat = "dd/MM/yyyy HH:mm"
            Me.dtpChegada.Format = System.Windows.Forms.DateTimePickerFormat.Custom
            Me.dtpChegada.Location = New System.Drawing.Point(100, 62)
            Me.dtpChegada.Name = "dtpChegada"
            Me.dtpChegada.ShowCheckBox = True
            Me.dtpChegada.Size = New System.Drawing.Size(160, 20)
            Me.dtpChegada.Tag = "data_atend_chegada"
            Me.Label3.Location = New System.Drawing.Point(8, 91)
            Me.Label3.Size = New System.Drawing.Size(90, 20)
            Me.Label3.Text = "Localização:"
            Me.dtpLocalizacao.CustomFormat = "dd/MM/yyyy HH:mm"
            Me.dtpLocalizacao.Format = System.Windows.Forms.DateTimePickerFormat.Custom
            Me.dtpLocalizacao.Location = New System.Drawing.Point(100, 88)
            Me.dtpLocalizacao.Name = "dtpLocalizacao"
            Me.dtpLocalizacao.ShowCheckBox = True
            Me.dtpLocalizacao.Size = New System.Drawing.Size(160, 20)
            Me.dtpLocalizacao.Tag = "data_atend_localizacao"
            Me.Label4.Location = New System.Drawing.Point(8, 117)
            Me.Label4.Size = New System.Drawing.Size(90, 20)
            Me.Label4.Text = "Desalocação:"
            Me.dtpDesalocacao.CustomFormat = "dd/MM/yyyy HH:mm"
            Me.dtpDesalocacao.Format = System.Windows.Forms.DateTimePickerFormat.Custom
            Me.dtpDesalocacao.Location = New System.Drawing.Point(100, 114)
            Me.dtpDesalocacao.Name = "dtpDesalocacao"
            Me.dtpDesalocacao.ShowCheckBox = True
            Me.dtpDesalocacao.Size = New System.Drawing.Size(160, 20)
            Me.dtpDesalocacao.Tag = "data_atend_desalocacao"
            Me.Label5.Location = New System.Drawing.Point(8, 143)
            Me.Label5.Size = New System.Drawing.Size(90, 20)
            Me.Label5.Text = "Fim previsto:"
            Me.dtpFimPrevisto.CustomFormat = "dd/MM/yyyy HH:mm"
            Me.dtpFimPrevisto.Format = System.Windows.Forms.DateTimePickerFormat.Custom
            Me.dtpFimPrevisto.Location = New System.Drawing.Point(100, 140)
            Me.dtpFimPrevisto.Name = "dtpFimPrevisto"
            Me.dtpFimPrevisto.ShowCheckBox = True
            Me.dtpFimPrevisto.Size = New System.Drawing.Size(160, 20)
            Me.dtpFimPrevisto.Tag = "data_atend_fim_previsto"
            '
            'frmMovtoVeiculoInfo
            '
            Me.ClientSize = New System.Drawing.Size(280, 170)
            Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.dtpFimPrevisto, Me.Label5, Me.dtpDesalocacao, Me.Label4, Me.dtpLocalizacao, Me.Label3, Me.dtpChegada, Me.Label2, Me.txtProtocolo, Me.Label1, Me.tsMenuSuperior})
            Me.Name = "frmMovtoVeiculoInfo"
            Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
            Me.Text = "Informações do Atendimento"
            Me.ResumeLayout(False)
            Me.PerformLayout()
        End Sub

        Friend WithEvents tsMenuSuperior As System.Windows.Forms.ToolStrip
        Friend WithEvents btSalvar As System.Windows.Forms.ToolStripButton
        Friend WithEvents btFechar As System.Windows.Forms.ToolStripButton
        Friend WithEvents Label1 As System.Windows.Forms.Label
        Friend WithEvents txtProtocolo As System.Windows.Forms.TextBox
        Friend WithEvents Label2 As System.Windows.Forms.Label
        Friend WithEvents dtpChegada As System.Windows.Forms.DateTimePicker
        Friend WithEvents Label3 As System.Windows.Forms.Label
        Friend WithEvents dtpLocalizacao As System.Windows.Forms.DateTimePicker
        Friend WithEvents Label4 As System.Windows.Forms.Label
        Friend WithEvents dtpDesalocacao As System.Windows.Forms.DateTimePicker
        Friend WithEvents Label5 As System.Windows.Forms.Label
        Friend WithEvents dtpFimPrevisto As System.Windows.Forms.DateTimePicker
    End Class

End Namespace

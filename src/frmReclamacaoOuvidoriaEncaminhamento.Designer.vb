<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmReclamacaoOuvidoriaEncaminhamento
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.tspMenuSuperior = New System.Windows.Forms.ToolStrip()
        Me.tsbSalvar = New System.Windows.Forms.ToolStripButton()
        Me.tsbFechar = New System.Windows.Forms.ToolStripButton()
        Me.lblProtocolo = New System.Windows.Forms.Label()
        Me.txtProtocolo = New System.Windows.Forms.TextBox()
        Me.pnlEncaminhamento = New System.Windows.Forms.Panel()
        Me.lblSetor = New System.Windows.Forms.Label()
        Me.cmbSetor = New System.Windows.Forms.ComboBox()
        Me.lblUsuario = New System.Windows.Forms.Label()
        Me.cmbUsuario = New System.Windows.Forms.ComboBox()
        Me.lblLimite = New System.Windows.Forms.Label()
        Me.dtpLimite = New System.Windows.Forms.DateTimePicker()
        Me.lblObservacao = New System.Windows.Forms.Label()
        Me.txtObservacao = New System.Windows.Forms.TextBox()
        Me.lblResposta = New System.Windows.Forms.Label()
        Me.txtResposta = New System.Windows.Forms.TextBox()
        Me.tspMenuSuperior.SuspendLayout()
        Me.pnlEncaminhamento.SuspendLayout()
        Me.SuspendLayout()
        '
        'tspMenuSuperior
        '
        Me.tspMenuSuperior.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbSalvar, Me.tsbFechar})
        Me.tspMenuSuperior.Location = New System.Drawing.Point(0, 0)
        Me.tspMenuSuperior.Name = "tspMenuSuperior"
        Me.tspMenuSuperior.Size = New System.Drawing.Size(534, 25)
        Me.tspMenuSuperior.TabIndex = 0
        '
        'tsbSalvar
        '
        Me.tsbSalvar.Name = "tsbSalvar"
        Me.tsbSalvar.Text = "Salvar"
        '
        'tsbFechar
        '
        Me.tsbFechar.Name = "tsbFechar"
        Me.tsbFechar.Text = "Fechar"
        '
        'lblProtocolo
        '
        Me.lblProtocolo.AutoSize = True
        Me.lblProtocolo.Location = New System.Drawing.Point(12, 35)
        Me.lblProtocolo.Name = "lblProtocolo"
        Me.lblProtocolo.Text = "Protocolo:"
        '
        'txtProtocolo
        '
        Me.txtProtocolo.Location = New System.Drawing.Point(90, 32)
        Me.txtProtocolo.Name = "txtProtocolo"
        Me.txtProtocolo.ReadOnly = True
        Me.txtProtocolo.Size = New System.Drawing.Size(180, 23)
        Me.txtProtocolo.TabIndex = 1
        '
        'pnlEncaminhamento
        '
        Me.pnlEncaminhamento.Controls.Add(Me.lblSetor)
        Me.pnlEncaminhamento.Controls.Add(Me.cmbSetor)
        Me.pnlEncaminhamento.Controls.Add(Me.lblUsuario)
        Me.pnlEncaminhamento.Controls.Add(Me.cmbUsuario)
        Me.pnlEncaminhamento.Controls.Add(Me.lblLimite)
        Me.pnlEncaminhamento.Controls.Add(Me.dtpLimite)
        Me.pnlEncaminhamento.Controls.Add(Me.lblObservacao)
        Me.pnlEncaminhamento.Controls.Add(Me.txtObservacao)
        Me.pnlEncaminhamento.Location = New System.Drawing.Point(0, 60)
        Me.pnlEncaminhamento.Name = "pnlEncaminhamento"
        Me.pnlEncaminhamento.Size = New System.Drawing.Size(534, 200)
        Me.pnlEncaminhamento.TabIndex = 2
        '
        'lblSetor
        '
        Me.lblSetor.AutoSize = True
        Me.lblSetor.Location = New System.Drawing.Point(12, 8)
        Me.lblSetor.Name = "lblSetor"
        Me.lblSetor.Text = "Setor:"
        '
        'cmbSetor
        '
        Me.cmbSetor.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSetor.Location = New System.Drawing.Point(90, 5)
        Me.cmbSetor.Name = "cmbSetor"
        Me.cmbSetor.Size = New System.Drawing.Size(432, 23)
        Me.cmbSetor.TabIndex = 0
        '
        'lblUsuario
        '
        Me.lblUsuario.AutoSize = True
        Me.lblUsuario.Location = New System.Drawing.Point(12, 37)
        Me.lblUsuario.Name = "lblUsuario"
        Me.lblUsuario.Text = "Usuário:"
        '
        'cmbUsuario
        '
        Me.cmbUsuario.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbUsuario.Location = New System.Drawing.Point(90, 34)
        Me.cmbUsuario.Name = "cmbUsuario"
        Me.cmbUsuario.Size = New System.Drawing.Size(432, 23)
        Me.cmbUsuario.TabIndex = 1
        '
        'lblLimite
        '
        Me.lblLimite.AutoSize = True
        Me.lblLimite.Location = New System.Drawing.Point(12, 66)
        Me.lblLimite.Name = "lblLimite"
        Me.lblLimite.Text = "Prazo:"
        '
        'dtpLimite
        '
        Me.dtpLimite.CustomFormat = "dd/MM/yyyy HH:mm:ss"
        Me.dtpLimite.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpLimite.Location = New System.Drawing.Point(90, 63)
        Me.dtpLimite.Name = "dtpLimite"
        Me.dtpLimite.Size = New System.Drawing.Size(180, 23)
        Me.dtpLimite.TabIndex = 2
        '
        'lblObservacao
        '
        Me.lblObservacao.AutoSize = True
        Me.lblObservacao.Location = New System.Drawing.Point(12, 95)
        Me.lblObservacao.Name = "lblObservacao"
        Me.lblObservacao.Text = "Observação:"
        '
        'txtObservacao
        '
        Me.txtObservacao.Location = New System.Drawing.Point(90, 92)
        Me.txtObservacao.Multiline = True
        Me.txtObservacao.Name = "txtObservacao"
        Me.txtObservacao.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtObservacao.Size = New System.Drawing.Size(432, 100)
        Me.txtObservacao.TabIndex = 3
        '
        'lblResposta
        '
        Me.lblResposta.AutoSize = True
        Me.lblResposta.Location = New System.Drawing.Point(12, 268)
        Me.lblResposta.Name = "lblResposta"
        Me.lblResposta.Text = "Resposta:"
        '
        'txtResposta
        '
        Me.txtResposta.Location = New System.Drawing.Point(90, 265)
        Me.txtResposta.Multiline = True
        Me.txtResposta.Name = "txtResposta"
        Me.txtResposta.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtResposta.Size = New System.Drawing.Size(432, 100)
        Me.txtResposta.TabIndex = 3
        '
        'frmReclamacaoOuvidoriaEncaminhamento
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(534, 377)
        Me.Controls.Add(Me.txtResposta)
        Me.Controls.Add(Me.lblResposta)
        Me.Controls.Add(Me.pnlEncaminhamento)
        Me.Controls.Add(Me.txtProtocolo)
        Me.Controls.Add(Me.lblProtocolo)
        Me.Controls.Add(Me.tspMenuSuperior)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmReclamacaoOuvidoriaEncaminhamento"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Encaminhamento da Ouvidoria"
        Me.tspMenuSuperior.ResumeLayout(False)
        Me.tspMenuSuperior.PerformLayout()
        Me.pnlEncaminhamento.ResumeLayout(False)
        Me.pnlEncaminhamento.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tspMenuSuperior As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbSalvar As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbFechar As System.Windows.Forms.ToolStripButton
    Friend WithEvents lblProtocolo As System.Windows.Forms.Label
    Friend WithEvents txtProtocolo As System.Windows.Forms.TextBox
    Friend WithEvents pnlEncaminhamento As System.Windows.Forms.Panel
    Friend WithEvents lblSetor As System.Windows.Forms.Label
    Friend WithEvents cmbSetor As System.Windows.Forms.ComboBox
    Friend WithEvents lblUsuario As System.Windows.Forms.Label
    Friend WithEvents cmbUsuario As System.Windows.Forms.ComboBox
    Friend WithEvents lblLimite As System.Windows.Forms.Label
    Friend WithEvents dtpLimite As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblObservacao As System.Windows.Forms.Label
    Friend WithEvents txtObservacao As System.Windows.Forms.TextBox
    Friend WithEvents lblResposta As System.Windows.Forms.Label
    Friend WithEvents txtResposta As System.Windows.Forms.TextBox
End Class

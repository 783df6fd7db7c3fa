<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDanoEletricoAnalisePerturbacaoPeriodo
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
        Me.lblOcorrencia = New System.Windows.Forms.Label()
        Me.txtOcorrencia = New System.Windows.Forms.TextBox()
        Me.lblInicial = New System.Windows.Forms.Label()
        Me.dtpInicial = New System.Windows.Forms.DateTimePicker()
        Me.lblFinal = New System.Windows.Forms.Label()
        Me.dtpFinal = New System.Windows.Forms.DateTimePicker()
        Me.lblPerturbacao = New System.Windows.Forms.Label()
        Me.txtPerturbacao = New System.Windows.Forms.TextBox()
        Me.rbProcedente = New System.Windows.Forms.RadioButton()
        Me.rbImprocedente = New System.Windows.Forms.RadioButton()
        Me.lblCausa = New System.Windows.Forms.Label()
        Me.cmbCausa = New System.Windows.Forms.ComboBox()
        Me.btSalvar = New System.Windows.Forms.Button()
        Me.btFechar = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblOcorrencia
        '
        Me.lblOcorrencia.AutoSize = True
        Me.lblOcorrencia.Location = New System.Drawing.Point(12, 15)
        Me.lblOcorrencia.Name = "lblOcorrencia"
        Me.lblOcorrencia.TabIndex = 0
        Me.lblOcorrencia.Text = "Ocorrência estimada:"
        '
        'txtOcorrencia
        '
        Me.txtOcorrencia.Location = New System.Drawing.Point(130, 12)
        Me.txtOcorrencia.Name = "txtOcorrencia"
        Me.txtOcorrencia.Size = New System.Drawing.Size(140, 20)
        Me.txtOcorrencia.TabIndex = 1
        Me.txtOcorrencia.ReadOnly = True
        '
        'lblInicial
        '
        Me.lblInicial.AutoSize = True
        Me.lblInicial.Location = New System.Drawing.Point(12, 44)
        Me.lblInicial.Name = "lblInicial"
        Me.lblInicial.TabIndex = 2
        Me.lblInicial.Text = "Período de:"
        '
        'dtpInicial
        '
        Me.dtpInicial.Location = New System.Drawing.Point(130, 41)
        Me.dtpInicial.Name = "dtpInicial"
        Me.dtpInicial.Size = New System.Drawing.Size(140, 20)
        Me.dtpInicial.TabIndex = 3
        Me.dtpInicial.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpInicial.CustomFormat = "dd/MM/yyyy HH:mm"
        '
        'lblFinal
        '
        Me.lblFinal.AutoSize = True
        Me.lblFinal.Location = New System.Drawing.Point(280, 44)
        Me.lblFinal.Name = "lblFinal"
        Me.lblFinal.TabIndex = 4
        Me.lblFinal.Text = "até"
        '
        'dtpFinal
        '
        Me.dtpFinal.Location = New System.Drawing.Point(310, 41)
        Me.dtpFinal.Name = "dtpFinal"
        Me.dtpFinal.Size = New System.Drawing.Size(140, 20)
        Me.dtpFinal.TabIndex = 5
        Me.dtpFinal.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpFinal.CustomFormat = "dd/MM/yyyy HH:mm"
        '
        'lblPerturbacao
        '
        Me.lblPerturbacao.AutoSize = True
        Me.lblPerturbacao.Location = New System.Drawing.Point(12, 72)
        Me.lblPerturbacao.Name = "lblPerturbacao"
        Me.lblPerturbacao.TabIndex = 6
        Me.lblPerturbacao.Text = "Perturbações registradas no período:"
        '
        'txtPerturbacao
        '
        Me.txtPerturbacao.Location = New System.Drawing.Point(12, 90)
        Me.txtPerturbacao.Name = "txtPerturbacao"
        Me.txtPerturbacao.Size = New System.Drawing.Size(440, 100)
        Me.txtPerturbacao.TabIndex = 7
        Me.txtPerturbacao.AccessibleDescription = "Perturbações no período"
        Me.txtPerturbacao.Multiline = True
        Me.txtPerturbacao.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        '
        'rbProcedente
        '
        Me.rbProcedente.AutoSize = True
        Me.rbProcedente.Location = New System.Drawing.Point(12, 200)
        Me.rbProcedente.Name = "rbProcedente"
        Me.rbProcedente.TabIndex = 8
        Me.rbProcedente.Text = "Procedente"
        '
        'rbImprocedente
        '
        Me.rbImprocedente.AutoSize = True
        Me.rbImprocedente.Location = New System.Drawing.Point(120, 200)
        Me.rbImprocedente.Name = "rbImprocedente"
        Me.rbImprocedente.TabIndex = 9
        Me.rbImprocedente.Text = "Improcedente"
        '
        'lblCausa
        '
        Me.lblCausa.AutoSize = True
        Me.lblCausa.Location = New System.Drawing.Point(240, 203)
        Me.lblCausa.Name = "lblCausa"
        Me.lblCausa.TabIndex = 10
        Me.lblCausa.Text = "Causa:"
        '
        'cmbCausa
        '
        Me.cmbCausa.Location = New System.Drawing.Point(285, 200)
        Me.cmbCausa.Name = "cmbCausa"
        Me.cmbCausa.Size = New System.Drawing.Size(167, 21)
        Me.cmbCausa.TabIndex = 11
        Me.cmbCausa.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'btSalvar
        '
        Me.btSalvar.Location = New System.Drawing.Point(296, 230)
        Me.btSalvar.Name = "btSalvar"
        Me.btSalvar.Size = New System.Drawing.Size(75, 25)
        Me.btSalvar.TabIndex = 12
        Me.btSalvar.Text = "&Salvar"
        '
        'btFechar
        '
        Me.btFechar.Location = New System.Drawing.Point(377, 230)
        Me.btFechar.Name = "btFechar"
        Me.btFechar.Size = New System.Drawing.Size(75, 25)
        Me.btFechar.TabIndex = 13
        Me.btFechar.Text = "&Fechar"
        '
        'frmDanoEletricoAnalisePerturbacaoPeriodo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(464, 265)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblOcorrencia, Me.txtOcorrencia, Me.lblInicial, Me.dtpInicial, Me.lblFinal, Me.dtpFinal, Me.lblPerturbacao, Me.txtPerturbacao, Me.rbProcedente, Me.rbImprocedente, Me.lblCausa, Me.cmbCausa, Me.btSalvar, Me.btFechar})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmDanoEletricoAnalisePerturbacaoPeriodo"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Análise de Perturbação no Período"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents lblOcorrencia As System.Windows.Forms.Label
    Friend WithEvents txtOcorrencia As System.Windows.Forms.TextBox
    Friend WithEvents lblInicial As System.Windows.Forms.Label
    Friend WithEvents dtpInicial As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblFinal As System.Windows.Forms.Label
    Friend WithEvents dtpFinal As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblPerturbacao As System.Windows.Forms.Label
    Friend WithEvents txtPerturbacao As System.Windows.Forms.TextBox
    Friend WithEvents rbProcedente As System.Windows.Forms.RadioButton
    Friend WithEvents rbImprocedente As System.Windows.Forms.RadioButton
    Friend WithEvents lblCausa As System.Windows.Forms.Label
    Friend WithEvents cmbCausa As System.Windows.Forms.ComboBox
    Friend WithEvents btSalvar As System.Windows.Forms.Button
    Friend WithEvents btFechar As System.Windows.Forms.Button
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBaixa_Parcela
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

    'OBSERVAÇÃO: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBaixa_Parcela))
        Me.tlpDetalhes = New System.Windows.Forms.TableLayoutPanel()
        Me.txtReferencia = New System.Windows.Forms.TextBox()
        Me.lblReferencia = New System.Windows.Forms.Label()
        Me.txtValor = New System.Windows.Forms.TextBox()
        Me.txtNumParcela = New System.Windows.Forms.TextBox()
        Me.lblValor = New System.Windows.Forms.Label()
        Me.lblNumParcela = New System.Windows.Forms.Label()
        Me.txtCodigoParcelamento = New System.Windows.Forms.TextBox()
        Me.lblCodigoParcelamento = New System.Windows.Forms.Label()
        Me.mskDataPagamento = New System.Windows.Forms.MaskedTextBox()
        Me.txtProtocoloPagamento = New System.Windows.Forms.TextBox()
        Me.lblProtocoloPagamento = New System.Windows.Forms.Label()
        Me.lblBancoPagamento = New System.Windows.Forms.Label()
        Me.lblDataPagamento = New System.Windows.Forms.Label()
        Me.cmbBancoPagamento = New System.Windows.Forms.ComboBox()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancelar = New System.Windows.Forms.Button()
        Me.panelHeader = New System.Windows.Forms.FlowLayoutPanel()
        Me.pbxHeader = New System.Windows.Forms.PictureBox()
        Me.lblHeader = New System.Windows.Forms.Label()
        Me.btnConsultarAntecipacoes = New System.Windows.Forms.Button()
        Me.tlpDetalhes.SuspendLayout()
        Me.panelHeader.SuspendLayout()
        CType(Me.pbxHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tlpDetalhes
        '
        Me.tlpDetalhes.ColumnCount = 2
        Me.tlpDetalhes.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.tlpDetalhes.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpDetalhes.Controls.Add(Me.txtReferencia, 1, 3)
        Me.tlpDetalhes.Controls.Add(Me.lblReferencia, 0, 3)
        Me.tlpDetalhes.Controls.Add(Me.txtValor, 1, 2)
        Me.tlpDetalhes.Controls.Add(Me.txtNumParcela, 1, 1)
        Me.tlpDetalhes.Controls.Add(Me.lblValor, 0, 2)
        Me.tlpDetalhes.Controls.Add(Me.lblNumParcela, 0, 1)
        Me.tlpDetalhes.Controls.Add(Me.txtCodigoParcelamento, 1, 0)
        Me.tlpDetalhes.Controls.Add(Me.lblCodigoParcelamento, 0, 0)
        Me.tlpDetalhes.Dock = System.Windows.Forms.DockStyle.Top
        Me.tlpDetalhes.Location = New System.Drawing.Point(0, 57)
        Me.tlpDetalhes.Name = "tlpDetalhes"
        Me.tlpDetalhes.RowCount = 5
        Me.tlpDetalhes.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tlpDetalhes.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tlpDetalhes.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tlpDetalhes.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tlpDetalhes.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpDetalhes.Size = New System.Drawing.Size(391, 107)
        Me.tlpDetalhes.TabIndex = 19
        '
        'txtReferencia
        '
        Me.txtReferencia.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtReferencia.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtReferencia.Enabled = False
        Me.txtReferencia.Location = New System.Drawing.Point(92, 81)
        Me.txtReferencia.Name = "txtReferencia"
        Me.txtReferencia.ReadOnly = True
        Me.txtReferencia.Size = New System.Drawing.Size(296, 20)
        Me.txtReferencia.TabIndex = 7
        '
        'lblReferencia
        '
        Me.lblReferencia.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblReferencia.AutoSize = True
        Me.lblReferencia.Location = New System.Drawing.Point(9, 84)
        Me.lblReferencia.Name = "lblReferencia"
        Me.lblReferencia.Size = New System.Drawing.Size(70, 13)
        Me.lblReferencia.TabIndex = 6
        Me.lblReferencia.Text = "{Referência}:"
        '
        'txtValor
        '
        Me.txtValor.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtValor.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtValor.Enabled = False
        Me.txtValor.Location = New System.Drawing.Point(92, 55)
        Me.txtValor.Name = "txtValor"
        Me.txtValor.ReadOnly = True
        Me.txtValor.Size = New System.Drawing.Size(296, 20)
        Me.txtValor.TabIndex = 5
        '
        'txtNumParcela
        '
        Me.txtNumParcela.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNumParcela.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtNumParcela.Enabled = False
        Me.txtNumParcela.Location = New System.Drawing.Point(92, 29)
        Me.txtNumParcela.Name = "txtNumParcela"
        Me.txtNumParcela.ReadOnly = True
        Me.txtNumParcela.Size = New System.Drawing.Size(296, 20)
        Me.txtNumParcela.TabIndex = 3
        '
        'lblValor
        '
        Me.lblValor.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblValor.AutoSize = True
        Me.lblValor.Location = New System.Drawing.Point(23, 58)
        Me.lblValor.Name = "lblValor"
        Me.lblValor.Size = New System.Drawing.Size(42, 13)
        Me.lblValor.TabIndex = 4
        Me.lblValor.Text = "{Valor}:"
        '
        'lblNumParcela
        '
        Me.lblNumParcela.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblNumParcela.AutoSize = True
        Me.lblNumParcela.Location = New System.Drawing.Point(3, 32)
        Me.lblNumParcela.Name = "lblNumParcela"
        Me.lblNumParcela.Size = New System.Drawing.Size(82, 13)
        Me.lblNumParcela.TabIndex = 2
        Me.lblNumParcela.Text = "{Núm. Parcela}:"
        '
        'txtCodigoParcelamento
        '
        Me.txtCodigoParcelamento.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCodigoParcelamento.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCodigoParcelamento.Enabled = False
        Me.txtCodigoParcelamento.Location = New System.Drawing.Point(92, 3)
        Me.txtCodigoParcelamento.Name = "txtCodigoParcelamento"
        Me.txtCodigoParcelamento.ReadOnly = True
        Me.txtCodigoParcelamento.Size = New System.Drawing.Size(296, 20)
        Me.txtCodigoParcelamento.TabIndex = 1
        '
        'lblCodigoParcelamento
        '
        Me.lblCodigoParcelamento.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblCodigoParcelamento.AutoSize = True
        Me.lblCodigoParcelamento.Location = New System.Drawing.Point(3, 6)
        Me.lblCodigoParcelamento.Name = "lblCodigoParcelamento"
        Me.lblCodigoParcelamento.Size = New System.Drawing.Size(83, 13)
        Me.lblCodigoParcelamento.TabIndex = 0
        Me.lblCodigoParcelamento.Text = "{Parcelamento}:"
        '
        'mskDataPagamento
        '
        Me.mskDataPagamento.Location = New System.Drawing.Point(9, 190)
        Me.mskDataPagamento.Mask = "00/00/0000"
        Me.mskDataPagamento.Name = "mskDataPagamento"
        Me.mskDataPagamento.Size = New System.Drawing.Size(373, 20)
        Me.mskDataPagamento.TabIndex = 9
        Me.mskDataPagamento.ValidatingType = GetType(Date)
        '
        'txtProtocoloPagamento
        '
        Me.txtProtocoloPagamento.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtProtocoloPagamento.Enabled = False
        Me.txtProtocoloPagamento.Location = New System.Drawing.Point(9, 232)
        Me.txtProtocoloPagamento.MaxLength = 20
        Me.txtProtocoloPagamento.Name = "txtProtocoloPagamento"
        Me.txtProtocoloPagamento.ReadOnly = True
        Me.txtProtocoloPagamento.Size = New System.Drawing.Size(336, 20)
        Me.txtProtocoloPagamento.TabIndex = 11
        '
        'lblProtocoloPagamento
        '
        Me.lblProtocoloPagamento.AutoSize = True
        Me.lblProtocoloPagamento.Location = New System.Drawing.Point(6, 216)
        Me.lblProtocoloPagamento.Name = "lblProtocoloPagamento"
        Me.lblProtocoloPagamento.Size = New System.Drawing.Size(217, 13)
        Me.lblProtocoloPagamento.TabIndex = 10
        Me.lblProtocoloPagamento.Text = "Qual o número de Protocolo do Pagamento?"
        '
        'lblBancoPagamento
        '
        Me.lblBancoPagamento.AutoSize = True
        Me.lblBancoPagamento.Location = New System.Drawing.Point(6, 257)
        Me.lblBancoPagamento.Name = "lblBancoPagamento"
        Me.lblBancoPagamento.Size = New System.Drawing.Size(149, 13)
        Me.lblBancoPagamento.TabIndex = 12
        Me.lblBancoPagamento.Text = "Qual o banco de Pagamento?"
        '
        'lblDataPagamento
        '
        Me.lblDataPagamento.AutoSize = True
        Me.lblDataPagamento.Location = New System.Drawing.Point(6, 174)
        Me.lblDataPagamento.Name = "lblDataPagamento"
        Me.lblDataPagamento.Size = New System.Drawing.Size(218, 13)
        Me.lblDataPagamento.TabIndex = 8
        Me.lblDataPagamento.Text = "Qual será a Data de Pagamento da parcela?"
        '
        'cmbBancoPagamento
        '
        Me.cmbBancoPagamento.FormattingEnabled = True
        Me.cmbBancoPagamento.Location = New System.Drawing.Point(9, 273)
        Me.cmbBancoPagamento.Name = "cmbBancoPagamento"
        Me.cmbBancoPagamento.Size = New System.Drawing.Size(373, 21)
        Me.cmbBancoPagamento.TabIndex = 13
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Location = New System.Drawing.Point(227, 308)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 25)
        Me.btnOK.TabIndex = 14
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnCancelar
        '
        Me.btnCancelar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancelar.Location = New System.Drawing.Point(308, 308)
        Me.btnCancelar.Name = "btnCancelar"
        Me.btnCancelar.Size = New System.Drawing.Size(75, 25)
        Me.btnCancelar.TabIndex = 15
        Me.btnCancelar.Text = "Cancelar"
        Me.btnCancelar.UseVisualStyleBackColor = True
        '
        'panelHeader
        '
        Me.panelHeader.BackgroundImage = My.Resources.Resources.back_ground
        Me.panelHeader.Controls.Add(Me.pbxHeader)
        Me.panelHeader.Controls.Add(Me.lblHeader)
        Me.panelHeader.Dock = System.Windows.Forms.DockStyle.Top
        Me.panelHeader.Location = New System.Drawing.Point(0, 0)
        Me.panelHeader.MaximumSize = New System.Drawing.Size(391, 57)
        Me.panelHeader.MinimumSize = New System.Drawing.Size(391, 57)
        Me.panelHeader.Name = "panelHeader"
        Me.panelHeader.Size = New System.Drawing.Size(391, 57)
        Me.panelHeader.TabIndex = 14
        '
        'pbxHeader
        '
        Me.pbxHeader.BackColor = System.Drawing.Color.Transparent
        Me.pbxHeader.ErrorImage = My.Resources.Resources.cartao32x32
        Me.pbxHeader.Image = My.Resources.Resources.cartao32x32
        Me.pbxHeader.Location = New System.Drawing.Point(3, 3)
        Me.pbxHeader.MaximumSize = New System.Drawing.Size(54, 54)
        Me.pbxHeader.MinimumSize = New System.Drawing.Size(54, 54)
        Me.pbxHeader.Name = "pbxHeader"
        Me.pbxHeader.Size = New System.Drawing.Size(54, 54)
        Me.pbxHeader.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pbxHeader.TabIndex = 1
        Me.pbxHeader.TabStop = False
        '
        'lblHeader
        '
        Me.lblHeader.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblHeader.AutoSize = True
        Me.lblHeader.BackColor = System.Drawing.Color.Transparent
        Me.lblHeader.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHeader.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblHeader.Location = New System.Drawing.Point(63, 17)
        Me.lblHeader.Name = "lblHeader"
        Me.lblHeader.Size = New System.Drawing.Size(175, 25)
        Me.lblHeader.TabIndex = 0
        Me.lblHeader.Text = "Baixa de Parcela"
        Me.lblHeader.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnConsultarAntecipacoes
        '
        Me.btnConsultarAntecipacoes.FlatAppearance.BorderColor = System.Drawing.SystemColors.Window
        Me.btnConsultarAntecipacoes.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnConsultarAntecipacoes.Image = My.Resources.Resources.search1
        Me.btnConsultarAntecipacoes.Location = New System.Drawing.Point(351, 232)
        Me.btnConsultarAntecipacoes.Name = "btnConsultarAntecipacoes"
        Me.btnConsultarAntecipacoes.Size = New System.Drawing.Size(31, 20)
        Me.btnConsultarAntecipacoes.TabIndex = 20
        Me.btnConsultarAntecipacoes.UseVisualStyleBackColor = True
        '
        'frmBaixa_Parcela
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(391, 348)
        Me.Controls.Add(Me.btnConsultarAntecipacoes)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancelar)
        Me.Controls.Add(Me.cmbBancoPagamento)
        Me.Controls.Add(Me.mskDataPagamento)
        Me.Controls.Add(Me.txtProtocoloPagamento)
        Me.Controls.Add(Me.lblProtocoloPagamento)
        Me.Controls.Add(Me.lblBancoPagamento)
        Me.Controls.Add(Me.lblDataPagamento)
        Me.Controls.Add(Me.tlpDetalhes)
        Me.Controls.Add(Me.panelHeader)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(407, 387)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(407, 387)
        Me.Name = "frmBaixa_Parcela"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Baixa de Parcela"
        Me.tlpDetalhes.ResumeLayout(False)
        Me.tlpDetalhes.PerformLayout()
        Me.panelHeader.ResumeLayout(False)
        Me.panelHeader.PerformLayout()
        CType(Me.pbxHeader, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents panelHeader As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents pbxHeader As System.Windows.Forms.PictureBox
    Friend WithEvents lblHeader As System.Windows.Forms.Label
    Friend WithEvents tlpDetalhes As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents txtReferencia As System.Windows.Forms.TextBox
    Friend WithEvents lblReferencia As System.Windows.Forms.Label
    Friend WithEvents txtValor As System.Windows.Forms.TextBox
    Friend WithEvents txtNumParcela As System.Windows.Forms.TextBox
    Friend WithEvents lblValor As System.Windows.Forms.Label
    Friend WithEvents lblNumParcela As System.Windows.Forms.Label
    Friend WithEvents txtCodigoParcelamento As System.Windows.Forms.TextBox
    Friend WithEvents lblCodigoParcelamento As System.Windows.Forms.Label
    Friend WithEvents mskDataPagamento As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtProtocoloPagamento As System.Windows.Forms.TextBox
    Friend WithEvents lblProtocoloPagamento As System.Windows.Forms.Label
    Friend WithEvents lblBancoPagamento As System.Windows.Forms.Label
    Friend WithEvents lblDataPagamento As System.Windows.Forms.Label
    Friend WithEvents cmbBancoPagamento As System.Windows.Forms.ComboBox
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancelar As System.Windows.Forms.Button
    Friend WithEvents btnConsultarAntecipacoes As System.Windows.Forms.Button
End Class

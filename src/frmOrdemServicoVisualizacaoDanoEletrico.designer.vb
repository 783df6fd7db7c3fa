Partial Class frmOrdemServicoVisualizacaoDanoEletrico
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmOrdemServicoVisualizacaoDanoEletrico))
        Me.lvHistorico = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.txtJustificativa = New System.Windows.Forms.TextBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtSolicitante = New System.Windows.Forms.TextBox()
        Me.txtDescrSolicitacao = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtPrazo = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtHistorico = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtMotivo = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtProtocolo = New System.Windows.Forms.TextBox()
        Me.txtSubProtocolo = New System.Windows.Forms.TextBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.btVerConsumidor = New System.Windows.Forms.Button()
        Me.txtNomeReclamante = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtCodigoReclamante = New System.Windows.Forms.TextBox()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.txtCodigoAnalise = New System.Windows.Forms.TextBox()
        Me.btnPdf = New System.Windows.Forms.Button()
        Me.txtDataOcorrenciaEstimada = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.txtPrazoConclusao = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.txtPrazoLaudoComunicacao = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtPrazoRespostaAssistencia = New System.Windows.Forms.TextBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtDataEntregaEquip = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtDataCancelamento = New System.Windows.Forms.TextBox()
        Me.btVerLaudo = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtLaudoAvaliacao = New System.Windows.Forms.TextBox()
        Me.btVeEncaminhamento = New System.Windows.Forms.Button()
        Me.txtStatusAnalise = New System.Windows.Forms.TextBox()
        Me.btVerConclusao = New System.Windows.Forms.Button()
        Me.btVerAnalise = New System.Windows.Forms.Button()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.txtConclusao = New System.Windows.Forms.TextBox()
        Me.txtDataAnalise = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txtDataEncaminhamento = New System.Windows.Forms.TextBox()
        Me.txtStatus = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtDataSolicitacao = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.lvEquipamento = New System.Windows.Forms.ListView()
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader5 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader10 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader6 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader7 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader8 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader9 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.imgListStatusEquipamento = New System.Windows.Forms.ImageList(Me.components)
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.txtMediacao = New System.Windows.Forms.TextBox()
        Me.txtHistoricoConclusao = New System.Windows.Forms.TextBox()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.gpbMedicao = New System.Windows.Forms.GroupBox()
        Me.txtRota = New System.Windows.Forms.TextBox()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.txtSequencia = New System.Windows.Forms.TextBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.txtDescricaoTransformador = New System.Windows.Forms.TextBox()
        Me.txtNumeroMedidor = New System.Windows.Forms.TextBox()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.gpbEndereco = New System.Windows.Forms.GroupBox()
        Me.txtRegImovel = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.txtLote = New System.Windows.Forms.TextBox()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.txtQuadra = New System.Windows.Forms.TextBox()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.txtDistrito = New System.Windows.Forms.TextBox()
        Me.txtEndereco = New System.Windows.Forms.TextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.txtComplemento = New System.Windows.Forms.TextBox()
        Me.txtNumero = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.txtBairro = New System.Windows.Forms.TextBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.txtCep = New System.Windows.Forms.MaskedTextBox()
        Me.txtUf = New System.Windows.Forms.TextBox()
        Me.txtMunicipio = New System.Windows.Forms.TextBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.tsMenuSuperior = New System.Windows.Forms.ToolStrip()
        Me.btSalvar = New System.Windows.Forms.ToolStripButton()
        Me.tsbUrgenciaEmergencia = New System.Windows.Forms.ToolStripDropDownButton()
        Me.mnuReclamacao = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuOrdemServico = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuAnalisePerturbacaoPeriodo = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuEnvioEquipAvalia = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuLaudo = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuConclusaoOs = New System.Windows.Forms.ToolStripMenuItem()
        Me.HistóricoOSToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuProcoloAtendimento = New System.Windows.Forms.ToolStripMenuItem()
        Me.btFechar = New System.Windows.Forms.ToolStripButton()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.gpbMedicao.SuspendLayout()
        Me.gpbEndereco.SuspendLayout()
        Me.tsMenuSuperior.SuspendLayout()
        Me.SuspendLayout()
        '
        'lvHistorico
        '
        Me.lvHistorico.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.lvHistorico.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3})
        Me.lvHistorico.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvHistorico.FullRowSelect = True
        Me.lvHistorico.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lvHistorico.HideSelection = False
        Me.lvHistorico.Location = New System.Drawing.Point(6, 6)
        Me.lvHistorico.MultiSelect = False
        Me.lvHistorico.Name = "lvHistorico"
        Me.lvHistorico.Size = New System.Drawing.Size(848, 193)
        Me.lvHistorico.TabIndex = 0
        Me.lvHistorico.UseCompatibleStateImageBehavior = False
        Me.lvHistorico.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Data"
        Me.ColumnHeader1.Width = 120
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Usuário"
        Me.ColumnHeader2.Width = 120
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Histórico"
        Me.ColumnHeader3.Width = 480
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.txtJustificativa)
        Me.GroupBox2.Controls.Add(Me.Label30)
        Me.GroupBox2.Controls.Add(Me.Label12)
        Me.GroupBox2.Controls.Add(Me.Label11)
        Me.GroupBox2.Controls.Add(Me.txtSolicitante)
        Me.GroupBox2.Controls.Add(Me.txtDescrSolicitacao)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.txtPrazo)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.txtHistorico)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.txtMotivo)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.txtProtocolo)
        Me.GroupBox2.Controls.Add(Me.txtSubProtocolo)
        Me.GroupBox2.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(12, 57)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Padding = New System.Windows.Forms.Padding(15, 3, 15, 7)
        Me.GroupBox2.Size = New System.Drawing.Size(868, 157)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Informações da Ordem de Serviço"
        '
        'txtJustificativa
        '
        Me.txtJustificativa.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtJustificativa.Location = New System.Drawing.Point(522, 76)
        Me.txtJustificativa.Multiline = True
        Me.txtJustificativa.Name = "txtJustificativa"
        Me.txtJustificativa.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtJustificativa.Size = New System.Drawing.Size(340, 71)
        Me.txtJustificativa.TabIndex = 15
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(449, 75)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(71, 15)
        Me.Label30.TabIndex = 14
        Me.Label30.Text = "Justificativa:"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(217, 25)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(67, 15)
        Me.Label12.TabIndex = 3
        Me.Label12.Text = "Solicitação:"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(18, 51)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(65, 15)
        Me.Label11.TabIndex = 8
        Me.Label11.Text = "Solicitante:"
        '
        'txtSolicitante
        '
        Me.txtSolicitante.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSolicitante.Location = New System.Drawing.Point(89, 48)
        Me.txtSolicitante.Name = "txtSolicitante"
        Me.txtSolicitante.ReadOnly = True
        Me.txtSolicitante.Size = New System.Drawing.Size(362, 23)
        Me.txtSolicitante.TabIndex = 9
        '
        'txtDescrSolicitacao
        '
        Me.txtDescrSolicitacao.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescrSolicitacao.Location = New System.Drawing.Point(287, 22)
        Me.txtDescrSolicitacao.Name = "txtDescrSolicitacao"
        Me.txtDescrSolicitacao.ReadOnly = True
        Me.txtDescrSolicitacao.Size = New System.Drawing.Size(462, 23)
        Me.txtDescrSolicitacao.TabIndex = 4
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(831, 25)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(31, 15)
        Me.Label9.TabIndex = 7
        Me.Label9.Text = "dias."
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(757, 25)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(39, 15)
        Me.Label8.TabIndex = 5
        Me.Label8.Text = "Prazo:"
        '
        'txtPrazo
        '
        Me.txtPrazo.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPrazo.Location = New System.Drawing.Point(800, 22)
        Me.txtPrazo.Name = "txtPrazo"
        Me.txtPrazo.ReadOnly = True
        Me.txtPrazo.Size = New System.Drawing.Size(25, 23)
        Me.txtPrazo.TabIndex = 6
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(25, 79)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(58, 15)
        Me.Label7.TabIndex = 12
        Me.Label7.Text = "Histórico:"
        '
        'txtHistorico
        '
        Me.txtHistorico.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHistorico.Location = New System.Drawing.Point(89, 76)
        Me.txtHistorico.Multiline = True
        Me.txtHistorico.Name = "txtHistorico"
        Me.txtHistorico.ReadOnly = True
        Me.txtHistorico.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtHistorico.Size = New System.Drawing.Size(340, 71)
        Me.txtHistorico.TabIndex = 13
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(457, 51)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(48, 15)
        Me.Label6.TabIndex = 10
        Me.Label6.Text = "Motivo:"
        '
        'txtMotivo
        '
        Me.txtMotivo.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMotivo.Location = New System.Drawing.Point(511, 48)
        Me.txtMotivo.Name = "txtMotivo"
        Me.txtMotivo.ReadOnly = True
        Me.txtMotivo.Size = New System.Drawing.Size(351, 23)
        Me.txtMotivo.TabIndex = 11
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(21, 25)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(62, 15)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "Protocolo:"
        '
        'txtProtocolo
        '
        Me.txtProtocolo.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProtocolo.Location = New System.Drawing.Point(89, 22)
        Me.txtProtocolo.Name = "txtProtocolo"
        Me.txtProtocolo.ReadOnly = True
        Me.txtProtocolo.Size = New System.Drawing.Size(100, 23)
        Me.txtProtocolo.TabIndex = 1
        '
        'txtSubProtocolo
        '
        Me.txtSubProtocolo.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSubProtocolo.Location = New System.Drawing.Point(188, 22)
        Me.txtSubProtocolo.Name = "txtSubProtocolo"
        Me.txtSubProtocolo.ReadOnly = True
        Me.txtSubProtocolo.Size = New System.Drawing.Size(20, 23)
        Me.txtSubProtocolo.TabIndex = 2
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.btVerConsumidor)
        Me.GroupBox4.Controls.Add(Me.txtNomeReclamante)
        Me.GroupBox4.Controls.Add(Me.Label10)
        Me.GroupBox4.Controls.Add(Me.txtCodigoReclamante)
        Me.GroupBox4.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.Location = New System.Drawing.Point(12, 220)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Padding = New System.Windows.Forms.Padding(15, 3, 15, 7)
        Me.GroupBox4.Size = New System.Drawing.Size(868, 57)
        Me.GroupBox4.TabIndex = 1
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Consumidor"
        '
        'btVerConsumidor
        '
        Me.btVerConsumidor.Image = CType(resources.GetObject("btVerConsumidor.Image"), System.Drawing.Image)
        Me.btVerConsumidor.Location = New System.Drawing.Point(836, 22)
        Me.btVerConsumidor.Name = "btVerConsumidor"
        Me.btVerConsumidor.Size = New System.Drawing.Size(24, 24)
        Me.btVerConsumidor.TabIndex = 3
        Me.btVerConsumidor.UseVisualStyleBackColor = True
        '
        'txtNomeReclamante
        '
        Me.txtNomeReclamante.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNomeReclamante.Location = New System.Drawing.Point(145, 22)
        Me.txtNomeReclamante.Name = "txtNomeReclamante"
        Me.txtNomeReclamante.ReadOnly = True
        Me.txtNomeReclamante.Size = New System.Drawing.Size(685, 23)
        Me.txtNomeReclamante.TabIndex = 2
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(34, 25)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(49, 15)
        Me.Label10.TabIndex = 0
        Me.Label10.Text = "Código:"
        '
        'txtCodigoReclamante
        '
        Me.txtCodigoReclamante.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodigoReclamante.Location = New System.Drawing.Point(89, 22)
        Me.txtCodigoReclamante.Name = "txtCodigoReclamante"
        Me.txtCodigoReclamante.ReadOnly = True
        Me.txtCodigoReclamante.Size = New System.Drawing.Size(50, 23)
        Me.txtCodigoReclamante.TabIndex = 1
        Me.txtCodigoReclamante.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Location = New System.Drawing.Point(12, 283)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(868, 233)
        Me.TabControl1.TabIndex = 2
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.GroupBox5)
        Me.TabPage1.Location = New System.Drawing.Point(4, 24)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(860, 205)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Atendimento"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.txtCodigoAnalise)
        Me.GroupBox5.Controls.Add(Me.btnPdf)
        Me.GroupBox5.Controls.Add(Me.txtDataOcorrenciaEstimada)
        Me.GroupBox5.Controls.Add(Me.Label20)
        Me.GroupBox5.Controls.Add(Me.Label19)
        Me.GroupBox5.Controls.Add(Me.txtPrazoConclusao)
        Me.GroupBox5.Controls.Add(Me.Label18)
        Me.GroupBox5.Controls.Add(Me.txtPrazoLaudoComunicacao)
        Me.GroupBox5.Controls.Add(Me.Label14)
        Me.GroupBox5.Controls.Add(Me.txtPrazoRespostaAssistencia)
        Me.GroupBox5.Controls.Add(Me.Button1)
        Me.GroupBox5.Controls.Add(Me.Label4)
        Me.GroupBox5.Controls.Add(Me.txtDataEntregaEquip)
        Me.GroupBox5.Controls.Add(Me.Label3)
        Me.GroupBox5.Controls.Add(Me.txtDataCancelamento)
        Me.GroupBox5.Controls.Add(Me.btVerLaudo)
        Me.GroupBox5.Controls.Add(Me.Label2)
        Me.GroupBox5.Controls.Add(Me.txtLaudoAvaliacao)
        Me.GroupBox5.Controls.Add(Me.btVeEncaminhamento)
        Me.GroupBox5.Controls.Add(Me.txtStatusAnalise)
        Me.GroupBox5.Controls.Add(Me.btVerConclusao)
        Me.GroupBox5.Controls.Add(Me.btVerAnalise)
        Me.GroupBox5.Controls.Add(Me.Label17)
        Me.GroupBox5.Controls.Add(Me.txtConclusao)
        Me.GroupBox5.Controls.Add(Me.txtDataAnalise)
        Me.GroupBox5.Controls.Add(Me.Label15)
        Me.GroupBox5.Controls.Add(Me.Label16)
        Me.GroupBox5.Controls.Add(Me.txtDataEncaminhamento)
        Me.GroupBox5.Controls.Add(Me.txtStatus)
        Me.GroupBox5.Controls.Add(Me.Label1)
        Me.GroupBox5.Controls.Add(Me.txtDataSolicitacao)
        Me.GroupBox5.Controls.Add(Me.Label13)
        Me.GroupBox5.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox5.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(848, 198)
        Me.GroupBox5.TabIndex = 0
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Movimentação"
        '
        'txtCodigoAnalise
        '
        Me.txtCodigoAnalise.Enabled = False
        Me.txtCodigoAnalise.Location = New System.Drawing.Point(817, 22)
        Me.txtCodigoAnalise.Name = "txtCodigoAnalise"
        Me.txtCodigoAnalise.Size = New System.Drawing.Size(25, 23)
        Me.txtCodigoAnalise.TabIndex = 19
        Me.txtCodigoAnalise.Visible = False
        '
        'btnPdf
        '
        Me.btnPdf.Enabled = False
        Me.btnPdf.FlatAppearance.BorderSize = 0
        Me.btnPdf.Image = CType(resources.GetObject("btnPdf.Image"), System.Drawing.Image)
        Me.btnPdf.Location = New System.Drawing.Point(787, 21)
        Me.btnPdf.Name = "btnPdf"
        Me.btnPdf.Size = New System.Drawing.Size(24, 24)
        Me.btnPdf.TabIndex = 18
        Me.btnPdf.UseVisualStyleBackColor = True
        '
        'txtDataOcorrenciaEstimada
        '
        Me.txtDataOcorrenciaEstimada.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDataOcorrenciaEstimada.Location = New System.Drawing.Point(124, 50)
        Me.txtDataOcorrenciaEstimada.Name = "txtDataOcorrenciaEstimada"
        Me.txtDataOcorrenciaEstimada.ReadOnly = True
        Me.txtDataOcorrenciaEstimada.Size = New System.Drawing.Size(120, 23)
        Me.txtDataOcorrenciaEstimada.TabIndex = 3
        Me.txtDataOcorrenciaEstimada.TabStop = False
        Me.txtDataOcorrenciaEstimada.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(2, 53)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(119, 15)
        Me.Label20.TabIndex = 2
        Me.Label20.Text = "Ocorrência Estimada:"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(399, 112)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(113, 15)
        Me.Label19.TabIndex = 27
        Me.Label19.Text = "Prazo p/ Conclusão:"
        '
        'txtPrazoConclusao
        '
        Me.txtPrazoConclusao.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPrazoConclusao.Location = New System.Drawing.Point(512, 109)
        Me.txtPrazoConclusao.Name = "txtPrazoConclusao"
        Me.txtPrazoConclusao.ReadOnly = True
        Me.txtPrazoConclusao.Size = New System.Drawing.Size(85, 23)
        Me.txtPrazoConclusao.TabIndex = 28
        Me.txtPrazoConclusao.TabStop = False
        Me.txtPrazoConclusao.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(390, 83)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(122, 15)
        Me.Label18.TabIndex = 25
        Me.Label18.Text = "Prazo p/ Laudo Com.:"
        '
        'txtPrazoLaudoComunicacao
        '
        Me.txtPrazoLaudoComunicacao.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPrazoLaudoComunicacao.Location = New System.Drawing.Point(512, 80)
        Me.txtPrazoLaudoComunicacao.Name = "txtPrazoLaudoComunicacao"
        Me.txtPrazoLaudoComunicacao.ReadOnly = True
        Me.txtPrazoLaudoComunicacao.Size = New System.Drawing.Size(85, 23)
        Me.txtPrazoLaudoComunicacao.TabIndex = 26
        Me.txtPrazoLaudoComunicacao.TabStop = False
        Me.txtPrazoLaudoComunicacao.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(661, 56)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(90, 15)
        Me.Label14.TabIndex = 23
        Me.Label14.Text = "Prazo p/ Assist.:"
        '
        'txtPrazoRespostaAssistencia
        '
        Me.txtPrazoRespostaAssistencia.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPrazoRespostaAssistencia.Location = New System.Drawing.Point(757, 52)
        Me.txtPrazoRespostaAssistencia.Name = "txtPrazoRespostaAssistencia"
        Me.txtPrazoRespostaAssistencia.ReadOnly = True
        Me.txtPrazoRespostaAssistencia.Size = New System.Drawing.Size(85, 23)
        Me.txtPrazoRespostaAssistencia.TabIndex = 24
        Me.txtPrazoRespostaAssistencia.TabStop = False
        Me.txtPrazoRespostaAssistencia.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Button1
        '
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.Location = New System.Drawing.Point(638, 50)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(24, 24)
        Me.Button1.TabIndex = 22
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(408, 54)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(102, 15)
        Me.Label4.TabIndex = 20
        Me.Label4.Text = "Entrega de Equip.:"
        '
        'txtDataEntregaEquip
        '
        Me.txtDataEntregaEquip.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDataEntregaEquip.Location = New System.Drawing.Point(512, 51)
        Me.txtDataEntregaEquip.Name = "txtDataEntregaEquip"
        Me.txtDataEntregaEquip.ReadOnly = True
        Me.txtDataEntregaEquip.Size = New System.Drawing.Size(120, 23)
        Me.txtDataEntregaEquip.TabIndex = 21
        Me.txtDataEntregaEquip.TabStop = False
        Me.txtDataEntregaEquip.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(34, 168)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(87, 15)
        Me.Label3.TabIndex = 12
        Me.Label3.Text = "Cancelamento:"
        '
        'txtDataCancelamento
        '
        Me.txtDataCancelamento.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDataCancelamento.Location = New System.Drawing.Point(124, 165)
        Me.txtDataCancelamento.Name = "txtDataCancelamento"
        Me.txtDataCancelamento.ReadOnly = True
        Me.txtDataCancelamento.Size = New System.Drawing.Size(120, 23)
        Me.txtDataCancelamento.TabIndex = 13
        Me.txtDataCancelamento.TabStop = False
        Me.txtDataCancelamento.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'btVerLaudo
        '
        Me.btVerLaudo.Image = CType(resources.GetObject("btVerLaudo.Image"), System.Drawing.Image)
        Me.btVerLaudo.Location = New System.Drawing.Point(250, 106)
        Me.btVerLaudo.Name = "btVerLaudo"
        Me.btVerLaudo.Size = New System.Drawing.Size(24, 24)
        Me.btVerLaudo.TabIndex = 9
        Me.btVerLaudo.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(26, 112)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(92, 15)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = "Recebto Laudo.:"
        '
        'txtLaudoAvaliacao
        '
        Me.txtLaudoAvaliacao.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLaudoAvaliacao.Location = New System.Drawing.Point(124, 107)
        Me.txtLaudoAvaliacao.Name = "txtLaudoAvaliacao"
        Me.txtLaudoAvaliacao.ReadOnly = True
        Me.txtLaudoAvaliacao.Size = New System.Drawing.Size(120, 23)
        Me.txtLaudoAvaliacao.TabIndex = 8
        Me.txtLaudoAvaliacao.TabStop = False
        Me.txtLaudoAvaliacao.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'btVeEncaminhamento
        '
        Me.btVeEncaminhamento.Image = CType(resources.GetObject("btVeEncaminhamento.Image"), System.Drawing.Image)
        Me.btVeEncaminhamento.Location = New System.Drawing.Point(250, 77)
        Me.btVeEncaminhamento.Name = "btVeEncaminhamento"
        Me.btVeEncaminhamento.Size = New System.Drawing.Size(24, 24)
        Me.btVeEncaminhamento.TabIndex = 6
        Me.btVeEncaminhamento.UseVisualStyleBackColor = True
        '
        'txtStatusAnalise
        '
        Me.txtStatusAnalise.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtStatusAnalise.Location = New System.Drawing.Point(638, 22)
        Me.txtStatusAnalise.Name = "txtStatusAnalise"
        Me.txtStatusAnalise.ReadOnly = True
        Me.txtStatusAnalise.Size = New System.Drawing.Size(120, 23)
        Me.txtStatusAnalise.TabIndex = 16
        Me.txtStatusAnalise.TabStop = False
        Me.txtStatusAnalise.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'btVerConclusao
        '
        Me.btVerConclusao.Image = CType(resources.GetObject("btVerConclusao.Image"), System.Drawing.Image)
        Me.btVerConclusao.Location = New System.Drawing.Point(678, 135)
        Me.btVerConclusao.Name = "btVerConclusao"
        Me.btVerConclusao.Size = New System.Drawing.Size(24, 24)
        Me.btVerConclusao.TabIndex = 31
        Me.btVerConclusao.UseVisualStyleBackColor = True
        '
        'btVerAnalise
        '
        Me.btVerAnalise.Image = CType(resources.GetObject("btVerAnalise.Image"), System.Drawing.Image)
        Me.btVerAnalise.Location = New System.Drawing.Point(764, 21)
        Me.btVerAnalise.Name = "btVerAnalise"
        Me.btVerAnalise.Size = New System.Drawing.Size(24, 24)
        Me.btVerAnalise.TabIndex = 17
        Me.btVerAnalise.UseVisualStyleBackColor = True
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(37, 139)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(84, 15)
        Me.Label17.TabIndex = 10
        Me.Label17.Text = "Encerramento:"
        '
        'txtConclusao
        '
        Me.txtConclusao.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtConclusao.Location = New System.Drawing.Point(124, 136)
        Me.txtConclusao.Name = "txtConclusao"
        Me.txtConclusao.ReadOnly = True
        Me.txtConclusao.Size = New System.Drawing.Size(120, 23)
        Me.txtConclusao.TabIndex = 11
        Me.txtConclusao.TabStop = False
        Me.txtConclusao.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtDataAnalise
        '
        Me.txtDataAnalise.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDataAnalise.Location = New System.Drawing.Point(512, 22)
        Me.txtDataAnalise.Name = "txtDataAnalise"
        Me.txtDataAnalise.ReadOnly = True
        Me.txtDataAnalise.Size = New System.Drawing.Size(120, 23)
        Me.txtDataAnalise.TabIndex = 15
        Me.txtDataAnalise.TabStop = False
        Me.txtDataAnalise.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(28, 81)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(93, 15)
        Me.Label15.TabIndex = 4
        Me.Label15.Text = "Enc. Assistência:"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(395, 25)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(115, 15)
        Me.Label16.TabIndex = 14
        Me.Label16.Text = "Análise Perturbação:"
        '
        'txtDataEncaminhamento
        '
        Me.txtDataEncaminhamento.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDataEncaminhamento.Location = New System.Drawing.Point(124, 78)
        Me.txtDataEncaminhamento.Name = "txtDataEncaminhamento"
        Me.txtDataEncaminhamento.ReadOnly = True
        Me.txtDataEncaminhamento.Size = New System.Drawing.Size(120, 23)
        Me.txtDataEncaminhamento.TabIndex = 5
        Me.txtDataEncaminhamento.TabStop = False
        Me.txtDataEncaminhamento.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtStatus
        '
        Me.txtStatus.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtStatus.Location = New System.Drawing.Point(512, 136)
        Me.txtStatus.Name = "txtStatus"
        Me.txtStatus.ReadOnly = True
        Me.txtStatus.Size = New System.Drawing.Size(160, 23)
        Me.txtStatus.TabIndex = 30
        Me.txtStatus.TabStop = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(464, 139)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(45, 15)
        Me.Label1.TabIndex = 29
        Me.Label1.Text = "Status:"
        '
        'txtDataSolicitacao
        '
        Me.txtDataSolicitacao.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDataSolicitacao.Location = New System.Drawing.Point(124, 22)
        Me.txtDataSolicitacao.Name = "txtDataSolicitacao"
        Me.txtDataSolicitacao.ReadOnly = True
        Me.txtDataSolicitacao.Size = New System.Drawing.Size(120, 23)
        Me.txtDataSolicitacao.TabIndex = 1
        Me.txtDataSolicitacao.TabStop = False
        Me.txtDataSolicitacao.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(31, 25)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(90, 15)
        Me.Label13.TabIndex = 0
        Me.Label13.Text = "Abertura da OS:"
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.lvEquipamento)
        Me.TabPage3.Location = New System.Drawing.Point(4, 24)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(860, 205)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Equipamentos"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'lvEquipamento
        '
        Me.lvEquipamento.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader4, Me.ColumnHeader5, Me.ColumnHeader10, Me.ColumnHeader6, Me.ColumnHeader7, Me.ColumnHeader8, Me.ColumnHeader9})
        Me.lvEquipamento.FullRowSelect = True
        Me.lvEquipamento.HideSelection = False
        Me.lvEquipamento.Location = New System.Drawing.Point(5, 9)
        Me.lvEquipamento.MultiSelect = False
        Me.lvEquipamento.Name = "lvEquipamento"
        Me.lvEquipamento.Size = New System.Drawing.Size(850, 192)
        Me.lvEquipamento.SmallImageList = Me.imgListStatusEquipamento
        Me.lvEquipamento.TabIndex = 0
        Me.lvEquipamento.UseCompatibleStateImageBehavior = False
        Me.lvEquipamento.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "Código"
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "Descrição"
        Me.ColumnHeader5.Width = 200
        '
        'ColumnHeader10
        '
        Me.ColumnHeader10.Text = "Parecer Laudo"
        Me.ColumnHeader10.Width = 160
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = "Marca"
        Me.ColumnHeader6.Width = 100
        '
        'ColumnHeader7
        '
        Me.ColumnHeader7.Text = "Modelo"
        Me.ColumnHeader7.Width = 100
        '
        'ColumnHeader8
        '
        Me.ColumnHeader8.Text = "Vlr Conserto"
        Me.ColumnHeader8.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader8.Width = 80
        '
        'ColumnHeader9
        '
        Me.ColumnHeader9.Text = "S"
        Me.ColumnHeader9.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader9.Width = 30
        '
        'imgListStatusEquipamento
        '
        Me.imgListStatusEquipamento.ImageStream = CType(resources.GetObject("imgListStatusEquipamento.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imgListStatusEquipamento.TransparentColor = System.Drawing.Color.Transparent
        Me.imgListStatusEquipamento.Images.SetKeyName(0, "01.png")
        Me.imgListStatusEquipamento.Images.SetKeyName(1, "02.png")
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.lvHistorico)
        Me.TabPage2.Location = New System.Drawing.Point(4, 24)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(860, 205)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Histórico"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.Label21)
        Me.TabPage4.Controls.Add(Me.Label22)
        Me.TabPage4.Controls.Add(Me.txtMediacao)
        Me.TabPage4.Controls.Add(Me.txtHistoricoConclusao)
        Me.TabPage4.Location = New System.Drawing.Point(4, 24)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(860, 205)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Conclusão/Outros detalhes"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(444, 8)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(62, 15)
        Me.Label21.TabIndex = 7
        Me.Label21.Text = "Mediação:"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(6, 8)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(66, 15)
        Me.Label22.TabIndex = 6
        Me.Label22.Text = "Conclusão:"
        '
        'txtMediacao
        '
        Me.txtMediacao.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMediacao.Location = New System.Drawing.Point(442, 26)
        Me.txtMediacao.Multiline = True
        Me.txtMediacao.Name = "txtMediacao"
        Me.txtMediacao.ReadOnly = True
        Me.txtMediacao.Size = New System.Drawing.Size(413, 171)
        Me.txtMediacao.TabIndex = 5
        '
        'txtHistoricoConclusao
        '
        Me.txtHistoricoConclusao.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHistoricoConclusao.Location = New System.Drawing.Point(6, 26)
        Me.txtHistoricoConclusao.Multiline = True
        Me.txtHistoricoConclusao.Name = "txtHistoricoConclusao"
        Me.txtHistoricoConclusao.ReadOnly = True
        Me.txtHistoricoConclusao.Size = New System.Drawing.Size(430, 171)
        Me.txtHistoricoConclusao.TabIndex = 4
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.gpbMedicao)
        Me.TabPage5.Controls.Add(Me.gpbEndereco)
        Me.TabPage5.Location = New System.Drawing.Point(4, 24)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage5.Size = New System.Drawing.Size(860, 205)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "Endereço UC / Medidor / Trafo / Rota"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'gpbMedicao
        '
        Me.gpbMedicao.Controls.Add(Me.txtRota)
        Me.gpbMedicao.Controls.Add(Me.Label59)
        Me.gpbMedicao.Controls.Add(Me.txtSequencia)
        Me.gpbMedicao.Controls.Add(Me.Label35)
        Me.gpbMedicao.Controls.Add(Me.Label34)
        Me.gpbMedicao.Controls.Add(Me.txtDescricaoTransformador)
        Me.gpbMedicao.Controls.Add(Me.txtNumeroMedidor)
        Me.gpbMedicao.Controls.Add(Me.Label66)
        Me.gpbMedicao.Location = New System.Drawing.Point(-4, 151)
        Me.gpbMedicao.Name = "gpbMedicao"
        Me.gpbMedicao.Size = New System.Drawing.Size(868, 50)
        Me.gpbMedicao.TabIndex = 4
        Me.gpbMedicao.TabStop = False
        Me.gpbMedicao.Text = "Medidor/Trafo/Rota"
        '
        'txtRota
        '
        Me.txtRota.AccessibleDescription = "Rota"
        Me.txtRota.Enabled = False
        Me.txtRota.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRota.Location = New System.Drawing.Point(548, 21)
        Me.txtRota.Name = "txtRota"
        Me.txtRota.ReadOnly = True
        Me.txtRota.Size = New System.Drawing.Size(122, 23)
        Me.txtRota.TabIndex = 34
        Me.txtRota.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.Enabled = False
        Me.Label59.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label59.Location = New System.Drawing.Point(676, 24)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(64, 15)
        Me.Label59.TabIndex = 32
        Me.Label59.Text = "Sequência:"
        '
        'txtSequencia
        '
        Me.txtSequencia.AccessibleDescription = "Rota"
        Me.txtSequencia.Enabled = False
        Me.txtSequencia.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSequencia.Location = New System.Drawing.Point(746, 21)
        Me.txtSequencia.Name = "txtSequencia"
        Me.txtSequencia.ReadOnly = True
        Me.txtSequencia.Size = New System.Drawing.Size(111, 23)
        Me.txtSequencia.TabIndex = 33
        Me.txtSequencia.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Enabled = False
        Me.Label35.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.Location = New System.Drawing.Point(508, 24)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(34, 15)
        Me.Label35.TabIndex = 31
        Me.Label35.Text = "Rota:"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(281, 24)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(36, 15)
        Me.Label34.TabIndex = 30
        Me.Label34.Text = "Trafo:"
        '
        'txtDescricaoTransformador
        '
        Me.txtDescricaoTransformador.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDescricaoTransformador.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDescricaoTransformador.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescricaoTransformador.Location = New System.Drawing.Point(323, 21)
        Me.txtDescricaoTransformador.Name = "txtDescricaoTransformador"
        Me.txtDescricaoTransformador.ReadOnly = True
        Me.txtDescricaoTransformador.Size = New System.Drawing.Size(179, 23)
        Me.txtDescricaoTransformador.TabIndex = 29
        Me.txtDescricaoTransformador.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtNumeroMedidor
        '
        Me.txtNumeroMedidor.BackColor = System.Drawing.SystemColors.Control
        Me.txtNumeroMedidor.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNumeroMedidor.Location = New System.Drawing.Point(67, 21)
        Me.txtNumeroMedidor.Name = "txtNumeroMedidor"
        Me.txtNumeroMedidor.ReadOnly = True
        Me.txtNumeroMedidor.Size = New System.Drawing.Size(208, 23)
        Me.txtNumeroMedidor.TabIndex = 9
        Me.txtNumeroMedidor.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label66
        '
        Me.Label66.AutoSize = True
        Me.Label66.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label66.Location = New System.Drawing.Point(7, 24)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(55, 15)
        Me.Label66.TabIndex = 8
        Me.Label66.Text = "Medidor:"
        '
        'gpbEndereco
        '
        Me.gpbEndereco.Controls.Add(Me.txtRegImovel)
        Me.gpbEndereco.Controls.Add(Me.Label25)
        Me.gpbEndereco.Controls.Add(Me.txtLote)
        Me.gpbEndereco.Controls.Add(Me.Label55)
        Me.gpbEndereco.Controls.Add(Me.txtQuadra)
        Me.gpbEndereco.Controls.Add(Me.Label58)
        Me.gpbEndereco.Controls.Add(Me.Label26)
        Me.gpbEndereco.Controls.Add(Me.Label39)
        Me.gpbEndereco.Controls.Add(Me.txtDistrito)
        Me.gpbEndereco.Controls.Add(Me.txtEndereco)
        Me.gpbEndereco.Controls.Add(Me.Label27)
        Me.gpbEndereco.Controls.Add(Me.txtComplemento)
        Me.gpbEndereco.Controls.Add(Me.txtNumero)
        Me.gpbEndereco.Controls.Add(Me.Label28)
        Me.gpbEndereco.Controls.Add(Me.txtBairro)
        Me.gpbEndereco.Controls.Add(Me.Label29)
        Me.gpbEndereco.Controls.Add(Me.txtCep)
        Me.gpbEndereco.Controls.Add(Me.txtUf)
        Me.gpbEndereco.Controls.Add(Me.txtMunicipio)
        Me.gpbEndereco.Controls.Add(Me.Label31)
        Me.gpbEndereco.Controls.Add(Me.Label32)
        Me.gpbEndereco.Controls.Add(Me.Label33)
        Me.gpbEndereco.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gpbEndereco.Location = New System.Drawing.Point(-4, 4)
        Me.gpbEndereco.Name = "gpbEndereco"
        Me.gpbEndereco.Padding = New System.Windows.Forms.Padding(15, 3, 15, 7)
        Me.gpbEndereco.Size = New System.Drawing.Size(868, 142)
        Me.gpbEndereco.TabIndex = 3
        Me.gpbEndereco.TabStop = False
        Me.gpbEndereco.Text = "Endereço da Unidade Consumidora"
        '
        'txtRegImovel
        '
        Me.txtRegImovel.AccessibleDescription = "Numero"
        Me.txtRegImovel.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRegImovel.Location = New System.Drawing.Point(623, 109)
        Me.txtRegImovel.MaxLength = 255
        Me.txtRegImovel.Name = "txtRegImovel"
        Me.txtRegImovel.ReadOnly = True
        Me.txtRegImovel.Size = New System.Drawing.Size(234, 23)
        Me.txtRegImovel.TabIndex = 24
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(545, 112)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(72, 15)
        Me.Label25.TabIndex = 25
        Me.Label25.Text = "Reg. Imóvel:"
        '
        'txtLote
        '
        Me.txtLote.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLote.Location = New System.Drawing.Point(813, 80)
        Me.txtLote.Name = "txtLote"
        Me.txtLote.ReadOnly = True
        Me.txtLote.Size = New System.Drawing.Size(44, 23)
        Me.txtLote.TabIndex = 23
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label55.Location = New System.Drawing.Point(774, 83)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(33, 15)
        Me.Label55.TabIndex = 22
        Me.Label55.Text = "Lote:"
        '
        'txtQuadra
        '
        Me.txtQuadra.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtQuadra.Location = New System.Drawing.Point(713, 80)
        Me.txtQuadra.Name = "txtQuadra"
        Me.txtQuadra.ReadOnly = True
        Me.txtQuadra.Size = New System.Drawing.Size(55, 23)
        Me.txtQuadra.TabIndex = 21
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label58.Location = New System.Drawing.Point(658, 83)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(49, 15)
        Me.Label58.TabIndex = 20
        Me.Label58.Text = "Quadra:"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(18, 112)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(87, 15)
        Me.Label26.TabIndex = 17
        Me.Label26.Text = "Complemento:"
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.Location = New System.Drawing.Point(57, 83)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(48, 15)
        Me.Label39.TabIndex = 11
        Me.Label39.Text = "Distrito:"
        '
        'txtDistrito
        '
        Me.txtDistrito.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDistrito.Location = New System.Drawing.Point(111, 80)
        Me.txtDistrito.Name = "txtDistrito"
        Me.txtDistrito.ReadOnly = True
        Me.txtDistrito.Size = New System.Drawing.Size(276, 23)
        Me.txtDistrito.TabIndex = 12
        '
        'txtEndereco
        '
        Me.txtEndereco.BackColor = System.Drawing.SystemColors.Control
        Me.txtEndereco.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEndereco.Location = New System.Drawing.Point(111, 22)
        Me.txtEndereco.Name = "txtEndereco"
        Me.txtEndereco.ReadOnly = True
        Me.txtEndereco.Size = New System.Drawing.Size(746, 23)
        Me.txtEndereco.TabIndex = 4
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(46, 25)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(59, 15)
        Me.Label27.TabIndex = 0
        Me.Label27.Text = "Endereço:"
        '
        'txtComplemento
        '
        Me.txtComplemento.AccessibleDescription = "Complemento"
        Me.txtComplemento.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtComplemento.Location = New System.Drawing.Point(111, 109)
        Me.txtComplemento.Name = "txtComplemento"
        Me.txtComplemento.ReadOnly = True
        Me.txtComplemento.Size = New System.Drawing.Size(418, 23)
        Me.txtComplemento.TabIndex = 18
        '
        'txtNumero
        '
        Me.txtNumero.AccessibleDescription = "Numero"
        Me.txtNumero.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNumero.Location = New System.Drawing.Point(581, 80)
        Me.txtNumero.Name = "txtNumero"
        Me.txtNumero.ReadOnly = True
        Me.txtNumero.Size = New System.Drawing.Size(71, 23)
        Me.txtNumero.TabIndex = 16
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(521, 83)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(54, 15)
        Me.Label28.TabIndex = 15
        Me.Label28.Text = "Número:"
        '
        'txtBairro
        '
        Me.txtBairro.BackColor = System.Drawing.SystemColors.Control
        Me.txtBairro.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBairro.Location = New System.Drawing.Point(111, 51)
        Me.txtBairro.Name = "txtBairro"
        Me.txtBairro.ReadOnly = True
        Me.txtBairro.Size = New System.Drawing.Size(348, 23)
        Me.txtBairro.TabIndex = 6
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(64, 54)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(41, 15)
        Me.Label29.TabIndex = 5
        Me.Label29.Text = "Bairro:"
        '
        'txtCep
        '
        Me.txtCep.AccessibleDescription = "CEP"
        Me.txtCep.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCep.HidePromptOnLeave = True
        Me.txtCep.Location = New System.Drawing.Point(440, 80)
        Me.txtCep.Mask = "00000-999"
        Me.txtCep.Name = "txtCep"
        Me.txtCep.ReadOnly = True
        Me.txtCep.Size = New System.Drawing.Size(65, 23)
        Me.txtCep.TabIndex = 14
        '
        'txtUf
        '
        Me.txtUf.BackColor = System.Drawing.SystemColors.Control
        Me.txtUf.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUf.Location = New System.Drawing.Point(817, 51)
        Me.txtUf.MaxLength = 2
        Me.txtUf.Name = "txtUf"
        Me.txtUf.ReadOnly = True
        Me.txtUf.Size = New System.Drawing.Size(40, 23)
        Me.txtUf.TabIndex = 10
        '
        'txtMunicipio
        '
        Me.txtMunicipio.BackColor = System.Drawing.SystemColors.Control
        Me.txtMunicipio.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMunicipio.Location = New System.Drawing.Point(535, 51)
        Me.txtMunicipio.Name = "txtMunicipio"
        Me.txtMunicipio.ReadOnly = True
        Me.txtMunicipio.Size = New System.Drawing.Size(246, 23)
        Me.txtMunicipio.TabIndex = 8
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.Location = New System.Drawing.Point(787, 54)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(24, 15)
        Me.Label31.TabIndex = 9
        Me.Label31.Text = "UF:"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(465, 54)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(64, 15)
        Me.Label32.TabIndex = 7
        Me.Label32.Text = "Município:"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.Location = New System.Drawing.Point(403, 83)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(31, 15)
        Me.Label33.TabIndex = 13
        Me.Label33.Text = "CEP:"
        '
        'tsMenuSuperior
        '
        Me.tsMenuSuperior.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.tsMenuSuperior.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btSalvar, Me.tsbUrgenciaEmergencia, Me.btFechar})
        Me.tsMenuSuperior.Location = New System.Drawing.Point(0, 0)
        Me.tsMenuSuperior.Name = "tsMenuSuperior"
        Me.tsMenuSuperior.Padding = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.tsMenuSuperior.Size = New System.Drawing.Size(892, 54)
        Me.tsMenuSuperior.TabIndex = 3
        Me.tsMenuSuperior.Text = "ToolStripEx1"
        '
        'btSalvar
        '
        Me.btSalvar.Image = My.Resources.Resources.accept
        Me.btSalvar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btSalvar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btSalvar.Name = "btSalvar"
        Me.btSalvar.Size = New System.Drawing.Size(42, 51)
        Me.btSalvar.Text = "&Salvar"
        Me.btSalvar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'tsbUrgenciaEmergencia
        '
        Me.tsbUrgenciaEmergencia.AutoToolTip = False
        Me.tsbUrgenciaEmergencia.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuReclamacao, Me.mnuOrdemServico, Me.mnuAnalisePerturbacaoPeriodo, Me.mnuEnvioEquipAvalia, Me.mnuLaudo, Me.mnuConclusaoOs, Me.HistóricoOSToolStripMenuItem, Me.mnuProcoloAtendimento})
        Me.tsbUrgenciaEmergencia.Image = CType(resources.GetObject("tsbUrgenciaEmergencia.Image"), System.Drawing.Image)
        Me.tsbUrgenciaEmergencia.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbUrgenciaEmergencia.Name = "tsbUrgenciaEmergencia"
        Me.tsbUrgenciaEmergencia.Size = New System.Drawing.Size(74, 51)
        Me.tsbUrgenciaEmergencia.Text = "Impressão"
        Me.tsbUrgenciaEmergencia.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.tsbUrgenciaEmergencia.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'mnuReclamacao
        '
        Me.mnuReclamacao.Name = "mnuReclamacao"
        Me.mnuReclamacao.Size = New System.Drawing.Size(265, 22)
        Me.mnuReclamacao.Text = "Reclamação..."
        '
        'mnuOrdemServico
        '
        Me.mnuOrdemServico.Name = "mnuOrdemServico"
        Me.mnuOrdemServico.Size = New System.Drawing.Size(265, 22)
        Me.mnuOrdemServico.Text = "Ordem de Serviço..."
        '
        'mnuAnalisePerturbacaoPeriodo
        '
        Me.mnuAnalisePerturbacaoPeriodo.Name = "mnuAnalisePerturbacaoPeriodo"
        Me.mnuAnalisePerturbacaoPeriodo.Size = New System.Drawing.Size(265, 22)
        Me.mnuAnalisePerturbacaoPeriodo.Text = "&Análise de Perturbação no Período..."
        '
        'mnuEnvioEquipAvalia
        '
        Me.mnuEnvioEquipAvalia.Name = "mnuEnvioEquipAvalia"
        Me.mnuEnvioEquipAvalia.Size = New System.Drawing.Size(265, 22)
        Me.mnuEnvioEquipAvalia.Text = "&Envio de Equip. para Avaliação..."
        '
        'mnuLaudo
        '
        Me.mnuLaudo.Name = "mnuLaudo"
        Me.mnuLaudo.Size = New System.Drawing.Size(265, 22)
        Me.mnuLaudo.Text = "&Laudo..."
        '
        'mnuConclusaoOs
        '
        Me.mnuConclusaoOs.Name = "mnuConclusaoOs"
        Me.mnuConclusaoOs.Size = New System.Drawing.Size(265, 22)
        Me.mnuConclusaoOs.Text = "Conclusão OS..."
        '
        'HistóricoOSToolStripMenuItem
        '
        Me.HistóricoOSToolStripMenuItem.Name = "HistóricoOSToolStripMenuItem"
        Me.HistóricoOSToolStripMenuItem.Size = New System.Drawing.Size(265, 22)
        Me.HistóricoOSToolStripMenuItem.Text = "Histórico OS..."
        '
        'mnuProcoloAtendimento
        '
        Me.mnuProcoloAtendimento.Name = "mnuProcoloAtendimento"
        Me.mnuProcoloAtendimento.Size = New System.Drawing.Size(265, 22)
        Me.mnuProcoloAtendimento.Text = "Procolo Atendimento"
        '
        'btFechar
        '
        Me.btFechar.Image = CType(resources.GetObject("btFechar.Image"), System.Drawing.Image)
        Me.btFechar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btFechar.Name = "btFechar"
        Me.btFechar.Size = New System.Drawing.Size(46, 51)
        Me.btFechar.Text = "Fechar"
        Me.btFechar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'frmOrdemServicoVisualizacaoDanoEletrico
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(892, 520)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.tsMenuSuperior)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmOrdemServicoVisualizacaoDanoEletrico"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Visualização de Ordem de Serviço"
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.TabPage5.ResumeLayout(False)
        Me.gpbMedicao.ResumeLayout(False)
        Me.gpbMedicao.PerformLayout()
        Me.gpbEndereco.ResumeLayout(False)
        Me.gpbEndereco.PerformLayout()
        Me.tsMenuSuperior.ResumeLayout(False)
        Me.tsMenuSuperior.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class

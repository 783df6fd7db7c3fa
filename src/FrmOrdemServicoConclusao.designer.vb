Partial Class frmOrdemServicoConclusao
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmOrdemServicoConclusao))
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.btConcluir = New System.Windows.Forms.ToolStripButton()
        Me.btReprovar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btFechar = New System.Windows.Forms.ToolStripButton()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.txtDataVencto = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtHistorico = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtPrazo = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtTI = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtDescricaoVar = New System.Windows.Forms.TextBox()
        Me.txtCodigoVar = New System.Windows.Forms.TextBox()
        Me.lblVar = New System.Windows.Forms.Label()
        Me.txtMotivo = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtNomeSolicitante = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtDescrCodComercial = New System.Windows.Forms.TextBox()
        Me.txtCodigoComercial = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtDataSolicitacao = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtSubCodigo = New System.Windows.Forms.TextBox()
        Me.txtCodigo = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.lvNotasServico = New System.Windows.Forms.ListView()
        Me.ColumnHeaderNota1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeaderNota2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeaderNota3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeaderNota4 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.lvHistorico = New System.Windows.Forms.ListView()
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader5 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.cmbDisjuntor = New System.Windows.Forms.ComboBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtJustificativa = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.txtCapacidade = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.lbReligacao = New System.Windows.Forms.Label()
        Me.dtpReligamento = New System.Windows.Forms.DateTimePicker()
        Me.dtpConclusao = New System.Windows.Forms.DateTimePicker()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.txtOBS = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.txtLacreOutros = New System.Windows.Forms.TextBox()
        Me.txtLacreCaixa = New System.Windows.Forms.TextBox()
        Me.txtLacreMedidor = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.lvOS = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader8 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader9 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.GbxMotivoCausas = New System.Windows.Forms.GroupBox()
        Me.btLimparMotivoCausa = New System.Windows.Forms.Button()
        Me.btPesquisarMotivoCausa = New System.Windows.Forms.Button()
        Me.TxtDescricaoMotivoCausas = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.TxtCodigoMotivoCausas = New System.Windows.Forms.TextBox()
        Me.GbxOrigem = New System.Windows.Forms.GroupBox()
        Me.btnLimpaOrigem = New System.Windows.Forms.Button()
        Me.btnLocalizaOrigem = New System.Windows.Forms.Button()
        Me.TxtDescricaoOrigem = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.TxtCodigoOrigem = New System.Windows.Forms.TextBox()
        Me.GbxTipo = New System.Windows.Forms.GroupBox()
        Me.btnLimpaTipo = New System.Windows.Forms.Button()
        Me.btnLocalizaTipo = New System.Windows.Forms.Button()
        Me.TxtDescricaoTipo = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.TxtCodigoTipo = New System.Windows.Forms.TextBox()
        Me.GbxDetalhe = New System.Windows.Forms.GroupBox()
        Me.btnLimpaDetalhe = New System.Windows.Forms.Button()
        Me.btnLocalizaDetalhe = New System.Windows.Forms.Button()
        Me.TxtDescricaoDetalhe = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.TxtCodigoDetalhe = New System.Windows.Forms.TextBox()
        Me.GbxCausa = New System.Windows.Forms.GroupBox()
        Me.btnLimpaCausa = New System.Windows.Forms.Button()
        Me.btnLocalizaCausa = New System.Windows.Forms.Button()
        Me.TxtDescricaoCausa = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.TxtCodigoCausa = New System.Windows.Forms.TextBox()
        Me.ToolStrip1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GbxMotivoCausas.SuspendLayout()
        Me.GbxOrigem.SuspendLayout()
        Me.GbxTipo.SuspendLayout()
        Me.GbxDetalhe.SuspendLayout()
        Me.GbxCausa.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btConcluir, Me.btReprovar, Me.ToolStripSeparator1, Me.btFechar})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(894, 54)
        Me.ToolStrip1.TabIndex = 3
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'btConcluir
        '
        Me.btConcluir.Image = My.Resources.Resources.accept
        Me.btConcluir.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btConcluir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btConcluir.Name = "btConcluir"
        Me.btConcluir.Size = New System.Drawing.Size(56, 51)
        Me.btConcluir.Text = "&Concluir"
        Me.btConcluir.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'btReprovar
        '
        Me.btReprovar.Image = My.Resources.Resources.remove
        Me.btReprovar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btReprovar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btReprovar.Name = "btReprovar"
        Me.btReprovar.Size = New System.Drawing.Size(58, 51)
        Me.btReprovar.Text = "Reprovar"
        Me.btReprovar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 54)
        '
        'btFechar
        '
        Me.btFechar.Image = My.Resources.Resources.home
        Me.btFechar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btFechar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btFechar.Name = "btFechar"
        Me.btFechar.Size = New System.Drawing.Size(46, 51)
        Me.btFechar.Text = "&Fechar"
        Me.btFechar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtDataVencto)
        Me.GroupBox1.Controls.Add(Me.Label13)
        Me.GroupBox1.Controls.Add(Me.txtHistorico)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.txtPrazo)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.txtTI)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.txtDescricaoVar)
        Me.GroupBox1.Controls.Add(Me.txtCodigoVar)
        Me.GroupBox1.Controls.Add(Me.lblVar)
        Me.GroupBox1.Controls.Add(Me.txtMotivo)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.txtNomeSolicitante)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.txtDescrCodComercial)
        Me.GroupBox1.Controls.Add(Me.txtCodigoComercial)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.txtDataSolicitacao)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.txtSubCodigo)
        Me.GroupBox1.Controls.Add(Me.txtCodigo)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(12, 54)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(870, 138)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Dados da Ordem de Serviço"
        '
        'txtDataVencto
        '
        Me.txtDataVencto.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDataVencto.Location = New System.Drawing.Point(779, 109)
        Me.txtDataVencto.Name = "txtDataVencto"
        Me.txtDataVencto.ReadOnly = True
        Me.txtDataVencto.Size = New System.Drawing.Size(85, 23)
        Me.txtDataVencto.TabIndex = 22
        Me.txtDataVencto.TabStop = False
        Me.txtDataVencto.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(699, 112)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(73, 15)
        Me.Label13.TabIndex = 21
        Me.Label13.Text = "Data Vencto:"
        '
        'txtHistorico
        '
        Me.txtHistorico.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHistorico.Location = New System.Drawing.Point(80, 109)
        Me.txtHistorico.Name = "txtHistorico"
        Me.txtHistorico.ReadOnly = True
        Me.txtHistorico.Size = New System.Drawing.Size(613, 23)
        Me.txtHistorico.TabIndex = 20
        Me.txtHistorico.TabStop = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(16, 112)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(58, 15)
        Me.Label8.TabIndex = 19
        Me.Label8.Text = "Histórico:"
        '
        'txtPrazo
        '
        Me.txtPrazo.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPrazo.Location = New System.Drawing.Point(839, 80)
        Me.txtPrazo.Name = "txtPrazo"
        Me.txtPrazo.ReadOnly = True
        Me.txtPrazo.Size = New System.Drawing.Size(25, 23)
        Me.txtPrazo.TabIndex = 18
        Me.txtPrazo.TabStop = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(794, 83)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(39, 15)
        Me.Label7.TabIndex = 17
        Me.Label7.Text = "Prazo:"
        '
        'txtTI
        '
        Me.txtTI.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTI.Location = New System.Drawing.Point(763, 80)
        Me.txtTI.Name = "txtTI"
        Me.txtTI.ReadOnly = True
        Me.txtTI.Size = New System.Drawing.Size(25, 23)
        Me.txtTI.TabIndex = 16
        Me.txtTI.TabStop = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(737, 83)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(20, 15)
        Me.Label6.TabIndex = 15
        Me.Label6.Text = "TI:"
        '
        'txtDescricaoVar
        '
        Me.txtDescricaoVar.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescricaoVar.Location = New System.Drawing.Point(136, 80)
        Me.txtDescricaoVar.Name = "txtDescricaoVar"
        Me.txtDescricaoVar.ReadOnly = True
        Me.txtDescricaoVar.Size = New System.Drawing.Size(595, 23)
        Me.txtDescricaoVar.TabIndex = 14
        Me.txtDescricaoVar.TabStop = False
        '
        'txtCodigoVar
        '
        Me.txtCodigoVar.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodigoVar.Location = New System.Drawing.Point(80, 80)
        Me.txtCodigoVar.Name = "txtCodigoVar"
        Me.txtCodigoVar.ReadOnly = True
        Me.txtCodigoVar.Size = New System.Drawing.Size(50, 23)
        Me.txtCodigoVar.TabIndex = 13
        Me.txtCodigoVar.TabStop = False
        '
        'lblVar
        '
        Me.lblVar.AutoSize = True
        Me.lblVar.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVar.Location = New System.Drawing.Point(6, 83)
        Me.lblVar.Name = "lblVar"
        Me.lblVar.Size = New System.Drawing.Size(68, 15)
        Me.lblVar.TabIndex = 12
        Me.lblVar.Text = "Código UC:"
        '
        'txtMotivo
        '
        Me.txtMotivo.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMotivo.Location = New System.Drawing.Point(414, 51)
        Me.txtMotivo.Name = "txtMotivo"
        Me.txtMotivo.ReadOnly = True
        Me.txtMotivo.Size = New System.Drawing.Size(450, 23)
        Me.txtMotivo.TabIndex = 11
        Me.txtMotivo.TabStop = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(360, 54)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(48, 15)
        Me.Label5.TabIndex = 10
        Me.Label5.Text = "Motivo:"
        '
        'txtNomeSolicitante
        '
        Me.txtNomeSolicitante.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNomeSolicitante.Location = New System.Drawing.Point(80, 51)
        Me.txtNomeSolicitante.Name = "txtNomeSolicitante"
        Me.txtNomeSolicitante.ReadOnly = True
        Me.txtNomeSolicitante.Size = New System.Drawing.Size(274, 23)
        Me.txtNomeSolicitante.TabIndex = 9
        Me.txtNomeSolicitante.TabStop = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(12, 54)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(62, 15)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "Solcitante:"
        '
        'txtDescrCodComercial
        '
        Me.txtDescrCodComercial.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescrCodComercial.Location = New System.Drawing.Point(598, 22)
        Me.txtDescrCodComercial.Name = "txtDescrCodComercial"
        Me.txtDescrCodComercial.ReadOnly = True
        Me.txtDescrCodComercial.Size = New System.Drawing.Size(266, 23)
        Me.txtDescrCodComercial.TabIndex = 7
        Me.txtDescrCodComercial.TabStop = False
        '
        'txtCodigoComercial
        '
        Me.txtCodigoComercial.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodigoComercial.Location = New System.Drawing.Point(542, 22)
        Me.txtCodigoComercial.Name = "txtCodigoComercial"
        Me.txtCodigoComercial.ReadOnly = True
        Me.txtCodigoComercial.Size = New System.Drawing.Size(50, 23)
        Me.txtCodigoComercial.TabIndex = 6
        Me.txtCodigoComercial.TabStop = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(439, 25)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(97, 15)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Class. Comercial:"
        '
        'txtDataSolicitacao
        '
        Me.txtDataSolicitacao.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDataSolicitacao.Location = New System.Drawing.Point(295, 22)
        Me.txtDataSolicitacao.Name = "txtDataSolicitacao"
        Me.txtDataSolicitacao.ReadOnly = True
        Me.txtDataSolicitacao.Size = New System.Drawing.Size(138, 23)
        Me.txtDataSolicitacao.TabIndex = 4
        Me.txtDataSolicitacao.TabStop = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(217, 25)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(72, 15)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Data de Sol.:"
        '
        'txtSubCodigo
        '
        Me.txtSubCodigo.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSubCodigo.Location = New System.Drawing.Point(186, 22)
        Me.txtSubCodigo.Name = "txtSubCodigo"
        Me.txtSubCodigo.ReadOnly = True
        Me.txtSubCodigo.Size = New System.Drawing.Size(25, 23)
        Me.txtSubCodigo.TabIndex = 2
        Me.txtSubCodigo.TabStop = False
        '
        'txtCodigo
        '
        Me.txtCodigo.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodigo.Location = New System.Drawing.Point(80, 22)
        Me.txtCodigo.Name = "txtCodigo"
        Me.txtCodigo.ReadOnly = True
        Me.txtCodigo.Size = New System.Drawing.Size(100, 23)
        Me.txtCodigo.TabIndex = 1
        Me.txtCodigo.TabStop = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(12, 25)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(62, 15)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Protocolo:"
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl1.Location = New System.Drawing.Point(12, 576)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(870, 107)
        Me.TabControl1.TabIndex = 2
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.lvNotasServico)
        Me.TabPage1.Location = New System.Drawing.Point(4, 24)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(862, 79)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Notas de Serviço"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'lvNotasServico
        '
        Me.lvNotasServico.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lvNotasServico.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeaderNota1, Me.ColumnHeaderNota2, Me.ColumnHeaderNota3, Me.ColumnHeaderNota4})
        Me.lvNotasServico.FullRowSelect = True
        Me.lvNotasServico.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lvNotasServico.HideSelection = False
        Me.lvNotasServico.Location = New System.Drawing.Point(6, 6)
        Me.lvNotasServico.MultiSelect = False
        Me.lvNotasServico.Name = "lvNotasServico"
        Me.lvNotasServico.Size = New System.Drawing.Size(853, 67)
        Me.lvNotasServico.TabIndex = 0
        Me.lvNotasServico.UseCompatibleStateImageBehavior = False
        Me.lvNotasServico.View = System.Windows.Forms.View.Details
        '
        'ColumnHeaderNota1
        '
        Me.ColumnHeaderNota1.Text = "id_os_agenda"
        Me.ColumnHeaderNota1.Width = 0
        '
        'ColumnHeaderNota2
        '
        Me.ColumnHeaderNota2.Text = "Data"
        Me.ColumnHeaderNota2.Width = 80
        '
        'ColumnHeaderNota3
        '
        Me.ColumnHeaderNota3.Text = "Hora"
        '
        'ColumnHeaderNota4
        '
        Me.ColumnHeaderNota4.Text = "Nota de Serviço"
        Me.ColumnHeaderNota4.Width = 689
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.lvHistorico)
        Me.TabPage2.Location = New System.Drawing.Point(4, 24)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(862, 79)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Histórico"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'lvHistorico
        '
        Me.lvHistorico.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lvHistorico.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader3, Me.ColumnHeader4, Me.ColumnHeader5})
        Me.lvHistorico.FullRowSelect = True
        Me.lvHistorico.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lvHistorico.HideSelection = False
        Me.lvHistorico.Location = New System.Drawing.Point(6, 6)
        Me.lvHistorico.MultiSelect = False
        Me.lvHistorico.Name = "lvHistorico"
        Me.lvHistorico.Size = New System.Drawing.Size(850, 132)
        Me.lvHistorico.TabIndex = 0
        Me.lvHistorico.UseCompatibleStateImageBehavior = False
        Me.lvHistorico.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Data"
        Me.ColumnHeader3.Width = 80
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "Hora"
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "Histórico"
        Me.ColumnHeader5.Width = 689
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.cmbDisjuntor)
        Me.GroupBox2.Controls.Add(Me.Label15)
        Me.GroupBox2.Controls.Add(Me.txtJustificativa)
        Me.GroupBox2.Controls.Add(Me.Label25)
        Me.GroupBox2.Controls.Add(Me.txtCapacidade)
        Me.GroupBox2.Controls.Add(Me.Label14)
        Me.GroupBox2.Controls.Add(Me.lbReligacao)
        Me.GroupBox2.Controls.Add(Me.dtpReligamento)
        Me.GroupBox2.Controls.Add(Me.dtpConclusao)
        Me.GroupBox2.Controls.Add(Me.Label17)
        Me.GroupBox2.Controls.Add(Me.txtOBS)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Controls.Add(Me.GroupBox3)
        Me.GroupBox2.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(12, 194)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(870, 151)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Detalhes da Conclusão"
        '
        'cmbDisjuntor
        '
        Me.cmbDisjuntor.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDisjuntor.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbDisjuntor.FormattingEnabled = True
        Me.cmbDisjuntor.Location = New System.Drawing.Point(764, 90)
        Me.cmbDisjuntor.Name = "cmbDisjuntor"
        Me.cmbDisjuntor.Size = New System.Drawing.Size(100, 23)
        Me.cmbDisjuntor.TabIndex = 11
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(700, 93)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(58, 15)
        Me.Label15.TabIndex = 10
        Me.Label15.Text = "Disjuntor:"
        '
        'txtJustificativa
        '
        Me.txtJustificativa.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtJustificativa.Location = New System.Drawing.Point(514, 22)
        Me.txtJustificativa.Multiline = True
        Me.txtJustificativa.Name = "txtJustificativa"
        Me.txtJustificativa.Size = New System.Drawing.Size(350, 62)
        Me.txtJustificativa.TabIndex = 3
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(437, 25)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(71, 15)
        Me.Label25.TabIndex = 2
        Me.Label25.Text = "Justificativa:"
        '
        'txtCapacidade
        '
        Me.txtCapacidade.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCapacidade.Location = New System.Drawing.Point(344, 90)
        Me.txtCapacidade.Name = "txtCapacidade"
        Me.txtCapacidade.Size = New System.Drawing.Size(68, 23)
        Me.txtCapacidade.TabIndex = 7
        Me.txtCapacidade.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(266, 93)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(72, 15)
        Me.Label14.TabIndex = 6
        Me.Label14.Text = "Capacidade:"
        '
        'lbReligacao
        '
        Me.lbReligacao.AutoSize = True
        Me.lbReligacao.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbReligacao.Location = New System.Drawing.Point(442, 93)
        Me.lbReligacao.Name = "lbReligacao"
        Me.lbReligacao.Size = New System.Drawing.Size(66, 15)
        Me.lbReligacao.TabIndex = 8
        Me.lbReligacao.Text = "Data Relig.:"
        '
        'dtpReligamento
        '
        Me.dtpReligamento.CustomFormat = "dd/MM/yyyy HH:mm:ss"
        Me.dtpReligamento.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpReligamento.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpReligamento.Location = New System.Drawing.Point(514, 90)
        Me.dtpReligamento.Name = "dtpReligamento"
        Me.dtpReligamento.Size = New System.Drawing.Size(140, 23)
        Me.dtpReligamento.TabIndex = 9
        '
        'dtpConclusao
        '
        Me.dtpConclusao.CustomFormat = "dd/MM/yyyy HH:mm:ss"
        Me.dtpConclusao.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpConclusao.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpConclusao.Location = New System.Drawing.Point(62, 90)
        Me.dtpConclusao.Name = "dtpConclusao"
        Me.dtpConclusao.Size = New System.Drawing.Size(140, 23)
        Me.dtpConclusao.TabIndex = 5
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(22, 93)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(34, 15)
        Me.Label17.TabIndex = 4
        Me.Label17.Text = "Data:"
        '
        'txtOBS
        '
        Me.txtOBS.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOBS.Location = New System.Drawing.Point(62, 22)
        Me.txtOBS.Multiline = True
        Me.txtOBS.Name = "txtOBS"
        Me.txtOBS.Size = New System.Drawing.Size(350, 62)
        Me.txtOBS.TabIndex = 1
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(9, 25)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(47, 15)
        Me.Label9.TabIndex = 0
        Me.Label9.Text = "Observ:"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.txtLacreOutros)
        Me.GroupBox3.Controls.Add(Me.txtLacreCaixa)
        Me.GroupBox3.Controls.Add(Me.txtLacreMedidor)
        Me.GroupBox3.Controls.Add(Me.Label12)
        Me.GroupBox3.Controls.Add(Me.Label11)
        Me.GroupBox3.Controls.Add(Me.Label10)
        Me.GroupBox3.Location = New System.Drawing.Point(6, 103)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(858, 45)
        Me.GroupBox3.TabIndex = 12
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Lacres"
        '
        'txtLacreOutros
        '
        Me.txtLacreOutros.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLacreOutros.Location = New System.Drawing.Point(418, 17)
        Me.txtLacreOutros.Name = "txtLacreOutros"
        Me.txtLacreOutros.Size = New System.Drawing.Size(434, 23)
        Me.txtLacreOutros.TabIndex = 5
        '
        'txtLacreCaixa
        '
        Me.txtLacreCaixa.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLacreCaixa.Location = New System.Drawing.Point(224, 17)
        Me.txtLacreCaixa.Name = "txtLacreCaixa"
        Me.txtLacreCaixa.Size = New System.Drawing.Size(100, 23)
        Me.txtLacreCaixa.TabIndex = 3
        '
        'txtLacreMedidor
        '
        Me.txtLacreMedidor.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLacreMedidor.Location = New System.Drawing.Point(74, 17)
        Me.txtLacreMedidor.Name = "txtLacreMedidor"
        Me.txtLacreMedidor.Size = New System.Drawing.Size(100, 23)
        Me.txtLacreMedidor.TabIndex = 1
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(330, 20)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(82, 15)
        Me.Label12.TabIndex = 4
        Me.Label12.Text = "Outros Lacres:"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(180, 20)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(38, 15)
        Me.Label11.TabIndex = 2
        Me.Label11.Text = "Caixa:"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(13, 20)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(55, 15)
        Me.Label10.TabIndex = 0
        Me.Label10.Text = "Medidor:"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.lvOS)
        Me.GroupBox4.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.Location = New System.Drawing.Point(12, 342)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(437, 235)
        Me.GroupBox4.TabIndex = 57
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "OS Vinculadas"
        '
        'lvOS
        '
        Me.lvOS.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader8, Me.ColumnHeader9})
        Me.lvOS.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvOS.FullRowSelect = True
        Me.lvOS.HideSelection = False
        Me.lvOS.Location = New System.Drawing.Point(9, 16)
        Me.lvOS.MultiSelect = False
        Me.lvOS.Name = "lvOS"
        Me.lvOS.Size = New System.Drawing.Size(417, 198)
        Me.lvOS.TabIndex = 64
        Me.lvOS.UseCompatibleStateImageBehavior = False
        Me.lvOS.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "id"
        Me.ColumnHeader1.Width = 0
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Protocolo"
        Me.ColumnHeader2.Width = 110
        '
        'ColumnHeader8
        '
        Me.ColumnHeader8.Text = "Descrição"
        Me.ColumnHeader8.Width = 365
        '
        'ColumnHeader9
        '
        Me.ColumnHeader9.Text = "id_os_fatwin"
        Me.ColumnHeader9.Width = 0
        '
        'GbxMotivoCausas
        '
        Me.GbxMotivoCausas.Controls.Add(Me.btLimparMotivoCausa)
        Me.GbxMotivoCausas.Controls.Add(Me.btPesquisarMotivoCausa)
        Me.GbxMotivoCausas.Controls.Add(Me.TxtDescricaoMotivoCausas)
        Me.GbxMotivoCausas.Controls.Add(Me.Label19)
        Me.GbxMotivoCausas.Controls.Add(Me.TxtCodigoMotivoCausas)
        Me.GbxMotivoCausas.Location = New System.Drawing.Point(457, 534)
        Me.GbxMotivoCausas.Name = "GbxMotivoCausas"
        Me.GbxMotivoCausas.Size = New System.Drawing.Size(427, 43)
        Me.GbxMotivoCausas.TabIndex = 63
        Me.GbxMotivoCausas.TabStop = False
        Me.GbxMotivoCausas.Text = "Sub-Causas"
        '
        'btLimparMotivoCausa
        '
        Me.btLimparMotivoCausa.Image = CType(resources.GetObject("btLimparMotivoCausa.Image"), System.Drawing.Image)
        Me.btLimparMotivoCausa.Location = New System.Drawing.Point(162, 11)
        Me.btLimparMotivoCausa.Name = "btLimparMotivoCausa"
        Me.btLimparMotivoCausa.Size = New System.Drawing.Size(24, 25)
        Me.btLimparMotivoCausa.TabIndex = 5
        Me.btLimparMotivoCausa.UseVisualStyleBackColor = True
        '
        'btPesquisarMotivoCausa
        '
        Me.btPesquisarMotivoCausa.Image = CType(resources.GetObject("btPesquisarMotivoCausa.Image"), System.Drawing.Image)
        Me.btPesquisarMotivoCausa.Location = New System.Drawing.Point(139, 11)
        Me.btPesquisarMotivoCausa.Name = "btPesquisarMotivoCausa"
        Me.btPesquisarMotivoCausa.Size = New System.Drawing.Size(24, 25)
        Me.btPesquisarMotivoCausa.TabIndex = 4
        Me.btPesquisarMotivoCausa.UseVisualStyleBackColor = True
        '
        'TxtDescricaoMotivoCausas
        '
        Me.TxtDescricaoMotivoCausas.Location = New System.Drawing.Point(192, 13)
        Me.TxtDescricaoMotivoCausas.Name = "TxtDescricaoMotivoCausas"
        Me.TxtDescricaoMotivoCausas.ReadOnly = True
        Me.TxtDescricaoMotivoCausas.Size = New System.Drawing.Size(227, 23)
        Me.TxtDescricaoMotivoCausas.TabIndex = 2
        Me.TxtDescricaoMotivoCausas.TabStop = False
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(12, 19)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(47, 15)
        Me.Label19.TabIndex = 1
        Me.Label19.Text = "Causas:"
        '
        'TxtCodigoMotivoCausas
        '
        Me.TxtCodigoMotivoCausas.Location = New System.Drawing.Point(65, 13)
        Me.TxtCodigoMotivoCausas.MaxLength = 11
        Me.TxtCodigoMotivoCausas.Name = "TxtCodigoMotivoCausas"
        Me.TxtCodigoMotivoCausas.Size = New System.Drawing.Size(68, 23)
        Me.TxtCodigoMotivoCausas.TabIndex = 0
        '
        'GbxOrigem
        '
        Me.GbxOrigem.Controls.Add(Me.btnLimpaOrigem)
        Me.GbxOrigem.Controls.Add(Me.btnLocalizaOrigem)
        Me.GbxOrigem.Controls.Add(Me.TxtDescricaoOrigem)
        Me.GbxOrigem.Controls.Add(Me.Label20)
        Me.GbxOrigem.Controls.Add(Me.TxtCodigoOrigem)
        Me.GbxOrigem.Location = New System.Drawing.Point(456, 358)
        Me.GbxOrigem.Name = "GbxOrigem"
        Me.GbxOrigem.Size = New System.Drawing.Size(426, 43)
        Me.GbxOrigem.TabIndex = 59
        Me.GbxOrigem.TabStop = False
        Me.GbxOrigem.Text = "Origem"
        '
        'btnLimpaOrigem
        '
        Me.btnLimpaOrigem.Image = CType(resources.GetObject("btnLimpaOrigem.Image"), System.Drawing.Image)
        Me.btnLimpaOrigem.Location = New System.Drawing.Point(162, 15)
        Me.btnLimpaOrigem.Name = "btnLimpaOrigem"
        Me.btnLimpaOrigem.Size = New System.Drawing.Size(24, 25)
        Me.btnLimpaOrigem.TabIndex = 5
        Me.btnLimpaOrigem.UseVisualStyleBackColor = True
        '
        'btnLocalizaOrigem
        '
        Me.btnLocalizaOrigem.Image = CType(resources.GetObject("btnLocalizaOrigem.Image"), System.Drawing.Image)
        Me.btnLocalizaOrigem.Location = New System.Drawing.Point(139, 15)
        Me.btnLocalizaOrigem.Name = "btnLocalizaOrigem"
        Me.btnLocalizaOrigem.Size = New System.Drawing.Size(24, 25)
        Me.btnLocalizaOrigem.TabIndex = 4
        Me.btnLocalizaOrigem.UseVisualStyleBackColor = True
        '
        'TxtDescricaoOrigem
        '
        Me.TxtDescricaoOrigem.Location = New System.Drawing.Point(192, 16)
        Me.TxtDescricaoOrigem.Name = "TxtDescricaoOrigem"
        Me.TxtDescricaoOrigem.ReadOnly = True
        Me.TxtDescricaoOrigem.Size = New System.Drawing.Size(225, 23)
        Me.TxtDescricaoOrigem.TabIndex = 2
        Me.TxtDescricaoOrigem.TabStop = False
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(12, 19)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(50, 15)
        Me.Label20.TabIndex = 1
        Me.Label20.Text = "Origem:"
        '
        'TxtCodigoOrigem
        '
        Me.TxtCodigoOrigem.Location = New System.Drawing.Point(65, 16)
        Me.TxtCodigoOrigem.MaxLength = 11
        Me.TxtCodigoOrigem.Name = "TxtCodigoOrigem"
        Me.TxtCodigoOrigem.Size = New System.Drawing.Size(68, 23)
        Me.TxtCodigoOrigem.TabIndex = 0
        '
        'GbxTipo
        '
        Me.GbxTipo.Controls.Add(Me.btnLimpaTipo)
        Me.GbxTipo.Controls.Add(Me.btnLocalizaTipo)
        Me.GbxTipo.Controls.Add(Me.TxtDescricaoTipo)
        Me.GbxTipo.Controls.Add(Me.Label21)
        Me.GbxTipo.Controls.Add(Me.TxtCodigoTipo)
        Me.GbxTipo.Location = New System.Drawing.Point(456, 400)
        Me.GbxTipo.Name = "GbxTipo"
        Me.GbxTipo.Size = New System.Drawing.Size(427, 43)
        Me.GbxTipo.TabIndex = 60
        Me.GbxTipo.TabStop = False
        Me.GbxTipo.Text = "Tipo"
        '
        'btnLimpaTipo
        '
        Me.btnLimpaTipo.Image = CType(resources.GetObject("btnLimpaTipo.Image"), System.Drawing.Image)
        Me.btnLimpaTipo.Location = New System.Drawing.Point(162, 15)
        Me.btnLimpaTipo.Name = "btnLimpaTipo"
        Me.btnLimpaTipo.Size = New System.Drawing.Size(24, 25)
        Me.btnLimpaTipo.TabIndex = 5
        Me.btnLimpaTipo.UseVisualStyleBackColor = True
        '
        'btnLocalizaTipo
        '
        Me.btnLocalizaTipo.Image = CType(resources.GetObject("btnLocalizaTipo.Image"), System.Drawing.Image)
        Me.btnLocalizaTipo.Location = New System.Drawing.Point(139, 15)
        Me.btnLocalizaTipo.Name = "btnLocalizaTipo"
        Me.btnLocalizaTipo.Size = New System.Drawing.Size(24, 25)
        Me.btnLocalizaTipo.TabIndex = 4
        Me.btnLocalizaTipo.UseVisualStyleBackColor = True
        '
        'TxtDescricaoTipo
        '
        Me.TxtDescricaoTipo.Location = New System.Drawing.Point(192, 16)
        Me.TxtDescricaoTipo.Name = "TxtDescricaoTipo"
        Me.TxtDescricaoTipo.ReadOnly = True
        Me.TxtDescricaoTipo.Size = New System.Drawing.Size(227, 23)
        Me.TxtDescricaoTipo.TabIndex = 2
        Me.TxtDescricaoTipo.TabStop = False
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(12, 19)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(34, 15)
        Me.Label21.TabIndex = 1
        Me.Label21.Text = "Tipo:"
        '
        'TxtCodigoTipo
        '
        Me.TxtCodigoTipo.Location = New System.Drawing.Point(65, 16)
        Me.TxtCodigoTipo.MaxLength = 11
        Me.TxtCodigoTipo.Name = "TxtCodigoTipo"
        Me.TxtCodigoTipo.Size = New System.Drawing.Size(68, 23)
        Me.TxtCodigoTipo.TabIndex = 0
        '
        'GbxDetalhe
        '
        Me.GbxDetalhe.Controls.Add(Me.btnLimpaDetalhe)
        Me.GbxDetalhe.Controls.Add(Me.btnLocalizaDetalhe)
        Me.GbxDetalhe.Controls.Add(Me.TxtDescricaoDetalhe)
        Me.GbxDetalhe.Controls.Add(Me.Label22)
        Me.GbxDetalhe.Controls.Add(Me.TxtCodigoDetalhe)
        Me.GbxDetalhe.Location = New System.Drawing.Point(457, 491)
        Me.GbxDetalhe.Name = "GbxDetalhe"
        Me.GbxDetalhe.Size = New System.Drawing.Size(427, 43)
        Me.GbxDetalhe.TabIndex = 62
        Me.GbxDetalhe.TabStop = False
        Me.GbxDetalhe.Text = "Detalhe"
        '
        'btnLimpaDetalhe
        '
        Me.btnLimpaDetalhe.Image = CType(resources.GetObject("btnLimpaDetalhe.Image"), System.Drawing.Image)
        Me.btnLimpaDetalhe.Location = New System.Drawing.Point(162, 15)
        Me.btnLimpaDetalhe.Name = "btnLimpaDetalhe"
        Me.btnLimpaDetalhe.Size = New System.Drawing.Size(24, 25)
        Me.btnLimpaDetalhe.TabIndex = 5
        Me.btnLimpaDetalhe.UseVisualStyleBackColor = True
        '
        'btnLocalizaDetalhe
        '
        Me.btnLocalizaDetalhe.Image = CType(resources.GetObject("btnLocalizaDetalhe.Image"), System.Drawing.Image)
        Me.btnLocalizaDetalhe.Location = New System.Drawing.Point(139, 15)
        Me.btnLocalizaDetalhe.Name = "btnLocalizaDetalhe"
        Me.btnLocalizaDetalhe.Size = New System.Drawing.Size(24, 25)
        Me.btnLocalizaDetalhe.TabIndex = 4
        Me.btnLocalizaDetalhe.UseVisualStyleBackColor = True
        '
        'TxtDescricaoDetalhe
        '
        Me.TxtDescricaoDetalhe.Location = New System.Drawing.Point(192, 16)
        Me.TxtDescricaoDetalhe.Name = "TxtDescricaoDetalhe"
        Me.TxtDescricaoDetalhe.ReadOnly = True
        Me.TxtDescricaoDetalhe.Size = New System.Drawing.Size(227, 23)
        Me.TxtDescricaoDetalhe.TabIndex = 2
        Me.TxtDescricaoDetalhe.TabStop = False
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(12, 19)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(50, 15)
        Me.Label22.TabIndex = 1
        Me.Label22.Text = "Detalhe:"
        '
        'TxtCodigoDetalhe
        '
        Me.TxtCodigoDetalhe.Location = New System.Drawing.Point(65, 16)
        Me.TxtCodigoDetalhe.MaxLength = 11
        Me.TxtCodigoDetalhe.Name = "TxtCodigoDetalhe"
        Me.TxtCodigoDetalhe.Size = New System.Drawing.Size(68, 23)
        Me.TxtCodigoDetalhe.TabIndex = 0
        '
        'GbxCausa
        '
        Me.GbxCausa.Controls.Add(Me.btnLimpaCausa)
        Me.GbxCausa.Controls.Add(Me.btnLocalizaCausa)
        Me.GbxCausa.Controls.Add(Me.TxtDescricaoCausa)
        Me.GbxCausa.Controls.Add(Me.Label23)
        Me.GbxCausa.Controls.Add(Me.TxtCodigoCausa)
        Me.GbxCausa.Location = New System.Drawing.Point(455, 446)
        Me.GbxCausa.Name = "GbxCausa"
        Me.GbxCausa.Size = New System.Drawing.Size(427, 43)
        Me.GbxCausa.TabIndex = 61
        Me.GbxCausa.TabStop = False
        Me.GbxCausa.Text = "Causas"
        '
        'btnLimpaCausa
        '
        Me.btnLimpaCausa.Image = CType(resources.GetObject("btnLimpaCausa.Image"), System.Drawing.Image)
        Me.btnLimpaCausa.Location = New System.Drawing.Point(162, 15)
        Me.btnLimpaCausa.Name = "btnLimpaCausa"
        Me.btnLimpaCausa.Size = New System.Drawing.Size(24, 25)
        Me.btnLimpaCausa.TabIndex = 5
        Me.btnLimpaCausa.UseVisualStyleBackColor = True
        '
        'btnLocalizaCausa
        '
        Me.btnLocalizaCausa.Image = CType(resources.GetObject("btnLocalizaCausa.Image"), System.Drawing.Image)
        Me.btnLocalizaCausa.Location = New System.Drawing.Point(139, 15)
        Me.btnLocalizaCausa.Name = "btnLocalizaCausa"
        Me.btnLocalizaCausa.Size = New System.Drawing.Size(24, 25)
        Me.btnLocalizaCausa.TabIndex = 4
        Me.btnLocalizaCausa.UseVisualStyleBackColor = True
        '
        'TxtDescricaoCausa
        '
        Me.TxtDescricaoCausa.Location = New System.Drawing.Point(192, 16)
        Me.TxtDescricaoCausa.Name = "TxtDescricaoCausa"
        Me.TxtDescricaoCausa.ReadOnly = True
        Me.TxtDescricaoCausa.Size = New System.Drawing.Size(227, 23)
        Me.TxtDescricaoCausa.TabIndex = 2
        Me.TxtDescricaoCausa.TabStop = False
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(12, 19)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(47, 15)
        Me.Label23.TabIndex = 1
        Me.Label23.Text = "Causas:"
        '
        'TxtCodigoCausa
        '
        Me.TxtCodigoCausa.Location = New System.Drawing.Point(65, 16)
        Me.TxtCodigoCausa.MaxLength = 11
        Me.TxtCodigoCausa.Name = "TxtCodigoCausa"
        Me.TxtCodigoCausa.Size = New System.Drawing.Size(68, 23)
        Me.TxtCodigoCausa.TabIndex = 0
        '
        'frmOrdemServicoConclusao
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(894, 688)
        Me.Controls.Add(Me.GbxCausa)
        Me.Controls.Add(Me.GbxDetalhe)
        Me.Controls.Add(Me.GbxTipo)
        Me.Controls.Add(Me.GbxOrigem)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GbxMotivoCausas)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "frmOrdemServicoConclusao"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Conclusão de Ordem de Serviço"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GbxMotivoCausas.ResumeLayout(False)
        Me.GbxMotivoCausas.PerformLayout()
        Me.GbxOrigem.ResumeLayout(False)
        Me.GbxOrigem.PerformLayout()
        Me.GbxTipo.ResumeLayout(False)
        Me.GbxTipo.PerformLayout()
        Me.GbxDetalhe.ResumeLayout(False)
        Me.GbxDetalhe.PerformLayout()
        Me.GbxCausa.ResumeLayout(False)
        Me.GbxCausa.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class

Partial Class frmOrdemServicoConclusaoNovaLigacao
    Inherits System.Windows.Forms.Form

    'NOTA: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado utilizando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmOrdemServicoConclusaoNovaLigacao))
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.btConcluir = New System.Windows.Forms.ToolStripButton()
        Me.btReprovar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btFechar = New System.Windows.Forms.ToolStripButton()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.txtCodigoComercial = New System.Windows.Forms.TextBox()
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
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtDataSolicitacao = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtSubCodigo = New System.Windows.Forms.TextBox()
        Me.txtCodigo = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TabControl2 = New System.Windows.Forms.TabControl()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.cmbTipoPadraoMedicao = New System.Windows.Forms.ComboBox()
        Me.cmbDisjuntor = New System.Windows.Forms.ComboBox()
        Me.btLimparTransformador = New System.Windows.Forms.Button()
        Me.txtCodigoTransformador = New System.Windows.Forms.TextBox()
        Me.btPesqTransformador = New System.Windows.Forms.Button()
        Me.chkFaseN = New System.Windows.Forms.CheckBox()
        Me.chkFaseC = New System.Windows.Forms.CheckBox()
        Me.chkFaseB = New System.Windows.Forms.CheckBox()
        Me.chkFaseA = New System.Windows.Forms.CheckBox()
        Me.txtLacreCaixa = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.txtLacreMedidor = New System.Windows.Forms.TextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.txtOutrosLacres = New System.Windows.Forms.TextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.txtUltimaLeitura = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.txtConstanteKwh = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.txtCorrente = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.txtTensao = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.txtFabricante = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.txtGrandezaMedida = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.txtTipoFase = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtTipoMedidor = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtModelo = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtNumeroMedidor = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.btLimparMedidor = New System.Windows.Forms.Button()
        Me.txtCodigoMedidor = New System.Windows.Forms.TextBox()
        Me.btPesquisarMedidor = New System.Windows.Forms.Button()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.lvRamalAgrupado = New System.Windows.Forms.ListView()
        Me.Código = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.btPesqRamalAgrupado = New System.Windows.Forms.Button()
        Me.btNovoRamal = New System.Windows.Forms.Button()
        Me.txtTipoLigacaoRamal = New System.Windows.Forms.TextBox()
        Me.txtFaseLigacaoRamal = New System.Windows.Forms.TextBox()
        Me.txtFormacaoRamal = New System.Windows.Forms.TextBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.txtDescricaoAlmoxRamal = New System.Windows.Forms.TextBox()
        Me.txtCodigoAlmoxRamal = New System.Windows.Forms.TextBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.btLimparRamal = New System.Windows.Forms.Button()
        Me.txtCodigoRamal = New System.Windows.Forms.TextBox()
        Me.btPesqRamal = New System.Windows.Forms.Button()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.lvVistorias = New System.Windows.Forms.ListView()
        Me.chdEstado = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.chdSubEstado = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.chdProtocolo = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.chdSubProtocolo = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.chdSolicitacao = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.chdConclusao = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.chdReprovacao = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.chdMotivoReprovacao = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.chdCancelamento = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.chdMotivoCancelamento = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.chdRegiao = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.chdPrazo = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.txtMotivoReprova = New System.Windows.Forms.TextBox()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.txtJustificativa = New System.Windows.Forms.TextBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.dtpConclusao = New System.Windows.Forms.DateTimePicker()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.txtOBS = New System.Windows.Forms.TextBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.txtRota = New System.Windows.Forms.TextBox()
        Me.txtSequencia = New System.Windows.Forms.TextBox()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.btPesqZLC = New System.Windows.Forms.Button()
        Me.txtConta = New System.Windows.Forms.TextBox()
        Me.txtLivro = New System.Windows.Forms.TextBox()
        Me.txtZona = New System.Windows.Forms.TextBox()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.cmbTensao = New System.Windows.Forms.ComboBox()
        Me.cmbFase = New System.Windows.Forms.ComboBox()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.Txt_Noy = New System.Windows.Forms.TextBox()
        Me.Txt_Nox = New System.Windows.Forms.TextBox()
        Me.ToolStrip1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.TabControl2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btConcluir, Me.btReprovar, Me.ToolStripSeparator1, Me.btFechar})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(897, 54)
        Me.ToolStrip1.TabIndex = 6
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
        Me.GroupBox1.Controls.Add(Me.txtCodigoComercial)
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
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.txtDataSolicitacao)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.txtSubCodigo)
        Me.GroupBox1.Controls.Add(Me.txtCodigo)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(12, 57)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(15, 3, 15, 7)
        Me.GroupBox1.Size = New System.Drawing.Size(873, 142)
        Me.GroupBox1.TabIndex = 7
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Dados da Ordem de Serviço"
        '
        'txtCodigoComercial
        '
        Me.txtCodigoComercial.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodigoComercial.Location = New System.Drawing.Point(569, 22)
        Me.txtCodigoComercial.Name = "txtCodigoComercial"
        Me.txtCodigoComercial.ReadOnly = True
        Me.txtCodigoComercial.Size = New System.Drawing.Size(70, 23)
        Me.txtCodigoComercial.TabIndex = 6
        Me.txtCodigoComercial.TabStop = False
        '
        'txtDataVencto
        '
        Me.txtDataVencto.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDataVencto.Location = New System.Drawing.Point(770, 109)
        Me.txtDataVencto.Name = "txtDataVencto"
        Me.txtDataVencto.ReadOnly = True
        Me.txtDataVencto.Size = New System.Drawing.Size(85, 23)
        Me.txtDataVencto.TabIndex = 22
        Me.txtDataVencto.TabStop = False
        Me.txtDataVencto.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(690, 112)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(73, 15)
        Me.Label13.TabIndex = 21
        Me.Label13.Text = "Data Vencto:"
        '
        'txtHistorico
        '
        Me.txtHistorico.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHistorico.Location = New System.Drawing.Point(92, 109)
        Me.txtHistorico.Name = "txtHistorico"
        Me.txtHistorico.ReadOnly = True
        Me.txtHistorico.Size = New System.Drawing.Size(582, 23)
        Me.txtHistorico.TabIndex = 20
        Me.txtHistorico.TabStop = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(28, 112)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(58, 15)
        Me.Label8.TabIndex = 19
        Me.Label8.Text = "Histórico:"
        '
        'txtPrazo
        '
        Me.txtPrazo.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPrazo.Location = New System.Drawing.Point(830, 80)
        Me.txtPrazo.Name = "txtPrazo"
        Me.txtPrazo.ReadOnly = True
        Me.txtPrazo.Size = New System.Drawing.Size(25, 23)
        Me.txtPrazo.TabIndex = 18
        Me.txtPrazo.TabStop = False
        Me.txtPrazo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(785, 83)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(39, 15)
        Me.Label7.TabIndex = 17
        Me.Label7.Text = "Prazo:"
        '
        'txtTI
        '
        Me.txtTI.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTI.Location = New System.Drawing.Point(744, 80)
        Me.txtTI.Name = "txtTI"
        Me.txtTI.ReadOnly = True
        Me.txtTI.Size = New System.Drawing.Size(25, 23)
        Me.txtTI.TabIndex = 16
        Me.txtTI.TabStop = False
        Me.txtTI.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(718, 83)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(19, 15)
        Me.Label6.TabIndex = 15
        Me.Label6.Text = "TI:"
        '
        'txtDescricaoVar
        '
        Me.txtDescricaoVar.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescricaoVar.Location = New System.Drawing.Point(148, 80)
        Me.txtDescricaoVar.Name = "txtDescricaoVar"
        Me.txtDescricaoVar.ReadOnly = True
        Me.txtDescricaoVar.Size = New System.Drawing.Size(554, 23)
        Me.txtDescricaoVar.TabIndex = 14
        Me.txtDescricaoVar.TabStop = False
        '
        'txtCodigoVar
        '
        Me.txtCodigoVar.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodigoVar.Location = New System.Drawing.Point(92, 80)
        Me.txtCodigoVar.Name = "txtCodigoVar"
        Me.txtCodigoVar.ReadOnly = True
        Me.txtCodigoVar.Size = New System.Drawing.Size(50, 23)
        Me.txtCodigoVar.TabIndex = 13
        Me.txtCodigoVar.TabStop = False
        Me.txtCodigoVar.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblVar
        '
        Me.lblVar.AutoSize = True
        Me.lblVar.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVar.Location = New System.Drawing.Point(18, 83)
        Me.lblVar.Name = "lblVar"
        Me.lblVar.Size = New System.Drawing.Size(68, 15)
        Me.lblVar.TabIndex = 12
        Me.lblVar.Text = "Código UC:"
        '
        'txtMotivo
        '
        Me.txtMotivo.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMotivo.Location = New System.Drawing.Point(436, 51)
        Me.txtMotivo.Name = "txtMotivo"
        Me.txtMotivo.ReadOnly = True
        Me.txtMotivo.Size = New System.Drawing.Size(419, 23)
        Me.txtMotivo.TabIndex = 11
        Me.txtMotivo.TabStop = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(382, 54)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(48, 15)
        Me.Label5.TabIndex = 10
        Me.Label5.Text = "Motivo:"
        '
        'txtNomeSolicitante
        '
        Me.txtNomeSolicitante.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNomeSolicitante.Location = New System.Drawing.Point(92, 51)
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
        Me.Label4.Location = New System.Drawing.Point(24, 54)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(62, 15)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "Solcitante:"
        '
        'txtDescrCodComercial
        '
        Me.txtDescrCodComercial.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescrCodComercial.Location = New System.Drawing.Point(645, 22)
        Me.txtDescrCodComercial.Name = "txtDescrCodComercial"
        Me.txtDescrCodComercial.ReadOnly = True
        Me.txtDescrCodComercial.Size = New System.Drawing.Size(210, 23)
        Me.txtDescrCodComercial.TabIndex = 7
        Me.txtDescrCodComercial.TabStop = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(466, 25)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(97, 15)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Class. Comercial:"
        '
        'txtDataSolicitacao
        '
        Me.txtDataSolicitacao.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDataSolicitacao.Location = New System.Drawing.Point(320, 22)
        Me.txtDataSolicitacao.Name = "txtDataSolicitacao"
        Me.txtDataSolicitacao.ReadOnly = True
        Me.txtDataSolicitacao.Size = New System.Drawing.Size(130, 23)
        Me.txtDataSolicitacao.TabIndex = 4
        Me.txtDataSolicitacao.TabStop = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(242, 25)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(72, 15)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Data de Sol.:"
        '
        'txtSubCodigo
        '
        Me.txtSubCodigo.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSubCodigo.Location = New System.Drawing.Point(201, 22)
        Me.txtSubCodigo.Name = "txtSubCodigo"
        Me.txtSubCodigo.ReadOnly = True
        Me.txtSubCodigo.Size = New System.Drawing.Size(25, 23)
        Me.txtSubCodigo.TabIndex = 2
        Me.txtSubCodigo.TabStop = False
        '
        'txtCodigo
        '
        Me.txtCodigo.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodigo.Location = New System.Drawing.Point(92, 22)
        Me.txtCodigo.Name = "txtCodigo"
        Me.txtCodigo.ReadOnly = True
        Me.txtCodigo.Size = New System.Drawing.Size(110, 23)
        Me.txtCodigo.TabIndex = 1
        Me.txtCodigo.TabStop = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(24, 25)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(62, 15)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Protocolo:"
        '
        'TabControl2
        '
        Me.TabControl2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl2.Controls.Add(Me.TabPage3)
        Me.TabControl2.Controls.Add(Me.TabPage4)
        Me.TabControl2.Controls.Add(Me.TabPage5)
        Me.TabControl2.Location = New System.Drawing.Point(12, 205)
        Me.TabControl2.Name = "TabControl2"
        Me.TabControl2.SelectedIndex = 0
        Me.TabControl2.Size = New System.Drawing.Size(873, 211)
        Me.TabControl2.TabIndex = 0
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.GroupBox2)
        Me.TabPage3.Location = New System.Drawing.Point(4, 24)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(865, 183)
        Me.TabPage3.TabIndex = 0
        Me.TabPage3.Text = "Medidor Instalado"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.cmbTipoPadraoMedicao)
        Me.GroupBox2.Controls.Add(Me.cmbDisjuntor)
        Me.GroupBox2.Controls.Add(Me.btLimparTransformador)
        Me.GroupBox2.Controls.Add(Me.txtCodigoTransformador)
        Me.GroupBox2.Controls.Add(Me.btPesqTransformador)
        Me.GroupBox2.Controls.Add(Me.chkFaseN)
        Me.GroupBox2.Controls.Add(Me.chkFaseC)
        Me.GroupBox2.Controls.Add(Me.chkFaseB)
        Me.GroupBox2.Controls.Add(Me.chkFaseA)
        Me.GroupBox2.Controls.Add(Me.txtLacreCaixa)
        Me.GroupBox2.Controls.Add(Me.Label25)
        Me.GroupBox2.Controls.Add(Me.txtLacreMedidor)
        Me.GroupBox2.Controls.Add(Me.Label26)
        Me.GroupBox2.Controls.Add(Me.txtOutrosLacres)
        Me.GroupBox2.Controls.Add(Me.Label27)
        Me.GroupBox2.Controls.Add(Me.txtUltimaLeitura)
        Me.GroupBox2.Controls.Add(Me.Label24)
        Me.GroupBox2.Controls.Add(Me.txtConstanteKwh)
        Me.GroupBox2.Controls.Add(Me.Label23)
        Me.GroupBox2.Controls.Add(Me.txtCorrente)
        Me.GroupBox2.Controls.Add(Me.Label22)
        Me.GroupBox2.Controls.Add(Me.txtTensao)
        Me.GroupBox2.Controls.Add(Me.Label21)
        Me.GroupBox2.Controls.Add(Me.Label20)
        Me.GroupBox2.Controls.Add(Me.txtFabricante)
        Me.GroupBox2.Controls.Add(Me.Label19)
        Me.GroupBox2.Controls.Add(Me.Label18)
        Me.GroupBox2.Controls.Add(Me.txtGrandezaMedida)
        Me.GroupBox2.Controls.Add(Me.Label17)
        Me.GroupBox2.Controls.Add(Me.txtTipoFase)
        Me.GroupBox2.Controls.Add(Me.Label14)
        Me.GroupBox2.Controls.Add(Me.Label15)
        Me.GroupBox2.Controls.Add(Me.txtTipoMedidor)
        Me.GroupBox2.Controls.Add(Me.Label16)
        Me.GroupBox2.Controls.Add(Me.Label12)
        Me.GroupBox2.Controls.Add(Me.txtModelo)
        Me.GroupBox2.Controls.Add(Me.Label11)
        Me.GroupBox2.Controls.Add(Me.txtNumeroMedidor)
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Controls.Add(Me.btLimparMedidor)
        Me.GroupBox2.Controls.Add(Me.txtCodigoMedidor)
        Me.GroupBox2.Controls.Add(Me.btPesquisarMedidor)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Padding = New System.Windows.Forms.Padding(15, 3, 15, 7)
        Me.GroupBox2.Size = New System.Drawing.Size(853, 171)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Informações do Medidor Instalado"
        '
        'cmbTipoPadraoMedicao
        '
        Me.cmbTipoPadraoMedicao.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTipoPadraoMedicao.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbTipoPadraoMedicao.FormattingEnabled = True
        Me.cmbTipoPadraoMedicao.Location = New System.Drawing.Point(404, 80)
        Me.cmbTipoPadraoMedicao.Name = "cmbTipoPadraoMedicao"
        Me.cmbTipoPadraoMedicao.Size = New System.Drawing.Size(240, 23)
        Me.cmbTipoPadraoMedicao.TabIndex = 46
        '
        'cmbDisjuntor
        '
        Me.cmbDisjuntor.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDisjuntor.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbDisjuntor.FormattingEnabled = True
        Me.cmbDisjuntor.Location = New System.Drawing.Point(126, 109)
        Me.cmbDisjuntor.Name = "cmbDisjuntor"
        Me.cmbDisjuntor.Size = New System.Drawing.Size(100, 23)
        Me.cmbDisjuntor.TabIndex = 45
        '
        'btLimparTransformador
        '
        Me.btLimparTransformador.Image = CType(resources.GetObject("btLimparTransformador.Image"), System.Drawing.Image)
        Me.btLimparTransformador.Location = New System.Drawing.Point(478, 49)
        Me.btLimparTransformador.Name = "btLimparTransformador"
        Me.btLimparTransformador.Size = New System.Drawing.Size(24, 25)
        Me.btLimparTransformador.TabIndex = 44
        Me.btLimparTransformador.UseVisualStyleBackColor = True
        '
        'txtCodigoTransformador
        '
        Me.txtCodigoTransformador.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodigoTransformador.Location = New System.Drawing.Point(399, 50)
        Me.txtCodigoTransformador.MaxLength = 11
        Me.txtCodigoTransformador.Name = "txtCodigoTransformador"
        Me.txtCodigoTransformador.Size = New System.Drawing.Size(50, 23)
        Me.txtCodigoTransformador.TabIndex = 42
        Me.txtCodigoTransformador.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'btPesqTransformador
        '
        Me.btPesqTransformador.Image = CType(resources.GetObject("btPesqTransformador.Image"), System.Drawing.Image)
        Me.btPesqTransformador.Location = New System.Drawing.Point(455, 49)
        Me.btPesqTransformador.Name = "btPesqTransformador"
        Me.btPesqTransformador.Size = New System.Drawing.Size(24, 25)
        Me.btPesqTransformador.TabIndex = 43
        Me.btPesqTransformador.UseVisualStyleBackColor = True
        '
        'chkFaseN
        '
        Me.chkFaseN.AutoSize = True
        Me.chkFaseN.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkFaseN.Location = New System.Drawing.Point(800, 25)
        Me.chkFaseN.Name = "chkFaseN"
        Me.chkFaseN.Size = New System.Drawing.Size(35, 19)
        Me.chkFaseN.TabIndex = 41
        Me.chkFaseN.Text = "N"
        Me.chkFaseN.UseVisualStyleBackColor = True
        '
        'chkFaseC
        '
        Me.chkFaseC.AutoSize = True
        Me.chkFaseC.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkFaseC.Location = New System.Drawing.Point(760, 25)
        Me.chkFaseC.Name = "chkFaseC"
        Me.chkFaseC.Size = New System.Drawing.Size(34, 19)
        Me.chkFaseC.TabIndex = 40
        Me.chkFaseC.Text = "C"
        Me.chkFaseC.UseVisualStyleBackColor = True
        '
        'chkFaseB
        '
        Me.chkFaseB.AutoSize = True
        Me.chkFaseB.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkFaseB.Location = New System.Drawing.Point(721, 25)
        Me.chkFaseB.Name = "chkFaseB"
        Me.chkFaseB.Size = New System.Drawing.Size(33, 19)
        Me.chkFaseB.TabIndex = 39
        Me.chkFaseB.Text = "B"
        Me.chkFaseB.UseVisualStyleBackColor = True
        '
        'chkFaseA
        '
        Me.chkFaseA.AutoSize = True
        Me.chkFaseA.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkFaseA.Location = New System.Drawing.Point(681, 25)
        Me.chkFaseA.Name = "chkFaseA"
        Me.chkFaseA.Size = New System.Drawing.Size(34, 19)
        Me.chkFaseA.TabIndex = 38
        Me.chkFaseA.Text = "A"
        Me.chkFaseA.UseVisualStyleBackColor = True
        '
        'txtLacreCaixa
        '
        Me.txtLacreCaixa.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtLacreCaixa.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLacreCaixa.Location = New System.Drawing.Point(317, 138)
        Me.txtLacreCaixa.Name = "txtLacreCaixa"
        Me.txtLacreCaixa.Size = New System.Drawing.Size(100, 23)
        Me.txtLacreCaixa.TabIndex = 35
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(242, 141)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(70, 15)
        Me.Label25.TabIndex = 34
        Me.Label25.Text = "Lacre Caixa:"
        '
        'txtLacreMedidor
        '
        Me.txtLacreMedidor.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtLacreMedidor.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLacreMedidor.Location = New System.Drawing.Point(126, 138)
        Me.txtLacreMedidor.Name = "txtLacreMedidor"
        Me.txtLacreMedidor.Size = New System.Drawing.Size(100, 23)
        Me.txtLacreMedidor.TabIndex = 33
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(52, 141)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(68, 15)
        Me.Label26.TabIndex = 32
        Me.Label26.Text = "Lacre Med.:"
        '
        'txtOutrosLacres
        '
        Me.txtOutrosLacres.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtOutrosLacres.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOutrosLacres.Location = New System.Drawing.Point(521, 138)
        Me.txtOutrosLacres.Name = "txtOutrosLacres"
        Me.txtOutrosLacres.Size = New System.Drawing.Size(314, 23)
        Me.txtOutrosLacres.TabIndex = 37
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(433, 141)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(82, 15)
        Me.Label27.TabIndex = 36
        Me.Label27.Text = "Outros Lacres:"
        '
        'txtUltimaLeitura
        '
        Me.txtUltimaLeitura.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUltimaLeitura.Location = New System.Drawing.Point(736, 109)
        Me.txtUltimaLeitura.Name = "txtUltimaLeitura"
        Me.txtUltimaLeitura.Size = New System.Drawing.Size(99, 23)
        Me.txtUltimaLeitura.TabIndex = 31
        Me.txtUltimaLeitura.TabStop = False
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(646, 112)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(84, 15)
        Me.Label24.TabIndex = 30
        Me.Label24.Text = "Última Leitura:"
        '
        'txtConstanteKwh
        '
        Me.txtConstanteKwh.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtConstanteKwh.Location = New System.Drawing.Point(610, 109)
        Me.txtConstanteKwh.Name = "txtConstanteKwh"
        Me.txtConstanteKwh.ReadOnly = True
        Me.txtConstanteKwh.Size = New System.Drawing.Size(20, 23)
        Me.txtConstanteKwh.TabIndex = 29
        Me.txtConstanteKwh.TabStop = False
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(540, 112)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(64, 15)
        Me.Label23.TabIndex = 28
        Me.Label23.Text = "Constante:"
        '
        'txtCorrente
        '
        Me.txtCorrente.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCorrente.Location = New System.Drawing.Point(449, 109)
        Me.txtCorrente.Name = "txtCorrente"
        Me.txtCorrente.ReadOnly = True
        Me.txtCorrente.Size = New System.Drawing.Size(75, 23)
        Me.txtCorrente.TabIndex = 27
        Me.txtCorrente.TabStop = False
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(387, 112)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(56, 15)
        Me.Label22.TabIndex = 26
        Me.Label22.Text = "Corrente:"
        '
        'txtTensao
        '
        Me.txtTensao.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTensao.Location = New System.Drawing.Point(296, 109)
        Me.txtTensao.Name = "txtTensao"
        Me.txtTensao.ReadOnly = True
        Me.txtTensao.Size = New System.Drawing.Size(75, 23)
        Me.txtTensao.TabIndex = 25
        Me.txtTensao.TabStop = False
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(242, 112)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(46, 15)
        Me.Label21.TabIndex = 24
        Me.Label21.Text = "Tensão:"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(62, 112)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(58, 15)
        Me.Label20.TabIndex = 22
        Me.Label20.Text = "Disjuntor:"
        '
        'txtFabricante
        '
        Me.txtFabricante.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFabricante.Location = New System.Drawing.Point(721, 80)
        Me.txtFabricante.Name = "txtFabricante"
        Me.txtFabricante.ReadOnly = True
        Me.txtFabricante.Size = New System.Drawing.Size(114, 23)
        Me.txtFabricante.TabIndex = 21
        Me.txtFabricante.TabStop = False
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(650, 83)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(65, 15)
        Me.Label19.TabIndex = 20
        Me.Label19.Text = "Fabricante:"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(242, 83)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(155, 15)
        Me.Label18.TabIndex = 18
        Me.Label18.Text = "Tipo do Padrão de Medição:"
        '
        'txtGrandezaMedida
        '
        Me.txtGrandezaMedida.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtGrandezaMedida.Location = New System.Drawing.Point(126, 80)
        Me.txtGrandezaMedida.Name = "txtGrandezaMedida"
        Me.txtGrandezaMedida.ReadOnly = True
        Me.txtGrandezaMedida.Size = New System.Drawing.Size(100, 23)
        Me.txtGrandezaMedida.TabIndex = 17
        Me.txtGrandezaMedida.TabStop = False
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(18, 83)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(102, 15)
        Me.Label17.TabIndex = 16
        Me.Label17.Text = "Grandeza Medida:"
        '
        'txtTipoFase
        '
        Me.txtTipoFase.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTipoFase.Location = New System.Drawing.Point(585, 51)
        Me.txtTipoFase.Name = "txtTipoFase"
        Me.txtTipoFase.ReadOnly = True
        Me.txtTipoFase.Size = New System.Drawing.Size(250, 23)
        Me.txtTipoFase.TabIndex = 15
        Me.txtTipoFase.TabStop = False
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(503, 54)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(75, 15)
        Me.Label14.TabIndex = 14
        Me.Label14.Text = "Tipo de Fase:"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(304, 53)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(87, 15)
        Me.Label15.TabIndex = 12
        Me.Label15.Text = "Transformador:"
        '
        'txtTipoMedidor
        '
        Me.txtTipoMedidor.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTipoMedidor.Location = New System.Drawing.Point(126, 51)
        Me.txtTipoMedidor.Name = "txtTipoMedidor"
        Me.txtTipoMedidor.ReadOnly = True
        Me.txtTipoMedidor.Size = New System.Drawing.Size(173, 23)
        Me.txtTipoMedidor.TabIndex = 11
        Me.txtTipoMedidor.TabStop = False
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(21, 54)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(98, 15)
        Me.Label16.TabIndex = 10
        Me.Label16.Text = "Tipo do Medidor:"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(585, 26)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(93, 15)
        Me.Label12.TabIndex = 8
        Me.Label12.Text = "Fase de Ligação:"
        '
        'txtModelo
        '
        Me.txtModelo.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtModelo.Location = New System.Drawing.Point(478, 22)
        Me.txtModelo.Name = "txtModelo"
        Me.txtModelo.ReadOnly = True
        Me.txtModelo.Size = New System.Drawing.Size(101, 23)
        Me.txtModelo.TabIndex = 7
        Me.txtModelo.TabStop = False
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(421, 25)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(51, 15)
        Me.Label11.TabIndex = 6
        Me.Label11.Text = "Modelo:"
        '
        'txtNumeroMedidor
        '
        Me.txtNumeroMedidor.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNumeroMedidor.Location = New System.Drawing.Point(305, 22)
        Me.txtNumeroMedidor.Name = "txtNumeroMedidor"
        Me.txtNumeroMedidor.ReadOnly = True
        Me.txtNumeroMedidor.Size = New System.Drawing.Size(100, 23)
        Me.txtNumeroMedidor.TabIndex = 5
        Me.txtNumeroMedidor.TabStop = False
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(245, 25)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(54, 15)
        Me.Label10.TabIndex = 4
        Me.Label10.Text = "Número:"
        '
        'btLimparMedidor
        '
        Me.btLimparMedidor.Image = CType(resources.GetObject("btLimparMedidor.Image"), System.Drawing.Image)
        Me.btLimparMedidor.Location = New System.Drawing.Point(205, 21)
        Me.btLimparMedidor.Name = "btLimparMedidor"
        Me.btLimparMedidor.Size = New System.Drawing.Size(24, 25)
        Me.btLimparMedidor.TabIndex = 3
        Me.btLimparMedidor.UseVisualStyleBackColor = True
        '
        'txtCodigoMedidor
        '
        Me.txtCodigoMedidor.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodigoMedidor.Location = New System.Drawing.Point(126, 22)
        Me.txtCodigoMedidor.Name = "txtCodigoMedidor"
        Me.txtCodigoMedidor.Size = New System.Drawing.Size(50, 23)
        Me.txtCodigoMedidor.TabIndex = 1
        Me.txtCodigoMedidor.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'btPesquisarMedidor
        '
        Me.btPesquisarMedidor.Image = CType(resources.GetObject("btPesquisarMedidor.Image"), System.Drawing.Image)
        Me.btPesquisarMedidor.Location = New System.Drawing.Point(182, 21)
        Me.btPesquisarMedidor.Name = "btPesquisarMedidor"
        Me.btPesquisarMedidor.Size = New System.Drawing.Size(24, 25)
        Me.btPesquisarMedidor.TabIndex = 2
        Me.btPesquisarMedidor.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(71, 25)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(49, 15)
        Me.Label9.TabIndex = 0
        Me.Label9.Text = "Código:"
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.GroupBox3)
        Me.TabPage4.Location = New System.Drawing.Point(4, 24)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(865, 183)
        Me.TabPage4.TabIndex = 1
        Me.TabPage4.Text = "Ramal"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label34)
        Me.GroupBox3.Controls.Add(Me.lvRamalAgrupado)
        Me.GroupBox3.Controls.Add(Me.btPesqRamalAgrupado)
        Me.GroupBox3.Controls.Add(Me.btNovoRamal)
        Me.GroupBox3.Controls.Add(Me.txtTipoLigacaoRamal)
        Me.GroupBox3.Controls.Add(Me.txtFaseLigacaoRamal)
        Me.GroupBox3.Controls.Add(Me.txtFormacaoRamal)
        Me.GroupBox3.Controls.Add(Me.Label29)
        Me.GroupBox3.Controls.Add(Me.txtDescricaoAlmoxRamal)
        Me.GroupBox3.Controls.Add(Me.txtCodigoAlmoxRamal)
        Me.GroupBox3.Controls.Add(Me.Label30)
        Me.GroupBox3.Controls.Add(Me.Label31)
        Me.GroupBox3.Controls.Add(Me.Label32)
        Me.GroupBox3.Controls.Add(Me.Label33)
        Me.GroupBox3.Controls.Add(Me.btLimparRamal)
        Me.GroupBox3.Controls.Add(Me.txtCodigoRamal)
        Me.GroupBox3.Controls.Add(Me.btPesqRamal)
        Me.GroupBox3.Controls.Add(Me.Label28)
        Me.GroupBox3.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(853, 171)
        Me.GroupBox3.TabIndex = 0
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Informações do Ramal Instalado"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(264, 54)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(84, 15)
        Me.Label34.TabIndex = 43
        Me.Label34.Text = "Agrupamento:"
        '
        'lvRamalAgrupado
        '
        Me.lvRamalAgrupado.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.Código, Me.ColumnHeader1})
        Me.lvRamalAgrupado.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvRamalAgrupado.FullRowSelect = True
        Me.lvRamalAgrupado.HideSelection = False
        Me.lvRamalAgrupado.Location = New System.Drawing.Point(354, 51)
        Me.lvRamalAgrupado.MultiSelect = False
        Me.lvRamalAgrupado.Name = "lvRamalAgrupado"
        Me.lvRamalAgrupado.Size = New System.Drawing.Size(481, 114)
        Me.lvRamalAgrupado.TabIndex = 42
        Me.lvRamalAgrupado.UseCompatibleStateImageBehavior = False
        Me.lvRamalAgrupado.View = System.Windows.Forms.View.Details
        '
        'Código
        '
        Me.Código.Text = "Código"
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Nome"
        Me.ColumnHeader1.Width = 400
        '
        'btPesqRamalAgrupado
        '
        Me.btPesqRamalAgrupado.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btPesqRamalAgrupado.Image = My.Resources.Resources.users
        Me.btPesqRamalAgrupado.Location = New System.Drawing.Point(222, 21)
        Me.btPesqRamalAgrupado.Name = "btPesqRamalAgrupado"
        Me.btPesqRamalAgrupado.Size = New System.Drawing.Size(24, 25)
        Me.btPesqRamalAgrupado.TabIndex = 41
        Me.btPesqRamalAgrupado.UseVisualStyleBackColor = True
        '
        'btNovoRamal
        '
        Me.btNovoRamal.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btNovoRamal.Image = My.Resources.Resources.add1
        Me.btNovoRamal.Location = New System.Drawing.Point(176, 21)
        Me.btNovoRamal.Name = "btNovoRamal"
        Me.btNovoRamal.Size = New System.Drawing.Size(24, 25)
        Me.btNovoRamal.TabIndex = 6
        Me.btNovoRamal.UseVisualStyleBackColor = True
        '
        'txtTipoLigacaoRamal
        '
        Me.txtTipoLigacaoRamal.AccessibleDescription = "Código Almox"
        Me.txtTipoLigacaoRamal.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTipoLigacaoRamal.Location = New System.Drawing.Point(686, 22)
        Me.txtTipoLigacaoRamal.Name = "txtTipoLigacaoRamal"
        Me.txtTipoLigacaoRamal.ReadOnly = True
        Me.txtTipoLigacaoRamal.Size = New System.Drawing.Size(149, 23)
        Me.txtTipoLigacaoRamal.TabIndex = 39
        Me.txtTipoLigacaoRamal.TabStop = False
        '
        'txtFaseLigacaoRamal
        '
        Me.txtFaseLigacaoRamal.AccessibleDescription = ""
        Me.txtFaseLigacaoRamal.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFaseLigacaoRamal.Location = New System.Drawing.Point(426, 22)
        Me.txtFaseLigacaoRamal.Name = "txtFaseLigacaoRamal"
        Me.txtFaseLigacaoRamal.ReadOnly = True
        Me.txtFaseLigacaoRamal.Size = New System.Drawing.Size(154, 23)
        Me.txtFaseLigacaoRamal.TabIndex = 38
        Me.txtFaseLigacaoRamal.TabStop = False
        '
        'txtFormacaoRamal
        '
        Me.txtFormacaoRamal.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFormacaoRamal.Location = New System.Drawing.Point(126, 80)
        Me.txtFormacaoRamal.Name = "txtFormacaoRamal"
        Me.txtFormacaoRamal.ReadOnly = True
        Me.txtFormacaoRamal.Size = New System.Drawing.Size(222, 23)
        Me.txtFormacaoRamal.TabIndex = 37
        Me.txtFormacaoRamal.TabStop = False
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(57, 83)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(63, 15)
        Me.Label29.TabIndex = 36
        Me.Label29.Text = "Formação:"
        '
        'txtDescricaoAlmoxRamal
        '
        Me.txtDescricaoAlmoxRamal.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescricaoAlmoxRamal.Location = New System.Drawing.Point(126, 109)
        Me.txtDescricaoAlmoxRamal.Multiline = True
        Me.txtDescricaoAlmoxRamal.Name = "txtDescricaoAlmoxRamal"
        Me.txtDescricaoAlmoxRamal.ReadOnly = True
        Me.txtDescricaoAlmoxRamal.Size = New System.Drawing.Size(222, 56)
        Me.txtDescricaoAlmoxRamal.TabIndex = 35
        Me.txtDescricaoAlmoxRamal.TabStop = False
        '
        'txtCodigoAlmoxRamal
        '
        Me.txtCodigoAlmoxRamal.AccessibleDescription = "Código Almox"
        Me.txtCodigoAlmoxRamal.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodigoAlmoxRamal.Location = New System.Drawing.Point(126, 51)
        Me.txtCodigoAlmoxRamal.Name = "txtCodigoAlmoxRamal"
        Me.txtCodigoAlmoxRamal.ReadOnly = True
        Me.txtCodigoAlmoxRamal.Size = New System.Drawing.Size(50, 23)
        Me.txtCodigoAlmoxRamal.TabIndex = 33
        Me.txtCodigoAlmoxRamal.TabStop = False
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(586, 25)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(93, 15)
        Me.Label30.TabIndex = 29
        Me.Label30.Text = "Tipo de Ligação:"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.Location = New System.Drawing.Point(59, 112)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(61, 15)
        Me.Label31.TabIndex = 34
        Me.Label31.Text = "Descrição:"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(327, 25)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(93, 15)
        Me.Label32.TabIndex = 24
        Me.Label32.Text = "Fase de Ligação:"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.Location = New System.Drawing.Point(34, 54)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(87, 15)
        Me.Label33.TabIndex = 32
        Me.Label33.Text = "Código Almox:"
        '
        'btLimparRamal
        '
        Me.btLimparRamal.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btLimparRamal.Image = CType(resources.GetObject("btLimparRamal.Image"), System.Drawing.Image)
        Me.btLimparRamal.Location = New System.Drawing.Point(245, 21)
        Me.btLimparRamal.Name = "btLimparRamal"
        Me.btLimparRamal.Size = New System.Drawing.Size(24, 25)
        Me.btLimparRamal.TabIndex = 7
        Me.btLimparRamal.UseVisualStyleBackColor = True
        '
        'txtCodigoRamal
        '
        Me.txtCodigoRamal.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodigoRamal.Location = New System.Drawing.Point(126, 22)
        Me.txtCodigoRamal.Name = "txtCodigoRamal"
        Me.txtCodigoRamal.Size = New System.Drawing.Size(50, 23)
        Me.txtCodigoRamal.TabIndex = 5
        Me.txtCodigoRamal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'btPesqRamal
        '
        Me.btPesqRamal.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btPesqRamal.Image = CType(resources.GetObject("btPesqRamal.Image"), System.Drawing.Image)
        Me.btPesqRamal.Location = New System.Drawing.Point(199, 21)
        Me.btPesqRamal.Name = "btPesqRamal"
        Me.btPesqRamal.Size = New System.Drawing.Size(24, 25)
        Me.btPesqRamal.TabIndex = 6
        Me.btPesqRamal.UseVisualStyleBackColor = True
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(71, 25)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(49, 15)
        Me.Label28.TabIndex = 4
        Me.Label28.Text = "Código:"
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.lvVistorias)
        Me.TabPage5.Location = New System.Drawing.Point(4, 24)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage5.Size = New System.Drawing.Size(865, 183)
        Me.TabPage5.TabIndex = 2
        Me.TabPage5.Text = "Vistorias"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'lvVistorias
        '
        Me.lvVistorias.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.chdEstado, Me.chdSubEstado, Me.chdProtocolo, Me.chdSubProtocolo, Me.chdSolicitacao, Me.chdConclusao, Me.chdReprovacao, Me.chdMotivoReprovacao, Me.chdCancelamento, Me.chdMotivoCancelamento, Me.chdRegiao, Me.chdPrazo})
        Me.lvVistorias.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvVistorias.FullRowSelect = True
        Me.lvVistorias.HideSelection = False
        Me.lvVistorias.Location = New System.Drawing.Point(3, 3)
        Me.lvVistorias.MultiSelect = False
        Me.lvVistorias.Name = "lvVistorias"
        Me.lvVistorias.Size = New System.Drawing.Size(859, 177)
        Me.lvVistorias.TabIndex = 0
        Me.lvVistorias.UseCompatibleStateImageBehavior = False
        Me.lvVistorias.View = System.Windows.Forms.View.Details
        '
        'chdEstado
        '
        Me.chdEstado.Text = "Estado"
        Me.chdEstado.Width = 90
        '
        'chdSubEstado
        '
        Me.chdSubEstado.Text = "Sub-Estado"
        Me.chdSubEstado.Width = 90
        '
        'chdProtocolo
        '
        Me.chdProtocolo.Text = "Protocolo"
        Me.chdProtocolo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.chdProtocolo.Width = 100
        '
        'chdSubProtocolo
        '
        Me.chdSubProtocolo.Text = "Sub"
        Me.chdSubProtocolo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.chdSubProtocolo.Width = 35
        '
        'chdSolicitacao
        '
        Me.chdSolicitacao.Text = "Solicitação"
        Me.chdSolicitacao.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.chdSolicitacao.Width = 115
        '
        'chdConclusao
        '
        Me.chdConclusao.Text = "Conclusão"
        Me.chdConclusao.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.chdConclusao.Width = 115
        '
        'chdReprovacao
        '
        Me.chdReprovacao.Text = "Reprovação"
        Me.chdReprovacao.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.chdReprovacao.Width = 115
        '
        'chdMotivoReprovacao
        '
        Me.chdMotivoReprovacao.Text = "Motivo Reprovação"
        Me.chdMotivoReprovacao.Width = 200
        '
        'chdCancelamento
        '
        Me.chdCancelamento.Text = "Cancelamento"
        Me.chdCancelamento.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.chdCancelamento.Width = 115
        '
        'chdMotivoCancelamento
        '
        Me.chdMotivoCancelamento.Text = "Motivo Cancelamento"
        Me.chdMotivoCancelamento.Width = 200
        '
        'chdRegiao
        '
        Me.chdRegiao.Text = "TI"
        Me.chdRegiao.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.chdRegiao.Width = 30
        '
        'chdPrazo
        '
        Me.chdPrazo.Text = "Prazo"
        Me.chdPrazo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.chdPrazo.Width = 45
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.txtMotivoReprova)
        Me.GroupBox4.Controls.Add(Me.Label38)
        Me.GroupBox4.Controls.Add(Me.txtJustificativa)
        Me.GroupBox4.Controls.Add(Me.Label35)
        Me.GroupBox4.Controls.Add(Me.dtpConclusao)
        Me.GroupBox4.Controls.Add(Me.Label36)
        Me.GroupBox4.Controls.Add(Me.txtOBS)
        Me.GroupBox4.Controls.Add(Me.Label37)
        Me.GroupBox4.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.Location = New System.Drawing.Point(12, 474)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Padding = New System.Windows.Forms.Padding(15, 3, 15, 7)
        Me.GroupBox4.Size = New System.Drawing.Size(873, 130)
        Me.GroupBox4.TabIndex = 5
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Detalhes da Conclusão"
        '
        'txtMotivoReprova
        '
        Me.txtMotivoReprova.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtMotivoReprova.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMotivoReprova.Location = New System.Drawing.Point(192, 81)
        Me.txtMotivoReprova.Multiline = True
        Me.txtMotivoReprova.Name = "txtMotivoReprova"
        Me.txtMotivoReprova.Size = New System.Drawing.Size(677, 40)
        Me.txtMotivoReprova.TabIndex = 7
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.Location = New System.Drawing.Point(11, 97)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(177, 15)
        Me.Label38.TabIndex = 6
        Me.Label38.Text = "Texto do Motivo da Reprovação:"
        '
        'txtJustificativa
        '
        Me.txtJustificativa.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtJustificativa.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtJustificativa.Location = New System.Drawing.Point(535, 25)
        Me.txtJustificativa.Multiline = True
        Me.txtJustificativa.Name = "txtJustificativa"
        Me.txtJustificativa.Size = New System.Drawing.Size(334, 55)
        Me.txtJustificativa.TabIndex = 5
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.Location = New System.Drawing.Point(535, 10)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(71, 15)
        Me.Label35.TabIndex = 4
        Me.Label35.Text = "Justificativa:"
        '
        'dtpConclusao
        '
        Me.dtpConclusao.CustomFormat = "dd/MM/yyyy HH:mm:ss"
        Me.dtpConclusao.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpConclusao.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpConclusao.Location = New System.Drawing.Point(11, 46)
        Me.dtpConclusao.Name = "dtpConclusao"
        Me.dtpConclusao.Size = New System.Drawing.Size(140, 23)
        Me.dtpConclusao.TabIndex = 1
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.Location = New System.Drawing.Point(11, 28)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(34, 15)
        Me.Label36.TabIndex = 0
        Me.Label36.Text = "Data:"
        '
        'txtOBS
        '
        Me.txtOBS.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtOBS.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOBS.Location = New System.Drawing.Point(192, 25)
        Me.txtOBS.Multiline = True
        Me.txtOBS.Name = "txtOBS"
        Me.txtOBS.Size = New System.Drawing.Size(334, 55)
        Me.txtOBS.TabIndex = 3
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.Location = New System.Drawing.Point(192, 10)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(72, 15)
        Me.Label37.TabIndex = 2
        Me.Label37.Text = "Observação:"
        '
        'Label68
        '
        Me.Label68.AutoSize = True
        Me.Label68.Enabled = False
        Me.Label68.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label68.Location = New System.Drawing.Point(105, 25)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(64, 15)
        Me.Label68.TabIndex = 2
        Me.Label68.Text = "Sequência:"
        '
        'Label67
        '
        Me.Label67.AutoSize = True
        Me.Label67.Enabled = False
        Me.Label67.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label67.Location = New System.Drawing.Point(9, 25)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(34, 15)
        Me.Label67.TabIndex = 0
        Me.Label67.Text = "Rota:"
        '
        'txtRota
        '
        Me.txtRota.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRota.Location = New System.Drawing.Point(49, 22)
        Me.txtRota.Name = "txtRota"
        Me.txtRota.Size = New System.Drawing.Size(50, 23)
        Me.txtRota.TabIndex = 1
        '
        'txtSequencia
        '
        Me.txtSequencia.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSequencia.Location = New System.Drawing.Point(175, 22)
        Me.txtSequencia.Name = "txtSequencia"
        Me.txtSequencia.Size = New System.Drawing.Size(50, 23)
        Me.txtSequencia.TabIndex = 3
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.btPesqZLC)
        Me.GroupBox5.Controls.Add(Me.txtConta)
        Me.GroupBox5.Controls.Add(Me.txtLivro)
        Me.GroupBox5.Controls.Add(Me.txtZona)
        Me.GroupBox5.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox5.Location = New System.Drawing.Point(12, 422)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Padding = New System.Windows.Forms.Padding(15, 3, 15, 7)
        Me.GroupBox5.Size = New System.Drawing.Size(167, 55)
        Me.GroupBox5.TabIndex = 1
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Zona, Livro e Conta"
        '
        'btPesqZLC
        '
        Me.btPesqZLC.Enabled = False
        Me.btPesqZLC.Image = CType(resources.GetObject("btPesqZLC.Image"), System.Drawing.Image)
        Me.btPesqZLC.Location = New System.Drawing.Point(134, 21)
        Me.btPesqZLC.Name = "btPesqZLC"
        Me.btPesqZLC.Size = New System.Drawing.Size(24, 25)
        Me.btPesqZLC.TabIndex = 3
        Me.btPesqZLC.UseVisualStyleBackColor = True
        '
        'txtConta
        '
        Me.txtConta.Enabled = False
        Me.txtConta.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtConta.Location = New System.Drawing.Point(78, 22)
        Me.txtConta.MaxLength = 6
        Me.txtConta.Name = "txtConta"
        Me.txtConta.Size = New System.Drawing.Size(50, 23)
        Me.txtConta.TabIndex = 2
        '
        'txtLivro
        '
        Me.txtLivro.Enabled = False
        Me.txtLivro.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLivro.Location = New System.Drawing.Point(47, 22)
        Me.txtLivro.MaxLength = 2
        Me.txtLivro.Name = "txtLivro"
        Me.txtLivro.Size = New System.Drawing.Size(25, 23)
        Me.txtLivro.TabIndex = 1
        '
        'txtZona
        '
        Me.txtZona.Enabled = False
        Me.txtZona.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtZona.Location = New System.Drawing.Point(11, 22)
        Me.txtZona.MaxLength = 3
        Me.txtZona.Name = "txtZona"
        Me.txtZona.Size = New System.Drawing.Size(30, 23)
        Me.txtZona.TabIndex = 0
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.txtRota)
        Me.GroupBox6.Controls.Add(Me.Label67)
        Me.GroupBox6.Controls.Add(Me.txtSequencia)
        Me.GroupBox6.Controls.Add(Me.Label68)
        Me.GroupBox6.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox6.Location = New System.Drawing.Point(185, 422)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Padding = New System.Windows.Forms.Padding(15, 3, 15, 7)
        Me.GroupBox6.Size = New System.Drawing.Size(234, 55)
        Me.GroupBox6.TabIndex = 2
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Rota e Sequência"
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.cmbTensao)
        Me.GroupBox7.Controls.Add(Me.cmbFase)
        Me.GroupBox7.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox7.Location = New System.Drawing.Point(426, 422)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Padding = New System.Windows.Forms.Padding(15, 3, 15, 7)
        Me.GroupBox7.Size = New System.Drawing.Size(226, 55)
        Me.GroupBox7.TabIndex = 3
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Fase/Tensão UC"
        '
        'cmbTensao
        '
        Me.cmbTensao.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTensao.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbTensao.FormattingEnabled = True
        Me.cmbTensao.Location = New System.Drawing.Point(118, 22)
        Me.cmbTensao.Name = "cmbTensao"
        Me.cmbTensao.Size = New System.Drawing.Size(100, 23)
        Me.cmbTensao.TabIndex = 1
        '
        'cmbFase
        '
        Me.cmbFase.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFase.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbFase.FormattingEnabled = True
        Me.cmbFase.Items.AddRange(New Object() {"Monofásico", "Bifásico", "Trifásico"})
        Me.cmbFase.Location = New System.Drawing.Point(12, 22)
        Me.cmbFase.Name = "cmbFase"
        Me.cmbFase.Size = New System.Drawing.Size(100, 23)
        Me.cmbFase.TabIndex = 0
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.Txt_Noy)
        Me.GroupBox8.Controls.Add(Me.Txt_Nox)
        Me.GroupBox8.Location = New System.Drawing.Point(658, 422)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(227, 55)
        Me.GroupBox8.TabIndex = 4
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "Coordenadas X / Y"
        '
        'Txt_Noy
        '
        Me.Txt_Noy.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Noy.Location = New System.Drawing.Point(116, 22)
        Me.Txt_Noy.MaxLength = 20
        Me.Txt_Noy.Name = "Txt_Noy"
        Me.Txt_Noy.Size = New System.Drawing.Size(102, 23)
        Me.Txt_Noy.TabIndex = 1
        Me.Txt_Noy.Text = "0,000"
        Me.Txt_Noy.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Txt_Nox
        '
        Me.Txt_Nox.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Nox.Location = New System.Drawing.Point(6, 22)
        Me.Txt_Nox.MaxLength = 20
        Me.Txt_Nox.Name = "Txt_Nox"
        Me.Txt_Nox.Size = New System.Drawing.Size(102, 23)
        Me.Txt_Nox.TabIndex = 0
        Me.Txt_Nox.Text = "0,000"
        Me.Txt_Nox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'frmOrdemServicoConclusaoNovaLigacao
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(897, 607)
        Me.Controls.Add(Me.GroupBox8)
        Me.Controls.Add(Me.GroupBox7)
        Me.Controls.Add(Me.GroupBox6)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.TabControl2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "frmOrdemServicoConclusaoNovaLigacao"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Conclusão de Ordem de Serviço de Nova Ligação"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.TabControl2.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.TabPage5.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class

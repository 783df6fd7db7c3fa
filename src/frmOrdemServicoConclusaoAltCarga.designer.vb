Partial Class frmOrdemServicoConclusaoAltCarga
    Inherits System.Windows.Forms.Form

    'NOTE: a seguinte rotina é exigida pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmOrdemServicoConclusaoAltCarga))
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
        Me.grpMedidor = New System.Windows.Forms.GroupBox()
        Me.txtDescricao_Tipo_Fase = New System.Windows.Forms.TextBox()
        Me.txtNrDigitos = New System.Windows.Forms.TextBox()
        Me.txtModelo = New System.Windows.Forms.TextBox()
        Me.cmbTipoPadraoMedicao = New System.Windows.Forms.ComboBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.cmbDisjuntor = New System.Windows.Forms.ComboBox()
        Me.txtCodigoTransformador = New System.Windows.Forms.TextBox()
        Me.txtConstante = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtCorrente = New System.Windows.Forms.TextBox()
        Me.txtTensao = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.chkFaseN = New System.Windows.Forms.CheckBox()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.btLimparMedidor = New System.Windows.Forms.Button()
        Me.chkFaseC = New System.Windows.Forms.CheckBox()
        Me.btPesqMedidor = New System.Windows.Forms.Button()
        Me.chkFaseB = New System.Windows.Forms.CheckBox()
        Me.txtCodigoMedidor = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.chkFaseA = New System.Windows.Forms.CheckBox()
        Me.txtTipoMedidor = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.txtNrPatrimonial = New System.Windows.Forms.TextBox()
        Me.txtLacreMedidor = New System.Windows.Forms.TextBox()
        Me.txtOutrosLacres = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.txtLacreCaixa = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.txtMarca = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.txtMedidorLeitura = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.txtNrMedidor = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.chkTrocaMedidor = New System.Windows.Forms.CheckBox()
        Me.Goup01 = New System.Windows.Forms.GroupBox()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.cmbTensaoUC = New System.Windows.Forms.ComboBox()
        Me.cmbFaseUC = New System.Windows.Forms.ComboBox()
        Me.txtUltimaLeitura = New System.Windows.Forms.TextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.txtJustificativa = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.dtpConclusao = New System.Windows.Forms.DateTimePicker()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.txtOBS = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.grpRamal = New System.Windows.Forms.GroupBox()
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
        Me.Label35 = New System.Windows.Forms.Label()
        Me.chkRetiradaRamal = New System.Windows.Forms.CheckBox()
        Me.txtDescricao_Transformador = New System.Windows.Forms.TextBox()
        Me.txtUC_Tipo_Fase = New System.Windows.Forms.TextBox()
        Me.txtUC_Tensao = New System.Windows.Forms.TextBox()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.ToolStrip1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.grpMedidor.SuspendLayout()
        Me.Goup01.SuspendLayout()
        Me.grpRamal.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btConcluir, Me.btReprovar, Me.ToolStripSeparator1, Me.btFechar})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(976, 54)
        Me.ToolStrip1.TabIndex = 0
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
        Me.GroupBox1.Controls.Add(Me.txtUC_Tensao)
        Me.GroupBox1.Controls.Add(Me.txtUC_Tipo_Fase)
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
        Me.GroupBox1.Controls.Add(Me.Label42)
        Me.GroupBox1.Controls.Add(Me.Label41)
        Me.GroupBox1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(12, 57)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(955, 138)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Dados da Ordem de Serviço"
        '
        'txtCodigoComercial
        '
        Me.txtCodigoComercial.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodigoComercial.Location = New System.Drawing.Point(515, 22)
        Me.txtCodigoComercial.Name = "txtCodigoComercial"
        Me.txtCodigoComercial.ReadOnly = True
        Me.txtCodigoComercial.Size = New System.Drawing.Size(70, 23)
        Me.txtCodigoComercial.TabIndex = 6
        Me.txtCodigoComercial.TabStop = False
        '
        'txtDataVencto
        '
        Me.txtDataVencto.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDataVencto.Location = New System.Drawing.Point(838, 109)
        Me.txtDataVencto.Name = "txtDataVencto"
        Me.txtDataVencto.ReadOnly = True
        Me.txtDataVencto.Size = New System.Drawing.Size(111, 23)
        Me.txtDataVencto.TabIndex = 25
        Me.txtDataVencto.TabStop = False
        Me.txtDataVencto.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(789, 112)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(46, 15)
        Me.Label13.TabIndex = 24
        Me.Label13.Text = "Vencto:"
        '
        'txtHistorico
        '
        Me.txtHistorico.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHistorico.Location = New System.Drawing.Point(80, 109)
        Me.txtHistorico.Name = "txtHistorico"
        Me.txtHistorico.ReadOnly = True
        Me.txtHistorico.Size = New System.Drawing.Size(591, 23)
        Me.txtHistorico.TabIndex = 22
        Me.txtHistorico.TabStop = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(16, 112)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(58, 15)
        Me.Label8.TabIndex = 21
        Me.Label8.Text = "Histórico:"
        '
        'txtPrazo
        '
        Me.txtPrazo.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPrazo.Location = New System.Drawing.Point(914, 80)
        Me.txtPrazo.Name = "txtPrazo"
        Me.txtPrazo.ReadOnly = True
        Me.txtPrazo.Size = New System.Drawing.Size(35, 23)
        Me.txtPrazo.TabIndex = 20
        Me.txtPrazo.TabStop = False
        Me.txtPrazo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(869, 83)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(39, 15)
        Me.Label7.TabIndex = 19
        Me.Label7.Text = "Prazo:"
        '
        'txtTI
        '
        Me.txtTI.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTI.Location = New System.Drawing.Point(838, 80)
        Me.txtTI.Name = "txtTI"
        Me.txtTI.ReadOnly = True
        Me.txtTI.Size = New System.Drawing.Size(25, 23)
        Me.txtTI.TabIndex = 18
        Me.txtTI.TabStop = False
        Me.txtTI.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(789, 83)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(46, 15)
        Me.Label6.TabIndex = 17
        Me.Label6.Text = "Região:"
        '
        'txtDescricaoVar
        '
        Me.txtDescricaoVar.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescricaoVar.Location = New System.Drawing.Point(136, 80)
        Me.txtDescricaoVar.Name = "txtDescricaoVar"
        Me.txtDescricaoVar.ReadOnly = True
        Me.txtDescricaoVar.Size = New System.Drawing.Size(535, 23)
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
        Me.txtCodigoVar.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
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
        Me.txtMotivo.Location = New System.Drawing.Point(515, 51)
        Me.txtMotivo.Name = "txtMotivo"
        Me.txtMotivo.ReadOnly = True
        Me.txtMotivo.Size = New System.Drawing.Size(434, 23)
        Me.txtMotivo.TabIndex = 11
        Me.txtMotivo.TabStop = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(468, 54)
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
        Me.txtNomeSolicitante.Size = New System.Drawing.Size(365, 23)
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
        Me.txtDescrCodComercial.Location = New System.Drawing.Point(591, 22)
        Me.txtDescrCodComercial.Name = "txtDescrCodComercial"
        Me.txtDescrCodComercial.ReadOnly = True
        Me.txtDescrCodComercial.Size = New System.Drawing.Size(358, 23)
        Me.txtDescrCodComercial.TabIndex = 7
        Me.txtDescrCodComercial.TabStop = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(447, 25)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(69, 15)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Class.Com.:"
        '
        'txtDataSolicitacao
        '
        Me.txtDataSolicitacao.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDataSolicitacao.Location = New System.Drawing.Point(315, 22)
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
        Me.Label2.Location = New System.Drawing.Point(237, 25)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(72, 15)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Data de Sol.:"
        '
        'txtSubCodigo
        '
        Me.txtSubCodigo.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSubCodigo.Location = New System.Drawing.Point(196, 22)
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
        Me.txtCodigo.Size = New System.Drawing.Size(110, 23)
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
        'grpMedidor
        '
        Me.grpMedidor.Controls.Add(Me.txtDescricao_Transformador)
        Me.grpMedidor.Controls.Add(Me.txtDescricao_Tipo_Fase)
        Me.grpMedidor.Controls.Add(Me.txtNrDigitos)
        Me.grpMedidor.Controls.Add(Me.txtModelo)
        Me.grpMedidor.Controls.Add(Me.cmbTipoPadraoMedicao)
        Me.grpMedidor.Controls.Add(Me.Label37)
        Me.grpMedidor.Controls.Add(Me.cmbDisjuntor)
        Me.grpMedidor.Controls.Add(Me.txtCodigoTransformador)
        Me.grpMedidor.Controls.Add(Me.txtConstante)
        Me.grpMedidor.Controls.Add(Me.txtCorrente)
        Me.grpMedidor.Controls.Add(Me.txtTensao)
        Me.grpMedidor.Controls.Add(Me.chkFaseN)
        Me.grpMedidor.Controls.Add(Me.Label38)
        Me.grpMedidor.Controls.Add(Me.btLimparMedidor)
        Me.grpMedidor.Controls.Add(Me.chkFaseC)
        Me.grpMedidor.Controls.Add(Me.btPesqMedidor)
        Me.grpMedidor.Controls.Add(Me.chkFaseB)
        Me.grpMedidor.Controls.Add(Me.txtCodigoMedidor)
        Me.grpMedidor.Controls.Add(Me.Label21)
        Me.grpMedidor.Controls.Add(Me.chkFaseA)
        Me.grpMedidor.Controls.Add(Me.txtTipoMedidor)
        Me.grpMedidor.Controls.Add(Me.Label20)
        Me.grpMedidor.Controls.Add(Me.Label27)
        Me.grpMedidor.Controls.Add(Me.txtNrPatrimonial)
        Me.grpMedidor.Controls.Add(Me.txtLacreMedidor)
        Me.grpMedidor.Controls.Add(Me.txtOutrosLacres)
        Me.grpMedidor.Controls.Add(Me.txtLacreCaixa)
        Me.grpMedidor.Controls.Add(Me.txtMarca)
        Me.grpMedidor.Controls.Add(Me.txtMedidorLeitura)
        Me.grpMedidor.Controls.Add(Me.txtNrMedidor)
        Me.grpMedidor.Controls.Add(Me.Label18)
        Me.grpMedidor.Controls.Add(Me.Label12)
        Me.grpMedidor.Controls.Add(Me.Label11)
        Me.grpMedidor.Controls.Add(Me.Label10)
        Me.grpMedidor.Controls.Add(Me.Label9)
        Me.grpMedidor.Controls.Add(Me.Label17)
        Me.grpMedidor.Controls.Add(Me.Label23)
        Me.grpMedidor.Controls.Add(Me.Label22)
        Me.grpMedidor.Controls.Add(Me.Label19)
        Me.grpMedidor.Controls.Add(Me.Label14)
        Me.grpMedidor.Controls.Add(Me.Label16)
        Me.grpMedidor.Controls.Add(Me.Label15)
        Me.grpMedidor.Controls.Add(Me.Label36)
        Me.grpMedidor.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpMedidor.Location = New System.Drawing.Point(12, 201)
        Me.grpMedidor.Name = "grpMedidor"
        Me.grpMedidor.Padding = New System.Windows.Forms.Padding(15, 3, 15, 7)
        Me.grpMedidor.Size = New System.Drawing.Size(955, 138)
        Me.grpMedidor.TabIndex = 3
        Me.grpMedidor.TabStop = False
        '
        'txtDescricao_Tipo_Fase
        '
        Me.txtDescricao_Tipo_Fase.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescricao_Tipo_Fase.Location = New System.Drawing.Point(443, 80)
        Me.txtDescricao_Tipo_Fase.Name = "txtDescricao_Tipo_Fase"
        Me.txtDescricao_Tipo_Fase.ReadOnly = True
        Me.txtDescricao_Tipo_Fase.Size = New System.Drawing.Size(205, 23)
        Me.txtDescricao_Tipo_Fase.TabIndex = 20
        Me.txtDescricao_Tipo_Fase.TabStop = False
        '
        'txtNrDigitos
        '
        Me.txtNrDigitos.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNrDigitos.Location = New System.Drawing.Point(425, 22)
        Me.txtNrDigitos.Name = "txtNrDigitos"
        Me.txtNrDigitos.ReadOnly = True
        Me.txtNrDigitos.Size = New System.Drawing.Size(20, 23)
        Me.txtNrDigitos.TabIndex = 13
        Me.txtNrDigitos.TabStop = False
        '
        'txtModelo
        '
        Me.txtModelo.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtModelo.Location = New System.Drawing.Point(479, 22)
        Me.txtModelo.Name = "txtModelo"
        Me.txtModelo.ReadOnly = True
        Me.txtModelo.Size = New System.Drawing.Size(169, 23)
        Me.txtModelo.TabIndex = 15
        Me.txtModelo.TabStop = False
        '
        'cmbTipoPadraoMedicao
        '
        Me.cmbTipoPadraoMedicao.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTipoPadraoMedicao.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbTipoPadraoMedicao.FormattingEnabled = True
        Me.cmbTipoPadraoMedicao.Location = New System.Drawing.Point(80, 109)
        Me.cmbTipoPadraoMedicao.Name = "cmbTipoPadraoMedicao"
        Me.cmbTipoPadraoMedicao.Size = New System.Drawing.Size(326, 23)
        Me.cmbTipoPadraoMedicao.TabIndex = 9
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.Location = New System.Drawing.Point(11, 111)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(63, 15)
        Me.Label37.TabIndex = 8
        Me.Label37.Text = "Tp.P.Med.:"
        '
        'cmbDisjuntor
        '
        Me.cmbDisjuntor.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDisjuntor.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbDisjuntor.FormattingEnabled = True
        Me.cmbDisjuntor.Location = New System.Drawing.Point(80, 80)
        Me.cmbDisjuntor.Name = "cmbDisjuntor"
        Me.cmbDisjuntor.Size = New System.Drawing.Size(102, 23)
        Me.cmbDisjuntor.TabIndex = 7
        '
        'txtCodigoTransformador
        '
        Me.txtCodigoTransformador.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodigoTransformador.Location = New System.Drawing.Point(691, 109)
        Me.txtCodigoTransformador.MaxLength = 11
        Me.txtCodigoTransformador.Name = "txtCodigoTransformador"
        Me.txtCodigoTransformador.Size = New System.Drawing.Size(46, 23)
        Me.txtCodigoTransformador.TabIndex = 28
        Me.txtCodigoTransformador.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtConstante
        '
        Me.txtConstante.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtConstante.Location = New System.Drawing.Point(691, 80)
        Me.txtConstante.Name = "txtConstante"
        Me.txtConstante.ReadOnly = True
        Me.txtConstante.Size = New System.Drawing.Size(75, 23)
        Me.txtConstante.TabIndex = 26
        Me.txtConstante.TabStop = False
        Me.txtConstante.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(649, 84)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(43, 15)
        Me.Label14.TabIndex = 25
        Me.Label14.Text = "K (fm):"
        '
        'txtCorrente
        '
        Me.txtCorrente.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCorrente.Location = New System.Drawing.Point(691, 52)
        Me.txtCorrente.Name = "txtCorrente"
        Me.txtCorrente.ReadOnly = True
        Me.txtCorrente.Size = New System.Drawing.Size(75, 23)
        Me.txtCorrente.TabIndex = 24
        Me.txtCorrente.TabStop = False
        '
        'txtTensao
        '
        Me.txtTensao.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTensao.Location = New System.Drawing.Point(691, 23)
        Me.txtTensao.Name = "txtTensao"
        Me.txtTensao.ReadOnly = True
        Me.txtTensao.Size = New System.Drawing.Size(75, 23)
        Me.txtTensao.TabIndex = 22
        Me.txtTensao.TabStop = False
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(653, 56)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(39, 15)
        Me.Label16.TabIndex = 23
        Me.Label16.Text = "In (A):"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(650, 27)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(42, 15)
        Me.Label15.TabIndex = 21
        Me.Label15.Text = "Vn (V):"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.Location = New System.Drawing.Point(655, 113)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(37, 15)
        Me.Label36.TabIndex = 27
        Me.Label36.Text = "Trafo:"
        '
        'chkFaseN
        '
        Me.chkFaseN.AutoSize = True
        Me.chkFaseN.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkFaseN.Location = New System.Drawing.Point(606, 112)
        Me.chkFaseN.Name = "chkFaseN"
        Me.chkFaseN.Size = New System.Drawing.Size(35, 19)
        Me.chkFaseN.TabIndex = 42
        Me.chkFaseN.TabStop = False
        Me.chkFaseN.Text = "N"
        Me.chkFaseN.UseVisualStyleBackColor = True
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.Location = New System.Drawing.Point(16, 84)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(58, 15)
        Me.Label38.TabIndex = 6
        Me.Label38.Text = "Disjuntor:"
        '
        'btLimparMedidor
        '
        Me.btLimparMedidor.Image = CType(resources.GetObject("btLimparMedidor.Image"), System.Drawing.Image)
        Me.btLimparMedidor.Location = New System.Drawing.Point(157, 21)
        Me.btLimparMedidor.Name = "btLimparMedidor"
        Me.btLimparMedidor.Size = New System.Drawing.Size(24, 25)
        Me.btLimparMedidor.TabIndex = 3
        Me.btLimparMedidor.UseVisualStyleBackColor = True
        '
        'chkFaseC
        '
        Me.chkFaseC.AutoSize = True
        Me.chkFaseC.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkFaseC.Location = New System.Drawing.Point(572, 112)
        Me.chkFaseC.Name = "chkFaseC"
        Me.chkFaseC.Size = New System.Drawing.Size(34, 19)
        Me.chkFaseC.TabIndex = 41
        Me.chkFaseC.TabStop = False
        Me.chkFaseC.Text = "C"
        Me.chkFaseC.UseVisualStyleBackColor = True
        '
        'btPesqMedidor
        '
        Me.btPesqMedidor.Image = CType(resources.GetObject("btPesqMedidor.Image"), System.Drawing.Image)
        Me.btPesqMedidor.Location = New System.Drawing.Point(134, 21)
        Me.btPesqMedidor.Name = "btPesqMedidor"
        Me.btPesqMedidor.Size = New System.Drawing.Size(24, 25)
        Me.btPesqMedidor.TabIndex = 2
        Me.btPesqMedidor.UseVisualStyleBackColor = True
        '
        'chkFaseB
        '
        Me.chkFaseB.AutoSize = True
        Me.chkFaseB.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkFaseB.Location = New System.Drawing.Point(539, 112)
        Me.chkFaseB.Name = "chkFaseB"
        Me.chkFaseB.Size = New System.Drawing.Size(33, 19)
        Me.chkFaseB.TabIndex = 40
        Me.chkFaseB.TabStop = False
        Me.chkFaseB.Text = "B"
        Me.chkFaseB.UseVisualStyleBackColor = True
        '
        'txtCodigoMedidor
        '
        Me.txtCodigoMedidor.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodigoMedidor.Location = New System.Drawing.Point(80, 22)
        Me.txtCodigoMedidor.MaxLength = 5
        Me.txtCodigoMedidor.Name = "txtCodigoMedidor"
        Me.txtCodigoMedidor.Size = New System.Drawing.Size(52, 23)
        Me.txtCodigoMedidor.TabIndex = 1
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(25, 25)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(49, 15)
        Me.Label21.TabIndex = 0
        Me.Label21.Text = "Código:"
        '
        'chkFaseA
        '
        Me.chkFaseA.AutoSize = True
        Me.chkFaseA.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkFaseA.Location = New System.Drawing.Point(505, 112)
        Me.chkFaseA.Name = "chkFaseA"
        Me.chkFaseA.Size = New System.Drawing.Size(34, 19)
        Me.chkFaseA.TabIndex = 39
        Me.chkFaseA.TabStop = False
        Me.chkFaseA.Text = "A"
        Me.chkFaseA.UseVisualStyleBackColor = True
        '
        'txtTipoMedidor
        '
        Me.txtTipoMedidor.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTipoMedidor.Location = New System.Drawing.Point(235, 80)
        Me.txtTipoMedidor.Name = "txtTipoMedidor"
        Me.txtTipoMedidor.ReadOnly = True
        Me.txtTipoMedidor.Size = New System.Drawing.Size(203, 23)
        Me.txtTipoMedidor.TabIndex = 19
        Me.txtTipoMedidor.TabStop = False
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(201, 84)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(34, 15)
        Me.Label20.TabIndex = 18
        Me.Label20.Text = "Tipo:"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(412, 113)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(93, 15)
        Me.Label27.TabIndex = 38
        Me.Label27.Text = "Fase de Ligação:"
        '
        'txtNrPatrimonial
        '
        Me.txtNrPatrimonial.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNrPatrimonial.Location = New System.Drawing.Point(80, 51)
        Me.txtNrPatrimonial.Name = "txtNrPatrimonial"
        Me.txtNrPatrimonial.ReadOnly = True
        Me.txtNrPatrimonial.Size = New System.Drawing.Size(101, 23)
        Me.txtNrPatrimonial.TabIndex = 5
        Me.txtNrPatrimonial.TabStop = False
        '
        'txtLacreMedidor
        '
        Me.txtLacreMedidor.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtLacreMedidor.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLacreMedidor.Location = New System.Drawing.Point(847, 22)
        Me.txtLacreMedidor.Name = "txtLacreMedidor"
        Me.txtLacreMedidor.Size = New System.Drawing.Size(102, 23)
        Me.txtLacreMedidor.TabIndex = 31
        '
        'txtOutrosLacres
        '
        Me.txtOutrosLacres.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtOutrosLacres.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOutrosLacres.Location = New System.Drawing.Point(847, 80)
        Me.txtOutrosLacres.Name = "txtOutrosLacres"
        Me.txtOutrosLacres.Size = New System.Drawing.Size(102, 23)
        Me.txtOutrosLacres.TabIndex = 35
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(767, 84)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(82, 15)
        Me.Label17.TabIndex = 34
        Me.Label17.Text = "Outros Lacres:"
        '
        'txtLacreCaixa
        '
        Me.txtLacreCaixa.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtLacreCaixa.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLacreCaixa.Location = New System.Drawing.Point(847, 51)
        Me.txtLacreCaixa.Name = "txtLacreCaixa"
        Me.txtLacreCaixa.Size = New System.Drawing.Size(102, 23)
        Me.txtLacreCaixa.TabIndex = 33
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(780, 55)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(69, 15)
        Me.Label23.TabIndex = 32
        Me.Label23.Text = "Lacre Caixa:"
        '
        'txtMarca
        '
        Me.txtMarca.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMarca.Location = New System.Drawing.Point(235, 51)
        Me.txtMarca.Name = "txtMarca"
        Me.txtMarca.ReadOnly = True
        Me.txtMarca.Size = New System.Drawing.Size(413, 23)
        Me.txtMarca.TabIndex = 17
        Me.txtMarca.TabStop = False
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(781, 26)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(68, 15)
        Me.Label22.TabIndex = 30
        Me.Label22.Text = "Lacre Med.:"
        '
        'txtMedidorLeitura
        '
        Me.txtMedidorLeitura.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMedidorLeitura.Location = New System.Drawing.Point(847, 109)
        Me.txtMedidorLeitura.Name = "txtMedidorLeitura"
        Me.txtMedidorLeitura.Size = New System.Drawing.Size(102, 23)
        Me.txtMedidorLeitura.TabIndex = 37
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(803, 113)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(46, 15)
        Me.Label19.TabIndex = 36
        Me.Label19.Text = "Leitura:"
        '
        'txtNrMedidor
        '
        Me.txtNrMedidor.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNrMedidor.Location = New System.Drawing.Point(235, 22)
        Me.txtNrMedidor.Name = "txtNrMedidor"
        Me.txtNrMedidor.ReadOnly = True
        Me.txtNrMedidor.Size = New System.Drawing.Size(171, 23)
        Me.txtNrMedidor.TabIndex = 11
        Me.txtNrMedidor.TabStop = False
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(5, 55)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(69, 15)
        Me.Label18.TabIndex = 4
        Me.Label18.Text = "Patrimônio:"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(406, 26)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(21, 15)
        Me.Label12.TabIndex = 12
        Me.Label12.Text = "D.:"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(444, 26)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(38, 15)
        Me.Label11.TabIndex = 14
        Me.Label11.Text = "Mod.:"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(192, 55)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(43, 15)
        Me.Label10.TabIndex = 16
        Me.Label10.Text = "Marca:"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(181, 26)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(54, 15)
        Me.Label9.TabIndex = 10
        Me.Label9.Text = "Número:"
        '
        'chkTrocaMedidor
        '
        Me.chkTrocaMedidor.AutoSize = True
        Me.chkTrocaMedidor.Checked = True
        Me.chkTrocaMedidor.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkTrocaMedidor.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkTrocaMedidor.Location = New System.Drawing.Point(22, 200)
        Me.chkTrocaMedidor.Name = "chkTrocaMedidor"
        Me.chkTrocaMedidor.Size = New System.Drawing.Size(264, 19)
        Me.chkTrocaMedidor.TabIndex = 2
        Me.chkTrocaMedidor.TabStop = False
        Me.chkTrocaMedidor.Text = "Medidor trocado (Dados do Novo Medidor)"
        Me.chkTrocaMedidor.UseVisualStyleBackColor = True
        '
        'Goup01
        '
        Me.Goup01.Controls.Add(Me.Label40)
        Me.Goup01.Controls.Add(Me.Label39)
        Me.Goup01.Controls.Add(Me.cmbTensaoUC)
        Me.Goup01.Controls.Add(Me.cmbFaseUC)
        Me.Goup01.Controls.Add(Me.txtUltimaLeitura)
        Me.Goup01.Controls.Add(Me.Label26)
        Me.Goup01.Controls.Add(Me.txtJustificativa)
        Me.Goup01.Controls.Add(Me.Label25)
        Me.Goup01.Controls.Add(Me.dtpConclusao)
        Me.Goup01.Controls.Add(Me.Label24)
        Me.Goup01.Controls.Add(Me.txtOBS)
        Me.Goup01.Controls.Add(Me.Label28)
        Me.Goup01.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Goup01.Location = New System.Drawing.Point(12, 495)
        Me.Goup01.Name = "Goup01"
        Me.Goup01.Size = New System.Drawing.Size(955, 174)
        Me.Goup01.TabIndex = 6
        Me.Goup01.TabStop = False
        Me.Goup01.Text = "Detalhes da Conclusão"
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.Location = New System.Drawing.Point(791, 127)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(83, 15)
        Me.Label40.TabIndex = 10
        Me.Label40.Text = "Tensão da UC:"
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.Location = New System.Drawing.Point(791, 81)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(69, 15)
        Me.Label39.TabIndex = 8
        Me.Label39.Text = "Fase da UC:"
        '
        'cmbTensaoUC
        '
        Me.cmbTensaoUC.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTensaoUC.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbTensaoUC.FormattingEnabled = True
        Me.cmbTensaoUC.Location = New System.Drawing.Point(794, 145)
        Me.cmbTensaoUC.Name = "cmbTensaoUC"
        Me.cmbTensaoUC.Size = New System.Drawing.Size(157, 23)
        Me.cmbTensaoUC.TabIndex = 11
        '
        'cmbFaseUC
        '
        Me.cmbFaseUC.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFaseUC.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbFaseUC.FormattingEnabled = True
        Me.cmbFaseUC.Items.AddRange(New Object() {"Monofásico", "Bifásico", "Trifásico"})
        Me.cmbFaseUC.Location = New System.Drawing.Point(794, 99)
        Me.cmbFaseUC.Name = "cmbFaseUC"
        Me.cmbFaseUC.Size = New System.Drawing.Size(157, 23)
        Me.cmbFaseUC.TabIndex = 9
        '
        'txtUltimaLeitura
        '
        Me.txtUltimaLeitura.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUltimaLeitura.Location = New System.Drawing.Point(878, 50)
        Me.txtUltimaLeitura.Name = "txtUltimaLeitura"
        Me.txtUltimaLeitura.Size = New System.Drawing.Size(69, 23)
        Me.txtUltimaLeitura.TabIndex = 7
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(789, 53)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(84, 15)
        Me.Label26.TabIndex = 6
        Me.Label26.Text = "Última Leitura:"
        '
        'txtJustificativa
        '
        Me.txtJustificativa.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtJustificativa.Location = New System.Drawing.Point(402, 37)
        Me.txtJustificativa.Multiline = True
        Me.txtJustificativa.Name = "txtJustificativa"
        Me.txtJustificativa.Size = New System.Drawing.Size(384, 131)
        Me.txtJustificativa.TabIndex = 3
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(399, 19)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(71, 15)
        Me.Label25.TabIndex = 2
        Me.Label25.Text = "Justificativa:"
        '
        'dtpConclusao
        '
        Me.dtpConclusao.CustomFormat = "dd/MM/yyyy HH:mm:ss"
        Me.dtpConclusao.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpConclusao.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpConclusao.Location = New System.Drawing.Point(792, 15)
        Me.dtpConclusao.Name = "dtpConclusao"
        Me.dtpConclusao.Size = New System.Drawing.Size(155, 23)
        Me.dtpConclusao.TabIndex = 5
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(749, 19)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(34, 15)
        Me.Label24.TabIndex = 4
        Me.Label24.Text = "Data:"
        '
        'txtOBS
        '
        Me.txtOBS.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOBS.Location = New System.Drawing.Point(8, 37)
        Me.txtOBS.Multiline = True
        Me.txtOBS.Name = "txtOBS"
        Me.txtOBS.Size = New System.Drawing.Size(385, 131)
        Me.txtOBS.TabIndex = 1
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(2, 19)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(72, 15)
        Me.Label28.TabIndex = 0
        Me.Label28.Text = "Observação:"
        '
        'grpRamal
        '
        Me.grpRamal.Controls.Add(Me.Label34)
        Me.grpRamal.Controls.Add(Me.lvRamalAgrupado)
        Me.grpRamal.Controls.Add(Me.btPesqRamalAgrupado)
        Me.grpRamal.Controls.Add(Me.btNovoRamal)
        Me.grpRamal.Controls.Add(Me.txtTipoLigacaoRamal)
        Me.grpRamal.Controls.Add(Me.txtFaseLigacaoRamal)
        Me.grpRamal.Controls.Add(Me.txtFormacaoRamal)
        Me.grpRamal.Controls.Add(Me.Label29)
        Me.grpRamal.Controls.Add(Me.txtDescricaoAlmoxRamal)
        Me.grpRamal.Controls.Add(Me.txtCodigoAlmoxRamal)
        Me.grpRamal.Controls.Add(Me.Label30)
        Me.grpRamal.Controls.Add(Me.Label31)
        Me.grpRamal.Controls.Add(Me.Label32)
        Me.grpRamal.Controls.Add(Me.Label33)
        Me.grpRamal.Controls.Add(Me.btLimparRamal)
        Me.grpRamal.Controls.Add(Me.txtCodigoRamal)
        Me.grpRamal.Controls.Add(Me.btPesqRamal)
        Me.grpRamal.Controls.Add(Me.Label35)
        Me.grpRamal.Enabled = False
        Me.grpRamal.Location = New System.Drawing.Point(12, 345)
        Me.grpRamal.Name = "grpRamal"
        Me.grpRamal.Size = New System.Drawing.Size(955, 144)
        Me.grpRamal.TabIndex = 5
        Me.grpRamal.TabStop = False
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(376, 57)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(84, 15)
        Me.Label34.TabIndex = 16
        Me.Label34.Text = "Agrupamento:"
        '
        'lvRamalAgrupado
        '
        Me.lvRamalAgrupado.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.Código, Me.ColumnHeader1})
        Me.lvRamalAgrupado.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvRamalAgrupado.FullRowSelect = True
        Me.lvRamalAgrupado.Location = New System.Drawing.Point(466, 52)
        Me.lvRamalAgrupado.MultiSelect = False
        Me.lvRamalAgrupado.Name = "lvRamalAgrupado"
        Me.lvRamalAgrupado.Size = New System.Drawing.Size(481, 83)
        Me.lvRamalAgrupado.TabIndex = 17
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
        Me.btPesqRamalAgrupado.Location = New System.Drawing.Point(181, 23)
        Me.btPesqRamalAgrupado.Name = "btPesqRamalAgrupado"
        Me.btPesqRamalAgrupado.Size = New System.Drawing.Size(24, 25)
        Me.btPesqRamalAgrupado.TabIndex = 4
        Me.btPesqRamalAgrupado.UseVisualStyleBackColor = True
        '
        'btNovoRamal
        '
        Me.btNovoRamal.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btNovoRamal.Image = My.Resources.Resources.add1
        Me.btNovoRamal.Location = New System.Drawing.Point(133, 23)
        Me.btNovoRamal.Name = "btNovoRamal"
        Me.btNovoRamal.Size = New System.Drawing.Size(24, 25)
        Me.btNovoRamal.TabIndex = 2
        Me.btNovoRamal.UseVisualStyleBackColor = True
        '
        'txtTipoLigacaoRamal
        '
        Me.txtTipoLigacaoRamal.AccessibleDescription = "Código Almox"
        Me.txtTipoLigacaoRamal.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTipoLigacaoRamal.Location = New System.Drawing.Point(798, 23)
        Me.txtTipoLigacaoRamal.Name = "txtTipoLigacaoRamal"
        Me.txtTipoLigacaoRamal.ReadOnly = True
        Me.txtTipoLigacaoRamal.Size = New System.Drawing.Size(149, 23)
        Me.txtTipoLigacaoRamal.TabIndex = 15
        Me.txtTipoLigacaoRamal.TabStop = False
        '
        'txtFaseLigacaoRamal
        '
        Me.txtFaseLigacaoRamal.AccessibleDescription = ""
        Me.txtFaseLigacaoRamal.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFaseLigacaoRamal.Location = New System.Drawing.Point(466, 23)
        Me.txtFaseLigacaoRamal.Name = "txtFaseLigacaoRamal"
        Me.txtFaseLigacaoRamal.ReadOnly = True
        Me.txtFaseLigacaoRamal.Size = New System.Drawing.Size(154, 23)
        Me.txtFaseLigacaoRamal.TabIndex = 13
        Me.txtFaseLigacaoRamal.TabStop = False
        '
        'txtFormacaoRamal
        '
        Me.txtFormacaoRamal.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFormacaoRamal.Location = New System.Drawing.Point(80, 83)
        Me.txtFormacaoRamal.Name = "txtFormacaoRamal"
        Me.txtFormacaoRamal.ReadOnly = True
        Me.txtFormacaoRamal.Size = New System.Drawing.Size(222, 23)
        Me.txtFormacaoRamal.TabIndex = 9
        Me.txtFormacaoRamal.TabStop = False
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(11, 86)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(63, 15)
        Me.Label29.TabIndex = 8
        Me.Label29.Text = "Formação:"
        '
        'txtDescricaoAlmoxRamal
        '
        Me.txtDescricaoAlmoxRamal.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescricaoAlmoxRamal.Location = New System.Drawing.Point(80, 112)
        Me.txtDescricaoAlmoxRamal.Multiline = True
        Me.txtDescricaoAlmoxRamal.Name = "txtDescricaoAlmoxRamal"
        Me.txtDescricaoAlmoxRamal.ReadOnly = True
        Me.txtDescricaoAlmoxRamal.Size = New System.Drawing.Size(370, 23)
        Me.txtDescricaoAlmoxRamal.TabIndex = 11
        Me.txtDescricaoAlmoxRamal.TabStop = False
        '
        'txtCodigoAlmoxRamal
        '
        Me.txtCodigoAlmoxRamal.AccessibleDescription = "Código Almox"
        Me.txtCodigoAlmoxRamal.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodigoAlmoxRamal.Location = New System.Drawing.Point(80, 54)
        Me.txtCodigoAlmoxRamal.Name = "txtCodigoAlmoxRamal"
        Me.txtCodigoAlmoxRamal.ReadOnly = True
        Me.txtCodigoAlmoxRamal.Size = New System.Drawing.Size(50, 23)
        Me.txtCodigoAlmoxRamal.TabIndex = 7
        Me.txtCodigoAlmoxRamal.TabStop = False
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(698, 26)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(94, 15)
        Me.Label30.TabIndex = 14
        Me.Label30.Text = "Tipo de Ligação:"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.Location = New System.Drawing.Point(13, 115)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(61, 15)
        Me.Label31.TabIndex = 10
        Me.Label31.Text = "Descrição:"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(367, 26)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(93, 15)
        Me.Label32.TabIndex = 12
        Me.Label32.Text = "Fase de Ligação:"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.Location = New System.Drawing.Point(2, 57)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(72, 15)
        Me.Label33.TabIndex = 6
        Me.Label33.Text = "Cód. Almox:"
        '
        'btLimparRamal
        '
        Me.btLimparRamal.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btLimparRamal.Image = CType(resources.GetObject("btLimparRamal.Image"), System.Drawing.Image)
        Me.btLimparRamal.Location = New System.Drawing.Point(205, 23)
        Me.btLimparRamal.Name = "btLimparRamal"
        Me.btLimparRamal.Size = New System.Drawing.Size(24, 25)
        Me.btLimparRamal.TabIndex = 5
        Me.btLimparRamal.UseVisualStyleBackColor = True
        '
        'txtCodigoRamal
        '
        Me.txtCodigoRamal.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodigoRamal.Location = New System.Drawing.Point(80, 25)
        Me.txtCodigoRamal.Name = "txtCodigoRamal"
        Me.txtCodigoRamal.Size = New System.Drawing.Size(50, 23)
        Me.txtCodigoRamal.TabIndex = 1
        Me.txtCodigoRamal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'btPesqRamal
        '
        Me.btPesqRamal.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btPesqRamal.Image = CType(resources.GetObject("btPesqRamal.Image"), System.Drawing.Image)
        Me.btPesqRamal.Location = New System.Drawing.Point(157, 23)
        Me.btPesqRamal.Name = "btPesqRamal"
        Me.btPesqRamal.Size = New System.Drawing.Size(24, 25)
        Me.btPesqRamal.TabIndex = 3
        Me.btPesqRamal.UseVisualStyleBackColor = True
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.Location = New System.Drawing.Point(25, 28)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(49, 15)
        Me.Label35.TabIndex = 0
        Me.Label35.Text = "Código:"
        '
        'chkRetiradaRamal
        '
        Me.chkRetiradaRamal.AutoSize = True
        Me.chkRetiradaRamal.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkRetiradaRamal.Location = New System.Drawing.Point(22, 344)
        Me.chkRetiradaRamal.Name = "chkRetiradaRamal"
        Me.chkRetiradaRamal.Size = New System.Drawing.Size(259, 19)
        Me.chkRetiradaRamal.TabIndex = 4
        Me.chkRetiradaRamal.TabStop = False
        Me.chkRetiradaRamal.Text = "Retirada de Ramal (Dados do Novo Ramal)"
        Me.chkRetiradaRamal.UseVisualStyleBackColor = True
        '
        'txtDescricao_Transformador
        '
        Me.txtDescricao_Transformador.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescricao_Transformador.Location = New System.Drawing.Point(743, 109)
        Me.txtDescricao_Transformador.Name = "txtDescricao_Transformador"
        Me.txtDescricao_Transformador.ReadOnly = True
        Me.txtDescricao_Transformador.Size = New System.Drawing.Size(57, 23)
        Me.txtDescricao_Transformador.TabIndex = 29
        Me.txtDescricao_Transformador.TabStop = False
        Me.txtDescricao_Transformador.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtUC_Tipo_Fase
        '
        Me.txtUC_Tipo_Fase.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUC_Tipo_Fase.Location = New System.Drawing.Point(716, 80)
        Me.txtUC_Tipo_Fase.Name = "txtUC_Tipo_Fase"
        Me.txtUC_Tipo_Fase.ReadOnly = True
        Me.txtUC_Tipo_Fase.Size = New System.Drawing.Size(70, 23)
        Me.txtUC_Tipo_Fase.TabIndex = 16
        Me.txtUC_Tipo_Fase.TabStop = False
        Me.txtUC_Tipo_Fase.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtUC_Tensao
        '
        Me.txtUC_Tensao.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUC_Tensao.Location = New System.Drawing.Point(716, 109)
        Me.txtUC_Tensao.Name = "txtUC_Tensao"
        Me.txtUC_Tensao.ReadOnly = True
        Me.txtUC_Tensao.Size = New System.Drawing.Size(70, 23)
        Me.txtUC_Tensao.TabIndex = 24
        Me.txtUC_Tensao.TabStop = False
        Me.txtUC_Tensao.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.Location = New System.Drawing.Point(685, 83)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(33, 15)
        Me.Label41.TabIndex = 15
        Me.Label41.Text = "Fase:"
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.Location = New System.Drawing.Point(671, 112)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(47, 15)
        Me.Label42.TabIndex = 23
        Me.Label42.Text = "Tensão:"
        '
        'frmOrdemServicoConclusaoAltCarga
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(976, 681)
        Me.Controls.Add(Me.chkRetiradaRamal)
        Me.Controls.Add(Me.grpRamal)
        Me.Controls.Add(Me.chkTrocaMedidor)
        Me.Controls.Add(Me.Goup01)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.grpMedidor)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "frmOrdemServicoConclusaoAltCarga"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Conclusão de Ordem de Serviço de Alteração de Carga - 30.08"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.grpMedidor.ResumeLayout(False)
        Me.grpMedidor.PerformLayout()
        Me.Goup01.ResumeLayout(False)
        Me.Goup01.PerformLayout()
        Me.grpRamal.ResumeLayout(False)
        Me.grpRamal.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class

Partial Class frmTestes
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.lvitens = New System.Windows.Forms.ListView()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.Button10 = New System.Windows.Forms.Button()
        Me.Button11 = New System.Windows.Forms.Button()
        Me.txtCodigoUC = New System.Windows.Forms.TextBox()
        Me.Button12 = New System.Windows.Forms.Button()
        Me.Button13 = New System.Windows.Forms.Button()
        Me.Button14 = New System.Windows.Forms.Button()
        Me.Button15 = New System.Windows.Forms.Button()
        Me.Button16 = New System.Windows.Forms.Button()
        Me.Button17 = New System.Windows.Forms.Button()
        Me.Button18 = New System.Windows.Forms.Button()
        Me.Button19 = New System.Windows.Forms.Button()
        Me.Button20 = New System.Windows.Forms.Button()
        Me.Button21 = New System.Windows.Forms.Button()
        Me.Button22 = New System.Windows.Forms.Button()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.Button23 = New System.Windows.Forms.Button()
        Me.Button24 = New System.Windows.Forms.Button()
        Me.Button25 = New System.Windows.Forms.Button()
        Me.Button26 = New System.Windows.Forms.Button()
        Me.Button27 = New System.Windows.Forms.Button()
        Me.Button28 = New System.Windows.Forms.Button()
        Me.Button29 = New System.Windows.Forms.Button()
        Me.Button30 = New System.Windows.Forms.Button()
        Me.btnInsereCapitalSocial = New System.Windows.Forms.Button()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.pgb = New System.Windows.Forms.ToolStripProgressBar()
        Me.tsslblPerc = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tsslblInfo = New System.Windows.Forms.ToolStripStatusLabel()
        Me.btnArrumaMatricula = New System.Windows.Forms.Button()
        Me.btnNovoDanoEletrico = New System.Windows.Forms.Button()
        Me.btnNovoDanoEletricoSolicitacao = New System.Windows.Forms.Button()
        Me.btnMedidoresUnidadesConsumidoras = New System.Windows.Forms.Button()
        Me.btn_xml_app_leitura = New System.Windows.Forms.Button()
        Me.sfd = New System.Windows.Forms.FolderBrowserDialog()
        Me.Button31 = New System.Windows.Forms.Button()
        Me.Button32 = New System.Windows.Forms.Button()
        Me.Btn_Teste_Img_Coletor = New System.Windows.Forms.Button()
        Me.Tsp_Setores = New System.Windows.Forms.ToolStrip()
        Me.dtpData = New System.Windows.Forms.DateTimePicker()
        Me.dtpDataEx = New Apoio.UI.DateTimePickerEx()
        Me.ImageControl1 = New Apoio.UI.ImageControl()
        Me.ProgressBarEx4 = New Apoio.UI.ProgressBarEx()
        Me.ProgressBarEx3 = New Apoio.UI.ProgressBarEx()
        Me.ProgressBarEx2 = New Apoio.UI.ProgressBarEx()
        Me.ProgressBarEx1 = New Apoio.UI.ProgressBarEx()
        Me.Button33 = New System.Windows.Forms.Button()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.Button34 = New System.Windows.Forms.Button()
        Me.StatusStrip1.SuspendLayout()
        CType(Me.ProgressBarEx4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ProgressBarEx3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ProgressBarEx2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ProgressBarEx1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Button1
        '
        Me.Button1.Enabled = False
        Me.Button1.Location = New System.Drawing.Point(12, 62)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(144, 40)
        Me.Button1.TabIndex = 0
        Me.Button1.Text = "Segunda Via B"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'lvitens
        '
        Me.lvitens.Enabled = False
        Me.lvitens.HideSelection = False
        Me.lvitens.Location = New System.Drawing.Point(162, 62)
        Me.lvitens.Name = "lvitens"
        Me.lvitens.Size = New System.Drawing.Size(144, 40)
        Me.lvitens.TabIndex = 1
        Me.lvitens.UseCompatibleStateImageBehavior = False
        '
        'Button2
        '
        Me.Button2.Enabled = False
        Me.Button2.Location = New System.Drawing.Point(12, 108)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(144, 90)
        Me.Button2.TabIndex = 3
        Me.Button2.Text = "Segunda Via A"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Enabled = False
        Me.Button3.Location = New System.Drawing.Point(162, 108)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(144, 90)
        Me.Button3.TabIndex = 4
        Me.Button3.Text = "OS"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.Enabled = False
        Me.Button4.Location = New System.Drawing.Point(312, 62)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(144, 40)
        Me.Button4.TabIndex = 2
        Me.Button4.Text = "Croqui"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Button5
        '
        Me.Button5.Enabled = False
        Me.Button5.Location = New System.Drawing.Point(312, 108)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(144, 90)
        Me.Button5.TabIndex = 5
        Me.Button5.Text = "Conclusão Reclamação"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'Button6
        '
        Me.Button6.Enabled = False
        Me.Button6.Location = New System.Drawing.Point(12, 204)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(144, 90)
        Me.Button6.TabIndex = 6
        Me.Button6.Text = "Teste frmResultado"
        Me.Button6.UseVisualStyleBackColor = True
        '
        'Button7
        '
        Me.Button7.Enabled = False
        Me.Button7.Location = New System.Drawing.Point(162, 204)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(144, 90)
        Me.Button7.TabIndex = 7
        Me.Button7.Text = "Contrato de Nova Ligação"
        Me.Button7.UseVisualStyleBackColor = True
        '
        'Button8
        '
        Me.Button8.Enabled = False
        Me.Button8.Location = New System.Drawing.Point(312, 204)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(144, 90)
        Me.Button8.TabIndex = 8
        Me.Button8.Text = "Contrato Parcelamento Selritra"
        Me.Button8.UseVisualStyleBackColor = True
        '
        'Button9
        '
        Me.Button9.Location = New System.Drawing.Point(12, 300)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(144, 23)
        Me.Button9.TabIndex = 9
        Me.Button9.Text = "Croqui SELRITRA"
        Me.Button9.UseVisualStyleBackColor = True
        '
        'Button10
        '
        Me.Button10.Location = New System.Drawing.Point(162, 300)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(144, 23)
        Me.Button10.TabIndex = 10
        Me.Button10.Text = "Autorização Transf Selritra"
        Me.Button10.UseVisualStyleBackColor = True
        '
        'Button11
        '
        Me.Button11.Enabled = False
        Me.Button11.Location = New System.Drawing.Point(395, 300)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(61, 23)
        Me.Button11.TabIndex = 12
        Me.Button11.Text = "Imp UC"
        Me.Button11.UseVisualStyleBackColor = True
        '
        'txtCodigoUC
        '
        Me.txtCodigoUC.Enabled = False
        Me.txtCodigoUC.Location = New System.Drawing.Point(312, 300)
        Me.txtCodigoUC.Name = "txtCodigoUC"
        Me.txtCodigoUC.Size = New System.Drawing.Size(77, 20)
        Me.txtCodigoUC.TabIndex = 11
        '
        'Button12
        '
        Me.Button12.Enabled = False
        Me.Button12.Location = New System.Drawing.Point(12, 329)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(144, 90)
        Me.Button12.TabIndex = 13
        Me.Button12.Text = "Carga Instalada"
        Me.Button12.UseVisualStyleBackColor = True
        '
        'Button13
        '
        Me.Button13.Enabled = False
        Me.Button13.Location = New System.Drawing.Point(162, 329)
        Me.Button13.Name = "Button13"
        Me.Button13.Size = New System.Drawing.Size(144, 61)
        Me.Button13.TabIndex = 14
        Me.Button13.Text = "Impressão Termo Doação 488 Selritra"
        Me.Button13.UseVisualStyleBackColor = True
        '
        'Button14
        '
        Me.Button14.Enabled = False
        Me.Button14.Location = New System.Drawing.Point(312, 329)
        Me.Button14.Name = "Button14"
        Me.Button14.Size = New System.Drawing.Size(144, 70)
        Me.Button14.TabIndex = 15
        Me.Button14.Text = "Importar Endereços dos Consumidores do FatWin"
        Me.Button14.UseVisualStyleBackColor = True
        '
        'Button15
        '
        Me.Button15.Enabled = False
        Me.Button15.Location = New System.Drawing.Point(12, 425)
        Me.Button15.Name = "Button15"
        Me.Button15.Size = New System.Drawing.Size(144, 90)
        Me.Button15.TabIndex = 16
        Me.Button15.Text = "Gerar listagem de matrículas livres (CSV)"
        Me.Button15.UseVisualStyleBackColor = True
        '
        'Button16
        '
        Me.Button16.Enabled = False
        Me.Button16.Location = New System.Drawing.Point(162, 396)
        Me.Button16.Name = "Button16"
        Me.Button16.Size = New System.Drawing.Size(144, 23)
        Me.Button16.TabIndex = 17
        Me.Button16.Text = "Taxa de Sócio Teste"
        Me.Button16.UseVisualStyleBackColor = True
        '
        'Button17
        '
        Me.Button17.Enabled = False
        Me.Button17.Location = New System.Drawing.Point(312, 425)
        Me.Button17.Name = "Button17"
        Me.Button17.Size = New System.Drawing.Size(144, 70)
        Me.Button17.TabIndex = 18
        Me.Button17.Text = "Converter Medidores do Grupo A"
        Me.Button17.UseVisualStyleBackColor = True
        '
        'Button18
        '
        Me.Button18.Enabled = False
        Me.Button18.Location = New System.Drawing.Point(162, 425)
        Me.Button18.Name = "Button18"
        Me.Button18.Size = New System.Drawing.Size(144, 70)
        Me.Button18.TabIndex = 20
        Me.Button18.Text = "Converter Endereço de Entrega"
        Me.Button18.UseVisualStyleBackColor = True
        '
        'Button19
        '
        Me.Button19.Enabled = False
        Me.Button19.Location = New System.Drawing.Point(12, 521)
        Me.Button19.Name = "Button19"
        Me.Button19.Size = New System.Drawing.Size(144, 70)
        Me.Button19.TabIndex = 22
        Me.Button19.Text = "Converter Logradouros"
        Me.Button19.UseVisualStyleBackColor = True
        '
        'Button20
        '
        Me.Button20.Location = New System.Drawing.Point(162, 521)
        Me.Button20.Name = "Button20"
        Me.Button20.Size = New System.Drawing.Size(144, 90)
        Me.Button20.TabIndex = 24
        Me.Button20.Text = "Imp Conclusão Parcelamento Dívidas"
        Me.Button20.UseVisualStyleBackColor = True
        '
        'Button21
        '
        Me.Button21.Location = New System.Drawing.Point(312, 521)
        Me.Button21.Name = "Button21"
        Me.Button21.Size = New System.Drawing.Size(143, 90)
        Me.Button21.TabIndex = 25
        Me.Button21.Text = "Verifica Serviços Cobrados no Fatwin"
        Me.Button21.UseVisualStyleBackColor = True
        '
        'Button22
        '
        Me.Button22.Location = New System.Drawing.Point(462, 62)
        Me.Button22.Name = "Button22"
        Me.Button22.Size = New System.Drawing.Size(144, 40)
        Me.Button22.TabIndex = 26
        Me.Button22.Text = "Verifica XLS Ramal"
        Me.Button22.UseVisualStyleBackColor = True
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'Button23
        '
        Me.Button23.Location = New System.Drawing.Point(462, 108)
        Me.Button23.Name = "Button23"
        Me.Button23.Size = New System.Drawing.Size(144, 90)
        Me.Button23.TabIndex = 27
        Me.Button23.Text = "Importar Planilha de Medidores"
        Me.Button23.UseVisualStyleBackColor = True
        '
        'Button24
        '
        Me.Button24.Location = New System.Drawing.Point(460, 207)
        Me.Button24.Name = "Button24"
        Me.Button24.Size = New System.Drawing.Size(144, 23)
        Me.Button24.TabIndex = 28
        Me.Button24.Text = "Email"
        Me.Button24.UseVisualStyleBackColor = True
        '
        'Button25
        '
        Me.Button25.Location = New System.Drawing.Point(460, 236)
        Me.Button25.Name = "Button25"
        Me.Button25.Size = New System.Drawing.Size(144, 23)
        Me.Button25.TabIndex = 29
        Me.Button25.Text = "Timer"
        Me.Button25.UseVisualStyleBackColor = True
        '
        'Button26
        '
        Me.Button26.Location = New System.Drawing.Point(462, 265)
        Me.Button26.Name = "Button26"
        Me.Button26.Size = New System.Drawing.Size(144, 23)
        Me.Button26.TabIndex = 30
        Me.Button26.Text = "Termo Doação"
        Me.Button26.UseVisualStyleBackColor = True
        '
        'Button27
        '
        Me.Button27.Location = New System.Drawing.Point(462, 294)
        Me.Button27.Name = "Button27"
        Me.Button27.Size = New System.Drawing.Size(142, 23)
        Me.Button27.TabIndex = 31
        Me.Button27.Text = "Aut. Débito"
        Me.Button27.UseVisualStyleBackColor = True
        '
        'Button28
        '
        Me.Button28.Location = New System.Drawing.Point(462, 329)
        Me.Button28.Name = "Button28"
        Me.Button28.Size = New System.Drawing.Size(144, 23)
        Me.Button28.TabIndex = 32
        Me.Button28.Text = "Imp Padronizacao"
        Me.Button28.UseVisualStyleBackColor = True
        '
        'Button29
        '
        Me.Button29.Location = New System.Drawing.Point(462, 358)
        Me.Button29.Name = "Button29"
        Me.Button29.Size = New System.Drawing.Size(144, 23)
        Me.Button29.TabIndex = 33
        Me.Button29.Text = "Pesquisa com UNION"
        Me.Button29.UseVisualStyleBackColor = True
        '
        'Button30
        '
        Me.Button30.Location = New System.Drawing.Point(462, 387)
        Me.Button30.Name = "Button30"
        Me.Button30.Size = New System.Drawing.Size(144, 23)
        Me.Button30.TabIndex = 34
        Me.Button30.Text = "temp_agrupa"
        Me.Button30.UseVisualStyleBackColor = True
        '
        'btnInsereCapitalSocial
        '
        Me.btnInsereCapitalSocial.Location = New System.Drawing.Point(462, 416)
        Me.btnInsereCapitalSocial.Name = "btnInsereCapitalSocial"
        Me.btnInsereCapitalSocial.Size = New System.Drawing.Size(144, 23)
        Me.btnInsereCapitalSocial.TabIndex = 35
        Me.btnInsereCapitalSocial.Text = "Cap.Social"
        Me.btnInsereCapitalSocial.UseVisualStyleBackColor = True
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.pgb, Me.tsslblPerc, Me.tsslblInfo})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 614)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(1338, 25)
        Me.StatusStrip1.TabIndex = 36
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'pgb
        '
        Me.pgb.Name = "pgb"
        Me.pgb.Size = New System.Drawing.Size(405, 19)
        '
        'tsslblPerc
        '
        Me.tsslblPerc.AutoSize = False
        Me.tsslblPerc.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.All
        Me.tsslblPerc.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsslblPerc.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tsslblPerc.Margin = New System.Windows.Forms.Padding(2, 3, 0, 2)
        Me.tsslblPerc.Name = "tsslblPerc"
        Me.tsslblPerc.Size = New System.Drawing.Size(50, 20)
        Me.tsslblPerc.Text = "100%"
        '
        'tsslblInfo
        '
        Me.tsslblInfo.AutoSize = False
        Me.tsslblInfo.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.All
        Me.tsslblInfo.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tsslblInfo.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsslblInfo.Margin = New System.Windows.Forms.Padding(10, 3, 0, 2)
        Me.tsslblInfo.Name = "tsslblInfo"
        Me.tsslblInfo.Size = New System.Drawing.Size(300, 20)
        Me.tsslblInfo.Text = "Processando"
        Me.tsslblInfo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnArrumaMatricula
        '
        Me.btnArrumaMatricula.Location = New System.Drawing.Point(460, 445)
        Me.btnArrumaMatricula.Name = "btnArrumaMatricula"
        Me.btnArrumaMatricula.Size = New System.Drawing.Size(144, 23)
        Me.btnArrumaMatricula.TabIndex = 37
        Me.btnArrumaMatricula.Text = "Arruma Matricula"
        Me.btnArrumaMatricula.UseVisualStyleBackColor = True
        '
        'btnNovoDanoEletrico
        '
        Me.btnNovoDanoEletrico.Location = New System.Drawing.Point(462, 474)
        Me.btnNovoDanoEletrico.Name = "btnNovoDanoEletrico"
        Me.btnNovoDanoEletrico.Size = New System.Drawing.Size(142, 41)
        Me.btnNovoDanoEletrico.TabIndex = 38
        Me.btnNovoDanoEletrico.Text = "Novo Dano Elétrico"
        Me.btnNovoDanoEletrico.UseVisualStyleBackColor = True
        '
        'btnNovoDanoEletricoSolicitacao
        '
        Me.btnNovoDanoEletricoSolicitacao.Location = New System.Drawing.Point(460, 521)
        Me.btnNovoDanoEletricoSolicitacao.Name = "btnNovoDanoEletricoSolicitacao"
        Me.btnNovoDanoEletricoSolicitacao.Size = New System.Drawing.Size(165, 45)
        Me.btnNovoDanoEletricoSolicitacao.TabIndex = 39
        Me.btnNovoDanoEletricoSolicitacao.Text = "NovoDanoEletricoSolicitacao"
        Me.btnNovoDanoEletricoSolicitacao.UseVisualStyleBackColor = True
        '
        'btnMedidoresUnidadesConsumidoras
        '
        Me.btnMedidoresUnidadesConsumidoras.Location = New System.Drawing.Point(648, 127)
        Me.btnMedidoresUnidadesConsumidoras.Name = "btnMedidoresUnidadesConsumidoras"
        Me.btnMedidoresUnidadesConsumidoras.Size = New System.Drawing.Size(104, 24)
        Me.btnMedidoresUnidadesConsumidoras.TabIndex = 40
        Me.btnMedidoresUnidadesConsumidoras.Text = "medidores vs uc"
        Me.btnMedidoresUnidadesConsumidoras.UseVisualStyleBackColor = True
        '
        'btn_xml_app_leitura
        '
        Me.btn_xml_app_leitura.Location = New System.Drawing.Point(648, 174)
        Me.btn_xml_app_leitura.Name = "btn_xml_app_leitura"
        Me.btn_xml_app_leitura.Size = New System.Drawing.Size(104, 24)
        Me.btn_xml_app_leitura.TabIndex = 41
        Me.btn_xml_app_leitura.Text = "XML APP Leitura"
        Me.btn_xml_app_leitura.UseVisualStyleBackColor = True
        '
        'sfd
        '
        Me.sfd.Description = "Informe o caminho de exportação"
        '
        'Button31
        '
        Me.Button31.Location = New System.Drawing.Point(669, 271)
        Me.Button31.Name = "Button31"
        Me.Button31.Size = New System.Drawing.Size(82, 36)
        Me.Button31.TabIndex = 42
        Me.Button31.Text = "Button31"
        Me.Button31.UseVisualStyleBackColor = True
        '
        'Button32
        '
        Me.Button32.Location = New System.Drawing.Point(663, 362)
        Me.Button32.Name = "Button32"
        Me.Button32.Size = New System.Drawing.Size(88, 27)
        Me.Button32.TabIndex = 43
        Me.Button32.Text = "Cep_NSS"
        Me.Button32.UseVisualStyleBackColor = True
        '
        'Btn_Teste_Img_Coletor
        '
        Me.Btn_Teste_Img_Coletor.Location = New System.Drawing.Point(662, 396)
        Me.Btn_Teste_Img_Coletor.Name = "Btn_Teste_Img_Coletor"
        Me.Btn_Teste_Img_Coletor.Size = New System.Drawing.Size(90, 25)
        Me.Btn_Teste_Img_Coletor.TabIndex = 44
        Me.Btn_Teste_Img_Coletor.Text = "Img. Coletor"
        Me.Btn_Teste_Img_Coletor.UseVisualStyleBackColor = True
        '
        'Tsp_Setores
        '
        Me.Tsp_Setores.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.Tsp_Setores.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.Tsp_Setores.Location = New System.Drawing.Point(0, 0)
        Me.Tsp_Setores.Name = "Tsp_Setores"
        Me.Tsp_Setores.Padding = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Tsp_Setores.ShowItemToolTips = False
        Me.Tsp_Setores.Size = New System.Drawing.Size(1338, 25)
        Me.Tsp_Setores.TabIndex = 46
        Me.Tsp_Setores.Text = "ToolStrip3"
        '
        'dtpData
        '
        Me.dtpData.CustomFormat = "dd/MM/yyyy"
        Me.dtpData.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpData.Location = New System.Drawing.Point(758, 36)
        Me.dtpData.Name = "dtpData"
        Me.dtpData.Size = New System.Drawing.Size(81, 20)
        Me.dtpData.TabIndex = 47
        '
        'dtpDataEx
        '
        Me.dtpDataEx.CustomFormat = "dd/MM/yyyy"
        Me.dtpDataEx.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpDataEx.Location = New System.Drawing.Point(973, 36)
        Me.dtpDataEx.Name = "dtpDataEx"
        Me.dtpDataEx.Size = New System.Drawing.Size(82, 20)
        Me.dtpDataEx.TabIndex = 48
        '
        'ImageControl1
        '
        Me.ImageControl1.Image = Nothing
        Me.ImageControl1.initialimage = Nothing
        Me.ImageControl1.Location = New System.Drawing.Point(758, 62)
        Me.ImageControl1.Name = "ImageControl1"
        Me.ImageControl1.Origin = New System.Drawing.Point(0, 0)
        Me.ImageControl1.PanButton = System.Windows.Forms.MouseButtons.Left
        Me.ImageControl1.PanMode = True
        Me.ImageControl1.ScrollbarsVisible = True
        Me.ImageControl1.Size = New System.Drawing.Size(580, 549)
        Me.ImageControl1.StretchImageToFit = False
        Me.ImageControl1.TabIndex = 45
        Me.ImageControl1.ZoomFactor = 1R
        Me.ImageControl1.ZoomOnMouseWheel = True
        '
        'ProgressBarEx4
        '
        Me.ProgressBarEx4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ProgressBarEx4.Location = New System.Drawing.Point(13, 588)
        Me.ProgressBarEx4.Name = "ProgressBarEx4"
        Me.ProgressBarEx4.Size = New System.Drawing.Size(142, 23)
        Me.ProgressBarEx4.TabIndex = 23
        Me.ProgressBarEx4.TabStop = False
        '
        'ProgressBarEx3
        '
        Me.ProgressBarEx3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ProgressBarEx3.Location = New System.Drawing.Point(163, 492)
        Me.ProgressBarEx3.Name = "ProgressBarEx3"
        Me.ProgressBarEx3.Size = New System.Drawing.Size(142, 23)
        Me.ProgressBarEx3.TabIndex = 21
        Me.ProgressBarEx3.TabStop = False
        '
        'ProgressBarEx2
        '
        Me.ProgressBarEx2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ProgressBarEx2.Location = New System.Drawing.Point(313, 492)
        Me.ProgressBarEx2.Name = "ProgressBarEx2"
        Me.ProgressBarEx2.Size = New System.Drawing.Size(142, 23)
        Me.ProgressBarEx2.TabIndex = 19
        Me.ProgressBarEx2.TabStop = False
        '
        'ProgressBarEx1
        '
        Me.ProgressBarEx1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ProgressBarEx1.Location = New System.Drawing.Point(313, 396)
        Me.ProgressBarEx1.Name = "ProgressBarEx1"
        Me.ProgressBarEx1.Size = New System.Drawing.Size(142, 23)
        Me.ProgressBarEx1.TabIndex = 16
        Me.ProgressBarEx1.TabStop = False
        '
        'Button33
        '
        Me.Button33.Location = New System.Drawing.Point(662, 427)
        Me.Button33.Name = "Button33"
        Me.Button33.Size = New System.Drawing.Size(89, 23)
        Me.Button33.TabIndex = 49
        Me.Button33.Text = "Button33"
        Me.Button33.UseVisualStyleBackColor = True
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(462, 571)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(163, 20)
        Me.TextBox1.TabIndex = 50
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(631, 571)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(33, 20)
        Me.TextBox2.TabIndex = 51
        '
        'Button34
        '
        Me.Button34.Location = New System.Drawing.Point(671, 571)
        Me.Button34.Name = "Button34"
        Me.Button34.Size = New System.Drawing.Size(75, 23)
        Me.Button34.TabIndex = 52
        Me.Button34.Text = "Button34"
        Me.Button34.UseVisualStyleBackColor = True
        '
        'frmTestes
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1338, 639)
        Me.Controls.Add(Me.Button34)
        Me.Controls.Add(Me.TextBox2)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.Button33)
        Me.Controls.Add(Me.dtpDataEx)
        Me.Controls.Add(Me.dtpData)
        Me.Controls.Add(Me.Tsp_Setores)
        Me.Controls.Add(Me.ImageControl1)
        Me.Controls.Add(Me.Btn_Teste_Img_Coletor)
        Me.Controls.Add(Me.Button32)
        Me.Controls.Add(Me.Button31)
        Me.Controls.Add(Me.btn_xml_app_leitura)
        Me.Controls.Add(Me.btnMedidoresUnidadesConsumidoras)
        Me.Controls.Add(Me.btnNovoDanoEletricoSolicitacao)
        Me.Controls.Add(Me.btnNovoDanoEletrico)
        Me.Controls.Add(Me.btnArrumaMatricula)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.btnInsereCapitalSocial)
        Me.Controls.Add(Me.Button30)
        Me.Controls.Add(Me.Button29)
        Me.Controls.Add(Me.Button28)
        Me.Controls.Add(Me.Button27)
        Me.Controls.Add(Me.Button26)
        Me.Controls.Add(Me.Button25)
        Me.Controls.Add(Me.Button24)
        Me.Controls.Add(Me.Button23)
        Me.Controls.Add(Me.Button22)
        Me.Controls.Add(Me.Button21)
        Me.Controls.Add(Me.Button20)
        Me.Controls.Add(Me.ProgressBarEx4)
        Me.Controls.Add(Me.Button19)
        Me.Controls.Add(Me.ProgressBarEx3)
        Me.Controls.Add(Me.Button18)
        Me.Controls.Add(Me.ProgressBarEx2)
        Me.Controls.Add(Me.Button17)
        Me.Controls.Add(Me.Button16)
        Me.Controls.Add(Me.Button15)
        Me.Controls.Add(Me.ProgressBarEx1)
        Me.Controls.Add(Me.Button14)
        Me.Controls.Add(Me.Button13)
        Me.Controls.Add(Me.Button12)
        Me.Controls.Add(Me.txtCodigoUC)
        Me.Controls.Add(Me.Button11)
        Me.Controls.Add(Me.Button10)
        Me.Controls.Add(Me.Button9)
        Me.Controls.Add(Me.Button8)
        Me.Controls.Add(Me.Button7)
        Me.Controls.Add(Me.Button6)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.lvitens)
        Me.Controls.Add(Me.Button1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "frmTestes"
        Me.Text = "frmTestes"
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        CType(Me.ProgressBarEx4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ProgressBarEx3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ProgressBarEx2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ProgressBarEx1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents lvitens As System.Windows.Forms.ListView
End Class

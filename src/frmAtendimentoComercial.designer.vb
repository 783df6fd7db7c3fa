Partial Class frmAtendimentoComercial
    Inherits System.Windows.Forms.Form

    'OBSERVAÇÃO: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAtendimentoComercial))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.cmbFiltrarPor = New System.Windows.Forms.ComboBox
        Me.Label31 = New System.Windows.Forms.Label
        Me.btLimparPesquisa = New System.Windows.Forms.Button
        Me.btPesquisar = New System.Windows.Forms.Button
        Me.txtCriterios = New System.Windows.Forms.TextBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.dtgResultado = New System.Windows.Forms.DataGridView
        Me.txtCodigoUc = New System.Windows.Forms.TextBox
        Me.txtCodigoConsumidor = New System.Windows.Forms.TextBox
        Me.txtCpfCnpjConsumidor = New System.Windows.Forms.MaskedTextBox
        Me.txtMunicipio = New System.Windows.Forms.TextBox
        Me.txtUf = New System.Windows.Forms.TextBox
        Me.txtCep = New System.Windows.Forms.TextBox
        Me.txtBairro = New System.Windows.Forms.TextBox
        Me.txtComplemento = New System.Windows.Forms.TextBox
        Me.txtNumero = New System.Windows.Forms.TextBox
        Me.txtEndereco = New System.Windows.Forms.TextBox
        Me.labelComplemento = New System.Windows.Forms.Label
        Me.labelCep = New System.Windows.Forms.Label
        Me.labelCidade = New System.Windows.Forms.Label
        Me.labelNumero = New System.Windows.Forms.Label
        Me.labelBairro = New System.Windows.Forms.Label
        Me.labelEndereco = New System.Windows.Forms.Label
        Me.txtUfNascto = New System.Windows.Forms.TextBox
        Me.dtpDataNascto = New System.Windows.Forms.DateTimePicker
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.txtProfissao = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.txtMatricula = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.txtObservacao = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.txtEmail = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.rbPessoaJuridica = New System.Windows.Forms.RadioButton
        Me.rbPessoaFisica = New System.Windows.Forms.RadioButton
        Me.txtIeConsumidor = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtRgConsumidor = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtNomeConsumidor = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtProtocolo = New System.Windows.Forms.TextBox
        Me.gpbTipoAtendimento = New System.Windows.Forms.GroupBox
        Me.rbTipoEmail = New System.Windows.Forms.RadioButton
        Me.rbTipoPessoal = New System.Windows.Forms.RadioButton
        Me.rbTipoTelefonico = New System.Windows.Forms.RadioButton
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPageConsumidor = New System.Windows.Forms.TabPage
        Me.txtDataDesassociacao = New System.Windows.Forms.TextBox
        Me.txtDataAssociacao = New System.Windows.Forms.TextBox
        Me.Label28 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.cmbEstadoCivil = New System.Windows.Forms.ComboBox
        Me.txtNis = New System.Windows.Forms.TextBox
        Me.Label39 = New System.Windows.Forms.Label
        Me.txtFax = New System.Windows.Forms.MaskedTextBox
        Me.txtCelular = New System.Windows.Forms.MaskedTextBox
        Me.txtTelefone = New System.Windows.Forms.MaskedTextBox
        Me.btNovoReclamante = New System.Windows.Forms.Button
        Me.txtDistritoC = New System.Windows.Forms.TextBox
        Me.Label23 = New System.Windows.Forms.Label
        Me.txtMunicipioC = New System.Windows.Forms.TextBox
        Me.txtUfC = New System.Windows.Forms.TextBox
        Me.txtEnderecoC = New System.Windows.Forms.TextBox
        Me.txtCepC = New System.Windows.Forms.TextBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.txtBairroC = New System.Windows.Forms.TextBox
        Me.txtNumeroC = New System.Windows.Forms.TextBox
        Me.txtComplementoC = New System.Windows.Forms.TextBox
        Me.Label30 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label42 = New System.Windows.Forms.Label
        Me.Label29 = New System.Windows.Forms.Label
        Me.txtOrgaoExpedicao = New System.Windows.Forms.TextBox
        Me.txtCodigoEnderecoC = New System.Windows.Forms.TextBox
        Me.btLocalizaEndereco = New System.Windows.Forms.Button
        Me.btLimparFormEndereco = New System.Windows.Forms.Button
        Me.TabPageUnidadeConsumidora = New System.Windows.Forms.TabPage
        Me.Label50 = New System.Windows.Forms.Label
        Me.Label49 = New System.Windows.Forms.Label
        Me.txtconslivre = New System.Windows.Forms.TextBox
        Me.txtbxrenda = New System.Windows.Forms.TextBox
        Me.txtAgencia = New System.Windows.Forms.TextBox
        Me.Label35 = New System.Windows.Forms.Label
        Me.Label38 = New System.Windows.Forms.Label
        Me.Label47 = New System.Windows.Forms.Label
        Me.txtLocalEntrega = New System.Windows.Forms.TextBox
        Me.Label45 = New System.Windows.Forms.Label
        Me.Label46 = New System.Windows.Forms.Label
        Me.txtGrupo = New System.Windows.Forms.TextBox
        Me.txtMricroGeracao = New System.Windows.Forms.TextBox
        Me.txtTipoPadraoMedicao = New System.Windows.Forms.TextBox
        Me.Label43 = New System.Windows.Forms.Label
        Me.txtNumeroMedidor = New System.Windows.Forms.TextBox
        Me.Label41 = New System.Windows.Forms.Label
        Me.txtContaCorrente = New System.Windows.Forms.TextBox
        Me.Label32 = New System.Windows.Forms.Label
        Me.txtFaseLigacao = New System.Windows.Forms.TextBox
        Me.txtFase = New System.Windows.Forms.TextBox
        Me.txtTensao = New System.Windows.Forms.TextBox
        Me.Label37 = New System.Windows.Forms.Label
        Me.Label36 = New System.Windows.Forms.Label
        Me.Label34 = New System.Windows.Forms.Label
        Me.txtDiaVencto = New System.Windows.Forms.TextBox
        Me.Label44 = New System.Windows.Forms.Label
        Me.txtClasse = New System.Windows.Forms.TextBox
        Me.Label33 = New System.Windows.Forms.Label
        Me.txtTipoInstalacao = New System.Windows.Forms.TextBox
        Me.txtZlc = New System.Windows.Forms.TextBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.txtSitucaoUc = New System.Windows.Forms.TextBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.txtNomeUc = New System.Windows.Forms.TextBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.txtDistrito = New System.Windows.Forms.TextBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.txtBanco = New System.Windows.Forms.TextBox
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.txtConsReg = New System.Windows.Forms.TextBox
        Me.Label40 = New System.Windows.Forms.Label
        Me.btLimpar = New System.Windows.Forms.Button
        Me.btPesquisarSub = New System.Windows.Forms.Button
        Me.Label48 = New System.Windows.Forms.Label
        Me.txtNome = New System.Windows.Forms.TextBox
        Me.txtCodigo = New System.Windows.Forms.TextBox
        Me.tsMenuInferior = New System.Windows.Forms.ToolStrip
        Me.tsbInformacao = New System.Windows.Forms.ToolStripDropDownButton
        Me.mnuInformacao1001 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuInformacao1002 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuInformacao1003 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuInformacao1004 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuInformacao1005 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuInformacao1006 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuInformacao1007 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuInformacao1008 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuInformacao1009 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuInformacao1010 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuInformacao1011 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuInformacao1012 = New System.Windows.Forms.ToolStripMenuItem
        Me.btHistorico = New System.Windows.Forms.ToolStripButton
        Me.tsbConsultaSolicitacaoServico = New System.Windows.Forms.ToolStripButton
        Me.tsbReclamacao = New System.Windows.Forms.ToolStripDropDownButton
        Me.mnuReclamacao2001 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuReclamacao2002 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuReclamacao2003 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuReclamacao2004 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuReclamacao2005 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuReclamacao2006 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuReclamacao2007 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuReclamacao2008 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuReclamacao2009 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuReclamacao2010 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuReclamacao2011 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuReclamacao2012 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuReclamacao2013 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuReclamacao2014 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuReclamacao2015 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuReclamacao2016 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuReclamacao2017 = New System.Windows.Forms.ToolStripMenuItem
        Me.tsbSolicitacaoServico = New System.Windows.Forms.ToolStripDropDownButton
        Me.mnuSolicitacaoServicos3001 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSolicitacaoServicos3002 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSolicitacaoServicos300201 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSolicitacaoServicos300202 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSolicitacaoServicos3003 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSolicitacaoServicos3004 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSolicitacaoServicos3005 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSolicitacaoServicos3006 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSolicitacaoServicos3007 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSolicitacaoServicos3008 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSolicitacaoServicos3009 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSolicitacaoServicos3010 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSolicitacaoServicos3011 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSolicitacaoServicos3012 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSolicitacaoServicos301201 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSolicitacaoServicos301202 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSolicitacaoServicos301203 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSolicitacaoServicos301204 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSolicitacaoServicos301205 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSolicitacaoServicos301206 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSolicitacaoServicos301207 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSolicitacaoServicos301208 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSolicitacaoServicos301209 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSolicitacaoServicos301210 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSolicitacaoServicos301211 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSolicitacaoServicos301212 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSolicitacaoServicos301213 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSolicitacaoServicos301214 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSolicitacaoServicos3013 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel
        Me.tsbUrgenciaEmergencia = New System.Windows.Forms.ToolStripDropDownButton
        Me.mnuUrgenciaEmergencia20001 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuUrgenciaEmergencia20002 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuUrgenciaEmergencia20003 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuUrgenciaEmergencia20004 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuUrgenciaEmergencia20005 = New System.Windows.Forms.ToolStripMenuItem
        Me.tsbOutros = New System.Windows.Forms.ToolStripDropDownButton
        Me.mnuOutros40 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuOutros50 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuOutros60 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuOutros70 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuOutros90 = New System.Windows.Forms.ToolStripMenuItem
        Me.tsMenuSuperior = New System.Windows.Forms.ToolStrip
        Me.btIniciarAtendimento = New System.Windows.Forms.ToolStripButton
        Me.btFinalizarAtendimento = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.btFechar = New System.Windows.Forms.ToolStripButton
        Me.btAjuda = New System.Windows.Forms.ToolStripButton
        Me.lblMsg_Parcelamento = New System.Windows.Forms.Label
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.lblMsg = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.lblMsg_Vital = New System.Windows.Forms.Label
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.dtgResultado, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gpbTipoAtendimento.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPageConsumidor.SuspendLayout()
        Me.TabPageUnidadeConsumidora.SuspendLayout()
        Me.tsMenuInferior.SuspendLayout()
        Me.tsMenuSuperior.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.cmbFiltrarPor)
        Me.GroupBox1.Controls.Add(Me.Label31)
        Me.GroupBox1.Controls.Add(Me.btLimparPesquisa)
        Me.GroupBox1.Controls.Add(Me.btPesquisar)
        Me.GroupBox1.Controls.Add(Me.txtCriterios)
        Me.GroupBox1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(242, 57)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(15, 3, 15, 7)
        Me.GroupBox1.Size = New System.Drawing.Size(1160, 55)
        Me.GroupBox1.TabIndex = 3
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Critérios de Pesquisa"
        '
        'cmbFiltrarPor
        '
        Me.cmbFiltrarPor.AccessibleDescription = "Responsável"
        Me.cmbFiltrarPor.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbFiltrarPor.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFiltrarPor.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbFiltrarPor.FormattingEnabled = True
        Me.cmbFiltrarPor.Location = New System.Drawing.Point(829, 22)
        Me.cmbFiltrarPor.Name = "cmbFiltrarPor"
        Me.cmbFiltrarPor.Size = New System.Drawing.Size(149, 28)
        Me.cmbFiltrarPor.TabIndex = 2
        Me.cmbFiltrarPor.Tag = ""
        '
        'Label31
        '
        Me.Label31.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(826, 0)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(79, 20)
        Me.Label31.TabIndex = 0
        Me.Label31.Text = "Filtrar Por"
        '
        'btLimparPesquisa
        '
        Me.btLimparPesquisa.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btLimparPesquisa.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btLimparPesquisa.Image = CType(resources.GetObject("btLimparPesquisa.Image"), System.Drawing.Image)
        Me.btLimparPesquisa.Location = New System.Drawing.Point(1070, 21)
        Me.btLimparPesquisa.Name = "btLimparPesquisa"
        Me.btLimparPesquisa.Size = New System.Drawing.Size(81, 25)
        Me.btLimparPesquisa.TabIndex = 4
        Me.btLimparPesquisa.Text = "Limpar"
        Me.btLimparPesquisa.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btLimparPesquisa.UseVisualStyleBackColor = True
        '
        'btPesquisar
        '
        Me.btPesquisar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btPesquisar.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btPesquisar.Image = CType(resources.GetObject("btPesquisar.Image"), System.Drawing.Image)
        Me.btPesquisar.Location = New System.Drawing.Point(987, 21)
        Me.btPesquisar.Name = "btPesquisar"
        Me.btPesquisar.Size = New System.Drawing.Size(81, 25)
        Me.btPesquisar.TabIndex = 3
        Me.btPesquisar.Text = "Pesquisar"
        Me.btPesquisar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btPesquisar.UseVisualStyleBackColor = True
        '
        'txtCriterios
        '
        Me.txtCriterios.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCriterios.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCriterios.Location = New System.Drawing.Point(18, 22)
        Me.txtCriterios.Name = "txtCriterios"
        Me.txtCriterios.Size = New System.Drawing.Size(801, 27)
        Me.txtCriterios.TabIndex = 1
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.dtgResultado)
        Me.GroupBox2.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(12, 118)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Padding = New System.Windows.Forms.Padding(15, 3, 15, 7)
        Me.GroupBox2.Size = New System.Drawing.Size(1390, 130)
        Me.GroupBox2.TabIndex = 4
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Resultado da Pesquisa"
        '
        'dtgResultado
        '
        Me.dtgResultado.AllowUserToAddRows = False
        Me.dtgResultado.AllowUserToDeleteRows = False
        Me.dtgResultado.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.dtgResultado.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dtgResultado.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dtgResultado.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dtgResultado.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dtgResultado.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.dtgResultado.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.dtgResultado.ColumnHeadersHeight = 26
        Me.dtgResultado.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dtgResultado.GridColor = System.Drawing.SystemColors.Window
        Me.dtgResultado.Location = New System.Drawing.Point(15, 19)
        Me.dtgResultado.Margin = New System.Windows.Forms.Padding(0)
        Me.dtgResultado.MultiSelect = False
        Me.dtgResultado.Name = "dtgResultado"
        Me.dtgResultado.ReadOnly = True
        Me.dtgResultado.RowHeadersVisible = False
        Me.dtgResultado.RowHeadersWidth = 25
        Me.dtgResultado.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.dtgResultado.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtgResultado.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dtgResultado.Size = New System.Drawing.Size(1360, 104)
        Me.dtgResultado.TabIndex = 0
        '
        'txtCodigoUc
        '
        Me.txtCodigoUc.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCodigoUc.Location = New System.Drawing.Point(111, 7)
        Me.txtCodigoUc.Name = "txtCodigoUc"
        Me.txtCodigoUc.ReadOnly = True
        Me.txtCodigoUc.Size = New System.Drawing.Size(85, 27)
        Me.txtCodigoUc.TabIndex = 1
        '
        'txtCodigoConsumidor
        '
        Me.txtCodigoConsumidor.Location = New System.Drawing.Point(111, 7)
        Me.txtCodigoConsumidor.Name = "txtCodigoConsumidor"
        Me.txtCodigoConsumidor.ReadOnly = True
        Me.txtCodigoConsumidor.Size = New System.Drawing.Size(85, 27)
        Me.txtCodigoConsumidor.TabIndex = 3
        '
        'txtCpfCnpjConsumidor
        '
        Me.txtCpfCnpjConsumidor.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCpfCnpjConsumidor.HidePromptOnLeave = True
        Me.txtCpfCnpjConsumidor.Location = New System.Drawing.Point(267, 7)
        Me.txtCpfCnpjConsumidor.Mask = "00,000,000/0000-00"
        Me.txtCpfCnpjConsumidor.Name = "txtCpfCnpjConsumidor"
        Me.txtCpfCnpjConsumidor.ReadOnly = True
        Me.txtCpfCnpjConsumidor.Size = New System.Drawing.Size(120, 27)
        Me.txtCpfCnpjConsumidor.TabIndex = 9
        Me.txtCpfCnpjConsumidor.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtMunicipio
        '
        Me.txtMunicipio.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtMunicipio.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtMunicipio.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMunicipio.Location = New System.Drawing.Point(789, 150)
        Me.txtMunicipio.Name = "txtMunicipio"
        Me.txtMunicipio.ReadOnly = True
        Me.txtMunicipio.Size = New System.Drawing.Size(580, 27)
        Me.txtMunicipio.TabIndex = 25
        '
        'txtUf
        '
        Me.txtUf.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtUf.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUf.Location = New System.Drawing.Point(748, 150)
        Me.txtUf.Name = "txtUf"
        Me.txtUf.ReadOnly = True
        Me.txtUf.Size = New System.Drawing.Size(35, 27)
        Me.txtUf.TabIndex = 27
        '
        'txtCep
        '
        Me.txtCep.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCep.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCep.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCep.Location = New System.Drawing.Point(1294, 93)
        Me.txtCep.Name = "txtCep"
        Me.txtCep.ReadOnly = True
        Me.txtCep.Size = New System.Drawing.Size(75, 27)
        Me.txtCep.TabIndex = 19
        '
        'txtBairro
        '
        Me.txtBairro.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtBairro.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtBairro.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBairro.Location = New System.Drawing.Point(748, 122)
        Me.txtBairro.Name = "txtBairro"
        Me.txtBairro.ReadOnly = True
        Me.txtBairro.Size = New System.Drawing.Size(621, 27)
        Me.txtBairro.TabIndex = 21
        '
        'txtComplemento
        '
        Me.txtComplemento.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtComplemento.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtComplemento.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtComplemento.Location = New System.Drawing.Point(111, 93)
        Me.txtComplemento.Name = "txtComplemento"
        Me.txtComplemento.ReadOnly = True
        Me.txtComplemento.Size = New System.Drawing.Size(1142, 27)
        Me.txtComplemento.TabIndex = 17
        '
        'txtNumero
        '
        Me.txtNumero.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNumero.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtNumero.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNumero.Location = New System.Drawing.Point(1319, 64)
        Me.txtNumero.Name = "txtNumero"
        Me.txtNumero.ReadOnly = True
        Me.txtNumero.Size = New System.Drawing.Size(50, 27)
        Me.txtNumero.TabIndex = 15
        '
        'txtEndereco
        '
        Me.txtEndereco.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtEndereco.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtEndereco.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEndereco.Location = New System.Drawing.Point(111, 64)
        Me.txtEndereco.Name = "txtEndereco"
        Me.txtEndereco.ReadOnly = True
        Me.txtEndereco.Size = New System.Drawing.Size(1142, 27)
        Me.txtEndereco.TabIndex = 13
        '
        'labelComplemento
        '
        Me.labelComplemento.AutoSize = True
        Me.labelComplemento.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelComplemento.Location = New System.Drawing.Point(21, 96)
        Me.labelComplemento.Name = "labelComplemento"
        Me.labelComplemento.Size = New System.Drawing.Size(107, 20)
        Me.labelComplemento.TabIndex = 16
        Me.labelComplemento.Text = "Complemento:"
        '
        'labelCep
        '
        Me.labelCep.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.labelCep.AutoSize = True
        Me.labelCep.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelCep.Location = New System.Drawing.Point(1257, 96)
        Me.labelCep.Name = "labelCep"
        Me.labelCep.Size = New System.Drawing.Size(37, 20)
        Me.labelCep.TabIndex = 18
        Me.labelCep.Text = "CEP:"
        '
        'labelCidade
        '
        Me.labelCidade.AutoSize = True
        Me.labelCidade.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelCidade.Location = New System.Drawing.Point(698, 154)
        Me.labelCidade.Name = "labelCidade"
        Me.labelCidade.Size = New System.Drawing.Size(59, 20)
        Me.labelCidade.TabIndex = 24
        Me.labelCidade.Text = "Cidade:"
        '
        'labelNumero
        '
        Me.labelNumero.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.labelNumero.AutoSize = True
        Me.labelNumero.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelNumero.Location = New System.Drawing.Point(1259, 67)
        Me.labelNumero.Name = "labelNumero"
        Me.labelNumero.Size = New System.Drawing.Size(66, 20)
        Me.labelNumero.TabIndex = 14
        Me.labelNumero.Text = "Número:"
        '
        'labelBairro
        '
        Me.labelBairro.AutoSize = True
        Me.labelBairro.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelBairro.Location = New System.Drawing.Point(704, 126)
        Me.labelBairro.Name = "labelBairro"
        Me.labelBairro.Size = New System.Drawing.Size(52, 20)
        Me.labelBairro.TabIndex = 20
        Me.labelBairro.Text = "Bairro:"
        '
        'labelEndereco
        '
        Me.labelEndereco.AutoSize = True
        Me.labelEndereco.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelEndereco.Location = New System.Drawing.Point(49, 67)
        Me.labelEndereco.Name = "labelEndereco"
        Me.labelEndereco.Size = New System.Drawing.Size(74, 20)
        Me.labelEndereco.TabIndex = 12
        Me.labelEndereco.Text = "Endereço:"
        '
        'txtUfNascto
        '
        Me.txtUfNascto.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtUfNascto.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUfNascto.Location = New System.Drawing.Point(559, 122)
        Me.txtUfNascto.MaxLength = 2
        Me.txtUfNascto.Name = "txtUfNascto"
        Me.txtUfNascto.ReadOnly = True
        Me.txtUfNascto.Size = New System.Drawing.Size(35, 27)
        Me.txtUfNascto.TabIndex = 27
        '
        'dtpDataNascto
        '
        Me.dtpDataNascto.Enabled = False
        Me.dtpDataNascto.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpDataNascto.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpDataNascto.Location = New System.Drawing.Point(596, 122)
        Me.dtpDataNascto.Name = "dtpDataNascto"
        Me.dtpDataNascto.Size = New System.Drawing.Size(95, 27)
        Me.dtpDataNascto.TabIndex = 25
        Me.dtpDataNascto.Value = New Date(1900, 1, 1, 15, 39, 0, 0)
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(503, 126)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(61, 20)
        Me.Label15.TabIndex = 24
        Me.Label15.Text = "Nascto.:"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(482, 155)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(89, 20)
        Me.Label14.TabIndex = 22
        Me.Label14.Text = "Estado Civil:"
        '
        'txtProfissao
        '
        Me.txtProfissao.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtProfissao.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtProfissao.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProfissao.Location = New System.Drawing.Point(655, 64)
        Me.txtProfissao.Name = "txtProfissao"
        Me.txtProfissao.ReadOnly = True
        Me.txtProfissao.Size = New System.Drawing.Size(598, 27)
        Me.txtProfissao.TabIndex = 21
        Me.txtProfissao.Visible = False
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(775, 67)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(72, 20)
        Me.Label13.TabIndex = 20
        Me.Label13.Text = "Profissão:"
        '
        'txtMatricula
        '
        Me.txtMatricula.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtMatricula.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMatricula.Location = New System.Drawing.Point(643, 7)
        Me.txtMatricula.Name = "txtMatricula"
        Me.txtMatricula.ReadOnly = True
        Me.txtMatricula.Size = New System.Drawing.Size(94, 27)
        Me.txtMatricula.TabIndex = 19
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(580, 11)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(74, 20)
        Me.Label12.TabIndex = 18
        Me.Label12.Text = "Matrícula:"
        '
        'txtObservacao
        '
        Me.txtObservacao.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtObservacao.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtObservacao.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtObservacao.Location = New System.Drawing.Point(111, 209)
        Me.txtObservacao.Name = "txtObservacao"
        Me.txtObservacao.ReadOnly = True
        Me.txtObservacao.Size = New System.Drawing.Size(1258, 27)
        Me.txtObservacao.TabIndex = 54
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(36, 213)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(90, 20)
        Me.Label11.TabIndex = 53
        Me.Label11.Text = "Observação:"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(80, 184)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(33, 20)
        Me.Label7.TabIndex = 32
        Me.Label7.Text = "Fax:"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(61, 155)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(58, 20)
        Me.Label8.TabIndex = 30
        Me.Label8.Text = "Celular:"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(54, 126)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(69, 20)
        Me.Label9.TabIndex = 28
        Me.Label9.Text = "Telefone:"
        '
        'txtEmail
        '
        Me.txtEmail.CharacterCasing = System.Windows.Forms.CharacterCasing.Lower
        Me.txtEmail.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEmail.Location = New System.Drawing.Point(272, 180)
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.ReadOnly = True
        Me.txtEmail.Size = New System.Drawing.Size(419, 27)
        Me.txtEmail.TabIndex = 28
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(227, 184)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(49, 20)
        Me.Label10.TabIndex = 26
        Me.Label10.Text = "Email:"
        '
        'rbPessoaJuridica
        '
        Me.rbPessoaJuridica.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rbPessoaJuridica.AutoSize = True
        Me.rbPessoaJuridica.Enabled = False
        Me.rbPessoaJuridica.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbPessoaJuridica.Location = New System.Drawing.Point(1241, 9)
        Me.rbPessoaJuridica.Name = "rbPessoaJuridica"
        Me.rbPessoaJuridica.Size = New System.Drawing.Size(128, 24)
        Me.rbPessoaJuridica.TabIndex = 7
        Me.rbPessoaJuridica.Text = "Pessoa Jurídica"
        Me.rbPessoaJuridica.UseVisualStyleBackColor = True
        '
        'rbPessoaFisica
        '
        Me.rbPessoaFisica.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rbPessoaFisica.AutoSize = True
        Me.rbPessoaFisica.Checked = True
        Me.rbPessoaFisica.Enabled = False
        Me.rbPessoaFisica.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbPessoaFisica.Location = New System.Drawing.Point(1139, 9)
        Me.rbPessoaFisica.Name = "rbPessoaFisica"
        Me.rbPessoaFisica.Size = New System.Drawing.Size(114, 24)
        Me.rbPessoaFisica.TabIndex = 6
        Me.rbPessoaFisica.TabStop = True
        Me.rbPessoaFisica.Text = "Pessoa Física"
        Me.rbPessoaFisica.UseVisualStyleBackColor = True
        '
        'txtIeConsumidor
        '
        Me.txtIeConsumidor.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtIeConsumidor.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIeConsumidor.Location = New System.Drawing.Point(272, 151)
        Me.txtIeConsumidor.Name = "txtIeConsumidor"
        Me.txtIeConsumidor.ReadOnly = True
        Me.txtIeConsumidor.Size = New System.Drawing.Size(201, 27)
        Me.txtIeConsumidor.TabIndex = 15
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(241, 155)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(30, 20)
        Me.Label5.TabIndex = 14
        Me.Label5.Text = "I.E.:"
        '
        'txtRgConsumidor
        '
        Me.txtRgConsumidor.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtRgConsumidor.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRgConsumidor.Location = New System.Drawing.Point(272, 122)
        Me.txtRgConsumidor.Name = "txtRgConsumidor"
        Me.txtRgConsumidor.ReadOnly = True
        Me.txtRgConsumidor.Size = New System.Drawing.Size(149, 27)
        Me.txtRgConsumidor.TabIndex = 11
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(235, 126)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(37, 20)
        Me.Label4.TabIndex = 10
        Me.Label4.Text = "R.G.:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(201, 11)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(74, 20)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "CPF/CNPJ:"
        '
        'txtNomeConsumidor
        '
        Me.txtNomeConsumidor.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNomeConsumidor.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtNomeConsumidor.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNomeConsumidor.Location = New System.Drawing.Point(111, 35)
        Me.txtNomeConsumidor.Name = "txtNomeConsumidor"
        Me.txtNomeConsumidor.ReadOnly = True
        Me.txtNomeConsumidor.Size = New System.Drawing.Size(1258, 27)
        Me.txtNomeConsumidor.TabIndex = 5
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(65, 39)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(53, 20)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Nome:"
        '
        'Label6
        '
        Me.Label6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(1024, 15)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(155, 41)
        Me.Label6.TabIndex = 7
        Me.Label6.Text = "Protocolo:"
        '
        'txtProtocolo
        '
        Me.txtProtocolo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtProtocolo.Font = New System.Drawing.Font("Segoe UI", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProtocolo.Location = New System.Drawing.Point(1152, 12)
        Me.txtProtocolo.Name = "txtProtocolo"
        Me.txtProtocolo.ReadOnly = True
        Me.txtProtocolo.Size = New System.Drawing.Size(250, 47)
        Me.txtProtocolo.TabIndex = 8
        Me.txtProtocolo.TabStop = False
        Me.txtProtocolo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'gpbTipoAtendimento
        '
        Me.gpbTipoAtendimento.Controls.Add(Me.rbTipoEmail)
        Me.gpbTipoAtendimento.Controls.Add(Me.rbTipoPessoal)
        Me.gpbTipoAtendimento.Controls.Add(Me.rbTipoTelefonico)
        Me.gpbTipoAtendimento.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gpbTipoAtendimento.Location = New System.Drawing.Point(12, 57)
        Me.gpbTipoAtendimento.Name = "gpbTipoAtendimento"
        Me.gpbTipoAtendimento.Padding = New System.Windows.Forms.Padding(15, 3, 15, 7)
        Me.gpbTipoAtendimento.Size = New System.Drawing.Size(224, 55)
        Me.gpbTipoAtendimento.TabIndex = 2
        Me.gpbTipoAtendimento.TabStop = False
        Me.gpbTipoAtendimento.Text = "Tipo de Atendimento"
        '
        'rbTipoEmail
        '
        Me.rbTipoEmail.AutoSize = True
        Me.rbTipoEmail.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbTipoEmail.Location = New System.Drawing.Point(159, 23)
        Me.rbTipoEmail.Name = "rbTipoEmail"
        Me.rbTipoEmail.Size = New System.Drawing.Size(73, 24)
        Me.rbTipoEmail.TabIndex = 2
        Me.rbTipoEmail.Text = "E-mail"
        Me.rbTipoEmail.UseVisualStyleBackColor = True
        '
        'rbTipoPessoal
        '
        Me.rbTipoPessoal.AutoSize = True
        Me.rbTipoPessoal.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbTipoPessoal.Location = New System.Drawing.Point(89, 23)
        Me.rbTipoPessoal.Name = "rbTipoPessoal"
        Me.rbTipoPessoal.Size = New System.Drawing.Size(78, 24)
        Me.rbTipoPessoal.TabIndex = 1
        Me.rbTipoPessoal.Text = "Pessoal"
        Me.rbTipoPessoal.UseVisualStyleBackColor = True
        '
        'rbTipoTelefonico
        '
        Me.rbTipoTelefonico.AutoSize = True
        Me.rbTipoTelefonico.Checked = True
        Me.rbTipoTelefonico.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbTipoTelefonico.Location = New System.Drawing.Point(4, 23)
        Me.rbTipoTelefonico.Name = "rbTipoTelefonico"
        Me.rbTipoTelefonico.Size = New System.Drawing.Size(99, 24)
        Me.rbTipoTelefonico.TabIndex = 0
        Me.rbTipoTelefonico.TabStop = True
        Me.rbTipoTelefonico.Text = "Telefônico"
        Me.rbTipoTelefonico.UseVisualStyleBackColor = True
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TabPageConsumidor)
        Me.TabControl1.Controls.Add(Me.TabPageUnidadeConsumidora)
        Me.TabControl1.Location = New System.Drawing.Point(12, 254)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(1390, 270)
        Me.TabControl1.TabIndex = 0
        '
        'TabPageConsumidor
        '
        Me.TabPageConsumidor.Controls.Add(Me.txtDataDesassociacao)
        Me.TabPageConsumidor.Controls.Add(Me.txtDataAssociacao)
        Me.TabPageConsumidor.Controls.Add(Me.Label28)
        Me.TabPageConsumidor.Controls.Add(Me.Label16)
        Me.TabPageConsumidor.Controls.Add(Me.cmbEstadoCivil)
        Me.TabPageConsumidor.Controls.Add(Me.txtNis)
        Me.TabPageConsumidor.Controls.Add(Me.Label39)
        Me.TabPageConsumidor.Controls.Add(Me.txtFax)
        Me.TabPageConsumidor.Controls.Add(Me.txtCelular)
        Me.TabPageConsumidor.Controls.Add(Me.txtTelefone)
        Me.TabPageConsumidor.Controls.Add(Me.btNovoReclamante)
        Me.TabPageConsumidor.Controls.Add(Me.txtDistritoC)
        Me.TabPageConsumidor.Controls.Add(Me.Label23)
        Me.TabPageConsumidor.Controls.Add(Me.txtMunicipioC)
        Me.TabPageConsumidor.Controls.Add(Me.txtUfC)
        Me.TabPageConsumidor.Controls.Add(Me.txtEnderecoC)
        Me.TabPageConsumidor.Controls.Add(Me.txtCepC)
        Me.TabPageConsumidor.Controls.Add(Me.Label24)
        Me.TabPageConsumidor.Controls.Add(Me.Label25)
        Me.TabPageConsumidor.Controls.Add(Me.Label26)
        Me.TabPageConsumidor.Controls.Add(Me.Label27)
        Me.TabPageConsumidor.Controls.Add(Me.txtBairroC)
        Me.TabPageConsumidor.Controls.Add(Me.txtNumeroC)
        Me.TabPageConsumidor.Controls.Add(Me.txtComplementoC)
        Me.TabPageConsumidor.Controls.Add(Me.Label30)
        Me.TabPageConsumidor.Controls.Add(Me.Label1)
        Me.TabPageConsumidor.Controls.Add(Me.txtObservacao)
        Me.TabPageConsumidor.Controls.Add(Me.Label11)
        Me.TabPageConsumidor.Controls.Add(Me.txtCpfCnpjConsumidor)
        Me.TabPageConsumidor.Controls.Add(Me.txtCodigoConsumidor)
        Me.TabPageConsumidor.Controls.Add(Me.txtNomeConsumidor)
        Me.TabPageConsumidor.Controls.Add(Me.Label2)
        Me.TabPageConsumidor.Controls.Add(Me.Label3)
        Me.TabPageConsumidor.Controls.Add(Me.Label4)
        Me.TabPageConsumidor.Controls.Add(Me.txtRgConsumidor)
        Me.TabPageConsumidor.Controls.Add(Me.txtIeConsumidor)
        Me.TabPageConsumidor.Controls.Add(Me.Label5)
        Me.TabPageConsumidor.Controls.Add(Me.rbPessoaJuridica)
        Me.TabPageConsumidor.Controls.Add(Me.rbPessoaFisica)
        Me.TabPageConsumidor.Controls.Add(Me.Label10)
        Me.TabPageConsumidor.Controls.Add(Me.txtEmail)
        Me.TabPageConsumidor.Controls.Add(Me.Label9)
        Me.TabPageConsumidor.Controls.Add(Me.txtUfNascto)
        Me.TabPageConsumidor.Controls.Add(Me.Label8)
        Me.TabPageConsumidor.Controls.Add(Me.dtpDataNascto)
        Me.TabPageConsumidor.Controls.Add(Me.Label15)
        Me.TabPageConsumidor.Controls.Add(Me.Label7)
        Me.TabPageConsumidor.Controls.Add(Me.Label14)
        Me.TabPageConsumidor.Controls.Add(Me.txtProfissao)
        Me.TabPageConsumidor.Controls.Add(Me.Label12)
        Me.TabPageConsumidor.Controls.Add(Me.txtMatricula)
        Me.TabPageConsumidor.Controls.Add(Me.Label13)
        Me.TabPageConsumidor.Controls.Add(Me.Label42)
        Me.TabPageConsumidor.Controls.Add(Me.Label29)
        Me.TabPageConsumidor.Controls.Add(Me.txtOrgaoExpedicao)
        Me.TabPageConsumidor.Controls.Add(Me.txtCodigoEnderecoC)
        Me.TabPageConsumidor.Controls.Add(Me.btLocalizaEndereco)
        Me.TabPageConsumidor.Controls.Add(Me.btLimparFormEndereco)
        Me.TabPageConsumidor.Location = New System.Drawing.Point(4, 29)
        Me.TabPageConsumidor.Name = "TabPageConsumidor"
        Me.TabPageConsumidor.Padding = New System.Windows.Forms.Padding(15, 3, 15, 7)
        Me.TabPageConsumidor.Size = New System.Drawing.Size(1382, 237)
        Me.TabPageConsumidor.TabIndex = 0
        Me.TabPageConsumidor.Text = "Consumidor"
        Me.TabPageConsumidor.UseVisualStyleBackColor = True
        '
        'txtDataDesassociacao
        '
        Me.txtDataDesassociacao.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDataDesassociacao.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDataDesassociacao.Location = New System.Drawing.Point(1055, 7)
        Me.txtDataDesassociacao.Name = "txtDataDesassociacao"
        Me.txtDataDesassociacao.ReadOnly = True
        Me.txtDataDesassociacao.Size = New System.Drawing.Size(94, 27)
        Me.txtDataDesassociacao.TabIndex = 61
        Me.txtDataDesassociacao.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtDataAssociacao
        '
        Me.txtDataAssociacao.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDataAssociacao.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDataAssociacao.Location = New System.Drawing.Point(840, 7)
        Me.txtDataAssociacao.Name = "txtDataAssociacao"
        Me.txtDataAssociacao.ReadOnly = True
        Me.txtDataAssociacao.Size = New System.Drawing.Size(94, 27)
        Me.txtDataAssociacao.TabIndex = 60
        Me.txtDataAssociacao.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Enabled = False
        Me.Label28.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(940, 11)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(145, 20)
        Me.Label28.TabIndex = 58
        Me.Label28.Text = "Data Desassociação:"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(742, 11)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(122, 20)
        Me.Label16.TabIndex = 55
        Me.Label16.Text = "Data Associação:"
        '
        'cmbEstadoCivil
        '
        Me.cmbEstadoCivil.AccessibleDescription = "Estado Civil"
        Me.cmbEstadoCivil.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbEstadoCivil.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbEstadoCivil.FormattingEnabled = True
        Me.cmbEstadoCivil.Items.AddRange(New Object() {"Solteiro", "Casado", "Viúvo", "Divorciado", "Outros"})
        Me.cmbEstadoCivil.Location = New System.Drawing.Point(559, 151)
        Me.cmbEstadoCivil.Name = "cmbEstadoCivil"
        Me.cmbEstadoCivil.Size = New System.Drawing.Size(130, 28)
        Me.cmbEstadoCivil.TabIndex = 23
        '
        'txtNis
        '
        Me.txtNis.BackColor = System.Drawing.SystemColors.Control
        Me.txtNis.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtNis.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNis.ForeColor = System.Drawing.Color.Red
        Me.txtNis.Location = New System.Drawing.Point(450, 7)
        Me.txtNis.Name = "txtNis"
        Me.txtNis.ReadOnly = True
        Me.txtNis.Size = New System.Drawing.Size(125, 27)
        Me.txtNis.TabIndex = 17
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.Location = New System.Drawing.Point(392, 11)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(67, 20)
        Me.Label39.TabIndex = 16
        Me.Label39.Text = "NIS/BPC:"
        '
        'txtFax
        '
        Me.txtFax.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFax.HidePromptOnLeave = True
        Me.txtFax.Location = New System.Drawing.Point(111, 180)
        Me.txtFax.Name = "txtFax"
        Me.txtFax.ReadOnly = True
        Me.txtFax.Size = New System.Drawing.Size(110, 27)
        Me.txtFax.TabIndex = 33
        Me.txtFax.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtCelular
        '
        Me.txtCelular.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCelular.HidePromptOnLeave = True
        Me.txtCelular.Location = New System.Drawing.Point(111, 151)
        Me.txtCelular.Name = "txtCelular"
        Me.txtCelular.ReadOnly = True
        Me.txtCelular.Size = New System.Drawing.Size(110, 27)
        Me.txtCelular.TabIndex = 31
        Me.txtCelular.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtTelefone
        '
        Me.txtTelefone.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTelefone.HidePromptOnLeave = True
        Me.txtTelefone.Location = New System.Drawing.Point(111, 122)
        Me.txtTelefone.Name = "txtTelefone"
        Me.txtTelefone.ReadOnly = True
        Me.txtTelefone.Size = New System.Drawing.Size(110, 27)
        Me.txtTelefone.TabIndex = 29
        Me.txtTelefone.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'btNovoReclamante
        '
        Me.btNovoReclamante.Image = CType(resources.GetObject("btNovoReclamante.Image"), System.Drawing.Image)
        Me.btNovoReclamante.Location = New System.Drawing.Point(3, 4)
        Me.btNovoReclamante.Name = "btNovoReclamante"
        Me.btNovoReclamante.Size = New System.Drawing.Size(24, 25)
        Me.btNovoReclamante.TabIndex = 0
        Me.btNovoReclamante.UseVisualStyleBackColor = True
        '
        'txtDistritoC
        '
        Me.txtDistritoC.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDistritoC.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDistritoC.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDistritoC.Location = New System.Drawing.Point(747, 180)
        Me.txtDistritoC.Name = "txtDistritoC"
        Me.txtDistritoC.ReadOnly = True
        Me.txtDistritoC.Size = New System.Drawing.Size(622, 27)
        Me.txtDistritoC.TabIndex = 48
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(697, 183)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(61, 20)
        Me.Label23.TabIndex = 47
        Me.Label23.Text = "Distrito:"
        '
        'txtMunicipioC
        '
        Me.txtMunicipioC.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtMunicipioC.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtMunicipioC.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMunicipioC.Location = New System.Drawing.Point(789, 151)
        Me.txtMunicipioC.Name = "txtMunicipioC"
        Me.txtMunicipioC.ReadOnly = True
        Me.txtMunicipioC.Size = New System.Drawing.Size(580, 27)
        Me.txtMunicipioC.TabIndex = 50
        '
        'txtUfC
        '
        Me.txtUfC.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtUfC.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUfC.Location = New System.Drawing.Point(748, 151)
        Me.txtUfC.Name = "txtUfC"
        Me.txtUfC.ReadOnly = True
        Me.txtUfC.Size = New System.Drawing.Size(35, 27)
        Me.txtUfC.TabIndex = 52
        '
        'txtEnderecoC
        '
        Me.txtEnderecoC.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtEnderecoC.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtEnderecoC.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEnderecoC.Location = New System.Drawing.Point(111, 64)
        Me.txtEnderecoC.Name = "txtEnderecoC"
        Me.txtEnderecoC.ReadOnly = True
        Me.txtEnderecoC.Size = New System.Drawing.Size(1142, 27)
        Me.txtEnderecoC.TabIndex = 38
        '
        'txtCepC
        '
        Me.txtCepC.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCepC.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCepC.Location = New System.Drawing.Point(1294, 93)
        Me.txtCepC.Name = "txtCepC"
        Me.txtCepC.ReadOnly = True
        Me.txtCepC.Size = New System.Drawing.Size(75, 27)
        Me.txtCepC.TabIndex = 44
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(49, 67)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(74, 20)
        Me.Label24.TabIndex = 34
        Me.Label24.Text = "Endereço:"
        '
        'Label25
        '
        Me.Label25.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(1257, 97)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(37, 20)
        Me.Label25.TabIndex = 43
        Me.Label25.Text = "CEP:"
        '
        'Label26
        '
        Me.Label26.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(1259, 68)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(66, 20)
        Me.Label26.TabIndex = 39
        Me.Label26.Text = "Número:"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(698, 154)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(59, 20)
        Me.Label27.TabIndex = 49
        Me.Label27.Text = "Cidade:"
        '
        'txtBairroC
        '
        Me.txtBairroC.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtBairroC.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtBairroC.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBairroC.Location = New System.Drawing.Point(748, 122)
        Me.txtBairroC.Name = "txtBairroC"
        Me.txtBairroC.ReadOnly = True
        Me.txtBairroC.Size = New System.Drawing.Size(621, 27)
        Me.txtBairroC.TabIndex = 46
        '
        'txtNumeroC
        '
        Me.txtNumeroC.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNumeroC.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtNumeroC.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNumeroC.Location = New System.Drawing.Point(1319, 64)
        Me.txtNumeroC.Name = "txtNumeroC"
        Me.txtNumeroC.ReadOnly = True
        Me.txtNumeroC.Size = New System.Drawing.Size(50, 27)
        Me.txtNumeroC.TabIndex = 40
        '
        'txtComplementoC
        '
        Me.txtComplementoC.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtComplementoC.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtComplementoC.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtComplementoC.Location = New System.Drawing.Point(111, 93)
        Me.txtComplementoC.Name = "txtComplementoC"
        Me.txtComplementoC.ReadOnly = True
        Me.txtComplementoC.Size = New System.Drawing.Size(1142, 27)
        Me.txtComplementoC.TabIndex = 42
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(704, 126)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(52, 20)
        Me.Label30.TabIndex = 45
        Me.Label30.Text = "Bairro:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(59, 11)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(61, 20)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Código:"
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(369, 127)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(64, 20)
        Me.Label42.TabIndex = 12
        Me.Label42.Text = "Órg.Exp:"
        Me.Label42.Visible = False
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(21, 97)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(107, 20)
        Me.Label29.TabIndex = 41
        Me.Label29.Text = "Complemento:"
        '
        'txtOrgaoExpedicao
        '
        Me.txtOrgaoExpedicao.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtOrgaoExpedicao.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOrgaoExpedicao.Location = New System.Drawing.Point(423, 122)
        Me.txtOrgaoExpedicao.Name = "txtOrgaoExpedicao"
        Me.txtOrgaoExpedicao.ReadOnly = True
        Me.txtOrgaoExpedicao.Size = New System.Drawing.Size(50, 27)
        Me.txtOrgaoExpedicao.TabIndex = 13
        '
        'txtCodigoEnderecoC
        '
        Me.txtCodigoEnderecoC.AccessibleDescription = "Código Endereço"
        Me.txtCodigoEnderecoC.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodigoEnderecoC.Location = New System.Drawing.Point(183, 60)
        Me.txtCodigoEnderecoC.Name = "txtCodigoEnderecoC"
        Me.txtCodigoEnderecoC.ReadOnly = True
        Me.txtCodigoEnderecoC.Size = New System.Drawing.Size(38, 27)
        Me.txtCodigoEnderecoC.TabIndex = 35
        Me.txtCodigoEnderecoC.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtCodigoEnderecoC.Visible = False
        '
        'btLocalizaEndereco
        '
        Me.btLocalizaEndereco.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btLocalizaEndereco.Image = CType(resources.GetObject("btLocalizaEndereco.Image"), System.Drawing.Image)
        Me.btLocalizaEndereco.Location = New System.Drawing.Point(197, 58)
        Me.btLocalizaEndereco.Name = "btLocalizaEndereco"
        Me.btLocalizaEndereco.Size = New System.Drawing.Size(24, 25)
        Me.btLocalizaEndereco.TabIndex = 37
        Me.btLocalizaEndereco.TabStop = False
        Me.btLocalizaEndereco.UseVisualStyleBackColor = True
        Me.btLocalizaEndereco.Visible = False
        '
        'btLimparFormEndereco
        '
        Me.btLimparFormEndereco.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btLimparFormEndereco.Image = CType(resources.GetObject("btLimparFormEndereco.Image"), System.Drawing.Image)
        Me.btLimparFormEndereco.Location = New System.Drawing.Point(226, 58)
        Me.btLimparFormEndereco.Name = "btLimparFormEndereco"
        Me.btLimparFormEndereco.Size = New System.Drawing.Size(24, 25)
        Me.btLimparFormEndereco.TabIndex = 36
        Me.btLimparFormEndereco.TabStop = False
        Me.btLimparFormEndereco.UseVisualStyleBackColor = True
        Me.btLimparFormEndereco.Visible = False
        '
        'TabPageUnidadeConsumidora
        '
        Me.TabPageUnidadeConsumidora.Controls.Add(Me.Label50)
        Me.TabPageUnidadeConsumidora.Controls.Add(Me.Label49)
        Me.TabPageUnidadeConsumidora.Controls.Add(Me.txtconslivre)
        Me.TabPageUnidadeConsumidora.Controls.Add(Me.txtbxrenda)
        Me.TabPageUnidadeConsumidora.Controls.Add(Me.txtAgencia)
        Me.TabPageUnidadeConsumidora.Controls.Add(Me.Label35)
        Me.TabPageUnidadeConsumidora.Controls.Add(Me.Label38)
        Me.TabPageUnidadeConsumidora.Controls.Add(Me.Label47)
        Me.TabPageUnidadeConsumidora.Controls.Add(Me.txtLocalEntrega)
        Me.TabPageUnidadeConsumidora.Controls.Add(Me.Label45)
        Me.TabPageUnidadeConsumidora.Controls.Add(Me.Label46)
        Me.TabPageUnidadeConsumidora.Controls.Add(Me.txtGrupo)
        Me.TabPageUnidadeConsumidora.Controls.Add(Me.txtMricroGeracao)
        Me.TabPageUnidadeConsumidora.Controls.Add(Me.txtTipoPadraoMedicao)
        Me.TabPageUnidadeConsumidora.Controls.Add(Me.Label43)
        Me.TabPageUnidadeConsumidora.Controls.Add(Me.txtNumeroMedidor)
        Me.TabPageUnidadeConsumidora.Controls.Add(Me.Label41)
        Me.TabPageUnidadeConsumidora.Controls.Add(Me.txtContaCorrente)
        Me.TabPageUnidadeConsumidora.Controls.Add(Me.Label32)
        Me.TabPageUnidadeConsumidora.Controls.Add(Me.txtFaseLigacao)
        Me.TabPageUnidadeConsumidora.Controls.Add(Me.txtFase)
        Me.TabPageUnidadeConsumidora.Controls.Add(Me.txtTensao)
        Me.TabPageUnidadeConsumidora.Controls.Add(Me.Label37)
        Me.TabPageUnidadeConsumidora.Controls.Add(Me.Label36)
        Me.TabPageUnidadeConsumidora.Controls.Add(Me.Label34)
        Me.TabPageUnidadeConsumidora.Controls.Add(Me.txtDiaVencto)
        Me.TabPageUnidadeConsumidora.Controls.Add(Me.Label44)
        Me.TabPageUnidadeConsumidora.Controls.Add(Me.txtClasse)
        Me.TabPageUnidadeConsumidora.Controls.Add(Me.Label33)
        Me.TabPageUnidadeConsumidora.Controls.Add(Me.txtTipoInstalacao)
        Me.TabPageUnidadeConsumidora.Controls.Add(Me.txtZlc)
        Me.TabPageUnidadeConsumidora.Controls.Add(Me.Label21)
        Me.TabPageUnidadeConsumidora.Controls.Add(Me.txtSitucaoUc)
        Me.TabPageUnidadeConsumidora.Controls.Add(Me.Label20)
        Me.TabPageUnidadeConsumidora.Controls.Add(Me.txtNomeUc)
        Me.TabPageUnidadeConsumidora.Controls.Add(Me.Label19)
        Me.TabPageUnidadeConsumidora.Controls.Add(Me.txtDistrito)
        Me.TabPageUnidadeConsumidora.Controls.Add(Me.Label18)
        Me.TabPageUnidadeConsumidora.Controls.Add(Me.Label17)
        Me.TabPageUnidadeConsumidora.Controls.Add(Me.txtMunicipio)
        Me.TabPageUnidadeConsumidora.Controls.Add(Me.txtCodigoUc)
        Me.TabPageUnidadeConsumidora.Controls.Add(Me.txtUf)
        Me.TabPageUnidadeConsumidora.Controls.Add(Me.txtEndereco)
        Me.TabPageUnidadeConsumidora.Controls.Add(Me.txtCep)
        Me.TabPageUnidadeConsumidora.Controls.Add(Me.labelEndereco)
        Me.TabPageUnidadeConsumidora.Controls.Add(Me.labelCep)
        Me.TabPageUnidadeConsumidora.Controls.Add(Me.labelNumero)
        Me.TabPageUnidadeConsumidora.Controls.Add(Me.labelCidade)
        Me.TabPageUnidadeConsumidora.Controls.Add(Me.txtBairro)
        Me.TabPageUnidadeConsumidora.Controls.Add(Me.txtNumero)
        Me.TabPageUnidadeConsumidora.Controls.Add(Me.txtComplemento)
        Me.TabPageUnidadeConsumidora.Controls.Add(Me.labelComplemento)
        Me.TabPageUnidadeConsumidora.Controls.Add(Me.labelBairro)
        Me.TabPageUnidadeConsumidora.Controls.Add(Me.Label22)
        Me.TabPageUnidadeConsumidora.Controls.Add(Me.txtBanco)
        Me.TabPageUnidadeConsumidora.Location = New System.Drawing.Point(4, 29)
        Me.TabPageUnidadeConsumidora.Name = "TabPageUnidadeConsumidora"
        Me.TabPageUnidadeConsumidora.Padding = New System.Windows.Forms.Padding(15, 3, 15, 7)
        Me.TabPageUnidadeConsumidora.Size = New System.Drawing.Size(1382, 237)
        Me.TabPageUnidadeConsumidora.TabIndex = 1
        Me.TabPageUnidadeConsumidora.Text = "Unidade Consumidora"
        Me.TabPageUnidadeConsumidora.UseVisualStyleBackColor = True
        '
        'Label50
        '
        Me.Label50.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label50.AutoSize = True
        Me.Label50.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label50.Location = New System.Drawing.Point(1028, 11)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(94, 20)
        Me.Label50.TabIndex = 55
        Me.Label50.Text = "Baixa Renda:"
        '
        'Label49
        '
        Me.Label49.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label49.AutoSize = True
        Me.Label49.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label49.Location = New System.Drawing.Point(825, 11)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(127, 20)
        Me.Label49.TabIndex = 54
        Me.Label49.Text = "Consumidor Livre:"
        '
        'txtconslivre
        '
        Me.txtconslivre.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtconslivre.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtconslivre.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtconslivre.Location = New System.Drawing.Point(958, 7)
        Me.txtconslivre.Name = "txtconslivre"
        Me.txtconslivre.ReadOnly = True
        Me.txtconslivre.Size = New System.Drawing.Size(61, 27)
        Me.txtconslivre.TabIndex = 53
        '
        'txtbxrenda
        '
        Me.txtbxrenda.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtbxrenda.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtbxrenda.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtbxrenda.Location = New System.Drawing.Point(1128, 7)
        Me.txtbxrenda.Name = "txtbxrenda"
        Me.txtbxrenda.ReadOnly = True
        Me.txtbxrenda.Size = New System.Drawing.Size(61, 27)
        Me.txtbxrenda.TabIndex = 52
        '
        'txtAgencia
        '
        Me.txtAgencia.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtAgencia.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAgencia.Location = New System.Drawing.Point(450, 151)
        Me.txtAgencia.Name = "txtAgencia"
        Me.txtAgencia.ReadOnly = True
        Me.txtAgencia.Size = New System.Drawing.Size(50, 27)
        Me.txtAgencia.TabIndex = 39
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.Location = New System.Drawing.Point(391, 155)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(66, 20)
        Me.Label35.TabIndex = 38
        Me.Label35.Text = "Agência:"
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.Location = New System.Drawing.Point(506, 155)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(88, 20)
        Me.Label38.TabIndex = 40
        Me.Label38.Text = "C/ Corrente:"
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label47.Location = New System.Drawing.Point(697, 212)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(63, 20)
        Me.Label47.TabIndex = 50
        Me.Label47.Text = "Entrega:"
        '
        'txtLocalEntrega
        '
        Me.txtLocalEntrega.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtLocalEntrega.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtLocalEntrega.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLocalEntrega.Location = New System.Drawing.Point(748, 208)
        Me.txtLocalEntrega.Name = "txtLocalEntrega"
        Me.txtLocalEntrega.ReadOnly = True
        Me.txtLocalEntrega.Size = New System.Drawing.Size(621, 27)
        Me.txtLocalEntrega.TabIndex = 51
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label45.Location = New System.Drawing.Point(506, 183)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(115, 20)
        Me.Label45.TabIndex = 48
        Me.Label45.Text = "Ger. Distribuída:"
        '
        'Label46
        '
        Me.Label46.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label46.AutoSize = True
        Me.Label46.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label46.Location = New System.Drawing.Point(424, 11)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(53, 20)
        Me.Label46.TabIndex = 46
        Me.Label46.Text = "Grupo:"
        '
        'txtGrupo
        '
        Me.txtGrupo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtGrupo.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtGrupo.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtGrupo.Location = New System.Drawing.Point(473, 7)
        Me.txtGrupo.Name = "txtGrupo"
        Me.txtGrupo.ReadOnly = True
        Me.txtGrupo.Size = New System.Drawing.Size(27, 27)
        Me.txtGrupo.TabIndex = 47
        '
        'txtMricroGeracao
        '
        Me.txtMricroGeracao.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtMricroGeracao.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMricroGeracao.Location = New System.Drawing.Point(603, 179)
        Me.txtMricroGeracao.Name = "txtMricroGeracao"
        Me.txtMricroGeracao.ReadOnly = True
        Me.txtMricroGeracao.Size = New System.Drawing.Size(88, 27)
        Me.txtMricroGeracao.TabIndex = 49
        '
        'txtTipoPadraoMedicao
        '
        Me.txtTipoPadraoMedicao.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtTipoPadraoMedicao.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTipoPadraoMedicao.Location = New System.Drawing.Point(111, 179)
        Me.txtTipoPadraoMedicao.Name = "txtTipoPadraoMedicao"
        Me.txtTipoPadraoMedicao.ReadOnly = True
        Me.txtTipoPadraoMedicao.Size = New System.Drawing.Size(389, 27)
        Me.txtTipoPadraoMedicao.TabIndex = 45
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.Location = New System.Drawing.Point(22, 183)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(104, 20)
        Me.Label43.TabIndex = 44
        Me.Label43.Text = "Tipo Medição:"
        '
        'txtNumeroMedidor
        '
        Me.txtNumeroMedidor.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtNumeroMedidor.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNumeroMedidor.Location = New System.Drawing.Point(111, 208)
        Me.txtNumeroMedidor.Name = "txtNumeroMedidor"
        Me.txtNumeroMedidor.ReadOnly = True
        Me.txtNumeroMedidor.Size = New System.Drawing.Size(166, 27)
        Me.txtNumeroMedidor.TabIndex = 43
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.Location = New System.Drawing.Point(50, 212)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(69, 20)
        Me.Label41.TabIndex = 42
        Me.Label41.Text = "Medidor:"
        '
        'txtContaCorrente
        '
        Me.txtContaCorrente.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtContaCorrente.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtContaCorrente.Location = New System.Drawing.Point(584, 151)
        Me.txtContaCorrente.Name = "txtContaCorrente"
        Me.txtContaCorrente.ReadOnly = True
        Me.txtContaCorrente.Size = New System.Drawing.Size(107, 27)
        Me.txtContaCorrente.TabIndex = 41
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(62, 154)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(53, 20)
        Me.Label32.TabIndex = 36
        Me.Label32.Text = "Banco:"
        '
        'txtFaseLigacao
        '
        Me.txtFaseLigacao.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtFaseLigacao.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFaseLigacao.Location = New System.Drawing.Point(450, 208)
        Me.txtFaseLigacao.Name = "txtFaseLigacao"
        Me.txtFaseLigacao.ReadOnly = True
        Me.txtFaseLigacao.Size = New System.Drawing.Size(50, 27)
        Me.txtFaseLigacao.TabIndex = 35
        Me.txtFaseLigacao.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtFase
        '
        Me.txtFase.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtFase.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFase.Location = New System.Drawing.Point(603, 208)
        Me.txtFase.Name = "txtFase"
        Me.txtFase.ReadOnly = True
        Me.txtFase.Size = New System.Drawing.Size(88, 27)
        Me.txtFase.TabIndex = 33
        '
        'txtTensao
        '
        Me.txtTensao.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtTensao.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTensao.Location = New System.Drawing.Point(335, 208)
        Me.txtTensao.Name = "txtTensao"
        Me.txtTensao.ReadOnly = True
        Me.txtTensao.Size = New System.Drawing.Size(60, 27)
        Me.txtTensao.TabIndex = 31
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.Location = New System.Drawing.Point(411, 212)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(40, 20)
        Me.Label37.TabIndex = 34
        Me.Label37.Text = "Fase:"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.Location = New System.Drawing.Point(558, 211)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(40, 20)
        Me.Label36.TabIndex = 32
        Me.Label36.Text = "Fase:"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(283, 212)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(58, 20)
        Me.Label34.TabIndex = 30
        Me.Label34.Text = "Tensão:"
        '
        'txtDiaVencto
        '
        Me.txtDiaVencto.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDiaVencto.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDiaVencto.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDiaVencto.Location = New System.Drawing.Point(1334, 7)
        Me.txtDiaVencto.Name = "txtDiaVencto"
        Me.txtDiaVencto.ReadOnly = True
        Me.txtDiaVencto.Size = New System.Drawing.Size(35, 27)
        Me.txtDiaVencto.TabIndex = 9
        '
        'Label44
        '
        Me.Label44.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label44.AutoSize = True
        Me.Label44.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label44.Location = New System.Drawing.Point(1210, 11)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(115, 20)
        Me.Label44.TabIndex = 8
        Me.Label44.Text = "Dia Vcto. Fatura:"
        '
        'txtClasse
        '
        Me.txtClasse.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtClasse.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtClasse.Location = New System.Drawing.Point(111, 122)
        Me.txtClasse.Name = "txtClasse"
        Me.txtClasse.ReadOnly = True
        Me.txtClasse.Size = New System.Drawing.Size(587, 27)
        Me.txtClasse.TabIndex = 29
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.Location = New System.Drawing.Point(62, 126)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(53, 20)
        Me.Label33.TabIndex = 28
        Me.Label33.Text = "Classe:"
        '
        'txtTipoInstalacao
        '
        Me.txtTipoInstalacao.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTipoInstalacao.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtTipoInstalacao.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTipoInstalacao.Location = New System.Drawing.Point(616, 7)
        Me.txtTipoInstalacao.Name = "txtTipoInstalacao"
        Me.txtTipoInstalacao.ReadOnly = True
        Me.txtTipoInstalacao.Size = New System.Drawing.Size(56, 27)
        Me.txtTipoInstalacao.TabIndex = 5
        '
        'txtZlc
        '
        Me.txtZlc.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtZlc.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtZlc.Location = New System.Drawing.Point(314, 7)
        Me.txtZlc.Name = "txtZlc"
        Me.txtZlc.ReadOnly = True
        Me.txtZlc.Size = New System.Drawing.Size(104, 27)
        Me.txtZlc.TabIndex = 3
        '
        'Label21
        '
        Me.Label21.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(202, 11)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(130, 20)
        Me.Label21.TabIndex = 2
        Me.Label21.Text = "Zona, Livre, Conta:"
        '
        'txtSitucaoUc
        '
        Me.txtSitucaoUc.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSitucaoUc.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtSitucaoUc.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSitucaoUc.Location = New System.Drawing.Point(739, 7)
        Me.txtSitucaoUc.Name = "txtSitucaoUc"
        Me.txtSitucaoUc.ReadOnly = True
        Me.txtSitucaoUc.Size = New System.Drawing.Size(80, 27)
        Me.txtSitucaoUc.TabIndex = 7
        '
        'Label20
        '
        Me.Label20.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(678, 11)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(69, 20)
        Me.Label20.TabIndex = 6
        Me.Label20.Text = "Situação:"
        '
        'txtNomeUc
        '
        Me.txtNomeUc.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNomeUc.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtNomeUc.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNomeUc.Location = New System.Drawing.Point(111, 35)
        Me.txtNomeUc.Name = "txtNomeUc"
        Me.txtNomeUc.ReadOnly = True
        Me.txtNomeUc.Size = New System.Drawing.Size(1258, 27)
        Me.txtNomeUc.TabIndex = 11
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(65, 38)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(53, 20)
        Me.Label19.TabIndex = 10
        Me.Label19.Text = "Nome:"
        '
        'txtDistrito
        '
        Me.txtDistrito.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDistrito.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDistrito.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDistrito.Location = New System.Drawing.Point(748, 179)
        Me.txtDistrito.Name = "txtDistrito"
        Me.txtDistrito.ReadOnly = True
        Me.txtDistrito.Size = New System.Drawing.Size(621, 27)
        Me.txtDistrito.TabIndex = 23
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(697, 183)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(61, 20)
        Me.Label18.TabIndex = 22
        Me.Label18.Text = "Distrito:"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(59, 11)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(61, 20)
        Me.Label17.TabIndex = 0
        Me.Label17.Text = "Código:"
        '
        'Label22
        '
        Me.Label22.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(521, 11)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(113, 20)
        Me.Label22.TabIndex = 4
        Me.Label22.Text = "Tipo Instalação:"
        '
        'txtBanco
        '
        Me.txtBanco.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtBanco.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBanco.Location = New System.Drawing.Point(111, 151)
        Me.txtBanco.Name = "txtBanco"
        Me.txtBanco.ReadOnly = True
        Me.txtBanco.Size = New System.Drawing.Size(274, 27)
        Me.txtBanco.TabIndex = 37
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "sit_ligado")
        Me.ImageList1.Images.SetKeyName(1, "sit_desligado")
        Me.ImageList1.Images.SetKeyName(2, "sit_cortado")
        Me.ImageList1.Images.SetKeyName(3, "sit_desativado")
        Me.ImageList1.Images.SetKeyName(4, "sit_naocortado.png")
        '
        'txtConsReg
        '
        Me.txtConsReg.Enabled = False
        Me.txtConsReg.Location = New System.Drawing.Point(275, 36)
        Me.txtConsReg.Name = "txtConsReg"
        Me.txtConsReg.Size = New System.Drawing.Size(62, 27)
        Me.txtConsReg.TabIndex = 9
        Me.txtConsReg.Visible = False
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Enabled = False
        Me.Label40.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.Location = New System.Drawing.Point(212, 34)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(70, 20)
        Me.Label40.TabIndex = 10
        Me.Label40.Text = "cons_reg:"
        Me.Label40.Visible = False
        '
        'btLimpar
        '
        Me.btLimpar.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btLimpar.Image = CType(resources.GetObject("btLimpar.Image"), System.Drawing.Image)
        Me.btLimpar.Location = New System.Drawing.Point(373, 5)
        Me.btLimpar.Name = "btLimpar"
        Me.btLimpar.Size = New System.Drawing.Size(25, 25)
        Me.btLimpar.TabIndex = 15
        Me.btLimpar.UseVisualStyleBackColor = True
        Me.btLimpar.Visible = False
        '
        'btPesquisarSub
        '
        Me.btPesquisarSub.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btPesquisarSub.Image = CType(resources.GetObject("btPesquisarSub.Image"), System.Drawing.Image)
        Me.btPesquisarSub.Location = New System.Drawing.Point(343, 5)
        Me.btPesquisarSub.Name = "btPesquisarSub"
        Me.btPesquisarSub.Size = New System.Drawing.Size(25, 25)
        Me.btPesquisarSub.TabIndex = 14
        Me.btPesquisarSub.UseVisualStyleBackColor = True
        Me.btPesquisarSub.Visible = False
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label48.Location = New System.Drawing.Point(220, 8)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(61, 20)
        Me.Label48.TabIndex = 12
        Me.Label48.Text = "Código:"
        Me.Label48.Visible = False
        '
        'txtNome
        '
        Me.txtNome.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNome.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNome.Location = New System.Drawing.Point(402, 7)
        Me.txtNome.Name = "txtNome"
        Me.txtNome.ReadOnly = True
        Me.txtNome.Size = New System.Drawing.Size(616, 27)
        Me.txtNome.TabIndex = 16
        Me.txtNome.Visible = False
        '
        'txtCodigo
        '
        Me.txtCodigo.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodigo.Location = New System.Drawing.Point(275, 7)
        Me.txtCodigo.Name = "txtCodigo"
        Me.txtCodigo.Size = New System.Drawing.Size(62, 27)
        Me.txtCodigo.TabIndex = 13
        Me.txtCodigo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtCodigo.Visible = False
        '
        'tsMenuInferior
        '
        Me.tsMenuInferior.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.tsMenuInferior.Enabled = False
        Me.tsMenuInferior.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tsMenuInferior.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.tsMenuInferior.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbInformacao, Me.btHistorico, Me.tsbConsultaSolicitacaoServico, Me.tsbReclamacao, Me.tsbSolicitacaoServico, Me.ToolStripLabel1, Me.tsbUrgenciaEmergencia, Me.tsbOutros})
        Me.tsMenuInferior.Location = New System.Drawing.Point(0, 534)
        Me.tsMenuInferior.Name = "tsMenuInferior"
        Me.tsMenuInferior.Padding = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.tsMenuInferior.ShowItemToolTips = False
        Me.tsMenuInferior.Size = New System.Drawing.Size(1414, 27)
        Me.tsMenuInferior.TabIndex = 6
        Me.tsMenuInferior.Text = "ToolStripEx1"
        '
        'tsbInformacao
        '
        Me.tsbInformacao.AutoToolTip = False
        Me.tsbInformacao.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuInformacao1001, Me.mnuInformacao1002, Me.mnuInformacao1003, Me.mnuInformacao1004, Me.mnuInformacao1005, Me.mnuInformacao1006, Me.mnuInformacao1007, Me.mnuInformacao1008, Me.mnuInformacao1009, Me.mnuInformacao1010, Me.mnuInformacao1011, Me.mnuInformacao1012})
        Me.tsbInformacao.Image = CType(resources.GetObject("tsbInformacao.Image"), System.Drawing.Image)
        Me.tsbInformacao.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbInformacao.Name = "tsbInformacao"
        Me.tsbInformacao.Size = New System.Drawing.Size(119, 24)
        Me.tsbInformacao.Text = "Informação"
        '
        'mnuInformacao1001
        '
        Me.mnuInformacao1001.Name = "mnuInformacao1001"
        Me.mnuInformacao1001.Size = New System.Drawing.Size(302, 26)
        Me.mnuInformacao1001.Text = "10.01 - Tarifas"
        '
        'mnuInformacao1002
        '
        Me.mnuInformacao1002.Name = "mnuInformacao1002"
        Me.mnuInformacao1002.Size = New System.Drawing.Size(302, 26)
        Me.mnuInformacao1002.Text = "10.02 - Ligação Nova"
        '
        'mnuInformacao1003
        '
        Me.mnuInformacao1003.Name = "mnuInformacao1003"
        Me.mnuInformacao1003.Size = New System.Drawing.Size(302, 26)
        Me.mnuInformacao1003.Text = "10.03 - Religação"
        '
        'mnuInformacao1004
        '
        Me.mnuInformacao1004.Name = "mnuInformacao1004"
        Me.mnuInformacao1004.Size = New System.Drawing.Size(302, 26)
        Me.mnuInformacao1004.Text = "10.04 - Residencial Baixa Renda"
        '
        'mnuInformacao1005
        '
        Me.mnuInformacao1005.Name = "mnuInformacao1005"
        Me.mnuInformacao1005.Size = New System.Drawing.Size(302, 26)
        Me.mnuInformacao1005.Text = "10.05 - Leitura de Medidores"
        '
        'mnuInformacao1006
        '
        Me.mnuInformacao1006.Name = "mnuInformacao1006"
        Me.mnuInformacao1006.Size = New System.Drawing.Size(302, 26)
        Me.mnuInformacao1006.Text = "10.06 - Normas Técnicas"
        '
        'mnuInformacao1007
        '
        Me.mnuInformacao1007.Name = "mnuInformacao1007"
        Me.mnuInformacao1007.Size = New System.Drawing.Size(302, 26)
        Me.mnuInformacao1007.Text = "10.07 - Faturas"
        '
        'mnuInformacao1008
        '
        Me.mnuInformacao1008.Name = "mnuInformacao1008"
        Me.mnuInformacao1008.Size = New System.Drawing.Size(302, 26)
        Me.mnuInformacao1008.Text = "10.08 - Prazos"
        '
        'mnuInformacao1009
        '
        Me.mnuInformacao1009.Name = "mnuInformacao1009"
        Me.mnuInformacao1009.Size = New System.Drawing.Size(302, 26)
        Me.mnuInformacao1009.Text = "10.09 - Iluminação Pública"
        '
        'mnuInformacao1010
        '
        Me.mnuInformacao1010.Name = "mnuInformacao1010"
        Me.mnuInformacao1010.Size = New System.Drawing.Size(302, 26)
        Me.mnuInformacao1010.Text = "10.10 - Danos e Ressarcimentos"
        '
        'mnuInformacao1011
        '
        Me.mnuInformacao1011.Name = "mnuInformacao1011"
        Me.mnuInformacao1011.Size = New System.Drawing.Size(302, 26)
        Me.mnuInformacao1011.Text = "10.11 - Horário de Verão"
        '
        'mnuInformacao1012
        '
        Me.mnuInformacao1012.Name = "mnuInformacao1012"
        Me.mnuInformacao1012.Size = New System.Drawing.Size(302, 26)
        Me.mnuInformacao1012.Text = "10.12 - Outros"
        '
        'btHistorico
        '
        Me.btHistorico.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.btHistorico.AutoToolTip = False
        Me.btHistorico.Image = CType(resources.GetObject("btHistorico.Image"), System.Drawing.Image)
        Me.btHistorico.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btHistorico.Name = "btHistorico"
        Me.btHistorico.Size = New System.Drawing.Size(93, 24)
        Me.btHistorico.Text = "Histórico"
        '
        'tsbConsultaSolicitacaoServico
        '
        Me.tsbConsultaSolicitacaoServico.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.tsbConsultaSolicitacaoServico.AutoToolTip = False
        Me.tsbConsultaSolicitacaoServico.Image = CType(resources.GetObject("tsbConsultaSolicitacaoServico.Image"), System.Drawing.Image)
        Me.tsbConsultaSolicitacaoServico.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbConsultaSolicitacaoServico.Name = "tsbConsultaSolicitacaoServico"
        Me.tsbConsultaSolicitacaoServico.Size = New System.Drawing.Size(185, 24)
        Me.tsbConsultaSolicitacaoServico.Text = "Solicitações de Serviço"
        '
        'tsbReclamacao
        '
        Me.tsbReclamacao.AutoToolTip = False
        Me.tsbReclamacao.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuReclamacao2001, Me.mnuReclamacao2002, Me.mnuReclamacao2003, Me.mnuReclamacao2004, Me.mnuReclamacao2005, Me.mnuReclamacao2006, Me.mnuReclamacao2007, Me.mnuReclamacao2008, Me.mnuReclamacao2009, Me.mnuReclamacao2010, Me.mnuReclamacao2011, Me.mnuReclamacao2012, Me.mnuReclamacao2013, Me.mnuReclamacao2014, Me.mnuReclamacao2015, Me.mnuReclamacao2016, Me.mnuReclamacao2017})
        Me.tsbReclamacao.Image = CType(resources.GetObject("tsbReclamacao.Image"), System.Drawing.Image)
        Me.tsbReclamacao.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbReclamacao.Name = "tsbReclamacao"
        Me.tsbReclamacao.Size = New System.Drawing.Size(124, 24)
        Me.tsbReclamacao.Text = "Reclamação"
        '
        'mnuReclamacao2001
        '
        Me.mnuReclamacao2001.Name = "mnuReclamacao2001"
        Me.mnuReclamacao2001.Size = New System.Drawing.Size(490, 26)
        Me.mnuReclamacao2001.Text = "20.01 - Tarifas"
        '
        'mnuReclamacao2002
        '
        Me.mnuReclamacao2002.Name = "mnuReclamacao2002"
        Me.mnuReclamacao2002.Size = New System.Drawing.Size(490, 26)
        Me.mnuReclamacao2002.Text = "20.02 - Faturas"
        '
        'mnuReclamacao2003
        '
        Me.mnuReclamacao2003.Name = "mnuReclamacao2003"
        Me.mnuReclamacao2003.Size = New System.Drawing.Size(490, 26)
        Me.mnuReclamacao2003.Text = "20.03 - Suspensão Indevida"
        '
        'mnuReclamacao2004
        '
        Me.mnuReclamacao2004.Name = "mnuReclamacao2004"
        Me.mnuReclamacao2004.Size = New System.Drawing.Size(490, 26)
        Me.mnuReclamacao2004.Text = "20.04 - Atendimento"
        '
        'mnuReclamacao2005
        '
        Me.mnuReclamacao2005.Name = "mnuReclamacao2005"
        Me.mnuReclamacao2005.Size = New System.Drawing.Size(490, 26)
        Me.mnuReclamacao2005.Text = "20.05 - Prazos"
        '
        'mnuReclamacao2006
        '
        Me.mnuReclamacao2006.Name = "mnuReclamacao2006"
        Me.mnuReclamacao2006.Size = New System.Drawing.Size(490, 26)
        Me.mnuReclamacao2006.Text = "20.06 - Tensão do Fornecimento"
        '
        'mnuReclamacao2007
        '
        Me.mnuReclamacao2007.Name = "mnuReclamacao2007"
        Me.mnuReclamacao2007.Size = New System.Drawing.Size(490, 26)
        Me.mnuReclamacao2007.Text = "20.07 - Problemas de Instalação na UC"
        '
        'mnuReclamacao2008
        '
        Me.mnuReclamacao2008.Name = "mnuReclamacao2008"
        Me.mnuReclamacao2008.Size = New System.Drawing.Size(490, 26)
        Me.mnuReclamacao2008.Text = "20.08 - Danos Elétricos"
        '
        'mnuReclamacao2009
        '
        Me.mnuReclamacao2009.Name = "mnuReclamacao2009"
        Me.mnuReclamacao2009.Size = New System.Drawing.Size(490, 26)
        Me.mnuReclamacao2009.Text = "20.09 - Indisponibilidade de Agência/Posto de Atendimento"
        '
        'mnuReclamacao2010
        '
        Me.mnuReclamacao2010.Name = "mnuReclamacao2010"
        Me.mnuReclamacao2010.Size = New System.Drawing.Size(490, 26)
        Me.mnuReclamacao2010.Text = "20.10 - Alteração Cadastral"
        '
        'mnuReclamacao2011
        '
        Me.mnuReclamacao2011.Name = "mnuReclamacao2011"
        Me.mnuReclamacao2011.Size = New System.Drawing.Size(490, 26)
        Me.mnuReclamacao2011.Text = "20.11 - Variação de Consumo"
        '
        'mnuReclamacao2012
        '
        Me.mnuReclamacao2012.Name = "mnuReclamacao2012"
        Me.mnuReclamacao2012.Size = New System.Drawing.Size(490, 26)
        Me.mnuReclamacao2012.Text = "20.12 - Erro de Leitura"
        '
        'mnuReclamacao2013
        '
        Me.mnuReclamacao2013.Name = "mnuReclamacao2013"
        Me.mnuReclamacao2013.Size = New System.Drawing.Size(490, 26)
        Me.mnuReclamacao2013.Text = "20.13 - Apresentação / Entrega de Fatura"
        '
        'mnuReclamacao2014
        '
        Me.mnuReclamacao2014.Name = "mnuReclamacao2014"
        Me.mnuReclamacao2014.Size = New System.Drawing.Size(490, 26)
        Me.mnuReclamacao2014.Text = "20.14 - Custo de Disponibilidade"
        '
        'mnuReclamacao2015
        '
        Me.mnuReclamacao2015.Name = "mnuReclamacao2015"
        Me.mnuReclamacao2015.Size = New System.Drawing.Size(490, 26)
        Me.mnuReclamacao2015.Text = "20.15 - Cobrança por Irregularidade"
        '
        'mnuReclamacao2016
        '
        Me.mnuReclamacao2016.Name = "mnuReclamacao2016"
        Me.mnuReclamacao2016.Size = New System.Drawing.Size(490, 26)
        Me.mnuReclamacao2016.Text = "20.16 - Cobrança Indevida de Atividade Acessória"
        '
        'mnuReclamacao2017
        '
        Me.mnuReclamacao2017.Name = "mnuReclamacao2017"
        Me.mnuReclamacao2017.Size = New System.Drawing.Size(490, 26)
        Me.mnuReclamacao2017.Text = "20.17 - Outros"
        '
        'tsbSolicitacaoServico
        '
        Me.tsbSolicitacaoServico.AutoToolTip = False
        Me.tsbSolicitacaoServico.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuSolicitacaoServicos3001, Me.mnuSolicitacaoServicos3002, Me.mnuSolicitacaoServicos3003, Me.mnuSolicitacaoServicos3004, Me.mnuSolicitacaoServicos3005, Me.mnuSolicitacaoServicos3006, Me.mnuSolicitacaoServicos3007, Me.mnuSolicitacaoServicos3008, Me.mnuSolicitacaoServicos3009, Me.mnuSolicitacaoServicos3010, Me.mnuSolicitacaoServicos3011, Me.mnuSolicitacaoServicos3012, Me.mnuSolicitacaoServicos3013})
        Me.tsbSolicitacaoServico.Image = CType(resources.GetObject("tsbSolicitacaoServico.Image"), System.Drawing.Image)
        Me.tsbSolicitacaoServico.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbSolicitacaoServico.Name = "tsbSolicitacaoServico"
        Me.tsbSolicitacaoServico.Size = New System.Drawing.Size(189, 24)
        Me.tsbSolicitacaoServico.Text = "Solicitação de Serviço"
        '
        'mnuSolicitacaoServicos3001
        '
        Me.mnuSolicitacaoServicos3001.Name = "mnuSolicitacaoServicos3001"
        Me.mnuSolicitacaoServicos3001.Size = New System.Drawing.Size(490, 26)
        Me.mnuSolicitacaoServicos3001.Text = "30.01 - Ligação Nova"
        '
        'mnuSolicitacaoServicos3002
        '
        Me.mnuSolicitacaoServicos3002.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuSolicitacaoServicos300201, Me.mnuSolicitacaoServicos300202})
        Me.mnuSolicitacaoServicos3002.Name = "mnuSolicitacaoServicos3002"
        Me.mnuSolicitacaoServicos3002.Size = New System.Drawing.Size(490, 26)
        Me.mnuSolicitacaoServicos3002.Text = "30.02 - Religação"
        '
        'mnuSolicitacaoServicos300201
        '
        Me.mnuSolicitacaoServicos300201.Name = "mnuSolicitacaoServicos300201"
        Me.mnuSolicitacaoServicos300201.Size = New System.Drawing.Size(310, 26)
        Me.mnuSolicitacaoServicos300201.Text = "30.02.01 - Religação Normal"
        '
        'mnuSolicitacaoServicos300202
        '
        Me.mnuSolicitacaoServicos300202.Name = "mnuSolicitacaoServicos300202"
        Me.mnuSolicitacaoServicos300202.Size = New System.Drawing.Size(310, 26)
        Me.mnuSolicitacaoServicos300202.Text = "30.02.02 - Religação de Urgência"
        '
        'mnuSolicitacaoServicos3003
        '
        Me.mnuSolicitacaoServicos3003.Name = "mnuSolicitacaoServicos3003"
        Me.mnuSolicitacaoServicos3003.Size = New System.Drawing.Size(490, 26)
        Me.mnuSolicitacaoServicos3003.Text = "30.03 - Desligamento de Unidade Consumidora"
        '
        'mnuSolicitacaoServicos3004
        '
        Me.mnuSolicitacaoServicos3004.Name = "mnuSolicitacaoServicos3004"
        Me.mnuSolicitacaoServicos3004.Size = New System.Drawing.Size(490, 26)
        Me.mnuSolicitacaoServicos3004.Text = "30.04 - Alteração Cadastral"
        '
        'mnuSolicitacaoServicos3005
        '
        Me.mnuSolicitacaoServicos3005.Name = "mnuSolicitacaoServicos3005"
        Me.mnuSolicitacaoServicos3005.Size = New System.Drawing.Size(490, 26)
        Me.mnuSolicitacaoServicos3005.Text = "30.05 - 2ª Via de Fatura"
        '
        'mnuSolicitacaoServicos3006
        '
        Me.mnuSolicitacaoServicos3006.Name = "mnuSolicitacaoServicos3006"
        Me.mnuSolicitacaoServicos3006.Size = New System.Drawing.Size(490, 26)
        Me.mnuSolicitacaoServicos3006.Text = "30.06 - Verificação de Leitura do Medidor"
        '
        'mnuSolicitacaoServicos3007
        '
        Me.mnuSolicitacaoServicos3007.Name = "mnuSolicitacaoServicos3007"
        Me.mnuSolicitacaoServicos3007.Size = New System.Drawing.Size(490, 26)
        Me.mnuSolicitacaoServicos3007.Text = "30.07 - Aferição de Medidor"
        '
        'mnuSolicitacaoServicos3008
        '
        Me.mnuSolicitacaoServicos3008.Name = "mnuSolicitacaoServicos3008"
        Me.mnuSolicitacaoServicos3008.Size = New System.Drawing.Size(490, 26)
        Me.mnuSolicitacaoServicos3008.Text = "30.08 - Alteração de Carga"
        '
        'mnuSolicitacaoServicos3009
        '
        Me.mnuSolicitacaoServicos3009.Name = "mnuSolicitacaoServicos3009"
        Me.mnuSolicitacaoServicos3009.Size = New System.Drawing.Size(490, 26)
        Me.mnuSolicitacaoServicos3009.Text = "30.09 - Rompimento de Elo Fusível/Disjuntor"
        '
        'mnuSolicitacaoServicos3010
        '
        Me.mnuSolicitacaoServicos3010.Name = "mnuSolicitacaoServicos3010"
        Me.mnuSolicitacaoServicos3010.Size = New System.Drawing.Size(490, 26)
        Me.mnuSolicitacaoServicos3010.Text = "30.10 - Troca de Medidor"
        '
        'mnuSolicitacaoServicos3011
        '
        Me.mnuSolicitacaoServicos3011.Name = "mnuSolicitacaoServicos3011"
        Me.mnuSolicitacaoServicos3011.Size = New System.Drawing.Size(490, 26)
        Me.mnuSolicitacaoServicos3011.Text = "30.11 - Solicitação de Cancelamento de Atividade Acessória"
        '
        'mnuSolicitacaoServicos3012
        '
        Me.mnuSolicitacaoServicos3012.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuSolicitacaoServicos301201, Me.mnuSolicitacaoServicos301202, Me.mnuSolicitacaoServicos301203, Me.mnuSolicitacaoServicos301204, Me.mnuSolicitacaoServicos301205, Me.mnuSolicitacaoServicos301206, Me.mnuSolicitacaoServicos301207, Me.mnuSolicitacaoServicos301208, Me.mnuSolicitacaoServicos301209, Me.mnuSolicitacaoServicos301210, Me.mnuSolicitacaoServicos301211, Me.mnuSolicitacaoServicos301212, Me.mnuSolicitacaoServicos301213, Me.mnuSolicitacaoServicos301214})
        Me.mnuSolicitacaoServicos3012.Name = "mnuSolicitacaoServicos3012"
        Me.mnuSolicitacaoServicos3012.Size = New System.Drawing.Size(490, 26)
        Me.mnuSolicitacaoServicos3012.Text = "30.12 - Outros"
        '
        'mnuSolicitacaoServicos301201
        '
        Me.mnuSolicitacaoServicos301201.Name = "mnuSolicitacaoServicos301201"
        Me.mnuSolicitacaoServicos301201.Size = New System.Drawing.Size(407, 26)
        Me.mnuSolicitacaoServicos301201.Text = "30.12.01 - Transf. Titularidade"
        '
        'mnuSolicitacaoServicos301202
        '
        Me.mnuSolicitacaoServicos301202.Name = "mnuSolicitacaoServicos301202"
        Me.mnuSolicitacaoServicos301202.Size = New System.Drawing.Size(407, 26)
        Me.mnuSolicitacaoServicos301202.Text = "30.12.02 - Convênios, Diversos e Outros"
        '
        'mnuSolicitacaoServicos301203
        '
        Me.mnuSolicitacaoServicos301203.Name = "mnuSolicitacaoServicos301203"
        Me.mnuSolicitacaoServicos301203.Size = New System.Drawing.Size(407, 26)
        Me.mnuSolicitacaoServicos301203.Text = "30.12.03 - Controle NIS/BPC"
        '
        'mnuSolicitacaoServicos301204
        '
        Me.mnuSolicitacaoServicos301204.Name = "mnuSolicitacaoServicos301204"
        Me.mnuSolicitacaoServicos301204.Size = New System.Drawing.Size(407, 26)
        Me.mnuSolicitacaoServicos301204.Text = "30.12.04 - Retirada de Ramal"
        '
        'mnuSolicitacaoServicos301205
        '
        Me.mnuSolicitacaoServicos301205.Name = "mnuSolicitacaoServicos301205"
        Me.mnuSolicitacaoServicos301205.Size = New System.Drawing.Size(407, 26)
        Me.mnuSolicitacaoServicos301205.Text = "30.12.05 - Substituição de Ramal de Entrada"
        '
        'mnuSolicitacaoServicos301206
        '
        Me.mnuSolicitacaoServicos301206.Name = "mnuSolicitacaoServicos301206"
        Me.mnuSolicitacaoServicos301206.Size = New System.Drawing.Size(407, 26)
        Me.mnuSolicitacaoServicos301206.Text = "30.12.06 - Desligamento Programado"
        '
        'mnuSolicitacaoServicos301207
        '
        Me.mnuSolicitacaoServicos301207.Name = "mnuSolicitacaoServicos301207"
        Me.mnuSolicitacaoServicos301207.Size = New System.Drawing.Size(407, 26)
        Me.mnuSolicitacaoServicos301207.Text = "30.12.07 - Religação Programada"
        '
        'mnuSolicitacaoServicos301208
        '
        Me.mnuSolicitacaoServicos301208.Name = "mnuSolicitacaoServicos301208"
        Me.mnuSolicitacaoServicos301208.Size = New System.Drawing.Size(407, 26)
        Me.mnuSolicitacaoServicos301208.Text = "30.12.08 - Troca de Local de Padrão"
        '
        'mnuSolicitacaoServicos301209
        '
        Me.mnuSolicitacaoServicos301209.Name = "mnuSolicitacaoServicos301209"
        Me.mnuSolicitacaoServicos301209.Size = New System.Drawing.Size(407, 26)
        Me.mnuSolicitacaoServicos301209.Text = "30.12.09 - Parcelamento de Dívidas"
        '
        'mnuSolicitacaoServicos301210
        '
        Me.mnuSolicitacaoServicos301210.Name = "mnuSolicitacaoServicos301210"
        Me.mnuSolicitacaoServicos301210.Size = New System.Drawing.Size(407, 26)
        Me.mnuSolicitacaoServicos301210.Text = "30.12.10 - Alteração de Vencimento"
        '
        'mnuSolicitacaoServicos301211
        '
        Me.mnuSolicitacaoServicos301211.Name = "mnuSolicitacaoServicos301211"
        Me.mnuSolicitacaoServicos301211.Size = New System.Drawing.Size(407, 26)
        Me.mnuSolicitacaoServicos301211.Text = "30.12.11 - Correção de Tensão de Fornecimento"
        '
        'mnuSolicitacaoServicos301212
        '
        Me.mnuSolicitacaoServicos301212.Name = "mnuSolicitacaoServicos301212"
        Me.mnuSolicitacaoServicos301212.Size = New System.Drawing.Size(407, 26)
        Me.mnuSolicitacaoServicos301212.Text = "30.12.12 - Inativação de Unidade Consumidora"
        '
        'mnuSolicitacaoServicos301213
        '
        Me.mnuSolicitacaoServicos301213.Name = "mnuSolicitacaoServicos301213"
        Me.mnuSolicitacaoServicos301213.Size = New System.Drawing.Size(407, 26)
        Me.mnuSolicitacaoServicos301213.Text = "30.12.13 - Suspensão por Deficiência Técnica"
        '
        'mnuSolicitacaoServicos301214
        '
        Me.mnuSolicitacaoServicos301214.Name = "mnuSolicitacaoServicos301214"
        Me.mnuSolicitacaoServicos301214.Size = New System.Drawing.Size(407, 26)
        Me.mnuSolicitacaoServicos301214.Text = "30.12.14 - Troca de Situação"
        '
        'mnuSolicitacaoServicos3013
        '
        Me.mnuSolicitacaoServicos3013.Name = "mnuSolicitacaoServicos3013"
        Me.mnuSolicitacaoServicos3013.Size = New System.Drawing.Size(490, 26)
        Me.mnuSolicitacaoServicos3013.Text = "30.13 - Outros (Empresa)"
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripLabel1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(81, 24)
        Me.ToolStripLabel1.Text = "Consultar:"
        '
        'tsbUrgenciaEmergencia
        '
        Me.tsbUrgenciaEmergencia.AutoToolTip = False
        Me.tsbUrgenciaEmergencia.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuUrgenciaEmergencia20001, Me.mnuUrgenciaEmergencia20002, Me.mnuUrgenciaEmergencia20003, Me.mnuUrgenciaEmergencia20004, Me.mnuUrgenciaEmergencia20005})
        Me.tsbUrgenciaEmergencia.Image = CType(resources.GetObject("tsbUrgenciaEmergencia.Image"), System.Drawing.Image)
        Me.tsbUrgenciaEmergencia.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbUrgenciaEmergencia.Name = "tsbUrgenciaEmergencia"
        Me.tsbUrgenciaEmergencia.Size = New System.Drawing.Size(186, 24)
        Me.tsbUrgenciaEmergencia.Text = "Urgência/Emergência"
        '
        'mnuUrgenciaEmergencia20001
        '
        Me.mnuUrgenciaEmergencia20001.Name = "mnuUrgenciaEmergencia20001"
        Me.mnuUrgenciaEmergencia20001.Size = New System.Drawing.Size(255, 26)
        Me.mnuUrgenciaEmergencia20001.Text = "200.01 - Falta de Energia"
        '
        'mnuUrgenciaEmergencia20002
        '
        Me.mnuUrgenciaEmergencia20002.Name = "mnuUrgenciaEmergencia20002"
        Me.mnuUrgenciaEmergencia20002.Size = New System.Drawing.Size(255, 26)
        Me.mnuUrgenciaEmergencia20002.Text = "200.02 - Fio Partido"
        '
        'mnuUrgenciaEmergencia20003
        '
        Me.mnuUrgenciaEmergencia20003.Name = "mnuUrgenciaEmergencia20003"
        Me.mnuUrgenciaEmergencia20003.Size = New System.Drawing.Size(255, 26)
        Me.mnuUrgenciaEmergencia20003.Text = "200.03 - Postes"
        '
        'mnuUrgenciaEmergencia20004
        '
        Me.mnuUrgenciaEmergencia20004.Name = "mnuUrgenciaEmergencia20004"
        Me.mnuUrgenciaEmergencia20004.Size = New System.Drawing.Size(255, 26)
        Me.mnuUrgenciaEmergencia20004.Text = "200.04 - Transformador"
        '
        'mnuUrgenciaEmergencia20005
        '
        Me.mnuUrgenciaEmergencia20005.Name = "mnuUrgenciaEmergencia20005"
        Me.mnuUrgenciaEmergencia20005.Size = New System.Drawing.Size(255, 26)
        Me.mnuUrgenciaEmergencia20005.Text = "200.05 - Outros"
        '
        'tsbOutros
        '
        Me.tsbOutros.AutoToolTip = False
        Me.tsbOutros.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuOutros40, Me.mnuOutros50, Me.mnuOutros60, Me.mnuOutros70, Me.mnuOutros90})
        Me.tsbOutros.Image = My.Resources.Resources.comment_edit
        Me.tsbOutros.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbOutros.Name = "tsbOutros"
        Me.tsbOutros.Size = New System.Drawing.Size(87, 24)
        Me.tsbOutros.Text = "Outros"
        '
        'mnuOutros40
        '
        Me.mnuOutros40.Name = "mnuOutros40"
        Me.mnuOutros40.Size = New System.Drawing.Size(299, 26)
        Me.mnuOutros40.Text = "40 - Iluminação Pública"
        '
        'mnuOutros50
        '
        Me.mnuOutros50.Name = "mnuOutros50"
        Me.mnuOutros50.Size = New System.Drawing.Size(299, 26)
        Me.mnuOutros50.Text = "50 - Elogios"
        '
        'mnuOutros60
        '
        Me.mnuOutros60.Name = "mnuOutros60"
        Me.mnuOutros60.Size = New System.Drawing.Size(299, 26)
        Me.mnuOutros60.Text = "60 - Improcedente"
        '
        'mnuOutros70
        '
        Me.mnuOutros70.Name = "mnuOutros70"
        Me.mnuOutros70.Size = New System.Drawing.Size(299, 26)
        Me.mnuOutros70.Text = "70 -  Outros"
        '
        'mnuOutros90
        '
        Me.mnuOutros90.Name = "mnuOutros90"
        Me.mnuOutros90.Size = New System.Drawing.Size(299, 26)
        Me.mnuOutros90.Text = "90 - Antecipação Parcelamento"
        '
        'tsMenuSuperior
        '
        Me.tsMenuSuperior.Dock = System.Windows.Forms.DockStyle.None
        Me.tsMenuSuperior.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.tsMenuSuperior.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btIniciarAtendimento, Me.btFinalizarAtendimento, Me.ToolStripSeparator3, Me.btFechar, Me.btAjuda})
        Me.tsMenuSuperior.Location = New System.Drawing.Point(0, 0)
        Me.tsMenuSuperior.Name = "tsMenuSuperior"
        Me.tsMenuSuperior.Padding = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.tsMenuSuperior.Size = New System.Drawing.Size(249, 59)
        Me.tsMenuSuperior.TabIndex = 0
        Me.tsMenuSuperior.Text = "ToolStripEx1"
        '
        'btIniciarAtendimento
        '
        Me.btIniciarAtendimento.Image = CType(resources.GetObject("btIniciarAtendimento.Image"), System.Drawing.Image)
        Me.btIniciarAtendimento.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btIniciarAtendimento.Name = "btIniciarAtendimento"
        Me.btIniciarAtendimento.Size = New System.Drawing.Size(53, 56)
        Me.btIniciarAtendimento.Text = "Iniciar"
        Me.btIniciarAtendimento.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'btFinalizarAtendimento
        '
        Me.btFinalizarAtendimento.Image = CType(resources.GetObject("btFinalizarAtendimento.Image"), System.Drawing.Image)
        Me.btFinalizarAtendimento.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btFinalizarAtendimento.Name = "btFinalizarAtendimento"
        Me.btFinalizarAtendimento.Size = New System.Drawing.Size(68, 56)
        Me.btFinalizarAtendimento.Text = "Finalizar"
        Me.btFinalizarAtendimento.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 59)
        '
        'btFechar
        '
        Me.btFechar.Image = CType(resources.GetObject("btFechar.Image"), System.Drawing.Image)
        Me.btFechar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btFechar.Name = "btFechar"
        Me.btFechar.Size = New System.Drawing.Size(56, 56)
        Me.btFechar.Text = "Fechar"
        Me.btFechar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'btAjuda
        '
        Me.btAjuda.Image = My.Resources.Resources.help
        Me.btAjuda.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btAjuda.Name = "btAjuda"
        Me.btAjuda.Size = New System.Drawing.Size(52, 56)
        Me.btAjuda.Text = "Ajuda"
        Me.btAjuda.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'lblMsg_Parcelamento
        '
        Me.lblMsg_Parcelamento.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblMsg_Parcelamento.Font = New System.Drawing.Font("Segoe UI Semibold", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMsg_Parcelamento.ForeColor = System.Drawing.Color.Red
        Me.lblMsg_Parcelamento.Location = New System.Drawing.Point(0, 0)
        Me.lblMsg_Parcelamento.Name = "lblMsg_Parcelamento"
        Me.lblMsg_Parcelamento.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblMsg_Parcelamento.Size = New System.Drawing.Size(283, 25)
        Me.lblMsg_Parcelamento.TabIndex = 0
        Me.lblMsg_Parcelamento.Text = "CONSUMIDOR POSSUI PARCELAMENTO"
        Me.lblMsg_Parcelamento.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel2
        '
        Me.Panel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel2.Controls.Add(Me.lblMsg_Parcelamento)
        Me.Panel2.Location = New System.Drawing.Point(862, 250)
        Me.Panel2.MaximumSize = New System.Drawing.Size(283, 25)
        Me.Panel2.MinimumSize = New System.Drawing.Size(283, 25)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(283, 25)
        Me.Panel2.TabIndex = 11
        '
        'lblMsg
        '
        Me.lblMsg.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblMsg.Font = New System.Drawing.Font("Segoe UI Semibold", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMsg.ForeColor = System.Drawing.Color.Red
        Me.lblMsg.Location = New System.Drawing.Point(0, 0)
        Me.lblMsg.Name = "lblMsg"
        Me.lblMsg.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblMsg.Size = New System.Drawing.Size(235, 25)
        Me.lblMsg.TabIndex = 0
        Me.lblMsg.Text = "CONSUMIDOR POSSUI DÍVIDAS"
        Me.lblMsg.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.AutoSize = True
        Me.Panel1.Controls.Add(Me.lblMsg)
        Me.Panel1.Location = New System.Drawing.Point(1163, 250)
        Me.Panel1.MaximumSize = New System.Drawing.Size(235, 25)
        Me.Panel1.MinimumSize = New System.Drawing.Size(235, 25)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(235, 25)
        Me.Panel1.TabIndex = 1
        '
        'Panel3
        '
        Me.Panel3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Panel3.AutoSize = True
        Me.Panel3.Controls.Add(Me.lblMsg_Vital)
        Me.Panel3.Location = New System.Drawing.Point(240, 250)
        Me.Panel3.MaximumSize = New System.Drawing.Size(158, 25)
        Me.Panel3.MinimumSize = New System.Drawing.Size(158, 25)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(158, 25)
        Me.Panel3.TabIndex = 2
        '
        'lblMsg_Vital
        '
        Me.lblMsg_Vital.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblMsg_Vital.Font = New System.Drawing.Font("Segoe UI Semibold", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMsg_Vital.ForeColor = System.Drawing.Color.Red
        Me.lblMsg_Vital.Location = New System.Drawing.Point(0, 0)
        Me.lblMsg_Vital.Name = "lblMsg_Vital"
        Me.lblMsg_Vital.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblMsg_Vital.Size = New System.Drawing.Size(158, 25)
        Me.lblMsg_Vital.TabIndex = 0
        Me.lblMsg_Vital.Text = "CONSUMIDOR VITAL"
        Me.lblMsg_Vital.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frmAtendimentoComercial
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1414, 561)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.btLimpar)
        Me.Controls.Add(Me.btPesquisarSub)
        Me.Controls.Add(Me.Label48)
        Me.Controls.Add(Me.txtNome)
        Me.Controls.Add(Me.txtCodigo)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Label40)
        Me.Controls.Add(Me.txtConsReg)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.gpbTipoAtendimento)
        Me.Controls.Add(Me.tsMenuInferior)
        Me.Controls.Add(Me.txtProtocolo)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.tsMenuSuperior)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KeyPreview = True
        Me.Name = "frmAtendimentoComercial"
        Me.ShowInTaskbar = False
        Me.Text = "Atendimento Comercial"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.dtgResultado, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gpbTipoAtendimento.ResumeLayout(False)
        Me.gpbTipoAtendimento.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPageConsumidor.ResumeLayout(False)
        Me.TabPageConsumidor.PerformLayout()
        Me.TabPageUnidadeConsumidora.ResumeLayout(False)
        Me.TabPageUnidadeConsumidora.PerformLayout()
        Me.tsMenuInferior.ResumeLayout(False)
        Me.tsMenuInferior.PerformLayout()
        Me.tsMenuSuperior.ResumeLayout(False)
        Me.tsMenuSuperior.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class

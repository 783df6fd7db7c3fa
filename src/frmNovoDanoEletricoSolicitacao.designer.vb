Partial Class frmNovoDanoEletricoSolicitacao
    Inherits System.Windows.Forms.Form

    'OBSERVAÇÃO: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmNovoDanoEletricoSolicitacao))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle24 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle25 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.tspMenuPrincipal = New System.Windows.Forms.ToolStrip()
        Me.tsbMenuPrincipal_Salvar = New System.Windows.Forms.ToolStripButton()
        Me.tsbMenuPrincipal_Fechar = New System.Windows.Forms.ToolStripButton()
        Me.gbxDadosPrincipais = New System.Windows.Forms.GroupBox()
        Me.btnUC_Atualizar = New System.Windows.Forms.Button()
        Me.lblUC_Celular = New System.Windows.Forms.Label()
        Me.lblUC_Fax = New System.Windows.Forms.Label()
        Me.lblUC_Telefone = New System.Windows.Forms.Label()
        Me.txtUC_Fax = New System.Windows.Forms.MaskedTextBox()
        Me.txtUC_Celular = New System.Windows.Forms.MaskedTextBox()
        Me.txtUC_Telefone = New System.Windows.Forms.MaskedTextBox()
        Me.lblUC_Email = New System.Windows.Forms.Label()
        Me.txtUC_Email = New System.Windows.Forms.TextBox()
        Me.lblUC_Situacao = New System.Windows.Forms.Label()
        Me.txtUC_Situacao = New System.Windows.Forms.TextBox()
        Me.txtUC_DataLigacao = New System.Windows.Forms.TextBox()
        Me.txtUC_Regiao = New System.Windows.Forms.TextBox()
        Me.txtUC_Tensao = New System.Windows.Forms.TextBox()
        Me.txtUC_Bairro = New System.Windows.Forms.TextBox()
        Me.txtUC_Cidade = New System.Windows.Forms.TextBox()
        Me.txtUC_Endereco = New System.Windows.Forms.TextBox()
        Me.txtUC_Nome = New System.Windows.Forms.TextBox()
        Me.txtUC_Grupo = New System.Windows.Forms.TextBox()
        Me.txtUC_ZLC = New System.Windows.Forms.TextBox()
        Me.txtUC_Id = New System.Windows.Forms.TextBox()
        Me.txtProtocoloSub = New System.Windows.Forms.TextBox()
        Me.txtProtocolo = New System.Windows.Forms.TextBox()
        Me.lblUC_Ligacao = New System.Windows.Forms.Label()
        Me.lblUC_Bairro = New System.Windows.Forms.Label()
        Me.lblUC_Cidade = New System.Windows.Forms.Label()
        Me.lblUC_Endereco = New System.Windows.Forms.Label()
        Me.lblUC_Nome = New System.Windows.Forms.Label()
        Me.lblUC_Regiao = New System.Windows.Forms.Label()
        Me.lblUC_Tensao = New System.Windows.Forms.Label()
        Me.lblUC_Grupo = New System.Windows.Forms.Label()
        Me.lblUC_Identificador = New System.Windows.Forms.Label()
        Me.lblUC_Id = New System.Windows.Forms.Label()
        Me.lblProtocolo = New System.Windows.Forms.Label()
        Me.tclDR = New System.Windows.Forms.TabControl()
        Me.tpgDR_Solicitacao = New System.Windows.Forms.TabPage()
        Me.gbxDR_Reclamante = New System.Windows.Forms.GroupBox()
        Me.lblDR_Representante_DocumentoExterno = New System.Windows.Forms.Label()
        Me.chkDR_Representante_ApresentouProcuracao = New System.Windows.Forms.CheckBox()
        Me.btnDR_Representante_Pdf = New System.Windows.Forms.Button()
        Me.btnDR_Representante_LocalizarBD = New System.Windows.Forms.Button()
        Me.txtDR_Representante_Arquivo = New System.Windows.Forms.TextBox()
        Me.lblDR_Representante_Email = New System.Windows.Forms.Label()
        Me.lblDR_Representante_RgEmissor = New System.Windows.Forms.Label()
        Me.lblDR_Representante_Rg = New System.Windows.Forms.Label()
        Me.lblDR_Representante_Nome = New System.Windows.Forms.Label()
        Me.lblDR_Representante_Celular = New System.Windows.Forms.Label()
        Me.lblDR_Representante_Fax = New System.Windows.Forms.Label()
        Me.lblDR_Representante_Telefone = New System.Windows.Forms.Label()
        Me.lblDR_Representante_Cpf = New System.Windows.Forms.Label()
        Me.lblDR_Representante_Id = New System.Windows.Forms.Label()
        Me.btnDR_Representante_Localiza = New System.Windows.Forms.Button()
        Me.btnDR_Representante_Limpar = New System.Windows.Forms.Button()
        Me.btnDR_Representante_Inclui = New System.Windows.Forms.Button()
        Me.txtDR_Representante_Fax = New System.Windows.Forms.MaskedTextBox()
        Me.txtDR_Representante_Celular = New System.Windows.Forms.MaskedTextBox()
        Me.txtDR_Representante_Telefone = New System.Windows.Forms.MaskedTextBox()
        Me.txtDR_Representante_Email = New System.Windows.Forms.TextBox()
        Me.txtDR_Representante_EmissorRG = New System.Windows.Forms.TextBox()
        Me.txtDR_Representante_Rg = New System.Windows.Forms.TextBox()
        Me.txtDR_Representante_Cpf = New System.Windows.Forms.MaskedTextBox()
        Me.txtDR_Representante_Nome = New System.Windows.Forms.TextBox()
        Me.txtDR_Representante_Id = New System.Windows.Forms.TextBox()
        Me.rbnDR_Reclamante_Representante = New System.Windows.Forms.RadioButton()
        Me.rbnDR_Reclamante_Titular = New System.Windows.Forms.RadioButton()
        Me.lblDR_RelatoConsumidor = New System.Windows.Forms.Label()
        Me.txtDR_RelatoConsumidor = New System.Windows.Forms.TextBox()
        Me.lblDR_DataHoraOcorrencia = New System.Windows.Forms.Label()
        Me.pnlDR_FormaRegistro = New System.Windows.Forms.Panel()
        Me.rbnDR_FormaRegistro_Pessoalmente = New System.Windows.Forms.RadioButton()
        Me.txtDR_FormaOcorrencia_Outros = New System.Windows.Forms.TextBox()
        Me.lblDR_FormaRegistro = New System.Windows.Forms.Label()
        Me.rbnDR_FormaRegistro_Outros = New System.Windows.Forms.RadioButton()
        Me.rbnDR_FormaRegistro_Email = New System.Windows.Forms.RadioButton()
        Me.rbnDR_FormaRegistro_Telefone = New System.Windows.Forms.RadioButton()
        Me.dtpDR_Ocorrencia = New System.Windows.Forms.DateTimePicker()
        Me.tpgDR_Equipamentos = New System.Windows.Forms.TabPage()
        Me.gbxMarcas = New System.Windows.Forms.GroupBox()
        Me.btnRecarregaListaMarcas = New System.Windows.Forms.Button()
        Me.btnChamaCadastroMarcas = New System.Windows.Forms.Button()
        Me.dgwMarcas = New System.Windows.Forms.DataGridView()
        Me.btnMarcas_Pesquisa = New System.Windows.Forms.Button()
        Me.txtMarcas_Pesquisa = New System.Windows.Forms.TextBox()
        Me.btnRecarregaListaEquipamentos = New System.Windows.Forms.Button()
        Me.btnChamaCadastroEquipamentoDanoEletrico = New System.Windows.Forms.Button()
        Me.gbxEquipamentos = New System.Windows.Forms.GroupBox()
        Me.txtEQ_Ds_Marca = New System.Windows.Forms.TextBox()
        Me.txtEQ_Id_Marca = New System.Windows.Forms.TextBox()
        Me.txtEQ_NumeroSerie = New System.Windows.Forms.TextBox()
        Me.lblEQ_NumeroSerie = New System.Windows.Forms.Label()
        Me.btnEQ_Retira = New System.Windows.Forms.Button()
        Me.btnEQ_Inclui = New System.Windows.Forms.Button()
        Me.lblEQ_Defeito = New System.Windows.Forms.Label()
        Me.lblEQ_Modelo = New System.Windows.Forms.Label()
        Me.lblEQ_Marca = New System.Windows.Forms.Label()
        Me.lblEQ_Tipo = New System.Windows.Forms.Label()
        Me.lblEQ_Equipamento = New System.Windows.Forms.Label()
        Me.lblEQ_Familia = New System.Windows.Forms.Label()
        Me.dgwEQ_Equipamentos = New System.Windows.Forms.DataGridView()
        Me.txtEQ_Defeito = New System.Windows.Forms.TextBox()
        Me.txtEQ_Modelo = New System.Windows.Forms.TextBox()
        Me.txtEQ_Ds_Tipo = New System.Windows.Forms.TextBox()
        Me.txtEQ_Id_Tipo = New System.Windows.Forms.TextBox()
        Me.txtEQ_Ds_Equipamento = New System.Windows.Forms.TextBox()
        Me.txtEQ_Id_Equipamento = New System.Windows.Forms.TextBox()
        Me.txtEQ_Ds_Familia = New System.Windows.Forms.TextBox()
        Me.txtEQ_Id_Familia = New System.Windows.Forms.TextBox()
        Me.tclEquipamentos = New System.Windows.Forms.TabControl()
        Me.tpgEquipamentosAgrupados = New System.Windows.Forms.TabPage()
        Me.tvwEquipamentosPorFamilia = New System.Windows.Forms.TreeView()
        Me.tpgEquipamentosAlfabetico = New System.Windows.Forms.TabPage()
        Me.txtAL_Pesquisa = New System.Windows.Forms.TextBox()
        Me.lblAL_Pesquisa = New System.Windows.Forms.Label()
        Me.btnAL_Pesquisa = New System.Windows.Forms.Button()
        Me.dgwEquipamentosAlfabetico = New System.Windows.Forms.DataGridView()
        Me.tpgDR_Checagem = New System.Windows.Forms.TabPage()
        Me.gbxChecagemEmpresa = New System.Windows.Forms.GroupBox()
        Me.dgwChecagemEmpresa = New System.Windows.Forms.DataGridView()
        Me.gbxChecagemSistema = New System.Windows.Forms.GroupBox()
        Me.dgwChecagemSistema = New System.Windows.Forms.DataGridView()
        Me.gbxMeiosComunicacao = New System.Windows.Forms.GroupBox()
        Me.lsvMeiosComunicacaoReclamante = New System.Windows.Forms.ListView()
        Me.lsvMCR_col_Id = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.lsvMCR_col_Descricao = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.btnRecarregaMeiosComunicacao = New System.Windows.Forms.Button()
        Me.btnChamaCadastroMeiosComunicacao = New System.Windows.Forms.Button()
        Me.gbxVerificacao = New System.Windows.Forms.GroupBox()
        Me.lblAgendamento = New System.Windows.Forms.Label()
        Me.dtpAgendamento = New System.Windows.Forms.DateTimePicker()
        Me.dlgAbrir = New System.Windows.Forms.OpenFileDialog()
        Me.txtEQ_Id_Prazo = New System.Windows.Forms.TextBox()
        Me.txtEQ_Ds_Prazo = New System.Windows.Forms.TextBox()
        Me.txtEQ_Sg_Prazo = New System.Windows.Forms.TextBox()
        Me.lblEQ_Prazo = New System.Windows.Forms.Label()
        Me.txtEQ_Prazo = New System.Windows.Forms.TextBox()
        Me.lblEQ_Prazo_Sigla = New System.Windows.Forms.Label()
        Me.lblEQ_Prazo_Qtde = New System.Windows.Forms.Label()
        Me.lblSinalAgendamento = New System.Windows.Forms.Label()
        Me.imlAuxiliar = New System.Windows.Forms.ImageList(Me.components)
        Me.tspMenuPrincipal.SuspendLayout()
        Me.gbxDadosPrincipais.SuspendLayout()
        Me.tclDR.SuspendLayout()
        Me.tpgDR_Solicitacao.SuspendLayout()
        Me.gbxDR_Reclamante.SuspendLayout()
        Me.pnlDR_FormaRegistro.SuspendLayout()
        Me.tpgDR_Equipamentos.SuspendLayout()
        Me.gbxMarcas.SuspendLayout()
        CType(Me.dgwMarcas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbxEquipamentos.SuspendLayout()
        CType(Me.dgwEQ_Equipamentos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tclEquipamentos.SuspendLayout()
        Me.tpgEquipamentosAgrupados.SuspendLayout()
        Me.tpgEquipamentosAlfabetico.SuspendLayout()
        CType(Me.dgwEquipamentosAlfabetico, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpgDR_Checagem.SuspendLayout()
        Me.gbxChecagemEmpresa.SuspendLayout()
        CType(Me.dgwChecagemEmpresa, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbxChecagemSistema.SuspendLayout()
        CType(Me.dgwChecagemSistema, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbxMeiosComunicacao.SuspendLayout()
        Me.gbxVerificacao.SuspendLayout()
        Me.SuspendLayout()
        '
        'tspMenuPrincipal
        '
        Me.tspMenuPrincipal.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.tspMenuPrincipal.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbMenuPrincipal_Salvar, Me.tsbMenuPrincipal_Fechar})
        Me.tspMenuPrincipal.Location = New System.Drawing.Point(0, 0)
        Me.tspMenuPrincipal.Name = "tspMenuPrincipal"
        Me.tspMenuPrincipal.Padding = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.tspMenuPrincipal.Size = New System.Drawing.Size(954, 54)
        Me.tspMenuPrincipal.TabIndex = 0
        Me.tspMenuPrincipal.Text = "Menu Principal"
        '
        'tsbMenuPrincipal_Salvar
        '
        Me.tsbMenuPrincipal_Salvar.Image = My.Resources.Resources.accept
        Me.tsbMenuPrincipal_Salvar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbMenuPrincipal_Salvar.Name = "tsbMenuPrincipal_Salvar"
        Me.tsbMenuPrincipal_Salvar.Size = New System.Drawing.Size(42, 51)
        Me.tsbMenuPrincipal_Salvar.Text = "&Salvar"
        Me.tsbMenuPrincipal_Salvar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'tsbMenuPrincipal_Fechar
        '
        Me.tsbMenuPrincipal_Fechar.Image = My.Resources.Resources.remove
        Me.tsbMenuPrincipal_Fechar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbMenuPrincipal_Fechar.Name = "tsbMenuPrincipal_Fechar"
        Me.tsbMenuPrincipal_Fechar.Size = New System.Drawing.Size(57, 51)
        Me.tsbMenuPrincipal_Fechar.Text = "&Cancelar"
        Me.tsbMenuPrincipal_Fechar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'gbxDadosPrincipais
        '
        Me.gbxDadosPrincipais.Controls.Add(Me.btnUC_Atualizar)
        Me.gbxDadosPrincipais.Controls.Add(Me.lblUC_Celular)
        Me.gbxDadosPrincipais.Controls.Add(Me.lblUC_Fax)
        Me.gbxDadosPrincipais.Controls.Add(Me.lblUC_Telefone)
        Me.gbxDadosPrincipais.Controls.Add(Me.txtUC_Fax)
        Me.gbxDadosPrincipais.Controls.Add(Me.txtUC_Celular)
        Me.gbxDadosPrincipais.Controls.Add(Me.txtUC_Telefone)
        Me.gbxDadosPrincipais.Controls.Add(Me.lblUC_Email)
        Me.gbxDadosPrincipais.Controls.Add(Me.txtUC_Email)
        Me.gbxDadosPrincipais.Controls.Add(Me.lblUC_Situacao)
        Me.gbxDadosPrincipais.Controls.Add(Me.txtUC_Situacao)
        Me.gbxDadosPrincipais.Controls.Add(Me.txtUC_DataLigacao)
        Me.gbxDadosPrincipais.Controls.Add(Me.txtUC_Regiao)
        Me.gbxDadosPrincipais.Controls.Add(Me.txtUC_Tensao)
        Me.gbxDadosPrincipais.Controls.Add(Me.txtUC_Bairro)
        Me.gbxDadosPrincipais.Controls.Add(Me.txtUC_Cidade)
        Me.gbxDadosPrincipais.Controls.Add(Me.txtUC_Endereco)
        Me.gbxDadosPrincipais.Controls.Add(Me.txtUC_Nome)
        Me.gbxDadosPrincipais.Controls.Add(Me.txtUC_Grupo)
        Me.gbxDadosPrincipais.Controls.Add(Me.txtUC_ZLC)
        Me.gbxDadosPrincipais.Controls.Add(Me.txtUC_Id)
        Me.gbxDadosPrincipais.Controls.Add(Me.txtProtocoloSub)
        Me.gbxDadosPrincipais.Controls.Add(Me.txtProtocolo)
        Me.gbxDadosPrincipais.Controls.Add(Me.lblUC_Ligacao)
        Me.gbxDadosPrincipais.Controls.Add(Me.lblUC_Bairro)
        Me.gbxDadosPrincipais.Controls.Add(Me.lblUC_Cidade)
        Me.gbxDadosPrincipais.Controls.Add(Me.lblUC_Endereco)
        Me.gbxDadosPrincipais.Controls.Add(Me.lblUC_Nome)
        Me.gbxDadosPrincipais.Controls.Add(Me.lblUC_Regiao)
        Me.gbxDadosPrincipais.Controls.Add(Me.lblUC_Tensao)
        Me.gbxDadosPrincipais.Controls.Add(Me.lblUC_Grupo)
        Me.gbxDadosPrincipais.Controls.Add(Me.lblUC_Identificador)
        Me.gbxDadosPrincipais.Controls.Add(Me.lblUC_Id)
        Me.gbxDadosPrincipais.Controls.Add(Me.lblProtocolo)
        Me.gbxDadosPrincipais.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbxDadosPrincipais.Location = New System.Drawing.Point(6, 55)
        Me.gbxDadosPrincipais.Name = "gbxDadosPrincipais"
        Me.gbxDadosPrincipais.Size = New System.Drawing.Size(942, 149)
        Me.gbxDadosPrincipais.TabIndex = 1
        Me.gbxDadosPrincipais.TabStop = False
        Me.gbxDadosPrincipais.Text = "Dados Principais"
        '
        'btnUC_Atualizar
        '
        Me.btnUC_Atualizar.Image = My.Resources.Resources.ok_min
        Me.btnUC_Atualizar.Location = New System.Drawing.Point(900, 120)
        Me.btnUC_Atualizar.Name = "btnUC_Atualizar"
        Me.btnUC_Atualizar.Size = New System.Drawing.Size(24, 25)
        Me.btnUC_Atualizar.TabIndex = 35
        Me.btnUC_Atualizar.TabStop = False
        Me.btnUC_Atualizar.UseVisualStyleBackColor = True
        '
        'lblUC_Celular
        '
        Me.lblUC_Celular.AutoSize = True
        Me.lblUC_Celular.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUC_Celular.Location = New System.Drawing.Point(6, 125)
        Me.lblUC_Celular.Name = "lblUC_Celular"
        Me.lblUC_Celular.Size = New System.Drawing.Size(47, 15)
        Me.lblUC_Celular.TabIndex = 27
        Me.lblUC_Celular.Text = "Celular:"
        '
        'lblUC_Fax
        '
        Me.lblUC_Fax.AutoSize = True
        Me.lblUC_Fax.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUC_Fax.Location = New System.Drawing.Point(294, 125)
        Me.lblUC_Fax.Name = "lblUC_Fax"
        Me.lblUC_Fax.Size = New System.Drawing.Size(27, 15)
        Me.lblUC_Fax.TabIndex = 31
        Me.lblUC_Fax.Text = "Fax:"
        '
        'lblUC_Telefone
        '
        Me.lblUC_Telefone.AutoSize = True
        Me.lblUC_Telefone.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUC_Telefone.Location = New System.Drawing.Point(153, 125)
        Me.lblUC_Telefone.Name = "lblUC_Telefone"
        Me.lblUC_Telefone.Size = New System.Drawing.Size(55, 15)
        Me.lblUC_Telefone.TabIndex = 29
        Me.lblUC_Telefone.Text = "Telefone:"
        '
        'txtUC_Fax
        '
        Me.txtUC_Fax.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUC_Fax.HidePromptOnLeave = True
        Me.txtUC_Fax.Location = New System.Drawing.Point(327, 121)
        Me.txtUC_Fax.Name = "txtUC_Fax"
        Me.txtUC_Fax.Size = New System.Drawing.Size(74, 23)
        Me.txtUC_Fax.TabIndex = 32
        '
        'txtUC_Celular
        '
        Me.txtUC_Celular.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUC_Celular.HidePromptOnLeave = True
        Me.txtUC_Celular.Location = New System.Drawing.Point(73, 121)
        Me.txtUC_Celular.Name = "txtUC_Celular"
        Me.txtUC_Celular.Size = New System.Drawing.Size(74, 23)
        Me.txtUC_Celular.TabIndex = 28
        '
        'txtUC_Telefone
        '
        Me.txtUC_Telefone.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUC_Telefone.HidePromptOnLeave = True
        Me.txtUC_Telefone.Location = New System.Drawing.Point(214, 121)
        Me.txtUC_Telefone.Name = "txtUC_Telefone"
        Me.txtUC_Telefone.Size = New System.Drawing.Size(74, 23)
        Me.txtUC_Telefone.TabIndex = 30
        '
        'lblUC_Email
        '
        Me.lblUC_Email.AutoSize = True
        Me.lblUC_Email.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUC_Email.Location = New System.Drawing.Point(417, 125)
        Me.lblUC_Email.Name = "lblUC_Email"
        Me.lblUC_Email.Size = New System.Drawing.Size(44, 15)
        Me.lblUC_Email.TabIndex = 33
        Me.lblUC_Email.Text = "E-Mail:"
        '
        'txtUC_Email
        '
        Me.txtUC_Email.AccessibleDescription = "Email"
        Me.txtUC_Email.CharacterCasing = System.Windows.Forms.CharacterCasing.Lower
        Me.txtUC_Email.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUC_Email.Location = New System.Drawing.Point(467, 121)
        Me.txtUC_Email.Name = "txtUC_Email"
        Me.txtUC_Email.Size = New System.Drawing.Size(427, 23)
        Me.txtUC_Email.TabIndex = 34
        '
        'lblUC_Situacao
        '
        Me.lblUC_Situacao.AutoSize = True
        Me.lblUC_Situacao.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUC_Situacao.Location = New System.Drawing.Point(785, 45)
        Me.lblUC_Situacao.Name = "lblUC_Situacao"
        Me.lblUC_Situacao.Size = New System.Drawing.Size(55, 15)
        Me.lblUC_Situacao.TabIndex = 19
        Me.lblUC_Situacao.Text = "Situação:"
        '
        'txtUC_Situacao
        '
        Me.txtUC_Situacao.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUC_Situacao.Location = New System.Drawing.Point(846, 41)
        Me.txtUC_Situacao.MaxLength = 13
        Me.txtUC_Situacao.Name = "txtUC_Situacao"
        Me.txtUC_Situacao.ReadOnly = True
        Me.txtUC_Situacao.Size = New System.Drawing.Size(78, 23)
        Me.txtUC_Situacao.TabIndex = 20
        Me.txtUC_Situacao.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtUC_DataLigacao
        '
        Me.txtUC_DataLigacao.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUC_DataLigacao.Location = New System.Drawing.Point(846, 17)
        Me.txtUC_DataLigacao.MaxLength = 13
        Me.txtUC_DataLigacao.Name = "txtUC_DataLigacao"
        Me.txtUC_DataLigacao.ReadOnly = True
        Me.txtUC_DataLigacao.Size = New System.Drawing.Size(78, 23)
        Me.txtUC_DataLigacao.TabIndex = 16
        Me.txtUC_DataLigacao.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtUC_Regiao
        '
        Me.txtUC_Regiao.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUC_Regiao.Location = New System.Drawing.Point(741, 17)
        Me.txtUC_Regiao.Name = "txtUC_Regiao"
        Me.txtUC_Regiao.ReadOnly = True
        Me.txtUC_Regiao.Size = New System.Drawing.Size(42, 23)
        Me.txtUC_Regiao.TabIndex = 14
        Me.txtUC_Regiao.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtUC_Tensao
        '
        Me.txtUC_Tensao.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUC_Tensao.Location = New System.Drawing.Point(641, 17)
        Me.txtUC_Tensao.Name = "txtUC_Tensao"
        Me.txtUC_Tensao.ReadOnly = True
        Me.txtUC_Tensao.Size = New System.Drawing.Size(42, 23)
        Me.txtUC_Tensao.TabIndex = 12
        Me.txtUC_Tensao.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtUC_Bairro
        '
        Me.txtUC_Bairro.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUC_Bairro.Location = New System.Drawing.Point(568, 96)
        Me.txtUC_Bairro.Name = "txtUC_Bairro"
        Me.txtUC_Bairro.ReadOnly = True
        Me.txtUC_Bairro.Size = New System.Drawing.Size(356, 23)
        Me.txtUC_Bairro.TabIndex = 26
        '
        'txtUC_Cidade
        '
        Me.txtUC_Cidade.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUC_Cidade.Location = New System.Drawing.Point(568, 67)
        Me.txtUC_Cidade.Name = "txtUC_Cidade"
        Me.txtUC_Cidade.ReadOnly = True
        Me.txtUC_Cidade.Size = New System.Drawing.Size(356, 23)
        Me.txtUC_Cidade.TabIndex = 24
        '
        'txtUC_Endereco
        '
        Me.txtUC_Endereco.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUC_Endereco.Location = New System.Drawing.Point(74, 67)
        Me.txtUC_Endereco.Multiline = True
        Me.txtUC_Endereco.Name = "txtUC_Endereco"
        Me.txtUC_Endereco.ReadOnly = True
        Me.txtUC_Endereco.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtUC_Endereco.Size = New System.Drawing.Size(435, 52)
        Me.txtUC_Endereco.TabIndex = 22
        '
        'txtUC_Nome
        '
        Me.txtUC_Nome.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUC_Nome.Location = New System.Drawing.Point(74, 42)
        Me.txtUC_Nome.Name = "txtUC_Nome"
        Me.txtUC_Nome.ReadOnly = True
        Me.txtUC_Nome.Size = New System.Drawing.Size(709, 23)
        Me.txtUC_Nome.TabIndex = 18
        '
        'txtUC_Grupo
        '
        Me.txtUC_Grupo.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUC_Grupo.Location = New System.Drawing.Point(564, 17)
        Me.txtUC_Grupo.Name = "txtUC_Grupo"
        Me.txtUC_Grupo.ReadOnly = True
        Me.txtUC_Grupo.Size = New System.Drawing.Size(18, 23)
        Me.txtUC_Grupo.TabIndex = 10
        Me.txtUC_Grupo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtUC_ZLC
        '
        Me.txtUC_ZLC.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUC_ZLC.Location = New System.Drawing.Point(427, 17)
        Me.txtUC_ZLC.MaxLength = 13
        Me.txtUC_ZLC.Name = "txtUC_ZLC"
        Me.txtUC_ZLC.ReadOnly = True
        Me.txtUC_ZLC.Size = New System.Drawing.Size(82, 23)
        Me.txtUC_ZLC.TabIndex = 8
        Me.txtUC_ZLC.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtUC_Id
        '
        Me.txtUC_Id.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUC_Id.Location = New System.Drawing.Point(288, 17)
        Me.txtUC_Id.Name = "txtUC_Id"
        Me.txtUC_Id.ReadOnly = True
        Me.txtUC_Id.Size = New System.Drawing.Size(50, 23)
        Me.txtUC_Id.TabIndex = 6
        Me.txtUC_Id.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtProtocoloSub
        '
        Me.txtProtocoloSub.Location = New System.Drawing.Point(180, 17)
        Me.txtProtocoloSub.Name = "txtProtocoloSub"
        Me.txtProtocoloSub.ReadOnly = True
        Me.txtProtocoloSub.Size = New System.Drawing.Size(22, 23)
        Me.txtProtocoloSub.TabIndex = 4
        Me.txtProtocoloSub.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtProtocolo
        '
        Me.txtProtocolo.Location = New System.Drawing.Point(74, 17)
        Me.txtProtocolo.Name = "txtProtocolo"
        Me.txtProtocolo.ReadOnly = True
        Me.txtProtocolo.Size = New System.Drawing.Size(100, 23)
        Me.txtProtocolo.TabIndex = 3
        Me.txtProtocolo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblUC_Ligacao
        '
        Me.lblUC_Ligacao.AutoSize = True
        Me.lblUC_Ligacao.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUC_Ligacao.Location = New System.Drawing.Point(789, 21)
        Me.lblUC_Ligacao.Name = "lblUC_Ligacao"
        Me.lblUC_Ligacao.Size = New System.Drawing.Size(51, 15)
        Me.lblUC_Ligacao.TabIndex = 15
        Me.lblUC_Ligacao.Text = "Ligação:"
        '
        'lblUC_Bairro
        '
        Me.lblUC_Bairro.AutoSize = True
        Me.lblUC_Bairro.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUC_Bairro.Location = New System.Drawing.Point(515, 100)
        Me.lblUC_Bairro.Name = "lblUC_Bairro"
        Me.lblUC_Bairro.Size = New System.Drawing.Size(41, 15)
        Me.lblUC_Bairro.TabIndex = 25
        Me.lblUC_Bairro.Text = "Bairro:"
        '
        'lblUC_Cidade
        '
        Me.lblUC_Cidade.AutoSize = True
        Me.lblUC_Cidade.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUC_Cidade.Location = New System.Drawing.Point(515, 71)
        Me.lblUC_Cidade.Name = "lblUC_Cidade"
        Me.lblUC_Cidade.Size = New System.Drawing.Size(47, 15)
        Me.lblUC_Cidade.TabIndex = 23
        Me.lblUC_Cidade.Text = "Cidade:"
        '
        'lblUC_Endereco
        '
        Me.lblUC_Endereco.AutoSize = True
        Me.lblUC_Endereco.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUC_Endereco.Location = New System.Drawing.Point(6, 86)
        Me.lblUC_Endereco.Name = "lblUC_Endereco"
        Me.lblUC_Endereco.Size = New System.Drawing.Size(59, 15)
        Me.lblUC_Endereco.TabIndex = 21
        Me.lblUC_Endereco.Text = "Endereço:"
        '
        'lblUC_Nome
        '
        Me.lblUC_Nome.AutoSize = True
        Me.lblUC_Nome.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUC_Nome.Location = New System.Drawing.Point(6, 45)
        Me.lblUC_Nome.Name = "lblUC_Nome"
        Me.lblUC_Nome.Size = New System.Drawing.Size(43, 15)
        Me.lblUC_Nome.TabIndex = 17
        Me.lblUC_Nome.Text = "Nome:"
        '
        'lblUC_Regiao
        '
        Me.lblUC_Regiao.AutoSize = True
        Me.lblUC_Regiao.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUC_Regiao.Location = New System.Drawing.Point(689, 21)
        Me.lblUC_Regiao.Name = "lblUC_Regiao"
        Me.lblUC_Regiao.Size = New System.Drawing.Size(46, 15)
        Me.lblUC_Regiao.TabIndex = 13
        Me.lblUC_Regiao.Text = "Região:"
        '
        'lblUC_Tensao
        '
        Me.lblUC_Tensao.AutoSize = True
        Me.lblUC_Tensao.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUC_Tensao.Location = New System.Drawing.Point(588, 21)
        Me.lblUC_Tensao.Name = "lblUC_Tensao"
        Me.lblUC_Tensao.Size = New System.Drawing.Size(47, 15)
        Me.lblUC_Tensao.TabIndex = 11
        Me.lblUC_Tensao.Text = "Tensão:"
        '
        'lblUC_Grupo
        '
        Me.lblUC_Grupo.AutoSize = True
        Me.lblUC_Grupo.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUC_Grupo.Location = New System.Drawing.Point(515, 21)
        Me.lblUC_Grupo.Name = "lblUC_Grupo"
        Me.lblUC_Grupo.Size = New System.Drawing.Size(43, 15)
        Me.lblUC_Grupo.TabIndex = 9
        Me.lblUC_Grupo.Text = "Grupo:"
        '
        'lblUC_Identificador
        '
        Me.lblUC_Identificador.AutoSize = True
        Me.lblUC_Identificador.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUC_Identificador.Location = New System.Drawing.Point(344, 21)
        Me.lblUC_Identificador.Name = "lblUC_Identificador"
        Me.lblUC_Identificador.Size = New System.Drawing.Size(77, 15)
        Me.lblUC_Identificador.TabIndex = 7
        Me.lblUC_Identificador.Text = "Identificador:"
        '
        'lblUC_Id
        '
        Me.lblUC_Id.AutoSize = True
        Me.lblUC_Id.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUC_Id.Location = New System.Drawing.Point(208, 21)
        Me.lblUC_Id.Name = "lblUC_Id"
        Me.lblUC_Id.Size = New System.Drawing.Size(74, 15)
        Me.lblUC_Id.TabIndex = 5
        Me.lblUC_Id.Text = "Código U.C.:"
        '
        'lblProtocolo
        '
        Me.lblProtocolo.AutoSize = True
        Me.lblProtocolo.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProtocolo.Location = New System.Drawing.Point(6, 21)
        Me.lblProtocolo.Name = "lblProtocolo"
        Me.lblProtocolo.Size = New System.Drawing.Size(62, 15)
        Me.lblProtocolo.TabIndex = 2
        Me.lblProtocolo.Text = "Protocolo:"
        '
        'tclDR
        '
        Me.tclDR.Controls.Add(Me.tpgDR_Solicitacao)
        Me.tclDR.Controls.Add(Me.tpgDR_Equipamentos)
        Me.tclDR.Controls.Add(Me.tpgDR_Checagem)
        Me.tclDR.Location = New System.Drawing.Point(6, 208)
        Me.tclDR.Name = "tclDR"
        Me.tclDR.SelectedIndex = 0
        Me.tclDR.Size = New System.Drawing.Size(942, 371)
        Me.tclDR.TabIndex = 2
        '
        'tpgDR_Solicitacao
        '
        Me.tpgDR_Solicitacao.BackColor = System.Drawing.SystemColors.Control
        Me.tpgDR_Solicitacao.Controls.Add(Me.gbxDR_Reclamante)
        Me.tpgDR_Solicitacao.Controls.Add(Me.lblDR_RelatoConsumidor)
        Me.tpgDR_Solicitacao.Controls.Add(Me.txtDR_RelatoConsumidor)
        Me.tpgDR_Solicitacao.Controls.Add(Me.lblDR_DataHoraOcorrencia)
        Me.tpgDR_Solicitacao.Controls.Add(Me.pnlDR_FormaRegistro)
        Me.tpgDR_Solicitacao.Controls.Add(Me.dtpDR_Ocorrencia)
        Me.tpgDR_Solicitacao.Location = New System.Drawing.Point(4, 24)
        Me.tpgDR_Solicitacao.Name = "tpgDR_Solicitacao"
        Me.tpgDR_Solicitacao.Padding = New System.Windows.Forms.Padding(3)
        Me.tpgDR_Solicitacao.Size = New System.Drawing.Size(934, 343)
        Me.tpgDR_Solicitacao.TabIndex = 0
        Me.tpgDR_Solicitacao.Text = "Solicitação"
        '
        'gbxDR_Reclamante
        '
        Me.gbxDR_Reclamante.Controls.Add(Me.lblDR_Representante_DocumentoExterno)
        Me.gbxDR_Reclamante.Controls.Add(Me.chkDR_Representante_ApresentouProcuracao)
        Me.gbxDR_Reclamante.Controls.Add(Me.btnDR_Representante_Pdf)
        Me.gbxDR_Reclamante.Controls.Add(Me.btnDR_Representante_LocalizarBD)
        Me.gbxDR_Reclamante.Controls.Add(Me.txtDR_Representante_Arquivo)
        Me.gbxDR_Reclamante.Controls.Add(Me.lblDR_Representante_Email)
        Me.gbxDR_Reclamante.Controls.Add(Me.lblDR_Representante_RgEmissor)
        Me.gbxDR_Reclamante.Controls.Add(Me.lblDR_Representante_Rg)
        Me.gbxDR_Reclamante.Controls.Add(Me.lblDR_Representante_Nome)
        Me.gbxDR_Reclamante.Controls.Add(Me.lblDR_Representante_Celular)
        Me.gbxDR_Reclamante.Controls.Add(Me.lblDR_Representante_Fax)
        Me.gbxDR_Reclamante.Controls.Add(Me.lblDR_Representante_Telefone)
        Me.gbxDR_Reclamante.Controls.Add(Me.lblDR_Representante_Cpf)
        Me.gbxDR_Reclamante.Controls.Add(Me.lblDR_Representante_Id)
        Me.gbxDR_Reclamante.Controls.Add(Me.btnDR_Representante_Localiza)
        Me.gbxDR_Reclamante.Controls.Add(Me.btnDR_Representante_Limpar)
        Me.gbxDR_Reclamante.Controls.Add(Me.btnDR_Representante_Inclui)
        Me.gbxDR_Reclamante.Controls.Add(Me.txtDR_Representante_Fax)
        Me.gbxDR_Reclamante.Controls.Add(Me.txtDR_Representante_Celular)
        Me.gbxDR_Reclamante.Controls.Add(Me.txtDR_Representante_Telefone)
        Me.gbxDR_Reclamante.Controls.Add(Me.txtDR_Representante_Email)
        Me.gbxDR_Reclamante.Controls.Add(Me.txtDR_Representante_EmissorRG)
        Me.gbxDR_Reclamante.Controls.Add(Me.txtDR_Representante_Rg)
        Me.gbxDR_Reclamante.Controls.Add(Me.txtDR_Representante_Cpf)
        Me.gbxDR_Reclamante.Controls.Add(Me.txtDR_Representante_Nome)
        Me.gbxDR_Reclamante.Controls.Add(Me.txtDR_Representante_Id)
        Me.gbxDR_Reclamante.Controls.Add(Me.rbnDR_Reclamante_Representante)
        Me.gbxDR_Reclamante.Controls.Add(Me.rbnDR_Reclamante_Titular)
        Me.gbxDR_Reclamante.Location = New System.Drawing.Point(9, 181)
        Me.gbxDR_Reclamante.Name = "gbxDR_Reclamante"
        Me.gbxDR_Reclamante.Size = New System.Drawing.Size(908, 156)
        Me.gbxDR_Reclamante.TabIndex = 11
        Me.gbxDR_Reclamante.TabStop = False
        Me.gbxDR_Reclamante.Text = "Reclamante"
        '
        'lblDR_Representante_DocumentoExterno
        '
        Me.lblDR_Representante_DocumentoExterno.AutoSize = True
        Me.lblDR_Representante_DocumentoExterno.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDR_Representante_DocumentoExterno.Location = New System.Drawing.Point(167, 131)
        Me.lblDR_Representante_DocumentoExterno.Name = "lblDR_Representante_DocumentoExterno"
        Me.lblDR_Representante_DocumentoExterno.Size = New System.Drawing.Size(115, 15)
        Me.lblDR_Representante_DocumentoExterno.TabIndex = 24
        Me.lblDR_Representante_DocumentoExterno.Text = "Documento Externo:"
        '
        'chkDR_Representante_ApresentouProcuracao
        '
        Me.chkDR_Representante_ApresentouProcuracao.AutoSize = True
        Me.chkDR_Representante_ApresentouProcuracao.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkDR_Representante_ApresentouProcuracao.Location = New System.Drawing.Point(6, 129)
        Me.chkDR_Representante_ApresentouProcuracao.Name = "chkDR_Representante_ApresentouProcuracao"
        Me.chkDR_Representante_ApresentouProcuracao.Size = New System.Drawing.Size(155, 19)
        Me.chkDR_Representante_ApresentouProcuracao.TabIndex = 23
        Me.chkDR_Representante_ApresentouProcuracao.Text = "Apresentou Procuração?"
        Me.chkDR_Representante_ApresentouProcuracao.UseVisualStyleBackColor = True
        '
        'btnDR_Representante_Pdf
        '
        Me.btnDR_Representante_Pdf.Enabled = False
        Me.btnDR_Representante_Pdf.FlatAppearance.BorderSize = 0
        Me.btnDR_Representante_Pdf.Image = CType(resources.GetObject("btnDR_Representante_Pdf.Image"), System.Drawing.Image)
        Me.btnDR_Representante_Pdf.Location = New System.Drawing.Point(312, 126)
        Me.btnDR_Representante_Pdf.Name = "btnDR_Representante_Pdf"
        Me.btnDR_Representante_Pdf.Size = New System.Drawing.Size(24, 24)
        Me.btnDR_Representante_Pdf.TabIndex = 26
        Me.btnDR_Representante_Pdf.UseVisualStyleBackColor = True
        '
        'btnDR_Representante_LocalizarBD
        '
        Me.btnDR_Representante_LocalizarBD.FlatAppearance.BorderSize = 0
        Me.btnDR_Representante_LocalizarBD.Image = My.Resources.Resources.search1
        Me.btnDR_Representante_LocalizarBD.Location = New System.Drawing.Point(288, 126)
        Me.btnDR_Representante_LocalizarBD.Name = "btnDR_Representante_LocalizarBD"
        Me.btnDR_Representante_LocalizarBD.Size = New System.Drawing.Size(24, 24)
        Me.btnDR_Representante_LocalizarBD.TabIndex = 25
        Me.btnDR_Representante_LocalizarBD.TabStop = False
        Me.btnDR_Representante_LocalizarBD.UseVisualStyleBackColor = True
        '
        'txtDR_Representante_Arquivo
        '
        Me.txtDR_Representante_Arquivo.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDR_Representante_Arquivo.Location = New System.Drawing.Point(342, 127)
        Me.txtDR_Representante_Arquivo.MaxLength = 100
        Me.txtDR_Representante_Arquivo.Name = "txtDR_Representante_Arquivo"
        Me.txtDR_Representante_Arquivo.Size = New System.Drawing.Size(560, 23)
        Me.txtDR_Representante_Arquivo.TabIndex = 27
        Me.txtDR_Representante_Arquivo.Tag = ""
        '
        'lblDR_Representante_Email
        '
        Me.lblDR_Representante_Email.AutoSize = True
        Me.lblDR_Representante_Email.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDR_Representante_Email.Location = New System.Drawing.Point(395, 103)
        Me.lblDR_Representante_Email.Name = "lblDR_Representante_Email"
        Me.lblDR_Representante_Email.Size = New System.Drawing.Size(44, 15)
        Me.lblDR_Representante_Email.TabIndex = 21
        Me.lblDR_Representante_Email.Text = "E-mail:"
        '
        'lblDR_Representante_RgEmissor
        '
        Me.lblDR_Representante_RgEmissor.AutoSize = True
        Me.lblDR_Representante_RgEmissor.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDR_Representante_RgEmissor.Location = New System.Drawing.Point(737, 44)
        Me.lblDR_Representante_RgEmissor.Name = "lblDR_Representante_RgEmissor"
        Me.lblDR_Representante_RgEmissor.Size = New System.Drawing.Size(51, 15)
        Me.lblDR_Representante_RgEmissor.TabIndex = 11
        Me.lblDR_Representante_RgEmissor.Text = "Emissor:"
        '
        'lblDR_Representante_Rg
        '
        Me.lblDR_Representante_Rg.AutoSize = True
        Me.lblDR_Representante_Rg.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDR_Representante_Rg.Location = New System.Drawing.Point(567, 44)
        Me.lblDR_Representante_Rg.Name = "lblDR_Representante_Rg"
        Me.lblDR_Representante_Rg.Size = New System.Drawing.Size(31, 15)
        Me.lblDR_Representante_Rg.TabIndex = 9
        Me.lblDR_Representante_Rg.Text = "R.G.:"
        '
        'lblDR_Representante_Nome
        '
        Me.lblDR_Representante_Nome.AutoSize = True
        Me.lblDR_Representante_Nome.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDR_Representante_Nome.Location = New System.Drawing.Point(6, 73)
        Me.lblDR_Representante_Nome.Name = "lblDR_Representante_Nome"
        Me.lblDR_Representante_Nome.Size = New System.Drawing.Size(43, 15)
        Me.lblDR_Representante_Nome.TabIndex = 13
        Me.lblDR_Representante_Nome.Text = "Nome:"
        '
        'lblDR_Representante_Celular
        '
        Me.lblDR_Representante_Celular.AutoSize = True
        Me.lblDR_Representante_Celular.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDR_Representante_Celular.Location = New System.Drawing.Point(6, 103)
        Me.lblDR_Representante_Celular.Name = "lblDR_Representante_Celular"
        Me.lblDR_Representante_Celular.Size = New System.Drawing.Size(47, 15)
        Me.lblDR_Representante_Celular.TabIndex = 15
        Me.lblDR_Representante_Celular.Text = "Celular:"
        '
        'lblDR_Representante_Fax
        '
        Me.lblDR_Representante_Fax.AutoSize = True
        Me.lblDR_Representante_Fax.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDR_Representante_Fax.Location = New System.Drawing.Point(282, 103)
        Me.lblDR_Representante_Fax.Name = "lblDR_Representante_Fax"
        Me.lblDR_Representante_Fax.Size = New System.Drawing.Size(27, 15)
        Me.lblDR_Representante_Fax.TabIndex = 19
        Me.lblDR_Representante_Fax.Text = "Fax:"
        '
        'lblDR_Representante_Telefone
        '
        Me.lblDR_Representante_Telefone.AutoSize = True
        Me.lblDR_Representante_Telefone.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDR_Representante_Telefone.Location = New System.Drawing.Point(141, 103)
        Me.lblDR_Representante_Telefone.Name = "lblDR_Representante_Telefone"
        Me.lblDR_Representante_Telefone.Size = New System.Drawing.Size(55, 15)
        Me.lblDR_Representante_Telefone.TabIndex = 17
        Me.lblDR_Representante_Telefone.Text = "Telefone:"
        '
        'lblDR_Representante_Cpf
        '
        Me.lblDR_Representante_Cpf.AutoSize = True
        Me.lblDR_Representante_Cpf.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDR_Representante_Cpf.Location = New System.Drawing.Point(282, 44)
        Me.lblDR_Representante_Cpf.Name = "lblDR_Representante_Cpf"
        Me.lblDR_Representante_Cpf.Size = New System.Drawing.Size(40, 15)
        Me.lblDR_Representante_Cpf.TabIndex = 7
        Me.lblDR_Representante_Cpf.Text = "C.P.F.:"
        '
        'lblDR_Representante_Id
        '
        Me.lblDR_Representante_Id.AutoSize = True
        Me.lblDR_Representante_Id.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDR_Representante_Id.Location = New System.Drawing.Point(6, 44)
        Me.lblDR_Representante_Id.Name = "lblDR_Representante_Id"
        Me.lblDR_Representante_Id.Size = New System.Drawing.Size(49, 15)
        Me.lblDR_Representante_Id.TabIndex = 2
        Me.lblDR_Representante_Id.Text = "Código:"
        '
        'btnDR_Representante_Localiza
        '
        Me.btnDR_Representante_Localiza.Image = My.Resources.Resources.search1
        Me.btnDR_Representante_Localiza.Location = New System.Drawing.Point(113, 39)
        Me.btnDR_Representante_Localiza.Name = "btnDR_Representante_Localiza"
        Me.btnDR_Representante_Localiza.Size = New System.Drawing.Size(24, 25)
        Me.btnDR_Representante_Localiza.TabIndex = 4
        Me.btnDR_Representante_Localiza.TabStop = False
        Me.btnDR_Representante_Localiza.UseVisualStyleBackColor = True
        '
        'btnDR_Representante_Limpar
        '
        Me.btnDR_Representante_Limpar.Image = My.Resources.Resources.remove1
        Me.btnDR_Representante_Limpar.Location = New System.Drawing.Point(137, 39)
        Me.btnDR_Representante_Limpar.Name = "btnDR_Representante_Limpar"
        Me.btnDR_Representante_Limpar.Size = New System.Drawing.Size(24, 25)
        Me.btnDR_Representante_Limpar.TabIndex = 5
        Me.btnDR_Representante_Limpar.TabStop = False
        Me.btnDR_Representante_Limpar.UseVisualStyleBackColor = True
        '
        'btnDR_Representante_Inclui
        '
        Me.btnDR_Representante_Inclui.Image = My.Resources.Resources.add1
        Me.btnDR_Representante_Inclui.Location = New System.Drawing.Point(161, 39)
        Me.btnDR_Representante_Inclui.Name = "btnDR_Representante_Inclui"
        Me.btnDR_Representante_Inclui.Size = New System.Drawing.Size(24, 25)
        Me.btnDR_Representante_Inclui.TabIndex = 6
        Me.btnDR_Representante_Inclui.TabStop = False
        Me.btnDR_Representante_Inclui.UseVisualStyleBackColor = True
        '
        'txtDR_Representante_Fax
        '
        Me.txtDR_Representante_Fax.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDR_Representante_Fax.HidePromptOnLeave = True
        Me.txtDR_Representante_Fax.Location = New System.Drawing.Point(315, 99)
        Me.txtDR_Representante_Fax.Name = "txtDR_Representante_Fax"
        Me.txtDR_Representante_Fax.Size = New System.Drawing.Size(74, 23)
        Me.txtDR_Representante_Fax.TabIndex = 20
        '
        'txtDR_Representante_Celular
        '
        Me.txtDR_Representante_Celular.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDR_Representante_Celular.HidePromptOnLeave = True
        Me.txtDR_Representante_Celular.Location = New System.Drawing.Point(61, 99)
        Me.txtDR_Representante_Celular.Name = "txtDR_Representante_Celular"
        Me.txtDR_Representante_Celular.Size = New System.Drawing.Size(74, 23)
        Me.txtDR_Representante_Celular.TabIndex = 16
        '
        'txtDR_Representante_Telefone
        '
        Me.txtDR_Representante_Telefone.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDR_Representante_Telefone.HidePromptOnLeave = True
        Me.txtDR_Representante_Telefone.Location = New System.Drawing.Point(202, 99)
        Me.txtDR_Representante_Telefone.Name = "txtDR_Representante_Telefone"
        Me.txtDR_Representante_Telefone.Size = New System.Drawing.Size(74, 23)
        Me.txtDR_Representante_Telefone.TabIndex = 18
        '
        'txtDR_Representante_Email
        '
        Me.txtDR_Representante_Email.AccessibleDescription = "Email"
        Me.txtDR_Representante_Email.CharacterCasing = System.Windows.Forms.CharacterCasing.Lower
        Me.txtDR_Representante_Email.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDR_Representante_Email.Location = New System.Drawing.Point(445, 99)
        Me.txtDR_Representante_Email.Name = "txtDR_Representante_Email"
        Me.txtDR_Representante_Email.Size = New System.Drawing.Size(457, 23)
        Me.txtDR_Representante_Email.TabIndex = 22
        '
        'txtDR_Representante_EmissorRG
        '
        Me.txtDR_Representante_EmissorRG.AccessibleDescription = "Profissão"
        Me.txtDR_Representante_EmissorRG.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDR_Representante_EmissorRG.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDR_Representante_EmissorRG.Location = New System.Drawing.Point(794, 40)
        Me.txtDR_Representante_EmissorRG.Name = "txtDR_Representante_EmissorRG"
        Me.txtDR_Representante_EmissorRG.Size = New System.Drawing.Size(108, 23)
        Me.txtDR_Representante_EmissorRG.TabIndex = 12
        '
        'txtDR_Representante_Rg
        '
        Me.txtDR_Representante_Rg.AccessibleDescription = "RG"
        Me.txtDR_Representante_Rg.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDR_Representante_Rg.Location = New System.Drawing.Point(604, 40)
        Me.txtDR_Representante_Rg.Name = "txtDR_Representante_Rg"
        Me.txtDR_Representante_Rg.Size = New System.Drawing.Size(127, 23)
        Me.txtDR_Representante_Rg.TabIndex = 10
        '
        'txtDR_Representante_Cpf
        '
        Me.txtDR_Representante_Cpf.AccessibleDescription = "CPF"
        Me.txtDR_Representante_Cpf.Enabled = False
        Me.txtDR_Representante_Cpf.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDR_Representante_Cpf.HidePromptOnLeave = True
        Me.txtDR_Representante_Cpf.Location = New System.Drawing.Point(328, 40)
        Me.txtDR_Representante_Cpf.Mask = "000,000,000-00"
        Me.txtDR_Representante_Cpf.Name = "txtDR_Representante_Cpf"
        Me.txtDR_Representante_Cpf.Size = New System.Drawing.Size(130, 23)
        Me.txtDR_Representante_Cpf.TabIndex = 8
        '
        'txtDR_Representante_Nome
        '
        Me.txtDR_Representante_Nome.AccessibleDescription = "Nome"
        Me.txtDR_Representante_Nome.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDR_Representante_Nome.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDR_Representante_Nome.Location = New System.Drawing.Point(60, 69)
        Me.txtDR_Representante_Nome.Name = "txtDR_Representante_Nome"
        Me.txtDR_Representante_Nome.Size = New System.Drawing.Size(842, 23)
        Me.txtDR_Representante_Nome.TabIndex = 14
        '
        'txtDR_Representante_Id
        '
        Me.txtDR_Representante_Id.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDR_Representante_Id.Location = New System.Drawing.Point(61, 40)
        Me.txtDR_Representante_Id.MaxLength = 5
        Me.txtDR_Representante_Id.Name = "txtDR_Representante_Id"
        Me.txtDR_Representante_Id.Size = New System.Drawing.Size(50, 23)
        Me.txtDR_Representante_Id.TabIndex = 3
        Me.txtDR_Representante_Id.TabStop = False
        Me.txtDR_Representante_Id.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'rbnDR_Reclamante_Representante
        '
        Me.rbnDR_Reclamante_Representante.AutoSize = True
        Me.rbnDR_Reclamante_Representante.Checked = True
        Me.rbnDR_Reclamante_Representante.Location = New System.Drawing.Point(6, 19)
        Me.rbnDR_Reclamante_Representante.Name = "rbnDR_Reclamante_Representante"
        Me.rbnDR_Reclamante_Representante.Size = New System.Drawing.Size(131, 19)
        Me.rbnDR_Reclamante_Representante.TabIndex = 1
        Me.rbnDR_Reclamante_Representante.TabStop = True
        Me.rbnDR_Reclamante_Representante.Text = "Representante Legal"
        Me.rbnDR_Reclamante_Representante.UseVisualStyleBackColor = True
        '
        'rbnDR_Reclamante_Titular
        '
        Me.rbnDR_Reclamante_Titular.AutoSize = True
        Me.rbnDR_Reclamante_Titular.Location = New System.Drawing.Point(143, 19)
        Me.rbnDR_Reclamante_Titular.Name = "rbnDR_Reclamante_Titular"
        Me.rbnDR_Reclamante_Titular.Size = New System.Drawing.Size(59, 19)
        Me.rbnDR_Reclamante_Titular.TabIndex = 0
        Me.rbnDR_Reclamante_Titular.Text = "Titular"
        Me.rbnDR_Reclamante_Titular.UseVisualStyleBackColor = True
        '
        'lblDR_RelatoConsumidor
        '
        Me.lblDR_RelatoConsumidor.AutoSize = True
        Me.lblDR_RelatoConsumidor.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDR_RelatoConsumidor.Location = New System.Drawing.Point(6, 32)
        Me.lblDR_RelatoConsumidor.Name = "lblDR_RelatoConsumidor"
        Me.lblDR_RelatoConsumidor.Size = New System.Drawing.Size(129, 15)
        Me.lblDR_RelatoConsumidor.TabIndex = 9
        Me.lblDR_RelatoConsumidor.Text = "Relato do Consumidor:"
        '
        'txtDR_RelatoConsumidor
        '
        Me.txtDR_RelatoConsumidor.AccessibleDescription = "Descrição da Ocorrência"
        Me.txtDR_RelatoConsumidor.Location = New System.Drawing.Point(9, 50)
        Me.txtDR_RelatoConsumidor.Multiline = True
        Me.txtDR_RelatoConsumidor.Name = "txtDR_RelatoConsumidor"
        Me.txtDR_RelatoConsumidor.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtDR_RelatoConsumidor.Size = New System.Drawing.Size(908, 125)
        Me.txtDR_RelatoConsumidor.TabIndex = 10
        '
        'lblDR_DataHoraOcorrencia
        '
        Me.lblDR_DataHoraOcorrencia.AutoSize = True
        Me.lblDR_DataHoraOcorrencia.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDR_DataHoraOcorrencia.Location = New System.Drawing.Point(6, 13)
        Me.lblDR_DataHoraOcorrencia.Name = "lblDR_DataHoraOcorrencia"
        Me.lblDR_DataHoraOcorrencia.Size = New System.Drawing.Size(198, 15)
        Me.lblDR_DataHoraOcorrencia.TabIndex = 0
        Me.lblDR_DataHoraOcorrencia.Text = "Data/Hora estimadas da Ocorrência:"
        '
        'pnlDR_FormaRegistro
        '
        Me.pnlDR_FormaRegistro.Controls.Add(Me.rbnDR_FormaRegistro_Pessoalmente)
        Me.pnlDR_FormaRegistro.Controls.Add(Me.txtDR_FormaOcorrencia_Outros)
        Me.pnlDR_FormaRegistro.Controls.Add(Me.lblDR_FormaRegistro)
        Me.pnlDR_FormaRegistro.Controls.Add(Me.rbnDR_FormaRegistro_Outros)
        Me.pnlDR_FormaRegistro.Controls.Add(Me.rbnDR_FormaRegistro_Email)
        Me.pnlDR_FormaRegistro.Controls.Add(Me.rbnDR_FormaRegistro_Telefone)
        Me.pnlDR_FormaRegistro.Location = New System.Drawing.Point(356, 8)
        Me.pnlDR_FormaRegistro.Name = "pnlDR_FormaRegistro"
        Me.pnlDR_FormaRegistro.Size = New System.Drawing.Size(561, 29)
        Me.pnlDR_FormaRegistro.TabIndex = 2
        '
        'rbnDR_FormaRegistro_Pessoalmente
        '
        Me.rbnDR_FormaRegistro_Pessoalmente.AutoSize = True
        Me.rbnDR_FormaRegistro_Pessoalmente.Checked = True
        Me.rbnDR_FormaRegistro_Pessoalmente.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbnDR_FormaRegistro_Pessoalmente.Location = New System.Drawing.Point(117, 4)
        Me.rbnDR_FormaRegistro_Pessoalmente.Name = "rbnDR_FormaRegistro_Pessoalmente"
        Me.rbnDR_FormaRegistro_Pessoalmente.Size = New System.Drawing.Size(98, 19)
        Me.rbnDR_FormaRegistro_Pessoalmente.TabIndex = 4
        Me.rbnDR_FormaRegistro_Pessoalmente.TabStop = True
        Me.rbnDR_FormaRegistro_Pessoalmente.Text = "Pessoalmente"
        Me.rbnDR_FormaRegistro_Pessoalmente.UseVisualStyleBackColor = True
        '
        'txtDR_FormaOcorrencia_Outros
        '
        Me.txtDR_FormaOcorrencia_Outros.Location = New System.Drawing.Point(424, 2)
        Me.txtDR_FormaOcorrencia_Outros.Name = "txtDR_FormaOcorrencia_Outros"
        Me.txtDR_FormaOcorrencia_Outros.Size = New System.Drawing.Size(132, 23)
        Me.txtDR_FormaOcorrencia_Outros.TabIndex = 8
        '
        'lblDR_FormaRegistro
        '
        Me.lblDR_FormaRegistro.AutoSize = True
        Me.lblDR_FormaRegistro.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDR_FormaRegistro.Location = New System.Drawing.Point(4, 6)
        Me.lblDR_FormaRegistro.Name = "lblDR_FormaRegistro"
        Me.lblDR_FormaRegistro.Size = New System.Drawing.Size(107, 15)
        Me.lblDR_FormaRegistro.TabIndex = 3
        Me.lblDR_FormaRegistro.Text = "Forma do Registro:"
        '
        'rbnDR_FormaRegistro_Outros
        '
        Me.rbnDR_FormaRegistro_Outros.AutoSize = True
        Me.rbnDR_FormaRegistro_Outros.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbnDR_FormaRegistro_Outros.Location = New System.Drawing.Point(357, 4)
        Me.rbnDR_FormaRegistro_Outros.Name = "rbnDR_FormaRegistro_Outros"
        Me.rbnDR_FormaRegistro_Outros.Size = New System.Drawing.Size(61, 19)
        Me.rbnDR_FormaRegistro_Outros.TabIndex = 7
        Me.rbnDR_FormaRegistro_Outros.TabStop = True
        Me.rbnDR_FormaRegistro_Outros.Text = "Outros"
        Me.rbnDR_FormaRegistro_Outros.UseVisualStyleBackColor = True
        '
        'rbnDR_FormaRegistro_Email
        '
        Me.rbnDR_FormaRegistro_Email.AutoSize = True
        Me.rbnDR_FormaRegistro_Email.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbnDR_FormaRegistro_Email.Location = New System.Drawing.Point(297, 4)
        Me.rbnDR_FormaRegistro_Email.Name = "rbnDR_FormaRegistro_Email"
        Me.rbnDR_FormaRegistro_Email.Size = New System.Drawing.Size(59, 19)
        Me.rbnDR_FormaRegistro_Email.TabIndex = 6
        Me.rbnDR_FormaRegistro_Email.TabStop = True
        Me.rbnDR_FormaRegistro_Email.Text = "E-Mail"
        Me.rbnDR_FormaRegistro_Email.UseVisualStyleBackColor = True
        '
        'rbnDR_FormaRegistro_Telefone
        '
        Me.rbnDR_FormaRegistro_Telefone.AutoSize = True
        Me.rbnDR_FormaRegistro_Telefone.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbnDR_FormaRegistro_Telefone.Location = New System.Drawing.Point(221, 4)
        Me.rbnDR_FormaRegistro_Telefone.Name = "rbnDR_FormaRegistro_Telefone"
        Me.rbnDR_FormaRegistro_Telefone.Size = New System.Drawing.Size(70, 19)
        Me.rbnDR_FormaRegistro_Telefone.TabIndex = 5
        Me.rbnDR_FormaRegistro_Telefone.Text = "Telefone"
        Me.rbnDR_FormaRegistro_Telefone.UseVisualStyleBackColor = True
        '
        'dtpDR_Ocorrencia
        '
        Me.dtpDR_Ocorrencia.CustomFormat = "dd/MM/yyyy HH:mm:ss"
        Me.dtpDR_Ocorrencia.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpDR_Ocorrencia.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpDR_Ocorrencia.Location = New System.Drawing.Point(210, 9)
        Me.dtpDR_Ocorrencia.Name = "dtpDR_Ocorrencia"
        Me.dtpDR_Ocorrencia.Size = New System.Drawing.Size(140, 23)
        Me.dtpDR_Ocorrencia.TabIndex = 1
        '
        'tpgDR_Equipamentos
        '
        Me.tpgDR_Equipamentos.BackColor = System.Drawing.SystemColors.Control
        Me.tpgDR_Equipamentos.Controls.Add(Me.gbxMarcas)
        Me.tpgDR_Equipamentos.Controls.Add(Me.btnRecarregaListaEquipamentos)
        Me.tpgDR_Equipamentos.Controls.Add(Me.btnChamaCadastroEquipamentoDanoEletrico)
        Me.tpgDR_Equipamentos.Controls.Add(Me.gbxEquipamentos)
        Me.tpgDR_Equipamentos.Controls.Add(Me.tclEquipamentos)
        Me.tpgDR_Equipamentos.Location = New System.Drawing.Point(4, 24)
        Me.tpgDR_Equipamentos.Name = "tpgDR_Equipamentos"
        Me.tpgDR_Equipamentos.Padding = New System.Windows.Forms.Padding(3)
        Me.tpgDR_Equipamentos.Size = New System.Drawing.Size(934, 343)
        Me.tpgDR_Equipamentos.TabIndex = 1
        Me.tpgDR_Equipamentos.Text = "Equipamentos"
        '
        'gbxMarcas
        '
        Me.gbxMarcas.Controls.Add(Me.btnRecarregaListaMarcas)
        Me.gbxMarcas.Controls.Add(Me.btnChamaCadastroMarcas)
        Me.gbxMarcas.Controls.Add(Me.dgwMarcas)
        Me.gbxMarcas.Controls.Add(Me.btnMarcas_Pesquisa)
        Me.gbxMarcas.Controls.Add(Me.txtMarcas_Pesquisa)
        Me.gbxMarcas.Location = New System.Drawing.Point(267, 8)
        Me.gbxMarcas.Name = "gbxMarcas"
        Me.gbxMarcas.Size = New System.Drawing.Size(138, 330)
        Me.gbxMarcas.TabIndex = 3
        Me.gbxMarcas.TabStop = False
        Me.gbxMarcas.Text = "Marcas"
        '
        'btnRecarregaListaMarcas
        '
        Me.btnRecarregaListaMarcas.Image = My.Resources.Resources._22
        Me.btnRecarregaListaMarcas.Location = New System.Drawing.Point(111, 43)
        Me.btnRecarregaListaMarcas.Name = "btnRecarregaListaMarcas"
        Me.btnRecarregaListaMarcas.Size = New System.Drawing.Size(24, 25)
        Me.btnRecarregaListaMarcas.TabIndex = 3
        Me.btnRecarregaListaMarcas.TabStop = False
        Me.btnRecarregaListaMarcas.UseVisualStyleBackColor = True
        '
        'btnChamaCadastroMarcas
        '
        Me.btnChamaCadastroMarcas.Image = My.Resources.Resources.add1
        Me.btnChamaCadastroMarcas.Location = New System.Drawing.Point(87, 43)
        Me.btnChamaCadastroMarcas.Name = "btnChamaCadastroMarcas"
        Me.btnChamaCadastroMarcas.Size = New System.Drawing.Size(24, 25)
        Me.btnChamaCadastroMarcas.TabIndex = 2
        Me.btnChamaCadastroMarcas.TabStop = False
        Me.btnChamaCadastroMarcas.UseVisualStyleBackColor = True
        '
        'dgwMarcas
        '
        Me.dgwMarcas.AllowUserToAddRows = False
        Me.dgwMarcas.AllowUserToDeleteRows = False
        Me.dgwMarcas.AllowUserToOrderColumns = True
        Me.dgwMarcas.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.ButtonFace
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dgwMarcas.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dgwMarcas.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.dgwMarcas.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dgwMarcas.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgwMarcas.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.dgwMarcas.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle24.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle24.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        DataGridViewCellStyle24.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle24.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle24.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle24.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgwMarcas.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle24
        Me.dgwMarcas.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgwMarcas.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.dgwMarcas.GridColor = System.Drawing.SystemColors.Window
        Me.dgwMarcas.Location = New System.Drawing.Point(3, 70)
        Me.dgwMarcas.MultiSelect = False
        Me.dgwMarcas.Name = "dgwMarcas"
        Me.dgwMarcas.ReadOnly = True
        Me.dgwMarcas.RowHeadersVisible = False
        Me.dgwMarcas.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle25.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dgwMarcas.RowsDefaultCellStyle = DataGridViewCellStyle25
        Me.dgwMarcas.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dgwMarcas.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgwMarcas.ShowCellErrors = False
        Me.dgwMarcas.ShowCellToolTips = False
        Me.dgwMarcas.ShowEditingIcon = False
        Me.dgwMarcas.ShowRowErrors = False
        Me.dgwMarcas.Size = New System.Drawing.Size(132, 257)
        Me.dgwMarcas.StandardTab = True
        Me.dgwMarcas.TabIndex = 4
        '
        'btnMarcas_Pesquisa
        '
        Me.btnMarcas_Pesquisa.Image = My.Resources.Resources.search1
        Me.btnMarcas_Pesquisa.Location = New System.Drawing.Point(3, 43)
        Me.btnMarcas_Pesquisa.Name = "btnMarcas_Pesquisa"
        Me.btnMarcas_Pesquisa.Size = New System.Drawing.Size(24, 25)
        Me.btnMarcas_Pesquisa.TabIndex = 1
        Me.btnMarcas_Pesquisa.UseVisualStyleBackColor = True
        '
        'txtMarcas_Pesquisa
        '
        Me.txtMarcas_Pesquisa.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtMarcas_Pesquisa.Dock = System.Windows.Forms.DockStyle.Top
        Me.txtMarcas_Pesquisa.Location = New System.Drawing.Point(3, 19)
        Me.txtMarcas_Pesquisa.Name = "txtMarcas_Pesquisa"
        Me.txtMarcas_Pesquisa.Size = New System.Drawing.Size(132, 23)
        Me.txtMarcas_Pesquisa.TabIndex = 0
        '
        'btnRecarregaListaEquipamentos
        '
        Me.btnRecarregaListaEquipamentos.Image = My.Resources.Resources._22
        Me.btnRecarregaListaEquipamentos.Location = New System.Drawing.Point(238, 3)
        Me.btnRecarregaListaEquipamentos.Name = "btnRecarregaListaEquipamentos"
        Me.btnRecarregaListaEquipamentos.Size = New System.Drawing.Size(24, 25)
        Me.btnRecarregaListaEquipamentos.TabIndex = 2
        Me.btnRecarregaListaEquipamentos.TabStop = False
        Me.btnRecarregaListaEquipamentos.UseVisualStyleBackColor = True
        '
        'btnChamaCadastroEquipamentoDanoEletrico
        '
        Me.btnChamaCadastroEquipamentoDanoEletrico.Image = My.Resources.Resources.add1
        Me.btnChamaCadastroEquipamentoDanoEletrico.Location = New System.Drawing.Point(214, 3)
        Me.btnChamaCadastroEquipamentoDanoEletrico.Name = "btnChamaCadastroEquipamentoDanoEletrico"
        Me.btnChamaCadastroEquipamentoDanoEletrico.Size = New System.Drawing.Size(24, 25)
        Me.btnChamaCadastroEquipamentoDanoEletrico.TabIndex = 1
        Me.btnChamaCadastroEquipamentoDanoEletrico.TabStop = False
        Me.btnChamaCadastroEquipamentoDanoEletrico.UseVisualStyleBackColor = True
        '
        'gbxEquipamentos
        '
        Me.gbxEquipamentos.Controls.Add(Me.lblEQ_Prazo_Qtde)
        Me.gbxEquipamentos.Controls.Add(Me.lblEQ_Prazo_Sigla)
        Me.gbxEquipamentos.Controls.Add(Me.txtEQ_Prazo)
        Me.gbxEquipamentos.Controls.Add(Me.lblEQ_Prazo)
        Me.gbxEquipamentos.Controls.Add(Me.txtEQ_Sg_Prazo)
        Me.gbxEquipamentos.Controls.Add(Me.txtEQ_Ds_Prazo)
        Me.gbxEquipamentos.Controls.Add(Me.txtEQ_Id_Prazo)
        Me.gbxEquipamentos.Controls.Add(Me.txtEQ_Ds_Marca)
        Me.gbxEquipamentos.Controls.Add(Me.txtEQ_Id_Marca)
        Me.gbxEquipamentos.Controls.Add(Me.txtEQ_NumeroSerie)
        Me.gbxEquipamentos.Controls.Add(Me.lblEQ_NumeroSerie)
        Me.gbxEquipamentos.Controls.Add(Me.btnEQ_Retira)
        Me.gbxEquipamentos.Controls.Add(Me.btnEQ_Inclui)
        Me.gbxEquipamentos.Controls.Add(Me.lblEQ_Defeito)
        Me.gbxEquipamentos.Controls.Add(Me.lblEQ_Modelo)
        Me.gbxEquipamentos.Controls.Add(Me.lblEQ_Marca)
        Me.gbxEquipamentos.Controls.Add(Me.lblEQ_Tipo)
        Me.gbxEquipamentos.Controls.Add(Me.lblEQ_Equipamento)
        Me.gbxEquipamentos.Controls.Add(Me.lblEQ_Familia)
        Me.gbxEquipamentos.Controls.Add(Me.dgwEQ_Equipamentos)
        Me.gbxEquipamentos.Controls.Add(Me.txtEQ_Defeito)
        Me.gbxEquipamentos.Controls.Add(Me.txtEQ_Modelo)
        Me.gbxEquipamentos.Controls.Add(Me.txtEQ_Ds_Tipo)
        Me.gbxEquipamentos.Controls.Add(Me.txtEQ_Id_Tipo)
        Me.gbxEquipamentos.Controls.Add(Me.txtEQ_Ds_Equipamento)
        Me.gbxEquipamentos.Controls.Add(Me.txtEQ_Id_Equipamento)
        Me.gbxEquipamentos.Controls.Add(Me.txtEQ_Ds_Familia)
        Me.gbxEquipamentos.Controls.Add(Me.txtEQ_Id_Familia)
        Me.gbxEquipamentos.Location = New System.Drawing.Point(407, 8)
        Me.gbxEquipamentos.Name = "gbxEquipamentos"
        Me.gbxEquipamentos.Size = New System.Drawing.Size(523, 330)
        Me.gbxEquipamentos.TabIndex = 4
        Me.gbxEquipamentos.TabStop = False
        Me.gbxEquipamentos.Text = "Equipamentos"
        '
        'txtEQ_Ds_Marca
        '
        Me.txtEQ_Ds_Marca.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtEQ_Ds_Marca.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEQ_Ds_Marca.Location = New System.Drawing.Point(116, 102)
        Me.txtEQ_Ds_Marca.Name = "txtEQ_Ds_Marca"
        Me.txtEQ_Ds_Marca.ReadOnly = True
        Me.txtEQ_Ds_Marca.Size = New System.Drawing.Size(404, 23)
        Me.txtEQ_Ds_Marca.TabIndex = 16
        Me.txtEQ_Ds_Marca.TabStop = False
        '
        'txtEQ_Id_Marca
        '
        Me.txtEQ_Id_Marca.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtEQ_Id_Marca.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEQ_Id_Marca.Location = New System.Drawing.Point(60, 102)
        Me.txtEQ_Id_Marca.Name = "txtEQ_Id_Marca"
        Me.txtEQ_Id_Marca.ReadOnly = True
        Me.txtEQ_Id_Marca.Size = New System.Drawing.Size(50, 23)
        Me.txtEQ_Id_Marca.TabIndex = 15
        Me.txtEQ_Id_Marca.TabStop = False
        Me.txtEQ_Id_Marca.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtEQ_NumeroSerie
        '
        Me.txtEQ_NumeroSerie.Location = New System.Drawing.Point(397, 126)
        Me.txtEQ_NumeroSerie.Name = "txtEQ_NumeroSerie"
        Me.txtEQ_NumeroSerie.Size = New System.Drawing.Size(123, 23)
        Me.txtEQ_NumeroSerie.TabIndex = 20
        '
        'lblEQ_NumeroSerie
        '
        Me.lblEQ_NumeroSerie.AutoSize = True
        Me.lblEQ_NumeroSerie.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEQ_NumeroSerie.Location = New System.Drawing.Point(326, 130)
        Me.lblEQ_NumeroSerie.Name = "lblEQ_NumeroSerie"
        Me.lblEQ_NumeroSerie.Size = New System.Drawing.Size(65, 15)
        Me.lblEQ_NumeroSerie.TabIndex = 19
        Me.lblEQ_NumeroSerie.Text = "Núm.Série:"
        '
        'btnEQ_Retira
        '
        Me.btnEQ_Retira.Image = My.Resources.Resources.remove1
        Me.btnEQ_Retira.Location = New System.Drawing.Point(30, 176)
        Me.btnEQ_Retira.Name = "btnEQ_Retira"
        Me.btnEQ_Retira.Size = New System.Drawing.Size(24, 25)
        Me.btnEQ_Retira.TabIndex = 24
        Me.btnEQ_Retira.TabStop = False
        Me.btnEQ_Retira.UseVisualStyleBackColor = True
        '
        'btnEQ_Inclui
        '
        Me.btnEQ_Inclui.Image = My.Resources.Resources.add1
        Me.btnEQ_Inclui.Location = New System.Drawing.Point(6, 176)
        Me.btnEQ_Inclui.Name = "btnEQ_Inclui"
        Me.btnEQ_Inclui.Size = New System.Drawing.Size(24, 25)
        Me.btnEQ_Inclui.TabIndex = 23
        Me.btnEQ_Inclui.UseVisualStyleBackColor = True
        '
        'lblEQ_Defeito
        '
        Me.lblEQ_Defeito.AutoSize = True
        Me.lblEQ_Defeito.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEQ_Defeito.Location = New System.Drawing.Point(6, 150)
        Me.lblEQ_Defeito.Name = "lblEQ_Defeito"
        Me.lblEQ_Defeito.Size = New System.Drawing.Size(48, 15)
        Me.lblEQ_Defeito.TabIndex = 21
        Me.lblEQ_Defeito.Text = "Defeito:"
        '
        'lblEQ_Modelo
        '
        Me.lblEQ_Modelo.AutoSize = True
        Me.lblEQ_Modelo.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEQ_Modelo.Location = New System.Drawing.Point(6, 130)
        Me.lblEQ_Modelo.Name = "lblEQ_Modelo"
        Me.lblEQ_Modelo.Size = New System.Drawing.Size(51, 15)
        Me.lblEQ_Modelo.TabIndex = 17
        Me.lblEQ_Modelo.Text = "Modelo:"
        '
        'lblEQ_Marca
        '
        Me.lblEQ_Marca.AutoSize = True
        Me.lblEQ_Marca.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEQ_Marca.Location = New System.Drawing.Point(6, 106)
        Me.lblEQ_Marca.Name = "lblEQ_Marca"
        Me.lblEQ_Marca.Size = New System.Drawing.Size(43, 15)
        Me.lblEQ_Marca.TabIndex = 14
        Me.lblEQ_Marca.Text = "Marca:"
        '
        'lblEQ_Tipo
        '
        Me.lblEQ_Tipo.AutoSize = True
        Me.lblEQ_Tipo.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEQ_Tipo.Location = New System.Drawing.Point(6, 62)
        Me.lblEQ_Tipo.Name = "lblEQ_Tipo"
        Me.lblEQ_Tipo.Size = New System.Drawing.Size(34, 15)
        Me.lblEQ_Tipo.TabIndex = 6
        Me.lblEQ_Tipo.Text = "Tipo:"
        '
        'lblEQ_Equipamento
        '
        Me.lblEQ_Equipamento.AutoSize = True
        Me.lblEQ_Equipamento.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEQ_Equipamento.Location = New System.Drawing.Point(6, 40)
        Me.lblEQ_Equipamento.Name = "lblEQ_Equipamento"
        Me.lblEQ_Equipamento.Size = New System.Drawing.Size(43, 15)
        Me.lblEQ_Equipamento.TabIndex = 3
        Me.lblEQ_Equipamento.Text = "Equip.:"
        '
        'lblEQ_Familia
        '
        Me.lblEQ_Familia.AutoSize = True
        Me.lblEQ_Familia.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEQ_Familia.Location = New System.Drawing.Point(6, 18)
        Me.lblEQ_Familia.Name = "lblEQ_Familia"
        Me.lblEQ_Familia.Size = New System.Drawing.Size(48, 15)
        Me.lblEQ_Familia.TabIndex = 0
        Me.lblEQ_Familia.Text = "Família:"
        '
        'dgwEQ_Equipamentos
        '
        Me.dgwEQ_Equipamentos.AllowUserToAddRows = False
        Me.dgwEQ_Equipamentos.AllowUserToDeleteRows = False
        Me.dgwEQ_Equipamentos.AllowUserToOrderColumns = True
        Me.dgwEQ_Equipamentos.AllowUserToResizeRows = False
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.ButtonFace
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dgwEQ_Equipamentos.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle2
        Me.dgwEQ_Equipamentos.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.dgwEQ_Equipamentos.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dgwEQ_Equipamentos.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgwEQ_Equipamentos.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.dgwEQ_Equipamentos.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgwEQ_Equipamentos.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.dgwEQ_Equipamentos.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgwEQ_Equipamentos.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.dgwEQ_Equipamentos.GridColor = System.Drawing.SystemColors.Window
        Me.dgwEQ_Equipamentos.Location = New System.Drawing.Point(3, 203)
        Me.dgwEQ_Equipamentos.MultiSelect = False
        Me.dgwEQ_Equipamentos.Name = "dgwEQ_Equipamentos"
        Me.dgwEQ_Equipamentos.ReadOnly = True
        Me.dgwEQ_Equipamentos.RowHeadersVisible = False
        Me.dgwEQ_Equipamentos.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dgwEQ_Equipamentos.RowsDefaultCellStyle = DataGridViewCellStyle4
        Me.dgwEQ_Equipamentos.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dgwEQ_Equipamentos.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgwEQ_Equipamentos.ShowCellErrors = False
        Me.dgwEQ_Equipamentos.ShowCellToolTips = False
        Me.dgwEQ_Equipamentos.ShowEditingIcon = False
        Me.dgwEQ_Equipamentos.ShowRowErrors = False
        Me.dgwEQ_Equipamentos.Size = New System.Drawing.Size(517, 124)
        Me.dgwEQ_Equipamentos.TabIndex = 25
        Me.dgwEQ_Equipamentos.TabStop = False
        '
        'txtEQ_Defeito
        '
        Me.txtEQ_Defeito.Location = New System.Drawing.Point(60, 150)
        Me.txtEQ_Defeito.Multiline = True
        Me.txtEQ_Defeito.Name = "txtEQ_Defeito"
        Me.txtEQ_Defeito.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtEQ_Defeito.Size = New System.Drawing.Size(460, 51)
        Me.txtEQ_Defeito.TabIndex = 22
        '
        'txtEQ_Modelo
        '
        Me.txtEQ_Modelo.Location = New System.Drawing.Point(60, 126)
        Me.txtEQ_Modelo.Name = "txtEQ_Modelo"
        Me.txtEQ_Modelo.Size = New System.Drawing.Size(260, 23)
        Me.txtEQ_Modelo.TabIndex = 18
        '
        'txtEQ_Ds_Tipo
        '
        Me.txtEQ_Ds_Tipo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtEQ_Ds_Tipo.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEQ_Ds_Tipo.Location = New System.Drawing.Point(116, 58)
        Me.txtEQ_Ds_Tipo.Name = "txtEQ_Ds_Tipo"
        Me.txtEQ_Ds_Tipo.ReadOnly = True
        Me.txtEQ_Ds_Tipo.Size = New System.Drawing.Size(404, 23)
        Me.txtEQ_Ds_Tipo.TabIndex = 8
        Me.txtEQ_Ds_Tipo.TabStop = False
        '
        'txtEQ_Id_Tipo
        '
        Me.txtEQ_Id_Tipo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtEQ_Id_Tipo.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEQ_Id_Tipo.Location = New System.Drawing.Point(60, 58)
        Me.txtEQ_Id_Tipo.Name = "txtEQ_Id_Tipo"
        Me.txtEQ_Id_Tipo.ReadOnly = True
        Me.txtEQ_Id_Tipo.Size = New System.Drawing.Size(50, 23)
        Me.txtEQ_Id_Tipo.TabIndex = 7
        Me.txtEQ_Id_Tipo.TabStop = False
        Me.txtEQ_Id_Tipo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtEQ_Ds_Equipamento
        '
        Me.txtEQ_Ds_Equipamento.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtEQ_Ds_Equipamento.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEQ_Ds_Equipamento.Location = New System.Drawing.Point(116, 36)
        Me.txtEQ_Ds_Equipamento.Name = "txtEQ_Ds_Equipamento"
        Me.txtEQ_Ds_Equipamento.ReadOnly = True
        Me.txtEQ_Ds_Equipamento.Size = New System.Drawing.Size(404, 23)
        Me.txtEQ_Ds_Equipamento.TabIndex = 5
        Me.txtEQ_Ds_Equipamento.TabStop = False
        '
        'txtEQ_Id_Equipamento
        '
        Me.txtEQ_Id_Equipamento.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtEQ_Id_Equipamento.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEQ_Id_Equipamento.Location = New System.Drawing.Point(60, 36)
        Me.txtEQ_Id_Equipamento.Name = "txtEQ_Id_Equipamento"
        Me.txtEQ_Id_Equipamento.ReadOnly = True
        Me.txtEQ_Id_Equipamento.Size = New System.Drawing.Size(50, 23)
        Me.txtEQ_Id_Equipamento.TabIndex = 4
        Me.txtEQ_Id_Equipamento.TabStop = False
        Me.txtEQ_Id_Equipamento.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtEQ_Ds_Familia
        '
        Me.txtEQ_Ds_Familia.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtEQ_Ds_Familia.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEQ_Ds_Familia.Location = New System.Drawing.Point(116, 14)
        Me.txtEQ_Ds_Familia.Name = "txtEQ_Ds_Familia"
        Me.txtEQ_Ds_Familia.ReadOnly = True
        Me.txtEQ_Ds_Familia.Size = New System.Drawing.Size(404, 23)
        Me.txtEQ_Ds_Familia.TabIndex = 2
        Me.txtEQ_Ds_Familia.TabStop = False
        '
        'txtEQ_Id_Familia
        '
        Me.txtEQ_Id_Familia.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtEQ_Id_Familia.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEQ_Id_Familia.Location = New System.Drawing.Point(60, 14)
        Me.txtEQ_Id_Familia.Name = "txtEQ_Id_Familia"
        Me.txtEQ_Id_Familia.ReadOnly = True
        Me.txtEQ_Id_Familia.Size = New System.Drawing.Size(50, 23)
        Me.txtEQ_Id_Familia.TabIndex = 1
        Me.txtEQ_Id_Familia.TabStop = False
        Me.txtEQ_Id_Familia.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'tclEquipamentos
        '
        Me.tclEquipamentos.Controls.Add(Me.tpgEquipamentosAgrupados)
        Me.tclEquipamentos.Controls.Add(Me.tpgEquipamentosAlfabetico)
        Me.tclEquipamentos.Location = New System.Drawing.Point(6, 6)
        Me.tclEquipamentos.Name = "tclEquipamentos"
        Me.tclEquipamentos.SelectedIndex = 0
        Me.tclEquipamentos.Size = New System.Drawing.Size(261, 331)
        Me.tclEquipamentos.TabIndex = 0
        '
        'tpgEquipamentosAgrupados
        '
        Me.tpgEquipamentosAgrupados.BackColor = System.Drawing.SystemColors.Control
        Me.tpgEquipamentosAgrupados.Controls.Add(Me.tvwEquipamentosPorFamilia)
        Me.tpgEquipamentosAgrupados.Location = New System.Drawing.Point(4, 24)
        Me.tpgEquipamentosAgrupados.Name = "tpgEquipamentosAgrupados"
        Me.tpgEquipamentosAgrupados.Padding = New System.Windows.Forms.Padding(3)
        Me.tpgEquipamentosAgrupados.Size = New System.Drawing.Size(253, 303)
        Me.tpgEquipamentosAgrupados.TabIndex = 0
        Me.tpgEquipamentosAgrupados.Text = "Agrupados"
        '
        'tvwEquipamentosPorFamilia
        '
        Me.tvwEquipamentosPorFamilia.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tvwEquipamentosPorFamilia.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tvwEquipamentosPorFamilia.Location = New System.Drawing.Point(3, 3)
        Me.tvwEquipamentosPorFamilia.Name = "tvwEquipamentosPorFamilia"
        Me.tvwEquipamentosPorFamilia.Size = New System.Drawing.Size(247, 297)
        Me.tvwEquipamentosPorFamilia.TabIndex = 0
        '
        'tpgEquipamentosAlfabetico
        '
        Me.tpgEquipamentosAlfabetico.BackColor = System.Drawing.SystemColors.Control
        Me.tpgEquipamentosAlfabetico.Controls.Add(Me.txtAL_Pesquisa)
        Me.tpgEquipamentosAlfabetico.Controls.Add(Me.lblAL_Pesquisa)
        Me.tpgEquipamentosAlfabetico.Controls.Add(Me.btnAL_Pesquisa)
        Me.tpgEquipamentosAlfabetico.Controls.Add(Me.dgwEquipamentosAlfabetico)
        Me.tpgEquipamentosAlfabetico.Location = New System.Drawing.Point(4, 24)
        Me.tpgEquipamentosAlfabetico.Name = "tpgEquipamentosAlfabetico"
        Me.tpgEquipamentosAlfabetico.Padding = New System.Windows.Forms.Padding(3)
        Me.tpgEquipamentosAlfabetico.Size = New System.Drawing.Size(253, 303)
        Me.tpgEquipamentosAlfabetico.TabIndex = 1
        Me.tpgEquipamentosAlfabetico.Text = "Alfabético"
        '
        'txtAL_Pesquisa
        '
        Me.txtAL_Pesquisa.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtAL_Pesquisa.Location = New System.Drawing.Point(42, 6)
        Me.txtAL_Pesquisa.Name = "txtAL_Pesquisa"
        Me.txtAL_Pesquisa.Size = New System.Drawing.Size(182, 23)
        Me.txtAL_Pesquisa.TabIndex = 1
        '
        'lblAL_Pesquisa
        '
        Me.lblAL_Pesquisa.AutoSize = True
        Me.lblAL_Pesquisa.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAL_Pesquisa.Location = New System.Drawing.Point(7, 10)
        Me.lblAL_Pesquisa.Name = "lblAL_Pesquisa"
        Me.lblAL_Pesquisa.Size = New System.Drawing.Size(38, 15)
        Me.lblAL_Pesquisa.TabIndex = 0
        Me.lblAL_Pesquisa.Text = "Pesq.:"
        '
        'btnAL_Pesquisa
        '
        Me.btnAL_Pesquisa.Image = My.Resources.Resources.search1
        Me.btnAL_Pesquisa.Location = New System.Drawing.Point(225, 5)
        Me.btnAL_Pesquisa.Name = "btnAL_Pesquisa"
        Me.btnAL_Pesquisa.Size = New System.Drawing.Size(24, 25)
        Me.btnAL_Pesquisa.TabIndex = 2
        Me.btnAL_Pesquisa.UseVisualStyleBackColor = True
        '
        'dgwEquipamentosAlfabetico
        '
        Me.dgwEquipamentosAlfabetico.AllowUserToAddRows = False
        Me.dgwEquipamentosAlfabetico.AllowUserToDeleteRows = False
        Me.dgwEquipamentosAlfabetico.AllowUserToOrderColumns = True
        Me.dgwEquipamentosAlfabetico.AllowUserToResizeRows = False
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.ButtonFace
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dgwEquipamentosAlfabetico.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle5
        Me.dgwEquipamentosAlfabetico.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.dgwEquipamentosAlfabetico.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dgwEquipamentosAlfabetico.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgwEquipamentosAlfabetico.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.dgwEquipamentosAlfabetico.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgwEquipamentosAlfabetico.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.dgwEquipamentosAlfabetico.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgwEquipamentosAlfabetico.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.dgwEquipamentosAlfabetico.GridColor = System.Drawing.SystemColors.Window
        Me.dgwEquipamentosAlfabetico.Location = New System.Drawing.Point(3, 35)
        Me.dgwEquipamentosAlfabetico.MultiSelect = False
        Me.dgwEquipamentosAlfabetico.Name = "dgwEquipamentosAlfabetico"
        Me.dgwEquipamentosAlfabetico.ReadOnly = True
        Me.dgwEquipamentosAlfabetico.RowHeadersVisible = False
        Me.dgwEquipamentosAlfabetico.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dgwEquipamentosAlfabetico.RowsDefaultCellStyle = DataGridViewCellStyle7
        Me.dgwEquipamentosAlfabetico.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dgwEquipamentosAlfabetico.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgwEquipamentosAlfabetico.ShowCellErrors = False
        Me.dgwEquipamentosAlfabetico.ShowCellToolTips = False
        Me.dgwEquipamentosAlfabetico.ShowEditingIcon = False
        Me.dgwEquipamentosAlfabetico.ShowRowErrors = False
        Me.dgwEquipamentosAlfabetico.Size = New System.Drawing.Size(247, 265)
        Me.dgwEquipamentosAlfabetico.StandardTab = True
        Me.dgwEquipamentosAlfabetico.TabIndex = 3
        '
        'tpgDR_Checagem
        '
        Me.tpgDR_Checagem.BackColor = System.Drawing.SystemColors.Control
        Me.tpgDR_Checagem.Controls.Add(Me.gbxMeiosComunicacao)
        Me.tpgDR_Checagem.Controls.Add(Me.gbxVerificacao)
        Me.tpgDR_Checagem.Controls.Add(Me.gbxChecagemEmpresa)
        Me.tpgDR_Checagem.Controls.Add(Me.gbxChecagemSistema)
        Me.tpgDR_Checagem.Location = New System.Drawing.Point(4, 24)
        Me.tpgDR_Checagem.Name = "tpgDR_Checagem"
        Me.tpgDR_Checagem.Padding = New System.Windows.Forms.Padding(3)
        Me.tpgDR_Checagem.Size = New System.Drawing.Size(934, 343)
        Me.tpgDR_Checagem.TabIndex = 4
        Me.tpgDR_Checagem.Text = "Checagem"
        '
        'gbxChecagemEmpresa
        '
        Me.gbxChecagemEmpresa.Controls.Add(Me.dgwChecagemEmpresa)
        Me.gbxChecagemEmpresa.Location = New System.Drawing.Point(6, 201)
        Me.gbxChecagemEmpresa.Name = "gbxChecagemEmpresa"
        Me.gbxChecagemEmpresa.Size = New System.Drawing.Size(922, 139)
        Me.gbxChecagemEmpresa.TabIndex = 3
        Me.gbxChecagemEmpresa.TabStop = False
        Me.gbxChecagemEmpresa.Text = "Checagem Empresa"
        '
        'dgwChecagemEmpresa
        '
        Me.dgwChecagemEmpresa.AllowUserToAddRows = False
        Me.dgwChecagemEmpresa.AllowUserToDeleteRows = False
        Me.dgwChecagemEmpresa.AllowUserToOrderColumns = True
        Me.dgwChecagemEmpresa.AllowUserToResizeRows = False
        DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.ButtonFace
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dgwChecagemEmpresa.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle8
        Me.dgwChecagemEmpresa.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.dgwChecagemEmpresa.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dgwChecagemEmpresa.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgwChecagemEmpresa.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.dgwChecagemEmpresa.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle9.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        DataGridViewCellStyle9.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgwChecagemEmpresa.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle9
        Me.dgwChecagemEmpresa.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgwChecagemEmpresa.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgwChecagemEmpresa.GridColor = System.Drawing.SystemColors.Window
        Me.dgwChecagemEmpresa.Location = New System.Drawing.Point(3, 19)
        Me.dgwChecagemEmpresa.MultiSelect = False
        Me.dgwChecagemEmpresa.Name = "dgwChecagemEmpresa"
        Me.dgwChecagemEmpresa.RowHeadersVisible = False
        Me.dgwChecagemEmpresa.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dgwChecagemEmpresa.RowsDefaultCellStyle = DataGridViewCellStyle10
        Me.dgwChecagemEmpresa.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dgwChecagemEmpresa.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgwChecagemEmpresa.ShowCellErrors = False
        Me.dgwChecagemEmpresa.ShowCellToolTips = False
        Me.dgwChecagemEmpresa.ShowEditingIcon = False
        Me.dgwChecagemEmpresa.ShowRowErrors = False
        Me.dgwChecagemEmpresa.Size = New System.Drawing.Size(916, 117)
        Me.dgwChecagemEmpresa.StandardTab = True
        Me.dgwChecagemEmpresa.TabIndex = 0
        '
        'gbxChecagemSistema
        '
        Me.gbxChecagemSistema.Controls.Add(Me.dgwChecagemSistema)
        Me.gbxChecagemSistema.Location = New System.Drawing.Point(6, 63)
        Me.gbxChecagemSistema.Name = "gbxChecagemSistema"
        Me.gbxChecagemSistema.Size = New System.Drawing.Size(922, 139)
        Me.gbxChecagemSistema.TabIndex = 2
        Me.gbxChecagemSistema.TabStop = False
        Me.gbxChecagemSistema.Text = "Checagem Sistema"
        '
        'dgwChecagemSistema
        '
        Me.dgwChecagemSistema.AllowUserToAddRows = False
        Me.dgwChecagemSistema.AllowUserToDeleteRows = False
        Me.dgwChecagemSistema.AllowUserToOrderColumns = True
        Me.dgwChecagemSistema.AllowUserToResizeRows = False
        DataGridViewCellStyle11.BackColor = System.Drawing.SystemColors.ButtonFace
        DataGridViewCellStyle11.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dgwChecagemSistema.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle11
        Me.dgwChecagemSistema.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.dgwChecagemSistema.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dgwChecagemSistema.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgwChecagemSistema.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.dgwChecagemSistema.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle12.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle12.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        DataGridViewCellStyle12.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle12.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle12.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgwChecagemSistema.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle12
        Me.dgwChecagemSistema.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgwChecagemSistema.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgwChecagemSistema.GridColor = System.Drawing.SystemColors.Window
        Me.dgwChecagemSistema.Location = New System.Drawing.Point(3, 19)
        Me.dgwChecagemSistema.MultiSelect = False
        Me.dgwChecagemSistema.Name = "dgwChecagemSistema"
        Me.dgwChecagemSistema.RowHeadersVisible = False
        Me.dgwChecagemSistema.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle13.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dgwChecagemSistema.RowsDefaultCellStyle = DataGridViewCellStyle13
        Me.dgwChecagemSistema.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dgwChecagemSistema.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgwChecagemSistema.ShowCellErrors = False
        Me.dgwChecagemSistema.ShowCellToolTips = False
        Me.dgwChecagemSistema.ShowEditingIcon = False
        Me.dgwChecagemSistema.ShowRowErrors = False
        Me.dgwChecagemSistema.Size = New System.Drawing.Size(916, 117)
        Me.dgwChecagemSistema.StandardTab = True
        Me.dgwChecagemSistema.TabIndex = 0
        '
        'gbxMeiosComunicacao
        '
        Me.gbxMeiosComunicacao.Controls.Add(Me.lsvMeiosComunicacaoReclamante)
        Me.gbxMeiosComunicacao.Controls.Add(Me.btnRecarregaMeiosComunicacao)
        Me.gbxMeiosComunicacao.Controls.Add(Me.btnChamaCadastroMeiosComunicacao)
        Me.gbxMeiosComunicacao.Location = New System.Drawing.Point(253, 6)
        Me.gbxMeiosComunicacao.Name = "gbxMeiosComunicacao"
        Me.gbxMeiosComunicacao.Size = New System.Drawing.Size(675, 57)
        Me.gbxMeiosComunicacao.TabIndex = 1
        Me.gbxMeiosComunicacao.TabStop = False
        Me.gbxMeiosComunicacao.Text = "Meios de Comunição Reclamante"
        '
        'lsvMeiosComunicacaoReclamante
        '
        Me.lsvMeiosComunicacaoReclamante.Alignment = System.Windows.Forms.ListViewAlignment.SnapToGrid
        Me.lsvMeiosComunicacaoReclamante.CheckBoxes = True
        Me.lsvMeiosComunicacaoReclamante.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.lsvMCR_col_Id, Me.lsvMCR_col_Descricao})
        Me.lsvMeiosComunicacaoReclamante.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lsvMeiosComunicacaoReclamante.Location = New System.Drawing.Point(6, 16)
        Me.lsvMeiosComunicacaoReclamante.Name = "lsvMeiosComunicacaoReclamante"
        Me.lsvMeiosComunicacaoReclamante.Size = New System.Drawing.Size(617, 36)
        Me.lsvMeiosComunicacaoReclamante.TabIndex = 0
        Me.lsvMeiosComunicacaoReclamante.UseCompatibleStateImageBehavior = False
        Me.lsvMeiosComunicacaoReclamante.View = System.Windows.Forms.View.List
        '
        'lsvMCR_col_Id
        '
        Me.lsvMCR_col_Id.Text = "Cód."
        Me.lsvMCR_col_Id.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.lsvMCR_col_Id.Width = 0
        '
        'lsvMCR_col_Descricao
        '
        Me.lsvMCR_col_Descricao.Text = "Descrição"
        '
        'btnRecarregaMeiosComunicacao
        '
        Me.btnRecarregaMeiosComunicacao.Image = My.Resources.Resources._22
        Me.btnRecarregaMeiosComunicacao.Location = New System.Drawing.Point(648, 20)
        Me.btnRecarregaMeiosComunicacao.Name = "btnRecarregaMeiosComunicacao"
        Me.btnRecarregaMeiosComunicacao.Size = New System.Drawing.Size(24, 25)
        Me.btnRecarregaMeiosComunicacao.TabIndex = 2
        Me.btnRecarregaMeiosComunicacao.TabStop = False
        Me.btnRecarregaMeiosComunicacao.UseVisualStyleBackColor = True
        '
        'btnChamaCadastroMeiosComunicacao
        '
        Me.btnChamaCadastroMeiosComunicacao.Image = My.Resources.Resources.add1
        Me.btnChamaCadastroMeiosComunicacao.Location = New System.Drawing.Point(624, 20)
        Me.btnChamaCadastroMeiosComunicacao.Name = "btnChamaCadastroMeiosComunicacao"
        Me.btnChamaCadastroMeiosComunicacao.Size = New System.Drawing.Size(24, 25)
        Me.btnChamaCadastroMeiosComunicacao.TabIndex = 1
        Me.btnChamaCadastroMeiosComunicacao.TabStop = False
        Me.btnChamaCadastroMeiosComunicacao.UseVisualStyleBackColor = True
        '
        'gbxVerificacao
        '
        Me.gbxVerificacao.Controls.Add(Me.lblSinalAgendamento)
        Me.gbxVerificacao.Controls.Add(Me.dtpAgendamento)
        Me.gbxVerificacao.Controls.Add(Me.lblAgendamento)
        Me.gbxVerificacao.Location = New System.Drawing.Point(6, 6)
        Me.gbxVerificacao.Name = "gbxVerificacao"
        Me.gbxVerificacao.Size = New System.Drawing.Size(241, 57)
        Me.gbxVerificacao.TabIndex = 0
        Me.gbxVerificacao.TabStop = False
        Me.gbxVerificacao.Text = "Processo de Verificação"
        '
        'lblAgendamento
        '
        Me.lblAgendamento.AutoSize = True
        Me.lblAgendamento.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAgendamento.Location = New System.Drawing.Point(17, 26)
        Me.lblAgendamento.Name = "lblAgendamento"
        Me.lblAgendamento.Size = New System.Drawing.Size(57, 15)
        Me.lblAgendamento.TabIndex = 0
        Me.lblAgendamento.Text = "Agendar?"
        '
        'dtpAgendamento
        '
        Me.dtpAgendamento.Checked = False
        Me.dtpAgendamento.CustomFormat = "dd/MM/yyyy HH:mm:ss"
        Me.dtpAgendamento.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpAgendamento.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpAgendamento.Location = New System.Drawing.Point(73, 22)
        Me.dtpAgendamento.Name = "dtpAgendamento"
        Me.dtpAgendamento.ShowCheckBox = True
        Me.dtpAgendamento.Size = New System.Drawing.Size(164, 23)
        Me.dtpAgendamento.TabIndex = 1
        '
        'txtEQ_Id_Prazo
        '
        Me.txtEQ_Id_Prazo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtEQ_Id_Prazo.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEQ_Id_Prazo.Location = New System.Drawing.Point(60, 80)
        Me.txtEQ_Id_Prazo.Name = "txtEQ_Id_Prazo"
        Me.txtEQ_Id_Prazo.ReadOnly = True
        Me.txtEQ_Id_Prazo.Size = New System.Drawing.Size(50, 23)
        Me.txtEQ_Id_Prazo.TabIndex = 10
        Me.txtEQ_Id_Prazo.TabStop = False
        Me.txtEQ_Id_Prazo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtEQ_Ds_Prazo
        '
        Me.txtEQ_Ds_Prazo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtEQ_Ds_Prazo.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEQ_Ds_Prazo.Location = New System.Drawing.Point(116, 80)
        Me.txtEQ_Ds_Prazo.Name = "txtEQ_Ds_Prazo"
        Me.txtEQ_Ds_Prazo.ReadOnly = True
        Me.txtEQ_Ds_Prazo.Size = New System.Drawing.Size(203, 23)
        Me.txtEQ_Ds_Prazo.TabIndex = 11
        Me.txtEQ_Ds_Prazo.TabStop = False
        '
        'txtEQ_Sg_Prazo
        '
        Me.txtEQ_Sg_Prazo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtEQ_Sg_Prazo.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEQ_Sg_Prazo.Location = New System.Drawing.Point(365, 80)
        Me.txtEQ_Sg_Prazo.Name = "txtEQ_Sg_Prazo"
        Me.txtEQ_Sg_Prazo.ReadOnly = True
        Me.txtEQ_Sg_Prazo.Size = New System.Drawing.Size(57, 23)
        Me.txtEQ_Sg_Prazo.TabIndex = 12
        Me.txtEQ_Sg_Prazo.TabStop = False
        Me.txtEQ_Sg_Prazo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblEQ_Prazo
        '
        Me.lblEQ_Prazo.AutoSize = True
        Me.lblEQ_Prazo.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEQ_Prazo.Location = New System.Drawing.Point(6, 84)
        Me.lblEQ_Prazo.Name = "lblEQ_Prazo"
        Me.lblEQ_Prazo.Size = New System.Drawing.Size(39, 15)
        Me.lblEQ_Prazo.TabIndex = 9
        Me.lblEQ_Prazo.Text = "Prazo:"
        '
        'txtEQ_Prazo
        '
        Me.txtEQ_Prazo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtEQ_Prazo.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEQ_Prazo.Location = New System.Drawing.Point(470, 80)
        Me.txtEQ_Prazo.Name = "txtEQ_Prazo"
        Me.txtEQ_Prazo.ReadOnly = True
        Me.txtEQ_Prazo.Size = New System.Drawing.Size(50, 23)
        Me.txtEQ_Prazo.TabIndex = 13
        Me.txtEQ_Prazo.TabStop = False
        Me.txtEQ_Prazo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblEQ_Prazo_Sigla
        '
        Me.lblEQ_Prazo_Sigla.AutoSize = True
        Me.lblEQ_Prazo_Sigla.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEQ_Prazo_Sigla.Location = New System.Drawing.Point(324, 84)
        Me.lblEQ_Prazo_Sigla.Name = "lblEQ_Prazo_Sigla"
        Me.lblEQ_Prazo_Sigla.Size = New System.Drawing.Size(35, 15)
        Me.lblEQ_Prazo_Sigla.TabIndex = 26
        Me.lblEQ_Prazo_Sigla.Text = "Sigla:"
        '
        'lblEQ_Prazo_Qtde
        '
        Me.lblEQ_Prazo_Qtde.AutoSize = True
        Me.lblEQ_Prazo_Qtde.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEQ_Prazo_Qtde.Location = New System.Drawing.Point(428, 84)
        Me.lblEQ_Prazo_Qtde.Name = "lblEQ_Prazo_Qtde"
        Me.lblEQ_Prazo_Qtde.Size = New System.Drawing.Size(36, 15)
        Me.lblEQ_Prazo_Qtde.TabIndex = 27
        Me.lblEQ_Prazo_Qtde.Text = "Qtde:"
        '
        'lblSinalAgendamento
        '
        Me.lblSinalAgendamento.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSinalAgendamento.ImageKey = "sinal_verde.png"
        Me.lblSinalAgendamento.ImageList = Me.imlAuxiliar
        Me.lblSinalAgendamento.Location = New System.Drawing.Point(4, 26)
        Me.lblSinalAgendamento.Name = "lblSinalAgendamento"
        Me.lblSinalAgendamento.Size = New System.Drawing.Size(14, 14)
        Me.lblSinalAgendamento.TabIndex = 2
        '
        'imlAuxiliar
        '
        Me.imlAuxiliar.ImageStream = CType(resources.GetObject("imlAuxiliar.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imlAuxiliar.TransparentColor = System.Drawing.Color.Transparent
        Me.imlAuxiliar.Images.SetKeyName(0, "sinal_vermelho.png")
        Me.imlAuxiliar.Images.SetKeyName(1, "sinal_amarelo.png")
        Me.imlAuxiliar.Images.SetKeyName(2, "sinal_verde.png")
        Me.imlAuxiliar.Images.SetKeyName(3, "sinal_azul.png")
        Me.imlAuxiliar.Images.SetKeyName(4, "sinal_branco.png")
        Me.imlAuxiliar.Images.SetKeyName(5, "sinal_preto.png")
        '
        'frmNovoDanoEletricoSolicitacao
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(954, 581)
        Me.Controls.Add(Me.tclDR)
        Me.Controls.Add(Me.gbxDadosPrincipais)
        Me.Controls.Add(Me.tspMenuPrincipal)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "frmNovoDanoEletricoSolicitacao"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "20.08 Reclamação: Danos Elétricos - Solicitação"
        Me.tspMenuPrincipal.ResumeLayout(False)
        Me.tspMenuPrincipal.PerformLayout()
        Me.gbxDadosPrincipais.ResumeLayout(False)
        Me.gbxDadosPrincipais.PerformLayout()
        Me.tclDR.ResumeLayout(False)
        Me.tpgDR_Solicitacao.ResumeLayout(False)
        Me.tpgDR_Solicitacao.PerformLayout()
        Me.gbxDR_Reclamante.ResumeLayout(False)
        Me.gbxDR_Reclamante.PerformLayout()
        Me.pnlDR_FormaRegistro.ResumeLayout(False)
        Me.pnlDR_FormaRegistro.PerformLayout()
        Me.tpgDR_Equipamentos.ResumeLayout(False)
        Me.gbxMarcas.ResumeLayout(False)
        Me.gbxMarcas.PerformLayout()
        CType(Me.dgwMarcas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbxEquipamentos.ResumeLayout(False)
        Me.gbxEquipamentos.PerformLayout()
        CType(Me.dgwEQ_Equipamentos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tclEquipamentos.ResumeLayout(False)
        Me.tpgEquipamentosAgrupados.ResumeLayout(False)
        Me.tpgEquipamentosAlfabetico.ResumeLayout(False)
        Me.tpgEquipamentosAlfabetico.PerformLayout()
        CType(Me.dgwEquipamentosAlfabetico, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tpgDR_Checagem.ResumeLayout(False)
        Me.gbxChecagemEmpresa.ResumeLayout(False)
        CType(Me.dgwChecagemEmpresa, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbxChecagemSistema.ResumeLayout(False)
        CType(Me.dgwChecagemSistema, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbxMeiosComunicacao.ResumeLayout(False)
        Me.gbxVerificacao.ResumeLayout(False)
        Me.gbxVerificacao.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class

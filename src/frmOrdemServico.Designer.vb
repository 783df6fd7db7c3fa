Partial Class frmOrdemServico
    Inherits System.Windows.Forms.Form

    'OBS.: O procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmOrdemServico))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Tsp_Barra_Inferior = New System.Windows.Forms.ToolStrip()
        Me.ToolStripDropDownButton1 = New System.Windows.Forms.ToolStripDropDownButton()
        Me.mnuOrigemSolicitacao = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuConsumidor = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuReclamante = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSolicitacaoServicos = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSolServCheckAll = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSolServCheckNone = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuReclamacao = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuReclamacaoCheckAll = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuReclamacaoCheckNone = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripDropDownButton2 = New System.Windows.Forms.ToolStripDropDownButton()
        Me.AgendarExecuçãoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripDropDownButton3 = New System.Windows.Forms.ToolStripDropDownButton()
        Me.EnviarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Tsp_Barra_Inferior_Tsdd_Operacao = New System.Windows.Forms.ToolStripDropDownButton()
        Me.tsdConclusao = New System.Windows.Forms.ToolStripDropDownButton()
        Me.tsbRequisitar = New System.Windows.Forms.ToolStripDropDownButton()
        Me.tsbConsultar = New System.Windows.Forms.ToolStripDropDownButton()
        Me.MovtoDeVeículosEColaboradoresToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DetalhesDaOSToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.tpEncaminhamento = New System.Windows.Forms.ToolStripDropDownButton()
        Me.ctMenuReclamacaoAtualizarInformacoes = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.NívelDeTensãoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuComunicacaoNivelTensao = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuLaudoNivelTensao = New System.Windows.Forms.ToolStripMenuItem()
        Me.DanosElétricosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AnáliseDePerturbaçãoNoPeríodoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VistoriaUnidadeConsumidoraToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EnvioDeEquipParaAvaliaçãoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.InfoRecebtoDeEquipPelaAssistênciaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LaudoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MotivoIndeferimentoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripDropDownButton4 = New System.Windows.Forms.ToolStripDropDownButton()
        Me.mnuAfericaoMedidor = New System.Windows.Forms.ToolStripMenuItem()
        Me.tbAtender = New System.Windows.Forms.ToolStripDropDownButton()
        Me.VincularODIODDToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DesalocarPlantãoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.InformaçõesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AlocarPlantãoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsdCancelamento = New System.Windows.Forms.ToolStripDropDownButton()
        Me.tspCancelamentoOS = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsdManobra = New System.Windows.Forms.ToolStripDropDownButton()
        Me.Gbx_Filtro_Data = New System.Windows.Forms.GroupBox()
        Me.DateTimePicker2 = New System.Windows.Forms.DateTimePicker()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.DateTimePicker1 = New System.Windows.Forms.DateTimePicker()
        Me.rbDataConclusao = New System.Windows.Forms.RadioButton()
        Me.rbDataSolicitacao = New System.Windows.Forms.RadioButton()
        Me.chkFiltrarData = New System.Windows.Forms.CheckBox()
        Me.Gbx_Criterio_Pesquisa = New System.Windows.Forms.GroupBox()
        Me.txtCriterios = New System.Windows.Forms.TextBox()
        Me.dtgResultado = New System.Windows.Forms.DataGridView()
        Me.imglistStatus = New System.Windows.Forms.ImageList(Me.components)
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Pnl_Principal = New System.Windows.Forms.Panel()
        Me.lblAtualizando = New System.Windows.Forms.Label()
        Me.Tsp_Filtros = New System.Windows.Forms.ToolStrip()
        Me.Tsp_Filtros_Tsb_Todas = New System.Windows.Forms.ToolStripButton()
        Me.Tsp_Filtros_Tss_Separator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.Tsp_Filtros_Tsb_Em_Aberta = New System.Windows.Forms.ToolStripButton()
        Me.Tsp_Filtros_Tss_Separator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.Tsp_Filtros_Tsb_Agendadas = New System.Windows.Forms.ToolStripButton()
        Me.Tsp_Filtros_Tss_Separator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.Tsp_Filtros_Tsb_Sem_Operacao = New System.Windows.Forms.ToolStripButton()
        Me.Tsp_Filtros_Tsb_Com_Operacao = New System.Windows.Forms.ToolStripButton()
        Me.Tsp_Filtros_Tss_Separator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.Tsp_Filtros_Tsb_Sem_Alocacao = New System.Windows.Forms.ToolStripButton()
        Me.Tsp_Filtros_Tsb_Com_Alocacao = New System.Windows.Forms.ToolStripButton()
        Me.Tsp_Filtros_Tss_Separator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.Tsp_Filtros_Tsb_Concluidas = New System.Windows.Forms.ToolStripButton()
        Me.Tsp_Filtros_Tsb_Reprovadas = New System.Windows.Forms.ToolStripButton()
        Me.Tsp_Filtros_Tsb_Canceladas = New System.Windows.Forms.ToolStripButton()
        Me.Tsp_Filtros_Tss_Separator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.Tsp_Filtros_Tsb_Ordem_Servico = New System.Windows.Forms.ToolStripButton()
        Me.Tsp_Filtros_Tsb_Reclamacoes = New System.Windows.Forms.ToolStripButton()
        Me.Pnl_Filtros = New System.Windows.Forms.Panel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtTotal = New System.Windows.Forms.TextBox()
        Me.lblNome = New System.Windows.Forms.Label()
        Me.cmbFiltro = New System.Windows.Forms.ComboBox()
        Me.Pnl_Setores = New System.Windows.Forms.Panel()
        Me.btnTodos = New System.Windows.Forms.Button()
        Me.Tsp_Setores = New System.Windows.Forms.ToolStrip()
        Me.Tsp_Setores_Tst_Qtde = New System.Windows.Forms.ToolStripTextBox()
        Me.Tsp_Setores_Tsl_Qtde = New System.Windows.Forms.ToolStripLabel()
        Me.Pnl_Pesquisa = New System.Windows.Forms.Panel()
        Me.grpFiltroCombo = New System.Windows.Forms.GroupBox()
        Me.btnImprimirCorte = New System.Windows.Forms.Button()
        Me.Btn_Fechar = New System.Windows.Forms.Button()
        Me.Btn_Ajuda = New System.Windows.Forms.Button()
        Me.Btn_Limpar = New System.Windows.Forms.Button()
        Me.Btn_Pesquisar = New System.Windows.Forms.Button()
        Me.btnImprimir = New System.Windows.Forms.Button()
        Me.VistoriaAUnidadeConsumidoraToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuInspecaoTecnica = New System.Windows.Forms.ToolStripMenuItem()
        Me.Tsp_Barra_Inferior.SuspendLayout()
        Me.Gbx_Filtro_Data.SuspendLayout()
        Me.Gbx_Criterio_Pesquisa.SuspendLayout()
        CType(Me.dtgResultado, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Pnl_Principal.SuspendLayout()
        Me.Tsp_Filtros.SuspendLayout()
        Me.Pnl_Filtros.SuspendLayout()
        Me.Pnl_Setores.SuspendLayout()
        Me.Tsp_Setores.SuspendLayout()
        Me.Pnl_Pesquisa.SuspendLayout()
        Me.grpFiltroCombo.SuspendLayout()
        Me.SuspendLayout()
        '
        'Tsp_Barra_Inferior
        '
        Me.Tsp_Barra_Inferior.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Tsp_Barra_Inferior.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.Tsp_Barra_Inferior.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.Tsp_Barra_Inferior.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripDropDownButton1, Me.ToolStripDropDownButton2, Me.ToolStripDropDownButton3, Me.Tsp_Barra_Inferior_Tsdd_Operacao, Me.tsdConclusao, Me.tsbRequisitar, Me.tsbConsultar, Me.tpEncaminhamento, Me.ToolStripDropDownButton4, Me.tbAtender, Me.tsdCancelamento, Me.tsdManobra})
        Me.Tsp_Barra_Inferior.Location = New System.Drawing.Point(0, 639)
        Me.Tsp_Barra_Inferior.Name = "Tsp_Barra_Inferior"
        Me.Tsp_Barra_Inferior.ShowItemToolTips = False
        Me.Tsp_Barra_Inferior.Size = New System.Drawing.Size(1074, 27)
        Me.Tsp_Barra_Inferior.TabIndex = 4
        Me.Tsp_Barra_Inferior.Text = "ToolStrip2"
        '
        'ToolStripDropDownButton1
        '
        Me.ToolStripDropDownButton1.AutoToolTip = False
        Me.ToolStripDropDownButton1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuOrigemSolicitacao, Me.mnuSolicitacaoServicos, Me.mnuReclamacao})
        Me.ToolStripDropDownButton1.Image = CType(resources.GetObject("ToolStripDropDownButton1.Image"), System.Drawing.Image)
        Me.ToolStripDropDownButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripDropDownButton1.Name = "ToolStripDropDownButton1"
        Me.ToolStripDropDownButton1.Size = New System.Drawing.Size(91, 24)
        Me.ToolStripDropDownButton1.Text = "&Filtrar por"
        '
        'mnuOrigemSolicitacao
        '
        Me.mnuOrigemSolicitacao.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuConsumidor, Me.mnuReclamante})
        Me.mnuOrigemSolicitacao.Name = "mnuOrigemSolicitacao"
        Me.mnuOrigemSolicitacao.Size = New System.Drawing.Size(193, 22)
        Me.mnuOrigemSolicitacao.Text = "Origem da Solicitação"
        '
        'mnuConsumidor
        '
        Me.mnuConsumidor.Checked = True
        Me.mnuConsumidor.CheckOnClick = True
        Me.mnuConsumidor.CheckState = System.Windows.Forms.CheckState.Checked
        Me.mnuConsumidor.Name = "mnuConsumidor"
        Me.mnuConsumidor.Size = New System.Drawing.Size(140, 22)
        Me.mnuConsumidor.Text = "Consumidor"
        '
        'mnuReclamante
        '
        Me.mnuReclamante.Checked = True
        Me.mnuReclamante.CheckOnClick = True
        Me.mnuReclamante.CheckState = System.Windows.Forms.CheckState.Checked
        Me.mnuReclamante.Name = "mnuReclamante"
        Me.mnuReclamante.Size = New System.Drawing.Size(140, 22)
        Me.mnuReclamante.Text = "Reclamante"
        '
        'mnuSolicitacaoServicos
        '
        Me.mnuSolicitacaoServicos.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuSolServCheckAll, Me.mnuSolServCheckNone, Me.ToolStripSeparator1})
        Me.mnuSolicitacaoServicos.Name = "mnuSolicitacaoServicos"
        Me.mnuSolicitacaoServicos.Size = New System.Drawing.Size(193, 22)
        Me.mnuSolicitacaoServicos.Text = "Solicitação de Serviços"
        '
        'mnuSolServCheckAll
        '
        Me.mnuSolServCheckAll.Name = "mnuSolServCheckAll"
        Me.mnuSolServCheckAll.Size = New System.Drawing.Size(165, 22)
        Me.mnuSolServCheckAll.Text = "Marcar Todos"
        '
        'mnuSolServCheckNone
        '
        Me.mnuSolServCheckNone.Name = "mnuSolServCheckNone"
        Me.mnuSolServCheckNone.Size = New System.Drawing.Size(165, 22)
        Me.mnuSolServCheckNone.Text = "Desmarcar Todos"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(162, 6)
        '
        'mnuReclamacao
        '
        Me.mnuReclamacao.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuReclamacaoCheckAll, Me.mnuReclamacaoCheckNone, Me.ToolStripSeparator3})
        Me.mnuReclamacao.Name = "mnuReclamacao"
        Me.mnuReclamacao.Size = New System.Drawing.Size(193, 22)
        Me.mnuReclamacao.Text = "Reclamação"
        '
        'mnuReclamacaoCheckAll
        '
        Me.mnuReclamacaoCheckAll.Name = "mnuReclamacaoCheckAll"
        Me.mnuReclamacaoCheckAll.Size = New System.Drawing.Size(165, 22)
        Me.mnuReclamacaoCheckAll.Text = "Marcar Todos"
        '
        'mnuReclamacaoCheckNone
        '
        Me.mnuReclamacaoCheckNone.Name = "mnuReclamacaoCheckNone"
        Me.mnuReclamacaoCheckNone.Size = New System.Drawing.Size(165, 22)
        Me.mnuReclamacaoCheckNone.Text = "Desmarcar Todos"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(162, 6)
        '
        'ToolStripDropDownButton2
        '
        Me.ToolStripDropDownButton2.AutoToolTip = False
        Me.ToolStripDropDownButton2.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AgendarExecuçãoToolStripMenuItem})
        Me.ToolStripDropDownButton2.Image = CType(resources.GetObject("ToolStripDropDownButton2.Image"), System.Drawing.Image)
        Me.ToolStripDropDownButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripDropDownButton2.Name = "ToolStripDropDownButton2"
        Me.ToolStripDropDownButton2.Size = New System.Drawing.Size(81, 24)
        Me.ToolStripDropDownButton2.Text = "&Agenda"
        '
        'AgendarExecuçãoToolStripMenuItem
        '
        Me.AgendarExecuçãoToolStripMenuItem.Name = "AgendarExecuçãoToolStripMenuItem"
        Me.AgendarExecuçãoToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.AgendarExecuçãoToolStripMenuItem.Text = "&Agendar execução..."
        '
        'ToolStripDropDownButton3
        '
        Me.ToolStripDropDownButton3.AutoToolTip = False
        Me.ToolStripDropDownButton3.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EnviarToolStripMenuItem})
        Me.ToolStripDropDownButton3.Image = CType(resources.GetObject("ToolStripDropDownButton3.Image"), System.Drawing.Image)
        Me.ToolStripDropDownButton3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripDropDownButton3.Name = "ToolStripDropDownButton3"
        Me.ToolStripDropDownButton3.Size = New System.Drawing.Size(78, 24)
        Me.ToolStripDropDownButton3.Text = "&Projeto"
        '
        'EnviarToolStripMenuItem
        '
        Me.EnviarToolStripMenuItem.Name = "EnviarToolStripMenuItem"
        Me.EnviarToolStripMenuItem.Size = New System.Drawing.Size(182, 22)
        Me.EnviarToolStripMenuItem.Text = "&Enviar para Projeto..."
        '
        'Tsp_Barra_Inferior_Tsdd_Operacao
        '
        Me.Tsp_Barra_Inferior_Tsdd_Operacao.Image = CType(resources.GetObject("Tsp_Barra_Inferior_Tsdd_Operacao.Image"), System.Drawing.Image)
        Me.Tsp_Barra_Inferior_Tsdd_Operacao.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tsp_Barra_Inferior_Tsdd_Operacao.Name = "Tsp_Barra_Inferior_Tsdd_Operacao"
        Me.Tsp_Barra_Inferior_Tsdd_Operacao.Size = New System.Drawing.Size(91, 24)
        Me.Tsp_Barra_Inferior_Tsdd_Operacao.Text = "&Operação"
        '
        'tsdConclusao
        '
        Me.tsdConclusao.AutoToolTip = False
        Me.tsdConclusao.Image = CType(resources.GetObject("tsdConclusao.Image"), System.Drawing.Image)
        Me.tsdConclusao.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsdConclusao.Name = "tsdConclusao"
        Me.tsdConclusao.Size = New System.Drawing.Size(96, 24)
        Me.tsdConclusao.Text = "Conclusão"
        '
        'tsbRequisitar
        '
        Me.tsbRequisitar.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.tsbRequisitar.AutoToolTip = False
        Me.tsbRequisitar.Image = CType(resources.GetObject("tsbRequisitar.Image"), System.Drawing.Image)
        Me.tsbRequisitar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbRequisitar.Name = "tsbRequisitar"
        Me.tsbRequisitar.Size = New System.Drawing.Size(109, 24)
        Me.tsbRequisitar.Text = "R&eq. Material"
        '
        'tsbConsultar
        '
        Me.tsbConsultar.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.tsbConsultar.AutoToolTip = False
        Me.tsbConsultar.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MovtoDeVeículosEColaboradoresToolStripMenuItem, Me.DetalhesDaOSToolStripMenuItem})
        Me.tsbConsultar.Image = CType(resources.GetObject("tsbConsultar.Image"), System.Drawing.Image)
        Me.tsbConsultar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbConsultar.Name = "tsbConsultar"
        Me.tsbConsultar.Size = New System.Drawing.Size(91, 24)
        Me.tsbConsultar.Text = "C&onsultar"
        '
        'MovtoDeVeículosEColaboradoresToolStripMenuItem
        '
        Me.MovtoDeVeículosEColaboradoresToolStripMenuItem.Name = "MovtoDeVeículosEColaboradoresToolStripMenuItem"
        Me.MovtoDeVeículosEColaboradoresToolStripMenuItem.Size = New System.Drawing.Size(269, 22)
        Me.MovtoDeVeículosEColaboradoresToolStripMenuItem.Text = "&Movto de Veículos e Colaboradores..."
        '
        'DetalhesDaOSToolStripMenuItem
        '
        Me.DetalhesDaOSToolStripMenuItem.Name = "DetalhesDaOSToolStripMenuItem"
        Me.DetalhesDaOSToolStripMenuItem.Size = New System.Drawing.Size(269, 22)
        Me.DetalhesDaOSToolStripMenuItem.Text = "Detalhes da OS..."
        '
        'tpEncaminhamento
        '
        Me.tpEncaminhamento.AutoToolTip = False
        Me.tpEncaminhamento.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ctMenuReclamacaoAtualizarInformacoes, Me.ToolStripSeparator5, Me.NívelDeTensãoToolStripMenuItem, Me.DanosElétricosToolStripMenuItem})
        Me.tpEncaminhamento.Image = CType(resources.GetObject("tpEncaminhamento.Image"), System.Drawing.Image)
        Me.tpEncaminhamento.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tpEncaminhamento.Name = "tpEncaminhamento"
        Me.tpEncaminhamento.Size = New System.Drawing.Size(104, 24)
        Me.tpEncaminhamento.Text = "&Reclamação"
        '
        'ctMenuReclamacaoAtualizarInformacoes
        '
        Me.ctMenuReclamacaoAtualizarInformacoes.Name = "ctMenuReclamacaoAtualizarInformacoes"
        Me.ctMenuReclamacaoAtualizarInformacoes.Size = New System.Drawing.Size(198, 22)
        Me.ctMenuReclamacaoAtualizarInformacoes.Text = "Atualizar Informações..."
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(195, 6)
        '
        'NívelDeTensãoToolStripMenuItem
        '
        Me.NívelDeTensãoToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuInspecaoTecnica, Me.mnuComunicacaoNivelTensao, Me.mnuLaudoNivelTensao})
        Me.NívelDeTensãoToolStripMenuItem.Name = "NívelDeTensãoToolStripMenuItem"
        Me.NívelDeTensãoToolStripMenuItem.Size = New System.Drawing.Size(198, 22)
        Me.NívelDeTensãoToolStripMenuItem.Text = "&Nível de Tensão"
        '
        'mnuComunicacaoNivelTensao
        '
        Me.mnuComunicacaoNivelTensao.Name = "mnuComunicacaoNivelTensao"
        Me.mnuComunicacaoNivelTensao.Size = New System.Drawing.Size(355, 22)
        Me.mnuComunicacaoNivelTensao.Text = "Comunicação Medição de Tensão de Fornecimento..."
        '
        'mnuLaudoNivelTensao
        '
        Me.mnuLaudoNivelTensao.Name = "mnuLaudoNivelTensao"
        Me.mnuLaudoNivelTensao.Size = New System.Drawing.Size(355, 22)
        Me.mnuLaudoNivelTensao.Text = "&Laudo de Nível de Tensão..."
        '
        'DanosElétricosToolStripMenuItem
        '
        Me.DanosElétricosToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AnáliseDePerturbaçãoNoPeríodoToolStripMenuItem, Me.VistoriaUnidadeConsumidoraToolStripMenuItem, Me.EnvioDeEquipParaAvaliaçãoToolStripMenuItem, Me.InfoRecebtoDeEquipPelaAssistênciaToolStripMenuItem, Me.LaudoToolStripMenuItem, Me.MotivoIndeferimentoToolStripMenuItem})
        Me.DanosElétricosToolStripMenuItem.Name = "DanosElétricosToolStripMenuItem"
        Me.DanosElétricosToolStripMenuItem.Size = New System.Drawing.Size(198, 22)
        Me.DanosElétricosToolStripMenuItem.Text = "&Danos Elétricos"
        '
        'AnáliseDePerturbaçãoNoPeríodoToolStripMenuItem
        '
        Me.AnáliseDePerturbaçãoNoPeríodoToolStripMenuItem.Name = "AnáliseDePerturbaçãoNoPeríodoToolStripMenuItem"
        Me.AnáliseDePerturbaçãoNoPeríodoToolStripMenuItem.Size = New System.Drawing.Size(291, 22)
        Me.AnáliseDePerturbaçãoNoPeríodoToolStripMenuItem.Text = "&Análise de Perturbação no Período..."
        '
        'VistoriaUnidadeConsumidoraToolStripMenuItem
        '
        Me.VistoriaUnidadeConsumidoraToolStripMenuItem.Name = "VistoriaUnidadeConsumidoraToolStripMenuItem"
        Me.VistoriaUnidadeConsumidoraToolStripMenuItem.Size = New System.Drawing.Size(291, 22)
        Me.VistoriaUnidadeConsumidoraToolStripMenuItem.Text = "Vistoria da Unidade Consumidora"
        '
        'EnvioDeEquipParaAvaliaçãoToolStripMenuItem
        '
        Me.EnvioDeEquipParaAvaliaçãoToolStripMenuItem.Name = "EnvioDeEquipParaAvaliaçãoToolStripMenuItem"
        Me.EnvioDeEquipParaAvaliaçãoToolStripMenuItem.Size = New System.Drawing.Size(291, 22)
        Me.EnvioDeEquipParaAvaliaçãoToolStripMenuItem.Text = "&Envio de Equip. para Avaliação..."
        '
        'InfoRecebtoDeEquipPelaAssistênciaToolStripMenuItem
        '
        Me.InfoRecebtoDeEquipPelaAssistênciaToolStripMenuItem.Name = "InfoRecebtoDeEquipPelaAssistênciaToolStripMenuItem"
        Me.InfoRecebtoDeEquipPelaAssistênciaToolStripMenuItem.Size = New System.Drawing.Size(291, 22)
        Me.InfoRecebtoDeEquipPelaAssistênciaToolStripMenuItem.Text = "&Info. Recebto de Equip. pela Assistência..."
        '
        'LaudoToolStripMenuItem
        '
        Me.LaudoToolStripMenuItem.Name = "LaudoToolStripMenuItem"
        Me.LaudoToolStripMenuItem.Size = New System.Drawing.Size(291, 22)
        Me.LaudoToolStripMenuItem.Text = "&Laudo..."
        '
        'MotivoIndeferimentoToolStripMenuItem
        '
        Me.MotivoIndeferimentoToolStripMenuItem.Name = "MotivoIndeferimentoToolStripMenuItem"
        Me.MotivoIndeferimentoToolStripMenuItem.Size = New System.Drawing.Size(291, 22)
        Me.MotivoIndeferimentoToolStripMenuItem.Text = "&Motivo Indeferimento..."
        '
        'ToolStripDropDownButton4
        '
        Me.ToolStripDropDownButton4.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuAfericaoMedidor})
        Me.ToolStripDropDownButton4.Image = CType(resources.GetObject("ToolStripDropDownButton4.Image"), System.Drawing.Image)
        Me.ToolStripDropDownButton4.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripDropDownButton4.Name = "ToolStripDropDownButton4"
        Me.ToolStripDropDownButton4.Size = New System.Drawing.Size(114, 24)
        Me.ToolStripDropDownButton4.Text = "Comunicação"
        '
        'mnuAfericaoMedidor
        '
        Me.mnuAfericaoMedidor.Name = "mnuAfericaoMedidor"
        Me.mnuAfericaoMedidor.Size = New System.Drawing.Size(191, 22)
        Me.mnuAfericaoMedidor.Text = "Aferição de Medidor..."
        '
        'tbAtender
        '
        Me.tbAtender.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.VincularODIODDToolStripMenuItem, Me.DesalocarPlantãoToolStripMenuItem, Me.InformaçõesToolStripMenuItem, Me.AlocarPlantãoToolStripMenuItem})
        Me.tbAtender.Image = CType(resources.GetObject("tbAtender.Image"), System.Drawing.Image)
        Me.tbAtender.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbAtender.Name = "tbAtender"
        Me.tbAtender.Size = New System.Drawing.Size(82, 24)
        Me.tbAtender.Text = "A&tender"
        '
        'VincularODIODDToolStripMenuItem
        '
        Me.VincularODIODDToolStripMenuItem.Image = My.Resources.Resources.note_edit_mini
        Me.VincularODIODDToolStripMenuItem.Name = "VincularODIODDToolStripMenuItem"
        Me.VincularODIODDToolStripMenuItem.Size = New System.Drawing.Size(224, 26)
        Me.VincularODIODDToolStripMenuItem.Text = "Editar ou Vincular ODI/ODD"
        '
        'DesalocarPlantãoToolStripMenuItem
        '
        Me.DesalocarPlantãoToolStripMenuItem.Image = CType(resources.GetObject("DesalocarPlantãoToolStripMenuItem.Image"), System.Drawing.Image)
        Me.DesalocarPlantãoToolStripMenuItem.Name = "DesalocarPlantãoToolStripMenuItem"
        Me.DesalocarPlantãoToolStripMenuItem.Size = New System.Drawing.Size(224, 26)
        Me.DesalocarPlantãoToolStripMenuItem.Text = "&Desalocar Equipe..."
        '
        'InformaçõesToolStripMenuItem
        '
        Me.InformaçõesToolStripMenuItem.Image = CType(resources.GetObject("InformaçõesToolStripMenuItem.Image"), System.Drawing.Image)
        Me.InformaçõesToolStripMenuItem.Name = "InformaçõesToolStripMenuItem"
        Me.InformaçõesToolStripMenuItem.Size = New System.Drawing.Size(224, 26)
        Me.InformaçõesToolStripMenuItem.Text = "&Informações..."
        Me.InformaçõesToolStripMenuItem.Visible = False
        '
        'AlocarPlantãoToolStripMenuItem
        '
        Me.AlocarPlantãoToolStripMenuItem.Image = CType(resources.GetObject("AlocarPlantãoToolStripMenuItem.Image"), System.Drawing.Image)
        Me.AlocarPlantãoToolStripMenuItem.Name = "AlocarPlantãoToolStripMenuItem"
        Me.AlocarPlantãoToolStripMenuItem.Size = New System.Drawing.Size(224, 26)
        Me.AlocarPlantãoToolStripMenuItem.Text = "&Alocar Equipe..."
        '
        'tsdCancelamento
        '
        Me.tsdCancelamento.AutoToolTip = False
        Me.tsdCancelamento.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tspCancelamentoOS})
        Me.tsdCancelamento.Image = CType(resources.GetObject("tsdCancelamento.Image"), System.Drawing.Image)
        Me.tsdCancelamento.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsdCancelamento.Name = "tsdCancelamento"
        Me.tsdCancelamento.Size = New System.Drawing.Size(117, 24)
        Me.tsdCancelamento.Text = "&Cancelamento"
        '
        'tspCancelamentoOS
        '
        Me.tspCancelamentoOS.Name = "tspCancelamentoOS"
        Me.tspCancelamentoOS.Size = New System.Drawing.Size(147, 22)
        Me.tspCancelamentoOS.Text = "&Cancelar OS..."
        '
        'tsdManobra
        '
        Me.tsdManobra.Image = My.Resources.Resources.engenharia32x32
        Me.tsdManobra.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsdManobra.Name = "tsdManobra"
        Me.tsdManobra.Size = New System.Drawing.Size(88, 24)
        Me.tsdManobra.Text = "&Manobra"
        '
        'Gbx_Filtro_Data
        '
        Me.Gbx_Filtro_Data.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Gbx_Filtro_Data.Controls.Add(Me.DateTimePicker2)
        Me.Gbx_Filtro_Data.Controls.Add(Me.Label2)
        Me.Gbx_Filtro_Data.Controls.Add(Me.Label1)
        Me.Gbx_Filtro_Data.Controls.Add(Me.DateTimePicker1)
        Me.Gbx_Filtro_Data.Controls.Add(Me.rbDataConclusao)
        Me.Gbx_Filtro_Data.Controls.Add(Me.rbDataSolicitacao)
        Me.Gbx_Filtro_Data.Enabled = False
        Me.Gbx_Filtro_Data.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Gbx_Filtro_Data.Location = New System.Drawing.Point(382, 3)
        Me.Gbx_Filtro_Data.Name = "Gbx_Filtro_Data"
        Me.Gbx_Filtro_Data.Padding = New System.Windows.Forms.Padding(15, 3, 15, 7)
        Me.Gbx_Filtro_Data.Size = New System.Drawing.Size(334, 55)
        Me.Gbx_Filtro_Data.TabIndex = 2
        Me.Gbx_Filtro_Data.TabStop = False
        '
        'DateTimePicker2
        '
        Me.DateTimePicker2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DateTimePicker2.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DateTimePicker2.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DateTimePicker2.Location = New System.Drawing.Point(175, 22)
        Me.DateTimePicker2.Name = "DateTimePicker2"
        Me.DateTimePicker2.Size = New System.Drawing.Size(95, 23)
        Me.DateTimePicker2.TabIndex = 5
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(146, 25)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(23, 15)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "até"
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(18, 25)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(21, 15)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "De"
        '
        'DateTimePicker1
        '
        Me.DateTimePicker1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DateTimePicker1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DateTimePicker1.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DateTimePicker1.Location = New System.Drawing.Point(45, 22)
        Me.DateTimePicker1.Name = "DateTimePicker1"
        Me.DateTimePicker1.Size = New System.Drawing.Size(95, 23)
        Me.DateTimePicker1.TabIndex = 3
        '
        'rbDataConclusao
        '
        Me.rbDataConclusao.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rbDataConclusao.AutoSize = True
        Me.rbDataConclusao.Location = New System.Drawing.Point(239, -3)
        Me.rbDataConclusao.Name = "rbDataConclusao"
        Me.rbDataConclusao.Size = New System.Drawing.Size(80, 19)
        Me.rbDataConclusao.TabIndex = 1
        Me.rbDataConclusao.Text = "Conclusão"
        Me.rbDataConclusao.UseVisualStyleBackColor = True
        '
        'rbDataSolicitacao
        '
        Me.rbDataSolicitacao.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rbDataSolicitacao.AutoSize = True
        Me.rbDataSolicitacao.Checked = True
        Me.rbDataSolicitacao.Location = New System.Drawing.Point(149, -3)
        Me.rbDataSolicitacao.Name = "rbDataSolicitacao"
        Me.rbDataSolicitacao.Size = New System.Drawing.Size(84, 19)
        Me.rbDataSolicitacao.TabIndex = 0
        Me.rbDataSolicitacao.TabStop = True
        Me.rbDataSolicitacao.Text = "Solicitação"
        Me.rbDataSolicitacao.UseVisualStyleBackColor = True
        '
        'chkFiltrarData
        '
        Me.chkFiltrarData.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkFiltrarData.AutoSize = True
        Me.chkFiltrarData.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkFiltrarData.Location = New System.Drawing.Point(389, 0)
        Me.chkFiltrarData.Name = "chkFiltrarData"
        Me.chkFiltrarData.Size = New System.Drawing.Size(128, 19)
        Me.chkFiltrarData.TabIndex = 1
        Me.chkFiltrarData.Text = "Filtrar por data de:"
        Me.chkFiltrarData.UseVisualStyleBackColor = True
        '
        'Gbx_Criterio_Pesquisa
        '
        Me.Gbx_Criterio_Pesquisa.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Gbx_Criterio_Pesquisa.Controls.Add(Me.txtCriterios)
        Me.Gbx_Criterio_Pesquisa.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Gbx_Criterio_Pesquisa.Location = New System.Drawing.Point(4, 3)
        Me.Gbx_Criterio_Pesquisa.Name = "Gbx_Criterio_Pesquisa"
        Me.Gbx_Criterio_Pesquisa.Padding = New System.Windows.Forms.Padding(15, 3, 15, 7)
        Me.Gbx_Criterio_Pesquisa.Size = New System.Drawing.Size(200, 55)
        Me.Gbx_Criterio_Pesquisa.TabIndex = 0
        Me.Gbx_Criterio_Pesquisa.TabStop = False
        Me.Gbx_Criterio_Pesquisa.Text = "Critérios de Pesquisa"
        '
        'txtCriterios
        '
        Me.txtCriterios.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCriterios.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCriterios.Location = New System.Drawing.Point(7, 22)
        Me.txtCriterios.Name = "txtCriterios"
        Me.txtCriterios.Size = New System.Drawing.Size(175, 23)
        Me.txtCriterios.TabIndex = 0
        '
        'dtgResultado
        '
        Me.dtgResultado.AllowUserToAddRows = False
        Me.dtgResultado.AllowUserToDeleteRows = False
        Me.dtgResultado.AllowUserToOrderColumns = True
        Me.dtgResultado.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.dtgResultado.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dtgResultado.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.DisplayedCells
        Me.dtgResultado.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dtgResultado.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dtgResultado.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.dtgResultado.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.dtgResultado.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.dtgResultado.ColumnHeadersHeight = 29
        Me.dtgResultado.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dtgResultado.GridColor = System.Drawing.SystemColors.Window
        Me.dtgResultado.Location = New System.Drawing.Point(4, 4)
        Me.dtgResultado.Margin = New System.Windows.Forms.Padding(0)
        Me.dtgResultado.MultiSelect = False
        Me.dtgResultado.Name = "dtgResultado"
        Me.dtgResultado.ReadOnly = True
        Me.dtgResultado.RowHeadersVisible = False
        Me.dtgResultado.RowHeadersWidth = 51
        Me.dtgResultado.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtgResultado.RowTemplate.Height = 18
        Me.dtgResultado.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dtgResultado.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dtgResultado.ShowCellToolTips = False
        Me.dtgResultado.Size = New System.Drawing.Size(957, 526)
        Me.dtgResultado.TabIndex = 0
        '
        'imglistStatus
        '
        Me.imglistStatus.ImageStream = CType(resources.GetObject("imglistStatus.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imglistStatus.TransparentColor = System.Drawing.Color.Transparent
        Me.imglistStatus.Images.SetKeyName(0, "01.png")
        Me.imglistStatus.Images.SetKeyName(1, "04.png")
        Me.imglistStatus.Images.SetKeyName(2, "02.png")
        Me.imglistStatus.Images.SetKeyName(3, "03.png")
        Me.imglistStatus.Images.SetKeyName(4, "10.png")
        Me.imglistStatus.Images.SetKeyName(5, "08.png")
        Me.imglistStatus.Images.SetKeyName(6, "07.png")
        Me.imglistStatus.Images.SetKeyName(7, "09.png")
        Me.imglistStatus.Images.SetKeyName(8, "05.png")
        Me.imglistStatus.Images.SetKeyName(9, "06.png")
        Me.imglistStatus.Images.SetKeyName(10, "11.png")
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 500
        '
        'Pnl_Principal
        '
        Me.Pnl_Principal.Controls.Add(Me.lblAtualizando)
        Me.Pnl_Principal.Controls.Add(Me.dtgResultado)
        Me.Pnl_Principal.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Pnl_Principal.Location = New System.Drawing.Point(109, 105)
        Me.Pnl_Principal.Name = "Pnl_Principal"
        Me.Pnl_Principal.Padding = New System.Windows.Forms.Padding(4)
        Me.Pnl_Principal.Size = New System.Drawing.Size(965, 534)
        Me.Pnl_Principal.TabIndex = 3
        '
        'lblAtualizando
        '
        Me.lblAtualizando.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblAtualizando.AutoSize = True
        Me.lblAtualizando.BackColor = System.Drawing.SystemColors.Window
        Me.lblAtualizando.Location = New System.Drawing.Point(870, 514)
        Me.lblAtualizando.Name = "lblAtualizando"
        Me.lblAtualizando.Size = New System.Drawing.Size(88, 15)
        Me.lblAtualizando.TabIndex = 1
        Me.lblAtualizando.Text = "Atualizando . . ."
        Me.lblAtualizando.Visible = False
        '
        'Tsp_Filtros
        '
        Me.Tsp_Filtros.Dock = System.Windows.Forms.DockStyle.Left
        Me.Tsp_Filtros.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.Tsp_Filtros.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.Tsp_Filtros.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Tsp_Filtros_Tsb_Todas, Me.Tsp_Filtros_Tss_Separator1, Me.Tsp_Filtros_Tsb_Em_Aberta, Me.Tsp_Filtros_Tss_Separator2, Me.Tsp_Filtros_Tsb_Agendadas, Me.Tsp_Filtros_Tss_Separator3, Me.Tsp_Filtros_Tsb_Sem_Operacao, Me.Tsp_Filtros_Tsb_Com_Operacao, Me.Tsp_Filtros_Tss_Separator4, Me.Tsp_Filtros_Tsb_Sem_Alocacao, Me.Tsp_Filtros_Tsb_Com_Alocacao, Me.Tsp_Filtros_Tss_Separator5, Me.Tsp_Filtros_Tsb_Concluidas, Me.Tsp_Filtros_Tsb_Reprovadas, Me.Tsp_Filtros_Tsb_Canceladas, Me.Tsp_Filtros_Tss_Separator6, Me.Tsp_Filtros_Tsb_Ordem_Servico, Me.Tsp_Filtros_Tsb_Reclamacoes})
        Me.Tsp_Filtros.Location = New System.Drawing.Point(4, 4)
        Me.Tsp_Filtros.Name = "Tsp_Filtros"
        Me.Tsp_Filtros.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.Tsp_Filtros.Size = New System.Drawing.Size(105, 563)
        Me.Tsp_Filtros.TabIndex = 0
        Me.Tsp_Filtros.Text = "ToolStrip3"
        '
        'Tsp_Filtros_Tsb_Todas
        '
        Me.Tsp_Filtros_Tsb_Todas.CheckOnClick = True
        Me.Tsp_Filtros_Tsb_Todas.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tsp_Filtros_Tsb_Todas.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tsp_Filtros_Tsb_Todas.Image = CType(resources.GetObject("Tsp_Filtros_Tsb_Todas.Image"), System.Drawing.Image)
        Me.Tsp_Filtros_Tsb_Todas.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tsp_Filtros_Tsb_Todas.Name = "Tsp_Filtros_Tsb_Todas"
        Me.Tsp_Filtros_Tsb_Todas.Size = New System.Drawing.Size(102, 19)
        Me.Tsp_Filtros_Tsb_Todas.Text = "Todas"
        '
        'Tsp_Filtros_Tss_Separator1
        '
        Me.Tsp_Filtros_Tss_Separator1.Name = "Tsp_Filtros_Tss_Separator1"
        Me.Tsp_Filtros_Tss_Separator1.Size = New System.Drawing.Size(102, 6)
        '
        'Tsp_Filtros_Tsb_Em_Aberta
        '
        Me.Tsp_Filtros_Tsb_Em_Aberta.Checked = True
        Me.Tsp_Filtros_Tsb_Em_Aberta.CheckOnClick = True
        Me.Tsp_Filtros_Tsb_Em_Aberta.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Tsp_Filtros_Tsb_Em_Aberta.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tsp_Filtros_Tsb_Em_Aberta.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tsp_Filtros_Tsb_Em_Aberta.Image = CType(resources.GetObject("Tsp_Filtros_Tsb_Em_Aberta.Image"), System.Drawing.Image)
        Me.Tsp_Filtros_Tsb_Em_Aberta.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tsp_Filtros_Tsb_Em_Aberta.Name = "Tsp_Filtros_Tsb_Em_Aberta"
        Me.Tsp_Filtros_Tsb_Em_Aberta.Size = New System.Drawing.Size(102, 19)
        Me.Tsp_Filtros_Tsb_Em_Aberta.Text = "Todas em Aberta"
        '
        'Tsp_Filtros_Tss_Separator2
        '
        Me.Tsp_Filtros_Tss_Separator2.Name = "Tsp_Filtros_Tss_Separator2"
        Me.Tsp_Filtros_Tss_Separator2.Size = New System.Drawing.Size(102, 6)
        '
        'Tsp_Filtros_Tsb_Agendadas
        '
        Me.Tsp_Filtros_Tsb_Agendadas.CheckOnClick = True
        Me.Tsp_Filtros_Tsb_Agendadas.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tsp_Filtros_Tsb_Agendadas.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tsp_Filtros_Tsb_Agendadas.Image = CType(resources.GetObject("Tsp_Filtros_Tsb_Agendadas.Image"), System.Drawing.Image)
        Me.Tsp_Filtros_Tsb_Agendadas.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tsp_Filtros_Tsb_Agendadas.Name = "Tsp_Filtros_Tsb_Agendadas"
        Me.Tsp_Filtros_Tsb_Agendadas.Size = New System.Drawing.Size(102, 19)
        Me.Tsp_Filtros_Tsb_Agendadas.Text = "Agendadas"
        '
        'Tsp_Filtros_Tss_Separator3
        '
        Me.Tsp_Filtros_Tss_Separator3.Name = "Tsp_Filtros_Tss_Separator3"
        Me.Tsp_Filtros_Tss_Separator3.Size = New System.Drawing.Size(102, 6)
        '
        'Tsp_Filtros_Tsb_Sem_Operacao
        '
        Me.Tsp_Filtros_Tsb_Sem_Operacao.CheckOnClick = True
        Me.Tsp_Filtros_Tsb_Sem_Operacao.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tsp_Filtros_Tsb_Sem_Operacao.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tsp_Filtros_Tsb_Sem_Operacao.Image = CType(resources.GetObject("Tsp_Filtros_Tsb_Sem_Operacao.Image"), System.Drawing.Image)
        Me.Tsp_Filtros_Tsb_Sem_Operacao.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tsp_Filtros_Tsb_Sem_Operacao.Name = "Tsp_Filtros_Tsb_Sem_Operacao"
        Me.Tsp_Filtros_Tsb_Sem_Operacao.Size = New System.Drawing.Size(102, 19)
        Me.Tsp_Filtros_Tsb_Sem_Operacao.Text = "Sem Operação"
        '
        'Tsp_Filtros_Tsb_Com_Operacao
        '
        Me.Tsp_Filtros_Tsb_Com_Operacao.CheckOnClick = True
        Me.Tsp_Filtros_Tsb_Com_Operacao.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tsp_Filtros_Tsb_Com_Operacao.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tsp_Filtros_Tsb_Com_Operacao.Image = CType(resources.GetObject("Tsp_Filtros_Tsb_Com_Operacao.Image"), System.Drawing.Image)
        Me.Tsp_Filtros_Tsb_Com_Operacao.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tsp_Filtros_Tsb_Com_Operacao.Name = "Tsp_Filtros_Tsb_Com_Operacao"
        Me.Tsp_Filtros_Tsb_Com_Operacao.Size = New System.Drawing.Size(102, 19)
        Me.Tsp_Filtros_Tsb_Com_Operacao.Text = "Com Operação"
        '
        'Tsp_Filtros_Tss_Separator4
        '
        Me.Tsp_Filtros_Tss_Separator4.Name = "Tsp_Filtros_Tss_Separator4"
        Me.Tsp_Filtros_Tss_Separator4.Size = New System.Drawing.Size(102, 6)
        '
        'Tsp_Filtros_Tsb_Sem_Alocacao
        '
        Me.Tsp_Filtros_Tsb_Sem_Alocacao.CheckOnClick = True
        Me.Tsp_Filtros_Tsb_Sem_Alocacao.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tsp_Filtros_Tsb_Sem_Alocacao.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tsp_Filtros_Tsb_Sem_Alocacao.Image = CType(resources.GetObject("Tsp_Filtros_Tsb_Sem_Alocacao.Image"), System.Drawing.Image)
        Me.Tsp_Filtros_Tsb_Sem_Alocacao.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tsp_Filtros_Tsb_Sem_Alocacao.Name = "Tsp_Filtros_Tsb_Sem_Alocacao"
        Me.Tsp_Filtros_Tsb_Sem_Alocacao.Size = New System.Drawing.Size(102, 19)
        Me.Tsp_Filtros_Tsb_Sem_Alocacao.Text = "Sem Alocação"
        '
        'Tsp_Filtros_Tsb_Com_Alocacao
        '
        Me.Tsp_Filtros_Tsb_Com_Alocacao.CheckOnClick = True
        Me.Tsp_Filtros_Tsb_Com_Alocacao.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tsp_Filtros_Tsb_Com_Alocacao.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tsp_Filtros_Tsb_Com_Alocacao.Image = CType(resources.GetObject("Tsp_Filtros_Tsb_Com_Alocacao.Image"), System.Drawing.Image)
        Me.Tsp_Filtros_Tsb_Com_Alocacao.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tsp_Filtros_Tsb_Com_Alocacao.Name = "Tsp_Filtros_Tsb_Com_Alocacao"
        Me.Tsp_Filtros_Tsb_Com_Alocacao.Size = New System.Drawing.Size(102, 19)
        Me.Tsp_Filtros_Tsb_Com_Alocacao.Text = "Com Alocação"
        '
        'Tsp_Filtros_Tss_Separator5
        '
        Me.Tsp_Filtros_Tss_Separator5.Name = "Tsp_Filtros_Tss_Separator5"
        Me.Tsp_Filtros_Tss_Separator5.Size = New System.Drawing.Size(102, 6)
        '
        'Tsp_Filtros_Tsb_Concluidas
        '
        Me.Tsp_Filtros_Tsb_Concluidas.CheckOnClick = True
        Me.Tsp_Filtros_Tsb_Concluidas.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tsp_Filtros_Tsb_Concluidas.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tsp_Filtros_Tsb_Concluidas.Image = CType(resources.GetObject("Tsp_Filtros_Tsb_Concluidas.Image"), System.Drawing.Image)
        Me.Tsp_Filtros_Tsb_Concluidas.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tsp_Filtros_Tsb_Concluidas.Name = "Tsp_Filtros_Tsb_Concluidas"
        Me.Tsp_Filtros_Tsb_Concluidas.Size = New System.Drawing.Size(102, 19)
        Me.Tsp_Filtros_Tsb_Concluidas.Text = "Concluídas"
        '
        'Tsp_Filtros_Tsb_Reprovadas
        '
        Me.Tsp_Filtros_Tsb_Reprovadas.CheckOnClick = True
        Me.Tsp_Filtros_Tsb_Reprovadas.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tsp_Filtros_Tsb_Reprovadas.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tsp_Filtros_Tsb_Reprovadas.Image = CType(resources.GetObject("Tsp_Filtros_Tsb_Reprovadas.Image"), System.Drawing.Image)
        Me.Tsp_Filtros_Tsb_Reprovadas.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tsp_Filtros_Tsb_Reprovadas.Name = "Tsp_Filtros_Tsb_Reprovadas"
        Me.Tsp_Filtros_Tsb_Reprovadas.Size = New System.Drawing.Size(102, 19)
        Me.Tsp_Filtros_Tsb_Reprovadas.Text = "Reprovadas"
        '
        'Tsp_Filtros_Tsb_Canceladas
        '
        Me.Tsp_Filtros_Tsb_Canceladas.CheckOnClick = True
        Me.Tsp_Filtros_Tsb_Canceladas.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tsp_Filtros_Tsb_Canceladas.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tsp_Filtros_Tsb_Canceladas.Image = CType(resources.GetObject("Tsp_Filtros_Tsb_Canceladas.Image"), System.Drawing.Image)
        Me.Tsp_Filtros_Tsb_Canceladas.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tsp_Filtros_Tsb_Canceladas.Name = "Tsp_Filtros_Tsb_Canceladas"
        Me.Tsp_Filtros_Tsb_Canceladas.Size = New System.Drawing.Size(102, 19)
        Me.Tsp_Filtros_Tsb_Canceladas.Text = "Canceladas"
        '
        'Tsp_Filtros_Tss_Separator6
        '
        Me.Tsp_Filtros_Tss_Separator6.Name = "Tsp_Filtros_Tss_Separator6"
        Me.Tsp_Filtros_Tss_Separator6.Size = New System.Drawing.Size(102, 6)
        '
        'Tsp_Filtros_Tsb_Ordem_Servico
        '
        Me.Tsp_Filtros_Tsb_Ordem_Servico.CheckOnClick = True
        Me.Tsp_Filtros_Tsb_Ordem_Servico.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tsp_Filtros_Tsb_Ordem_Servico.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tsp_Filtros_Tsb_Ordem_Servico.Image = CType(resources.GetObject("Tsp_Filtros_Tsb_Ordem_Servico.Image"), System.Drawing.Image)
        Me.Tsp_Filtros_Tsb_Ordem_Servico.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tsp_Filtros_Tsb_Ordem_Servico.Name = "Tsp_Filtros_Tsb_Ordem_Servico"
        Me.Tsp_Filtros_Tsb_Ordem_Servico.Size = New System.Drawing.Size(102, 19)
        Me.Tsp_Filtros_Tsb_Ordem_Servico.Text = "Ordem Serviço"
        '
        'Tsp_Filtros_Tsb_Reclamacoes
        '
        Me.Tsp_Filtros_Tsb_Reclamacoes.CheckOnClick = True
        Me.Tsp_Filtros_Tsb_Reclamacoes.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tsp_Filtros_Tsb_Reclamacoes.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tsp_Filtros_Tsb_Reclamacoes.Image = CType(resources.GetObject("Tsp_Filtros_Tsb_Reclamacoes.Image"), System.Drawing.Image)
        Me.Tsp_Filtros_Tsb_Reclamacoes.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tsp_Filtros_Tsb_Reclamacoes.Name = "Tsp_Filtros_Tsb_Reclamacoes"
        Me.Tsp_Filtros_Tsb_Reclamacoes.Size = New System.Drawing.Size(102, 19)
        Me.Tsp_Filtros_Tsb_Reclamacoes.Text = "Reclamações"
        '
        'Pnl_Filtros
        '
        Me.Pnl_Filtros.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Pnl_Filtros.Controls.Add(Me.Label3)
        Me.Pnl_Filtros.Controls.Add(Me.txtTotal)
        Me.Pnl_Filtros.Controls.Add(Me.lblNome)
        Me.Pnl_Filtros.Controls.Add(Me.Tsp_Filtros)
        Me.Pnl_Filtros.Dock = System.Windows.Forms.DockStyle.Left
        Me.Pnl_Filtros.Location = New System.Drawing.Point(0, 66)
        Me.Pnl_Filtros.Name = "Pnl_Filtros"
        Me.Pnl_Filtros.Padding = New System.Windows.Forms.Padding(4)
        Me.Pnl_Filtros.Size = New System.Drawing.Size(109, 573)
        Me.Pnl_Filtros.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(11, 354)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(40, 12)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "Energia."
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtTotal
        '
        Me.txtTotal.Enabled = False
        Me.txtTotal.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotal.ForeColor = System.Drawing.SystemColors.MenuHighlight
        Me.txtTotal.Location = New System.Drawing.Point(11, 373)
        Me.txtTotal.Name = "txtTotal"
        Me.txtTotal.Size = New System.Drawing.Size(79, 23)
        Me.txtTotal.TabIndex = 2
        Me.txtTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblNome
        '
        Me.lblNome.AutoSize = True
        Me.lblNome.Font = New System.Drawing.Font("Segoe UI", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNome.Location = New System.Drawing.Point(11, 342)
        Me.lblNome.Name = "lblNome"
        Me.lblNome.Size = New System.Drawing.Size(79, 12)
        Me.lblNome.TabIndex = 1
        Me.lblNome.Text = "Total de Uc's sem"
        Me.lblNome.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmbFiltro
        '
        Me.cmbFiltro.AccessibleDescription = "Responsável"
        Me.cmbFiltro.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbFiltro.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFiltro.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbFiltro.FormattingEnabled = True
        Me.cmbFiltro.Location = New System.Drawing.Point(9, 22)
        Me.cmbFiltro.Name = "cmbFiltro"
        Me.cmbFiltro.Size = New System.Drawing.Size(139, 23)
        Me.cmbFiltro.TabIndex = 3
        Me.cmbFiltro.Tag = ""
        '
        'Pnl_Setores
        '
        Me.Pnl_Setores.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Pnl_Setores.Controls.Add(Me.btnTodos)
        Me.Pnl_Setores.Controls.Add(Me.Tsp_Setores)
        Me.Pnl_Setores.Dock = System.Windows.Forms.DockStyle.Top
        Me.Pnl_Setores.Location = New System.Drawing.Point(109, 66)
        Me.Pnl_Setores.Name = "Pnl_Setores"
        Me.Pnl_Setores.Size = New System.Drawing.Size(965, 39)
        Me.Pnl_Setores.TabIndex = 2
        '
        'btnTodos
        '
        Me.btnTodos.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnTodos.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnTodos.Location = New System.Drawing.Point(713, 5)
        Me.btnTodos.Name = "btnTodos"
        Me.btnTodos.Size = New System.Drawing.Size(106, 27)
        Me.btnTodos.TabIndex = 1
        Me.btnTodos.Text = "Selecionar Todos"
        Me.btnTodos.UseVisualStyleBackColor = True
        '
        'Tsp_Setores
        '
        Me.Tsp_Setores.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.Tsp_Setores.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.Tsp_Setores.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Tsp_Setores_Tst_Qtde, Me.Tsp_Setores_Tsl_Qtde})
        Me.Tsp_Setores.Location = New System.Drawing.Point(0, 0)
        Me.Tsp_Setores.Name = "Tsp_Setores"
        Me.Tsp_Setores.Padding = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Tsp_Setores.ShowItemToolTips = False
        Me.Tsp_Setores.Size = New System.Drawing.Size(963, 25)
        Me.Tsp_Setores.TabIndex = 0
        Me.Tsp_Setores.Text = "ToolStrip3"
        '
        'Tsp_Setores_Tst_Qtde
        '
        Me.Tsp_Setores_Tst_Qtde.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.Tsp_Setores_Tst_Qtde.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Tsp_Setores_Tst_Qtde.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tsp_Setores_Tst_Qtde.Name = "Tsp_Setores_Tst_Qtde"
        Me.Tsp_Setores_Tst_Qtde.ReadOnly = True
        Me.Tsp_Setores_Tst_Qtde.Size = New System.Drawing.Size(100, 25)
        Me.Tsp_Setores_Tst_Qtde.TextBoxTextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Tsp_Setores_Tsl_Qtde
        '
        Me.Tsp_Setores_Tsl_Qtde.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.Tsp_Setores_Tsl_Qtde.Name = "Tsp_Setores_Tsl_Qtde"
        Me.Tsp_Setores_Tsl_Qtde.Size = New System.Drawing.Size(36, 22)
        Me.Tsp_Setores_Tsl_Qtde.Text = "Qtde:"
        '
        'Pnl_Pesquisa
        '
        Me.Pnl_Pesquisa.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Pnl_Pesquisa.Controls.Add(Me.grpFiltroCombo)
        Me.Pnl_Pesquisa.Controls.Add(Me.chkFiltrarData)
        Me.Pnl_Pesquisa.Controls.Add(Me.btnImprimirCorte)
        Me.Pnl_Pesquisa.Controls.Add(Me.Btn_Fechar)
        Me.Pnl_Pesquisa.Controls.Add(Me.Btn_Ajuda)
        Me.Pnl_Pesquisa.Controls.Add(Me.Btn_Limpar)
        Me.Pnl_Pesquisa.Controls.Add(Me.Btn_Pesquisar)
        Me.Pnl_Pesquisa.Controls.Add(Me.Gbx_Criterio_Pesquisa)
        Me.Pnl_Pesquisa.Controls.Add(Me.Gbx_Filtro_Data)
        Me.Pnl_Pesquisa.Controls.Add(Me.btnImprimir)
        Me.Pnl_Pesquisa.Dock = System.Windows.Forms.DockStyle.Top
        Me.Pnl_Pesquisa.Location = New System.Drawing.Point(0, 0)
        Me.Pnl_Pesquisa.Name = "Pnl_Pesquisa"
        Me.Pnl_Pesquisa.Size = New System.Drawing.Size(1074, 66)
        Me.Pnl_Pesquisa.TabIndex = 0
        '
        'grpFiltroCombo
        '
        Me.grpFiltroCombo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpFiltroCombo.Controls.Add(Me.cmbFiltro)
        Me.grpFiltroCombo.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpFiltroCombo.Location = New System.Drawing.Point(210, 3)
        Me.grpFiltroCombo.Name = "grpFiltroCombo"
        Me.grpFiltroCombo.Padding = New System.Windows.Forms.Padding(15, 3, 15, 7)
        Me.grpFiltroCombo.Size = New System.Drawing.Size(166, 55)
        Me.grpFiltroCombo.TabIndex = 1
        Me.grpFiltroCombo.TabStop = False
        Me.grpFiltroCombo.Text = "Filtrar Por:"
        '
        'btnImprimirCorte
        '
        Me.btnImprimirCorte.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnImprimirCorte.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnImprimirCorte.Image = CType(resources.GetObject("btnImprimirCorte.Image"), System.Drawing.Image)
        Me.btnImprimirCorte.Location = New System.Drawing.Point(722, 3)
        Me.btnImprimirCorte.Name = "btnImprimirCorte"
        Me.btnImprimirCorte.Size = New System.Drawing.Size(66, 55)
        Me.btnImprimirCorte.TabIndex = 7
        Me.btnImprimirCorte.Text = "Imprimir"
        Me.btnImprimirCorte.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnImprimirCorte.UseVisualStyleBackColor = True
        '
        'Btn_Fechar
        '
        Me.Btn_Fechar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Btn_Fechar.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Btn_Fechar.Image = CType(resources.GetObject("Btn_Fechar.Image"), System.Drawing.Image)
        Me.Btn_Fechar.Location = New System.Drawing.Point(998, 3)
        Me.Btn_Fechar.Name = "Btn_Fechar"
        Me.Btn_Fechar.Size = New System.Drawing.Size(66, 55)
        Me.Btn_Fechar.TabIndex = 6
        Me.Btn_Fechar.Text = "&Fechar"
        Me.Btn_Fechar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.Btn_Fechar.UseVisualStyleBackColor = True
        '
        'Btn_Ajuda
        '
        Me.Btn_Ajuda.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Btn_Ajuda.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Btn_Ajuda.Image = CType(resources.GetObject("Btn_Ajuda.Image"), System.Drawing.Image)
        Me.Btn_Ajuda.Location = New System.Drawing.Point(930, 3)
        Me.Btn_Ajuda.Name = "Btn_Ajuda"
        Me.Btn_Ajuda.Size = New System.Drawing.Size(66, 55)
        Me.Btn_Ajuda.TabIndex = 5
        Me.Btn_Ajuda.Text = "&Ajuda"
        Me.Btn_Ajuda.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.Btn_Ajuda.UseVisualStyleBackColor = True
        '
        'Btn_Limpar
        '
        Me.Btn_Limpar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Btn_Limpar.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Btn_Limpar.Image = CType(resources.GetObject("Btn_Limpar.Image"), System.Drawing.Image)
        Me.Btn_Limpar.Location = New System.Drawing.Point(862, 3)
        Me.Btn_Limpar.Name = "Btn_Limpar"
        Me.Btn_Limpar.Size = New System.Drawing.Size(66, 55)
        Me.Btn_Limpar.TabIndex = 4
        Me.Btn_Limpar.Text = "&Limpar"
        Me.Btn_Limpar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.Btn_Limpar.UseVisualStyleBackColor = True
        '
        'Btn_Pesquisar
        '
        Me.Btn_Pesquisar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Btn_Pesquisar.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Btn_Pesquisar.Image = CType(resources.GetObject("Btn_Pesquisar.Image"), System.Drawing.Image)
        Me.Btn_Pesquisar.Location = New System.Drawing.Point(794, 3)
        Me.Btn_Pesquisar.Name = "Btn_Pesquisar"
        Me.Btn_Pesquisar.Size = New System.Drawing.Size(66, 55)
        Me.Btn_Pesquisar.TabIndex = 3
        Me.Btn_Pesquisar.Text = "&Pesquisar"
        Me.Btn_Pesquisar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.Btn_Pesquisar.UseVisualStyleBackColor = True
        '
        'btnImprimir
        '
        Me.btnImprimir.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnImprimir.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnImprimir.Image = CType(resources.GetObject("btnImprimir.Image"), System.Drawing.Image)
        Me.btnImprimir.Location = New System.Drawing.Point(722, 3)
        Me.btnImprimir.Name = "btnImprimir"
        Me.btnImprimir.Size = New System.Drawing.Size(66, 55)
        Me.btnImprimir.TabIndex = 8
        Me.btnImprimir.Text = "TOI"
        Me.btnImprimir.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnImprimir.UseVisualStyleBackColor = True
        Me.btnImprimir.Visible = False
        '
        'VistoriaAUnidadeConsumidoraToolStripMenuItem
        '
        Me.VistoriaAUnidadeConsumidoraToolStripMenuItem.Name = "VistoriaAUnidadeConsumidoraToolStripMenuItem"
        Me.VistoriaAUnidadeConsumidoraToolStripMenuItem.Size = New System.Drawing.Size(291, 22)
        Me.VistoriaAUnidadeConsumidoraToolStripMenuItem.Text = "Vistoria a Unidade Consumidora"
        '
        'mnuInspecaoTecnica
        '
        Me.mnuInspecaoTecnica.Name = "mnuInspecaoTecnica"
        Me.mnuInspecaoTecnica.Size = New System.Drawing.Size(355, 22)
        Me.mnuInspecaoTecnica.Text = "Primeira Comunicação Feita Pela Empresa"
        '
        'frmOrdemServico
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1074, 666)
        Me.Controls.Add(Me.Pnl_Principal)
        Me.Controls.Add(Me.Pnl_Setores)
        Me.Controls.Add(Me.Pnl_Filtros)
        Me.Controls.Add(Me.Pnl_Pesquisa)
        Me.Controls.Add(Me.Tsp_Barra_Inferior)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KeyPreview = True
        Me.Name = "frmOrdemServico"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Ordens de Serviço"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Tsp_Barra_Inferior.ResumeLayout(False)
        Me.Tsp_Barra_Inferior.PerformLayout()
        Me.Gbx_Filtro_Data.ResumeLayout(False)
        Me.Gbx_Filtro_Data.PerformLayout()
        Me.Gbx_Criterio_Pesquisa.ResumeLayout(False)
        Me.Gbx_Criterio_Pesquisa.PerformLayout()
        CType(Me.dtgResultado, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Pnl_Principal.ResumeLayout(False)
        Me.Pnl_Principal.PerformLayout()
        Me.Tsp_Filtros.ResumeLayout(False)
        Me.Tsp_Filtros.PerformLayout()
        Me.Pnl_Filtros.ResumeLayout(False)
        Me.Pnl_Filtros.PerformLayout()
        Me.Pnl_Setores.ResumeLayout(False)
        Me.Pnl_Setores.PerformLayout()
        Me.Tsp_Setores.ResumeLayout(False)
        Me.Tsp_Setores.PerformLayout()
        Me.Pnl_Pesquisa.ResumeLayout(False)
        Me.Pnl_Pesquisa.PerformLayout()
        Me.grpFiltroCombo.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRelatorioAnexo1Reclamacao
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRelatorioAnexo1Reclamacao))
        Me.tsMenuPrincipal = New System.Windows.Forms.ToolStrip()
        Me.tsbProcessar = New System.Windows.Forms.ToolStripButton()
        Me.tsbPesquisar = New System.Windows.Forms.ToolStripButton()
        Me.tsbImprimir = New System.Windows.Forms.ToolStripButton()
        Me.tspSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbExportarXml = New System.Windows.Forms.ToolStripButton()
        Me.tsbExportarCsv = New System.Windows.Forms.ToolStripButton()
        Me.tspSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSplitButton1 = New System.Windows.Forms.ToolStripSplitButton()
        Me.IASCResumidoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.IASCCompletoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.tspSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbFechar = New System.Windows.Forms.ToolStripButton()
        Me.Lbl_MesAnoReferencia = New System.Windows.Forms.Label()
        Me.dtpMesAno = New System.Windows.Forms.DateTimePicker()
        Me.sfd = New System.Windows.Forms.FolderBrowserDialog()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.pgb = New System.Windows.Forms.ToolStripProgressBar()
        Me.tsslblPerc = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tsslblInfo = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Lbl_SequenciaXML = New System.Windows.Forms.Label()
        Me.TxtSequencia = New System.Windows.Forms.TextBox()
        Me.dwgResultado = New System.Windows.Forms.DataGridView()
        Me.pnl_Superior = New System.Windows.Forms.Panel()
        Me.pnl_BarraOpcao = New System.Windows.Forms.Panel()
        Me.pnl_Filtros = New System.Windows.Forms.Panel()
        Me.pnl_DataGrid = New System.Windows.Forms.Panel()
        Me.pnl_Resumo = New System.Windows.Forms.Panel()
        Me.Txt_quantidade_unidade_consumidora = New System.Windows.Forms.TextBox()
        Me.Lbl_quantidade_unidade_consumidora = New System.Windows.Forms.Label()
        Me.Txt_valor_fer = New System.Windows.Forms.TextBox()
        Me.Lbl_valor_fer = New System.Windows.Forms.Label()
        Me.Txt_valor_der = New System.Windows.Forms.TextBox()
        Me.Lbl_valor_der = New System.Windows.Forms.Label()
        Me.chk_IASC = New System.Windows.Forms.CheckBox()
        Me.dtp_IASC_MesAno_Ini = New System.Windows.Forms.DateTimePicker()
        Me.dtp_IASC_MesAno_Fim = New System.Windows.Forms.DateTimePicker()
        Me.Lbl_IASC_Ate = New System.Windows.Forms.Label()
        Me.Lbl_IASC_De = New System.Windows.Forms.Label()
        Me.chk_Ouvidoria = New System.Windows.Forms.CheckBox()
        Me.tsMenuPrincipal.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        CType(Me.dwgResultado, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnl_Superior.SuspendLayout()
        Me.pnl_BarraOpcao.SuspendLayout()
        Me.pnl_Filtros.SuspendLayout()
        Me.pnl_DataGrid.SuspendLayout()
        Me.pnl_Resumo.SuspendLayout()
        Me.SuspendLayout()
        '
        'tsMenuPrincipal
        '
        Me.tsMenuPrincipal.BackColor = System.Drawing.SystemColors.Control
        Me.tsMenuPrincipal.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tsMenuPrincipal.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.tsMenuPrincipal.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbProcessar, Me.tsbPesquisar, Me.tsbImprimir, Me.tspSeparator1, Me.tsbExportarXml, Me.tsbExportarCsv, Me.tspSeparator2, Me.ToolStripSplitButton1, Me.tspSeparator3, Me.tsbFechar})
        Me.tsMenuPrincipal.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.tsMenuPrincipal.Location = New System.Drawing.Point(0, 0)
        Me.tsMenuPrincipal.Name = "tsMenuPrincipal"
        Me.tsMenuPrincipal.Size = New System.Drawing.Size(391, 54)
        Me.tsMenuPrincipal.TabIndex = 0
        Me.tsMenuPrincipal.Text = "ToolStrip1"
        '
        'tsbProcessar
        '
        Me.tsbProcessar.Image = My.Resources.Resources.folder_process
        Me.tsbProcessar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbProcessar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbProcessar.Name = "tsbProcessar"
        Me.tsbProcessar.Size = New System.Drawing.Size(61, 51)
        Me.tsbProcessar.Text = "P&rocessar"
        Me.tsbProcessar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'tsbPesquisar
        '
        Me.tsbPesquisar.AutoToolTip = False
        Me.tsbPesquisar.Image = My.Resources.Resources.search
        Me.tsbPesquisar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbPesquisar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbPesquisar.Name = "tsbPesquisar"
        Me.tsbPesquisar.Size = New System.Drawing.Size(61, 51)
        Me.tsbPesquisar.Text = "&Pesquisar"
        Me.tsbPesquisar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'tsbImprimir
        '
        Me.tsbImprimir.Image = CType(resources.GetObject("tsbImprimir.Image"), System.Drawing.Image)
        Me.tsbImprimir.ImageTransparentColor = System.Drawing.Color.Silver
        Me.tsbImprimir.Name = "tsbImprimir"
        Me.tsbImprimir.Size = New System.Drawing.Size(57, 51)
        Me.tsbImprimir.Text = "&Imprimir"
        Me.tsbImprimir.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.tsbImprimir.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'tspSeparator1
        '
        Me.tspSeparator1.Name = "tspSeparator1"
        Me.tspSeparator1.Size = New System.Drawing.Size(6, 54)
        '
        'tsbExportarXml
        '
        Me.tsbExportarXml.Image = CType(resources.GetObject("tsbExportarXml.Image"), System.Drawing.Image)
        Me.tsbExportarXml.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbExportarXml.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbExportarXml.Name = "tsbExportarXml"
        Me.tsbExportarXml.Size = New System.Drawing.Size(36, 51)
        Me.tsbExportarXml.Text = "&XML"
        Me.tsbExportarXml.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'tsbExportarCsv
        '
        Me.tsbExportarCsv.Image = CType(resources.GetObject("tsbExportarCsv.Image"), System.Drawing.Image)
        Me.tsbExportarCsv.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbExportarCsv.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbExportarCsv.Name = "tsbExportarCsv"
        Me.tsbExportarCsv.Size = New System.Drawing.Size(36, 51)
        Me.tsbExportarCsv.Text = "&CSV"
        Me.tsbExportarCsv.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'tspSeparator2
        '
        Me.tspSeparator2.Name = "tspSeparator2"
        Me.tspSeparator2.Size = New System.Drawing.Size(6, 54)
        '
        'ToolStripSplitButton1
        '
        Me.ToolStripSplitButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripSplitButton1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.IASCResumidoToolStripMenuItem, Me.IASCCompletoToolStripMenuItem})
        Me.ToolStripSplitButton1.Image = CType(resources.GetObject("ToolStripSplitButton1.Image"), System.Drawing.Image)
        Me.ToolStripSplitButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripSplitButton1.Name = "ToolStripSplitButton1"
        Me.ToolStripSplitButton1.Size = New System.Drawing.Size(48, 51)
        Me.ToolStripSplitButton1.Text = "IASC"
        '
        'IASCResumidoToolStripMenuItem
        '
        Me.IASCResumidoToolStripMenuItem.Name = "IASCResumidoToolStripMenuItem"
        Me.IASCResumidoToolStripMenuItem.Size = New System.Drawing.Size(172, 22)
        Me.IASCResumidoToolStripMenuItem.Text = "&IASC - Resumido..."
        '
        'IASCCompletoToolStripMenuItem
        '
        Me.IASCCompletoToolStripMenuItem.Name = "IASCCompletoToolStripMenuItem"
        Me.IASCCompletoToolStripMenuItem.Size = New System.Drawing.Size(172, 22)
        Me.IASCCompletoToolStripMenuItem.Text = "&IASC - Completo..."
        '
        'tspSeparator3
        '
        Me.tspSeparator3.Name = "tspSeparator3"
        Me.tspSeparator3.Size = New System.Drawing.Size(6, 54)
        '
        'tsbFechar
        '
        Me.tsbFechar.Image = CType(resources.GetObject("tsbFechar.Image"), System.Drawing.Image)
        Me.tsbFechar.ImageTransparentColor = System.Drawing.Color.Silver
        Me.tsbFechar.Name = "tsbFechar"
        Me.tsbFechar.Size = New System.Drawing.Size(46, 51)
        Me.tsbFechar.Text = "&Fechar"
        Me.tsbFechar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.tsbFechar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'Lbl_MesAnoReferencia
        '
        Me.Lbl_MesAnoReferencia.AutoSize = True
        Me.Lbl_MesAnoReferencia.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl_MesAnoReferencia.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_MesAnoReferencia.Location = New System.Drawing.Point(8, 5)
        Me.Lbl_MesAnoReferencia.Name = "Lbl_MesAnoReferencia"
        Me.Lbl_MesAnoReferencia.Size = New System.Drawing.Size(133, 15)
        Me.Lbl_MesAnoReferencia.TabIndex = 3
        Me.Lbl_MesAnoReferencia.Text = "Mês/Ano de Referência:"
        '
        'dtpMesAno
        '
        Me.dtpMesAno.CustomFormat = "MM/yyyy"
        Me.dtpMesAno.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpMesAno.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpMesAno.Location = New System.Drawing.Point(11, 23)
        Me.dtpMesAno.Name = "dtpMesAno"
        Me.dtpMesAno.ShowUpDown = True
        Me.dtpMesAno.Size = New System.Drawing.Size(76, 23)
        Me.dtpMesAno.TabIndex = 4
        '
        'sfd
        '
        Me.sfd.Description = "Informe o caminho de exportação"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.pgb, Me.tsslblPerc, Me.tsslblInfo})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 419)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(949, 25)
        Me.StatusStrip1.TabIndex = 10
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'pgb
        '
        Me.pgb.Name = "pgb"
        Me.pgb.Size = New System.Drawing.Size(500, 19)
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
        Me.tsslblInfo.Size = New System.Drawing.Size(350, 20)
        Me.tsslblInfo.Text = "Processando"
        Me.tsslblInfo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_SequenciaXML
        '
        Me.Lbl_SequenciaXML.AutoSize = True
        Me.Lbl_SequenciaXML.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl_SequenciaXML.Location = New System.Drawing.Point(87, 27)
        Me.Lbl_SequenciaXML.Name = "Lbl_SequenciaXML"
        Me.Lbl_SequenciaXML.Size = New System.Drawing.Size(32, 15)
        Me.Lbl_SequenciaXML.TabIndex = 12
        Me.Lbl_SequenciaXML.Text = "Seq.:"
        '
        'TxtSequencia
        '
        Me.TxtSequencia.Location = New System.Drawing.Point(119, 23)
        Me.TxtSequencia.MaxLength = 2
        Me.TxtSequencia.Name = "TxtSequencia"
        Me.TxtSequencia.Size = New System.Drawing.Size(22, 23)
        Me.TxtSequencia.TabIndex = 11
        Me.TxtSequencia.TabStop = False
        Me.TxtSequencia.Text = "01"
        '
        'dwgResultado
        '
        Me.dwgResultado.AllowUserToAddRows = False
        Me.dwgResultado.AllowUserToDeleteRows = False
        Me.dwgResultado.AllowUserToResizeColumns = False
        Me.dwgResultado.AllowUserToResizeRows = False
        Me.dwgResultado.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCellsExceptHeaders
        Me.dwgResultado.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dwgResultado.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dwgResultado.Location = New System.Drawing.Point(3, 3)
        Me.dwgResultado.MultiSelect = False
        Me.dwgResultado.Name = "dwgResultado"
        Me.dwgResultado.ReadOnly = True
        Me.dwgResultado.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.dwgResultado.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dwgResultado.ShowCellErrors = False
        Me.dwgResultado.ShowCellToolTips = False
        Me.dwgResultado.ShowEditingIcon = False
        Me.dwgResultado.ShowRowErrors = False
        Me.dwgResultado.Size = New System.Drawing.Size(943, 308)
        Me.dwgResultado.TabIndex = 11
        '
        'pnl_Superior
        '
        Me.pnl_Superior.Controls.Add(Me.pnl_BarraOpcao)
        Me.pnl_Superior.Controls.Add(Me.pnl_Filtros)
        Me.pnl_Superior.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnl_Superior.Location = New System.Drawing.Point(0, 0)
        Me.pnl_Superior.Name = "pnl_Superior"
        Me.pnl_Superior.Padding = New System.Windows.Forms.Padding(3)
        Me.pnl_Superior.Size = New System.Drawing.Size(949, 60)
        Me.pnl_Superior.TabIndex = 0
        '
        'pnl_BarraOpcao
        '
        Me.pnl_BarraOpcao.Controls.Add(Me.tsMenuPrincipal)
        Me.pnl_BarraOpcao.Dock = System.Windows.Forms.DockStyle.Left
        Me.pnl_BarraOpcao.Location = New System.Drawing.Point(3, 3)
        Me.pnl_BarraOpcao.Name = "pnl_BarraOpcao"
        Me.pnl_BarraOpcao.Size = New System.Drawing.Size(391, 54)
        Me.pnl_BarraOpcao.TabIndex = 1
        '
        'pnl_Filtros
        '
        Me.pnl_Filtros.Controls.Add(Me.chk_Ouvidoria)
        Me.pnl_Filtros.Controls.Add(Me.Lbl_IASC_De)
        Me.pnl_Filtros.Controls.Add(Me.Lbl_IASC_Ate)
        Me.pnl_Filtros.Controls.Add(Me.dtp_IASC_MesAno_Fim)
        Me.pnl_Filtros.Controls.Add(Me.dtp_IASC_MesAno_Ini)
        Me.pnl_Filtros.Controls.Add(Me.chk_IASC)
        Me.pnl_Filtros.Controls.Add(Me.dtpMesAno)
        Me.pnl_Filtros.Controls.Add(Me.TxtSequencia)
        Me.pnl_Filtros.Controls.Add(Me.Lbl_MesAnoReferencia)
        Me.pnl_Filtros.Controls.Add(Me.Lbl_SequenciaXML)
        Me.pnl_Filtros.Dock = System.Windows.Forms.DockStyle.Right
        Me.pnl_Filtros.Location = New System.Drawing.Point(400, 3)
        Me.pnl_Filtros.Name = "pnl_Filtros"
        Me.pnl_Filtros.Size = New System.Drawing.Size(546, 54)
        Me.pnl_Filtros.TabIndex = 2
        '
        'pnl_DataGrid
        '
        Me.pnl_DataGrid.Controls.Add(Me.dwgResultado)
        Me.pnl_DataGrid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnl_DataGrid.Location = New System.Drawing.Point(0, 60)
        Me.pnl_DataGrid.Name = "pnl_DataGrid"
        Me.pnl_DataGrid.Padding = New System.Windows.Forms.Padding(3)
        Me.pnl_DataGrid.Size = New System.Drawing.Size(949, 314)
        Me.pnl_DataGrid.TabIndex = 2
        '
        'pnl_Resumo
        '
        Me.pnl_Resumo.Controls.Add(Me.Txt_quantidade_unidade_consumidora)
        Me.pnl_Resumo.Controls.Add(Me.Lbl_quantidade_unidade_consumidora)
        Me.pnl_Resumo.Controls.Add(Me.Txt_valor_fer)
        Me.pnl_Resumo.Controls.Add(Me.Lbl_valor_fer)
        Me.pnl_Resumo.Controls.Add(Me.Txt_valor_der)
        Me.pnl_Resumo.Controls.Add(Me.Lbl_valor_der)
        Me.pnl_Resumo.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnl_Resumo.Location = New System.Drawing.Point(0, 374)
        Me.pnl_Resumo.Name = "pnl_Resumo"
        Me.pnl_Resumo.Size = New System.Drawing.Size(949, 45)
        Me.pnl_Resumo.TabIndex = 14
        '
        'Txt_quantidade_unidade_consumidora
        '
        Me.Txt_quantidade_unidade_consumidora.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_quantidade_unidade_consumidora.Location = New System.Drawing.Point(735, 7)
        Me.Txt_quantidade_unidade_consumidora.Name = "Txt_quantidade_unidade_consumidora"
        Me.Txt_quantidade_unidade_consumidora.ReadOnly = True
        Me.Txt_quantidade_unidade_consumidora.Size = New System.Drawing.Size(202, 29)
        Me.Txt_quantidade_unidade_consumidora.TabIndex = 5
        Me.Txt_quantidade_unidade_consumidora.TabStop = False
        Me.Txt_quantidade_unidade_consumidora.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Lbl_quantidade_unidade_consumidora
        '
        Me.Lbl_quantidade_unidade_consumidora.AutoSize = True
        Me.Lbl_quantidade_unidade_consumidora.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_quantidade_unidade_consumidora.Location = New System.Drawing.Point(548, 10)
        Me.Lbl_quantidade_unidade_consumidora.Name = "Lbl_quantidade_unidade_consumidora"
        Me.Lbl_quantidade_unidade_consumidora.Size = New System.Drawing.Size(181, 21)
        Me.Lbl_quantidade_unidade_consumidora.TabIndex = 4
        Me.Lbl_quantidade_unidade_consumidora.Text = "Qtd.Un.Consumidoras:"
        '
        'Txt_valor_fer
        '
        Me.Txt_valor_fer.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_valor_fer.Location = New System.Drawing.Point(331, 6)
        Me.Txt_valor_fer.Name = "Txt_valor_fer"
        Me.Txt_valor_fer.ReadOnly = True
        Me.Txt_valor_fer.Size = New System.Drawing.Size(202, 29)
        Me.Txt_valor_fer.TabIndex = 3
        Me.Txt_valor_fer.TabStop = False
        Me.Txt_valor_fer.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Lbl_valor_fer
        '
        Me.Lbl_valor_fer.AutoSize = True
        Me.Lbl_valor_fer.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_valor_fer.Location = New System.Drawing.Point(284, 10)
        Me.Lbl_valor_fer.Name = "Lbl_valor_fer"
        Me.Lbl_valor_fer.Size = New System.Drawing.Size(41, 21)
        Me.Lbl_valor_fer.TabIndex = 2
        Me.Lbl_valor_fer.Text = "FER:"
        '
        'Txt_valor_der
        '
        Me.Txt_valor_der.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_valor_der.Location = New System.Drawing.Point(63, 6)
        Me.Txt_valor_der.Name = "Txt_valor_der"
        Me.Txt_valor_der.ReadOnly = True
        Me.Txt_valor_der.Size = New System.Drawing.Size(202, 29)
        Me.Txt_valor_der.TabIndex = 1
        Me.Txt_valor_der.TabStop = False
        Me.Txt_valor_der.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Lbl_valor_der
        '
        Me.Lbl_valor_der.AutoSize = True
        Me.Lbl_valor_der.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_valor_der.Location = New System.Drawing.Point(12, 10)
        Me.Lbl_valor_der.Name = "Lbl_valor_der"
        Me.Lbl_valor_der.Size = New System.Drawing.Size(45, 21)
        Me.Lbl_valor_der.TabIndex = 0
        Me.Lbl_valor_der.Text = "DER:"
        '
        'chk_IASC
        '
        Me.chk_IASC.AutoSize = True
        Me.chk_IASC.Location = New System.Drawing.Point(283, 18)
        Me.chk_IASC.Name = "chk_IASC"
        Me.chk_IASC.Size = New System.Drawing.Size(51, 19)
        Me.chk_IASC.TabIndex = 13
        Me.chk_IASC.Text = "IASC"
        Me.chk_IASC.UseVisualStyleBackColor = True
        '
        'dtp_IASC_MesAno_Ini
        '
        Me.dtp_IASC_MesAno_Ini.CustomFormat = "MM/yyyy"
        Me.dtp_IASC_MesAno_Ini.Enabled = False
        Me.dtp_IASC_MesAno_Ini.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtp_IASC_MesAno_Ini.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtp_IASC_MesAno_Ini.Location = New System.Drawing.Point(358, 16)
        Me.dtp_IASC_MesAno_Ini.Name = "dtp_IASC_MesAno_Ini"
        Me.dtp_IASC_MesAno_Ini.ShowUpDown = True
        Me.dtp_IASC_MesAno_Ini.Size = New System.Drawing.Size(76, 23)
        Me.dtp_IASC_MesAno_Ini.TabIndex = 14
        '
        'dtp_IASC_MesAno_Fim
        '
        Me.dtp_IASC_MesAno_Fim.CustomFormat = "MM/yyyy"
        Me.dtp_IASC_MesAno_Fim.Enabled = False
        Me.dtp_IASC_MesAno_Fim.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtp_IASC_MesAno_Fim.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtp_IASC_MesAno_Fim.Location = New System.Drawing.Point(459, 16)
        Me.dtp_IASC_MesAno_Fim.Name = "dtp_IASC_MesAno_Fim"
        Me.dtp_IASC_MesAno_Fim.ShowUpDown = True
        Me.dtp_IASC_MesAno_Fim.Size = New System.Drawing.Size(76, 23)
        Me.dtp_IASC_MesAno_Fim.TabIndex = 15
        '
        'Lbl_IASC_Ate
        '
        Me.Lbl_IASC_Ate.AutoSize = True
        Me.Lbl_IASC_Ate.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl_IASC_Ate.Location = New System.Drawing.Point(434, 20)
        Me.Lbl_IASC_Ate.Name = "Lbl_IASC_Ate"
        Me.Lbl_IASC_Ate.Size = New System.Drawing.Size(25, 15)
        Me.Lbl_IASC_Ate.TabIndex = 16
        Me.Lbl_IASC_Ate.Text = "Até"
        '
        'Lbl_IASC_De
        '
        Me.Lbl_IASC_De.AutoSize = True
        Me.Lbl_IASC_De.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl_IASC_De.Location = New System.Drawing.Point(334, 20)
        Me.Lbl_IASC_De.Name = "Lbl_IASC_De"
        Me.Lbl_IASC_De.Size = New System.Drawing.Size(24, 15)
        Me.Lbl_IASC_De.TabIndex = 17
        Me.Lbl_IASC_De.Text = "De:"
        '
        'chk_Ouvidoria
        '
        Me.chk_Ouvidoria.AutoSize = True
        Me.chk_Ouvidoria.Location = New System.Drawing.Point(199, 18)
        Me.chk_Ouvidoria.Name = "chk_Ouvidoria"
        Me.chk_Ouvidoria.Size = New System.Drawing.Size(78, 19)
        Me.chk_Ouvidoria.TabIndex = 18
        Me.chk_Ouvidoria.Text = "Ouvidoria"
        Me.chk_Ouvidoria.UseVisualStyleBackColor = True
        '
        'frmRelatorioAnexo1Reclamacao
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(949, 444)
        Me.Controls.Add(Me.pnl_DataGrid)
        Me.Controls.Add(Me.pnl_Resumo)
        Me.Controls.Add(Me.pnl_Superior)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmRelatorioAnexo1Reclamacao"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Relatório de Reclamações - Anexo 1"
        Me.tsMenuPrincipal.ResumeLayout(False)
        Me.tsMenuPrincipal.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        CType(Me.dwgResultado, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnl_Superior.ResumeLayout(False)
        Me.pnl_BarraOpcao.ResumeLayout(False)
        Me.pnl_BarraOpcao.PerformLayout()
        Me.pnl_Filtros.ResumeLayout(False)
        Me.pnl_Filtros.PerformLayout()
        Me.pnl_DataGrid.ResumeLayout(False)
        Me.pnl_Resumo.ResumeLayout(False)
        Me.pnl_Resumo.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tsMenuPrincipal As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbImprimir As System.Windows.Forms.ToolStripButton
    Friend WithEvents tspSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbFechar As System.Windows.Forms.ToolStripButton
    Friend WithEvents Lbl_MesAnoReferencia As System.Windows.Forms.Label
    Friend WithEvents dtpMesAno As System.Windows.Forms.DateTimePicker
    Friend WithEvents sfd As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents ToolStripSplitButton1 As System.Windows.Forms.ToolStripSplitButton
    Friend WithEvents IASCResumidoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents IASCCompletoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsbExportarXml As System.Windows.Forms.ToolStripButton
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents pgb As System.Windows.Forms.ToolStripProgressBar
    Friend WithEvents tsslblPerc As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tsslblInfo As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tsbProcessar As System.Windows.Forms.ToolStripButton
    Friend WithEvents Lbl_SequenciaXML As System.Windows.Forms.Label
    Friend WithEvents TxtSequencia As System.Windows.Forms.TextBox
    Friend WithEvents tsbPesquisar As System.Windows.Forms.ToolStripButton
    Friend WithEvents dwgResultado As System.Windows.Forms.DataGridView
    Friend WithEvents pnl_Superior As System.Windows.Forms.Panel
    Friend WithEvents pnl_Filtros As System.Windows.Forms.Panel
    Friend WithEvents pnl_BarraOpcao As System.Windows.Forms.Panel
    Friend WithEvents pnl_DataGrid As System.Windows.Forms.Panel
    Friend WithEvents tspSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbExportarCsv As System.Windows.Forms.ToolStripButton
    Friend WithEvents tspSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents pnl_Resumo As System.Windows.Forms.Panel
    Friend WithEvents Txt_valor_fer As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_valor_fer As System.Windows.Forms.Label
    Friend WithEvents Txt_valor_der As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_valor_der As System.Windows.Forms.Label
    Friend WithEvents Txt_quantidade_unidade_consumidora As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_quantidade_unidade_consumidora As System.Windows.Forms.Label
    Friend WithEvents Lbl_IASC_De As System.Windows.Forms.Label
    Friend WithEvents Lbl_IASC_Ate As System.Windows.Forms.Label
    Friend WithEvents dtp_IASC_MesAno_Fim As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtp_IASC_MesAno_Ini As System.Windows.Forms.DateTimePicker
    Friend WithEvents chk_IASC As System.Windows.Forms.CheckBox
    Friend WithEvents chk_Ouvidoria As System.Windows.Forms.CheckBox
End Class

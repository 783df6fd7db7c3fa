<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRelatorioControleAtendimentos
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRelatorioControleAtendimentos))
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim ChartArea5 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend5 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim Series5 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Me.pnlTipos = New System.Windows.Forms.Panel()
        Me.tvwTiposAnexoI = New System.Windows.Forms.TreeView()
        Me.gbxTiposFiltrosAntendimento = New System.Windows.Forms.GroupBox()
        Me.rbtFiltroAtendimentos = New System.Windows.Forms.RadioButton()
        Me.rbtFiltroOuvidoria = New System.Windows.Forms.RadioButton()
        Me.rbtFiltroAnexoI = New System.Windows.Forms.RadioButton()
        Me.gbxTiposFiltros = New System.Windows.Forms.GroupBox()
        Me.rbtFiltroIndividual = New System.Windows.Forms.RadioButton()
        Me.rbtFiltroTodos = New System.Windows.Forms.RadioButton()
        Me.lsvTiposAnexoI = New System.Windows.Forms.ListView()
        Me.imlTiposAnexoI = New System.Windows.Forms.ImageList(Me.components)
        Me.pnlPeriodos = New System.Windows.Forms.Panel()
        Me.gbxTiposExportacao = New System.Windows.Forms.GroupBox()
        Me.rbtExportacaoAnalitico = New System.Windows.Forms.RadioButton()
        Me.rbtExportacaoSintetico = New System.Windows.Forms.RadioButton()
        Me.gbxPeriodo = New System.Windows.Forms.GroupBox()
        Me.lblAux1 = New System.Windows.Forms.Label()
        Me.dtpMesAno = New System.Windows.Forms.DateTimePicker()
        Me.dtpFim = New System.Windows.Forms.DateTimePicker()
        Me.dtpIni = New System.Windows.Forms.DateTimePicker()
        Me.rbtPeriodoReferencia = New System.Windows.Forms.RadioButton()
        Me.rbtPeriodoPeriodoFaixa = New System.Windows.Forms.RadioButton()
        Me.pnlDados = New System.Windows.Forms.Panel()
        Me.tblDados = New System.Windows.Forms.TabControl()
        Me.tpgAneel = New System.Windows.Forms.TabPage()
        Me.dtgResultado = New System.Windows.Forms.DataGridView()
        Me.tpgEstatistico = New System.Windows.Forms.TabPage()
        Me.dtgEstatistica = New System.Windows.Forms.DataGridView()
        Me.pnlGrafico = New System.Windows.Forms.Panel()
        Me.chtGrafico = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.pnlConfiguraGrafico = New System.Windows.Forms.Panel()
        Me.chkGraficoLinhaHorizontal = New System.Windows.Forms.CheckBox()
        Me.chkGraficoLinhaVertical = New System.Windows.Forms.CheckBox()
        Me.tsMenuPrincipal = New System.Windows.Forms.ToolStrip()
        Me.tsbProcessar = New System.Windows.Forms.ToolStripButton()
        Me.tsbImprimir = New System.Windows.Forms.ToolStripButton()
        Me.tspSeparador2 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbExportar = New System.Windows.Forms.ToolStripButton()
        Me.tspSeparador1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbFechar = New System.Windows.Forms.ToolStripButton()
        Me.pnlTipos.SuspendLayout()
        Me.gbxTiposFiltrosAntendimento.SuspendLayout()
        Me.gbxTiposFiltros.SuspendLayout()
        Me.pnlPeriodos.SuspendLayout()
        Me.gbxTiposExportacao.SuspendLayout()
        Me.gbxPeriodo.SuspendLayout()
        Me.pnlDados.SuspendLayout()
        Me.tblDados.SuspendLayout()
        Me.tpgAneel.SuspendLayout()
        CType(Me.dtgResultado, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpgEstatistico.SuspendLayout()
        CType(Me.dtgEstatistica, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlGrafico.SuspendLayout()
        CType(Me.chtGrafico, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlConfiguraGrafico.SuspendLayout()
        Me.tsMenuPrincipal.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlTipos
        '
        Me.pnlTipos.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlTipos.Controls.Add(Me.tvwTiposAnexoI)
        Me.pnlTipos.Controls.Add(Me.gbxTiposFiltrosAntendimento)
        Me.pnlTipos.Controls.Add(Me.gbxTiposFiltros)
        Me.pnlTipos.Controls.Add(Me.lsvTiposAnexoI)
        Me.pnlTipos.Dock = System.Windows.Forms.DockStyle.Left
        Me.pnlTipos.Location = New System.Drawing.Point(0, 54)
        Me.pnlTipos.Name = "pnlTipos"
        Me.pnlTipos.Size = New System.Drawing.Size(170, 571)
        Me.pnlTipos.TabIndex = 0
        '
        'tvwTiposAnexoI
        '
        Me.tvwTiposAnexoI.CheckBoxes = True
        Me.tvwTiposAnexoI.Location = New System.Drawing.Point(6, 200)
        Me.tvwTiposAnexoI.Name = "tvwTiposAnexoI"
        Me.tvwTiposAnexoI.Size = New System.Drawing.Size(151, 364)
        Me.tvwTiposAnexoI.TabIndex = 4
        '
        'gbxTiposFiltrosAntendimento
        '
        Me.gbxTiposFiltrosAntendimento.Controls.Add(Me.rbtFiltroAtendimentos)
        Me.gbxTiposFiltrosAntendimento.Controls.Add(Me.rbtFiltroOuvidoria)
        Me.gbxTiposFiltrosAntendimento.Controls.Add(Me.rbtFiltroAnexoI)
        Me.gbxTiposFiltrosAntendimento.Location = New System.Drawing.Point(6, -6)
        Me.gbxTiposFiltrosAntendimento.Name = "gbxTiposFiltrosAntendimento"
        Me.gbxTiposFiltrosAntendimento.Size = New System.Drawing.Size(156, 69)
        Me.gbxTiposFiltrosAntendimento.TabIndex = 3
        Me.gbxTiposFiltrosAntendimento.TabStop = False
        '
        'rbtFiltroAtendimentos
        '
        Me.rbtFiltroAtendimentos.Location = New System.Drawing.Point(6, 48)
        Me.rbtFiltroAtendimentos.Name = "rbtFiltroAtendimentos"
        Me.rbtFiltroAtendimentos.Size = New System.Drawing.Size(107, 17)
        Me.rbtFiltroAtendimentos.TabIndex = 42
        Me.rbtFiltroAtendimentos.Text = "Atendimentos"
        Me.rbtFiltroAtendimentos.UseVisualStyleBackColor = True
        '
        'rbtFiltroOuvidoria
        '
        Me.rbtFiltroOuvidoria.Location = New System.Drawing.Point(6, 31)
        Me.rbtFiltroOuvidoria.Name = "rbtFiltroOuvidoria"
        Me.rbtFiltroOuvidoria.Size = New System.Drawing.Size(77, 17)
        Me.rbtFiltroOuvidoria.TabIndex = 41
        Me.rbtFiltroOuvidoria.Text = "Ouvidoria"
        Me.rbtFiltroOuvidoria.UseVisualStyleBackColor = True
        '
        'rbtFiltroAnexoI
        '
        Me.rbtFiltroAnexoI.Checked = True
        Me.rbtFiltroAnexoI.Location = New System.Drawing.Point(5, 14)
        Me.rbtFiltroAnexoI.Name = "rbtFiltroAnexoI"
        Me.rbtFiltroAnexoI.Size = New System.Drawing.Size(67, 17)
        Me.rbtFiltroAnexoI.TabIndex = 39
        Me.rbtFiltroAnexoI.TabStop = True
        Me.rbtFiltroAnexoI.Text = "Anexo I"
        Me.rbtFiltroAnexoI.UseVisualStyleBackColor = True
        '
        'gbxTiposFiltros
        '
        Me.gbxTiposFiltros.Controls.Add(Me.rbtFiltroIndividual)
        Me.gbxTiposFiltros.Controls.Add(Me.rbtFiltroTodos)
        Me.gbxTiposFiltros.Location = New System.Drawing.Point(6, 59)
        Me.gbxTiposFiltros.Name = "gbxTiposFiltros"
        Me.gbxTiposFiltros.Size = New System.Drawing.Size(156, 36)
        Me.gbxTiposFiltros.TabIndex = 3
        Me.gbxTiposFiltros.TabStop = False
        '
        'rbtFiltroIndividual
        '
        Me.rbtFiltroIndividual.Location = New System.Drawing.Point(72, 13)
        Me.rbtFiltroIndividual.Name = "rbtFiltroIndividual"
        Me.rbtFiltroIndividual.Size = New System.Drawing.Size(79, 18)
        Me.rbtFiltroIndividual.TabIndex = 39
        Me.rbtFiltroIndividual.Text = "Individual"
        Me.rbtFiltroIndividual.UseVisualStyleBackColor = True
        '
        'rbtFiltroTodos
        '
        Me.rbtFiltroTodos.Checked = True
        Me.rbtFiltroTodos.Location = New System.Drawing.Point(5, 13)
        Me.rbtFiltroTodos.Name = "rbtFiltroTodos"
        Me.rbtFiltroTodos.Size = New System.Drawing.Size(63, 18)
        Me.rbtFiltroTodos.TabIndex = 38
        Me.rbtFiltroTodos.TabStop = True
        Me.rbtFiltroTodos.Text = "Todos"
        Me.rbtFiltroTodos.UseVisualStyleBackColor = True
        '
        'lsvTiposAnexoI
        '
        Me.lsvTiposAnexoI.Alignment = System.Windows.Forms.ListViewAlignment.Left
        Me.lsvTiposAnexoI.BackColor = System.Drawing.SystemColors.Control
        Me.lsvTiposAnexoI.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lsvTiposAnexoI.Enabled = False
        Me.lsvTiposAnexoI.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lsvTiposAnexoI.HideSelection = False
        Me.lsvTiposAnexoI.LabelWrap = False
        Me.lsvTiposAnexoI.Location = New System.Drawing.Point(0, 101)
        Me.lsvTiposAnexoI.MultiSelect = False
        Me.lsvTiposAnexoI.Name = "lsvTiposAnexoI"
        Me.lsvTiposAnexoI.Size = New System.Drawing.Size(166, 93)
        Me.lsvTiposAnexoI.SmallImageList = Me.imlTiposAnexoI
        Me.lsvTiposAnexoI.TabIndex = 3
        Me.lsvTiposAnexoI.TileSize = New System.Drawing.Size(32, 32)
        Me.lsvTiposAnexoI.UseCompatibleStateImageBehavior = False
        Me.lsvTiposAnexoI.View = System.Windows.Forms.View.SmallIcon
        '
        'imlTiposAnexoI
        '
        Me.imlTiposAnexoI.ImageStream = CType(resources.GetObject("imlTiposAnexoI.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imlTiposAnexoI.TransparentColor = System.Drawing.Color.Transparent
        Me.imlTiposAnexoI.Images.SetKeyName(0, "informacao.png")
        Me.imlTiposAnexoI.Images.SetKeyName(1, "comment_edit.png")
        Me.imlTiposAnexoI.Images.SetKeyName(2, "note_edit.png")
        Me.imlTiposAnexoI.Images.SetKeyName(3, "iluminacao.png")
        Me.imlTiposAnexoI.Images.SetKeyName(4, "Elogios.png")
        Me.imlTiposAnexoI.Images.SetKeyName(5, "improcedente.png")
        Me.imlTiposAnexoI.Images.SetKeyName(6, "outros.png")
        Me.imlTiposAnexoI.Images.SetKeyName(7, "UrgenciaEmergencia.png")
        '
        'pnlPeriodos
        '
        Me.pnlPeriodos.Controls.Add(Me.gbxTiposExportacao)
        Me.pnlPeriodos.Controls.Add(Me.gbxPeriodo)
        Me.pnlPeriodos.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlPeriodos.Location = New System.Drawing.Point(170, 54)
        Me.pnlPeriodos.Name = "pnlPeriodos"
        Me.pnlPeriodos.Size = New System.Drawing.Size(813, 60)
        Me.pnlPeriodos.TabIndex = 1
        '
        'gbxTiposExportacao
        '
        Me.gbxTiposExportacao.Controls.Add(Me.rbtExportacaoAnalitico)
        Me.gbxTiposExportacao.Controls.Add(Me.rbtExportacaoSintetico)
        Me.gbxTiposExportacao.Location = New System.Drawing.Point(618, 6)
        Me.gbxTiposExportacao.Name = "gbxTiposExportacao"
        Me.gbxTiposExportacao.Size = New System.Drawing.Size(171, 50)
        Me.gbxTiposExportacao.TabIndex = 1
        Me.gbxTiposExportacao.TabStop = False
        Me.gbxTiposExportacao.Text = "Tipos Exportação"
        '
        'rbtExportacaoAnalitico
        '
        Me.rbtExportacaoAnalitico.Location = New System.Drawing.Point(93, 20)
        Me.rbtExportacaoAnalitico.Name = "rbtExportacaoAnalitico"
        Me.rbtExportacaoAnalitico.Size = New System.Drawing.Size(75, 19)
        Me.rbtExportacaoAnalitico.TabIndex = 36
        Me.rbtExportacaoAnalitico.Text = "Analítico"
        Me.rbtExportacaoAnalitico.UseVisualStyleBackColor = True
        '
        'rbtExportacaoSintetico
        '
        Me.rbtExportacaoSintetico.Checked = True
        Me.rbtExportacaoSintetico.Location = New System.Drawing.Point(16, 20)
        Me.rbtExportacaoSintetico.Name = "rbtExportacaoSintetico"
        Me.rbtExportacaoSintetico.Size = New System.Drawing.Size(75, 19)
        Me.rbtExportacaoSintetico.TabIndex = 35
        Me.rbtExportacaoSintetico.TabStop = True
        Me.rbtExportacaoSintetico.Text = "Sintético"
        Me.rbtExportacaoSintetico.UseVisualStyleBackColor = True
        '
        'gbxPeriodo
        '
        Me.gbxPeriodo.Controls.Add(Me.lblAux1)
        Me.gbxPeriodo.Controls.Add(Me.dtpMesAno)
        Me.gbxPeriodo.Controls.Add(Me.dtpFim)
        Me.gbxPeriodo.Controls.Add(Me.dtpIni)
        Me.gbxPeriodo.Controls.Add(Me.rbtPeriodoReferencia)
        Me.gbxPeriodo.Controls.Add(Me.rbtPeriodoPeriodoFaixa)
        Me.gbxPeriodo.Location = New System.Drawing.Point(6, 6)
        Me.gbxPeriodo.Name = "gbxPeriodo"
        Me.gbxPeriodo.Size = New System.Drawing.Size(606, 50)
        Me.gbxPeriodo.TabIndex = 0
        Me.gbxPeriodo.TabStop = False
        Me.gbxPeriodo.Text = "Períodos"
        '
        'lblAux1
        '
        Me.lblAux1.AutoSize = True
        Me.lblAux1.Location = New System.Drawing.Point(424, 22)
        Me.lblAux1.Name = "lblAux1"
        Me.lblAux1.Size = New System.Drawing.Size(23, 15)
        Me.lblAux1.TabIndex = 35
        Me.lblAux1.Text = "até"
        '
        'dtpMesAno
        '
        Me.dtpMesAno.CustomFormat = "MM/yyyy"
        Me.dtpMesAno.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpMesAno.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpMesAno.Location = New System.Drawing.Point(110, 18)
        Me.dtpMesAno.Name = "dtpMesAno"
        Me.dtpMesAno.ShowUpDown = True
        Me.dtpMesAno.Size = New System.Drawing.Size(76, 23)
        Me.dtpMesAno.TabIndex = 32
        '
        'dtpFim
        '
        Me.dtpFim.CustomFormat = "dd/MM/yyyy HH:mm:ss"
        Me.dtpFim.Enabled = False
        Me.dtpFim.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpFim.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpFim.Location = New System.Drawing.Point(447, 18)
        Me.dtpFim.Name = "dtpFim"
        Me.dtpFim.Size = New System.Drawing.Size(140, 23)
        Me.dtpFim.TabIndex = 10
        Me.dtpFim.TabStop = False
        '
        'dtpIni
        '
        Me.dtpIni.CustomFormat = "dd/MM/yyyy HH:mm:ss"
        Me.dtpIni.Enabled = False
        Me.dtpIni.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpIni.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpIni.Location = New System.Drawing.Point(284, 18)
        Me.dtpIni.Name = "dtpIni"
        Me.dtpIni.Size = New System.Drawing.Size(140, 23)
        Me.dtpIni.TabIndex = 9
        Me.dtpIni.TabStop = False
        '
        'rbtPeriodoReferencia
        '
        Me.rbtPeriodoReferencia.Checked = True
        Me.rbtPeriodoReferencia.Location = New System.Drawing.Point(6, 20)
        Me.rbtPeriodoReferencia.Name = "rbtPeriodoReferencia"
        Me.rbtPeriodoReferencia.Size = New System.Drawing.Size(108, 19)
        Me.rbtPeriodoReferencia.TabIndex = 34
        Me.rbtPeriodoReferencia.TabStop = True
        Me.rbtPeriodoReferencia.Text = "Por Referência:"
        Me.rbtPeriodoReferencia.UseVisualStyleBackColor = True
        '
        'rbtPeriodoPeriodoFaixa
        '
        Me.rbtPeriodoPeriodoFaixa.Location = New System.Drawing.Point(201, 20)
        Me.rbtPeriodoPeriodoFaixa.Name = "rbtPeriodoPeriodoFaixa"
        Me.rbtPeriodoPeriodoFaixa.Size = New System.Drawing.Size(88, 19)
        Me.rbtPeriodoPeriodoFaixa.TabIndex = 33
        Me.rbtPeriodoPeriodoFaixa.Text = "Por Perído:"
        Me.rbtPeriodoPeriodoFaixa.UseVisualStyleBackColor = True
        '
        'pnlDados
        '
        Me.pnlDados.Controls.Add(Me.tblDados)
        Me.pnlDados.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlDados.Location = New System.Drawing.Point(170, 114)
        Me.pnlDados.Name = "pnlDados"
        Me.pnlDados.Size = New System.Drawing.Size(813, 263)
        Me.pnlDados.TabIndex = 2
        '
        'tblDados
        '
        Me.tblDados.Controls.Add(Me.tpgAneel)
        Me.tblDados.Controls.Add(Me.tpgEstatistico)
        Me.tblDados.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tblDados.Location = New System.Drawing.Point(0, 0)
        Me.tblDados.Name = "tblDados"
        Me.tblDados.SelectedIndex = 0
        Me.tblDados.Size = New System.Drawing.Size(813, 263)
        Me.tblDados.TabIndex = 3
        '
        'tpgAneel
        '
        Me.tpgAneel.BackColor = System.Drawing.SystemColors.Control
        Me.tpgAneel.Controls.Add(Me.dtgResultado)
        Me.tpgAneel.Location = New System.Drawing.Point(4, 24)
        Me.tpgAneel.Name = "tpgAneel"
        Me.tpgAneel.Padding = New System.Windows.Forms.Padding(3)
        Me.tpgAneel.Size = New System.Drawing.Size(805, 235)
        Me.tpgAneel.TabIndex = 0
        Me.tpgAneel.Text = "Aneel"
        '
        'dtgResultado
        '
        Me.dtgResultado.AllowUserToAddRows = False
        Me.dtgResultado.AllowUserToDeleteRows = False
        Me.dtgResultado.AllowUserToResizeRows = False
        DataGridViewCellStyle7.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.dtgResultado.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle7
        Me.dtgResultado.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.DisplayedCells
        Me.dtgResultado.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dtgResultado.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dtgResultado.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.dtgResultado.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.dtgResultado.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle8
        Me.dtgResultado.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dtgResultado.GridColor = System.Drawing.SystemColors.Window
        Me.dtgResultado.Location = New System.Drawing.Point(3, 3)
        Me.dtgResultado.Margin = New System.Windows.Forms.Padding(0)
        Me.dtgResultado.MultiSelect = False
        Me.dtgResultado.Name = "dtgResultado"
        Me.dtgResultado.ReadOnly = True
        Me.dtgResultado.RowHeadersVisible = False
        Me.dtgResultado.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtgResultado.RowTemplate.Height = 18
        Me.dtgResultado.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dtgResultado.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dtgResultado.Size = New System.Drawing.Size(799, 229)
        Me.dtgResultado.TabIndex = 2
        '
        'tpgEstatistico
        '
        Me.tpgEstatistico.BackColor = System.Drawing.SystemColors.Control
        Me.tpgEstatistico.Controls.Add(Me.dtgEstatistica)
        Me.tpgEstatistico.Location = New System.Drawing.Point(4, 24)
        Me.tpgEstatistico.Name = "tpgEstatistico"
        Me.tpgEstatistico.Padding = New System.Windows.Forms.Padding(3)
        Me.tpgEstatistico.Size = New System.Drawing.Size(805, 235)
        Me.tpgEstatistico.TabIndex = 1
        Me.tpgEstatistico.Text = "Estatística"
        '
        'dtgEstatistica
        '
        Me.dtgEstatistica.AllowUserToAddRows = False
        Me.dtgEstatistica.AllowUserToDeleteRows = False
        Me.dtgEstatistica.AllowUserToResizeRows = False
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.dtgEstatistica.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle5
        Me.dtgEstatistica.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.DisplayedCells
        Me.dtgEstatistica.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dtgEstatistica.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dtgEstatistica.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.dtgEstatistica.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.dtgEstatistica.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.dtgEstatistica.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dtgEstatistica.GridColor = System.Drawing.SystemColors.Window
        Me.dtgEstatistica.Location = New System.Drawing.Point(3, 3)
        Me.dtgEstatistica.Margin = New System.Windows.Forms.Padding(0)
        Me.dtgEstatistica.MultiSelect = False
        Me.dtgEstatistica.Name = "dtgEstatistica"
        Me.dtgEstatistica.ReadOnly = True
        Me.dtgEstatistica.RowHeadersVisible = False
        Me.dtgEstatistica.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtgEstatistica.RowTemplate.Height = 18
        Me.dtgEstatistica.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dtgEstatistica.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dtgEstatistica.Size = New System.Drawing.Size(799, 229)
        Me.dtgEstatistica.TabIndex = 3
        '
        'pnlGrafico
        '
        Me.pnlGrafico.Controls.Add(Me.chtGrafico)
        Me.pnlGrafico.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlGrafico.Location = New System.Drawing.Point(170, 397)
        Me.pnlGrafico.Name = "pnlGrafico"
        Me.pnlGrafico.Size = New System.Drawing.Size(813, 226)
        Me.pnlGrafico.TabIndex = 4
        '
        'chtGrafico
        '
        Me.chtGrafico.BorderlineColor = System.Drawing.Color.Black
        Me.chtGrafico.BorderlineDashStyle = System.Windows.Forms.DataVisualization.Charting.ChartDashStyle.Solid
        ChartArea5.AxisX.IntervalAutoMode = System.Windows.Forms.DataVisualization.Charting.IntervalAutoMode.VariableCount
        ChartArea5.AxisX.IntervalType = System.Windows.Forms.DataVisualization.Charting.DateTimeIntervalType.Number
        ChartArea5.AxisX.IsLabelAutoFit = False
        ChartArea5.AxisX.LabelStyle.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ChartArea5.AxisX.LabelStyle.Interval = 0R
        ChartArea5.AxisX.LabelStyle.IntervalOffset = 0R
        ChartArea5.AxisX.LabelStyle.IntervalOffsetType = System.Windows.Forms.DataVisualization.Charting.DateTimeIntervalType.Number
        ChartArea5.AxisX.LabelStyle.IntervalType = System.Windows.Forms.DataVisualization.Charting.DateTimeIntervalType.Number
        ChartArea5.Name = "ChartArea1"
        Me.chtGrafico.ChartAreas.Add(ChartArea5)
        Me.chtGrafico.Dock = System.Windows.Forms.DockStyle.Fill
        Legend5.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Legend5.IsTextAutoFit = False
        Legend5.Name = "Legend1"
        Legend5.TitleFont = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chtGrafico.Legends.Add(Legend5)
        Me.chtGrafico.Location = New System.Drawing.Point(0, 0)
        Me.chtGrafico.Name = "chtGrafico"
        Series5.ChartArea = "ChartArea1"
        Series5.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Series5.Legend = "Legend1"
        Series5.Name = "Series1"
        Me.chtGrafico.Series.Add(Series5)
        Me.chtGrafico.Size = New System.Drawing.Size(813, 226)
        Me.chtGrafico.TabIndex = 2
        Me.chtGrafico.Text = "Chart1"
        '
        'pnlConfiguraGrafico
        '
        Me.pnlConfiguraGrafico.Controls.Add(Me.chkGraficoLinhaHorizontal)
        Me.pnlConfiguraGrafico.Controls.Add(Me.chkGraficoLinhaVertical)
        Me.pnlConfiguraGrafico.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlConfiguraGrafico.Location = New System.Drawing.Point(170, 377)
        Me.pnlConfiguraGrafico.Name = "pnlConfiguraGrafico"
        Me.pnlConfiguraGrafico.Size = New System.Drawing.Size(813, 20)
        Me.pnlConfiguraGrafico.TabIndex = 5
        '
        'chkGraficoLinhaHorizontal
        '
        Me.chkGraficoLinhaHorizontal.AutoSize = True
        Me.chkGraficoLinhaHorizontal.Checked = True
        Me.chkGraficoLinhaHorizontal.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkGraficoLinhaHorizontal.Location = New System.Drawing.Point(106, 0)
        Me.chkGraficoLinhaHorizontal.Name = "chkGraficoLinhaHorizontal"
        Me.chkGraficoLinhaHorizontal.Size = New System.Drawing.Size(115, 19)
        Me.chkGraficoLinhaHorizontal.TabIndex = 1
        Me.chkGraficoLinhaHorizontal.Text = "Grade Horizontal"
        Me.chkGraficoLinhaHorizontal.UseVisualStyleBackColor = True
        '
        'chkGraficoLinhaVertical
        '
        Me.chkGraficoLinhaVertical.AutoSize = True
        Me.chkGraficoLinhaVertical.Checked = True
        Me.chkGraficoLinhaVertical.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkGraficoLinhaVertical.Location = New System.Drawing.Point(7, 0)
        Me.chkGraficoLinhaVertical.Name = "chkGraficoLinhaVertical"
        Me.chkGraficoLinhaVertical.Size = New System.Drawing.Size(99, 19)
        Me.chkGraficoLinhaVertical.TabIndex = 0
        Me.chkGraficoLinhaVertical.Text = "Grade Vertical"
        Me.chkGraficoLinhaVertical.UseVisualStyleBackColor = True
        '
        'tsMenuPrincipal
        '
        Me.tsMenuPrincipal.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.tsMenuPrincipal.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbProcessar, Me.tsbImprimir, Me.tspSeparador2, Me.tsbExportar, Me.tspSeparador1, Me.tsbFechar})
        Me.tsMenuPrincipal.Location = New System.Drawing.Point(0, 0)
        Me.tsMenuPrincipal.Name = "tsMenuPrincipal"
        Me.tsMenuPrincipal.Size = New System.Drawing.Size(983, 54)
        Me.tsMenuPrincipal.TabIndex = 3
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
        'tsbImprimir
        '
        Me.tsbImprimir.Image = CType(resources.GetObject("tsbImprimir.Image"), System.Drawing.Image)
        Me.tsbImprimir.ImageTransparentColor = System.Drawing.Color.Silver
        Me.tsbImprimir.Name = "tsbImprimir"
        Me.tsbImprimir.Size = New System.Drawing.Size(57, 51)
        Me.tsbImprimir.Text = "Im&primir"
        Me.tsbImprimir.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.tsbImprimir.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'tspSeparador2
        '
        Me.tspSeparador2.Name = "tspSeparador2"
        Me.tspSeparador2.Size = New System.Drawing.Size(6, 54)
        '
        'tsbExportar
        '
        Me.tsbExportar.Image = CType(resources.GetObject("tsbExportar.Image"), System.Drawing.Image)
        Me.tsbExportar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbExportar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbExportar.Name = "tsbExportar"
        Me.tsbExportar.Size = New System.Drawing.Size(54, 51)
        Me.tsbExportar.Text = "&Exportar"
        Me.tsbExportar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'tspSeparador1
        '
        Me.tspSeparador1.Name = "tspSeparador1"
        Me.tspSeparador1.Size = New System.Drawing.Size(6, 54)
        '
        'tsbFechar
        '
        Me.tsbFechar.Image = My.Resources.Resources.home
        Me.tsbFechar.ImageTransparentColor = System.Drawing.Color.Silver
        Me.tsbFechar.Name = "tsbFechar"
        Me.tsbFechar.Size = New System.Drawing.Size(46, 51)
        Me.tsbFechar.Text = "&Fechar"
        Me.tsbFechar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.tsbFechar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'frmRelatorioControleAtendimentos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(983, 625)
        Me.Controls.Add(Me.pnlGrafico)
        Me.Controls.Add(Me.pnlConfiguraGrafico)
        Me.Controls.Add(Me.pnlDados)
        Me.Controls.Add(Me.pnlPeriodos)
        Me.Controls.Add(Me.pnlTipos)
        Me.Controls.Add(Me.tsMenuPrincipal)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmRelatorioControleAtendimentos"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Relatório de Controle Atendimentos"
        Me.pnlTipos.ResumeLayout(False)
        Me.gbxTiposFiltrosAntendimento.ResumeLayout(False)
        Me.gbxTiposFiltros.ResumeLayout(False)
        Me.pnlPeriodos.ResumeLayout(False)
        Me.gbxTiposExportacao.ResumeLayout(False)
        Me.gbxPeriodo.ResumeLayout(False)
        Me.gbxPeriodo.PerformLayout()
        Me.pnlDados.ResumeLayout(False)
        Me.tblDados.ResumeLayout(False)
        Me.tpgAneel.ResumeLayout(False)
        CType(Me.dtgResultado, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tpgEstatistico.ResumeLayout(False)
        CType(Me.dtgEstatistica, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlGrafico.ResumeLayout(False)
        CType(Me.chtGrafico, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlConfiguraGrafico.ResumeLayout(False)
        Me.pnlConfiguraGrafico.PerformLayout()
        Me.tsMenuPrincipal.ResumeLayout(False)
        Me.tsMenuPrincipal.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents pnlTipos As System.Windows.Forms.Panel
    Friend WithEvents pnlPeriodos As System.Windows.Forms.Panel
    Friend WithEvents pnlDados As System.Windows.Forms.Panel
    Friend WithEvents lsvTiposAnexoI As System.Windows.Forms.ListView
    Friend WithEvents imlTiposAnexoI As System.Windows.Forms.ImageList
    Friend WithEvents gbxPeriodo As System.Windows.Forms.GroupBox
    Friend WithEvents dtpFim As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpIni As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblAux1 As System.Windows.Forms.Label
    Friend WithEvents rbtPeriodoPeriodoFaixa As System.Windows.Forms.RadioButton
    Friend WithEvents dtpMesAno As System.Windows.Forms.DateTimePicker
    Friend WithEvents rbtPeriodoReferencia As System.Windows.Forms.RadioButton
    Friend WithEvents tsMenuPrincipal As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbImprimir As System.Windows.Forms.ToolStripButton
    Friend WithEvents tspSeparador1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbFechar As System.Windows.Forms.ToolStripButton
    Friend WithEvents pnlGrafico As System.Windows.Forms.Panel
    Friend WithEvents chtGrafico As System.Windows.Forms.DataVisualization.Charting.Chart
    Friend WithEvents tsbExportar As System.Windows.Forms.ToolStripButton
    Friend WithEvents gbxTiposExportacao As System.Windows.Forms.GroupBox
    Friend WithEvents rbtExportacaoAnalitico As System.Windows.Forms.RadioButton
    Friend WithEvents rbtExportacaoSintetico As System.Windows.Forms.RadioButton
    Friend WithEvents tspSeparador2 As System.Windows.Forms.ToolStripSeparator
    Private WithEvents dtgResultado As System.Windows.Forms.DataGridView
    Friend WithEvents tsbProcessar As System.Windows.Forms.ToolStripButton
    Friend WithEvents gbxTiposFiltrosAntendimento As System.Windows.Forms.GroupBox
    Friend WithEvents rbtFiltroOuvidoria As System.Windows.Forms.RadioButton
    Friend WithEvents rbtFiltroAnexoI As System.Windows.Forms.RadioButton
    Friend WithEvents gbxTiposFiltros As System.Windows.Forms.GroupBox
    Friend WithEvents rbtFiltroIndividual As System.Windows.Forms.RadioButton
    Friend WithEvents rbtFiltroTodos As System.Windows.Forms.RadioButton
    Friend WithEvents tblDados As System.Windows.Forms.TabControl
    Friend WithEvents tpgAneel As System.Windows.Forms.TabPage
    Friend WithEvents tpgEstatistico As System.Windows.Forms.TabPage
    Private WithEvents dtgEstatistica As System.Windows.Forms.DataGridView
    Friend WithEvents rbtFiltroAtendimentos As System.Windows.Forms.RadioButton
    Friend WithEvents pnlConfiguraGrafico As System.Windows.Forms.Panel
    Friend WithEvents chkGraficoLinhaHorizontal As System.Windows.Forms.CheckBox
    Friend WithEvents chkGraficoLinhaVertical As System.Windows.Forms.CheckBox
    Friend WithEvents tvwTiposAnexoI As System.Windows.Forms.TreeView
End Class

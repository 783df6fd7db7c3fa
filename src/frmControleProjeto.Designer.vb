<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmControleProjeto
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmControleProjeto))
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.imglistStatus = New System.Windows.Forms.ImageList(Me.components)
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.btPesquisa = New System.Windows.Forms.ToolStripButton()
        Me.btLimparPesquisa = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.btLiberarProjeto = New System.Windows.Forms.ToolStripButton()
        Me.btFechar = New System.Windows.Forms.ToolStripButton()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.lnkDesmarcar = New System.Windows.Forms.LinkLabel()
        Me.lnkMarcar = New System.Windows.Forms.LinkLabel()
        Me.lvFiltro = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader()
        Me.pnlLegendas = New System.Windows.Forms.Panel()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.chkFiltrarData = New System.Windows.Forms.CheckBox()
        Me.DateTimePicker2 = New System.Windows.Forms.DateTimePicker()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.DateTimePicker1 = New System.Windows.Forms.DateTimePicker()
        Me.rbDataConclusao = New System.Windows.Forms.RadioButton()
        Me.rbDataSolicitacao = New System.Windows.Forms.RadioButton()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.txtCriterios = New System.Windows.Forms.TextBox()
        Me.dtgResultado = New System.Windows.Forms.DataGridView()
        Me.bt_VisualizaOs = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStrip1.SuspendLayout()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.dtgResultado, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 500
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
        Me.imglistStatus.Images.SetKeyName(6, "06.png")
        Me.imglistStatus.Images.SetKeyName(7, "09.png")
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btPesquisa, Me.btLimparPesquisa, Me.ToolStripSeparator2, Me.btLiberarProjeto, Me.ToolStripSeparator1, Me.bt_VisualizaOs, Me.ToolStripSeparator3, Me.btFechar})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.ShowItemToolTips = False
        Me.ToolStrip1.Size = New System.Drawing.Size(1133, 54)
        Me.ToolStrip1.TabIndex = 11
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'btPesquisa
        '
        Me.btPesquisa.AutoToolTip = False
        Me.btPesquisa.Image = My.Resources.Resources.search
        Me.btPesquisa.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btPesquisa.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btPesquisa.Name = "btPesquisa"
        Me.btPesquisa.Size = New System.Drawing.Size(61, 51)
        Me.btPesquisa.Text = "&Pesquisar"
        Me.btPesquisa.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'btLimparPesquisa
        '
        Me.btLimparPesquisa.AutoToolTip = False
        Me.btLimparPesquisa.Image = CType(resources.GetObject("btLimparPesquisa.Image"), System.Drawing.Image)
        Me.btLimparPesquisa.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btLimparPesquisa.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btLimparPesquisa.Name = "btLimparPesquisa"
        Me.btLimparPesquisa.Size = New System.Drawing.Size(97, 51)
        Me.btLimparPesquisa.Text = "&Limpar Pesquisa"
        Me.btLimparPesquisa.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 54)
        '
        'btLiberarProjeto
        '
        Me.btLiberarProjeto.AutoToolTip = False
        Me.btLiberarProjeto.Image = My.Resources.Resources.accept
        Me.btLiberarProjeto.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btLiberarProjeto.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btLiberarProjeto.Name = "btLiberarProjeto"
        Me.btLiberarProjeto.Size = New System.Drawing.Size(88, 51)
        Me.btLiberarProjeto.Text = "Li&berar Projeto"
        Me.btLiberarProjeto.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'btFechar
        '
        Me.btFechar.AutoToolTip = False
        Me.btFechar.Image = My.Resources.Resources.home
        Me.btFechar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btFechar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btFechar.Name = "btFechar"
        Me.btFechar.Size = New System.Drawing.Size(46, 51)
        Me.btFechar.Text = "&Fechar"
        Me.btFechar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 54)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.lnkDesmarcar)
        Me.SplitContainer1.Panel1.Controls.Add(Me.lnkMarcar)
        Me.SplitContainer1.Panel1.Controls.Add(Me.lvFiltro)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.pnlLegendas)
        Me.SplitContainer1.Panel2.Controls.Add(Me.GroupBox2)
        Me.SplitContainer1.Panel2.Controls.Add(Me.GroupBox1)
        Me.SplitContainer1.Panel2.Controls.Add(Me.dtgResultado)
        Me.SplitContainer1.Size = New System.Drawing.Size(1133, 479)
        Me.SplitContainer1.SplitterDistance = 148
        Me.SplitContainer1.SplitterWidth = 5
        Me.SplitContainer1.TabIndex = 12
        '
        'lnkDesmarcar
        '
        Me.lnkDesmarcar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lnkDesmarcar.AutoSize = True
        Me.lnkDesmarcar.Location = New System.Drawing.Point(12, 400)
        Me.lnkDesmarcar.Name = "lnkDesmarcar"
        Me.lnkDesmarcar.Size = New System.Drawing.Size(96, 15)
        Me.lnkDesmarcar.TabIndex = 12
        Me.lnkDesmarcar.TabStop = True
        Me.lnkDesmarcar.Text = "Desmarcar todos"
        '
        'lnkMarcar
        '
        Me.lnkMarcar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lnkMarcar.AutoSize = True
        Me.lnkMarcar.Location = New System.Drawing.Point(12, 376)
        Me.lnkMarcar.Name = "lnkMarcar"
        Me.lnkMarcar.Size = New System.Drawing.Size(77, 15)
        Me.lnkMarcar.TabIndex = 11
        Me.lnkMarcar.TabStop = True
        Me.lnkMarcar.Text = "Marcar todos"
        '
        'lvFiltro
        '
        Me.lvFiltro.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lvFiltro.CheckBoxes = True
        Me.lvFiltro.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1})
        Me.lvFiltro.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvFiltro.FullRowSelect = True
        Me.lvFiltro.Location = New System.Drawing.Point(3, 3)
        Me.lvFiltro.Name = "lvFiltro"
        Me.lvFiltro.Size = New System.Drawing.Size(142, 370)
        Me.lvFiltro.TabIndex = 2
        Me.lvFiltro.UseCompatibleStateImageBehavior = False
        Me.lvFiltro.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Filtros"
        Me.ColumnHeader1.Width = 121
        '
        'pnlLegendas
        '
        Me.pnlLegendas.BackColor = System.Drawing.SystemColors.Control
        Me.pnlLegendas.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlLegendas.Location = New System.Drawing.Point(0, 400)
        Me.pnlLegendas.Name = "pnlLegendas"
        Me.pnlLegendas.Size = New System.Drawing.Size(980, 79)
        Me.pnlLegendas.TabIndex = 13
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.chkFiltrarData)
        Me.GroupBox2.Controls.Add(Me.DateTimePicker2)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.DateTimePicker1)
        Me.GroupBox2.Controls.Add(Me.rbDataConclusao)
        Me.GroupBox2.Controls.Add(Me.rbDataSolicitacao)
        Me.GroupBox2.Enabled = False
        Me.GroupBox2.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(651, 3)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Padding = New System.Windows.Forms.Padding(15, 3, 15, 7)
        Me.GroupBox2.Size = New System.Drawing.Size(326, 55)
        Me.GroupBox2.TabIndex = 2
        Me.GroupBox2.TabStop = False
        '
        'chkFiltrarData
        '
        Me.chkFiltrarData.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkFiltrarData.AutoSize = True
        Me.chkFiltrarData.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkFiltrarData.Location = New System.Drawing.Point(4, -1)
        Me.chkFiltrarData.Name = "chkFiltrarData"
        Me.chkFiltrarData.Size = New System.Drawing.Size(128, 19)
        Me.chkFiltrarData.TabIndex = 17
        Me.chkFiltrarData.Text = "Filtrar por data de:"
        Me.chkFiltrarData.UseVisualStyleBackColor = True
        '
        'DateTimePicker2
        '
        Me.DateTimePicker2.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DateTimePicker2.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DateTimePicker2.Location = New System.Drawing.Point(175, 22)
        Me.DateTimePicker2.Name = "DateTimePicker2"
        Me.DateTimePicker2.Size = New System.Drawing.Size(95, 23)
        Me.DateTimePicker2.TabIndex = 5
        '
        'Label2
        '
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
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(18, 25)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(21, 15)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "De"
        '
        'DateTimePicker1
        '
        Me.DateTimePicker1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DateTimePicker1.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DateTimePicker1.Location = New System.Drawing.Point(45, 22)
        Me.DateTimePicker1.Name = "DateTimePicker1"
        Me.DateTimePicker1.Size = New System.Drawing.Size(95, 23)
        Me.DateTimePicker1.TabIndex = 2
        '
        'rbDataConclusao
        '
        Me.rbDataConclusao.AutoSize = True
        Me.rbDataConclusao.Location = New System.Drawing.Point(236, -2)
        Me.rbDataConclusao.Name = "rbDataConclusao"
        Me.rbDataConclusao.Size = New System.Drawing.Size(80, 19)
        Me.rbDataConclusao.TabIndex = 1
        Me.rbDataConclusao.Text = "Conclusão"
        Me.rbDataConclusao.UseVisualStyleBackColor = True
        '
        'rbDataSolicitacao
        '
        Me.rbDataSolicitacao.AutoSize = True
        Me.rbDataSolicitacao.Checked = True
        Me.rbDataSolicitacao.Location = New System.Drawing.Point(145, -2)
        Me.rbDataSolicitacao.Name = "rbDataSolicitacao"
        Me.rbDataSolicitacao.Size = New System.Drawing.Size(84, 19)
        Me.rbDataSolicitacao.TabIndex = 0
        Me.rbDataSolicitacao.TabStop = True
        Me.rbDataSolicitacao.Text = "Solicitação"
        Me.rbDataSolicitacao.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.txtCriterios)
        Me.GroupBox1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(15, 3, 15, 7)
        Me.GroupBox1.Size = New System.Drawing.Size(642, 55)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Critérios de Pesquisa"
        '
        'txtCriterios
        '
        Me.txtCriterios.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCriterios.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCriterios.Location = New System.Drawing.Point(18, 22)
        Me.txtCriterios.Name = "txtCriterios"
        Me.txtCriterios.Size = New System.Drawing.Size(606, 23)
        Me.txtCriterios.TabIndex = 0
        '
        'dtgResultado
        '
        Me.dtgResultado.AllowUserToAddRows = False
        Me.dtgResultado.AllowUserToDeleteRows = False
        Me.dtgResultado.AllowUserToResizeRows = False
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.dtgResultado.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle2
        Me.dtgResultado.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dtgResultado.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.DisplayedCells
        Me.dtgResultado.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dtgResultado.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dtgResultado.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.dtgResultado.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.dtgResultado.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dtgResultado.GridColor = System.Drawing.SystemColors.Window
        Me.dtgResultado.Location = New System.Drawing.Point(3, 61)
        Me.dtgResultado.Margin = New System.Windows.Forms.Padding(0)
        Me.dtgResultado.MultiSelect = False
        Me.dtgResultado.Name = "dtgResultado"
        Me.dtgResultado.ReadOnly = True
        Me.dtgResultado.RowHeadersVisible = False
        Me.dtgResultado.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtgResultado.RowTemplate.Height = 18
        Me.dtgResultado.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dtgResultado.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dtgResultado.Size = New System.Drawing.Size(974, 336)
        Me.dtgResultado.TabIndex = 1
        '
        'bt_VisualizaOs
        '
        Me.bt_VisualizaOs.AutoToolTip = False
        Me.bt_VisualizaOs.Image = My.Resources.Resources.page_search
        Me.bt_VisualizaOs.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.bt_VisualizaOs.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.bt_VisualizaOs.Name = "bt_VisualizaOs"
        Me.bt_VisualizaOs.Size = New System.Drawing.Size(80, 51)
        Me.bt_VisualizaOs.Text = "Visualiza O.S."
        Me.bt_VisualizaOs.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 54)
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 54)
        '
        'frmControleProjeto
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1133, 533)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.KeyPreview = True
        Me.Name = "frmControleProjeto"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Controle de Projetos"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel1.PerformLayout()
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.dtgResultado, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents imglistStatus As System.Windows.Forms.ImageList
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents btPesquisa As System.Windows.Forms.ToolStripButton
    Friend WithEvents btLimparPesquisa As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btLiberarProjeto As System.Windows.Forms.ToolStripButton
    Friend WithEvents btFechar As System.Windows.Forms.ToolStripButton
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents lnkDesmarcar As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkMarcar As System.Windows.Forms.LinkLabel
    Friend WithEvents lvFiltro As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents DateTimePicker2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents DateTimePicker1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents rbDataConclusao As System.Windows.Forms.RadioButton
    Friend WithEvents rbDataSolicitacao As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtCriterios As System.Windows.Forms.TextBox
    Private WithEvents dtgResultado As System.Windows.Forms.DataGridView
    Friend WithEvents chkFiltrarData As System.Windows.Forms.CheckBox
    Friend WithEvents pnlLegendas As System.Windows.Forms.Panel
    Friend WithEvents bt_VisualizaOs As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmControleParcelamento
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmControleParcelamento))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.tspMenuSuperior = New System.Windows.Forms.ToolStrip()
        Me.tsbPesquisa = New System.Windows.Forms.ToolStripButton()
        Me.tsbLimparPesquisa = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbBaixar = New System.Windows.Forms.ToolStripButton()
        Me.tsbRelatorio = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbFechar = New System.Windows.Forms.ToolStripButton()
        Me.imglistStatus = New System.Windows.Forms.ImageList(Me.components)
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.lvFiltro = New System.Windows.Forms.ListView()
        Me.lvF_ch_Filtros = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.pnlLegendas = New System.Windows.Forms.Panel()
        Me.gbx_Filtro_Data = New System.Windows.Forms.GroupBox()
        Me.chkFiltrarData = New System.Windows.Forms.CheckBox()
        Me.dtp_Termino = New System.Windows.Forms.DateTimePicker()
        Me.lbl_Dt_Termino = New System.Windows.Forms.Label()
        Me.lbl_Dt_Inicio = New System.Windows.Forms.Label()
        Me.dtp_Inicio = New System.Windows.Forms.DateTimePicker()
        Me.rbDataConclusao = New System.Windows.Forms.RadioButton()
        Me.rbDataSolicitacao = New System.Windows.Forms.RadioButton()
        Me.gbx_Criterio_Pesquisa = New System.Windows.Forms.GroupBox()
        Me.txtCriterios = New System.Windows.Forms.TextBox()
        Me.dtgResultado = New System.Windows.Forms.DataGridView()
        Me.tspMenuSuperior.SuspendLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.gbx_Filtro_Data.SuspendLayout()
        Me.gbx_Criterio_Pesquisa.SuspendLayout()
        CType(Me.dtgResultado, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tspMenuSuperior
        '
        Me.tspMenuSuperior.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbPesquisa, Me.tsbLimparPesquisa, Me.ToolStripSeparator1, Me.tsbBaixar, Me.tsbRelatorio, Me.ToolStripSeparator8, Me.tsbFechar})
        Me.tspMenuSuperior.Location = New System.Drawing.Point(0, 0)
        Me.tspMenuSuperior.Name = "tspMenuSuperior"
        Me.tspMenuSuperior.ShowItemToolTips = False
        Me.tspMenuSuperior.Size = New System.Drawing.Size(1170, 54)
        Me.tspMenuSuperior.TabIndex = 2
        Me.tspMenuSuperior.Text = "Menu Superior"
        '
        'tsbPesquisa
        '
        Me.tsbPesquisa.AutoToolTip = False
        Me.tsbPesquisa.Image = My.Resources.Resources.search
        Me.tsbPesquisa.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbPesquisa.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbPesquisa.Name = "tsbPesquisa"
        Me.tsbPesquisa.Size = New System.Drawing.Size(61, 51)
        Me.tsbPesquisa.Text = "&Pesquisar"
        Me.tsbPesquisa.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'tsbLimparPesquisa
        '
        Me.tsbLimparPesquisa.AutoToolTip = False
        Me.tsbLimparPesquisa.Image = CType(resources.GetObject("tsbLimparPesquisa.Image"), System.Drawing.Image)
        Me.tsbLimparPesquisa.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbLimparPesquisa.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbLimparPesquisa.Name = "tsbLimparPesquisa"
        Me.tsbLimparPesquisa.Size = New System.Drawing.Size(97, 51)
        Me.tsbLimparPesquisa.Text = "&Limpar Pesquisa"
        Me.tsbLimparPesquisa.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 54)
        '
        'tsbBaixar
        '
        Me.tsbBaixar.AutoToolTip = False
        Me.tsbBaixar.Image = My.Resources.Resources.accept
        Me.tsbBaixar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbBaixar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbBaixar.Name = "tsbBaixar"
        Me.tsbBaixar.Size = New System.Drawing.Size(43, 51)
        Me.tsbBaixar.Text = "&Baixar"
        Me.tsbBaixar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'tsbRelatorio
        '
        Me.tsbRelatorio.Image = CType(resources.GetObject("tsbRelatorio.Image"), System.Drawing.Image)
        Me.tsbRelatorio.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbRelatorio.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbRelatorio.Name = "tsbRelatorio"
        Me.tsbRelatorio.Size = New System.Drawing.Size(57, 51)
        Me.tsbRelatorio.Text = "&Imprimir"
        Me.tsbRelatorio.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(6, 54)
        '
        'tsbFechar
        '
        Me.tsbFechar.AutoToolTip = False
        Me.tsbFechar.Image = My.Resources.Resources.home
        Me.tsbFechar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbFechar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbFechar.Name = "tsbFechar"
        Me.tsbFechar.Size = New System.Drawing.Size(46, 51)
        Me.tsbFechar.Text = "&Fechar"
        Me.tsbFechar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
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
        'Timer1
        '
        Me.Timer1.Enabled = True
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
        Me.SplitContainer1.Panel1.Controls.Add(Me.lvFiltro)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.pnlLegendas)
        Me.SplitContainer1.Panel2.Controls.Add(Me.gbx_Filtro_Data)
        Me.SplitContainer1.Panel2.Controls.Add(Me.gbx_Criterio_Pesquisa)
        Me.SplitContainer1.Panel2.Controls.Add(Me.dtgResultado)
        Me.SplitContainer1.Size = New System.Drawing.Size(1170, 475)
        Me.SplitContainer1.SplitterDistance = 148
        Me.SplitContainer1.SplitterWidth = 5
        Me.SplitContainer1.TabIndex = 17
        '
        'lvFiltro
        '
        Me.lvFiltro.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lvFiltro.CheckBoxes = True
        Me.lvFiltro.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.lvF_ch_Filtros})
        Me.lvFiltro.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvFiltro.FullRowSelect = True
        Me.lvFiltro.HideSelection = False
        Me.lvFiltro.Location = New System.Drawing.Point(3, 3)
        Me.lvFiltro.MultiSelect = False
        Me.lvFiltro.Name = "lvFiltro"
        Me.lvFiltro.Size = New System.Drawing.Size(142, 469)
        Me.lvFiltro.TabIndex = 2
        Me.lvFiltro.UseCompatibleStateImageBehavior = False
        Me.lvFiltro.View = System.Windows.Forms.View.Details
        '
        'lvF_ch_Filtros
        '
        Me.lvF_ch_Filtros.Text = "Filtros"
        Me.lvF_ch_Filtros.Width = 121
        '
        'pnlLegendas
        '
        Me.pnlLegendas.BackColor = System.Drawing.SystemColors.Control
        Me.pnlLegendas.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlLegendas.Location = New System.Drawing.Point(0, 396)
        Me.pnlLegendas.Name = "pnlLegendas"
        Me.pnlLegendas.Size = New System.Drawing.Size(1017, 79)
        Me.pnlLegendas.TabIndex = 13
        '
        'gbx_Filtro_Data
        '
        Me.gbx_Filtro_Data.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbx_Filtro_Data.Controls.Add(Me.chkFiltrarData)
        Me.gbx_Filtro_Data.Controls.Add(Me.dtp_Termino)
        Me.gbx_Filtro_Data.Controls.Add(Me.lbl_Dt_Termino)
        Me.gbx_Filtro_Data.Controls.Add(Me.lbl_Dt_Inicio)
        Me.gbx_Filtro_Data.Controls.Add(Me.dtp_Inicio)
        Me.gbx_Filtro_Data.Controls.Add(Me.rbDataConclusao)
        Me.gbx_Filtro_Data.Controls.Add(Me.rbDataSolicitacao)
        Me.gbx_Filtro_Data.Enabled = False
        Me.gbx_Filtro_Data.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbx_Filtro_Data.Location = New System.Drawing.Point(687, 3)
        Me.gbx_Filtro_Data.Name = "gbx_Filtro_Data"
        Me.gbx_Filtro_Data.Padding = New System.Windows.Forms.Padding(15, 3, 15, 7)
        Me.gbx_Filtro_Data.Size = New System.Drawing.Size(326, 55)
        Me.gbx_Filtro_Data.TabIndex = 2
        Me.gbx_Filtro_Data.TabStop = False
        '
        'chkFiltrarData
        '
        Me.chkFiltrarData.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkFiltrarData.AutoSize = True
        Me.chkFiltrarData.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkFiltrarData.Location = New System.Drawing.Point(11, 0)
        Me.chkFiltrarData.Name = "chkFiltrarData"
        Me.chkFiltrarData.Size = New System.Drawing.Size(128, 19)
        Me.chkFiltrarData.TabIndex = 0
        Me.chkFiltrarData.Text = "Filtrar por data de:"
        Me.chkFiltrarData.UseVisualStyleBackColor = True
        '
        'dtp_Termino
        '
        Me.dtp_Termino.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtp_Termino.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtp_Termino.Location = New System.Drawing.Point(175, 22)
        Me.dtp_Termino.Name = "dtp_Termino"
        Me.dtp_Termino.Size = New System.Drawing.Size(95, 23)
        Me.dtp_Termino.TabIndex = 6
        '
        'lbl_Dt_Termino
        '
        Me.lbl_Dt_Termino.AutoSize = True
        Me.lbl_Dt_Termino.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Dt_Termino.Location = New System.Drawing.Point(146, 25)
        Me.lbl_Dt_Termino.Name = "lbl_Dt_Termino"
        Me.lbl_Dt_Termino.Size = New System.Drawing.Size(23, 15)
        Me.lbl_Dt_Termino.TabIndex = 5
        Me.lbl_Dt_Termino.Text = "até"
        '
        'lbl_Dt_Inicio
        '
        Me.lbl_Dt_Inicio.AutoSize = True
        Me.lbl_Dt_Inicio.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Dt_Inicio.Location = New System.Drawing.Point(18, 25)
        Me.lbl_Dt_Inicio.Name = "lbl_Dt_Inicio"
        Me.lbl_Dt_Inicio.Size = New System.Drawing.Size(21, 15)
        Me.lbl_Dt_Inicio.TabIndex = 3
        Me.lbl_Dt_Inicio.Text = "De"
        '
        'dtp_Inicio
        '
        Me.dtp_Inicio.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtp_Inicio.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtp_Inicio.Location = New System.Drawing.Point(45, 22)
        Me.dtp_Inicio.Name = "dtp_Inicio"
        Me.dtp_Inicio.Size = New System.Drawing.Size(95, 23)
        Me.dtp_Inicio.TabIndex = 4
        '
        'rbDataConclusao
        '
        Me.rbDataConclusao.AutoSize = True
        Me.rbDataConclusao.Location = New System.Drawing.Point(215, -2)
        Me.rbDataConclusao.Name = "rbDataConclusao"
        Me.rbDataConclusao.Size = New System.Drawing.Size(80, 19)
        Me.rbDataConclusao.TabIndex = 2
        Me.rbDataConclusao.Text = "Conclusão"
        Me.rbDataConclusao.UseVisualStyleBackColor = True
        '
        'rbDataSolicitacao
        '
        Me.rbDataSolicitacao.AutoSize = True
        Me.rbDataSolicitacao.Checked = True
        Me.rbDataSolicitacao.Location = New System.Drawing.Point(145, -2)
        Me.rbDataSolicitacao.Name = "rbDataSolicitacao"
        Me.rbDataSolicitacao.Size = New System.Drawing.Size(70, 19)
        Me.rbDataSolicitacao.TabIndex = 1
        Me.rbDataSolicitacao.TabStop = True
        Me.rbDataSolicitacao.Text = "Inclusão"
        Me.rbDataSolicitacao.UseVisualStyleBackColor = True
        '
        'gbx_Criterio_Pesquisa
        '
        Me.gbx_Criterio_Pesquisa.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbx_Criterio_Pesquisa.Controls.Add(Me.txtCriterios)
        Me.gbx_Criterio_Pesquisa.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbx_Criterio_Pesquisa.Location = New System.Drawing.Point(3, 3)
        Me.gbx_Criterio_Pesquisa.Name = "gbx_Criterio_Pesquisa"
        Me.gbx_Criterio_Pesquisa.Padding = New System.Windows.Forms.Padding(15, 3, 15, 7)
        Me.gbx_Criterio_Pesquisa.Size = New System.Drawing.Size(678, 55)
        Me.gbx_Criterio_Pesquisa.TabIndex = 1
        Me.gbx_Criterio_Pesquisa.TabStop = False
        Me.gbx_Criterio_Pesquisa.Text = "Critérios de Pesquisa"
        '
        'txtCriterios
        '
        Me.txtCriterios.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCriterios.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCriterios.Location = New System.Drawing.Point(18, 22)
        Me.txtCriterios.Name = "txtCriterios"
        Me.txtCriterios.Size = New System.Drawing.Size(642, 23)
        Me.txtCriterios.TabIndex = 0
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
        Me.dtgResultado.Size = New System.Drawing.Size(1010, 332)
        Me.dtgResultado.TabIndex = 1
        '
        'frmControleParcelamento
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1170, 529)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.tspMenuSuperior)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KeyPreview = True
        Me.Name = "frmControleParcelamento"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Controle Parcelamento Cartao"
        Me.tspMenuSuperior.ResumeLayout(False)
        Me.tspMenuSuperior.PerformLayout()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.gbx_Filtro_Data.ResumeLayout(False)
        Me.gbx_Filtro_Data.PerformLayout()
        Me.gbx_Criterio_Pesquisa.ResumeLayout(False)
        Me.gbx_Criterio_Pesquisa.PerformLayout()
        CType(Me.dtgResultado, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tspMenuSuperior As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbPesquisa As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbLimparPesquisa As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbRelatorio As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbFechar As System.Windows.Forms.ToolStripButton
    Friend WithEvents imglistStatus As System.Windows.Forms.ImageList
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents lvFiltro As System.Windows.Forms.ListView
    Friend WithEvents lvF_ch_Filtros As System.Windows.Forms.ColumnHeader
    Friend WithEvents pnlLegendas As System.Windows.Forms.Panel
    Friend WithEvents gbx_Filtro_Data As System.Windows.Forms.GroupBox
    Friend WithEvents chkFiltrarData As System.Windows.Forms.CheckBox
    Friend WithEvents dtp_Termino As System.Windows.Forms.DateTimePicker
    Friend WithEvents lbl_Dt_Termino As System.Windows.Forms.Label
    Friend WithEvents lbl_Dt_Inicio As System.Windows.Forms.Label
    Friend WithEvents dtp_Inicio As System.Windows.Forms.DateTimePicker
    Friend WithEvents rbDataConclusao As System.Windows.Forms.RadioButton
    Friend WithEvents rbDataSolicitacao As System.Windows.Forms.RadioButton
    Friend WithEvents gbx_Criterio_Pesquisa As System.Windows.Forms.GroupBox
    Friend WithEvents txtCriterios As System.Windows.Forms.TextBox
    Private WithEvents dtgResultado As System.Windows.Forms.DataGridView
    Friend WithEvents tsbBaixar As System.Windows.Forms.ToolStripButton
End Class

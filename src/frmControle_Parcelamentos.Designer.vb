<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmControle_Parcelamentos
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmControle_Parcelamentos))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Pnl_Pesquisa = New System.Windows.Forms.Panel()
        Me.btn_Fechar = New System.Windows.Forms.Button()
        Me.btn_Pesquisar = New System.Windows.Forms.Button()
        Me.Gbx_Criterio_Pesquisa = New System.Windows.Forms.GroupBox()
        Me.txtFiltro_Pesquisa = New System.Windows.Forms.TextBox()
        Me.Pnl_Filtros = New System.Windows.Forms.Panel()
        Me.tspFiltros = New System.Windows.Forms.ToolStrip()
        Me.dgvParcelamentos = New System.Windows.Forms.DataGridView()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.imglistStatus = New System.Windows.Forms.ImageList(Me.components)
        Me.Pnl_Pesquisa.SuspendLayout()
        Me.Gbx_Criterio_Pesquisa.SuspendLayout()
        Me.Pnl_Filtros.SuspendLayout()
        CType(Me.dgvParcelamentos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Pnl_Pesquisa
        '
        Me.Pnl_Pesquisa.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Pnl_Pesquisa.Controls.Add(Me.btn_Fechar)
        Me.Pnl_Pesquisa.Controls.Add(Me.btn_Pesquisar)
        Me.Pnl_Pesquisa.Controls.Add(Me.Gbx_Criterio_Pesquisa)
        Me.Pnl_Pesquisa.Dock = System.Windows.Forms.DockStyle.Top
        Me.Pnl_Pesquisa.Location = New System.Drawing.Point(0, 0)
        Me.Pnl_Pesquisa.Name = "Pnl_Pesquisa"
        Me.Pnl_Pesquisa.Size = New System.Drawing.Size(784, 66)
        Me.Pnl_Pesquisa.TabIndex = 1
        '
        'btn_Fechar
        '
        Me.btn_Fechar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_Fechar.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btn_Fechar.Image = CType(resources.GetObject("btn_Fechar.Image"), System.Drawing.Image)
        Me.btn_Fechar.Location = New System.Drawing.Point(708, 3)
        Me.btn_Fechar.Name = "btn_Fechar"
        Me.btn_Fechar.Size = New System.Drawing.Size(66, 55)
        Me.btn_Fechar.TabIndex = 6
        Me.btn_Fechar.Text = "&Fechar"
        Me.btn_Fechar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btn_Fechar.UseVisualStyleBackColor = True
        '
        'btn_Pesquisar
        '
        Me.btn_Pesquisar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_Pesquisar.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btn_Pesquisar.Image = CType(resources.GetObject("btn_Pesquisar.Image"), System.Drawing.Image)
        Me.btn_Pesquisar.Location = New System.Drawing.Point(636, 3)
        Me.btn_Pesquisar.Name = "btn_Pesquisar"
        Me.btn_Pesquisar.Size = New System.Drawing.Size(66, 55)
        Me.btn_Pesquisar.TabIndex = 3
        Me.btn_Pesquisar.Text = "&Pesquisar"
        Me.btn_Pesquisar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btn_Pesquisar.UseVisualStyleBackColor = True
        '
        'Gbx_Criterio_Pesquisa
        '
        Me.Gbx_Criterio_Pesquisa.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Gbx_Criterio_Pesquisa.Controls.Add(Me.txtFiltro_Pesquisa)
        Me.Gbx_Criterio_Pesquisa.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Gbx_Criterio_Pesquisa.Location = New System.Drawing.Point(4, 3)
        Me.Gbx_Criterio_Pesquisa.Name = "Gbx_Criterio_Pesquisa"
        Me.Gbx_Criterio_Pesquisa.Padding = New System.Windows.Forms.Padding(15, 3, 15, 7)
        Me.Gbx_Criterio_Pesquisa.Size = New System.Drawing.Size(626, 55)
        Me.Gbx_Criterio_Pesquisa.TabIndex = 0
        Me.Gbx_Criterio_Pesquisa.TabStop = False
        Me.Gbx_Criterio_Pesquisa.Text = "Critérios de Pesquisa"
        '
        'txtFiltro_Pesquisa
        '
        Me.txtFiltro_Pesquisa.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.txtFiltro_Pesquisa.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFiltro_Pesquisa.Location = New System.Drawing.Point(7, 22)
        Me.txtFiltro_Pesquisa.Name = "txtFiltro_Pesquisa"
        Me.txtFiltro_Pesquisa.Size = New System.Drawing.Size(608, 23)
        Me.txtFiltro_Pesquisa.TabIndex = 0
        '
        'Pnl_Filtros
        '
        Me.Pnl_Filtros.AutoSize = True
        Me.Pnl_Filtros.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Pnl_Filtros.Controls.Add(Me.tspFiltros)
        Me.Pnl_Filtros.Dock = System.Windows.Forms.DockStyle.Left
        Me.Pnl_Filtros.Location = New System.Drawing.Point(0, 66)
        Me.Pnl_Filtros.Name = "Pnl_Filtros"
        Me.Pnl_Filtros.Padding = New System.Windows.Forms.Padding(4)
        Me.Pnl_Filtros.Size = New System.Drawing.Size(36, 495)
        Me.Pnl_Filtros.TabIndex = 2
        '
        'tspFiltros
        '
        Me.tspFiltros.Dock = System.Windows.Forms.DockStyle.Left
        Me.tspFiltros.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tspFiltros.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.tspFiltros.Location = New System.Drawing.Point(4, 4)
        Me.tspFiltros.Name = "tspFiltros"
        Me.tspFiltros.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.tspFiltros.Size = New System.Drawing.Size(26, 485)
        Me.tspFiltros.TabIndex = 0
        Me.tspFiltros.Text = "ToolStrip3"
        '
        'dgvParcelamentos
        '
        Me.dgvParcelamentos.AllowUserToAddRows = False
        Me.dgvParcelamentos.AllowUserToDeleteRows = False
        Me.dgvParcelamentos.AllowUserToOrderColumns = True
        Me.dgvParcelamentos.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.dgvParcelamentos.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvParcelamentos.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.DisplayedCells
        Me.dgvParcelamentos.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dgvParcelamentos.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgvParcelamentos.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.dgvParcelamentos.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.dgvParcelamentos.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.dgvParcelamentos.ColumnHeadersHeight = 29
        Me.dgvParcelamentos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvParcelamentos.GridColor = System.Drawing.SystemColors.Window
        Me.dgvParcelamentos.Location = New System.Drawing.Point(36, 66)
        Me.dgvParcelamentos.Margin = New System.Windows.Forms.Padding(0)
        Me.dgvParcelamentos.MultiSelect = False
        Me.dgvParcelamentos.Name = "dgvParcelamentos"
        Me.dgvParcelamentos.ReadOnly = True
        Me.dgvParcelamentos.RowHeadersVisible = False
        Me.dgvParcelamentos.RowHeadersWidth = 51
        Me.dgvParcelamentos.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dgvParcelamentos.RowTemplate.Height = 18
        Me.dgvParcelamentos.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvParcelamentos.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvParcelamentos.Size = New System.Drawing.Size(748, 495)
        Me.dgvParcelamentos.TabIndex = 3
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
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
        'frmControle_Parcelamentos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(784, 561)
        Me.Controls.Add(Me.dgvParcelamentos)
        Me.Controls.Add(Me.Pnl_Filtros)
        Me.Controls.Add(Me.Pnl_Pesquisa)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(800, 600)
        Me.Name = "frmControle_Parcelamentos"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Controle de Parcelamentos"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Pnl_Pesquisa.ResumeLayout(False)
        Me.Gbx_Criterio_Pesquisa.ResumeLayout(False)
        Me.Gbx_Criterio_Pesquisa.PerformLayout()
        Me.Pnl_Filtros.ResumeLayout(False)
        Me.Pnl_Filtros.PerformLayout()
        CType(Me.dgvParcelamentos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Pnl_Pesquisa As System.Windows.Forms.Panel
    Friend WithEvents btn_Fechar As System.Windows.Forms.Button
    Friend WithEvents btn_Pesquisar As System.Windows.Forms.Button
    Friend WithEvents Gbx_Criterio_Pesquisa As System.Windows.Forms.GroupBox
    Friend WithEvents txtFiltro_Pesquisa As System.Windows.Forms.TextBox
    Friend WithEvents Pnl_Filtros As System.Windows.Forms.Panel
    Friend WithEvents tspFiltros As System.Windows.Forms.ToolStrip
    Private WithEvents dgvParcelamentos As System.Windows.Forms.DataGridView
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents imglistStatus As System.Windows.Forms.ImageList
End Class

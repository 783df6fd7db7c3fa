<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRegistraCorteConsulta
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

    'OBSERVAÇÃO: a procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.tspPrincipal = New System.Windows.Forms.ToolStrip()
        Me.tsbPesquisar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbFechar = New System.Windows.Forms.ToolStripButton()
        Me.gbxFiltro = New System.Windows.Forms.GroupBox()
        Me.dtpFim = New System.Windows.Forms.DateTimePicker()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.dtpIni = New System.Windows.Forms.DateTimePicker()
        Me.gbxCortes = New System.Windows.Forms.GroupBox()
        Me.dwgReavisos = New System.Windows.Forms.DataGridView()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtQtde = New System.Windows.Forms.TextBox()
        Me.tspPrincipal.SuspendLayout()
        Me.gbxFiltro.SuspendLayout()
        Me.gbxCortes.SuspendLayout()
        CType(Me.dwgReavisos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tspPrincipal
        '
        Me.tspPrincipal.AutoSize = False
        Me.tspPrincipal.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tspPrincipal.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.tspPrincipal.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbPesquisar, Me.ToolStripSeparator1, Me.tsbFechar})
        Me.tspPrincipal.Location = New System.Drawing.Point(0, 0)
        Me.tspPrincipal.Name = "tspPrincipal"
        Me.tspPrincipal.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.tspPrincipal.Size = New System.Drawing.Size(594, 57)
        Me.tspPrincipal.TabIndex = 1
        Me.tspPrincipal.Text = "Menu Principal"
        '
        'tsbPesquisar
        '
        Me.tsbPesquisar.Image = Global.MelreLia.My.Resources.Resources.search
        Me.tsbPesquisar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbPesquisar.Name = "tsbPesquisar"
        Me.tsbPesquisar.Size = New System.Drawing.Size(61, 54)
        Me.tsbPesquisar.Text = "&Pesquisar"
        Me.tsbPesquisar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 57)
        '
        'tsbFechar
        '
        Me.tsbFechar.Image = Global.MelreLia.My.Resources.Resources.home
        Me.tsbFechar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbFechar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbFechar.Name = "tsbFechar"
        Me.tsbFechar.Size = New System.Drawing.Size(46, 54)
        Me.tsbFechar.Text = "&Fechar"
        Me.tsbFechar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'gbxFiltro
        '
        Me.gbxFiltro.Controls.Add(Me.dtpFim)
        Me.gbxFiltro.Controls.Add(Me.Label2)
        Me.gbxFiltro.Controls.Add(Me.Label1)
        Me.gbxFiltro.Controls.Add(Me.dtpIni)
        Me.gbxFiltro.Location = New System.Drawing.Point(143, 0)
        Me.gbxFiltro.Name = "gbxFiltro"
        Me.gbxFiltro.Size = New System.Drawing.Size(297, 51)
        Me.gbxFiltro.TabIndex = 2
        Me.gbxFiltro.TabStop = False
        Me.gbxFiltro.Text = "Filtrar"
        '
        'dtpFim
        '
        Me.dtpFim.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpFim.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpFim.Location = New System.Drawing.Point(182, 21)
        Me.dtpFim.Name = "dtpFim"
        Me.dtpFim.Size = New System.Drawing.Size(95, 23)
        Me.dtpFim.TabIndex = 9
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(153, 24)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(23, 15)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = "até"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(25, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(21, 15)
        Me.Label1.TabIndex = 7
        Me.Label1.Text = "De"
        '
        'dtpIni
        '
        Me.dtpIni.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpIni.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpIni.Location = New System.Drawing.Point(52, 21)
        Me.dtpIni.Name = "dtpIni"
        Me.dtpIni.Size = New System.Drawing.Size(95, 23)
        Me.dtpIni.TabIndex = 6
        '
        'gbxCortes
        '
        Me.gbxCortes.Controls.Add(Me.dwgReavisos)
        Me.gbxCortes.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbxCortes.Location = New System.Drawing.Point(7, 60)
        Me.gbxCortes.Name = "gbxCortes"
        Me.gbxCortes.Size = New System.Drawing.Size(581, 382)
        Me.gbxCortes.TabIndex = 3
        Me.gbxCortes.TabStop = False
        '
        'dwgReavisos
        '
        Me.dwgReavisos.AllowUserToAddRows = False
        Me.dwgReavisos.AllowUserToDeleteRows = False
        Me.dwgReavisos.AllowUserToResizeColumns = False
        Me.dwgReavisos.AllowUserToResizeRows = False
        Me.dwgReavisos.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.dwgReavisos.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCellsExceptHeaders
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle13.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle13.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle13.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle13.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle13.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle13.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dwgReavisos.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle13
        Me.dwgReavisos.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle14.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle14.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle14.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle14.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle14.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle14.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dwgReavisos.DefaultCellStyle = DataGridViewCellStyle14
        Me.dwgReavisos.Location = New System.Drawing.Point(6, 12)
        Me.dwgReavisos.MultiSelect = False
        Me.dwgReavisos.Name = "dwgReavisos"
        Me.dwgReavisos.ReadOnly = True
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle15.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle15.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle15.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle15.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle15.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle15.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dwgReavisos.RowHeadersDefaultCellStyle = DataGridViewCellStyle15
        Me.dwgReavisos.RowHeadersVisible = False
        Me.dwgReavisos.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.dwgReavisos.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dwgReavisos.ShowCellErrors = False
        Me.dwgReavisos.ShowCellToolTips = False
        Me.dwgReavisos.ShowEditingIcon = False
        Me.dwgReavisos.ShowRowErrors = False
        Me.dwgReavisos.Size = New System.Drawing.Size(569, 364)
        Me.dwgReavisos.TabIndex = 0
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(446, 24)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(36, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Qtde:"
        '
        'txtQtde
        '
        Me.txtQtde.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtQtde.Location = New System.Drawing.Point(488, 18)
        Me.txtQtde.Name = "txtQtde"
        Me.txtQtde.ReadOnly = True
        Me.txtQtde.Size = New System.Drawing.Size(100, 25)
        Me.txtQtde.TabIndex = 5
        Me.txtQtde.TabStop = False
        Me.txtQtde.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'frmRegistraCorteConsulta
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(594, 449)
        Me.Controls.Add(Me.txtQtde)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.gbxCortes)
        Me.Controls.Add(Me.gbxFiltro)
        Me.Controls.Add(Me.tspPrincipal)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmRegistraCorteConsulta"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Consulta Cortados"
        Me.tspPrincipal.ResumeLayout(False)
        Me.tspPrincipal.PerformLayout()
        Me.gbxFiltro.ResumeLayout(False)
        Me.gbxFiltro.PerformLayout()
        Me.gbxCortes.ResumeLayout(False)
        CType(Me.dwgReavisos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tspPrincipal As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbPesquisar As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbFechar As System.Windows.Forms.ToolStripButton
    Friend WithEvents gbxFiltro As System.Windows.Forms.GroupBox
    Friend WithEvents dtpFim As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents dtpIni As System.Windows.Forms.DateTimePicker
    Friend WithEvents gbxCortes As System.Windows.Forms.GroupBox
    Friend WithEvents dwgReavisos As System.Windows.Forms.DataGridView
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtQtde As System.Windows.Forms.TextBox
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSuspencaoAutomatica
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSuspencaoAutomatica))
        Me.Tsp_Barra_Principal = New System.Windows.Forms.ToolStrip()
        Me.Tsp_Barra_Principal_Tsb_Pesquisar = New System.Windows.Forms.ToolStripButton()
        Me.Tsp_Barra_Principal_Tsb_GerarOS = New System.Windows.Forms.ToolStripButton()
        Me.Tsp_Barra_Principal_Tss_Separator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.Tsp_Barra_Principal_Tsb_Fechar = New System.Windows.Forms.ToolStripButton()
        Me.Tsp_Barra_Principal_Tsb_BaixarOS = New System.Windows.Forms.ToolStripButton()
        Me.Tsp_Barra_Principal_Tsb_Imprimir = New System.Windows.Forms.ToolStripButton()
        Me.Ssp_Barra_Status = New System.Windows.Forms.StatusStrip()
        Me.Ssp_Barra_Status_Tssl_Registros = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Ssp_Barra_Status_Tssl_Quantidade = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Ssp_Barra_Status_Tssl_Total_Valor = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Ssp_Barra_Status_Tssl_Valor = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Lvw_Resultado = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader5 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader6 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader7 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader8 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader9 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader10 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader11 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader12 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader13 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader14 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader15 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Dtp_Ini = New System.Windows.Forms.DateTimePicker()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Chk_Filtrar_Data = New System.Windows.Forms.CheckBox()
        Me.Dtp_Fim = New System.Windows.Forms.DateTimePicker()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Chk_Filtra_Dias = New System.Windows.Forms.CheckBox()
        Me.Txt_Dias_Corte = New System.Windows.Forms.TextBox()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel()
        Me.lstRotas = New System.Windows.Forms.ListView()
        Me.colRota = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Chk_Marca_Desmarca = New System.Windows.Forms.CheckBox()
        Me.ColumnHeader16 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Tsp_Barra_Principal.SuspendLayout()
        Me.Ssp_Barra_Status.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.TableLayoutPanel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'Tsp_Barra_Principal
        '
        Me.Tsp_Barra_Principal.AutoSize = False
        Me.Tsp_Barra_Principal.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Tsp_Barra_Principal.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.Tsp_Barra_Principal.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Tsp_Barra_Principal_Tsb_Pesquisar, Me.Tsp_Barra_Principal_Tsb_GerarOS, Me.Tsp_Barra_Principal_Tss_Separator1, Me.Tsp_Barra_Principal_Tsb_Fechar, Me.Tsp_Barra_Principal_Tsb_BaixarOS, Me.Tsp_Barra_Principal_Tsb_Imprimir})
        Me.Tsp_Barra_Principal.Location = New System.Drawing.Point(0, 0)
        Me.Tsp_Barra_Principal.Name = "Tsp_Barra_Principal"
        Me.Tsp_Barra_Principal.Padding = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Tsp_Barra_Principal.Size = New System.Drawing.Size(362, 64)
        Me.Tsp_Barra_Principal.TabIndex = 0
        Me.Tsp_Barra_Principal.Text = "ToolStrip1"
        '
        'Tsp_Barra_Principal_Tsb_Pesquisar
        '
        Me.Tsp_Barra_Principal_Tsb_Pesquisar.Image = Global.MelreLia.My.Resources.Resources.search
        Me.Tsp_Barra_Principal_Tsb_Pesquisar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.Tsp_Barra_Principal_Tsb_Pesquisar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tsp_Barra_Principal_Tsb_Pesquisar.Name = "Tsp_Barra_Principal_Tsb_Pesquisar"
        Me.Tsp_Barra_Principal_Tsb_Pesquisar.Size = New System.Drawing.Size(61, 61)
        Me.Tsp_Barra_Principal_Tsb_Pesquisar.Text = "&Pesquisar"
        Me.Tsp_Barra_Principal_Tsb_Pesquisar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'Tsp_Barra_Principal_Tsb_GerarOS
        '
        Me.Tsp_Barra_Principal_Tsb_GerarOS.Enabled = False
        Me.Tsp_Barra_Principal_Tsb_GerarOS.Image = CType(resources.GetObject("Tsp_Barra_Principal_Tsb_GerarOS.Image"), System.Drawing.Image)
        Me.Tsp_Barra_Principal_Tsb_GerarOS.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.Tsp_Barra_Principal_Tsb_GerarOS.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tsp_Barra_Principal_Tsb_GerarOS.Name = "Tsp_Barra_Principal_Tsb_GerarOS"
        Me.Tsp_Barra_Principal_Tsb_GerarOS.Size = New System.Drawing.Size(57, 61)
        Me.Tsp_Barra_Principal_Tsb_GerarOS.Text = "&Gerar OS"
        Me.Tsp_Barra_Principal_Tsb_GerarOS.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'Tsp_Barra_Principal_Tss_Separator1
        '
        Me.Tsp_Barra_Principal_Tss_Separator1.Name = "Tsp_Barra_Principal_Tss_Separator1"
        Me.Tsp_Barra_Principal_Tss_Separator1.Size = New System.Drawing.Size(6, 64)
        '
        'Tsp_Barra_Principal_Tsb_Fechar
        '
        Me.Tsp_Barra_Principal_Tsb_Fechar.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.Tsp_Barra_Principal_Tsb_Fechar.Image = Global.MelreLia.My.Resources.Resources.home
        Me.Tsp_Barra_Principal_Tsb_Fechar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.Tsp_Barra_Principal_Tsb_Fechar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tsp_Barra_Principal_Tsb_Fechar.Name = "Tsp_Barra_Principal_Tsb_Fechar"
        Me.Tsp_Barra_Principal_Tsb_Fechar.Size = New System.Drawing.Size(46, 61)
        Me.Tsp_Barra_Principal_Tsb_Fechar.Text = "&Fechar"
        Me.Tsp_Barra_Principal_Tsb_Fechar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'Tsp_Barra_Principal_Tsb_BaixarOS
        '
        Me.Tsp_Barra_Principal_Tsb_BaixarOS.Image = Global.MelreLia.My.Resources.Resources.alicate_rem32x32
        Me.Tsp_Barra_Principal_Tsb_BaixarOS.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.Tsp_Barra_Principal_Tsb_BaixarOS.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tsp_Barra_Principal_Tsb_BaixarOS.Name = "Tsp_Barra_Principal_Tsb_BaixarOS"
        Me.Tsp_Barra_Principal_Tsb_BaixarOS.Size = New System.Drawing.Size(100, 61)
        Me.Tsp_Barra_Principal_Tsb_BaixarOS.Text = "&Baixar O.S. Pagas"
        Me.Tsp_Barra_Principal_Tsb_BaixarOS.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'Tsp_Barra_Principal_Tsb_Imprimir
        '
        Me.Tsp_Barra_Principal_Tsb_Imprimir.Image = Global.MelreLia.My.Resources.Resources.imp
        Me.Tsp_Barra_Principal_Tsb_Imprimir.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.Tsp_Barra_Principal_Tsb_Imprimir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tsp_Barra_Principal_Tsb_Imprimir.Name = "Tsp_Barra_Principal_Tsb_Imprimir"
        Me.Tsp_Barra_Principal_Tsb_Imprimir.Size = New System.Drawing.Size(59, 61)
        Me.Tsp_Barra_Principal_Tsb_Imprimir.Text = "&Imprimir"
        Me.Tsp_Barra_Principal_Tsb_Imprimir.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'Ssp_Barra_Status
        '
        Me.Ssp_Barra_Status.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Ssp_Barra_Status_Tssl_Registros, Me.Ssp_Barra_Status_Tssl_Quantidade, Me.Ssp_Barra_Status_Tssl_Total_Valor, Me.Ssp_Barra_Status_Tssl_Valor})
        Me.Ssp_Barra_Status.Location = New System.Drawing.Point(0, 385)
        Me.Ssp_Barra_Status.Name = "Ssp_Barra_Status"
        Me.Ssp_Barra_Status.Size = New System.Drawing.Size(633, 22)
        Me.Ssp_Barra_Status.TabIndex = 2
        Me.Ssp_Barra_Status.Text = "StatusStrip1"
        '
        'Ssp_Barra_Status_Tssl_Registros
        '
        Me.Ssp_Barra_Status_Tssl_Registros.Name = "Ssp_Barra_Status_Tssl_Registros"
        Me.Ssp_Barra_Status_Tssl_Registros.Size = New System.Drawing.Size(66, 17)
        Me.Ssp_Barra_Status_Tssl_Registros.Text = "Registro(s):"
        '
        'Ssp_Barra_Status_Tssl_Quantidade
        '
        Me.Ssp_Barra_Status_Tssl_Quantidade.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Ssp_Barra_Status_Tssl_Quantidade.Name = "Ssp_Barra_Status_Tssl_Quantidade"
        Me.Ssp_Barra_Status_Tssl_Quantidade.Size = New System.Drawing.Size(14, 17)
        Me.Ssp_Barra_Status_Tssl_Quantidade.Text = "0"
        '
        'Ssp_Barra_Status_Tssl_Total_Valor
        '
        Me.Ssp_Barra_Status_Tssl_Total_Valor.Name = "Ssp_Barra_Status_Tssl_Total_Valor"
        Me.Ssp_Barra_Status_Tssl_Total_Valor.Size = New System.Drawing.Size(65, 17)
        Me.Ssp_Barra_Status_Tssl_Total_Valor.Text = "Total Valor:"
        '
        'Ssp_Barra_Status_Tssl_Valor
        '
        Me.Ssp_Barra_Status_Tssl_Valor.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Ssp_Barra_Status_Tssl_Valor.Name = "Ssp_Barra_Status_Tssl_Valor"
        Me.Ssp_Barra_Status_Tssl_Valor.Size = New System.Drawing.Size(31, 17)
        Me.Ssp_Barra_Status_Tssl_Valor.Text = "0,00"
        '
        'Lvw_Resultado
        '
        Me.Lvw_Resultado.CheckBoxes = True
        Me.Lvw_Resultado.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4, Me.ColumnHeader5, Me.ColumnHeader6, Me.ColumnHeader7, Me.ColumnHeader8, Me.ColumnHeader9, Me.ColumnHeader10, Me.ColumnHeader11, Me.ColumnHeader12, Me.ColumnHeader13, Me.ColumnHeader14, Me.ColumnHeader15, Me.ColumnHeader16})
        Me.Lvw_Resultado.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lvw_Resultado.FullRowSelect = True
        Me.Lvw_Resultado.HideSelection = False
        Me.Lvw_Resultado.Location = New System.Drawing.Point(130, 3)
        Me.Lvw_Resultado.MultiSelect = False
        Me.Lvw_Resultado.Name = "Lvw_Resultado"
        Me.Lvw_Resultado.Size = New System.Drawing.Size(477, 284)
        Me.Lvw_Resultado.TabIndex = 1
        Me.Lvw_Resultado.UseCompatibleStateImageBehavior = False
        Me.Lvw_Resultado.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Cód.UC"
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "ZLC"
        Me.ColumnHeader2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader2.Width = 90
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Nome"
        Me.ColumnHeader3.Width = 250
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "Fatura"
        Me.ColumnHeader4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader4.Width = 94
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "Mês/Ano"
        Me.ColumnHeader5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader5.Width = 85
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = "Vcto."
        Me.ColumnHeader6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader6.Width = 92
        '
        'ColumnHeader7
        '
        Me.ColumnHeader7.Text = "Reaviso"
        Me.ColumnHeader7.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader7.Width = 92
        '
        'ColumnHeader8
        '
        Me.ColumnHeader8.Text = "Prazo"
        Me.ColumnHeader8.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader8.Width = 92
        '
        'ColumnHeader9
        '
        Me.ColumnHeader9.Text = "Ped.Prazo"
        Me.ColumnHeader9.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader9.Width = 92
        '
        'ColumnHeader10
        '
        Me.ColumnHeader10.Text = "Valor"
        Me.ColumnHeader10.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader10.Width = 86
        '
        'ColumnHeader11
        '
        Me.ColumnHeader11.Text = "Dias.V."
        Me.ColumnHeader11.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ColumnHeader12
        '
        Me.ColumnHeader12.Text = "Dias.R."
        Me.ColumnHeader12.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ColumnHeader13
        '
        Me.ColumnHeader13.Text = "Ti"
        Me.ColumnHeader13.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader13.Width = 0
        '
        'ColumnHeader14
        '
        Me.ColumnHeader14.Tag = "number"
        Me.ColumnHeader14.Text = "Rota"
        '
        'ColumnHeader15
        '
        Me.ColumnHeader15.Text = "Pulou Fatura"
        Me.ColumnHeader15.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader15.Width = 130
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.Dtp_Ini)
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Controls.Add(Me.Chk_Filtrar_Data)
        Me.Panel2.Controls.Add(Me.Dtp_Fim)
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Location = New System.Drawing.Point(3, 3)
        Me.Panel2.MaximumSize = New System.Drawing.Size(260, 50)
        Me.Panel2.MinimumSize = New System.Drawing.Size(260, 50)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(260, 50)
        Me.Panel2.TabIndex = 0
        '
        'Dtp_Ini
        '
        Me.Dtp_Ini.Enabled = False
        Me.Dtp_Ini.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Dtp_Ini.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.Dtp_Ini.Location = New System.Drawing.Point(30, 22)
        Me.Dtp_Ini.Name = "Dtp_Ini"
        Me.Dtp_Ini.Size = New System.Drawing.Size(95, 23)
        Me.Dtp_Ini.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(0, 25)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(24, 15)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "De:"
        '
        'Chk_Filtrar_Data
        '
        Me.Chk_Filtrar_Data.AutoSize = True
        Me.Chk_Filtrar_Data.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Chk_Filtrar_Data.Location = New System.Drawing.Point(3, 3)
        Me.Chk_Filtrar_Data.Name = "Chk_Filtrar_Data"
        Me.Chk_Filtrar_Data.Size = New System.Drawing.Size(198, 19)
        Me.Chk_Filtrar_Data.TabIndex = 4
        Me.Chk_Filtrar_Data.Text = "Filtrar por data de Vencimento:"
        Me.Chk_Filtrar_Data.UseVisualStyleBackColor = True
        '
        'Dtp_Fim
        '
        Me.Dtp_Fim.Enabled = False
        Me.Dtp_Fim.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Dtp_Fim.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.Dtp_Fim.Location = New System.Drawing.Point(160, 22)
        Me.Dtp_Fim.Name = "Dtp_Fim"
        Me.Dtp_Fim.Size = New System.Drawing.Size(95, 23)
        Me.Dtp_Fim.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(131, 25)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(23, 15)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "até"
        '
        'Chk_Filtra_Dias
        '
        Me.Chk_Filtra_Dias.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Chk_Filtra_Dias.BackColor = System.Drawing.SystemColors.Control
        Me.Chk_Filtra_Dias.Cursor = System.Windows.Forms.Cursors.Default
        Me.Chk_Filtra_Dias.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Chk_Filtra_Dias.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Chk_Filtra_Dias.Location = New System.Drawing.Point(382, 70)
        Me.Chk_Filtra_Dias.Name = "Chk_Filtra_Dias"
        Me.Chk_Filtra_Dias.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Chk_Filtra_Dias.Size = New System.Drawing.Size(176, 16)
        Me.Chk_Filtra_Dias.TabIndex = 24
        Me.Chk_Filtra_Dias.TabStop = False
        Me.Chk_Filtra_Dias.Text = "Filtrar por dias para corte:"
        Me.Chk_Filtra_Dias.UseVisualStyleBackColor = False
        '
        'Txt_Dias_Corte
        '
        Me.Txt_Dias_Corte.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Txt_Dias_Corte.Enabled = False
        Me.Txt_Dias_Corte.Location = New System.Drawing.Point(564, 67)
        Me.Txt_Dias_Corte.Name = "Txt_Dias_Corte"
        Me.Txt_Dias_Corte.Size = New System.Drawing.Size(63, 23)
        Me.Txt_Dias_Corte.TabIndex = 25
        Me.Txt_Dias_Corte.TabStop = False
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Panel2, 0, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(365, 3)
        Me.TableLayoutPanel1.MaximumSize = New System.Drawing.Size(265, 56)
        Me.TableLayoutPanel1.MinimumSize = New System.Drawing.Size(265, 56)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(265, 56)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.ColumnCount = 2
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel2.Controls.Add(Me.TableLayoutPanel1, 1, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.Tsp_Barra_Principal, 0, 0)
        Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel2.MaximumSize = New System.Drawing.Size(0, 64)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 1
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(633, 64)
        Me.TableLayoutPanel2.TabIndex = 26
        '
        'TableLayoutPanel3
        '
        Me.TableLayoutPanel3.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel3.ColumnCount = 2
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel3.Controls.Add(Me.Lvw_Resultado, 1, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.lstRotas, 0, 0)
        Me.TableLayoutPanel3.Location = New System.Drawing.Point(14, 92)
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        Me.TableLayoutPanel3.RowCount = 1
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel3.Size = New System.Drawing.Size(610, 290)
        Me.TableLayoutPanel3.TabIndex = 29
        '
        'lstRotas
        '
        Me.lstRotas.CheckBoxes = True
        Me.lstRotas.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colRota})
        Me.lstRotas.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstRotas.FullRowSelect = True
        Me.lstRotas.HideSelection = False
        Me.lstRotas.Location = New System.Drawing.Point(3, 3)
        Me.lstRotas.MultiSelect = False
        Me.lstRotas.Name = "lstRotas"
        Me.lstRotas.Size = New System.Drawing.Size(121, 284)
        Me.lstRotas.TabIndex = 2
        Me.lstRotas.UseCompatibleStateImageBehavior = False
        Me.lstRotas.View = System.Windows.Forms.View.Details
        '
        'colRota
        '
        Me.colRota.Text = "Rota"
        '
        'Chk_Marca_Desmarca
        '
        Me.Chk_Marca_Desmarca.BackColor = System.Drawing.SystemColors.Control
        Me.Chk_Marca_Desmarca.Checked = True
        Me.Chk_Marca_Desmarca.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Chk_Marca_Desmarca.Cursor = System.Windows.Forms.Cursors.Default
        Me.Chk_Marca_Desmarca.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Chk_Marca_Desmarca.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Chk_Marca_Desmarca.Location = New System.Drawing.Point(12, 70)
        Me.Chk_Marca_Desmarca.Name = "Chk_Marca_Desmarca"
        Me.Chk_Marca_Desmarca.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Chk_Marca_Desmarca.Size = New System.Drawing.Size(202, 16)
        Me.Chk_Marca_Desmarca.TabIndex = 23
        Me.Chk_Marca_Desmarca.Text = "Marcar/Desmarcar Todos"
        Me.Chk_Marca_Desmarca.UseVisualStyleBackColor = False
        Me.Chk_Marca_Desmarca.Visible = False
        '
        'ColumnHeader16
        '
        Me.ColumnHeader16.Text = "Sorteio Aneel"
        Me.ColumnHeader16.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader16.Width = 130
        '
        'frmSuspencaoAutomatica
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(633, 407)
        Me.Controls.Add(Me.TableLayoutPanel3)
        Me.Controls.Add(Me.TableLayoutPanel2)
        Me.Controls.Add(Me.Txt_Dias_Corte)
        Me.Controls.Add(Me.Chk_Filtra_Dias)
        Me.Controls.Add(Me.Chk_Marca_Desmarca)
        Me.Controls.Add(Me.Ssp_Barra_Status)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.KeyPreview = True
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(593, 446)
        Me.Name = "frmSuspencaoAutomatica"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Suspensão Automática com Reaviso Vencido"
        Me.Tsp_Barra_Principal.ResumeLayout(False)
        Me.Tsp_Barra_Principal.PerformLayout()
        Me.Ssp_Barra_Status.ResumeLayout(False)
        Me.Ssp_Barra_Status.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel3.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Tsp_Barra_Principal As System.Windows.Forms.ToolStrip
    Friend WithEvents Tsp_Barra_Principal_Tsb_Pesquisar As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tsp_Barra_Principal_Tsb_GerarOS As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tsp_Barra_Principal_Tss_Separator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Tsp_Barra_Principal_Tsb_Fechar As System.Windows.Forms.ToolStripButton
    Friend WithEvents Ssp_Barra_Status As System.Windows.Forms.StatusStrip
    Friend WithEvents Ssp_Barra_Status_Tssl_Registros As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents Ssp_Barra_Status_Tssl_Quantidade As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents Lvw_Resultado As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader6 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader7 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader8 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader9 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader10 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader11 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader12 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader13 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Dtp_Fim As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Dtp_Ini As System.Windows.Forms.DateTimePicker
    Friend WithEvents Chk_Filtrar_Data As System.Windows.Forms.CheckBox
    Friend WithEvents Tsp_Barra_Principal_Tsb_BaixarOS As System.Windows.Forms.ToolStripButton
    Friend WithEvents Ssp_Barra_Status_Tssl_Total_Valor As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents Ssp_Barra_Status_Tssl_Valor As System.Windows.Forms.ToolStripStatusLabel
    Public WithEvents Chk_Filtra_Dias As System.Windows.Forms.CheckBox
    Friend WithEvents Txt_Dias_Corte As System.Windows.Forms.TextBox
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel3 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents lstRotas As System.Windows.Forms.ListView
    Friend WithEvents colRota As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader14 As System.Windows.Forms.ColumnHeader
    Public WithEvents Chk_Marca_Desmarca As System.Windows.Forms.CheckBox
    Friend WithEvents Tsp_Barra_Principal_Tsb_Imprimir As System.Windows.Forms.ToolStripButton
    Friend WithEvents ColumnHeader15 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader16 As System.Windows.Forms.ColumnHeader
End Class

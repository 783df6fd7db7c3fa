Imports GemBox.Spreadsheet

Partial Public Class frmGeraIndicadoresGerenciais
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Replaced by each Processar run; Salvar and Exportar read whatever the last run left. It
    ''' starts empty, so an export before any run stops at the row-count check.
    ''' </summary>
    Private dtbTabela              As New DataTable
    Private dtwRegistros           As DataRow
    Private dtsDados               As New DataSet
    Private iexcArquivo            As ExcelFile = New ExcelFile
    ''' <summary>
    ''' Set only when the folder dialog returns OK. It is shared by the CSV export and the XML save,
    ''' so the last folder chosen is reused as the target until a new one is picked.
    ''' </summary>
    Private istrCaminhoCsv         As String = ""
    ''' <summary>
    ''' Rebuilt by NomeArquivo just before each file is written, with the extension of that output.
    ''' </summary>
    Private istrNomeArquivo        As String = ""

    ''' <summary>
    ''' Every control field stays Nothing until InitializeComponent runs, so nothing may touch a
    ''' control before this call.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Descartar substituições de formulário para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally makes sure the base form is disposed even if disposing the component list
        ' throws.
        Try
            ' InitializeComponent never assigns components, so this check is what stops Dispose
            ' from failing on Nothing.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmGeraIndicadoresGerenciais))
        Me.tspMenuSuperior = New System.Windows.Forms.ToolStrip()
        Me.tsbSalvar = New System.Windows.Forms.ToolStripButton()
        Me.tssSeparador = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbProcessar = New System.Windows.Forms.ToolStripButton()
        Me.tsbExportar = New System.Windows.Forms.ToolStripButton()
        Me.tsbPesquisar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbFechar = New System.Windows.Forms.ToolStripButton()
        Me.pnlAux2 = New System.Windows.Forms.Panel()
        Me.dgwTabelaColunas = New System.Windows.Forms.DataGridView()
        Me.pnlAux1 = New System.Windows.Forms.Panel()
        Me.gbxParametros = New System.Windows.Forms.GroupBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cmbMunicipio = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cmbTDist = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.dtpDataFinal = New System.Windows.Forms.DateTimePicker()
        Me.dtpDataInicial = New System.Windows.Forms.DateTimePicker()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.pnlAux3 = New System.Windows.Forms.Panel()
        Me.txtStatus = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblAux = New System.Windows.Forms.Label()
        Me.txtAte = New System.Windows.Forms.TextBox()
        Me.txtDe = New System.Windows.Forms.TextBox()
        Me.sfd = New System.Windows.Forms.FolderBrowserDialog()
        Me.Gbx_Tipos = New System.Windows.Forms.GroupBox()
        Me.Rbt_Tom_Sub = New System.Windows.Forms.RadioButton()
        Me.Rbt_Indger = New System.Windows.Forms.RadioButton()
        Me.tspMenuSuperior.SuspendLayout()
        Me.pnlAux2.SuspendLayout()
        CType(Me.dgwTabelaColunas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlAux1.SuspendLayout()
        Me.gbxParametros.SuspendLayout()
        Me.pnlAux3.SuspendLayout()
        Me.Gbx_Tipos.SuspendLayout()
        Me.SuspendLayout()
        '
        'tspMenuSuperior
        '
        Me.tspMenuSuperior.BackColor = System.Drawing.Color.Transparent
        Me.tspMenuSuperior.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.tspMenuSuperior.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbSalvar, Me.tssSeparador, Me.tsbProcessar, Me.tsbExportar, Me.tsbPesquisar, Me.ToolStripSeparator1, Me.tsbFechar})
        Me.tspMenuSuperior.Location = New System.Drawing.Point(0, 0)
        Me.tspMenuSuperior.Name = "tspMenuSuperior"
        Me.tspMenuSuperior.Padding = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.tspMenuSuperior.Size = New System.Drawing.Size(794, 54)
        Me.tspMenuSuperior.TabIndex = 0
        Me.tspMenuSuperior.Text = "Menu Superior"
        '
        'tsbSalvar
        '
        Me.tsbSalvar.Image = My.Resources.Resources.accept
        Me.tsbSalvar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbSalvar.Name = "tsbSalvar"
        Me.tsbSalvar.Size = New System.Drawing.Size(42, 51)
        Me.tsbSalvar.Text = "&Salvar"
        Me.tsbSalvar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.tsbSalvar.Visible = False
        '
        'tssSeparador
        '
        Me.tssSeparador.Name = "tssSeparador"
        Me.tssSeparador.Size = New System.Drawing.Size(6, 54)
        Me.tssSeparador.Visible = False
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
        'tsbExportar
        '
        Me.tsbExportar.Image = CType(resources.GetObject("tsbExportar.Image"), System.Drawing.Image)
        Me.tsbExportar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbExportar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbExportar.Name = "tsbExportar"
        Me.tsbExportar.Size = New System.Drawing.Size(55, 51)
        Me.tsbExportar.Text = "&Exportar"
        Me.tsbExportar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'tsbPesquisar
        '
        Me.tsbPesquisar.Enabled = False
        Me.tsbPesquisar.Image = My.Resources.Resources.search
        Me.tsbPesquisar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbPesquisar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbPesquisar.Name = "tsbPesquisar"
        Me.tsbPesquisar.Size = New System.Drawing.Size(61, 51)
        Me.tsbPesquisar.Text = "&Pesquisar"
        Me.tsbPesquisar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.tsbPesquisar.Visible = False
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 54)
        '
        'tsbFechar
        '
        Me.tsbFechar.Image = My.Resources.Resources.home
        Me.tsbFechar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbFechar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbFechar.Name = "tsbFechar"
        Me.tsbFechar.Size = New System.Drawing.Size(46, 51)
        Me.tsbFechar.Text = "&Fechar"
        Me.tsbFechar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'pnlAux2
        '
        Me.pnlAux2.Controls.Add(Me.dgwTabelaColunas)
        Me.pnlAux2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlAux2.Location = New System.Drawing.Point(0, 117)
        Me.pnlAux2.Name = "pnlAux2"
        Me.pnlAux2.Size = New System.Drawing.Size(794, 422)
        Me.pnlAux2.TabIndex = 3
        '
        'dgwTabelaColunas
        '
        Me.dgwTabelaColunas.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgwTabelaColunas.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgwTabelaColunas.Location = New System.Drawing.Point(0, 0)
        Me.dgwTabelaColunas.Name = "dgwTabelaColunas"
        Me.dgwTabelaColunas.Size = New System.Drawing.Size(794, 422)
        Me.dgwTabelaColunas.TabIndex = 1
        '
        'pnlAux1
        '
        Me.pnlAux1.Controls.Add(Me.gbxParametros)
        Me.pnlAux1.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlAux1.Location = New System.Drawing.Point(0, 54)
        Me.pnlAux1.Name = "pnlAux1"
        Me.pnlAux1.Size = New System.Drawing.Size(794, 63)
        Me.pnlAux1.TabIndex = 2
        '
        'gbxParametros
        '
        Me.gbxParametros.Controls.Add(Me.Label5)
        Me.gbxParametros.Controls.Add(Me.cmbMunicipio)
        Me.gbxParametros.Controls.Add(Me.Label3)
        Me.gbxParametros.Controls.Add(Me.cmbTDist)
        Me.gbxParametros.Controls.Add(Me.Label1)
        Me.gbxParametros.Controls.Add(Me.dtpDataFinal)
        Me.gbxParametros.Controls.Add(Me.dtpDataInicial)
        Me.gbxParametros.Controls.Add(Me.Label4)
        Me.gbxParametros.Location = New System.Drawing.Point(9, 3)
        Me.gbxParametros.Name = "gbxParametros"
        Me.gbxParametros.Size = New System.Drawing.Size(781, 53)
        Me.gbxParametros.TabIndex = 0
        Me.gbxParametros.TabStop = False
        Me.gbxParametros.Text = "Parâmetros"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(6, 23)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(64, 15)
        Me.Label5.TabIndex = 1
        Me.Label5.Text = "Municipio:"
        '
        'cmbMunicipio
        '
        Me.cmbMunicipio.FormattingEnabled = True
        Me.cmbMunicipio.Location = New System.Drawing.Point(76, 21)
        Me.cmbMunicipio.Name = "cmbMunicipio"
        Me.cmbMunicipio.Size = New System.Drawing.Size(315, 21)
        Me.cmbMunicipio.TabIndex = 2
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(397, 25)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(33, 15)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "Dist.:"
        '
        'cmbTDist
        '
        Me.cmbTDist.FormattingEnabled = True
        Me.cmbTDist.Location = New System.Drawing.Point(430, 22)
        Me.cmbTDist.Name = "cmbTDist"
        Me.cmbTDist.Size = New System.Drawing.Size(121, 21)
        Me.cmbTDist.TabIndex = 4
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(684, 25)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(13, 15)
        Me.Label1.TabIndex = 7
        Me.Label1.Text = "a"
        '
        'dtpDataFinal
        '
        Me.dtpDataFinal.CustomFormat = "MM/yyyy"
        Me.dtpDataFinal.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpDataFinal.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpDataFinal.Location = New System.Drawing.Point(697, 21)
        Me.dtpDataFinal.Name = "dtpDataFinal"
        Me.dtpDataFinal.ShowUpDown = True
        Me.dtpDataFinal.Size = New System.Drawing.Size(76, 23)
        Me.dtpDataFinal.TabIndex = 8
        '
        'dtpDataInicial
        '
        Me.dtpDataInicial.CustomFormat = "MM/yyyy"
        Me.dtpDataInicial.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpDataInicial.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpDataInicial.Location = New System.Drawing.Point(608, 21)
        Me.dtpDataInicial.Name = "dtpDataInicial"
        Me.dtpDataInicial.ShowUpDown = True
        Me.dtpDataInicial.Size = New System.Drawing.Size(76, 23)
        Me.dtpDataInicial.TabIndex = 6
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(557, 25)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(51, 15)
        Me.Label4.TabIndex = 5
        Me.Label4.Text = "Período:"
        '
        'pnlAux3
        '
        Me.pnlAux3.Controls.Add(Me.txtStatus)
        Me.pnlAux3.Controls.Add(Me.Label2)
        Me.pnlAux3.Controls.Add(Me.lblAux)
        Me.pnlAux3.Controls.Add(Me.txtAte)
        Me.pnlAux3.Controls.Add(Me.txtDe)
        Me.pnlAux3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlAux3.Location = New System.Drawing.Point(0, 539)
        Me.pnlAux3.Name = "pnlAux3"
        Me.pnlAux3.Size = New System.Drawing.Size(794, 33)
        Me.pnlAux3.TabIndex = 70
        '
        'txtStatus
        '
        Me.txtStatus.Location = New System.Drawing.Point(4, 6)
        Me.txtStatus.Name = "txtStatus"
        Me.txtStatus.ReadOnly = True
        Me.txtStatus.Size = New System.Drawing.Size(609, 22)
        Me.txtStatus.TabIndex = 74
        Me.txtStatus.TabStop = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(709, 11)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(27, 13)
        Me.Label2.TabIndex = 73
        Me.Label2.Text = "Até:"
        '
        'lblAux
        '
        Me.lblAux.AutoSize = True
        Me.lblAux.Location = New System.Drawing.Point(618, 11)
        Me.lblAux.Name = "lblAux"
        Me.lblAux.Size = New System.Drawing.Size(24, 13)
        Me.lblAux.TabIndex = 72
        Me.lblAux.Text = "De:"
        '
        'txtAte
        '
        Me.txtAte.Location = New System.Drawing.Point(739, 6)
        Me.txtAte.Name = "txtAte"
        Me.txtAte.ReadOnly = True
        Me.txtAte.Size = New System.Drawing.Size(51, 22)
        Me.txtAte.TabIndex = 71
        Me.txtAte.TabStop = False
        Me.txtAte.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtDe
        '
        Me.txtDe.Location = New System.Drawing.Point(648, 6)
        Me.txtDe.Name = "txtDe"
        Me.txtDe.ReadOnly = True
        Me.txtDe.Size = New System.Drawing.Size(51, 22)
        Me.txtDe.TabIndex = 70
        Me.txtDe.TabStop = False
        Me.txtDe.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'sfd
        '
        Me.sfd.Description = "Informe o caminho de exportação"
        '
        'Gbx_Tipos
        '
        Me.Gbx_Tipos.Controls.Add(Me.Rbt_Tom_Sub)
        Me.Gbx_Tipos.Controls.Add(Me.Rbt_Indger)
        Me.Gbx_Tipos.Location = New System.Drawing.Point(376, 2)
        Me.Gbx_Tipos.Name = "Gbx_Tipos"
        Me.Gbx_Tipos.Size = New System.Drawing.Size(212, 45)
        Me.Gbx_Tipos.TabIndex = 71
        Me.Gbx_Tipos.TabStop = False
        '
        'Rbt_Tom_Sub
        '
        Me.Rbt_Tom_Sub.AutoSize = True
        Me.Rbt_Tom_Sub.Checked = True
        Me.Rbt_Tom_Sub.Location = New System.Drawing.Point(87, 18)
        Me.Rbt_Tom_Sub.Name = "Rbt_Tom_Sub"
        Me.Rbt_Tom_Sub.Size = New System.Drawing.Size(113, 17)
        Me.Rbt_Tom_Sub.TabIndex = 1
        Me.Rbt_Tom_Sub.TabStop = True
        Me.Rbt_Tom_Sub.Text = "Tomada Subsídio"
        Me.Rbt_Tom_Sub.UseVisualStyleBackColor = True
        '
        'Rbt_Indger
        '
        Me.Rbt_Indger.AutoSize = True
        Me.Rbt_Indger.Location = New System.Drawing.Point(22, 18)
        Me.Rbt_Indger.Name = "Rbt_Indger"
        Me.Rbt_Indger.Size = New System.Drawing.Size(59, 17)
        Me.Rbt_Indger.TabIndex = 0
        Me.Rbt_Indger.Text = "Indger"
        Me.Rbt_Indger.UseVisualStyleBackColor = True
        '
        'frmGeraIndicadoresGerenciais
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(794, 572)
        Me.Controls.Add(Me.Gbx_Tipos)
        Me.Controls.Add(Me.pnlAux2)
        Me.Controls.Add(Me.pnlAux1)
        Me.Controls.Add(Me.tspMenuSuperior)
        Me.Controls.Add(Me.pnlAux3)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmGeraIndicadoresGerenciais"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Gera Indicadores Gerenciais"
        Me.tspMenuSuperior.ResumeLayout(False)
        Me.tspMenuSuperior.PerformLayout()
        Me.pnlAux2.ResumeLayout(False)
        CType(Me.dgwTabelaColunas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlAux1.ResumeLayout(False)
        Me.gbxParametros.ResumeLayout(False)
        Me.gbxParametros.PerformLayout()
        Me.pnlAux3.ResumeLayout(False)
        Me.pnlAux3.PerformLayout()
        Me.Gbx_Tipos.ResumeLayout(False)
        Me.Gbx_Tipos.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents tspMenuSuperior As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbSalvar As System.Windows.Forms.ToolStripButton
    Friend WithEvents tssSeparador As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbFechar As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbProcessar As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbExportar As System.Windows.Forms.ToolStripButton
    ''' <summary>
    ''' This button starts both hidden and disabled, so showing it also needs Enabled set.
    ''' </summary>
    Friend WithEvents tsbPesquisar As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents pnlAux2 As System.Windows.Forms.Panel
    Friend WithEvents dgwTabelaColunas As System.Windows.Forms.DataGridView
    Friend WithEvents pnlAux1 As System.Windows.Forms.Panel
    Friend WithEvents gbxParametros As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    ''' <summary>
    ''' Both pickers show only month and year, but their Value still carries a full date with day
    ''' and time.
    ''' </summary>
    Friend WithEvents dtpDataFinal As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpDataInicial As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label4 As System.Windows.Forms.Label
    ''' <summary>
    ''' The item order added in Load (Todas, Urbana, Rural) must match the Choose mapping in
    ''' tsbProcessar_Click, which turns index 0, 1, 2 into "", "U", "R".
    ''' </summary>
    Friend WithEvents cmbTDist As System.Windows.Forms.ComboBox
    Friend WithEvents pnlAux3 As System.Windows.Forms.Panel
    Friend WithEvents txtStatus As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblAux As System.Windows.Forms.Label
    Friend WithEvents txtAte As System.Windows.Forms.TextBox
    Friend WithEvents txtDe As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cmbMunicipio As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    ''' <summary>
    ''' Despite the name, this is a folder picker. Its SelectedPath is the target folder for both
    ''' the CSV and the XML outputs.
    ''' </summary>
    Friend WithEvents sfd As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents Gbx_Tipos As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' Starting checked means one of the two report types is always selected.
    ''' </summary>
    Friend WithEvents Rbt_Tom_Sub As System.Windows.Forms.RadioButton
    Friend WithEvents Rbt_Indger As System.Windows.Forms.RadioButton

#Region " Eventos "

    Private Sub frmGeraIndicadoresGerenciais_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The default period comes from the database server's clock, not the local machine's.
        Dim dtServidor As Date = Modulos.classPrincipal.GetDataHoraMySQL
        Dim rstCidades As ADODB.Recordset = Modulos.classMySQL.ExecutarParametros("SELECT DISTINCT `cidade` FROM `uc` WHERE IFNULL(`cidade`, '') <> '' ORDER BY `cidade`")

        cmbMunicipio.Items.Add("Todos")
        Do While Not rstCidades.EOF
            cmbMunicipio.Items.Add(rstCidades.Fields("cidade").Value.ToString)
            rstCidades.MoveNext()
        Loop
        cmbMunicipio.SelectedIndex = 0
        cmbTDist.Items.AddRange(New Object() {"Todas", "Urbana", "Rural"})
        cmbTDist.SelectedIndex = 0
        ' The day and time are dropped: any server time in month M becomes day 1 of month M at
        ' midnight. Both pickers start on that month, giving a one-month default period.
        dtpDataInicial.Value = DateSerial(dtServidor.Year, dtServidor.Month, 1)
        dtpDataFinal.Value = dtpDataInicial.Value
    End Sub

    Private Sub frmGeraIndicadoresGerenciais_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        dtsDados.Dispose()
        dtbTabela.Dispose()
    End Sub

    Private Sub tsbFechar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbFechar.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Totals, month by month, the service orders concluded in the period (by municipality and urban or
    ''' rural area): per commercial classification the quantity, the mean time in days and how many
    ''' passed their deadline.
    ''' </summary>
    Private Sub tsbProcessar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbProcessar.Click
        Dim dtmInicio As Date = DateSerial(dtpDataInicial.Value.Year, dtpDataInicial.Value.Month, 1)
        ' DateSerial rolls month 13 over into January of the next year. The end is therefore the
        ' exclusive first day of the month after the final one, which makes the whole final month
        ' count.
        Dim dtmFim As Date = DateSerial(dtpDataFinal.Value.Year, dtpDataFinal.Value.Month + 1, 1)
        Dim strCidade As String = If(cmbMunicipio.SelectedIndex > 0, cmbMunicipio.Text, "")
        Dim strTi As String = Choose(cmbTDist.SelectedIndex + 1, "", "U", "R")

        ' Because the end is exclusive, the same month in both pickers still passes and covers
        ' that one month. Only a start month later than the final month is rejected.
        If dtmInicio >= dtmFim Then
            MsgBox("O período inicial não pode ser maior do que o final!", MsgBoxStyle.Exclamation)
            dtpDataInicial.Select()
            Exit Sub
        End If

        txtStatus.Text = "Processando..."
        ' The parameters bind by position, so city and distribution type are each passed twice to
        ' fill the (? = '' OR column = ?) pairs. Grouping and sorting use %Y%m, so months come out
        ' in time order across years, while mes_ano holds MM/yyyy text. prazo_medio is the average
        ' of elapsed hours divided by 24. When data is NULL, the start falls back to
        ' data_conclusao, giving 0 hours. fora_prazo counts orders whose prazo is positive and
        ' whose hours exceed prazo*24: with prazo 2, 50 hours counts as late but 48 does not.
        dtbTabela = Modulos.classPrincipal.Convert_Record_Set_To_DataTable(Modulos.classMySQL.ExecutarParametros(
            "SELECT DATE_FORMAT(`os`.`data_conclusao`, '%m/%Y') AS `mes_ano`, `os`.`id_class_comercial` AS `classificacao`, MAX(IFNULL(`os`.`descr_class_comercial`, '')) AS `descricao`, COUNT(*) AS `quantidade`, " &
            "ROUND(AVG(TIMESTAMPDIFF(HOUR, IFNULL(`os`.`data`, `os`.`data_conclusao`), `os`.`data_conclusao`)) / 24, 2) AS `prazo_medio`, " &
            "SUM(`os`.`prazo` > 0 AND TIMESTAMPDIFF(HOUR, IFNULL(`os`.`data`, `os`.`data_conclusao`), `os`.`data_conclusao`) > `os`.`prazo` * 24) AS `fora_prazo` " &
            "FROM `os` LEFT JOIN `uc` ON `uc`.`id` = `os`.`id_uc` " &
            "WHERE `os`.`data_conclusao` >= ? AND `os`.`data_conclusao` < ? AND `os`.`data_cancelamento` IS NULL AND (? = '' OR `uc`.`cidade` = ?) AND (? = '' OR `os`.`ti` = ?) " &
            "GROUP BY DATE_FORMAT(`os`.`data_conclusao`, '%Y%m'), `mes_ano`, `os`.`id_class_comercial` ORDER BY DATE_FORMAT(`os`.`data_conclusao`, '%Y%m'), `os`.`id_class_comercial`",
            Format(dtmInicio, "yyyy-MM-dd"), Format(dtmFim, "yyyy-MM-dd"), strCidade, strCidade, strTi, strTi))
        dgwTabelaColunas.DataSource = dtbTabela
        txtDe.Text = Format(dtmInicio, "MM/yyyy")
        ' Stepping back one month from the exclusive end shows the last month actually included.
        txtAte.Text = Format(dtmFim.AddMonths(-1), "MM/yyyy")
        txtStatus.Text = dtbTabela.Rows.Count & " indicador(es) processado(s)."
        ' Salvar is shown only when rows exist, and that visibility is what keeps the XML save
        ' from running on an empty table.
        tsbSalvar.Visible = dtbTabela.Rows.Count > 0
        tssSeparador.Visible = tsbSalvar.Visible
        If dtbTabela.Rows.Count = 0 Then MsgBox("Nenhuma ordem de serviço concluída no período.", MsgBoxStyle.Information)
    End Sub

    ''' <summary>Writes the processed indicators as the regulator's TIQ XML (indicador per row).</summary>
    Private Sub tsbSalvar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbSalvar.Click
        Dim lstIndicadores As New List(Of indicador)
        ' Cancelling the folder dialog writes nothing.
        If Not EscolhePasta() Then Exit Sub
        For Each drwIndicador As DataRow In dtbTabela.Rows
            ' mes_ano is MM/yyyy, so its first two characters are the month and its last four the
            ' year. Only classificacao and quantidade are carried over; prazo_medio and fora_prazo
            ' are not written to the XML.
            lstIndicadores.Add(New indicador With {.codigo_conjunto = " ", .codigo_UC = "", .sigla_indice = drwIndicador("classificacao").ToString, .valor_indicador = drwIndicador("quantidade").ToString,
                                                   .periodo_competencia = Strings.Left(drwIndicador("mes_ano").ToString, 2), .ano_competencia = Strings.Right(drwIndicador("mes_ano").ToString, 4)})
        Next
        ' The name comes from the current picker values, not the processed range. If the pickers
        ' change after processing, the name changes but the data does not.
        istrNomeArquivo = NomeArquivo() & ".xml"
        ' The helper form is never shown; it is created only for its XML method, and Using
        ' disposes it right after.
        Using frmXml As New FrmCalculoDRP_DRC
            frmXml.GeraArquivoXMLDRP(lstIndicadores, IO.Path.Combine(istrCaminhoCsv, istrNomeArquivo), "S01")
        End Using
        MsgBox("Arquivo XML gerado com sucesso!", MsgBoxStyle.Information)
    End Sub

    Private Sub tsbExportar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbExportar.Click
        If dtbTabela.Rows.Count = 0 Then
            MsgBox("Sem dados para exportar, clique em processar!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        If Not EscolhePasta() Then Exit Sub
        ' A fresh workbook for each export means "Plan1" is added to an empty file rather than
        ' next to the sheet from an earlier export.
        iexcArquivo = New ExcelFile
        iexcArquivo.Worksheets.Add("Plan1")
        ' Row 0 holds the column names (the query aliases), so data row n goes to sheet row n+1.
        For intColuna As Integer = 0 To dtbTabela.Columns.Count - 1
            iexcArquivo.Worksheets("Plan1").Cells(0, intColuna).Value = dtbTabela.Columns(intColuna).ColumnName
            For intLinha As Integer = 0 To dtbTabela.Rows.Count - 1
                iexcArquivo.Worksheets("Plan1").Cells(intLinha + 1, intColuna).Value = dtbTabela.Rows(intLinha)(intColuna).ToString
            Next
        Next
        istrNomeArquivo = NomeArquivo() & ".csv"
        ' Every cell was written as text through ToString. The semicolon delimiter stops a comma
        ' inside a value, such as a decimal separator, from splitting the field.
        iexcArquivo.SaveCsv(IO.Path.Combine(istrCaminhoCsv, istrNomeArquivo), CsvType.SemicolonDelimited)
        MsgBox("Arquivo CSV gerado com sucesso!", MsgBoxStyle.Information)
    End Sub

    Private Function EscolhePasta() As Boolean
        ' On cancel, the previous folder in istrCaminhoCsv is kept untouched.
        If sfd.ShowDialog(Me) <> System.Windows.Forms.DialogResult.OK Then Return False
        istrCaminhoCsv = sfd.SelectedPath
        Return True
    End Function

    Private Function NomeArquivo() As String
        ' The pattern is PREFIX_yyyyMM_yyyyMM, with INDGER_ when Indger is checked and
        ' TOMADA_SUBSIDIO_ otherwise. Since one radio button always starts checked, the prefix
        ' never ends up empty.
        Return If(Rbt_Indger.Checked, "INDGER_", "TOMADA_SUBSIDIO_") & Format(dtpDataInicial.Value, "yyyyMM") & "_" & Format(dtpDataFinal.Value, "yyyyMM")
    End Function

#End Region

End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmOrdemServicoAgenda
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
    'Ele pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmOrdemServicoAgenda))
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.btSalvar = New System.Windows.Forms.ToolStripButton()
        Me.btExcluir = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btPesquisar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.btFechar = New System.Windows.Forms.ToolStripButton()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.txtDataVencto = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtHistorico = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtPrazo = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtTI = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtDescricaoVar = New System.Windows.Forms.TextBox()
        Me.txtCodigoVar = New System.Windows.Forms.TextBox()
        Me.lblVar = New System.Windows.Forms.Label()
        Me.txtMotivo = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtNomeSolicitante = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtDescrCodComercial = New System.Windows.Forms.TextBox()
        Me.txtCodigoComercial = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtDataSolicitacao = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtSubCodigo = New System.Windows.Forms.TextBox()
        Me.txtCodigo = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.TabControl2 = New System.Windows.Forms.TabControl()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.tvEquipe = New System.Windows.Forms.TreeView()
        Me.imgList = New System.Windows.Forms.ImageList(Me.components)
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtCodigoEquipe = New System.Windows.Forms.TextBox()
        Me.btPesqEquipe = New System.Windows.Forms.Button()
        Me.btLimparEquipe = New System.Windows.Forms.Button()
        Me.txtDescrEquipe = New System.Windows.Forms.TextBox()
        Me.btAddEquipe = New System.Windows.Forms.Button()
        Me.btDelEquipe = New System.Windows.Forms.Button()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.lvColaborador = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Label11 = New System.Windows.Forms.Label()
        Me.btDelColaborador = New System.Windows.Forms.Button()
        Me.txtCodigoColaborador = New System.Windows.Forms.TextBox()
        Me.btAddColaborador = New System.Windows.Forms.Button()
        Me.btPesqColaborador = New System.Windows.Forms.Button()
        Me.txtNomeColaborador = New System.Windows.Forms.TextBox()
        Me.btLimparColaborador = New System.Windows.Forms.Button()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.btDelNotaServico = New System.Windows.Forms.Button()
        Me.btAddNotaServico = New System.Windows.Forms.Button()
        Me.txtNotaServico = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.lvNotasServico = New System.Windows.Forms.ListView()
        Me.ColumnHeaderNota1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeaderNota2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeaderNota3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeaderNota4 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.lvHistorico = New System.Windows.Forms.ListView()
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader5 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.txtIndicativo = New System.Windows.Forms.TextBox()
        Me.lvVeiculos = New System.Windows.Forms.ListView()
        Me.ColumnHeader6 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader7 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader8 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader9 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Label14 = New System.Windows.Forms.Label()
        Me.btDelVeiculo = New System.Windows.Forms.Button()
        Me.txtCodigoVeiculo = New System.Windows.Forms.TextBox()
        Me.btAddVeiculo = New System.Windows.Forms.Button()
        Me.btPesqVeiculo = New System.Windows.Forms.Button()
        Me.txtDescricaoVeiculo = New System.Windows.Forms.TextBox()
        Me.btLimparVeiculo = New System.Windows.Forms.Button()
        Me.txtTempo = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.dtpData = New System.Windows.Forms.DateTimePicker()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtCodigoPrincipal = New System.Windows.Forms.TextBox()
        Me.ToolStrip1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.TabControl2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btSalvar, Me.btExcluir, Me.ToolStripSeparator1, Me.btPesquisar, Me.ToolStripSeparator2, Me.btFechar})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(894, 54)
        Me.ToolStrip1.TabIndex = 3
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'btSalvar
        '
        Me.btSalvar.Image = My.Resources.Resources.accept
        Me.btSalvar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btSalvar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btSalvar.Name = "btSalvar"
        Me.btSalvar.Size = New System.Drawing.Size(42, 51)
        Me.btSalvar.Text = "&Salvar"
        Me.btSalvar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'btExcluir
        '
        Me.btExcluir.Image = My.Resources.Resources.remove
        Me.btExcluir.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btExcluir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btExcluir.Name = "btExcluir"
        Me.btExcluir.Size = New System.Drawing.Size(45, 51)
        Me.btExcluir.Text = "&Excluir"
        Me.btExcluir.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 54)
        '
        'btPesquisar
        '
        Me.btPesquisar.Image = My.Resources.Resources.search
        Me.btPesquisar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btPesquisar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btPesquisar.Name = "btPesquisar"
        Me.btPesquisar.Size = New System.Drawing.Size(61, 51)
        Me.btPesquisar.Text = "&Pesquisar"
        Me.btPesquisar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 54)
        '
        'btFechar
        '
        Me.btFechar.Image = My.Resources.Resources.home
        Me.btFechar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btFechar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btFechar.Name = "btFechar"
        Me.btFechar.Size = New System.Drawing.Size(46, 51)
        Me.btFechar.Text = "&Fechar"
        Me.btFechar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtDataVencto)
        Me.GroupBox1.Controls.Add(Me.Label13)
        Me.GroupBox1.Controls.Add(Me.txtHistorico)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.txtPrazo)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.txtTI)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.txtDescricaoVar)
        Me.GroupBox1.Controls.Add(Me.txtCodigoVar)
        Me.GroupBox1.Controls.Add(Me.lblVar)
        Me.GroupBox1.Controls.Add(Me.txtMotivo)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.txtNomeSolicitante)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.txtDescrCodComercial)
        Me.GroupBox1.Controls.Add(Me.txtCodigoComercial)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.txtDataSolicitacao)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.txtSubCodigo)
        Me.GroupBox1.Controls.Add(Me.txtCodigo)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(12, 57)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(870, 138)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Dados da Ordem de Serviço"
        '
        'txtDataVencto
        '
        Me.txtDataVencto.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDataVencto.Location = New System.Drawing.Point(779, 109)
        Me.txtDataVencto.Name = "txtDataVencto"
        Me.txtDataVencto.ReadOnly = True
        Me.txtDataVencto.Size = New System.Drawing.Size(85, 23)
        Me.txtDataVencto.TabIndex = 22
        Me.txtDataVencto.TabStop = False
        Me.txtDataVencto.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(699, 112)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(74, 15)
        Me.Label13.TabIndex = 21
        Me.Label13.Text = "Data Vencto:"
        '
        'txtHistorico
        '
        Me.txtHistorico.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHistorico.Location = New System.Drawing.Point(80, 109)
        Me.txtHistorico.Name = "txtHistorico"
        Me.txtHistorico.ReadOnly = True
        Me.txtHistorico.Size = New System.Drawing.Size(613, 23)
        Me.txtHistorico.TabIndex = 20
        Me.txtHistorico.TabStop = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(16, 112)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(58, 15)
        Me.Label8.TabIndex = 19
        Me.Label8.Text = "Histórico:"
        '
        'txtPrazo
        '
        Me.txtPrazo.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPrazo.Location = New System.Drawing.Point(839, 80)
        Me.txtPrazo.Name = "txtPrazo"
        Me.txtPrazo.ReadOnly = True
        Me.txtPrazo.Size = New System.Drawing.Size(25, 23)
        Me.txtPrazo.TabIndex = 18
        Me.txtPrazo.TabStop = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(794, 83)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(39, 15)
        Me.Label7.TabIndex = 17
        Me.Label7.Text = "Prazo:"
        '
        'txtTI
        '
        Me.txtTI.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTI.Location = New System.Drawing.Point(763, 80)
        Me.txtTI.Name = "txtTI"
        Me.txtTI.ReadOnly = True
        Me.txtTI.Size = New System.Drawing.Size(25, 23)
        Me.txtTI.TabIndex = 16
        Me.txtTI.TabStop = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(737, 83)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(20, 15)
        Me.Label6.TabIndex = 15
        Me.Label6.Text = "TI:"
        '
        'txtDescricaoVar
        '
        Me.txtDescricaoVar.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescricaoVar.Location = New System.Drawing.Point(136, 80)
        Me.txtDescricaoVar.Name = "txtDescricaoVar"
        Me.txtDescricaoVar.ReadOnly = True
        Me.txtDescricaoVar.Size = New System.Drawing.Size(595, 23)
        Me.txtDescricaoVar.TabIndex = 14
        Me.txtDescricaoVar.TabStop = False
        '
        'txtCodigoVar
        '
        Me.txtCodigoVar.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodigoVar.Location = New System.Drawing.Point(80, 80)
        Me.txtCodigoVar.Name = "txtCodigoVar"
        Me.txtCodigoVar.ReadOnly = True
        Me.txtCodigoVar.Size = New System.Drawing.Size(50, 23)
        Me.txtCodigoVar.TabIndex = 13
        Me.txtCodigoVar.TabStop = False
        '
        'lblVar
        '
        Me.lblVar.AutoSize = True
        Me.lblVar.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVar.Location = New System.Drawing.Point(6, 83)
        Me.lblVar.Name = "lblVar"
        Me.lblVar.Size = New System.Drawing.Size(68, 15)
        Me.lblVar.TabIndex = 12
        Me.lblVar.Text = "Código UC:"
        '
        'txtMotivo
        '
        Me.txtMotivo.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMotivo.Location = New System.Drawing.Point(414, 51)
        Me.txtMotivo.Name = "txtMotivo"
        Me.txtMotivo.ReadOnly = True
        Me.txtMotivo.Size = New System.Drawing.Size(450, 23)
        Me.txtMotivo.TabIndex = 11
        Me.txtMotivo.TabStop = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(360, 54)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(48, 15)
        Me.Label5.TabIndex = 10
        Me.Label5.Text = "Motivo:"
        '
        'txtNomeSolicitante
        '
        Me.txtNomeSolicitante.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNomeSolicitante.Location = New System.Drawing.Point(80, 51)
        Me.txtNomeSolicitante.Name = "txtNomeSolicitante"
        Me.txtNomeSolicitante.ReadOnly = True
        Me.txtNomeSolicitante.Size = New System.Drawing.Size(274, 23)
        Me.txtNomeSolicitante.TabIndex = 9
        Me.txtNomeSolicitante.TabStop = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(12, 54)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(62, 15)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "Solcitante:"
        '
        'txtDescrCodComercial
        '
        Me.txtDescrCodComercial.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescrCodComercial.Location = New System.Drawing.Point(598, 22)
        Me.txtDescrCodComercial.Name = "txtDescrCodComercial"
        Me.txtDescrCodComercial.ReadOnly = True
        Me.txtDescrCodComercial.Size = New System.Drawing.Size(266, 23)
        Me.txtDescrCodComercial.TabIndex = 7
        Me.txtDescrCodComercial.TabStop = False
        '
        'txtCodigoComercial
        '
        Me.txtCodigoComercial.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodigoComercial.Location = New System.Drawing.Point(542, 22)
        Me.txtCodigoComercial.Name = "txtCodigoComercial"
        Me.txtCodigoComercial.ReadOnly = True
        Me.txtCodigoComercial.Size = New System.Drawing.Size(50, 23)
        Me.txtCodigoComercial.TabIndex = 6
        Me.txtCodigoComercial.TabStop = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(439, 25)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(97, 15)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Class. Comercial:"
        '
        'txtDataSolicitacao
        '
        Me.txtDataSolicitacao.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDataSolicitacao.Location = New System.Drawing.Point(295, 22)
        Me.txtDataSolicitacao.Name = "txtDataSolicitacao"
        Me.txtDataSolicitacao.ReadOnly = True
        Me.txtDataSolicitacao.Size = New System.Drawing.Size(138, 23)
        Me.txtDataSolicitacao.TabIndex = 4
        Me.txtDataSolicitacao.TabStop = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(217, 25)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(72, 15)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Data de Sol.:"
        '
        'txtSubCodigo
        '
        Me.txtSubCodigo.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSubCodigo.Location = New System.Drawing.Point(186, 22)
        Me.txtSubCodigo.Name = "txtSubCodigo"
        Me.txtSubCodigo.ReadOnly = True
        Me.txtSubCodigo.Size = New System.Drawing.Size(25, 23)
        Me.txtSubCodigo.TabIndex = 2
        Me.txtSubCodigo.TabStop = False
        '
        'txtCodigo
        '
        Me.txtCodigo.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodigo.Location = New System.Drawing.Point(80, 22)
        Me.txtCodigo.Name = "txtCodigo"
        Me.txtCodigo.ReadOnly = True
        Me.txtCodigo.Size = New System.Drawing.Size(100, 23)
        Me.txtCodigo.TabIndex = 1
        Me.txtCodigo.TabStop = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(12, 25)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(62, 15)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Protocolo:"
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.TableLayoutPanel1)
        Me.GroupBox2.Controls.Add(Me.txtTempo)
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Controls.Add(Me.dtpData)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(12, 201)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Padding = New System.Windows.Forms.Padding(15, 3, 15, 7)
        Me.GroupBox2.Size = New System.Drawing.Size(870, 459)
        Me.GroupBox2.TabIndex = 2
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Dados do Agendamento"
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.TabControl2, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.TabControl1, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.GroupBox3, 1, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(18, 51)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 2
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(834, 398)
        Me.TableLayoutPanel1.TabIndex = 4
        '
        'TabControl2
        '
        Me.TabControl2.Controls.Add(Me.TabPage3)
        Me.TabControl2.Controls.Add(Me.TabPage4)
        Me.TabControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl2.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl2.Location = New System.Drawing.Point(0, 0)
        Me.TabControl2.Margin = New System.Windows.Forms.Padding(0, 0, 5, 5)
        Me.TabControl2.Name = "TabControl2"
        Me.TabControl2.SelectedIndex = 0
        Me.TabControl2.Size = New System.Drawing.Size(412, 194)
        Me.TabControl2.TabIndex = 0
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.tvEquipe)
        Me.TabPage3.Controls.Add(Me.Label12)
        Me.TabPage3.Controls.Add(Me.txtCodigoEquipe)
        Me.TabPage3.Controls.Add(Me.btPesqEquipe)
        Me.TabPage3.Controls.Add(Me.btLimparEquipe)
        Me.TabPage3.Controls.Add(Me.txtDescrEquipe)
        Me.TabPage3.Controls.Add(Me.btAddEquipe)
        Me.TabPage3.Controls.Add(Me.btDelEquipe)
        Me.TabPage3.Location = New System.Drawing.Point(4, 24)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(404, 166)
        Me.TabPage3.TabIndex = 0
        Me.TabPage3.Text = "Equipes"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'tvEquipe
        '
        Me.tvEquipe.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tvEquipe.ImageIndex = 0
        Me.tvEquipe.ImageList = Me.imgList
        Me.tvEquipe.Location = New System.Drawing.Point(6, 35)
        Me.tvEquipe.Name = "tvEquipe"
        Me.tvEquipe.SelectedImageIndex = 0
        Me.tvEquipe.Size = New System.Drawing.Size(392, 125)
        Me.tvEquipe.TabIndex = 7
        '
        'imgList
        '
        Me.imgList.ImageStream = CType(resources.GetObject("imgList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imgList.TransparentColor = System.Drawing.Color.Transparent
        Me.imgList.Images.SetKeyName(0, "users.png")
        Me.imgList.Images.SetKeyName(1, "user.png")
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(6, 9)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(49, 15)
        Me.Label12.TabIndex = 0
        Me.Label12.Text = "Código:"
        '
        'txtCodigoEquipe
        '
        Me.txtCodigoEquipe.Location = New System.Drawing.Point(61, 6)
        Me.txtCodigoEquipe.Name = "txtCodigoEquipe"
        Me.txtCodigoEquipe.Size = New System.Drawing.Size(50, 23)
        Me.txtCodigoEquipe.TabIndex = 1
        Me.txtCodigoEquipe.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'btPesqEquipe
        '
        Me.btPesqEquipe.Image = My.Resources.Resources.search1
        Me.btPesqEquipe.Location = New System.Drawing.Point(117, 5)
        Me.btPesqEquipe.Name = "btPesqEquipe"
        Me.btPesqEquipe.Size = New System.Drawing.Size(24, 25)
        Me.btPesqEquipe.TabIndex = 2
        Me.btPesqEquipe.UseVisualStyleBackColor = True
        '
        'btLimparEquipe
        '
        Me.btLimparEquipe.Image = My.Resources.Resources.remove1
        Me.btLimparEquipe.Location = New System.Drawing.Point(140, 5)
        Me.btLimparEquipe.Name = "btLimparEquipe"
        Me.btLimparEquipe.Size = New System.Drawing.Size(24, 25)
        Me.btLimparEquipe.TabIndex = 3
        Me.btLimparEquipe.UseVisualStyleBackColor = True
        '
        'txtDescrEquipe
        '
        Me.txtDescrEquipe.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDescrEquipe.Location = New System.Drawing.Point(170, 6)
        Me.txtDescrEquipe.Name = "txtDescrEquipe"
        Me.txtDescrEquipe.ReadOnly = True
        Me.txtDescrEquipe.Size = New System.Drawing.Size(175, 23)
        Me.txtDescrEquipe.TabIndex = 4
        Me.txtDescrEquipe.TabStop = False
        '
        'btAddEquipe
        '
        Me.btAddEquipe.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btAddEquipe.Image = My.Resources.Resources.add1
        Me.btAddEquipe.Location = New System.Drawing.Point(351, 5)
        Me.btAddEquipe.Name = "btAddEquipe"
        Me.btAddEquipe.Size = New System.Drawing.Size(24, 25)
        Me.btAddEquipe.TabIndex = 5
        Me.btAddEquipe.UseVisualStyleBackColor = True
        '
        'btDelEquipe
        '
        Me.btDelEquipe.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btDelEquipe.Image = My.Resources.Resources.remove1
        Me.btDelEquipe.Location = New System.Drawing.Point(374, 5)
        Me.btDelEquipe.Name = "btDelEquipe"
        Me.btDelEquipe.Size = New System.Drawing.Size(24, 25)
        Me.btDelEquipe.TabIndex = 6
        Me.btDelEquipe.UseVisualStyleBackColor = True
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.lvColaborador)
        Me.TabPage4.Controls.Add(Me.Label11)
        Me.TabPage4.Controls.Add(Me.btDelColaborador)
        Me.TabPage4.Controls.Add(Me.txtCodigoColaborador)
        Me.TabPage4.Controls.Add(Me.btAddColaborador)
        Me.TabPage4.Controls.Add(Me.btPesqColaborador)
        Me.TabPage4.Controls.Add(Me.txtNomeColaborador)
        Me.TabPage4.Controls.Add(Me.btLimparColaborador)
        Me.TabPage4.Location = New System.Drawing.Point(4, 24)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(404, 166)
        Me.TabPage4.TabIndex = 1
        Me.TabPage4.Text = "Colaboradores"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'lvColaborador
        '
        Me.lvColaborador.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lvColaborador.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2})
        Me.lvColaborador.FullRowSelect = True
        Me.lvColaborador.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lvColaborador.HideSelection = False
        Me.lvColaborador.Location = New System.Drawing.Point(6, 35)
        Me.lvColaborador.Name = "lvColaborador"
        Me.lvColaborador.Size = New System.Drawing.Size(392, 125)
        Me.lvColaborador.TabIndex = 19
        Me.lvColaborador.UseCompatibleStateImageBehavior = False
        Me.lvColaborador.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Código"
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Descrição"
        Me.ColumnHeader2.Width = 311
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(6, 9)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(49, 15)
        Me.Label11.TabIndex = 12
        Me.Label11.Text = "Código:"
        '
        'btDelColaborador
        '
        Me.btDelColaborador.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btDelColaborador.Image = My.Resources.Resources.remove1
        Me.btDelColaborador.Location = New System.Drawing.Point(374, 5)
        Me.btDelColaborador.Name = "btDelColaborador"
        Me.btDelColaborador.Size = New System.Drawing.Size(24, 25)
        Me.btDelColaborador.TabIndex = 18
        Me.btDelColaborador.UseVisualStyleBackColor = True
        '
        'txtCodigoColaborador
        '
        Me.txtCodigoColaborador.Location = New System.Drawing.Point(61, 6)
        Me.txtCodigoColaborador.Name = "txtCodigoColaborador"
        Me.txtCodigoColaborador.Size = New System.Drawing.Size(50, 23)
        Me.txtCodigoColaborador.TabIndex = 13
        Me.txtCodigoColaborador.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'btAddColaborador
        '
        Me.btAddColaborador.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btAddColaborador.Image = My.Resources.Resources.add1
        Me.btAddColaborador.Location = New System.Drawing.Point(351, 5)
        Me.btAddColaborador.Name = "btAddColaborador"
        Me.btAddColaborador.Size = New System.Drawing.Size(24, 25)
        Me.btAddColaborador.TabIndex = 17
        Me.btAddColaborador.UseVisualStyleBackColor = True
        '
        'btPesqColaborador
        '
        Me.btPesqColaborador.Image = My.Resources.Resources.search1
        Me.btPesqColaborador.Location = New System.Drawing.Point(117, 5)
        Me.btPesqColaborador.Name = "btPesqColaborador"
        Me.btPesqColaborador.Size = New System.Drawing.Size(24, 25)
        Me.btPesqColaborador.TabIndex = 14
        Me.btPesqColaborador.UseVisualStyleBackColor = True
        '
        'txtNomeColaborador
        '
        Me.txtNomeColaborador.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNomeColaborador.Location = New System.Drawing.Point(170, 6)
        Me.txtNomeColaborador.Name = "txtNomeColaborador"
        Me.txtNomeColaborador.ReadOnly = True
        Me.txtNomeColaborador.Size = New System.Drawing.Size(175, 23)
        Me.txtNomeColaborador.TabIndex = 16
        Me.txtNomeColaborador.TabStop = False
        '
        'btLimparColaborador
        '
        Me.btLimparColaborador.Image = My.Resources.Resources.remove1
        Me.btLimparColaborador.Location = New System.Drawing.Point(140, 5)
        Me.btLimparColaborador.Name = "btLimparColaborador"
        Me.btLimparColaborador.Size = New System.Drawing.Size(24, 25)
        Me.btLimparColaborador.TabIndex = 15
        Me.btLimparColaborador.UseVisualStyleBackColor = True
        '
        'TabControl1
        '
        Me.TableLayoutPanel1.SetColumnSpan(Me.TabControl1, 2)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl1.Location = New System.Drawing.Point(0, 204)
        Me.TabControl1.Margin = New System.Windows.Forms.Padding(0, 5, 0, 0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(834, 194)
        Me.TabControl1.TabIndex = 2
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.btDelNotaServico)
        Me.TabPage1.Controls.Add(Me.btAddNotaServico)
        Me.TabPage1.Controls.Add(Me.txtNotaServico)
        Me.TabPage1.Controls.Add(Me.Label15)
        Me.TabPage1.Controls.Add(Me.lvNotasServico)
        Me.TabPage1.Location = New System.Drawing.Point(4, 24)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(826, 166)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Notas de Serviço"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'btDelNotaServico
        '
        Me.btDelNotaServico.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btDelNotaServico.Image = My.Resources.Resources.remove1
        Me.btDelNotaServico.Location = New System.Drawing.Point(796, 5)
        Me.btDelNotaServico.Name = "btDelNotaServico"
        Me.btDelNotaServico.Size = New System.Drawing.Size(24, 25)
        Me.btDelNotaServico.TabIndex = 7
        Me.btDelNotaServico.UseVisualStyleBackColor = True
        '
        'btAddNotaServico
        '
        Me.btAddNotaServico.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btAddNotaServico.Image = My.Resources.Resources.add1
        Me.btAddNotaServico.Location = New System.Drawing.Point(773, 5)
        Me.btAddNotaServico.Name = "btAddNotaServico"
        Me.btAddNotaServico.Size = New System.Drawing.Size(24, 25)
        Me.btAddNotaServico.TabIndex = 2
        Me.btAddNotaServico.UseVisualStyleBackColor = True
        '
        'txtNotaServico
        '
        Me.txtNotaServico.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNotaServico.Location = New System.Drawing.Point(48, 6)
        Me.txtNotaServico.Name = "txtNotaServico"
        Me.txtNotaServico.Size = New System.Drawing.Size(718, 23)
        Me.txtNotaServico.TabIndex = 1
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(6, 9)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(36, 15)
        Me.Label15.TabIndex = 0
        Me.Label15.Text = "Nota:"
        '
        'lvNotasServico
        '
        Me.lvNotasServico.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lvNotasServico.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeaderNota1, Me.ColumnHeaderNota2, Me.ColumnHeaderNota3, Me.ColumnHeaderNota4})
        Me.lvNotasServico.FullRowSelect = True
        Me.lvNotasServico.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lvNotasServico.HideSelection = False
        Me.lvNotasServico.Location = New System.Drawing.Point(6, 35)
        Me.lvNotasServico.MultiSelect = False
        Me.lvNotasServico.Name = "lvNotasServico"
        Me.lvNotasServico.Size = New System.Drawing.Size(814, 125)
        Me.lvNotasServico.TabIndex = 3
        Me.lvNotasServico.UseCompatibleStateImageBehavior = False
        Me.lvNotasServico.View = System.Windows.Forms.View.Details
        '
        'ColumnHeaderNota1
        '
        Me.ColumnHeaderNota1.Text = "id_os_agenda"
        Me.ColumnHeaderNota1.Width = 0
        '
        'ColumnHeaderNota2
        '
        Me.ColumnHeaderNota2.Text = "Data"
        Me.ColumnHeaderNota2.Width = 80
        '
        'ColumnHeaderNota3
        '
        Me.ColumnHeaderNota3.Text = "Hora"
        '
        'ColumnHeaderNota4
        '
        Me.ColumnHeaderNota4.Text = "Nota de Serviço"
        Me.ColumnHeaderNota4.Width = 653
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.lvHistorico)
        Me.TabPage2.Location = New System.Drawing.Point(4, 24)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(826, 166)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Histórico"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'lvHistorico
        '
        Me.lvHistorico.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lvHistorico.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader3, Me.ColumnHeader4, Me.ColumnHeader5})
        Me.lvHistorico.FullRowSelect = True
        Me.lvHistorico.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lvHistorico.HideSelection = False
        Me.lvHistorico.Location = New System.Drawing.Point(6, 6)
        Me.lvHistorico.MultiSelect = False
        Me.lvHistorico.Name = "lvHistorico"
        Me.lvHistorico.Size = New System.Drawing.Size(814, 124)
        Me.lvHistorico.TabIndex = 1
        Me.lvHistorico.UseCompatibleStateImageBehavior = False
        Me.lvHistorico.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Data"
        Me.ColumnHeader3.Width = 80
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "Hora"
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "Histórico"
        Me.ColumnHeader5.Width = 653
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.txtIndicativo)
        Me.GroupBox3.Controls.Add(Me.lvVeiculos)
        Me.GroupBox3.Controls.Add(Me.Label14)
        Me.GroupBox3.Controls.Add(Me.btDelVeiculo)
        Me.GroupBox3.Controls.Add(Me.txtCodigoVeiculo)
        Me.GroupBox3.Controls.Add(Me.btAddVeiculo)
        Me.GroupBox3.Controls.Add(Me.btPesqVeiculo)
        Me.GroupBox3.Controls.Add(Me.txtDescricaoVeiculo)
        Me.GroupBox3.Controls.Add(Me.btLimparVeiculo)
        Me.GroupBox3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox3.Location = New System.Drawing.Point(422, 0)
        Me.GroupBox3.Margin = New System.Windows.Forms.Padding(5, 0, 0, 5)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(412, 194)
        Me.GroupBox3.TabIndex = 1
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Veículos"
        '
        'txtIndicativo
        '
        Me.txtIndicativo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtIndicativo.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIndicativo.Location = New System.Drawing.Point(259, 22)
        Me.txtIndicativo.Name = "txtIndicativo"
        Me.txtIndicativo.ReadOnly = True
        Me.txtIndicativo.Size = New System.Drawing.Size(94, 23)
        Me.txtIndicativo.TabIndex = 8
        Me.txtIndicativo.TabStop = False
        '
        'lvVeiculos
        '
        Me.lvVeiculos.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lvVeiculos.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader6, Me.ColumnHeader7, Me.ColumnHeader8, Me.ColumnHeader9})
        Me.lvVeiculos.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvVeiculos.FullRowSelect = True
        Me.lvVeiculos.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lvVeiculos.HideSelection = False
        Me.lvVeiculos.Location = New System.Drawing.Point(6, 51)
        Me.lvVeiculos.Name = "lvVeiculos"
        Me.lvVeiculos.Size = New System.Drawing.Size(400, 137)
        Me.lvVeiculos.TabIndex = 7
        Me.lvVeiculos.UseCompatibleStateImageBehavior = False
        Me.lvVeiculos.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = "Código"
        Me.ColumnHeader6.Width = 0
        '
        'ColumnHeader7
        '
        Me.ColumnHeader7.Text = "Placa"
        Me.ColumnHeader7.Width = 75
        '
        'ColumnHeader8
        '
        Me.ColumnHeader8.Text = "Descrição"
        Me.ColumnHeader8.Width = 170
        '
        'ColumnHeader9
        '
        Me.ColumnHeader9.Text = "Indicativo"
        Me.ColumnHeader9.Width = 134
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(6, 25)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(49, 15)
        Me.Label14.TabIndex = 0
        Me.Label14.Text = "Código:"
        '
        'btDelVeiculo
        '
        Me.btDelVeiculo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btDelVeiculo.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btDelVeiculo.Image = My.Resources.Resources.remove1
        Me.btDelVeiculo.Location = New System.Drawing.Point(382, 21)
        Me.btDelVeiculo.Name = "btDelVeiculo"
        Me.btDelVeiculo.Size = New System.Drawing.Size(24, 25)
        Me.btDelVeiculo.TabIndex = 6
        Me.btDelVeiculo.UseVisualStyleBackColor = True
        '
        'txtCodigoVeiculo
        '
        Me.txtCodigoVeiculo.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodigoVeiculo.Location = New System.Drawing.Point(61, 22)
        Me.txtCodigoVeiculo.Name = "txtCodigoVeiculo"
        Me.txtCodigoVeiculo.Size = New System.Drawing.Size(50, 23)
        Me.txtCodigoVeiculo.TabIndex = 1
        Me.txtCodigoVeiculo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'btAddVeiculo
        '
        Me.btAddVeiculo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btAddVeiculo.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btAddVeiculo.Image = My.Resources.Resources.add1
        Me.btAddVeiculo.Location = New System.Drawing.Point(359, 21)
        Me.btAddVeiculo.Name = "btAddVeiculo"
        Me.btAddVeiculo.Size = New System.Drawing.Size(24, 25)
        Me.btAddVeiculo.TabIndex = 5
        Me.btAddVeiculo.UseVisualStyleBackColor = True
        '
        'btPesqVeiculo
        '
        Me.btPesqVeiculo.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btPesqVeiculo.Image = My.Resources.Resources.search1
        Me.btPesqVeiculo.Location = New System.Drawing.Point(117, 21)
        Me.btPesqVeiculo.Name = "btPesqVeiculo"
        Me.btPesqVeiculo.Size = New System.Drawing.Size(24, 25)
        Me.btPesqVeiculo.TabIndex = 2
        Me.btPesqVeiculo.UseVisualStyleBackColor = True
        '
        'txtDescricaoVeiculo
        '
        Me.txtDescricaoVeiculo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDescricaoVeiculo.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescricaoVeiculo.Location = New System.Drawing.Point(170, 22)
        Me.txtDescricaoVeiculo.Name = "txtDescricaoVeiculo"
        Me.txtDescricaoVeiculo.ReadOnly = True
        Me.txtDescricaoVeiculo.Size = New System.Drawing.Size(83, 23)
        Me.txtDescricaoVeiculo.TabIndex = 4
        Me.txtDescricaoVeiculo.TabStop = False
        '
        'btLimparVeiculo
        '
        Me.btLimparVeiculo.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btLimparVeiculo.Image = My.Resources.Resources.remove1
        Me.btLimparVeiculo.Location = New System.Drawing.Point(140, 21)
        Me.btLimparVeiculo.Name = "btLimparVeiculo"
        Me.btLimparVeiculo.Size = New System.Drawing.Size(24, 25)
        Me.btLimparVeiculo.TabIndex = 3
        Me.btLimparVeiculo.UseVisualStyleBackColor = True
        '
        'txtTempo
        '
        Me.txtTempo.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTempo.Location = New System.Drawing.Point(371, 22)
        Me.txtTempo.Name = "txtTempo"
        Me.txtTempo.Size = New System.Drawing.Size(50, 23)
        Me.txtTempo.TabIndex = 3
        Me.txtTempo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(245, 25)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(120, 15)
        Me.Label10.TabIndex = 2
        Me.Label10.Text = "Tempo Estimado (H):"
        '
        'dtpData
        '
        Me.dtpData.CustomFormat = "dd/MM/yyyy HH:mm:ss"
        Me.dtpData.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpData.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpData.Location = New System.Drawing.Point(89, 22)
        Me.dtpData.Name = "dtpData"
        Me.dtpData.Size = New System.Drawing.Size(140, 23)
        Me.dtpData.TabIndex = 1
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(18, 25)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(65, 15)
        Me.Label9.TabIndex = 0
        Me.Label9.Text = "Data/Hora:"
        '
        'txtCodigoPrincipal
        '
        Me.txtCodigoPrincipal.Enabled = False
        Me.txtCodigoPrincipal.Location = New System.Drawing.Point(832, 12)
        Me.txtCodigoPrincipal.Name = "txtCodigoPrincipal"
        Me.txtCodigoPrincipal.Size = New System.Drawing.Size(50, 23)
        Me.txtCodigoPrincipal.TabIndex = 4
        Me.txtCodigoPrincipal.TabStop = False
        '
        'frmOrdemServicoAgenda
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(894, 672)
        Me.Controls.Add(Me.txtCodigoPrincipal)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "frmOrdemServicoAgenda"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Ordem de Serviço: Agendar"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TabControl2.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents btExcluir As System.Windows.Forms.ToolStripButton
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtHistorico As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtPrazo As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtTI As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtDescricaoVar As System.Windows.Forms.TextBox
    Friend WithEvents txtCodigoVar As System.Windows.Forms.TextBox
    Friend WithEvents lblVar As System.Windows.Forms.Label
    Friend WithEvents txtMotivo As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtNomeSolicitante As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtDescrCodComercial As System.Windows.Forms.TextBox
    Friend WithEvents txtCodigoComercial As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtDataSolicitacao As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtSubCodigo As System.Windows.Forms.TextBox
    Friend WithEvents txtCodigo As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents dtpData As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents btSalvar As System.Windows.Forms.ToolStripButton
    Friend WithEvents txtTempo As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents lvColaborador As System.Windows.Forms.ListView
    Friend WithEvents btDelColaborador As System.Windows.Forms.Button
    Friend WithEvents btAddColaborador As System.Windows.Forms.Button
    Friend WithEvents txtNomeColaborador As System.Windows.Forms.TextBox
    Friend WithEvents btLimparColaborador As System.Windows.Forms.Button
    Friend WithEvents btPesqColaborador As System.Windows.Forms.Button
    Friend WithEvents txtCodigoColaborador As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents btDelEquipe As System.Windows.Forms.Button
    Friend WithEvents btAddEquipe As System.Windows.Forms.Button
    Friend WithEvents tvEquipe As System.Windows.Forms.TreeView
    Friend WithEvents txtDescrEquipe As System.Windows.Forms.TextBox
    Friend WithEvents btLimparEquipe As System.Windows.Forms.Button
    Friend WithEvents btPesqEquipe As System.Windows.Forms.Button
    Friend WithEvents txtCodigoEquipe As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtDataVencto As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents txtCodigoPrincipal As System.Windows.Forms.TextBox
    Friend WithEvents btPesquisar As System.Windows.Forms.ToolStripButton
    Friend WithEvents btFechar As System.Windows.Forms.ToolStripButton
    Friend WithEvents imgList As System.Windows.Forms.ImageList
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents lvHistorico As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TabControl2 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents lvVeiculos As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader6 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader7 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents btDelVeiculo As System.Windows.Forms.Button
    Friend WithEvents txtCodigoVeiculo As System.Windows.Forms.TextBox
    Friend WithEvents btAddVeiculo As System.Windows.Forms.Button
    Friend WithEvents btPesqVeiculo As System.Windows.Forms.Button
    Friend WithEvents txtDescricaoVeiculo As System.Windows.Forms.TextBox
    Friend WithEvents btLimparVeiculo As System.Windows.Forms.Button
    Friend WithEvents ColumnHeader8 As System.Windows.Forms.ColumnHeader
    Friend WithEvents btAddNotaServico As System.Windows.Forms.Button
    Friend WithEvents txtNotaServico As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents lvNotasServico As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeaderNota2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeaderNota3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeaderNota4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents btDelNotaServico As System.Windows.Forms.Button
    Friend WithEvents ColumnHeaderNota1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader9 As System.Windows.Forms.ColumnHeader
    Friend WithEvents txtIndicativo As System.Windows.Forms.TextBox
End Class

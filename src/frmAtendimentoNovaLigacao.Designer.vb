Partial Class frmAtendimentoNovaLigacao
    Inherits System.Windows.Forms.Form

    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents btCancelar As System.Windows.Forms.ToolStripButton
    Friend WithEvents btSalvar As System.Windows.Forms.ToolStripButton
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtCpfCnpj As System.Windows.Forms.TextBox
    Friend WithEvents txtNomeSolicitante As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtCodigoConsumidor As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtTipoSolicitante As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtProtocolo As System.Windows.Forms.TextBox
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btDocumentos As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents txtDistritoUc As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtBairroUc As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtMunicipioUc As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtNumeroUc As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtLogradouroUc As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtTotalFaturaAberto As System.Windows.Forms.TextBox
    Friend WithEvents txtQtdeFaturasAberto As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents lvFaturaAberto As System.Windows.Forms.ListView
    Friend WithEvents colNumNf As System.Windows.Forms.ColumnHeader
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents cbTipoLigacao As System.Windows.Forms.ComboBox
    Friend WithEvents rbGrupoA As System.Windows.Forms.RadioButton
    Friend WithEvents rbGrupoB As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents txtCepUc As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents txtComplementoUc As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPageUC As System.Windows.Forms.TabPage
    Friend WithEvents TabPageConsumidor As System.Windows.Forms.TabPage
    Friend WithEvents txtUfUc As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents cbClasse As System.Windows.Forms.ComboBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents tabEnderecoEntregaAgrupamento As System.Windows.Forms.TabPage
    Friend WithEvents grpEndereco As System.Windows.Forms.GroupBox
    Friend WithEvents txtUfC As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtCepC As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtComplementoC As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents txtDistritoC As System.Windows.Forms.TextBox
    Friend WithEvents Label25 As System.Windows.Forms.Label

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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.btSalvar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btDocumentos = New System.Windows.Forms.ToolStripButton()
        Me.btPesquisarDivida = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.btCancelar = New System.Windows.Forms.ToolStripButton()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtProtocolo = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtTipoSolicitante = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtCodigoConsumidor = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtCpfCnpj = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtNomeSolicitante = New System.Windows.Forms.TextBox()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPageUC = New System.Windows.Forms.TabPage()
        Me.TabPageConsumidor = New System.Windows.Forms.TabPage()
        Me.tabEnderecoEntregaAgrupamento = New System.Windows.Forms.TabPage()
        Me.tabCargaInstalada = New System.Windows.Forms.TabPage()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtCodigoUC = New System.Windows.Forms.TextBox()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.txtNomeUC = New System.Windows.Forms.TextBox()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.txtRegImovel = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.cbTipoLigacao = New System.Windows.Forms.ComboBox()
        Me.rbGrupoA = New System.Windows.Forms.RadioButton()
        Me.rbGrupoB = New System.Windows.Forms.RadioButton()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.cbClasse = New System.Windows.Forms.ComboBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.txtClasseTarifaria = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.txtIdCnae = New System.Windows.Forms.TextBox()
        Me.txtCodigoCnae = New System.Windows.Forms.TextBox()
        Me.btPesquisarCnae = New System.Windows.Forms.Button()
        Me.txtDescricaoCnae = New System.Windows.Forms.TextBox()
        Me.Lbl_Numero_Caixa = New System.Windows.Forms.Label()
        Me.Txt_Numero_Caixa = New System.Windows.Forms.TextBox()
        Me.lblZLC = New System.Windows.Forms.Label()
        Me.txtZona = New System.Windows.Forms.TextBox()
        Me.txtLivro = New System.Windows.Forms.TextBox()
        Me.txtConta = New System.Windows.Forms.TextBox()
        Me.btPesqZLC = New System.Windows.Forms.Button()
        Me.GroupBox11 = New System.Windows.Forms.GroupBox()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.cbFase = New System.Windows.Forms.ComboBox()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.cbFaseLigacao = New System.Windows.Forms.ComboBox()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.cbTensao = New System.Windows.Forms.ComboBox()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.cbRegiao = New System.Windows.Forms.ComboBox()
        Me.Label71 = New System.Windows.Forms.Label()
        Me.cmbConjunto = New System.Windows.Forms.ComboBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.txtCodigoEnderecoUc = New System.Windows.Forms.TextBox()
        Me.btPesqEnderecoUc = New System.Windows.Forms.Button()
        Me.btAddLogra = New System.Windows.Forms.Button()
        Me.btLimparFormEndereco = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtLogradouroUc = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtNumeroUc = New System.Windows.Forms.TextBox()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.txtQuadraUc = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtComplementoUc = New System.Windows.Forms.TextBox()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.txtLoteUc = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtBairroUc = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtDistritoUc = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtMunicipioUc = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.txtUfUc = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.txtCepUc = New System.Windows.Forms.TextBox()
        Me.GroupBox12 = New System.Windows.Forms.GroupBox()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.cbDataVencimento = New System.Windows.Forms.ComboBox()
        Me.chkAparelhoSaude = New System.Windows.Forms.CheckBox()
        Me.chkEstufa = New System.Windows.Forms.CheckBox()
        Me.GroupBox15 = New System.Windows.Forms.GroupBox()
        Me.txtCodigoUCProxima = New System.Windows.Forms.TextBox()
        Me.btPesqUCProxima = New System.Windows.Forms.Button()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.txtNomeUCProxima = New System.Windows.Forms.TextBox()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.cbLocalizacaoProxima = New System.Windows.Forms.ComboBox()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.rbDoacaoAceito = New System.Windows.Forms.RadioButton()
        Me.rbDoacaoNaoAceito = New System.Windows.Forms.RadioButton()
        Me.rbDoacaoNaoAplica = New System.Windows.Forms.RadioButton()
        Me.chkDoacaoKit = New System.Windows.Forms.CheckBox()
        Me.chkDoacaoPadrao = New System.Windows.Forms.CheckBox()
        Me.chkDoacaoRamal = New System.Windows.Forms.CheckBox()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.lvFaturaAberto = New System.Windows.Forms.ListView()
        Me.colNumNf = New System.Windows.Forms.ColumnHeader()
        Me.colMesAno = New System.Windows.Forms.ColumnHeader()
        Me.colValor = New System.Windows.Forms.ColumnHeader()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txtQtdeFaturasAberto = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.txtTotalFaturaAberto = New System.Windows.Forms.TextBox()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.txtNomeConsumidor = New System.Windows.Forms.TextBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.txtDataNascimento = New System.Windows.Forms.TextBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.txtRg = New System.Windows.Forms.TextBox()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.txtEmissorRG = New System.Windows.Forms.TextBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.txtIe = New System.Windows.Forms.TextBox()
        Me.Label70 = New System.Windows.Forms.Label()
        Me.cmbNacionalidade = New System.Windows.Forms.ComboBox()
        Me.btRefreshNacionalidade = New System.Windows.Forms.Button()
        Me.Label72 = New System.Windows.Forms.Label()
        Me.cmbEstadoCivil = New System.Windows.Forms.ComboBox()
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.txtNomePai = New System.Windows.Forms.TextBox()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.txtNomeMae = New System.Windows.Forms.TextBox()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.txtEmailConsumidor = New System.Windows.Forms.TextBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.txtTelefoneConsumidor = New System.Windows.Forms.TextBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.txtCelularConsumidor = New System.Windows.Forms.TextBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.txtFaxConsumidor = New System.Windows.Forms.TextBox()
        Me.GroupBox10 = New System.Windows.Forms.GroupBox()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.cbBancos = New System.Windows.Forms.ComboBox()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.txtAgencia = New System.Windows.Forms.TextBox()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.txtContaCorrente = New System.Windows.Forms.TextBox()
        Me.grpEndereco = New System.Windows.Forms.GroupBox()
        Me.txtCodigoEnderecoC = New System.Windows.Forms.TextBox()
        Me.btPesqEnderecoConsumidor = New System.Windows.Forms.Button()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.txtLogradouroC = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.txtNumeroC = New System.Windows.Forms.TextBox()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.txtQuadraC = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.txtComplementoC = New System.Windows.Forms.TextBox()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.txtLoteC = New System.Windows.Forms.TextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.txtBairroC = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.txtDistritoC = New System.Windows.Forms.TextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.txtMunicipioC = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtUfC = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtCepC = New System.Windows.Forms.TextBox()
        Me.GroupBox13 = New System.Windows.Forms.GroupBox()
        Me.chkUsarEnderecoUc = New System.Windows.Forms.CheckBox()
        Me.txtCodigoEnderecoEntrega = New System.Windows.Forms.TextBox()
        Me.btPesqEnderecoEntrega = New System.Windows.Forms.Button()
        Me.btAddLograEntrega = New System.Windows.Forms.Button()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.txtLogradouroEntrega = New System.Windows.Forms.TextBox()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.txtNumeroEntrega = New System.Windows.Forms.TextBox()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.txtQuadraEntrega = New System.Windows.Forms.TextBox()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.txtComplementoEntrega = New System.Windows.Forms.TextBox()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.txtLoteEntrega = New System.Windows.Forms.TextBox()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.txtBairroEntrega = New System.Windows.Forms.TextBox()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.txtDistritoEntrega = New System.Windows.Forms.TextBox()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.txtMunicipioEntrega = New System.Windows.Forms.TextBox()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.txtUfEntrega = New System.Windows.Forms.TextBox()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.txtCepEntrega = New System.Windows.Forms.TextBox()
        Me.GroupBox14 = New System.Windows.Forms.GroupBox()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.cbAgrupamentos = New System.Windows.Forms.ComboBox()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.txtCodigoUcAgrupa = New System.Windows.Forms.TextBox()
        Me.btPesquisarUcAgrupa = New System.Windows.Forms.Button()
        Me.btLimparUcAgrupa = New System.Windows.Forms.Button()
        Me.txtNomeUcAgrupa = New System.Windows.Forms.TextBox()
        Me.GroupBox16 = New System.Windows.Forms.GroupBox()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.txtHistorico = New System.Windows.Forms.TextBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.btCadastroCarga = New System.Windows.Forms.Button()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.txtTotalCarga = New System.Windows.Forms.TextBox()
        Me.lvCarga = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader4 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader5 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader6 = New System.Windows.Forms.ColumnHeader()
        Me.dtpDataAgendamentoVistoria = New System.Windows.Forms.DateTimePicker()
        Me.ToolStrip1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPageUC.SuspendLayout()
        Me.TabPageConsumidor.SuspendLayout()
        Me.tabEnderecoEntregaAgrupamento.SuspendLayout()
        Me.tabCargaInstalada.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox11.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox12.SuspendLayout()
        Me.GroupBox15.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        Me.grpEndereco.SuspendLayout()
        Me.GroupBox13.SuspendLayout()
        Me.GroupBox14.SuspendLayout()
        Me.GroupBox16.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btSalvar, Me.ToolStripSeparator1, Me.btDocumentos, Me.btPesquisarDivida, Me.ToolStripSeparator2, Me.btCancelar})
        Me.ToolStrip1.Name = "ToolStrip1"
        '
        'btSalvar
        '
        Me.btSalvar.Name = "btSalvar"
        Me.btSalvar.Text = "&Salvar"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        '
        'btDocumentos
        '
        Me.btDocumentos.Name = "btDocumentos"
        Me.btDocumentos.Text = "&Documentos"
        '
        'btPesquisarDivida
        '
        Me.btPesquisarDivida.Name = "btPesquisarDivida"
        Me.btPesquisarDivida.Visible = False
        Me.btPesquisarDivida.Text = "Dívidas"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        '
        'btCancelar
        '
        Me.btCancelar.Name = "btCancelar"
        Me.btCancelar.Text = "&Cancelar"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Name = "StatusStrip1"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtNomeSolicitante)
        Me.GroupBox1.Controls.Add(Me.Label15)
        Me.GroupBox1.Controls.Add(Me.txtCpfCnpj)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.txtCodigoConsumidor)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.txtTipoSolicitante)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.txtProtocolo)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 28)
        Me.GroupBox1.Size = New System.Drawing.Size(876, 78)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Text = "Solicitante"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(10, 22)
        Me.Label3.Name = "Label3"
        Me.Label3.Text = "Protocolo:"
        '
        'txtProtocolo
        '
        Me.txtProtocolo.Location = New System.Drawing.Point(80, 19)
        Me.txtProtocolo.Size = New System.Drawing.Size(130, 20)
        Me.txtProtocolo.Name = "txtProtocolo"
        Me.txtProtocolo.ReadOnly = True
        Me.txtProtocolo.TabStop = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(220, 22)
        Me.Label4.Name = "Label4"
        Me.Label4.Text = "Tipo:"
        '
        'txtTipoSolicitante
        '
        Me.txtTipoSolicitante.Location = New System.Drawing.Point(260, 19)
        Me.txtTipoSolicitante.Size = New System.Drawing.Size(100, 20)
        Me.txtTipoSolicitante.Name = "txtTipoSolicitante"
        Me.txtTipoSolicitante.ReadOnly = True
        Me.txtTipoSolicitante.TabStop = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(370, 22)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "Código:"
        '
        'txtCodigoConsumidor
        '
        Me.txtCodigoConsumidor.Location = New System.Drawing.Point(420, 19)
        Me.txtCodigoConsumidor.Size = New System.Drawing.Size(80, 20)
        Me.txtCodigoConsumidor.Name = "txtCodigoConsumidor"
        Me.txtCodigoConsumidor.ReadOnly = True
        Me.txtCodigoConsumidor.TabStop = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(510, 22)
        Me.Label2.Name = "Label2"
        Me.Label2.Text = "CPF/CNPJ:"
        '
        'txtCpfCnpj
        '
        Me.txtCpfCnpj.Location = New System.Drawing.Point(580, 19)
        Me.txtCpfCnpj.Size = New System.Drawing.Size(150, 20)
        Me.txtCpfCnpj.Name = "txtCpfCnpj"
        Me.txtCpfCnpj.AccessibleDescription = "CPF/CNPJ"
        Me.txtCpfCnpj.TabIndex = 1
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(10, 48)
        Me.Label15.Name = "Label15"
        Me.Label15.Text = "Solicitante:"
        '
        'txtNomeSolicitante
        '
        Me.txtNomeSolicitante.Location = New System.Drawing.Point(80, 45)
        Me.txtNomeSolicitante.Size = New System.Drawing.Size(650, 20)
        Me.txtNomeSolicitante.Name = "txtNomeSolicitante"
        Me.txtNomeSolicitante.AccessibleDescription = "Solicitante"
        Me.txtNomeSolicitante.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtNomeSolicitante.TabIndex = 2
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPageUC)
        Me.TabControl1.Controls.Add(Me.TabPageConsumidor)
        Me.TabControl1.Controls.Add(Me.tabEnderecoEntregaAgrupamento)
        Me.TabControl1.Controls.Add(Me.tabCargaInstalada)
        Me.TabControl1.Location = New System.Drawing.Point(12, 112)
        Me.TabControl1.Size = New System.Drawing.Size(876, 520)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.TabIndex = 3
        '
        'TabPageUC
        '
        Me.TabPageUC.Controls.Add(Me.GroupBox5)
        Me.TabPageUC.Controls.Add(Me.GroupBox6)
        Me.TabPageUC.Controls.Add(Me.GroupBox15)
        Me.TabPageUC.Controls.Add(Me.GroupBox12)
        Me.TabPageUC.Controls.Add(Me.GroupBox4)
        Me.TabPageUC.Controls.Add(Me.GroupBox11)
        Me.TabPageUC.Controls.Add(Me.GroupBox2)
        Me.TabPageUC.Location = New System.Drawing.Point(4, 22)
        Me.TabPageUC.Size = New System.Drawing.Size(868, 494)
        Me.TabPageUC.Name = "TabPageUC"
        Me.TabPageUC.Text = "Unidade Consumidora"
        '
        'TabPageConsumidor
        '
        Me.TabPageConsumidor.Controls.Add(Me.grpEndereco)
        Me.TabPageConsumidor.Controls.Add(Me.GroupBox10)
        Me.TabPageConsumidor.Controls.Add(Me.GroupBox8)
        Me.TabPageConsumidor.Controls.Add(Me.GroupBox9)
        Me.TabPageConsumidor.Controls.Add(Me.GroupBox7)
        Me.TabPageConsumidor.Location = New System.Drawing.Point(4, 22)
        Me.TabPageConsumidor.Size = New System.Drawing.Size(868, 494)
        Me.TabPageConsumidor.Name = "TabPageConsumidor"
        Me.TabPageConsumidor.Text = "Consumidor"
        '
        'tabEnderecoEntregaAgrupamento
        '
        Me.tabEnderecoEntregaAgrupamento.Controls.Add(Me.GroupBox16)
        Me.tabEnderecoEntregaAgrupamento.Controls.Add(Me.GroupBox14)
        Me.tabEnderecoEntregaAgrupamento.Controls.Add(Me.GroupBox13)
        Me.tabEnderecoEntregaAgrupamento.Location = New System.Drawing.Point(4, 22)
        Me.tabEnderecoEntregaAgrupamento.Size = New System.Drawing.Size(868, 494)
        Me.tabEnderecoEntregaAgrupamento.Name = "tabEnderecoEntregaAgrupamento"
        Me.tabEnderecoEntregaAgrupamento.Text = "Entrega / Agrupamento"
        '
        'tabCargaInstalada
        '
        Me.tabCargaInstalada.Controls.Add(Me.GroupBox3)
        Me.tabCargaInstalada.Location = New System.Drawing.Point(4, 22)
        Me.tabCargaInstalada.Size = New System.Drawing.Size(868, 494)
        Me.tabCargaInstalada.Name = "tabCargaInstalada"
        Me.tabCargaInstalada.Text = "Carga Instalada"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.btPesqZLC)
        Me.GroupBox2.Controls.Add(Me.txtConta)
        Me.GroupBox2.Controls.Add(Me.txtLivro)
        Me.GroupBox2.Controls.Add(Me.txtZona)
        Me.GroupBox2.Controls.Add(Me.lblZLC)
        Me.GroupBox2.Controls.Add(Me.Txt_Numero_Caixa)
        Me.GroupBox2.Controls.Add(Me.Lbl_Numero_Caixa)
        Me.GroupBox2.Controls.Add(Me.txtDescricaoCnae)
        Me.GroupBox2.Controls.Add(Me.btPesquisarCnae)
        Me.GroupBox2.Controls.Add(Me.txtCodigoCnae)
        Me.GroupBox2.Controls.Add(Me.txtIdCnae)
        Me.GroupBox2.Controls.Add(Me.Label23)
        Me.GroupBox2.Controls.Add(Me.txtClasseTarifaria)
        Me.GroupBox2.Controls.Add(Me.Label21)
        Me.GroupBox2.Controls.Add(Me.cbClasse)
        Me.GroupBox2.Controls.Add(Me.Label22)
        Me.GroupBox2.Controls.Add(Me.rbGrupoB)
        Me.GroupBox2.Controls.Add(Me.rbGrupoA)
        Me.GroupBox2.Controls.Add(Me.cbTipoLigacao)
        Me.GroupBox2.Controls.Add(Me.Label13)
        Me.GroupBox2.Controls.Add(Me.txtRegImovel)
        Me.GroupBox2.Controls.Add(Me.Label64)
        Me.GroupBox2.Controls.Add(Me.txtNomeUC)
        Me.GroupBox2.Controls.Add(Me.Label67)
        Me.GroupBox2.Controls.Add(Me.txtCodigoUC)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox2.Size = New System.Drawing.Size(856, 132)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Text = "Dados da Unidade Consumidora"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(10, 22)
        Me.Label5.Name = "Label5"
        Me.Label5.Text = "Código UC:"
        '
        'txtCodigoUC
        '
        Me.txtCodigoUC.Location = New System.Drawing.Point(90, 19)
        Me.txtCodigoUC.Size = New System.Drawing.Size(80, 20)
        Me.txtCodigoUC.Name = "txtCodigoUC"
        Me.txtCodigoUC.ReadOnly = True
        Me.txtCodigoUC.TabStop = False
        '
        'Label67
        '
        Me.Label67.AutoSize = True
        Me.Label67.Location = New System.Drawing.Point(180, 22)
        Me.Label67.Name = "Label67"
        Me.Label67.Text = "Nome UC:"
        '
        'txtNomeUC
        '
        Me.txtNomeUC.Location = New System.Drawing.Point(240, 19)
        Me.txtNomeUC.Size = New System.Drawing.Size(330, 20)
        Me.txtNomeUC.Name = "txtNomeUC"
        Me.txtNomeUC.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        '
        'Label64
        '
        Me.Label64.AutoSize = True
        Me.Label64.Location = New System.Drawing.Point(580, 22)
        Me.Label64.Name = "Label64"
        Me.Label64.Text = "Reg. Imóvel:"
        '
        'txtRegImovel
        '
        Me.txtRegImovel.Location = New System.Drawing.Point(660, 19)
        Me.txtRegImovel.Size = New System.Drawing.Size(180, 20)
        Me.txtRegImovel.Name = "txtRegImovel"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(10, 48)
        Me.Label13.Name = "Label13"
        Me.Label13.Text = "Tipo Ligação:"
        '
        'cbTipoLigacao
        '
        Me.cbTipoLigacao.Location = New System.Drawing.Point(90, 45)
        Me.cbTipoLigacao.Size = New System.Drawing.Size(110, 21)
        Me.cbTipoLigacao.Name = "cbTipoLigacao"
        Me.cbTipoLigacao.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbTipoLigacao.Items.AddRange(New Object() {"Aérea", "Subterrânea"})
        '
        'rbGrupoA
        '
        Me.rbGrupoA.Location = New System.Drawing.Point(210, 46)
        Me.rbGrupoA.Size = New System.Drawing.Size(70, 17)
        Me.rbGrupoA.Name = "rbGrupoA"
        Me.rbGrupoA.Text = "Grupo A"
        '
        'rbGrupoB
        '
        Me.rbGrupoB.Location = New System.Drawing.Point(280, 46)
        Me.rbGrupoB.Size = New System.Drawing.Size(70, 17)
        Me.rbGrupoB.Name = "rbGrupoB"
        Me.rbGrupoB.Checked = True
        Me.rbGrupoB.Text = "Grupo B"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(360, 48)
        Me.Label22.Name = "Label22"
        Me.Label22.Text = "Classe:"
        '
        'cbClasse
        '
        Me.cbClasse.Location = New System.Drawing.Point(410, 45)
        Me.cbClasse.Size = New System.Drawing.Size(250, 21)
        Me.cbClasse.Name = "cbClasse"
        Me.cbClasse.AccessibleDescription = "Classe"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(670, 48)
        Me.Label21.Name = "Label21"
        Me.Label21.Text = "C. Tarifa:"
        '
        'txtClasseTarifaria
        '
        Me.txtClasseTarifaria.Location = New System.Drawing.Point(730, 45)
        Me.txtClasseTarifaria.Size = New System.Drawing.Size(110, 20)
        Me.txtClasseTarifaria.Name = "txtClasseTarifaria"
        Me.txtClasseTarifaria.ReadOnly = True
        Me.txtClasseTarifaria.TabStop = False
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(10, 74)
        Me.Label23.Name = "Label23"
        Me.Label23.Text = "CNAE:"
        '
        'txtIdCnae
        '
        Me.txtIdCnae.Location = New System.Drawing.Point(90, 71)
        Me.txtIdCnae.Size = New System.Drawing.Size(60, 20)
        Me.txtIdCnae.Name = "txtIdCnae"
        '
        'txtCodigoCnae
        '
        Me.txtCodigoCnae.Location = New System.Drawing.Point(152, 71)
        Me.txtCodigoCnae.Size = New System.Drawing.Size(90, 20)
        Me.txtCodigoCnae.Name = "txtCodigoCnae"
        Me.txtCodigoCnae.ReadOnly = True
        Me.txtCodigoCnae.TabStop = False
        '
        'btPesquisarCnae
        '
        Me.btPesquisarCnae.Location = New System.Drawing.Point(244, 70)
        Me.btPesquisarCnae.Size = New System.Drawing.Size(28, 22)
        Me.btPesquisarCnae.Name = "btPesquisarCnae"
        Me.btPesquisarCnae.Text = "..."
        '
        'txtDescricaoCnae
        '
        Me.txtDescricaoCnae.Location = New System.Drawing.Point(276, 71)
        Me.txtDescricaoCnae.Size = New System.Drawing.Size(564, 20)
        Me.txtDescricaoCnae.Name = "txtDescricaoCnae"
        Me.txtDescricaoCnae.ReadOnly = True
        Me.txtDescricaoCnae.TabStop = False
        '
        'Lbl_Numero_Caixa
        '
        Me.Lbl_Numero_Caixa.AutoSize = True
        Me.Lbl_Numero_Caixa.Location = New System.Drawing.Point(10, 100)
        Me.Lbl_Numero_Caixa.Name = "Lbl_Numero_Caixa"
        Me.Lbl_Numero_Caixa.Text = "Nº Caixa:"
        '
        'Txt_Numero_Caixa
        '
        Me.Txt_Numero_Caixa.Location = New System.Drawing.Point(90, 97)
        Me.Txt_Numero_Caixa.Size = New System.Drawing.Size(80, 20)
        Me.Txt_Numero_Caixa.Name = "Txt_Numero_Caixa"
        '
        'lblZLC
        '
        Me.lblZLC.AutoSize = True
        Me.lblZLC.Location = New System.Drawing.Point(180, 100)
        Me.lblZLC.Name = "lblZLC"
        Me.lblZLC.Visible = False
        Me.lblZLC.Text = "Z/L/C:"
        '
        'txtZona
        '
        Me.txtZona.Location = New System.Drawing.Point(230, 97)
        Me.txtZona.Size = New System.Drawing.Size(40, 20)
        Me.txtZona.Name = "txtZona"
        Me.txtZona.Visible = False
        '
        'txtLivro
        '
        Me.txtLivro.Location = New System.Drawing.Point(280, 97)
        Me.txtLivro.Size = New System.Drawing.Size(40, 20)
        Me.txtLivro.Name = "txtLivro"
        Me.txtLivro.Visible = False
        '
        'txtConta
        '
        Me.txtConta.Location = New System.Drawing.Point(330, 97)
        Me.txtConta.Size = New System.Drawing.Size(60, 20)
        Me.txtConta.Name = "txtConta"
        Me.txtConta.Visible = False
        '
        'btPesqZLC
        '
        Me.btPesqZLC.Location = New System.Drawing.Point(392, 96)
        Me.btPesqZLC.Size = New System.Drawing.Size(28, 22)
        Me.btPesqZLC.Name = "btPesqZLC"
        Me.btPesqZLC.Visible = False
        Me.btPesqZLC.Text = "..."
        '
        'GroupBox11
        '
        Me.GroupBox11.Controls.Add(Me.cmbConjunto)
        Me.GroupBox11.Controls.Add(Me.Label71)
        Me.GroupBox11.Controls.Add(Me.cbRegiao)
        Me.GroupBox11.Controls.Add(Me.Label49)
        Me.GroupBox11.Controls.Add(Me.cbTensao)
        Me.GroupBox11.Controls.Add(Me.Label48)
        Me.GroupBox11.Controls.Add(Me.cbFaseLigacao)
        Me.GroupBox11.Controls.Add(Me.Label45)
        Me.GroupBox11.Controls.Add(Me.cbFase)
        Me.GroupBox11.Controls.Add(Me.Label40)
        Me.GroupBox11.Location = New System.Drawing.Point(6, 140)
        Me.GroupBox11.Size = New System.Drawing.Size(856, 50)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Text = "Ligação"
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(10, 22)
        Me.Label40.Name = "Label40"
        Me.Label40.Text = "Tipo Fase:"
        '
        'cbFase
        '
        Me.cbFase.Location = New System.Drawing.Point(80, 19)
        Me.cbFase.Size = New System.Drawing.Size(110, 21)
        Me.cbFase.Name = "cbFase"
        Me.cbFase.AccessibleDescription = "Tipo Fase"
        Me.cbFase.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbFase.Items.AddRange(New Object() {"Monofásico", "Bifásico", "Trifásico"})
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Location = New System.Drawing.Point(200, 22)
        Me.Label45.Name = "Label45"
        Me.Label45.Text = "Fase Ligação:"
        '
        'cbFaseLigacao
        '
        Me.cbFaseLigacao.Location = New System.Drawing.Point(280, 19)
        Me.cbFaseLigacao.Size = New System.Drawing.Size(70, 21)
        Me.cbFaseLigacao.Name = "cbFaseLigacao"
        Me.cbFaseLigacao.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbFaseLigacao.Items.AddRange(New Object() {"", "AN", "BN", "CN", "ABN", "ACN", "BCN", "ABCN", "AB", "AC", "BC", "ABC"})
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Location = New System.Drawing.Point(360, 22)
        Me.Label48.Name = "Label48"
        Me.Label48.Text = "Tensão:"
        '
        'cbTensao
        '
        Me.cbTensao.Location = New System.Drawing.Point(410, 19)
        Me.cbTensao.Size = New System.Drawing.Size(100, 21)
        Me.cbTensao.Name = "cbTensao"
        Me.cbTensao.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Location = New System.Drawing.Point(520, 22)
        Me.Label49.Name = "Label49"
        Me.Label49.Text = "Região:"
        '
        'cbRegiao
        '
        Me.cbRegiao.Location = New System.Drawing.Point(570, 19)
        Me.cbRegiao.Size = New System.Drawing.Size(100, 21)
        Me.cbRegiao.Name = "cbRegiao"
        Me.cbRegiao.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbRegiao.Items.AddRange(New Object() {"Urbana", "Rural"})
        '
        'Label71
        '
        Me.Label71.AutoSize = True
        Me.Label71.Location = New System.Drawing.Point(680, 22)
        Me.Label71.Name = "Label71"
        Me.Label71.Text = "Conjunto:"
        '
        'cmbConjunto
        '
        Me.cmbConjunto.Location = New System.Drawing.Point(740, 19)
        Me.cmbConjunto.Size = New System.Drawing.Size(100, 21)
        Me.cmbConjunto.Name = "cmbConjunto"
        Me.cmbConjunto.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.txtCepUc)
        Me.GroupBox4.Controls.Add(Me.Label19)
        Me.GroupBox4.Controls.Add(Me.txtUfUc)
        Me.GroupBox4.Controls.Add(Me.Label20)
        Me.GroupBox4.Controls.Add(Me.txtMunicipioUc)
        Me.GroupBox4.Controls.Add(Me.Label8)
        Me.GroupBox4.Controls.Add(Me.txtDistritoUc)
        Me.GroupBox4.Controls.Add(Me.Label10)
        Me.GroupBox4.Controls.Add(Me.txtBairroUc)
        Me.GroupBox4.Controls.Add(Me.Label9)
        Me.GroupBox4.Controls.Add(Me.txtLoteUc)
        Me.GroupBox4.Controls.Add(Me.Label60)
        Me.GroupBox4.Controls.Add(Me.txtComplementoUc)
        Me.GroupBox4.Controls.Add(Me.Label11)
        Me.GroupBox4.Controls.Add(Me.txtQuadraUc)
        Me.GroupBox4.Controls.Add(Me.Label61)
        Me.GroupBox4.Controls.Add(Me.txtNumeroUc)
        Me.GroupBox4.Controls.Add(Me.Label7)
        Me.GroupBox4.Controls.Add(Me.txtLogradouroUc)
        Me.GroupBox4.Controls.Add(Me.Label6)
        Me.GroupBox4.Controls.Add(Me.btLimparFormEndereco)
        Me.GroupBox4.Controls.Add(Me.btAddLogra)
        Me.GroupBox4.Controls.Add(Me.btPesqEnderecoUc)
        Me.GroupBox4.Controls.Add(Me.txtCodigoEnderecoUc)
        Me.GroupBox4.Location = New System.Drawing.Point(6, 192)
        Me.GroupBox4.Size = New System.Drawing.Size(856, 100)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Text = "Endereço da Unidade Consumidora"
        '
        'txtCodigoEnderecoUc
        '
        Me.txtCodigoEnderecoUc.Location = New System.Drawing.Point(10, 19)
        Me.txtCodigoEnderecoUc.Size = New System.Drawing.Size(60, 20)
        Me.txtCodigoEnderecoUc.Name = "txtCodigoEnderecoUc"
        Me.txtCodigoEnderecoUc.ReadOnly = True
        Me.txtCodigoEnderecoUc.TabStop = False
        '
        'btPesqEnderecoUc
        '
        Me.btPesqEnderecoUc.Location = New System.Drawing.Point(72, 18)
        Me.btPesqEnderecoUc.Size = New System.Drawing.Size(28, 22)
        Me.btPesqEnderecoUc.Name = "btPesqEnderecoUc"
        Me.btPesqEnderecoUc.Text = "..."
        '
        'btAddLogra
        '
        Me.btAddLogra.Location = New System.Drawing.Point(102, 18)
        Me.btAddLogra.Size = New System.Drawing.Size(28, 22)
        Me.btAddLogra.Name = "btAddLogra"
        Me.btAddLogra.Visible = False
        Me.btAddLogra.Text = "+"
        '
        'btLimparFormEndereco
        '
        Me.btLimparFormEndereco.Location = New System.Drawing.Point(132, 18)
        Me.btLimparFormEndereco.Size = New System.Drawing.Size(28, 22)
        Me.btLimparFormEndereco.Name = "btLimparFormEndereco"
        Me.btLimparFormEndereco.Visible = False
        Me.btLimparFormEndereco.Text = "X"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(170, 22)
        Me.Label6.Name = "Label6"
        Me.Label6.Text = "Logradouro:"
        '
        'txtLogradouroUc
        '
        Me.txtLogradouroUc.Location = New System.Drawing.Point(240, 19)
        Me.txtLogradouroUc.Size = New System.Drawing.Size(330, 20)
        Me.txtLogradouroUc.Name = "txtLogradouroUc"
        Me.txtLogradouroUc.AccessibleDescription = "Logradouro da UC"
        Me.txtLogradouroUc.ReadOnly = True
        Me.txtLogradouroUc.TabStop = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(580, 22)
        Me.Label7.Name = "Label7"
        Me.Label7.Text = "Número:"
        '
        'txtNumeroUc
        '
        Me.txtNumeroUc.Location = New System.Drawing.Point(630, 19)
        Me.txtNumeroUc.Size = New System.Drawing.Size(60, 20)
        Me.txtNumeroUc.Name = "txtNumeroUc"
        Me.txtNumeroUc.AccessibleDescription = "Número da UC"
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.Location = New System.Drawing.Point(700, 22)
        Me.Label61.Name = "Label61"
        Me.Label61.Text = "Quadra:"
        '
        'txtQuadraUc
        '
        Me.txtQuadraUc.Location = New System.Drawing.Point(750, 19)
        Me.txtQuadraUc.Size = New System.Drawing.Size(90, 20)
        Me.txtQuadraUc.Name = "txtQuadraUc"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(10, 48)
        Me.Label11.Name = "Label11"
        Me.Label11.Text = "Complemento:"
        '
        'txtComplementoUc
        '
        Me.txtComplementoUc.Location = New System.Drawing.Point(90, 45)
        Me.txtComplementoUc.Size = New System.Drawing.Size(280, 20)
        Me.txtComplementoUc.Name = "txtComplementoUc"
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.Location = New System.Drawing.Point(380, 48)
        Me.Label60.Name = "Label60"
        Me.Label60.Text = "Lote:"
        '
        'txtLoteUc
        '
        Me.txtLoteUc.Location = New System.Drawing.Point(420, 45)
        Me.txtLoteUc.Size = New System.Drawing.Size(60, 20)
        Me.txtLoteUc.Name = "txtLoteUc"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(490, 48)
        Me.Label9.Name = "Label9"
        Me.Label9.Text = "Bairro:"
        '
        'txtBairroUc
        '
        Me.txtBairroUc.Location = New System.Drawing.Point(540, 45)
        Me.txtBairroUc.Size = New System.Drawing.Size(300, 20)
        Me.txtBairroUc.Name = "txtBairroUc"
        Me.txtBairroUc.ReadOnly = True
        Me.txtBairroUc.TabStop = False
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(10, 74)
        Me.Label10.Name = "Label10"
        Me.Label10.Text = "Distrito:"
        '
        'txtDistritoUc
        '
        Me.txtDistritoUc.Location = New System.Drawing.Point(90, 71)
        Me.txtDistritoUc.Size = New System.Drawing.Size(180, 20)
        Me.txtDistritoUc.Name = "txtDistritoUc"
        Me.txtDistritoUc.ReadOnly = True
        Me.txtDistritoUc.TabStop = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(280, 74)
        Me.Label8.Name = "Label8"
        Me.Label8.Text = "Município:"
        '
        'txtMunicipioUc
        '
        Me.txtMunicipioUc.Location = New System.Drawing.Point(345, 71)
        Me.txtMunicipioUc.Size = New System.Drawing.Size(200, 20)
        Me.txtMunicipioUc.Name = "txtMunicipioUc"
        Me.txtMunicipioUc.ReadOnly = True
        Me.txtMunicipioUc.TabStop = False
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(555, 74)
        Me.Label20.Name = "Label20"
        Me.Label20.Text = "UF:"
        '
        'txtUfUc
        '
        Me.txtUfUc.Location = New System.Drawing.Point(580, 71)
        Me.txtUfUc.Size = New System.Drawing.Size(40, 20)
        Me.txtUfUc.Name = "txtUfUc"
        Me.txtUfUc.ReadOnly = True
        Me.txtUfUc.TabStop = False
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(630, 74)
        Me.Label19.Name = "Label19"
        Me.Label19.Text = "CEP:"
        '
        'txtCepUc
        '
        Me.txtCepUc.Location = New System.Drawing.Point(665, 71)
        Me.txtCepUc.Size = New System.Drawing.Size(90, 20)
        Me.txtCepUc.Name = "txtCepUc"
        Me.txtCepUc.ReadOnly = True
        Me.txtCepUc.TabStop = False
        '
        'GroupBox12
        '
        Me.GroupBox12.Controls.Add(Me.dtpDataAgendamentoVistoria)
        Me.GroupBox12.Controls.Add(Me.chkEstufa)
        Me.GroupBox12.Controls.Add(Me.chkAparelhoSaude)
        Me.GroupBox12.Controls.Add(Me.cbDataVencimento)
        Me.GroupBox12.Controls.Add(Me.Label44)
        Me.GroupBox12.Location = New System.Drawing.Point(6, 294)
        Me.GroupBox12.Size = New System.Drawing.Size(300, 70)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.Text = "Vencimento / Agendamento da Vistoria"
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Location = New System.Drawing.Point(10, 22)
        Me.Label44.Name = "Label44"
        Me.Label44.Text = "Vencimento:"
        '
        'cbDataVencimento
        '
        Me.cbDataVencimento.Location = New System.Drawing.Point(80, 19)
        Me.cbDataVencimento.Size = New System.Drawing.Size(60, 21)
        Me.cbDataVencimento.Name = "cbDataVencimento"
        Me.cbDataVencimento.AccessibleDescription = "Dia de vencimento"
        Me.cbDataVencimento.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'chkAparelhoSaude
        '
        Me.chkAparelhoSaude.Location = New System.Drawing.Point(10, 46)
        Me.chkAparelhoSaude.Size = New System.Drawing.Size(130, 17)
        Me.chkAparelhoSaude.Name = "chkAparelhoSaude"
        Me.chkAparelhoSaude.Text = "Aparelho de Saúde"
        '
        'chkEstufa
        '
        Me.chkEstufa.Location = New System.Drawing.Point(150, 46)
        Me.chkEstufa.Size = New System.Drawing.Size(100, 17)
        Me.chkEstufa.Name = "chkEstufa"
        Me.chkEstufa.Text = "Estufa"
        '
        'GroupBox15
        '
        Me.GroupBox15.Controls.Add(Me.cbLocalizacaoProxima)
        Me.GroupBox15.Controls.Add(Me.Label43)
        Me.GroupBox15.Controls.Add(Me.txtNomeUCProxima)
        Me.GroupBox15.Controls.Add(Me.Label42)
        Me.GroupBox15.Controls.Add(Me.btPesqUCProxima)
        Me.GroupBox15.Controls.Add(Me.txtCodigoUCProxima)
        Me.GroupBox15.Location = New System.Drawing.Point(312, 294)
        Me.GroupBox15.Size = New System.Drawing.Size(550, 70)
        Me.GroupBox15.Name = "GroupBox15"
        Me.GroupBox15.Text = "Unidade Consumidora Próxima"
        '
        'txtCodigoUCProxima
        '
        Me.txtCodigoUCProxima.Location = New System.Drawing.Point(10, 19)
        Me.txtCodigoUCProxima.Size = New System.Drawing.Size(70, 20)
        Me.txtCodigoUCProxima.Name = "txtCodigoUCProxima"
        Me.txtCodigoUCProxima.ReadOnly = True
        Me.txtCodigoUCProxima.TabStop = False
        '
        'btPesqUCProxima
        '
        Me.btPesqUCProxima.Location = New System.Drawing.Point(82, 18)
        Me.btPesqUCProxima.Size = New System.Drawing.Size(28, 22)
        Me.btPesqUCProxima.Name = "btPesqUCProxima"
        Me.btPesqUCProxima.Text = "..."
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(115, 22)
        Me.Label42.Name = "Label42"
        Me.Label42.Text = "Nome:"
        '
        'txtNomeUCProxima
        '
        Me.txtNomeUCProxima.Location = New System.Drawing.Point(155, 19)
        Me.txtNomeUCProxima.Size = New System.Drawing.Size(385, 20)
        Me.txtNomeUCProxima.Name = "txtNomeUCProxima"
        Me.txtNomeUCProxima.ReadOnly = True
        Me.txtNomeUCProxima.TabStop = False
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Location = New System.Drawing.Point(10, 46)
        Me.Label43.Name = "Label43"
        Me.Label43.Text = "Localização:"
        '
        'cbLocalizacaoProxima
        '
        Me.cbLocalizacaoProxima.Location = New System.Drawing.Point(90, 43)
        Me.cbLocalizacaoProxima.Size = New System.Drawing.Size(200, 21)
        Me.cbLocalizacaoProxima.Name = "cbLocalizacaoProxima"
        Me.cbLocalizacaoProxima.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbLocalizacaoProxima.Items.AddRange(New Object() {"Ao lado", "Em frente", "Atrás", "Na mesma rua"})
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.chkDoacaoRamal)
        Me.GroupBox6.Controls.Add(Me.chkDoacaoPadrao)
        Me.GroupBox6.Controls.Add(Me.chkDoacaoKit)
        Me.GroupBox6.Controls.Add(Me.rbDoacaoNaoAplica)
        Me.GroupBox6.Controls.Add(Me.rbDoacaoNaoAceito)
        Me.GroupBox6.Controls.Add(Me.rbDoacaoAceito)
        Me.GroupBox6.Location = New System.Drawing.Point(6, 366)
        Me.GroupBox6.Size = New System.Drawing.Size(856, 46)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Text = "Doação de Materiais"
        '
        'rbDoacaoAceito
        '
        Me.rbDoacaoAceito.Location = New System.Drawing.Point(10, 19)
        Me.rbDoacaoAceito.Size = New System.Drawing.Size(70, 17)
        Me.rbDoacaoAceito.Name = "rbDoacaoAceito"
        Me.rbDoacaoAceito.Text = "Aceito"
        '
        'rbDoacaoNaoAceito
        '
        Me.rbDoacaoNaoAceito.Location = New System.Drawing.Point(90, 19)
        Me.rbDoacaoNaoAceito.Size = New System.Drawing.Size(90, 17)
        Me.rbDoacaoNaoAceito.Name = "rbDoacaoNaoAceito"
        Me.rbDoacaoNaoAceito.Text = "Não aceito"
        '
        'rbDoacaoNaoAplica
        '
        Me.rbDoacaoNaoAplica.Location = New System.Drawing.Point(190, 19)
        Me.rbDoacaoNaoAplica.Size = New System.Drawing.Size(90, 17)
        Me.rbDoacaoNaoAplica.Name = "rbDoacaoNaoAplica"
        Me.rbDoacaoNaoAplica.Checked = True
        Me.rbDoacaoNaoAplica.Text = "Não se aplica"
        '
        'chkDoacaoKit
        '
        Me.chkDoacaoKit.Location = New System.Drawing.Point(320, 19)
        Me.chkDoacaoKit.Size = New System.Drawing.Size(60, 17)
        Me.chkDoacaoKit.Name = "chkDoacaoKit"
        Me.chkDoacaoKit.Enabled = False
        Me.chkDoacaoKit.Text = "Kit"
        '
        'chkDoacaoPadrao
        '
        Me.chkDoacaoPadrao.Location = New System.Drawing.Point(390, 19)
        Me.chkDoacaoPadrao.Size = New System.Drawing.Size(70, 17)
        Me.chkDoacaoPadrao.Name = "chkDoacaoPadrao"
        Me.chkDoacaoPadrao.Enabled = False
        Me.chkDoacaoPadrao.Text = "Padrão"
        '
        'chkDoacaoRamal
        '
        Me.chkDoacaoRamal.Location = New System.Drawing.Point(470, 19)
        Me.chkDoacaoRamal.Size = New System.Drawing.Size(70, 17)
        Me.chkDoacaoRamal.Name = "chkDoacaoRamal"
        Me.chkDoacaoRamal.Enabled = False
        Me.chkDoacaoRamal.Text = "Ramal"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.txtTotalFaturaAberto)
        Me.GroupBox5.Controls.Add(Me.Label17)
        Me.GroupBox5.Controls.Add(Me.txtQtdeFaturasAberto)
        Me.GroupBox5.Controls.Add(Me.Label16)
        Me.GroupBox5.Controls.Add(Me.lvFaturaAberto)
        Me.GroupBox5.Location = New System.Drawing.Point(6, 414)
        Me.GroupBox5.Size = New System.Drawing.Size(856, 76)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Text = "Faturas em Aberto do Solicitante"
        '
        'lvFaturaAberto
        '
        Me.lvFaturaAberto.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colNumNf, Me.colMesAno, Me.colValor})
        Me.lvFaturaAberto.Location = New System.Drawing.Point(10, 16)
        Me.lvFaturaAberto.Size = New System.Drawing.Size(500, 54)
        Me.lvFaturaAberto.Name = "lvFaturaAberto"
        Me.lvFaturaAberto.FullRowSelect = True
        Me.lvFaturaAberto.GridLines = True
        Me.lvFaturaAberto.View = System.Windows.Forms.View.Details
        '
        'colNumNf
        '
        Me.colNumNf.Width = 120
        Me.colNumNf.Text = "Nota Fiscal"
        '
        'colMesAno
        '
        Me.colMesAno.Width = 100
        Me.colMesAno.Text = "Mês/Ano"
        '
        'colValor
        '
        Me.colValor.Width = 120
        Me.colValor.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.colValor.Text = "Valor"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(520, 22)
        Me.Label16.Name = "Label16"
        Me.Label16.Text = "Qtde:"
        '
        'txtQtdeFaturasAberto
        '
        Me.txtQtdeFaturasAberto.Location = New System.Drawing.Point(600, 19)
        Me.txtQtdeFaturasAberto.Size = New System.Drawing.Size(60, 20)
        Me.txtQtdeFaturasAberto.Name = "txtQtdeFaturasAberto"
        Me.txtQtdeFaturasAberto.ReadOnly = True
        Me.txtQtdeFaturasAberto.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(520, 48)
        Me.Label17.Name = "Label17"
        Me.Label17.Text = "Total:"
        '
        'txtTotalFaturaAberto
        '
        Me.txtTotalFaturaAberto.Location = New System.Drawing.Point(600, 45)
        Me.txtTotalFaturaAberto.Size = New System.Drawing.Size(100, 20)
        Me.txtTotalFaturaAberto.Name = "txtTotalFaturaAberto"
        Me.txtTotalFaturaAberto.ReadOnly = True
        Me.txtTotalFaturaAberto.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.cmbEstadoCivil)
        Me.GroupBox7.Controls.Add(Me.Label72)
        Me.GroupBox7.Controls.Add(Me.btRefreshNacionalidade)
        Me.GroupBox7.Controls.Add(Me.cmbNacionalidade)
        Me.GroupBox7.Controls.Add(Me.Label70)
        Me.GroupBox7.Controls.Add(Me.txtIe)
        Me.GroupBox7.Controls.Add(Me.Label32)
        Me.GroupBox7.Controls.Add(Me.txtEmissorRG)
        Me.GroupBox7.Controls.Add(Me.Label69)
        Me.GroupBox7.Controls.Add(Me.txtRg)
        Me.GroupBox7.Controls.Add(Me.Label31)
        Me.GroupBox7.Controls.Add(Me.txtDataNascimento)
        Me.GroupBox7.Controls.Add(Me.Label33)
        Me.GroupBox7.Controls.Add(Me.txtNomeConsumidor)
        Me.GroupBox7.Controls.Add(Me.Label30)
        Me.GroupBox7.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox7.Size = New System.Drawing.Size(856, 100)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Text = "Dados do Consumidor"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(10, 22)
        Me.Label30.Name = "Label30"
        Me.Label30.Text = "Nome:"
        '
        'txtNomeConsumidor
        '
        Me.txtNomeConsumidor.Location = New System.Drawing.Point(90, 19)
        Me.txtNomeConsumidor.Size = New System.Drawing.Size(450, 20)
        Me.txtNomeConsumidor.Name = "txtNomeConsumidor"
        Me.txtNomeConsumidor.AccessibleDescription = "Nome do consumidor"
        Me.txtNomeConsumidor.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(550, 22)
        Me.Label33.Name = "Label33"
        Me.Label33.Text = "Nascimento:"
        '
        'txtDataNascimento
        '
        Me.txtDataNascimento.Location = New System.Drawing.Point(630, 19)
        Me.txtDataNascimento.Size = New System.Drawing.Size(90, 20)
        Me.txtDataNascimento.Name = "txtDataNascimento"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(10, 48)
        Me.Label31.Name = "Label31"
        Me.Label31.Text = "RG:"
        '
        'txtRg
        '
        Me.txtRg.Location = New System.Drawing.Point(90, 45)
        Me.txtRg.Size = New System.Drawing.Size(130, 20)
        Me.txtRg.Name = "txtRg"
        '
        'Label69
        '
        Me.Label69.AutoSize = True
        Me.Label69.Location = New System.Drawing.Point(230, 48)
        Me.Label69.Name = "Label69"
        Me.Label69.Text = "Emissor:"
        '
        'txtEmissorRG
        '
        Me.txtEmissorRG.Location = New System.Drawing.Point(285, 45)
        Me.txtEmissorRG.Size = New System.Drawing.Size(80, 20)
        Me.txtEmissorRG.Name = "txtEmissorRG"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(375, 48)
        Me.Label32.Name = "Label32"
        Me.Label32.Text = "IE:"
        '
        'txtIe
        '
        Me.txtIe.Location = New System.Drawing.Point(400, 45)
        Me.txtIe.Size = New System.Drawing.Size(140, 20)
        Me.txtIe.Name = "txtIe"
        '
        'Label70
        '
        Me.Label70.AutoSize = True
        Me.Label70.Location = New System.Drawing.Point(10, 74)
        Me.Label70.Name = "Label70"
        Me.Label70.Text = "Nacionalidade:"
        '
        'cmbNacionalidade
        '
        Me.cmbNacionalidade.Location = New System.Drawing.Point(90, 71)
        Me.cmbNacionalidade.Size = New System.Drawing.Size(180, 21)
        Me.cmbNacionalidade.Name = "cmbNacionalidade"
        '
        'btRefreshNacionalidade
        '
        Me.btRefreshNacionalidade.Location = New System.Drawing.Point(272, 70)
        Me.btRefreshNacionalidade.Size = New System.Drawing.Size(28, 22)
        Me.btRefreshNacionalidade.Name = "btRefreshNacionalidade"
        Me.btRefreshNacionalidade.Visible = False
        Me.btRefreshNacionalidade.Text = "R"
        '
        'Label72
        '
        Me.Label72.AutoSize = True
        Me.Label72.Location = New System.Drawing.Point(310, 74)
        Me.Label72.Name = "Label72"
        Me.Label72.Text = "Estado Civil:"
        '
        'cmbEstadoCivil
        '
        Me.cmbEstadoCivil.Location = New System.Drawing.Point(385, 71)
        Me.cmbEstadoCivil.Size = New System.Drawing.Size(155, 21)
        Me.cmbEstadoCivil.Name = "cmbEstadoCivil"
        Me.cmbEstadoCivil.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbEstadoCivil.Items.AddRange(New Object() {"Solteiro(a)", "Casado(a)", "Separado(a)", "Divorciado(a)", "Viúvo(a)", "União Estável"})
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.txtNomeMae)
        Me.GroupBox9.Controls.Add(Me.Label39)
        Me.GroupBox9.Controls.Add(Me.txtNomePai)
        Me.GroupBox9.Controls.Add(Me.Label38)
        Me.GroupBox9.Location = New System.Drawing.Point(6, 108)
        Me.GroupBox9.Size = New System.Drawing.Size(856, 50)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Text = "Filiação"
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(10, 22)
        Me.Label38.Name = "Label38"
        Me.Label38.Text = "Pai:"
        '
        'txtNomePai
        '
        Me.txtNomePai.Location = New System.Drawing.Point(50, 19)
        Me.txtNomePai.Size = New System.Drawing.Size(370, 20)
        Me.txtNomePai.Name = "txtNomePai"
        Me.txtNomePai.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(430, 22)
        Me.Label39.Name = "Label39"
        Me.Label39.Text = "Mãe:"
        '
        'txtNomeMae
        '
        Me.txtNomeMae.Location = New System.Drawing.Point(470, 19)
        Me.txtNomeMae.Size = New System.Drawing.Size(370, 20)
        Me.txtNomeMae.Name = "txtNomeMae"
        Me.txtNomeMae.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.txtFaxConsumidor)
        Me.GroupBox8.Controls.Add(Me.Label37)
        Me.GroupBox8.Controls.Add(Me.txtCelularConsumidor)
        Me.GroupBox8.Controls.Add(Me.Label36)
        Me.GroupBox8.Controls.Add(Me.txtTelefoneConsumidor)
        Me.GroupBox8.Controls.Add(Me.Label35)
        Me.GroupBox8.Controls.Add(Me.txtEmailConsumidor)
        Me.GroupBox8.Controls.Add(Me.Label34)
        Me.GroupBox8.Location = New System.Drawing.Point(6, 160)
        Me.GroupBox8.Size = New System.Drawing.Size(856, 50)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Text = "Contatos"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(10, 22)
        Me.Label34.Name = "Label34"
        Me.Label34.Text = "E-mail:"
        '
        'txtEmailConsumidor
        '
        Me.txtEmailConsumidor.Location = New System.Drawing.Point(60, 19)
        Me.txtEmailConsumidor.Size = New System.Drawing.Size(260, 20)
        Me.txtEmailConsumidor.Name = "txtEmailConsumidor"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(330, 22)
        Me.Label35.Name = "Label35"
        Me.Label35.Text = "Telefone:"
        '
        'txtTelefoneConsumidor
        '
        Me.txtTelefoneConsumidor.Location = New System.Drawing.Point(390, 19)
        Me.txtTelefoneConsumidor.Size = New System.Drawing.Size(110, 20)
        Me.txtTelefoneConsumidor.Name = "txtTelefoneConsumidor"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(510, 22)
        Me.Label36.Name = "Label36"
        Me.Label36.Text = "Celular:"
        '
        'txtCelularConsumidor
        '
        Me.txtCelularConsumidor.Location = New System.Drawing.Point(560, 19)
        Me.txtCelularConsumidor.Size = New System.Drawing.Size(110, 20)
        Me.txtCelularConsumidor.Name = "txtCelularConsumidor"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(680, 22)
        Me.Label37.Name = "Label37"
        Me.Label37.Text = "Fax:"
        '
        'txtFaxConsumidor
        '
        Me.txtFaxConsumidor.Location = New System.Drawing.Point(710, 19)
        Me.txtFaxConsumidor.Size = New System.Drawing.Size(130, 20)
        Me.txtFaxConsumidor.Name = "txtFaxConsumidor"
        '
        'GroupBox10
        '
        Me.GroupBox10.Controls.Add(Me.txtContaCorrente)
        Me.GroupBox10.Controls.Add(Me.Label41)
        Me.GroupBox10.Controls.Add(Me.txtAgencia)
        Me.GroupBox10.Controls.Add(Me.Label46)
        Me.GroupBox10.Controls.Add(Me.cbBancos)
        Me.GroupBox10.Controls.Add(Me.Label47)
        Me.GroupBox10.Location = New System.Drawing.Point(6, 212)
        Me.GroupBox10.Size = New System.Drawing.Size(856, 50)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Text = "Informações Bancárias"
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Location = New System.Drawing.Point(10, 22)
        Me.Label47.Name = "Label47"
        Me.Label47.Text = "Banco:"
        '
        'cbBancos
        '
        Me.cbBancos.Location = New System.Drawing.Point(60, 19)
        Me.cbBancos.Size = New System.Drawing.Size(300, 21)
        Me.cbBancos.Name = "cbBancos"
        Me.cbBancos.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Location = New System.Drawing.Point(370, 22)
        Me.Label46.Name = "Label46"
        Me.Label46.Text = "Agência:"
        '
        'txtAgencia
        '
        Me.txtAgencia.Location = New System.Drawing.Point(430, 19)
        Me.txtAgencia.Size = New System.Drawing.Size(100, 20)
        Me.txtAgencia.Name = "txtAgencia"
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(540, 22)
        Me.Label41.Name = "Label41"
        Me.Label41.Text = "Conta:"
        '
        'txtContaCorrente
        '
        Me.txtContaCorrente.Location = New System.Drawing.Point(590, 19)
        Me.txtContaCorrente.Size = New System.Drawing.Size(150, 20)
        Me.txtContaCorrente.Name = "txtContaCorrente"
        '
        'grpEndereco
        '
        Me.grpEndereco.Controls.Add(Me.txtCepC)
        Me.grpEndereco.Controls.Add(Me.Label14)
        Me.grpEndereco.Controls.Add(Me.txtUfC)
        Me.grpEndereco.Controls.Add(Me.Label12)
        Me.grpEndereco.Controls.Add(Me.txtMunicipioC)
        Me.grpEndereco.Controls.Add(Me.Label27)
        Me.grpEndereco.Controls.Add(Me.txtDistritoC)
        Me.grpEndereco.Controls.Add(Me.Label25)
        Me.grpEndereco.Controls.Add(Me.txtBairroC)
        Me.grpEndereco.Controls.Add(Me.Label26)
        Me.grpEndereco.Controls.Add(Me.txtLoteC)
        Me.grpEndereco.Controls.Add(Me.Label59)
        Me.grpEndereco.Controls.Add(Me.txtComplementoC)
        Me.grpEndereco.Controls.Add(Me.Label24)
        Me.grpEndereco.Controls.Add(Me.txtQuadraC)
        Me.grpEndereco.Controls.Add(Me.Label58)
        Me.grpEndereco.Controls.Add(Me.txtNumeroC)
        Me.grpEndereco.Controls.Add(Me.Label28)
        Me.grpEndereco.Controls.Add(Me.txtLogradouroC)
        Me.grpEndereco.Controls.Add(Me.Label29)
        Me.grpEndereco.Controls.Add(Me.btPesqEnderecoConsumidor)
        Me.grpEndereco.Controls.Add(Me.txtCodigoEnderecoC)
        Me.grpEndereco.Location = New System.Drawing.Point(6, 264)
        Me.grpEndereco.Size = New System.Drawing.Size(856, 100)
        Me.grpEndereco.Name = "grpEndereco"
        Me.grpEndereco.Text = "Endereço do Consumidor"
        '
        'txtCodigoEnderecoC
        '
        Me.txtCodigoEnderecoC.Location = New System.Drawing.Point(10, 19)
        Me.txtCodigoEnderecoC.Size = New System.Drawing.Size(60, 20)
        Me.txtCodigoEnderecoC.Name = "txtCodigoEnderecoC"
        Me.txtCodigoEnderecoC.ReadOnly = True
        Me.txtCodigoEnderecoC.TabStop = False
        '
        'btPesqEnderecoConsumidor
        '
        Me.btPesqEnderecoConsumidor.Location = New System.Drawing.Point(72, 18)
        Me.btPesqEnderecoConsumidor.Size = New System.Drawing.Size(28, 22)
        Me.btPesqEnderecoConsumidor.Name = "btPesqEnderecoConsumidor"
        Me.btPesqEnderecoConsumidor.Text = "..."
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(170, 22)
        Me.Label29.Name = "Label29"
        Me.Label29.Text = "Logradouro:"
        '
        'txtLogradouroC
        '
        Me.txtLogradouroC.Location = New System.Drawing.Point(240, 19)
        Me.txtLogradouroC.Size = New System.Drawing.Size(330, 20)
        Me.txtLogradouroC.Name = "txtLogradouroC"
        Me.txtLogradouroC.ReadOnly = True
        Me.txtLogradouroC.TabStop = False
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(580, 22)
        Me.Label28.Name = "Label28"
        Me.Label28.Text = "Número:"
        '
        'txtNumeroC
        '
        Me.txtNumeroC.Location = New System.Drawing.Point(630, 19)
        Me.txtNumeroC.Size = New System.Drawing.Size(60, 20)
        Me.txtNumeroC.Name = "txtNumeroC"
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.Location = New System.Drawing.Point(700, 22)
        Me.Label58.Name = "Label58"
        Me.Label58.Text = "Quadra:"
        '
        'txtQuadraC
        '
        Me.txtQuadraC.Location = New System.Drawing.Point(750, 19)
        Me.txtQuadraC.Size = New System.Drawing.Size(90, 20)
        Me.txtQuadraC.Name = "txtQuadraC"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(10, 48)
        Me.Label24.Name = "Label24"
        Me.Label24.Text = "Complemento:"
        '
        'txtComplementoC
        '
        Me.txtComplementoC.Location = New System.Drawing.Point(90, 45)
        Me.txtComplementoC.Size = New System.Drawing.Size(280, 20)
        Me.txtComplementoC.Name = "txtComplementoC"
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.Location = New System.Drawing.Point(380, 48)
        Me.Label59.Name = "Label59"
        Me.Label59.Text = "Lote:"
        '
        'txtLoteC
        '
        Me.txtLoteC.Location = New System.Drawing.Point(420, 45)
        Me.txtLoteC.Size = New System.Drawing.Size(60, 20)
        Me.txtLoteC.Name = "txtLoteC"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(490, 48)
        Me.Label26.Name = "Label26"
        Me.Label26.Text = "Bairro:"
        '
        'txtBairroC
        '
        Me.txtBairroC.Location = New System.Drawing.Point(540, 45)
        Me.txtBairroC.Size = New System.Drawing.Size(300, 20)
        Me.txtBairroC.Name = "txtBairroC"
        Me.txtBairroC.ReadOnly = True
        Me.txtBairroC.TabStop = False
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(10, 74)
        Me.Label25.Name = "Label25"
        Me.Label25.Text = "Distrito:"
        '
        'txtDistritoC
        '
        Me.txtDistritoC.Location = New System.Drawing.Point(90, 71)
        Me.txtDistritoC.Size = New System.Drawing.Size(180, 20)
        Me.txtDistritoC.Name = "txtDistritoC"
        Me.txtDistritoC.ReadOnly = True
        Me.txtDistritoC.TabStop = False
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(280, 74)
        Me.Label27.Name = "Label27"
        Me.Label27.Text = "Município:"
        '
        'txtMunicipioC
        '
        Me.txtMunicipioC.Location = New System.Drawing.Point(345, 71)
        Me.txtMunicipioC.Size = New System.Drawing.Size(200, 20)
        Me.txtMunicipioC.Name = "txtMunicipioC"
        Me.txtMunicipioC.ReadOnly = True
        Me.txtMunicipioC.TabStop = False
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(555, 74)
        Me.Label12.Name = "Label12"
        Me.Label12.Text = "UF:"
        '
        'txtUfC
        '
        Me.txtUfC.Location = New System.Drawing.Point(580, 71)
        Me.txtUfC.Size = New System.Drawing.Size(40, 20)
        Me.txtUfC.Name = "txtUfC"
        Me.txtUfC.ReadOnly = True
        Me.txtUfC.TabStop = False
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(630, 74)
        Me.Label14.Name = "Label14"
        Me.Label14.Text = "CEP:"
        '
        'txtCepC
        '
        Me.txtCepC.Location = New System.Drawing.Point(665, 71)
        Me.txtCepC.Size = New System.Drawing.Size(90, 20)
        Me.txtCepC.Name = "txtCepC"
        Me.txtCepC.ReadOnly = True
        Me.txtCepC.TabStop = False
        '
        'GroupBox13
        '
        Me.GroupBox13.Controls.Add(Me.txtCepEntrega)
        Me.GroupBox13.Controls.Add(Me.Label51)
        Me.GroupBox13.Controls.Add(Me.txtUfEntrega)
        Me.GroupBox13.Controls.Add(Me.Label50)
        Me.GroupBox13.Controls.Add(Me.txtMunicipioEntrega)
        Me.GroupBox13.Controls.Add(Me.Label55)
        Me.GroupBox13.Controls.Add(Me.txtDistritoEntrega)
        Me.GroupBox13.Controls.Add(Me.Label53)
        Me.GroupBox13.Controls.Add(Me.txtBairroEntrega)
        Me.GroupBox13.Controls.Add(Me.Label54)
        Me.GroupBox13.Controls.Add(Me.txtLoteEntrega)
        Me.GroupBox13.Controls.Add(Me.Label62)
        Me.GroupBox13.Controls.Add(Me.txtComplementoEntrega)
        Me.GroupBox13.Controls.Add(Me.Label52)
        Me.GroupBox13.Controls.Add(Me.txtQuadraEntrega)
        Me.GroupBox13.Controls.Add(Me.Label63)
        Me.GroupBox13.Controls.Add(Me.txtNumeroEntrega)
        Me.GroupBox13.Controls.Add(Me.Label56)
        Me.GroupBox13.Controls.Add(Me.txtLogradouroEntrega)
        Me.GroupBox13.Controls.Add(Me.Label57)
        Me.GroupBox13.Controls.Add(Me.btAddLograEntrega)
        Me.GroupBox13.Controls.Add(Me.btPesqEnderecoEntrega)
        Me.GroupBox13.Controls.Add(Me.txtCodigoEnderecoEntrega)
        Me.GroupBox13.Controls.Add(Me.chkUsarEnderecoUc)
        Me.GroupBox13.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox13.Size = New System.Drawing.Size(856, 124)
        Me.GroupBox13.Name = "GroupBox13"
        Me.GroupBox13.Text = "Endereço de Entrega"
        '
        'chkUsarEnderecoUc
        '
        Me.chkUsarEnderecoUc.Location = New System.Drawing.Point(10, 19)
        Me.chkUsarEnderecoUc.Size = New System.Drawing.Size(250, 17)
        Me.chkUsarEnderecoUc.Name = "chkUsarEnderecoUc"
        Me.chkUsarEnderecoUc.Text = "Usar o mesmo endereço da UC"
        '
        'txtCodigoEnderecoEntrega
        '
        Me.txtCodigoEnderecoEntrega.Location = New System.Drawing.Point(10, 43)
        Me.txtCodigoEnderecoEntrega.Size = New System.Drawing.Size(60, 20)
        Me.txtCodigoEnderecoEntrega.Name = "txtCodigoEnderecoEntrega"
        Me.txtCodigoEnderecoEntrega.ReadOnly = True
        Me.txtCodigoEnderecoEntrega.TabStop = False
        '
        'btPesqEnderecoEntrega
        '
        Me.btPesqEnderecoEntrega.Location = New System.Drawing.Point(72, 42)
        Me.btPesqEnderecoEntrega.Size = New System.Drawing.Size(28, 22)
        Me.btPesqEnderecoEntrega.Name = "btPesqEnderecoEntrega"
        Me.btPesqEnderecoEntrega.Text = "..."
        '
        'btAddLograEntrega
        '
        Me.btAddLograEntrega.Location = New System.Drawing.Point(102, 42)
        Me.btAddLograEntrega.Size = New System.Drawing.Size(28, 22)
        Me.btAddLograEntrega.Name = "btAddLograEntrega"
        Me.btAddLograEntrega.Visible = False
        Me.btAddLograEntrega.Text = "+"
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.Location = New System.Drawing.Point(170, 46)
        Me.Label57.Name = "Label57"
        Me.Label57.Text = "Logradouro:"
        '
        'txtLogradouroEntrega
        '
        Me.txtLogradouroEntrega.Location = New System.Drawing.Point(240, 43)
        Me.txtLogradouroEntrega.Size = New System.Drawing.Size(330, 20)
        Me.txtLogradouroEntrega.Name = "txtLogradouroEntrega"
        Me.txtLogradouroEntrega.ReadOnly = True
        Me.txtLogradouroEntrega.TabStop = False
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.Location = New System.Drawing.Point(580, 46)
        Me.Label56.Name = "Label56"
        Me.Label56.Text = "Número:"
        '
        'txtNumeroEntrega
        '
        Me.txtNumeroEntrega.Location = New System.Drawing.Point(630, 43)
        Me.txtNumeroEntrega.Size = New System.Drawing.Size(60, 20)
        Me.txtNumeroEntrega.Name = "txtNumeroEntrega"
        '
        'Label63
        '
        Me.Label63.AutoSize = True
        Me.Label63.Location = New System.Drawing.Point(700, 46)
        Me.Label63.Name = "Label63"
        Me.Label63.Text = "Quadra:"
        '
        'txtQuadraEntrega
        '
        Me.txtQuadraEntrega.Location = New System.Drawing.Point(750, 43)
        Me.txtQuadraEntrega.Size = New System.Drawing.Size(90, 20)
        Me.txtQuadraEntrega.Name = "txtQuadraEntrega"
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Location = New System.Drawing.Point(10, 72)
        Me.Label52.Name = "Label52"
        Me.Label52.Text = "Complemento:"
        '
        'txtComplementoEntrega
        '
        Me.txtComplementoEntrega.Location = New System.Drawing.Point(90, 69)
        Me.txtComplementoEntrega.Size = New System.Drawing.Size(280, 20)
        Me.txtComplementoEntrega.Name = "txtComplementoEntrega"
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.Location = New System.Drawing.Point(380, 72)
        Me.Label62.Name = "Label62"
        Me.Label62.Text = "Lote:"
        '
        'txtLoteEntrega
        '
        Me.txtLoteEntrega.Location = New System.Drawing.Point(420, 69)
        Me.txtLoteEntrega.Size = New System.Drawing.Size(60, 20)
        Me.txtLoteEntrega.Name = "txtLoteEntrega"
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Location = New System.Drawing.Point(490, 72)
        Me.Label54.Name = "Label54"
        Me.Label54.Text = "Bairro:"
        '
        'txtBairroEntrega
        '
        Me.txtBairroEntrega.Location = New System.Drawing.Point(540, 69)
        Me.txtBairroEntrega.Size = New System.Drawing.Size(300, 20)
        Me.txtBairroEntrega.Name = "txtBairroEntrega"
        Me.txtBairroEntrega.ReadOnly = True
        Me.txtBairroEntrega.TabStop = False
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Location = New System.Drawing.Point(10, 98)
        Me.Label53.Name = "Label53"
        Me.Label53.Text = "Distrito:"
        '
        'txtDistritoEntrega
        '
        Me.txtDistritoEntrega.Location = New System.Drawing.Point(90, 95)
        Me.txtDistritoEntrega.Size = New System.Drawing.Size(180, 20)
        Me.txtDistritoEntrega.Name = "txtDistritoEntrega"
        Me.txtDistritoEntrega.ReadOnly = True
        Me.txtDistritoEntrega.TabStop = False
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Location = New System.Drawing.Point(280, 98)
        Me.Label55.Name = "Label55"
        Me.Label55.Text = "Município:"
        '
        'txtMunicipioEntrega
        '
        Me.txtMunicipioEntrega.Location = New System.Drawing.Point(345, 95)
        Me.txtMunicipioEntrega.Size = New System.Drawing.Size(200, 20)
        Me.txtMunicipioEntrega.Name = "txtMunicipioEntrega"
        Me.txtMunicipioEntrega.ReadOnly = True
        Me.txtMunicipioEntrega.TabStop = False
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Location = New System.Drawing.Point(555, 98)
        Me.Label50.Name = "Label50"
        Me.Label50.Text = "UF:"
        '
        'txtUfEntrega
        '
        Me.txtUfEntrega.Location = New System.Drawing.Point(580, 95)
        Me.txtUfEntrega.Size = New System.Drawing.Size(40, 20)
        Me.txtUfEntrega.Name = "txtUfEntrega"
        Me.txtUfEntrega.ReadOnly = True
        Me.txtUfEntrega.TabStop = False
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Location = New System.Drawing.Point(630, 98)
        Me.Label51.Name = "Label51"
        Me.Label51.Text = "CEP:"
        '
        'txtCepEntrega
        '
        Me.txtCepEntrega.Location = New System.Drawing.Point(665, 95)
        Me.txtCepEntrega.Size = New System.Drawing.Size(90, 20)
        Me.txtCepEntrega.Name = "txtCepEntrega"
        Me.txtCepEntrega.ReadOnly = True
        Me.txtCepEntrega.TabStop = False
        '
        'GroupBox14
        '
        Me.GroupBox14.Controls.Add(Me.txtNomeUcAgrupa)
        Me.GroupBox14.Controls.Add(Me.btLimparUcAgrupa)
        Me.GroupBox14.Controls.Add(Me.btPesquisarUcAgrupa)
        Me.GroupBox14.Controls.Add(Me.txtCodigoUcAgrupa)
        Me.GroupBox14.Controls.Add(Me.Label66)
        Me.GroupBox14.Controls.Add(Me.cbAgrupamentos)
        Me.GroupBox14.Controls.Add(Me.Label65)
        Me.GroupBox14.Location = New System.Drawing.Point(6, 132)
        Me.GroupBox14.Size = New System.Drawing.Size(856, 76)
        Me.GroupBox14.Name = "GroupBox14"
        Me.GroupBox14.Text = "Agrupamento de Faturas"
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.Location = New System.Drawing.Point(10, 22)
        Me.Label65.Name = "Label65"
        Me.Label65.Text = "Forma de Entrega:"
        '
        'cbAgrupamentos
        '
        Me.cbAgrupamentos.Location = New System.Drawing.Point(130, 19)
        Me.cbAgrupamentos.Size = New System.Drawing.Size(300, 21)
        Me.cbAgrupamentos.Name = "cbAgrupamentos"
        Me.cbAgrupamentos.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'Label66
        '
        Me.Label66.AutoSize = True
        Me.Label66.Location = New System.Drawing.Point(10, 48)
        Me.Label66.Name = "Label66"
        Me.Label66.Text = "Unidade Consumidora:"
        '
        'txtCodigoUcAgrupa
        '
        Me.txtCodigoUcAgrupa.Location = New System.Drawing.Point(130, 45)
        Me.txtCodigoUcAgrupa.Size = New System.Drawing.Size(70, 20)
        Me.txtCodigoUcAgrupa.Name = "txtCodigoUcAgrupa"
        '
        'btPesquisarUcAgrupa
        '
        Me.btPesquisarUcAgrupa.Location = New System.Drawing.Point(202, 44)
        Me.btPesquisarUcAgrupa.Size = New System.Drawing.Size(28, 22)
        Me.btPesquisarUcAgrupa.Name = "btPesquisarUcAgrupa"
        Me.btPesquisarUcAgrupa.Text = "..."
        '
        'btLimparUcAgrupa
        '
        Me.btLimparUcAgrupa.Location = New System.Drawing.Point(232, 44)
        Me.btLimparUcAgrupa.Size = New System.Drawing.Size(28, 22)
        Me.btLimparUcAgrupa.Name = "btLimparUcAgrupa"
        Me.btLimparUcAgrupa.Text = "X"
        '
        'txtNomeUcAgrupa
        '
        Me.txtNomeUcAgrupa.Location = New System.Drawing.Point(265, 45)
        Me.txtNomeUcAgrupa.Size = New System.Drawing.Size(400, 20)
        Me.txtNomeUcAgrupa.Name = "txtNomeUcAgrupa"
        Me.txtNomeUcAgrupa.ReadOnly = True
        Me.txtNomeUcAgrupa.TabStop = False
        '
        'GroupBox16
        '
        Me.GroupBox16.Controls.Add(Me.txtHistorico)
        Me.GroupBox16.Controls.Add(Me.Label68)
        Me.GroupBox16.Location = New System.Drawing.Point(6, 210)
        Me.GroupBox16.Size = New System.Drawing.Size(856, 120)
        Me.GroupBox16.Name = "GroupBox16"
        Me.GroupBox16.Text = "Observações"
        '
        'Label68
        '
        Me.Label68.AutoSize = True
        Me.Label68.Location = New System.Drawing.Point(10, 22)
        Me.Label68.Name = "Label68"
        Me.Label68.Text = "Histórico:"
        '
        'txtHistorico
        '
        Me.txtHistorico.Location = New System.Drawing.Point(80, 19)
        Me.txtHistorico.Size = New System.Drawing.Size(760, 90)
        Me.txtHistorico.Name = "txtHistorico"
        Me.txtHistorico.Multiline = True
        Me.txtHistorico.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.lvCarga)
        Me.GroupBox3.Controls.Add(Me.txtTotalCarga)
        Me.GroupBox3.Controls.Add(Me.Label18)
        Me.GroupBox3.Controls.Add(Me.btCadastroCarga)
        Me.GroupBox3.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox3.Size = New System.Drawing.Size(856, 480)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Text = "Levantamento de Carga"
        '
        'btCadastroCarga
        '
        Me.btCadastroCarga.Location = New System.Drawing.Point(10, 19)
        Me.btCadastroCarga.Size = New System.Drawing.Size(120, 25)
        Me.btCadastroCarga.Name = "btCadastroCarga"
        Me.btCadastroCarga.Text = "Levantamento..."
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(620, 25)
        Me.Label18.Name = "Label18"
        Me.Label18.Text = "Total Carga (W):"
        '
        'txtTotalCarga
        '
        Me.txtTotalCarga.Location = New System.Drawing.Point(720, 22)
        Me.txtTotalCarga.Size = New System.Drawing.Size(120, 20)
        Me.txtTotalCarga.Name = "txtTotalCarga"
        Me.txtTotalCarga.ReadOnly = True
        Me.txtTotalCarga.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lvCarga
        '
        Me.lvCarga.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4, Me.ColumnHeader5, Me.ColumnHeader6})
        Me.lvCarga.Location = New System.Drawing.Point(10, 50)
        Me.lvCarga.Size = New System.Drawing.Size(830, 420)
        Me.lvCarga.Name = "lvCarga"
        Me.lvCarga.FullRowSelect = True
        Me.lvCarga.GridLines = True
        Me.lvCarga.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Width = 70
        Me.ColumnHeader1.Text = "Código"
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Width = 360
        Me.ColumnHeader2.Text = "Descrição"
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Width = 70
        Me.ColumnHeader3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader3.Text = "Qtde."
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Width = 100
        Me.ColumnHeader4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader4.Text = "Potência"
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Width = 100
        Me.ColumnHeader5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader5.Text = "Total (W)"
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Width = 60
        Me.ColumnHeader6.Text = "Ctrl"
        '
        'dtpDataAgendamentoVistoria
        '
        Me.dtpDataAgendamentoVistoria.Location = New System.Drawing.Point(150, 19)
        Me.dtpDataAgendamentoVistoria.Size = New System.Drawing.Size(140, 20)
        Me.dtpDataAgendamentoVistoria.Name = "dtpDataAgendamentoVistoria"
        Me.dtpDataAgendamentoVistoria.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpDataAgendamentoVistoria.CustomFormat = "dd/MM/yyyy HH:mm"
        Me.dtpDataAgendamentoVistoria.ShowCheckBox = True
        Me.dtpDataAgendamentoVistoria.Checked = False
        '
        'frmAtendimentoNovaLigacao
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(900, 660)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.KeyPreview = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Name = "frmAtendimentoNovaLigacao"
        Me.Text = "30.01 - Ligação Nova"
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox16.ResumeLayout(False)
        Me.GroupBox16.PerformLayout()
        Me.GroupBox14.ResumeLayout(False)
        Me.GroupBox14.PerformLayout()
        Me.GroupBox13.ResumeLayout(False)
        Me.GroupBox13.PerformLayout()
        Me.grpEndereco.ResumeLayout(False)
        Me.grpEndereco.PerformLayout()
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox10.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox15.ResumeLayout(False)
        Me.GroupBox15.PerformLayout()
        Me.GroupBox12.ResumeLayout(False)
        Me.GroupBox12.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox11.ResumeLayout(False)
        Me.GroupBox11.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.tabCargaInstalada.ResumeLayout(False)
        Me.tabCargaInstalada.PerformLayout()
        Me.tabEnderecoEntregaAgrupamento.ResumeLayout(False)
        Me.tabEnderecoEntregaAgrupamento.PerformLayout()
        Me.TabPageConsumidor.ResumeLayout(False)
        Me.TabPageConsumidor.PerformLayout()
        Me.TabPageUC.ResumeLayout(False)
        Me.TabPageUC.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabControl1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class

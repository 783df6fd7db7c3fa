Partial Class frmOrdensServicosEstorno
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmOrdensServicosEstorno))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.gbxDadosOrdemServicoPrincipal = New System.Windows.Forms.GroupBox()
        Me.txtIdClassComercial = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtProtocoloSub = New System.Windows.Forms.TextBox()
        Me.txtSeqOs = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtZLC = New System.Windows.Forms.TextBox()
        Me.txtNomeUC = New System.Windows.Forms.TextBox()
        Me.txtIdUc = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtNomeConsumidor = New System.Windows.Forms.TextBox()
        Me.txtIdConsumidor = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtDtConclusao = New System.Windows.Forms.TextBox()
        Me.txtDtCancelada = New System.Windows.Forms.TextBox()
        Me.txtDtReprovacao = New System.Windows.Forms.TextBox()
        Me.txtDtSolicitacao = New System.Windows.Forms.TextBox()
        Me.txtStatusSub = New System.Windows.Forms.TextBox()
        Me.txtStatus = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtSolicitante = New System.Windows.Forms.TextBox()
        Me.txtClassificacaoComercial = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.btnLocalizar = New System.Windows.Forms.Button()
        Me.txtProtocolo = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.gbxOrdensServicos = New System.Windows.Forms.GroupBox()
        Me.dwgOrdensServicos = New System.Windows.Forms.DataGridView()
        Me.gbxMotivoEstornoExclusao = New System.Windows.Forms.GroupBox()
        Me.btnRecarregaMotivos = New System.Windows.Forms.Button()
        Me.dtpConclusao = New System.Windows.Forms.DateTimePicker()
        Me.txtMotivo = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.cmbMotivos = New System.Windows.Forms.ComboBox()
        Me.tspPrincipal = New System.Windows.Forms.ToolStrip()
        Me.tsbPesquisar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbEstornar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbExcluir = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbFechar = New System.Windows.Forms.ToolStripButton()
        Me.gbxDadosOrdemServicoPrincipal.SuspendLayout()
        Me.gbxOrdensServicos.SuspendLayout()
        CType(Me.dwgOrdensServicos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbxMotivoEstornoExclusao.SuspendLayout()
        Me.tspPrincipal.SuspendLayout()
        Me.SuspendLayout()
        '
        'gbxDadosOrdemServicoPrincipal
        '
        Me.gbxDadosOrdemServicoPrincipal.Controls.Add(Me.txtIdClassComercial)
        Me.gbxDadosOrdemServicoPrincipal.Controls.Add(Me.Label13)
        Me.gbxDadosOrdemServicoPrincipal.Controls.Add(Me.txtProtocoloSub)
        Me.gbxDadosOrdemServicoPrincipal.Controls.Add(Me.txtSeqOs)
        Me.gbxDadosOrdemServicoPrincipal.Controls.Add(Me.Label12)
        Me.gbxDadosOrdemServicoPrincipal.Controls.Add(Me.txtZLC)
        Me.gbxDadosOrdemServicoPrincipal.Controls.Add(Me.txtNomeUC)
        Me.gbxDadosOrdemServicoPrincipal.Controls.Add(Me.txtIdUc)
        Me.gbxDadosOrdemServicoPrincipal.Controls.Add(Me.Label10)
        Me.gbxDadosOrdemServicoPrincipal.Controls.Add(Me.txtNomeConsumidor)
        Me.gbxDadosOrdemServicoPrincipal.Controls.Add(Me.txtIdConsumidor)
        Me.gbxDadosOrdemServicoPrincipal.Controls.Add(Me.Label9)
        Me.gbxDadosOrdemServicoPrincipal.Controls.Add(Me.Label8)
        Me.gbxDadosOrdemServicoPrincipal.Controls.Add(Me.txtDtConclusao)
        Me.gbxDadosOrdemServicoPrincipal.Controls.Add(Me.txtDtCancelada)
        Me.gbxDadosOrdemServicoPrincipal.Controls.Add(Me.txtDtReprovacao)
        Me.gbxDadosOrdemServicoPrincipal.Controls.Add(Me.txtDtSolicitacao)
        Me.gbxDadosOrdemServicoPrincipal.Controls.Add(Me.txtStatusSub)
        Me.gbxDadosOrdemServicoPrincipal.Controls.Add(Me.txtStatus)
        Me.gbxDadosOrdemServicoPrincipal.Controls.Add(Me.Label7)
        Me.gbxDadosOrdemServicoPrincipal.Controls.Add(Me.Label6)
        Me.gbxDadosOrdemServicoPrincipal.Controls.Add(Me.Label5)
        Me.gbxDadosOrdemServicoPrincipal.Controls.Add(Me.Label4)
        Me.gbxDadosOrdemServicoPrincipal.Controls.Add(Me.Label3)
        Me.gbxDadosOrdemServicoPrincipal.Controls.Add(Me.Label11)
        Me.gbxDadosOrdemServicoPrincipal.Controls.Add(Me.txtSolicitante)
        Me.gbxDadosOrdemServicoPrincipal.Controls.Add(Me.txtClassificacaoComercial)
        Me.gbxDadosOrdemServicoPrincipal.Controls.Add(Me.Label2)
        Me.gbxDadosOrdemServicoPrincipal.Controls.Add(Me.btnLocalizar)
        Me.gbxDadosOrdemServicoPrincipal.Controls.Add(Me.txtProtocolo)
        Me.gbxDadosOrdemServicoPrincipal.Controls.Add(Me.Label1)
        Me.gbxDadosOrdemServicoPrincipal.Location = New System.Drawing.Point(4, 57)
        Me.gbxDadosOrdemServicoPrincipal.Name = "gbxDadosOrdemServicoPrincipal"
        Me.gbxDadosOrdemServicoPrincipal.Size = New System.Drawing.Size(862, 172)
        Me.gbxDadosOrdemServicoPrincipal.TabIndex = 1
        Me.gbxDadosOrdemServicoPrincipal.TabStop = False
        Me.gbxDadosOrdemServicoPrincipal.Text = "Dados Ordem Serviço Principal"
        '
        'txtIdClassComercial
        '
        Me.txtIdClassComercial.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIdClassComercial.Location = New System.Drawing.Point(72, 49)
        Me.txtIdClassComercial.Name = "txtIdClassComercial"
        Me.txtIdClassComercial.ReadOnly = True
        Me.txtIdClassComercial.Size = New System.Drawing.Size(78, 23)
        Me.txtIdClassComercial.TabIndex = 30
        Me.txtIdClassComercial.TabStop = False
        Me.txtIdClassComercial.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(335, 26)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(53, 13)
        Me.Label13.TabIndex = 4
        Me.Label13.Text = "Seq.O.S.:"
        '
        'txtProtocoloSub
        '
        Me.txtProtocoloSub.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProtocoloSub.Location = New System.Drawing.Point(228, 21)
        Me.txtProtocoloSub.Name = "txtProtocoloSub"
        Me.txtProtocoloSub.Size = New System.Drawing.Size(35, 23)
        Me.txtProtocoloSub.TabIndex = 2
        Me.txtProtocoloSub.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtSeqOs
        '
        Me.txtSeqOs.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSeqOs.Location = New System.Drawing.Point(394, 21)
        Me.txtSeqOs.Name = "txtSeqOs"
        Me.txtSeqOs.ReadOnly = True
        Me.txtSeqOs.Size = New System.Drawing.Size(76, 23)
        Me.txtSeqOs.TabIndex = 5
        Me.txtSeqOs.TabStop = False
        Me.txtSeqOs.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(662, 141)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(37, 13)
        Me.Label12.TabIndex = 28
        Me.Label12.Text = "Z.L.C.:"
        '
        'txtZLC
        '
        Me.txtZLC.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtZLC.Location = New System.Drawing.Point(706, 136)
        Me.txtZLC.Name = "txtZLC"
        Me.txtZLC.ReadOnly = True
        Me.txtZLC.Size = New System.Drawing.Size(153, 23)
        Me.txtZLC.TabIndex = 29
        Me.txtZLC.TabStop = False
        Me.txtZLC.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtNomeUC
        '
        Me.txtNomeUC.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNomeUC.Location = New System.Drawing.Point(155, 136)
        Me.txtNomeUC.Name = "txtNomeUC"
        Me.txtNomeUC.ReadOnly = True
        Me.txtNomeUC.Size = New System.Drawing.Size(461, 23)
        Me.txtNomeUC.TabIndex = 27
        Me.txtNomeUC.TabStop = False
        '
        'txtIdUc
        '
        Me.txtIdUc.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIdUc.Location = New System.Drawing.Point(71, 136)
        Me.txtIdUc.Name = "txtIdUc"
        Me.txtIdUc.ReadOnly = True
        Me.txtIdUc.Size = New System.Drawing.Size(78, 23)
        Me.txtIdUc.TabIndex = 26
        Me.txtIdUc.TabStop = False
        Me.txtIdUc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(34, 140)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(32, 15)
        Me.Label10.TabIndex = 25
        Me.Label10.Text = "U.C.:"
        '
        'txtNomeConsumidor
        '
        Me.txtNomeConsumidor.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNomeConsumidor.Location = New System.Drawing.Point(156, 107)
        Me.txtNomeConsumidor.Name = "txtNomeConsumidor"
        Me.txtNomeConsumidor.ReadOnly = True
        Me.txtNomeConsumidor.Size = New System.Drawing.Size(461, 23)
        Me.txtNomeConsumidor.TabIndex = 22
        Me.txtNomeConsumidor.TabStop = False
        '
        'txtIdConsumidor
        '
        Me.txtIdConsumidor.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIdConsumidor.Location = New System.Drawing.Point(72, 107)
        Me.txtIdConsumidor.Name = "txtIdConsumidor"
        Me.txtIdConsumidor.ReadOnly = True
        Me.txtIdConsumidor.Size = New System.Drawing.Size(78, 23)
        Me.txtIdConsumidor.TabIndex = 21
        Me.txtIdConsumidor.TabStop = False
        Me.txtIdConsumidor.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(8, 111)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(58, 15)
        Me.Label9.TabIndex = 20
        Me.Label9.Text = "Consum.:"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(635, 112)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(64, 13)
        Me.Label8.TabIndex = 23
        Me.Label8.Text = "Conclusão:"
        '
        'txtDtConclusao
        '
        Me.txtDtConclusao.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDtConclusao.Location = New System.Drawing.Point(706, 107)
        Me.txtDtConclusao.Name = "txtDtConclusao"
        Me.txtDtConclusao.ReadOnly = True
        Me.txtDtConclusao.Size = New System.Drawing.Size(153, 23)
        Me.txtDtConclusao.TabIndex = 24
        Me.txtDtConclusao.TabStop = False
        Me.txtDtConclusao.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtDtCancelada
        '
        Me.txtDtCancelada.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDtCancelada.Location = New System.Drawing.Point(706, 78)
        Me.txtDtCancelada.Name = "txtDtCancelada"
        Me.txtDtCancelada.ReadOnly = True
        Me.txtDtCancelada.Size = New System.Drawing.Size(153, 23)
        Me.txtDtCancelada.TabIndex = 19
        Me.txtDtCancelada.TabStop = False
        Me.txtDtCancelada.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtDtReprovacao
        '
        Me.txtDtReprovacao.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDtReprovacao.Location = New System.Drawing.Point(706, 49)
        Me.txtDtReprovacao.Name = "txtDtReprovacao"
        Me.txtDtReprovacao.ReadOnly = True
        Me.txtDtReprovacao.Size = New System.Drawing.Size(153, 23)
        Me.txtDtReprovacao.TabIndex = 15
        Me.txtDtReprovacao.TabStop = False
        Me.txtDtReprovacao.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtDtSolicitacao
        '
        Me.txtDtSolicitacao.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDtSolicitacao.Location = New System.Drawing.Point(706, 21)
        Me.txtDtSolicitacao.Name = "txtDtSolicitacao"
        Me.txtDtSolicitacao.ReadOnly = True
        Me.txtDtSolicitacao.Size = New System.Drawing.Size(153, 23)
        Me.txtDtSolicitacao.TabIndex = 9
        Me.txtDtSolicitacao.TabStop = False
        Me.txtDtSolicitacao.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtStatusSub
        '
        Me.txtStatusSub.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtStatusSub.Location = New System.Drawing.Point(540, 49)
        Me.txtStatusSub.Name = "txtStatusSub"
        Me.txtStatusSub.ReadOnly = True
        Me.txtStatusSub.Size = New System.Drawing.Size(76, 23)
        Me.txtStatusSub.TabIndex = 13
        Me.txtStatusSub.TabStop = False
        Me.txtStatusSub.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtStatus
        '
        Me.txtStatus.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtStatus.Location = New System.Drawing.Point(527, 21)
        Me.txtStatus.Name = "txtStatus"
        Me.txtStatus.ReadOnly = True
        Me.txtStatus.Size = New System.Drawing.Size(89, 23)
        Me.txtStatus.TabIndex = 7
        Me.txtStatus.TabStop = False
        Me.txtStatus.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(480, 54)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(54, 13)
        Me.Label7.TabIndex = 12
        Me.Label7.Text = "Situação:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(476, 26)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(45, 13)
        Me.Label6.TabIndex = 6
        Me.Label6.Text = "Estado:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(636, 83)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(63, 13)
        Me.Label5.TabIndex = 18
        Me.Label5.Text = "Cancelada:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(629, 54)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(70, 13)
        Me.Label4.TabIndex = 14
        Me.Label4.Text = "Reprovação:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(634, 26)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(65, 13)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "Solicitação:"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(1, 82)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(65, 15)
        Me.Label11.TabIndex = 16
        Me.Label11.Text = "Solicitante:"
        '
        'txtSolicitante
        '
        Me.txtSolicitante.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSolicitante.Location = New System.Drawing.Point(72, 78)
        Me.txtSolicitante.Name = "txtSolicitante"
        Me.txtSolicitante.ReadOnly = True
        Me.txtSolicitante.Size = New System.Drawing.Size(545, 23)
        Me.txtSolicitante.TabIndex = 17
        Me.txtSolicitante.TabStop = False
        '
        'txtClassificacaoComercial
        '
        Me.txtClassificacaoComercial.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtClassificacaoComercial.Location = New System.Drawing.Point(156, 49)
        Me.txtClassificacaoComercial.Name = "txtClassificacaoComercial"
        Me.txtClassificacaoComercial.ReadOnly = True
        Me.txtClassificacaoComercial.Size = New System.Drawing.Size(314, 23)
        Me.txtClassificacaoComercial.TabIndex = 11
        Me.txtClassificacaoComercial.TabStop = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(20, 54)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(46, 13)
        Me.Label2.TabIndex = 10
        Me.Label2.Text = "Classif.:"
        '
        'btnLocalizar
        '
        Me.btnLocalizar.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLocalizar.Image = CType(resources.GetObject("btnLocalizar.Image"), System.Drawing.Image)
        Me.btnLocalizar.Location = New System.Drawing.Point(269, 20)
        Me.btnLocalizar.Name = "btnLocalizar"
        Me.btnLocalizar.Size = New System.Drawing.Size(24, 25)
        Me.btnLocalizar.TabIndex = 3
        Me.btnLocalizar.UseVisualStyleBackColor = True
        '
        'txtProtocolo
        '
        Me.txtProtocolo.Location = New System.Drawing.Point(72, 21)
        Me.txtProtocolo.MaxLength = 14
        Me.txtProtocolo.Name = "txtProtocolo"
        Me.txtProtocolo.Size = New System.Drawing.Size(150, 22)
        Me.txtProtocolo.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 26)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(60, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Protocolo:"
        '
        'gbxOrdensServicos
        '
        Me.gbxOrdensServicos.Controls.Add(Me.dwgOrdensServicos)
        Me.gbxOrdensServicos.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbxOrdensServicos.Location = New System.Drawing.Point(4, 235)
        Me.gbxOrdensServicos.Name = "gbxOrdensServicos"
        Me.gbxOrdensServicos.Size = New System.Drawing.Size(862, 207)
        Me.gbxOrdensServicos.TabIndex = 2
        Me.gbxOrdensServicos.TabStop = False
        Me.gbxOrdensServicos.Text = "Ordem Serviço Secundária à Estornar"
        '
        'dwgOrdensServicos
        '
        Me.dwgOrdensServicos.AllowUserToAddRows = False
        Me.dwgOrdensServicos.AllowUserToDeleteRows = False
        Me.dwgOrdensServicos.AllowUserToResizeColumns = False
        Me.dwgOrdensServicos.AllowUserToResizeRows = False
        Me.dwgOrdensServicos.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.dwgOrdensServicos.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCellsExceptHeaders
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dwgOrdensServicos.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dwgOrdensServicos.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dwgOrdensServicos.DefaultCellStyle = DataGridViewCellStyle2
        Me.dwgOrdensServicos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dwgOrdensServicos.Location = New System.Drawing.Point(3, 18)
        Me.dwgOrdensServicos.MultiSelect = False
        Me.dwgOrdensServicos.Name = "dwgOrdensServicos"
        Me.dwgOrdensServicos.ReadOnly = True
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dwgOrdensServicos.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.dwgOrdensServicos.RowHeadersVisible = False
        Me.dwgOrdensServicos.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.dwgOrdensServicos.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dwgOrdensServicos.ShowCellErrors = False
        Me.dwgOrdensServicos.ShowCellToolTips = False
        Me.dwgOrdensServicos.ShowEditingIcon = False
        Me.dwgOrdensServicos.ShowRowErrors = False
        Me.dwgOrdensServicos.Size = New System.Drawing.Size(856, 186)
        Me.dwgOrdensServicos.TabIndex = 0
        '
        'gbxMotivoEstornoExclusao
        '
        Me.gbxMotivoEstornoExclusao.Controls.Add(Me.btnRecarregaMotivos)
        Me.gbxMotivoEstornoExclusao.Controls.Add(Me.dtpConclusao)
        Me.gbxMotivoEstornoExclusao.Controls.Add(Me.txtMotivo)
        Me.gbxMotivoEstornoExclusao.Controls.Add(Me.Label14)
        Me.gbxMotivoEstornoExclusao.Controls.Add(Me.cmbMotivos)
        Me.gbxMotivoEstornoExclusao.Location = New System.Drawing.Point(4, 445)
        Me.gbxMotivoEstornoExclusao.Name = "gbxMotivoEstornoExclusao"
        Me.gbxMotivoEstornoExclusao.Size = New System.Drawing.Size(862, 81)
        Me.gbxMotivoEstornoExclusao.TabIndex = 3
        Me.gbxMotivoEstornoExclusao.TabStop = False
        Me.gbxMotivoEstornoExclusao.Text = "Motivo do Estorno ou Exclusão"
        '
        'btnRecarregaMotivos
        '
        Me.btnRecarregaMotivos.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRecarregaMotivos.Image = CType(resources.GetObject("btnRecarregaMotivos.Image"), System.Drawing.Image)
        Me.btnRecarregaMotivos.Location = New System.Drawing.Point(413, 23)
        Me.btnRecarregaMotivos.Name = "btnRecarregaMotivos"
        Me.btnRecarregaMotivos.Size = New System.Drawing.Size(24, 25)
        Me.btnRecarregaMotivos.TabIndex = 34
        Me.btnRecarregaMotivos.TabStop = False
        Me.btnRecarregaMotivos.UseVisualStyleBackColor = True
        '
        'dtpConclusao
        '
        Me.dtpConclusao.CustomFormat = "dd/MM/yyyy HH:mm:ss"
        Me.dtpConclusao.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpConclusao.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpConclusao.Location = New System.Drawing.Point(706, 21)
        Me.dtpConclusao.Name = "dtpConclusao"
        Me.dtpConclusao.Size = New System.Drawing.Size(140, 23)
        Me.dtpConclusao.TabIndex = 6
        '
        'txtMotivo
        '
        Me.txtMotivo.Location = New System.Drawing.Point(443, 25)
        Me.txtMotivo.Name = "txtMotivo"
        Me.txtMotivo.Size = New System.Drawing.Size(239, 22)
        Me.txtMotivo.TabIndex = 2
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(8, 29)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(46, 13)
        Me.Label14.TabIndex = 1
        Me.Label14.Text = "Motivo:"
        '
        'cmbMotivos
        '
        Me.cmbMotivos.FormattingEnabled = True
        Me.cmbMotivos.Location = New System.Drawing.Point(60, 26)
        Me.cmbMotivos.Name = "cmbMotivos"
        Me.cmbMotivos.Size = New System.Drawing.Size(353, 21)
        Me.cmbMotivos.TabIndex = 0
        '
        'tspPrincipal
        '
        Me.tspPrincipal.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.tspPrincipal.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbPesquisar, Me.ToolStripSeparator1, Me.tsbEstornar, Me.ToolStripSeparator2, Me.tsbExcluir, Me.ToolStripSeparator3, Me.tsbFechar})
        Me.tspPrincipal.Location = New System.Drawing.Point(0, 0)
        Me.tspPrincipal.Name = "tspPrincipal"
        Me.tspPrincipal.Size = New System.Drawing.Size(871, 54)
        Me.tspPrincipal.TabIndex = 0
        Me.tspPrincipal.Text = "Menu Principal"
        '
        'tsbPesquisar
        '
        Me.tsbPesquisar.Image = Global.MelreLia.My.Resources.Resources.search
        Me.tsbPesquisar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbPesquisar.Name = "tsbPesquisar"
        Me.tsbPesquisar.Size = New System.Drawing.Size(61, 51)
        Me.tsbPesquisar.Text = "&Pesquisar"
        Me.tsbPesquisar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 54)
        '
        'tsbEstornar
        '
        Me.tsbEstornar.Image = Global.MelreLia.My.Resources.Resources.back_red
        Me.tsbEstornar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbEstornar.Name = "tsbEstornar"
        Me.tsbEstornar.Size = New System.Drawing.Size(54, 51)
        Me.tsbEstornar.Text = "E&stornar"
        Me.tsbEstornar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 54)
        '
        'tsbExcluir
        '
        Me.tsbExcluir.Image = Global.MelreLia.My.Resources.Resources.remove
        Me.tsbExcluir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbExcluir.Name = "tsbExcluir"
        Me.tsbExcluir.Size = New System.Drawing.Size(45, 51)
        Me.tsbExcluir.Text = "&Excluir"
        Me.tsbExcluir.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 54)
        '
        'tsbFechar
        '
        Me.tsbFechar.Image = Global.MelreLia.My.Resources.Resources.home
        Me.tsbFechar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbFechar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbFechar.Name = "tsbFechar"
        Me.tsbFechar.Size = New System.Drawing.Size(46, 51)
        Me.tsbFechar.Text = "&Fechar"
        Me.tsbFechar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'frmOrdensServicosEstorno
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(871, 538)
        Me.Controls.Add(Me.gbxMotivoEstornoExclusao)
        Me.Controls.Add(Me.gbxOrdensServicos)
        Me.Controls.Add(Me.gbxDadosOrdemServicoPrincipal)
        Me.Controls.Add(Me.tspPrincipal)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmOrdensServicosEstorno"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Ordens de Serviços Estorno"
        Me.gbxDadosOrdemServicoPrincipal.ResumeLayout(False)
        Me.gbxDadosOrdemServicoPrincipal.PerformLayout()
        Me.gbxOrdensServicos.ResumeLayout(False)
        CType(Me.dwgOrdensServicos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbxMotivoEstornoExclusao.ResumeLayout(False)
        Me.gbxMotivoEstornoExclusao.PerformLayout()
        Me.tspPrincipal.ResumeLayout(False)
        Me.tspPrincipal.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class

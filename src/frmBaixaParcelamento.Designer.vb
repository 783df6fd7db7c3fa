<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBaixaParcelamento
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBaixaParcelamento))
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.imglistStatus = New System.Windows.Forms.ImageList(Me.components)
        Me.gbx_Dados_Ordem_Servico = New System.Windows.Forms.GroupBox()
        Me.txt_OS_Sub_Protocolo = New System.Windows.Forms.TextBox()
        Me.txt_UC_Zlc = New System.Windows.Forms.TextBox()
        Me.txt_OS_Status_Sub = New System.Windows.Forms.TextBox()
        Me.lbl_UC_Zlc = New System.Windows.Forms.Label()
        Me.lbl_OS_Status_Sub = New System.Windows.Forms.Label()
        Me.txt_UC_Nome = New System.Windows.Forms.TextBox()
        Me.txt_OS_Status = New System.Windows.Forms.TextBox()
        Me.lbl_Uc_Id = New System.Windows.Forms.Label()
        Me.lbl_OS_Status = New System.Windows.Forms.Label()
        Me.txt_UC_Id = New System.Windows.Forms.TextBox()
        Me.txt_OS_Data_Conclusao = New System.Windows.Forms.TextBox()
        Me.lbl_OS_Data_Conclusao = New System.Windows.Forms.Label()
        Me.txt_OS_Nome_Solicitante = New System.Windows.Forms.TextBox()
        Me.lbl_OS_Solicitante = New System.Windows.Forms.Label()
        Me.txt_OS_Data_Solicitacao = New System.Windows.Forms.TextBox()
        Me.lbl_OS_Data_Solicitacao = New System.Windows.Forms.Label()
        Me.txt_OS_Protocolo = New System.Windows.Forms.TextBox()
        Me.lbl_OS_Protocolo = New System.Windows.Forms.Label()
        Me.gbx_Dados_Parcelamento = New System.Windows.Forms.GroupBox()
        Me.txt_Parcela_Tipo_Parcela = New System.Windows.Forms.TextBox()
        Me.lbl_Parcela_Tipo_Parcela = New System.Windows.Forms.Label()
        Me.txt_Parcela_Quantidade_Parcelas = New System.Windows.Forms.TextBox()
        Me.lbl_Parcela_Quantidade_Parcelas = New System.Windows.Forms.Label()
        Me.txt_Parcela_Valor_Entrada = New System.Windows.Forms.TextBox()
        Me.lbl_Parcela_Valor_Entrada = New System.Windows.Forms.Label()
        Me.txt_Parcela_Valor_Parcelado = New System.Windows.Forms.TextBox()
        Me.lbl_Parcela_Valor_Parcelado = New System.Windows.Forms.Label()
        Me.txt_Parcela_Valor_Total_Divida = New System.Windows.Forms.TextBox()
        Me.lbl_Parcela_Valor_Total_Divida = New System.Windows.Forms.Label()
        Me.txt_Parcela_Id = New System.Windows.Forms.TextBox()
        Me.lbl_Parcela_Id = New System.Windows.Forms.Label()
        Me.gbx_Dados_Parcelas = New System.Windows.Forms.GroupBox()
        Me.dgvParcelas = New System.Windows.Forms.DataGridView()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.pnlLegendas = New System.Windows.Forms.Panel()
        Me.panelHeader = New System.Windows.Forms.FlowLayoutPanel()
        Me.pbxHeader = New System.Windows.Forms.PictureBox()
        Me.lblHeader = New System.Windows.Forms.Label()
        Me.gbx_Dados_Ordem_Servico.SuspendLayout()
        Me.gbx_Dados_Parcelamento.SuspendLayout()
        Me.gbx_Dados_Parcelas.SuspendLayout()
        CType(Me.dgvParcelas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panelHeader.SuspendLayout()
        CType(Me.pbxHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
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
        Me.imglistStatus.Images.SetKeyName(8, "18.png")
        Me.imglistStatus.Images.SetKeyName(9, "down.png")
        Me.imglistStatus.Images.SetKeyName(10, "note_edit.png")
        '
        'gbx_Dados_Ordem_Servico
        '
        Me.gbx_Dados_Ordem_Servico.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbx_Dados_Ordem_Servico.Controls.Add(Me.txt_OS_Sub_Protocolo)
        Me.gbx_Dados_Ordem_Servico.Controls.Add(Me.txt_UC_Zlc)
        Me.gbx_Dados_Ordem_Servico.Controls.Add(Me.txt_OS_Status_Sub)
        Me.gbx_Dados_Ordem_Servico.Controls.Add(Me.lbl_UC_Zlc)
        Me.gbx_Dados_Ordem_Servico.Controls.Add(Me.lbl_OS_Status_Sub)
        Me.gbx_Dados_Ordem_Servico.Controls.Add(Me.txt_UC_Nome)
        Me.gbx_Dados_Ordem_Servico.Controls.Add(Me.txt_OS_Status)
        Me.gbx_Dados_Ordem_Servico.Controls.Add(Me.lbl_Uc_Id)
        Me.gbx_Dados_Ordem_Servico.Controls.Add(Me.lbl_OS_Status)
        Me.gbx_Dados_Ordem_Servico.Controls.Add(Me.txt_UC_Id)
        Me.gbx_Dados_Ordem_Servico.Controls.Add(Me.txt_OS_Data_Conclusao)
        Me.gbx_Dados_Ordem_Servico.Controls.Add(Me.lbl_OS_Data_Conclusao)
        Me.gbx_Dados_Ordem_Servico.Controls.Add(Me.txt_OS_Nome_Solicitante)
        Me.gbx_Dados_Ordem_Servico.Controls.Add(Me.lbl_OS_Solicitante)
        Me.gbx_Dados_Ordem_Servico.Controls.Add(Me.txt_OS_Data_Solicitacao)
        Me.gbx_Dados_Ordem_Servico.Controls.Add(Me.lbl_OS_Data_Solicitacao)
        Me.gbx_Dados_Ordem_Servico.Controls.Add(Me.txt_OS_Protocolo)
        Me.gbx_Dados_Ordem_Servico.Controls.Add(Me.lbl_OS_Protocolo)
        Me.gbx_Dados_Ordem_Servico.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbx_Dados_Ordem_Servico.Location = New System.Drawing.Point(5, 63)
        Me.gbx_Dados_Ordem_Servico.Name = "gbx_Dados_Ordem_Servico"
        Me.gbx_Dados_Ordem_Servico.Padding = New System.Windows.Forms.Padding(15, 3, 15, 7)
        Me.gbx_Dados_Ordem_Servico.Size = New System.Drawing.Size(867, 106)
        Me.gbx_Dados_Ordem_Servico.TabIndex = 1
        Me.gbx_Dados_Ordem_Servico.TabStop = False
        Me.gbx_Dados_Ordem_Servico.Text = "Dados da Ordem de Serviço"
        '
        'txt_OS_Sub_Protocolo
        '
        Me.txt_OS_Sub_Protocolo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txt_OS_Sub_Protocolo.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_OS_Sub_Protocolo.Location = New System.Drawing.Point(277, 18)
        Me.txt_OS_Sub_Protocolo.Name = "txt_OS_Sub_Protocolo"
        Me.txt_OS_Sub_Protocolo.ReadOnly = True
        Me.txt_OS_Sub_Protocolo.Size = New System.Drawing.Size(27, 23)
        Me.txt_OS_Sub_Protocolo.TabIndex = 2
        Me.txt_OS_Sub_Protocolo.TabStop = False
        '
        'txt_UC_Zlc
        '
        Me.txt_UC_Zlc.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txt_UC_Zlc.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_UC_Zlc.Location = New System.Drawing.Point(736, 76)
        Me.txt_UC_Zlc.Name = "txt_UC_Zlc"
        Me.txt_UC_Zlc.ReadOnly = True
        Me.txt_UC_Zlc.Size = New System.Drawing.Size(119, 23)
        Me.txt_UC_Zlc.TabIndex = 17
        Me.txt_UC_Zlc.TabStop = False
        Me.txt_UC_Zlc.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txt_OS_Status_Sub
        '
        Me.txt_OS_Status_Sub.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txt_OS_Status_Sub.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_OS_Status_Sub.Location = New System.Drawing.Point(736, 47)
        Me.txt_OS_Status_Sub.Name = "txt_OS_Status_Sub"
        Me.txt_OS_Status_Sub.ReadOnly = True
        Me.txt_OS_Status_Sub.Size = New System.Drawing.Size(119, 23)
        Me.txt_OS_Status_Sub.TabIndex = 12
        Me.txt_OS_Status_Sub.TabStop = False
        '
        'lbl_UC_Zlc
        '
        Me.lbl_UC_Zlc.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_UC_Zlc.AutoSize = True
        Me.lbl_UC_Zlc.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_UC_Zlc.Location = New System.Drawing.Point(676, 79)
        Me.lbl_UC_Zlc.Name = "lbl_UC_Zlc"
        Me.lbl_UC_Zlc.Size = New System.Drawing.Size(54, 15)
        Me.lbl_UC_Zlc.TabIndex = 16
        Me.lbl_UC_Zlc.Text = "Indentif.:"
        '
        'lbl_OS_Status_Sub
        '
        Me.lbl_OS_Status_Sub.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_OS_Status_Sub.AutoSize = True
        Me.lbl_OS_Status_Sub.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_OS_Status_Sub.Location = New System.Drawing.Point(685, 50)
        Me.lbl_OS_Status_Sub.Name = "lbl_OS_Status_Sub"
        Me.lbl_OS_Status_Sub.Size = New System.Drawing.Size(45, 15)
        Me.lbl_OS_Status_Sub.TabIndex = 11
        Me.lbl_OS_Status_Sub.Text = "Estado:"
        '
        'txt_UC_Nome
        '
        Me.txt_UC_Nome.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txt_UC_Nome.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_UC_Nome.Location = New System.Drawing.Point(137, 76)
        Me.txt_UC_Nome.Name = "txt_UC_Nome"
        Me.txt_UC_Nome.ReadOnly = True
        Me.txt_UC_Nome.Size = New System.Drawing.Size(532, 23)
        Me.txt_UC_Nome.TabIndex = 15
        Me.txt_UC_Nome.TabStop = False
        '
        'txt_OS_Status
        '
        Me.txt_OS_Status.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txt_OS_Status.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_OS_Status.Location = New System.Drawing.Point(736, 18)
        Me.txt_OS_Status.Name = "txt_OS_Status"
        Me.txt_OS_Status.ReadOnly = True
        Me.txt_OS_Status.Size = New System.Drawing.Size(119, 23)
        Me.txt_OS_Status.TabIndex = 8
        Me.txt_OS_Status.TabStop = False
        '
        'lbl_Uc_Id
        '
        Me.lbl_Uc_Id.AutoSize = True
        Me.lbl_Uc_Id.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Uc_Id.Location = New System.Drawing.Point(7, 79)
        Me.lbl_Uc_Id.Name = "lbl_Uc_Id"
        Me.lbl_Uc_Id.Size = New System.Drawing.Size(68, 15)
        Me.lbl_Uc_Id.TabIndex = 13
        Me.lbl_Uc_Id.Text = "Código UC:"
        '
        'lbl_OS_Status
        '
        Me.lbl_OS_Status.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_OS_Status.AutoSize = True
        Me.lbl_OS_Status.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_OS_Status.Location = New System.Drawing.Point(675, 21)
        Me.lbl_OS_Status.Name = "lbl_OS_Status"
        Me.lbl_OS_Status.Size = New System.Drawing.Size(55, 15)
        Me.lbl_OS_Status.TabIndex = 7
        Me.lbl_OS_Status.Text = "Situação:"
        '
        'txt_UC_Id
        '
        Me.txt_UC_Id.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_UC_Id.Location = New System.Drawing.Point(81, 76)
        Me.txt_UC_Id.Name = "txt_UC_Id"
        Me.txt_UC_Id.ReadOnly = True
        Me.txt_UC_Id.Size = New System.Drawing.Size(50, 23)
        Me.txt_UC_Id.TabIndex = 14
        Me.txt_UC_Id.TabStop = False
        Me.txt_UC_Id.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_OS_Data_Conclusao
        '
        Me.txt_OS_Data_Conclusao.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txt_OS_Data_Conclusao.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_OS_Data_Conclusao.Location = New System.Drawing.Point(580, 18)
        Me.txt_OS_Data_Conclusao.Name = "txt_OS_Data_Conclusao"
        Me.txt_OS_Data_Conclusao.ReadOnly = True
        Me.txt_OS_Data_Conclusao.Size = New System.Drawing.Size(89, 23)
        Me.txt_OS_Data_Conclusao.TabIndex = 6
        Me.txt_OS_Data_Conclusao.TabStop = False
        Me.txt_OS_Data_Conclusao.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lbl_OS_Data_Conclusao
        '
        Me.lbl_OS_Data_Conclusao.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_OS_Data_Conclusao.AutoSize = True
        Me.lbl_OS_Data_Conclusao.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_OS_Data_Conclusao.Location = New System.Drawing.Point(493, 21)
        Me.lbl_OS_Data_Conclusao.Name = "lbl_OS_Data_Conclusao"
        Me.lbl_OS_Data_Conclusao.Size = New System.Drawing.Size(81, 15)
        Me.lbl_OS_Data_Conclusao.TabIndex = 5
        Me.lbl_OS_Data_Conclusao.Text = "Dt.Conclusão:"
        '
        'txt_OS_Nome_Solicitante
        '
        Me.txt_OS_Nome_Solicitante.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txt_OS_Nome_Solicitante.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_OS_Nome_Solicitante.Location = New System.Drawing.Point(81, 47)
        Me.txt_OS_Nome_Solicitante.Name = "txt_OS_Nome_Solicitante"
        Me.txt_OS_Nome_Solicitante.ReadOnly = True
        Me.txt_OS_Nome_Solicitante.Size = New System.Drawing.Size(588, 23)
        Me.txt_OS_Nome_Solicitante.TabIndex = 10
        Me.txt_OS_Nome_Solicitante.TabStop = False
        '
        'lbl_OS_Solicitante
        '
        Me.lbl_OS_Solicitante.AutoSize = True
        Me.lbl_OS_Solicitante.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_OS_Solicitante.Location = New System.Drawing.Point(13, 50)
        Me.lbl_OS_Solicitante.Name = "lbl_OS_Solicitante"
        Me.lbl_OS_Solicitante.Size = New System.Drawing.Size(62, 15)
        Me.lbl_OS_Solicitante.TabIndex = 9
        Me.lbl_OS_Solicitante.Text = "Solcitante:"
        '
        'txt_OS_Data_Solicitacao
        '
        Me.txt_OS_Data_Solicitacao.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txt_OS_Data_Solicitacao.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_OS_Data_Solicitacao.Location = New System.Drawing.Point(398, 18)
        Me.txt_OS_Data_Solicitacao.Name = "txt_OS_Data_Solicitacao"
        Me.txt_OS_Data_Solicitacao.ReadOnly = True
        Me.txt_OS_Data_Solicitacao.Size = New System.Drawing.Size(89, 23)
        Me.txt_OS_Data_Solicitacao.TabIndex = 4
        Me.txt_OS_Data_Solicitacao.TabStop = False
        Me.txt_OS_Data_Solicitacao.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lbl_OS_Data_Solicitacao
        '
        Me.lbl_OS_Data_Solicitacao.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_OS_Data_Solicitacao.AutoSize = True
        Me.lbl_OS_Data_Solicitacao.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_OS_Data_Solicitacao.Location = New System.Drawing.Point(310, 21)
        Me.lbl_OS_Data_Solicitacao.Name = "lbl_OS_Data_Solicitacao"
        Me.lbl_OS_Data_Solicitacao.Size = New System.Drawing.Size(82, 15)
        Me.lbl_OS_Data_Solicitacao.TabIndex = 3
        Me.lbl_OS_Data_Solicitacao.Text = "Dt.Solicitação:"
        '
        'txt_OS_Protocolo
        '
        Me.txt_OS_Protocolo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txt_OS_Protocolo.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_OS_Protocolo.Location = New System.Drawing.Point(81, 18)
        Me.txt_OS_Protocolo.Name = "txt_OS_Protocolo"
        Me.txt_OS_Protocolo.ReadOnly = True
        Me.txt_OS_Protocolo.Size = New System.Drawing.Size(203, 23)
        Me.txt_OS_Protocolo.TabIndex = 1
        Me.txt_OS_Protocolo.TabStop = False
        '
        'lbl_OS_Protocolo
        '
        Me.lbl_OS_Protocolo.AutoSize = True
        Me.lbl_OS_Protocolo.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_OS_Protocolo.Location = New System.Drawing.Point(13, 21)
        Me.lbl_OS_Protocolo.Name = "lbl_OS_Protocolo"
        Me.lbl_OS_Protocolo.Size = New System.Drawing.Size(62, 15)
        Me.lbl_OS_Protocolo.TabIndex = 0
        Me.lbl_OS_Protocolo.Text = "Protocolo:"
        '
        'gbx_Dados_Parcelamento
        '
        Me.gbx_Dados_Parcelamento.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbx_Dados_Parcelamento.Controls.Add(Me.txt_Parcela_Tipo_Parcela)
        Me.gbx_Dados_Parcelamento.Controls.Add(Me.lbl_Parcela_Tipo_Parcela)
        Me.gbx_Dados_Parcelamento.Controls.Add(Me.txt_Parcela_Quantidade_Parcelas)
        Me.gbx_Dados_Parcelamento.Controls.Add(Me.lbl_Parcela_Quantidade_Parcelas)
        Me.gbx_Dados_Parcelamento.Controls.Add(Me.txt_Parcela_Valor_Entrada)
        Me.gbx_Dados_Parcelamento.Controls.Add(Me.lbl_Parcela_Valor_Entrada)
        Me.gbx_Dados_Parcelamento.Controls.Add(Me.txt_Parcela_Valor_Parcelado)
        Me.gbx_Dados_Parcelamento.Controls.Add(Me.lbl_Parcela_Valor_Parcelado)
        Me.gbx_Dados_Parcelamento.Controls.Add(Me.txt_Parcela_Valor_Total_Divida)
        Me.gbx_Dados_Parcelamento.Controls.Add(Me.lbl_Parcela_Valor_Total_Divida)
        Me.gbx_Dados_Parcelamento.Controls.Add(Me.txt_Parcela_Id)
        Me.gbx_Dados_Parcelamento.Controls.Add(Me.lbl_Parcela_Id)
        Me.gbx_Dados_Parcelamento.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.gbx_Dados_Parcelamento.Location = New System.Drawing.Point(5, 175)
        Me.gbx_Dados_Parcelamento.Name = "gbx_Dados_Parcelamento"
        Me.gbx_Dados_Parcelamento.Size = New System.Drawing.Size(867, 48)
        Me.gbx_Dados_Parcelamento.TabIndex = 2
        Me.gbx_Dados_Parcelamento.TabStop = False
        Me.gbx_Dados_Parcelamento.Text = "Dados do Parcelamento"
        '
        'txt_Parcela_Tipo_Parcela
        '
        Me.txt_Parcela_Tipo_Parcela.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txt_Parcela_Tipo_Parcela.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Parcela_Tipo_Parcela.Location = New System.Drawing.Point(810, 18)
        Me.txt_Parcela_Tipo_Parcela.Name = "txt_Parcela_Tipo_Parcela"
        Me.txt_Parcela_Tipo_Parcela.ReadOnly = True
        Me.txt_Parcela_Tipo_Parcela.Size = New System.Drawing.Size(45, 23)
        Me.txt_Parcela_Tipo_Parcela.TabIndex = 11
        Me.txt_Parcela_Tipo_Parcela.TabStop = False
        '
        'lbl_Parcela_Tipo_Parcela
        '
        Me.lbl_Parcela_Tipo_Parcela.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_Parcela_Tipo_Parcela.AutoSize = True
        Me.lbl_Parcela_Tipo_Parcela.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Parcela_Tipo_Parcela.Location = New System.Drawing.Point(779, 21)
        Me.lbl_Parcela_Tipo_Parcela.Name = "lbl_Parcela_Tipo_Parcela"
        Me.lbl_Parcela_Tipo_Parcela.Size = New System.Drawing.Size(25, 15)
        Me.lbl_Parcela_Tipo_Parcela.TabIndex = 10
        Me.lbl_Parcela_Tipo_Parcela.Text = "Tp.:"
        '
        'txt_Parcela_Quantidade_Parcelas
        '
        Me.txt_Parcela_Quantidade_Parcelas.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txt_Parcela_Quantidade_Parcelas.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Parcela_Quantidade_Parcelas.Location = New System.Drawing.Point(728, 18)
        Me.txt_Parcela_Quantidade_Parcelas.Name = "txt_Parcela_Quantidade_Parcelas"
        Me.txt_Parcela_Quantidade_Parcelas.ReadOnly = True
        Me.txt_Parcela_Quantidade_Parcelas.Size = New System.Drawing.Size(45, 23)
        Me.txt_Parcela_Quantidade_Parcelas.TabIndex = 9
        Me.txt_Parcela_Quantidade_Parcelas.TabStop = False
        Me.txt_Parcela_Quantidade_Parcelas.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lbl_Parcela_Quantidade_Parcelas
        '
        Me.lbl_Parcela_Quantidade_Parcelas.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_Parcela_Quantidade_Parcelas.AutoSize = True
        Me.lbl_Parcela_Quantidade_Parcelas.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Parcela_Quantidade_Parcelas.Location = New System.Drawing.Point(660, 21)
        Me.lbl_Parcela_Quantidade_Parcelas.Name = "lbl_Parcela_Quantidade_Parcelas"
        Me.lbl_Parcela_Quantidade_Parcelas.Size = New System.Drawing.Size(62, 15)
        Me.lbl_Parcela_Quantidade_Parcelas.TabIndex = 8
        Me.lbl_Parcela_Quantidade_Parcelas.Text = "Qtd. Parc.:"
        '
        'txt_Parcela_Valor_Entrada
        '
        Me.txt_Parcela_Valor_Entrada.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txt_Parcela_Valor_Entrada.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Parcela_Valor_Entrada.Location = New System.Drawing.Point(579, 18)
        Me.txt_Parcela_Valor_Entrada.Name = "txt_Parcela_Valor_Entrada"
        Me.txt_Parcela_Valor_Entrada.ReadOnly = True
        Me.txt_Parcela_Valor_Entrada.Size = New System.Drawing.Size(75, 23)
        Me.txt_Parcela_Valor_Entrada.TabIndex = 7
        Me.txt_Parcela_Valor_Entrada.TabStop = False
        Me.txt_Parcela_Valor_Entrada.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lbl_Parcela_Valor_Entrada
        '
        Me.lbl_Parcela_Valor_Entrada.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_Parcela_Valor_Entrada.AutoSize = True
        Me.lbl_Parcela_Valor_Entrada.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Parcela_Valor_Entrada.Location = New System.Drawing.Point(519, 21)
        Me.lbl_Parcela_Valor_Entrada.Name = "lbl_Parcela_Valor_Entrada"
        Me.lbl_Parcela_Valor_Entrada.Size = New System.Drawing.Size(54, 15)
        Me.lbl_Parcela_Valor_Entrada.TabIndex = 6
        Me.lbl_Parcela_Valor_Entrada.Text = "Vlr. Entr.:"
        '
        'txt_Parcela_Valor_Parcelado
        '
        Me.txt_Parcela_Valor_Parcelado.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txt_Parcela_Valor_Parcelado.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Parcela_Valor_Parcelado.Location = New System.Drawing.Point(438, 18)
        Me.txt_Parcela_Valor_Parcelado.Name = "txt_Parcela_Valor_Parcelado"
        Me.txt_Parcela_Valor_Parcelado.ReadOnly = True
        Me.txt_Parcela_Valor_Parcelado.Size = New System.Drawing.Size(75, 23)
        Me.txt_Parcela_Valor_Parcelado.TabIndex = 5
        Me.txt_Parcela_Valor_Parcelado.TabStop = False
        Me.txt_Parcela_Valor_Parcelado.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lbl_Parcela_Valor_Parcelado
        '
        Me.lbl_Parcela_Valor_Parcelado.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_Parcela_Valor_Parcelado.AutoSize = True
        Me.lbl_Parcela_Valor_Parcelado.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Parcela_Valor_Parcelado.Location = New System.Drawing.Point(376, 21)
        Me.lbl_Parcela_Valor_Parcelado.Name = "lbl_Parcela_Valor_Parcelado"
        Me.lbl_Parcela_Valor_Parcelado.Size = New System.Drawing.Size(56, 15)
        Me.lbl_Parcela_Valor_Parcelado.TabIndex = 4
        Me.lbl_Parcela_Valor_Parcelado.Text = "Vlr. Parc.:"
        '
        'txt_Parcela_Valor_Total_Divida
        '
        Me.txt_Parcela_Valor_Total_Divida.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txt_Parcela_Valor_Total_Divida.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Parcela_Valor_Total_Divida.Location = New System.Drawing.Point(295, 18)
        Me.txt_Parcela_Valor_Total_Divida.Name = "txt_Parcela_Valor_Total_Divida"
        Me.txt_Parcela_Valor_Total_Divida.ReadOnly = True
        Me.txt_Parcela_Valor_Total_Divida.Size = New System.Drawing.Size(75, 23)
        Me.txt_Parcela_Valor_Total_Divida.TabIndex = 3
        Me.txt_Parcela_Valor_Total_Divida.TabStop = False
        Me.txt_Parcela_Valor_Total_Divida.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lbl_Parcela_Valor_Total_Divida
        '
        Me.lbl_Parcela_Valor_Total_Divida.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_Parcela_Valor_Total_Divida.AutoSize = True
        Me.lbl_Parcela_Valor_Total_Divida.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Parcela_Valor_Total_Divida.Location = New System.Drawing.Point(218, 21)
        Me.lbl_Parcela_Valor_Total_Divida.Name = "lbl_Parcela_Valor_Total_Divida"
        Me.lbl_Parcela_Valor_Total_Divida.Size = New System.Drawing.Size(71, 15)
        Me.lbl_Parcela_Valor_Total_Divida.TabIndex = 2
        Me.lbl_Parcela_Valor_Total_Divida.Text = "Total Dívida:"
        '
        'txt_Parcela_Id
        '
        Me.txt_Parcela_Id.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txt_Parcela_Id.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Parcela_Id.Location = New System.Drawing.Point(74, 18)
        Me.txt_Parcela_Id.Name = "txt_Parcela_Id"
        Me.txt_Parcela_Id.ReadOnly = True
        Me.txt_Parcela_Id.Size = New System.Drawing.Size(138, 23)
        Me.txt_Parcela_Id.TabIndex = 1
        Me.txt_Parcela_Id.TabStop = False
        Me.txt_Parcela_Id.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lbl_Parcela_Id
        '
        Me.lbl_Parcela_Id.AutoSize = True
        Me.lbl_Parcela_Id.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Parcela_Id.Location = New System.Drawing.Point(7, 21)
        Me.lbl_Parcela_Id.Name = "lbl_Parcela_Id"
        Me.lbl_Parcela_Id.Size = New System.Drawing.Size(61, 15)
        Me.lbl_Parcela_Id.TabIndex = 0
        Me.lbl_Parcela_Id.Text = "Cód.Parc.:"
        '
        'gbx_Dados_Parcelas
        '
        Me.gbx_Dados_Parcelas.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbx_Dados_Parcelas.Controls.Add(Me.dgvParcelas)
        Me.gbx_Dados_Parcelas.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.gbx_Dados_Parcelas.Location = New System.Drawing.Point(5, 228)
        Me.gbx_Dados_Parcelas.Name = "gbx_Dados_Parcelas"
        Me.gbx_Dados_Parcelas.Size = New System.Drawing.Size(867, 321)
        Me.gbx_Dados_Parcelas.TabIndex = 4
        Me.gbx_Dados_Parcelas.TabStop = False
        Me.gbx_Dados_Parcelas.Text = "Parcelas"
        '
        'dgvParcelas
        '
        Me.dgvParcelas.AllowUserToAddRows = False
        Me.dgvParcelas.AllowUserToDeleteRows = False
        Me.dgvParcelas.AllowUserToResizeRows = False
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.dgvParcelas.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle6
        Me.dgvParcelas.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.DisplayedCells
        Me.dgvParcelas.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dgvParcelas.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgvParcelas.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle7.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.dgvParcelas.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle7
        Me.dgvParcelas.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvParcelas.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvParcelas.GridColor = System.Drawing.SystemColors.ScrollBar
        Me.dgvParcelas.Location = New System.Drawing.Point(3, 19)
        Me.dgvParcelas.Margin = New System.Windows.Forms.Padding(0)
        Me.dgvParcelas.MultiSelect = False
        Me.dgvParcelas.Name = "dgvParcelas"
        Me.dgvParcelas.ReadOnly = True
        Me.dgvParcelas.RowHeadersVisible = False
        Me.dgvParcelas.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.AutoSizeToAllHeaders
        Me.dgvParcelas.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dgvParcelas.RowTemplate.Height = 18
        Me.dgvParcelas.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvParcelas.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dgvParcelas.Size = New System.Drawing.Size(861, 299)
        Me.dgvParcelas.TabIndex = 0
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        '
        'pnlLegendas
        '
        Me.pnlLegendas.BackColor = System.Drawing.SystemColors.Control
        Me.pnlLegendas.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlLegendas.Location = New System.Drawing.Point(5, 228)
        Me.pnlLegendas.Name = "pnlLegendas"
        Me.pnlLegendas.Size = New System.Drawing.Size(131, 252)
        Me.pnlLegendas.TabIndex = 3
        '
        'panelHeader
        '
        Me.panelHeader.BackgroundImage = Global.MelreLia.My.Resources.Resources.back_ground
        Me.panelHeader.Controls.Add(Me.pbxHeader)
        Me.panelHeader.Controls.Add(Me.lblHeader)
        Me.panelHeader.Dock = System.Windows.Forms.DockStyle.Top
        Me.panelHeader.Location = New System.Drawing.Point(0, 0)
        Me.panelHeader.Name = "panelHeader"
        Me.panelHeader.Size = New System.Drawing.Size(884, 57)
        Me.panelHeader.TabIndex = 15
        '
        'pbxHeader
        '
        Me.pbxHeader.BackColor = System.Drawing.Color.Transparent
        Me.pbxHeader.ErrorImage = Global.MelreLia.My.Resources.Resources.cartao32x32
        Me.pbxHeader.Image = Global.MelreLia.My.Resources.Resources.cartao32x32
        Me.pbxHeader.Location = New System.Drawing.Point(3, 3)
        Me.pbxHeader.MaximumSize = New System.Drawing.Size(54, 54)
        Me.pbxHeader.MinimumSize = New System.Drawing.Size(54, 54)
        Me.pbxHeader.Name = "pbxHeader"
        Me.pbxHeader.Size = New System.Drawing.Size(54, 54)
        Me.pbxHeader.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pbxHeader.TabIndex = 1
        Me.pbxHeader.TabStop = False
        '
        'lblHeader
        '
        Me.lblHeader.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblHeader.AutoSize = True
        Me.lblHeader.BackColor = System.Drawing.Color.Transparent
        Me.lblHeader.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHeader.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblHeader.Location = New System.Drawing.Point(63, 17)
        Me.lblHeader.Name = "lblHeader"
        Me.lblHeader.Size = New System.Drawing.Size(234, 25)
        Me.lblHeader.TabIndex = 0
        Me.lblHeader.Text = "Baixa de Parcelamento"
        Me.lblHeader.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frmBaixaParcelamento
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(884, 561)
        Me.Controls.Add(Me.panelHeader)
        Me.Controls.Add(Me.gbx_Dados_Ordem_Servico)
        Me.Controls.Add(Me.gbx_Dados_Parcelamento)
        Me.Controls.Add(Me.gbx_Dados_Parcelas)
        Me.Controls.Add(Me.pnlLegendas)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(800, 600)
        Me.Name = "frmBaixaParcelamento"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Baixa Parcelamento"
        Me.gbx_Dados_Ordem_Servico.ResumeLayout(False)
        Me.gbx_Dados_Ordem_Servico.PerformLayout()
        Me.gbx_Dados_Parcelamento.ResumeLayout(False)
        Me.gbx_Dados_Parcelamento.PerformLayout()
        Me.gbx_Dados_Parcelas.ResumeLayout(False)
        CType(Me.dgvParcelas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panelHeader.ResumeLayout(False)
        Me.panelHeader.PerformLayout()
        CType(Me.pbxHeader, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents imglistStatus As System.Windows.Forms.ImageList
    Friend WithEvents gbx_Dados_Ordem_Servico As System.Windows.Forms.GroupBox
    Friend WithEvents txt_UC_Nome As System.Windows.Forms.TextBox
    Friend WithEvents txt_UC_Id As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Uc_Id As System.Windows.Forms.Label
    Friend WithEvents txt_OS_Nome_Solicitante As System.Windows.Forms.TextBox
    Friend WithEvents lbl_OS_Solicitante As System.Windows.Forms.Label
    Friend WithEvents txt_OS_Data_Solicitacao As System.Windows.Forms.TextBox
    Friend WithEvents lbl_OS_Data_Solicitacao As System.Windows.Forms.Label
    Friend WithEvents txt_OS_Sub_Protocolo As System.Windows.Forms.TextBox
    Friend WithEvents txt_OS_Protocolo As System.Windows.Forms.TextBox
    Friend WithEvents lbl_OS_Protocolo As System.Windows.Forms.Label
    Friend WithEvents txt_OS_Data_Conclusao As System.Windows.Forms.TextBox
    Friend WithEvents lbl_OS_Data_Conclusao As System.Windows.Forms.Label
    Friend WithEvents txt_OS_Status_Sub As System.Windows.Forms.TextBox
    Friend WithEvents lbl_OS_Status_Sub As System.Windows.Forms.Label
    Friend WithEvents txt_OS_Status As System.Windows.Forms.TextBox
    Friend WithEvents lbl_OS_Status As System.Windows.Forms.Label
    Friend WithEvents txt_UC_Zlc As System.Windows.Forms.TextBox
    Friend WithEvents lbl_UC_Zlc As System.Windows.Forms.Label
    Friend WithEvents gbx_Dados_Parcelamento As System.Windows.Forms.GroupBox
    Friend WithEvents txt_Parcela_Quantidade_Parcelas As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Parcela_Quantidade_Parcelas As System.Windows.Forms.Label
    Friend WithEvents txt_Parcela_Valor_Entrada As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Parcela_Valor_Entrada As System.Windows.Forms.Label
    Friend WithEvents txt_Parcela_Valor_Parcelado As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Parcela_Valor_Parcelado As System.Windows.Forms.Label
    Friend WithEvents txt_Parcela_Valor_Total_Divida As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Parcela_Valor_Total_Divida As System.Windows.Forms.Label
    Friend WithEvents txt_Parcela_Id As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Parcela_Id As System.Windows.Forms.Label
    Friend WithEvents txt_Parcela_Tipo_Parcela As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Parcela_Tipo_Parcela As System.Windows.Forms.Label
    Friend WithEvents gbx_Dados_Parcelas As System.Windows.Forms.GroupBox
    Private WithEvents dgvParcelas As System.Windows.Forms.DataGridView
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents pnlLegendas As System.Windows.Forms.Panel
    Friend WithEvents panelHeader As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents pbxHeader As System.Windows.Forms.PictureBox
    Friend WithEvents lblHeader As System.Windows.Forms.Label
End Class

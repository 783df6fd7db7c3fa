<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCadastroUC_DRP_DRC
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCadastroUC_DRP_DRC))
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.btSalvar = New System.Windows.Forms.ToolStripButton()
        Me.btExcluir = New System.Windows.Forms.ToolStripButton()
        Me.btEditar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btAtualizar = New System.Windows.Forms.ToolStripButton()
        Me.btImprimir = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.btImportar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.btFechar = New System.Windows.Forms.ToolStripButton()
        Me.gbDetalhe = New System.Windows.Forms.GroupBox()
        Me.tlpDados = New System.Windows.Forms.TableLayoutPanel()
        Me.tlpUnidadeConsumidora = New System.Windows.Forms.TableLayoutPanel()
        Me.rdbCodigo = New System.Windows.Forms.RadioButton()
        Me.rdbZLC = New System.Windows.Forms.RadioButton()
        Me.lblCompetencia = New System.Windows.Forms.Label()
        Me.txtMesAno = New System.Windows.Forms.MaskedTextBox()
        Me.txtCodigoUC = New System.Windows.Forms.TextBox()
        Me.txtValorDRP = New System.Windows.Forms.TextBox()
        Me.txtValorDRC = New System.Windows.Forms.TextBox()
        Me.lblDRP = New System.Windows.Forms.Label()
        Me.lblDRC = New System.Windows.Forms.Label()
        Me.dgvApuracao = New System.Windows.Forms.DataGridView()
        Me.ano_mes = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.mes_ano = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.codigoUC = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.drp_indicador = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.drc_indicador = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.lblTotal = New System.Windows.Forms.Label()
        Me.ofd = New System.Windows.Forms.OpenFileDialog()
        Me.txtAnoMesPrincipal = New System.Windows.Forms.TextBox()
        Me.tlpPrincipal = New System.Windows.Forms.TableLayoutPanel()
        Me.ToolStrip1.SuspendLayout()
        Me.gbDetalhe.SuspendLayout()
        Me.tlpDados.SuspendLayout()
        Me.tlpUnidadeConsumidora.SuspendLayout()
        CType(Me.dgvApuracao, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tlpPrincipal.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btSalvar, Me.btExcluir, Me.btEditar, Me.ToolStripSeparator1, Me.btAtualizar, Me.btImprimir, Me.ToolStripSeparator2, Me.btImportar, Me.ToolStripSeparator3, Me.btFechar})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(484, 54)
        Me.ToolStrip1.TabIndex = 6
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'btSalvar
        '
        Me.btSalvar.AutoToolTip = False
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
        Me.btExcluir.AutoToolTip = False
        Me.btExcluir.Image = My.Resources.Resources.remove
        Me.btExcluir.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btExcluir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btExcluir.Name = "btExcluir"
        Me.btExcluir.Size = New System.Drawing.Size(45, 51)
        Me.btExcluir.Text = "&Excluir"
        Me.btExcluir.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'btEditar
        '
        Me.btEditar.Image = My.Resources.Resources.notes_edit
        Me.btEditar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btEditar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btEditar.Name = "btEditar"
        Me.btEditar.Size = New System.Drawing.Size(41, 51)
        Me.btEditar.Text = "E&ditar"
        Me.btEditar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 54)
        '
        'btAtualizar
        '
        Me.btAtualizar.Image = My.Resources.Resources.cod32x32
        Me.btAtualizar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btAtualizar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btAtualizar.Name = "btAtualizar"
        Me.btAtualizar.Size = New System.Drawing.Size(57, 51)
        Me.btAtualizar.Text = "&Atualizar"
        Me.btAtualizar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btAtualizar.Visible = False
        '
        'btImprimir
        '
        Me.btImprimir.Image = CType(resources.GetObject("btImprimir.Image"), System.Drawing.Image)
        Me.btImprimir.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btImprimir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btImprimir.Name = "btImprimir"
        Me.btImprimir.Size = New System.Drawing.Size(57, 51)
        Me.btImprimir.Text = "&Imprimir"
        Me.btImprimir.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 54)
        '
        'btImportar
        '
        Me.btImportar.Image = CType(resources.GetObject("btImportar.Image"), System.Drawing.Image)
        Me.btImportar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btImportar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btImportar.Name = "btImportar"
        Me.btImportar.Size = New System.Drawing.Size(57, 51)
        Me.btImportar.Text = "I&mportar"
        Me.btImportar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 54)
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
        'gbDetalhe
        '
        Me.gbDetalhe.Controls.Add(Me.tlpDados)
        Me.gbDetalhe.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gbDetalhe.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.gbDetalhe.Location = New System.Drawing.Point(3, 3)
        Me.gbDetalhe.Name = "gbDetalhe"
        Me.gbDetalhe.Size = New System.Drawing.Size(454, 103)
        Me.gbDetalhe.TabIndex = 183
        Me.gbDetalhe.TabStop = False
        Me.gbDetalhe.Text = "Dados DRP/DRC"
        '
        'tlpDados
        '
        Me.tlpDados.ColumnCount = 5
        Me.tlpDados.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.tlpDados.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.tlpDados.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.tlpDados.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.tlpDados.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpDados.Controls.Add(Me.tlpUnidadeConsumidora, 0, 1)
        Me.tlpDados.Controls.Add(Me.lblCompetencia, 0, 0)
        Me.tlpDados.Controls.Add(Me.txtMesAno, 1, 0)
        Me.tlpDados.Controls.Add(Me.txtCodigoUC, 1, 1)
        Me.tlpDados.Controls.Add(Me.txtValorDRP, 1, 2)
        Me.tlpDados.Controls.Add(Me.txtValorDRC, 3, 2)
        Me.tlpDados.Controls.Add(Me.lblDRP, 0, 2)
        Me.tlpDados.Controls.Add(Me.lblDRC, 2, 2)
        Me.tlpDados.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpDados.Location = New System.Drawing.Point(3, 16)
        Me.tlpDados.Name = "tlpDados"
        Me.tlpDados.RowCount = 3
        Me.tlpDados.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tlpDados.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tlpDados.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tlpDados.Size = New System.Drawing.Size(448, 84)
        Me.tlpDados.TabIndex = 0
        '
        'tlpUnidadeConsumidora
        '
        Me.tlpUnidadeConsumidora.ColumnCount = 2
        Me.tlpUnidadeConsumidora.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.tlpUnidadeConsumidora.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.tlpUnidadeConsumidora.Controls.Add(Me.rdbCodigo, 0, 0)
        Me.tlpUnidadeConsumidora.Controls.Add(Me.rdbZLC, 1, 0)
        Me.tlpUnidadeConsumidora.Location = New System.Drawing.Point(3, 29)
        Me.tlpUnidadeConsumidora.Name = "tlpUnidadeConsumidora"
        Me.tlpUnidadeConsumidora.RowCount = 1
        Me.tlpUnidadeConsumidora.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tlpUnidadeConsumidora.Size = New System.Drawing.Size(134, 22)
        Me.tlpUnidadeConsumidora.TabIndex = 197
        '
        'rdbCodigo
        '
        Me.rdbCodigo.AutoSize = True
        Me.rdbCodigo.Checked = True
        Me.rdbCodigo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdbCodigo.Location = New System.Drawing.Point(3, 3)
        Me.rdbCodigo.Name = "rdbCodigo"
        Me.rdbCodigo.Size = New System.Drawing.Size(76, 17)
        Me.rdbCodigo.TabIndex = 193
        Me.rdbCodigo.TabStop = True
        Me.rdbCodigo.Text = "Código UC"
        Me.rdbCodigo.UseVisualStyleBackColor = True
        '
        'rdbZLC
        '
        Me.rdbZLC.AutoSize = True
        Me.rdbZLC.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdbZLC.Location = New System.Drawing.Point(85, 3)
        Me.rdbZLC.Name = "rdbZLC"
        Me.rdbZLC.Size = New System.Drawing.Size(45, 17)
        Me.rdbZLC.TabIndex = 194
        Me.rdbZLC.TabStop = True
        Me.rdbZLC.Text = "ZLC"
        Me.rdbZLC.UseVisualStyleBackColor = True
        '
        'lblCompetencia
        '
        Me.lblCompetencia.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.lblCompetencia.AutoSize = True
        Me.lblCompetencia.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lblCompetencia.Location = New System.Drawing.Point(65, 6)
        Me.lblCompetencia.Name = "lblCompetencia"
        Me.lblCompetencia.Size = New System.Drawing.Size(72, 13)
        Me.lblCompetencia.TabIndex = 175
        Me.lblCompetencia.Text = "Competência:"
        '
        'txtMesAno
        '
        Me.txtMesAno.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtMesAno.Enabled = False
        Me.txtMesAno.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMesAno.Location = New System.Drawing.Point(143, 3)
        Me.txtMesAno.Mask = "##/####"
        Me.txtMesAno.Name = "txtMesAno"
        Me.txtMesAno.Size = New System.Drawing.Size(94, 20)
        Me.txtMesAno.TabIndex = 1
        Me.txtMesAno.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtMesAno.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'txtCodigoUC
        '
        Me.txtCodigoUC.AccessibleDescription = ""
        Me.tlpDados.SetColumnSpan(Me.txtCodigoUC, 3)
        Me.txtCodigoUC.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtCodigoUC.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodigoUC.Location = New System.Drawing.Point(143, 29)
        Me.txtCodigoUC.MaxLength = 15
        Me.txtCodigoUC.Name = "txtCodigoUC"
        Me.txtCodigoUC.Size = New System.Drawing.Size(280, 20)
        Me.txtCodigoUC.TabIndex = 2
        Me.txtCodigoUC.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtValorDRP
        '
        Me.txtValorDRP.AccessibleDescription = ""
        Me.txtValorDRP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtValorDRP.Location = New System.Drawing.Point(143, 57)
        Me.txtValorDRP.MaxLength = 10
        Me.txtValorDRP.Name = "txtValorDRP"
        Me.txtValorDRP.Size = New System.Drawing.Size(94, 20)
        Me.txtValorDRP.TabIndex = 3
        Me.txtValorDRP.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtValorDRC
        '
        Me.txtValorDRC.AccessibleDescription = ""
        Me.txtValorDRC.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtValorDRC.Location = New System.Drawing.Point(329, 57)
        Me.txtValorDRC.MaxLength = 15
        Me.txtValorDRC.Name = "txtValorDRC"
        Me.txtValorDRC.Size = New System.Drawing.Size(94, 20)
        Me.txtValorDRC.TabIndex = 195
        Me.txtValorDRC.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblDRP
        '
        Me.lblDRP.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.lblDRP.AutoSize = True
        Me.lblDRP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lblDRP.Location = New System.Drawing.Point(57, 62)
        Me.lblDRP.Name = "lblDRP"
        Me.lblDRP.Size = New System.Drawing.Size(80, 13)
        Me.lblDRP.TabIndex = 190
        Me.lblDRP.Text = "DRP Indicador:"
        '
        'lblDRC
        '
        Me.lblDRC.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.lblDRC.AutoSize = True
        Me.lblDRC.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lblDRC.Location = New System.Drawing.Point(243, 62)
        Me.lblDRC.Name = "lblDRC"
        Me.lblDRC.Size = New System.Drawing.Size(80, 13)
        Me.lblDRC.TabIndex = 190
        Me.lblDRC.Text = "DRC Indicador:"
        '
        'dgvApuracao
        '
        Me.dgvApuracao.AllowUserToAddRows = False
        Me.dgvApuracao.AllowUserToDeleteRows = False
        Me.dgvApuracao.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvApuracao.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ano_mes, Me.mes_ano, Me.codigoUC, Me.drp_indicador, Me.drc_indicador})
        Me.dgvApuracao.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvApuracao.Location = New System.Drawing.Point(3, 112)
        Me.dgvApuracao.Name = "dgvApuracao"
        Me.dgvApuracao.ReadOnly = True
        Me.dgvApuracao.Size = New System.Drawing.Size(454, 364)
        Me.dgvApuracao.TabIndex = 184
        '
        'ano_mes
        '
        Me.ano_mes.HeaderText = "ano_mes"
        Me.ano_mes.MaxInputLength = 30
        Me.ano_mes.Name = "ano_mes"
        Me.ano_mes.ReadOnly = True
        Me.ano_mes.Visible = False
        Me.ano_mes.Width = 60
        '
        'mes_ano
        '
        Me.mes_ano.HeaderText = "Competência"
        Me.mes_ano.Name = "mes_ano"
        Me.mes_ano.ReadOnly = True
        Me.mes_ano.Width = 80
        '
        'codigoUC
        '
        Me.codigoUC.HeaderText = "UC"
        Me.codigoUC.Name = "codigoUC"
        Me.codigoUC.ReadOnly = True
        Me.codigoUC.Width = 105
        '
        'drp_indicador
        '
        Me.drp_indicador.HeaderText = "DRP Indicador"
        Me.drp_indicador.Name = "drp_indicador"
        Me.drp_indicador.ReadOnly = True
        Me.drp_indicador.Width = 105
        '
        'drc_indicador
        '
        Me.drc_indicador.HeaderText = "DRC Indicador"
        Me.drc_indicador.Name = "drc_indicador"
        Me.drc_indicador.ReadOnly = True
        Me.drc_indicador.Width = 105
        '
        'lblTotal
        '
        Me.lblTotal.AutoSize = True
        Me.lblTotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotal.ForeColor = System.Drawing.Color.Blue
        Me.lblTotal.Location = New System.Drawing.Point(3, 479)
        Me.lblTotal.Name = "lblTotal"
        Me.lblTotal.Size = New System.Drawing.Size(115, 13)
        Me.lblTotal.TabIndex = 191
        Me.lblTotal.Text = "Total de Registros:"
        '
        'ofd
        '
        Me.ofd.FileName = "OpenFileDialog1"
        '
        'txtAnoMesPrincipal
        '
        Me.txtAnoMesPrincipal.AccessibleDescription = ""
        Me.txtAnoMesPrincipal.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtAnoMesPrincipal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAnoMesPrincipal.Location = New System.Drawing.Point(398, 21)
        Me.txtAnoMesPrincipal.MaxLength = 15
        Me.txtAnoMesPrincipal.Name = "txtAnoMesPrincipal"
        Me.txtAnoMesPrincipal.Size = New System.Drawing.Size(74, 20)
        Me.txtAnoMesPrincipal.TabIndex = 196
        Me.txtAnoMesPrincipal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtAnoMesPrincipal.Visible = False
        '
        'tlpPrincipal
        '
        Me.tlpPrincipal.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tlpPrincipal.ColumnCount = 1
        Me.tlpPrincipal.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpPrincipal.Controls.Add(Me.gbDetalhe, 0, 0)
        Me.tlpPrincipal.Controls.Add(Me.dgvApuracao, 0, 1)
        Me.tlpPrincipal.Controls.Add(Me.lblTotal, 0, 2)
        Me.tlpPrincipal.Location = New System.Drawing.Point(12, 57)
        Me.tlpPrincipal.Name = "tlpPrincipal"
        Me.tlpPrincipal.RowCount = 3
        Me.tlpPrincipal.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tlpPrincipal.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpPrincipal.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tlpPrincipal.Size = New System.Drawing.Size(460, 492)
        Me.tlpPrincipal.TabIndex = 197
        '
        'frmCadastroUC_DRP_DRC
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(484, 561)
        Me.Controls.Add(Me.tlpPrincipal)
        Me.Controls.Add(Me.txtAnoMesPrincipal)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCadastroUC_DRP_DRC"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Cadastro UC ( DRP - DRC)"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.gbDetalhe.ResumeLayout(False)
        Me.tlpDados.ResumeLayout(False)
        Me.tlpDados.PerformLayout()
        Me.tlpUnidadeConsumidora.ResumeLayout(False)
        Me.tlpUnidadeConsumidora.PerformLayout()
        CType(Me.dgvApuracao, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tlpPrincipal.ResumeLayout(False)
        Me.tlpPrincipal.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents btSalvar As System.Windows.Forms.ToolStripButton
    Friend WithEvents btExcluir As System.Windows.Forms.ToolStripButton
    Friend WithEvents btEditar As System.Windows.Forms.ToolStripButton
    Friend WithEvents btFechar As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents gbDetalhe As System.Windows.Forms.GroupBox
    Friend WithEvents lblDRP As System.Windows.Forms.Label
    Friend WithEvents txtCodigoUC As System.Windows.Forms.TextBox
    Friend WithEvents lblCompetencia As System.Windows.Forms.Label
    Friend WithEvents txtMesAno As System.Windows.Forms.MaskedTextBox
    Friend WithEvents dgvApuracao As System.Windows.Forms.DataGridView
    Friend WithEvents ano_mes As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents mes_ano As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents codigoUC As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents drp_indicador As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents drc_indicador As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents btAtualizar As System.Windows.Forms.ToolStripButton
    Friend WithEvents lblTotal As System.Windows.Forms.Label
    Friend WithEvents btImportar As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ofd As System.Windows.Forms.OpenFileDialog
    Friend WithEvents btImprimir As System.Windows.Forms.ToolStripButton
    Friend WithEvents rdbCodigo As System.Windows.Forms.RadioButton
    Friend WithEvents rdbZLC As System.Windows.Forms.RadioButton
    Friend WithEvents txtValorDRC As System.Windows.Forms.TextBox
    Friend WithEvents txtAnoMesPrincipal As System.Windows.Forms.TextBox
    Friend WithEvents lblDRC As System.Windows.Forms.Label
    Friend WithEvents tlpDados As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents tlpUnidadeConsumidora As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents txtValorDRP As System.Windows.Forms.TextBox
    Friend WithEvents tlpPrincipal As System.Windows.Forms.TableLayoutPanel
End Class

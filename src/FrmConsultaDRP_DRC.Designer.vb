<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmConsultaDRP_DRC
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

    'OBSERVAÇÃO: O procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmConsultaDRP_DRC))
        Me.dgvDRP_DRC = New System.Windows.Forms.DataGridView()
        Me.id = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IND_OPER = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IND_EMIT = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.COD_PART = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.modelo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cod_sit = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NUM_DOC = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SER = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DT_DOC = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DT_E_S = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Valor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IND_PGTO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IND_FRT = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CHV_NFE = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ibgeO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ibged = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.unidadeid = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.consultaid = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.lblTotal = New System.Windows.Forms.Label()
        Me.gbDetalhe = New System.Windows.Forms.GroupBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtMesAno = New System.Windows.Forms.MaskedTextBox()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.btBuscar = New System.Windows.Forms.ToolStripButton()
        Me.btImprimir = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.btFechar = New System.Windows.Forms.ToolStripButton()
        CType(Me.dgvDRP_DRC, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbDetalhe.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'dgvDRP_DRC
        '
        Me.dgvDRP_DRC.AllowUserToAddRows = False
        Me.dgvDRP_DRC.AllowUserToDeleteRows = False
        Me.dgvDRP_DRC.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvDRP_DRC.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.id, Me.IND_OPER, Me.IND_EMIT, Me.COD_PART, Me.modelo, Me.cod_sit, Me.NUM_DOC, Me.SER, Me.DT_DOC, Me.DT_E_S, Me.Valor, Me.IND_PGTO, Me.IND_FRT, Me.CHV_NFE, Me.ibgeO, Me.ibged, Me.col1, Me.Column1, Me.Column2, Me.Column3, Me.Column4, Me.Column7, Me.Column5, Me.Column6, Me.Column8, Me.Column9, Me.Column10, Me.unidadeid, Me.consultaid})
        Me.dgvDRP_DRC.Location = New System.Drawing.Point(13, 112)
        Me.dgvDRP_DRC.Name = "dgvDRP_DRC"
        Me.dgvDRP_DRC.ReadOnly = True
        Me.dgvDRP_DRC.Size = New System.Drawing.Size(1212, 346)
        Me.dgvDRP_DRC.TabIndex = 197
        '
        'id
        '
        Me.id.HeaderText = "UC"
        Me.id.MaxInputLength = 30
        Me.id.Name = "id"
        Me.id.ReadOnly = True
        '
        'IND_OPER
        '
        Me.IND_OPER.HeaderText = "Zona"
        Me.IND_OPER.Name = "IND_OPER"
        Me.IND_OPER.ReadOnly = True
        Me.IND_OPER.Width = 60
        '
        'IND_EMIT
        '
        Me.IND_EMIT.HeaderText = "Livro"
        Me.IND_EMIT.Name = "IND_EMIT"
        Me.IND_EMIT.ReadOnly = True
        Me.IND_EMIT.Width = 60
        '
        'COD_PART
        '
        Me.COD_PART.HeaderText = "Conta"
        Me.COD_PART.Name = "COD_PART"
        Me.COD_PART.ReadOnly = True
        Me.COD_PART.Width = 60
        '
        'modelo
        '
        Me.modelo.HeaderText = "Classe"
        Me.modelo.Name = "modelo"
        Me.modelo.ReadOnly = True
        Me.modelo.Width = 60
        '
        'cod_sit
        '
        Me.cod_sit.HeaderText = "Grupo"
        Me.cod_sit.Name = "cod_sit"
        Me.cod_sit.ReadOnly = True
        Me.cod_sit.Width = 60
        '
        'NUM_DOC
        '
        Me.NUM_DOC.HeaderText = "Nome"
        Me.NUM_DOC.Name = "NUM_DOC"
        Me.NUM_DOC.ReadOnly = True
        Me.NUM_DOC.Width = 300
        '
        'SER
        '
        Me.SER.HeaderText = "Tar"
        Me.SER.Name = "SER"
        Me.SER.ReadOnly = True
        Me.SER.Width = 60
        '
        'DT_DOC
        '
        Me.DT_DOC.HeaderText = "kWh"
        Me.DT_DOC.Name = "DT_DOC"
        Me.DT_DOC.ReadOnly = True
        Me.DT_DOC.Width = 50
        '
        'DT_E_S
        '
        Me.DT_E_S.HeaderText = "TUSD"
        Me.DT_E_S.Name = "DT_E_S"
        Me.DT_E_S.ReadOnly = True
        Me.DT_E_S.Width = 60
        '
        'Valor
        '
        Me.Valor.HeaderText = "Baixa Renda (kWh)"
        Me.Valor.Name = "Valor"
        Me.Valor.ReadOnly = True
        Me.Valor.Width = 95
        '
        'IND_PGTO
        '
        Me.IND_PGTO.HeaderText = "Baixa Renda (TUSD)"
        Me.IND_PGTO.Name = "IND_PGTO"
        Me.IND_PGTO.ReadOnly = True
        Me.IND_PGTO.Width = 95
        '
        'IND_FRT
        '
        Me.IND_FRT.HeaderText = "Baixa Renda (kWh)"
        Me.IND_FRT.Name = "IND_FRT"
        Me.IND_FRT.ReadOnly = True
        Me.IND_FRT.Width = 95
        '
        'CHV_NFE
        '
        Me.CHV_NFE.HeaderText = "Baixa Renda (TUSD)"
        Me.CHV_NFE.Name = "CHV_NFE"
        Me.CHV_NFE.ReadOnly = True
        Me.CHV_NFE.Width = 95
        '
        'ibgeO
        '
        Me.ibgeO.HeaderText = "Baixa Renda (kWh)"
        Me.ibgeO.Name = "ibgeO"
        Me.ibgeO.ReadOnly = True
        Me.ibgeO.Width = 95
        '
        'ibged
        '
        Me.ibged.HeaderText = "Baixa Renda (TUSD)"
        Me.ibged.Name = "ibged"
        Me.ibged.ReadOnly = True
        Me.ibged.Width = 95
        '
        'col1
        '
        Me.col1.HeaderText = "EUSD"
        Me.col1.Name = "col1"
        Me.col1.ReadOnly = True
        Me.col1.Width = 80
        '
        'Column1
        '
        Me.Column1.HeaderText = "DRP"
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        Me.Column1.Width = 60
        '
        'Column2
        '
        Me.Column2.HeaderText = "DRC"
        Me.Column2.Name = "Column2"
        Me.Column2.ReadOnly = True
        Me.Column2.Width = 60
        '
        'Column3
        '
        Me.Column3.HeaderText = "Meta DRP"
        Me.Column3.Name = "Column3"
        Me.Column3.ReadOnly = True
        Me.Column3.Width = 60
        '
        'Column4
        '
        Me.Column4.HeaderText = "Meta DRC"
        Me.Column4.Name = "Column4"
        Me.Column4.ReadOnly = True
        Me.Column4.Width = 60
        '
        'Column7
        '
        Me.Column7.HeaderText = "K1"
        Me.Column7.Name = "Column7"
        Me.Column7.ReadOnly = True
        Me.Column7.Width = 60
        '
        'Column5
        '
        Me.Column5.HeaderText = "K2"
        Me.Column5.Name = "Column5"
        Me.Column5.ReadOnly = True
        Me.Column5.Width = 60
        '
        'Column6
        '
        Me.Column6.HeaderText = "Comp. DRP"
        Me.Column6.Name = "Column6"
        Me.Column6.ReadOnly = True
        Me.Column6.Width = 80
        '
        'Column8
        '
        Me.Column8.HeaderText = "Comp. DRC"
        Me.Column8.Name = "Column8"
        Me.Column8.ReadOnly = True
        Me.Column8.Width = 80
        '
        'Column9
        '
        Me.Column9.HeaderText = "Sub-Total"
        Me.Column9.Name = "Column9"
        Me.Column9.ReadOnly = True
        Me.Column9.Width = 80
        '
        'Column10
        '
        Me.Column10.HeaderText = "Ressarcir"
        Me.Column10.Name = "Column10"
        Me.Column10.ReadOnly = True
        Me.Column10.Width = 80
        '
        'unidadeid
        '
        Me.unidadeid.HeaderText = "unid_id"
        Me.unidadeid.Name = "unidadeid"
        Me.unidadeid.ReadOnly = True
        Me.unidadeid.Visible = False
        '
        'consultaid
        '
        Me.consultaid.HeaderText = "cons_id"
        Me.consultaid.Name = "consultaid"
        Me.consultaid.ReadOnly = True
        Me.consultaid.Visible = False
        '
        'lblTotal
        '
        Me.lblTotal.AutoSize = True
        Me.lblTotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotal.ForeColor = System.Drawing.Color.Blue
        Me.lblTotal.Location = New System.Drawing.Point(10, 461)
        Me.lblTotal.Name = "lblTotal"
        Me.lblTotal.Size = New System.Drawing.Size(115, 13)
        Me.lblTotal.TabIndex = 196
        Me.lblTotal.Text = "Total de Registros:"
        '
        'gbDetalhe
        '
        Me.gbDetalhe.Controls.Add(Me.Label4)
        Me.gbDetalhe.Controls.Add(Me.txtMesAno)
        Me.gbDetalhe.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbDetalhe.Location = New System.Drawing.Point(12, 59)
        Me.gbDetalhe.Name = "gbDetalhe"
        Me.gbDetalhe.Size = New System.Drawing.Size(821, 49)
        Me.gbDetalhe.TabIndex = 195
        Me.gbDetalhe.TabStop = False
        Me.gbDetalhe.Text = "Filtro"
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(68, 20)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(72, 13)
        Me.Label4.TabIndex = 175
        Me.Label4.Text = "Competência:"
        '
        'txtMesAno
        '
        Me.txtMesAno.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtMesAno.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMesAno.Location = New System.Drawing.Point(144, 16)
        Me.txtMesAno.Mask = "##/####"
        Me.txtMesAno.Name = "txtMesAno"
        Me.txtMesAno.Size = New System.Drawing.Size(60, 20)
        Me.txtMesAno.TabIndex = 1
        Me.txtMesAno.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtMesAno.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btBuscar, Me.btImprimir, Me.ToolStripSeparator2, Me.btFechar})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(1237, 54)
        Me.ToolStrip1.TabIndex = 194
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'btBuscar
        '
        Me.btBuscar.Image = Global.MelreLia.My.Resources.Resources.search
        Me.btBuscar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btBuscar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btBuscar.Name = "btBuscar"
        Me.btBuscar.Size = New System.Drawing.Size(46, 51)
        Me.btBuscar.Text = "&Buscar"
        Me.btBuscar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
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
        'btFechar
        '
        Me.btFechar.Image = Global.MelreLia.My.Resources.Resources.home
        Me.btFechar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btFechar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btFechar.Name = "btFechar"
        Me.btFechar.Size = New System.Drawing.Size(46, 51)
        Me.btFechar.Text = "&Fechar"
        Me.btFechar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'FrmConsultaDRP_DRC
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1237, 477)
        Me.Controls.Add(Me.dgvDRP_DRC)
        Me.Controls.Add(Me.lblTotal)
        Me.Controls.Add(Me.gbDetalhe)
        Me.Controls.Add(Me.ToolStrip1)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmConsultaDRP_DRC"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Consulta DRP DRC"
        CType(Me.dgvDRP_DRC, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbDetalhe.ResumeLayout(False)
        Me.gbDetalhe.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents dgvDRP_DRC As System.Windows.Forms.DataGridView
    Friend WithEvents id As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IND_OPER As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IND_EMIT As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents COD_PART As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents modelo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cod_sit As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NUM_DOC As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SER As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DT_DOC As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DT_E_S As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Valor As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IND_PGTO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IND_FRT As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CHV_NFE As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ibgeO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ibged As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents unidadeid As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents consultaid As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents lblTotal As System.Windows.Forms.Label
    Friend WithEvents gbDetalhe As System.Windows.Forms.GroupBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtMesAno As System.Windows.Forms.MaskedTextBox
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents btBuscar As System.Windows.Forms.ToolStripButton
    Friend WithEvents btImprimir As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btFechar As System.Windows.Forms.ToolStripButton
End Class

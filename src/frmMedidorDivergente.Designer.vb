<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmMedidorDivergente
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMedidorDivergente))
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.btSalvar = New System.Windows.Forms.ToolStripButton()
        Me.btFechar = New System.Windows.Forms.ToolStripButton()
        Me.btImprimir = New System.Windows.Forms.ToolStripButton()
        Me.grpMedidor = New System.Windows.Forms.GroupBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.txtCodigoTransformador = New System.Windows.Forms.TextBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.btLimparMedidor = New System.Windows.Forms.Button()
        Me.btPesqMedidor = New System.Windows.Forms.Button()
        Me.txtCodigoMedidor = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.txtTipoMedidor = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.txtNrPatrimonial = New System.Windows.Forms.TextBox()
        Me.txtCorrente = New System.Windows.Forms.TextBox()
        Me.txtTensao = New System.Windows.Forms.TextBox()
        Me.txtConstante = New System.Windows.Forms.TextBox()
        Me.txtNrDigitos = New System.Windows.Forms.TextBox()
        Me.txtModelo = New System.Windows.Forms.TextBox()
        Me.txtMarca = New System.Windows.Forms.TextBox()
        Me.txtNrMedidor = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtObs = New System.Windows.Forms.TextBox()
        Me.txtDisjuntor = New System.Windows.Forms.TextBox()
        Me.txtTipoPadraoMedicao = New System.Windows.Forms.TextBox()
        Me.btNovoMedidor = New System.Windows.Forms.Button()
        Me.ToolStrip1.SuspendLayout()
        Me.grpMedidor.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btSalvar, Me.btImprimir, Me.btFechar})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(757, 54)
        Me.ToolStrip1.TabIndex = 5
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
        'grpMedidor
        '
        Me.grpMedidor.Controls.Add(Me.btNovoMedidor)
        Me.grpMedidor.Controls.Add(Me.txtTipoPadraoMedicao)
        Me.grpMedidor.Controls.Add(Me.txtDisjuntor)
        Me.grpMedidor.Controls.Add(Me.Label37)
        Me.grpMedidor.Controls.Add(Me.Label38)
        Me.grpMedidor.Controls.Add(Me.txtCodigoTransformador)
        Me.grpMedidor.Controls.Add(Me.Label36)
        Me.grpMedidor.Controls.Add(Me.btLimparMedidor)
        Me.grpMedidor.Controls.Add(Me.btPesqMedidor)
        Me.grpMedidor.Controls.Add(Me.txtCodigoMedidor)
        Me.grpMedidor.Controls.Add(Me.Label21)
        Me.grpMedidor.Controls.Add(Me.txtTipoMedidor)
        Me.grpMedidor.Controls.Add(Me.Label20)
        Me.grpMedidor.Controls.Add(Me.txtNrPatrimonial)
        Me.grpMedidor.Controls.Add(Me.txtCorrente)
        Me.grpMedidor.Controls.Add(Me.txtTensao)
        Me.grpMedidor.Controls.Add(Me.txtConstante)
        Me.grpMedidor.Controls.Add(Me.txtNrDigitos)
        Me.grpMedidor.Controls.Add(Me.txtModelo)
        Me.grpMedidor.Controls.Add(Me.txtMarca)
        Me.grpMedidor.Controls.Add(Me.txtNrMedidor)
        Me.grpMedidor.Controls.Add(Me.Label18)
        Me.grpMedidor.Controls.Add(Me.Label16)
        Me.grpMedidor.Controls.Add(Me.Label15)
        Me.grpMedidor.Controls.Add(Me.Label14)
        Me.grpMedidor.Controls.Add(Me.Label12)
        Me.grpMedidor.Controls.Add(Me.Label11)
        Me.grpMedidor.Controls.Add(Me.Label10)
        Me.grpMedidor.Controls.Add(Me.Label9)
        Me.grpMedidor.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpMedidor.Location = New System.Drawing.Point(12, 57)
        Me.grpMedidor.Name = "grpMedidor"
        Me.grpMedidor.Padding = New System.Windows.Forms.Padding(15, 3, 15, 7)
        Me.grpMedidor.Size = New System.Drawing.Size(732, 151)
        Me.grpMedidor.TabIndex = 7
        Me.grpMedidor.TabStop = False
        Me.grpMedidor.Text = "Encontrado"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.Location = New System.Drawing.Point(264, 116)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(156, 15)
        Me.Label37.TabIndex = 56
        Me.Label37.Text = "Tipo do Padrão de Medição:"
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.Location = New System.Drawing.Point(482, 87)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(58, 15)
        Me.Label38.TabIndex = 55
        Me.Label38.Text = "Disjuntor:"
        '
        'txtCodigoTransformador
        '
        Me.txtCodigoTransformador.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodigoTransformador.Location = New System.Drawing.Point(90, 81)
        Me.txtCodigoTransformador.MaxLength = 11
        Me.txtCodigoTransformador.Name = "txtCodigoTransformador"
        Me.txtCodigoTransformador.ReadOnly = True
        Me.txtCodigoTransformador.Size = New System.Drawing.Size(50, 23)
        Me.txtCodigoTransformador.TabIndex = 8
        Me.txtCodigoTransformador.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.Location = New System.Drawing.Point(38, 84)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(46, 15)
        Me.Label36.TabIndex = 50
        Me.Label36.Text = "Transf.:"
        '
        'btLimparMedidor
        '
        Me.btLimparMedidor.Image = CType(resources.GetObject("btLimparMedidor.Image"), System.Drawing.Image)
        Me.btLimparMedidor.Location = New System.Drawing.Point(172, 20)
        Me.btLimparMedidor.Name = "btLimparMedidor"
        Me.btLimparMedidor.Size = New System.Drawing.Size(24, 25)
        Me.btLimparMedidor.TabIndex = 2
        Me.btLimparMedidor.UseVisualStyleBackColor = True
        '
        'btPesqMedidor
        '
        Me.btPesqMedidor.Image = CType(resources.GetObject("btPesqMedidor.Image"), System.Drawing.Image)
        Me.btPesqMedidor.Location = New System.Drawing.Point(148, 20)
        Me.btPesqMedidor.Name = "btPesqMedidor"
        Me.btPesqMedidor.Size = New System.Drawing.Size(24, 25)
        Me.btPesqMedidor.TabIndex = 1
        Me.btPesqMedidor.UseVisualStyleBackColor = True
        '
        'txtCodigoMedidor
        '
        Me.txtCodigoMedidor.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodigoMedidor.Location = New System.Drawing.Point(90, 22)
        Me.txtCodigoMedidor.MaxLength = 5
        Me.txtCodigoMedidor.Name = "txtCodigoMedidor"
        Me.txtCodigoMedidor.Size = New System.Drawing.Size(52, 23)
        Me.txtCodigoMedidor.TabIndex = 0
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(35, 25)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(49, 15)
        Me.Label21.TabIndex = 0
        Me.Label21.Text = "Código:"
        '
        'txtTipoMedidor
        '
        Me.txtTipoMedidor.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTipoMedidor.Location = New System.Drawing.Point(545, 52)
        Me.txtTipoMedidor.Name = "txtTipoMedidor"
        Me.txtTipoMedidor.ReadOnly = True
        Me.txtTipoMedidor.Size = New System.Drawing.Size(171, 23)
        Me.txtTipoMedidor.TabIndex = 7
        Me.txtTipoMedidor.TabStop = False
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(509, 56)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(34, 15)
        Me.Label20.TabIndex = 14
        Me.Label20.Text = "Tipo:"
        '
        'txtNrPatrimonial
        '
        Me.txtNrPatrimonial.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNrPatrimonial.Location = New System.Drawing.Point(397, 52)
        Me.txtNrPatrimonial.Name = "txtNrPatrimonial"
        Me.txtNrPatrimonial.ReadOnly = True
        Me.txtNrPatrimonial.Size = New System.Drawing.Size(101, 23)
        Me.txtNrPatrimonial.TabIndex = 6
        Me.txtNrPatrimonial.TabStop = False
        '
        'txtCorrente
        '
        Me.txtCorrente.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCorrente.Location = New System.Drawing.Point(291, 81)
        Me.txtCorrente.Name = "txtCorrente"
        Me.txtCorrente.ReadOnly = True
        Me.txtCorrente.Size = New System.Drawing.Size(75, 23)
        Me.txtCorrente.TabIndex = 10
        Me.txtCorrente.TabStop = False
        '
        'txtTensao
        '
        Me.txtTensao.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTensao.Location = New System.Drawing.Point(194, 81)
        Me.txtTensao.Name = "txtTensao"
        Me.txtTensao.ReadOnly = True
        Me.txtTensao.Size = New System.Drawing.Size(50, 23)
        Me.txtTensao.TabIndex = 9
        Me.txtTensao.TabStop = False
        '
        'txtConstante
        '
        Me.txtConstante.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtConstante.Location = New System.Drawing.Point(420, 80)
        Me.txtConstante.Name = "txtConstante"
        Me.txtConstante.ReadOnly = True
        Me.txtConstante.Size = New System.Drawing.Size(20, 23)
        Me.txtConstante.TabIndex = 11
        Me.txtConstante.TabStop = False
        '
        'txtNrDigitos
        '
        Me.txtNrDigitos.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNrDigitos.Location = New System.Drawing.Point(300, 52)
        Me.txtNrDigitos.Name = "txtNrDigitos"
        Me.txtNrDigitos.ReadOnly = True
        Me.txtNrDigitos.Size = New System.Drawing.Size(20, 23)
        Me.txtNrDigitos.TabIndex = 11
        Me.txtNrDigitos.TabStop = False
        '
        'txtModelo
        '
        Me.txtModelo.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtModelo.Location = New System.Drawing.Point(545, 23)
        Me.txtModelo.Name = "txtModelo"
        Me.txtModelo.ReadOnly = True
        Me.txtModelo.Size = New System.Drawing.Size(171, 23)
        Me.txtModelo.TabIndex = 4
        Me.txtModelo.TabStop = False
        '
        'txtMarca
        '
        Me.txtMarca.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMarca.Location = New System.Drawing.Point(267, 22)
        Me.txtMarca.Name = "txtMarca"
        Me.txtMarca.ReadOnly = True
        Me.txtMarca.Size = New System.Drawing.Size(219, 23)
        Me.txtMarca.TabIndex = 3
        Me.txtMarca.TabStop = False
        '
        'txtNrMedidor
        '
        Me.txtNrMedidor.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNrMedidor.Location = New System.Drawing.Point(90, 52)
        Me.txtNrMedidor.Name = "txtNrMedidor"
        Me.txtNrMedidor.ReadOnly = True
        Me.txtNrMedidor.Size = New System.Drawing.Size(151, 23)
        Me.txtNrMedidor.TabIndex = 5
        Me.txtNrMedidor.TabStop = False
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(326, 56)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(69, 15)
        Me.Label18.TabIndex = 12
        Me.Label18.Text = "Patrimônio:"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(250, 85)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(39, 15)
        Me.Label16.TabIndex = 18
        Me.Label16.Text = "In (A):"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(146, 85)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(42, 15)
        Me.Label15.TabIndex = 16
        Me.Label15.Text = "Vn (V):"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(372, 84)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(43, 15)
        Me.Label14.TabIndex = 20
        Me.Label14.Text = "K (fm):"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(247, 55)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(47, 15)
        Me.Label12.TabIndex = 10
        Me.Label12.Text = "Dígitos:"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(492, 26)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(51, 15)
        Me.Label11.TabIndex = 6
        Me.Label11.Text = "Modelo:"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(222, 25)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(43, 15)
        Me.Label10.TabIndex = 4
        Me.Label10.Text = "Marca:"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(30, 56)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(54, 15)
        Me.Label9.TabIndex = 8
        Me.Label9.Text = "Número:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(19, 217)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(77, 15)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = "Observações:"
        '
        'txtObs
        '
        Me.txtObs.Location = New System.Drawing.Point(102, 214)
        Me.txtObs.Multiline = True
        Me.txtObs.Name = "txtObs"
        Me.txtObs.Size = New System.Drawing.Size(626, 49)
        Me.txtObs.TabIndex = 9
        '
        'txtDisjuntor
        '
        Me.txtDisjuntor.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDisjuntor.Location = New System.Drawing.Point(545, 84)
        Me.txtDisjuntor.Name = "txtDisjuntor"
        Me.txtDisjuntor.ReadOnly = True
        Me.txtDisjuntor.Size = New System.Drawing.Size(171, 23)
        Me.txtDisjuntor.TabIndex = 57
        Me.txtDisjuntor.TabStop = False
        '
        'txtTipoPadraoMedicao
        '
        Me.txtTipoPadraoMedicao.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTipoPadraoMedicao.Location = New System.Drawing.Point(437, 113)
        Me.txtTipoPadraoMedicao.Name = "txtTipoPadraoMedicao"
        Me.txtTipoPadraoMedicao.ReadOnly = True
        Me.txtTipoPadraoMedicao.Size = New System.Drawing.Size(279, 23)
        Me.txtTipoPadraoMedicao.TabIndex = 58
        Me.txtTipoPadraoMedicao.TabStop = False
        '
        'btNovoMedidor
        '
        Me.btNovoMedidor.Image = My.Resources.Resources.add1
        Me.btNovoMedidor.Location = New System.Drawing.Point(196, 20)
        Me.btNovoMedidor.Name = "btNovoMedidor"
        Me.btNovoMedidor.Size = New System.Drawing.Size(24, 25)
        Me.btNovoMedidor.TabIndex = 59
        Me.btNovoMedidor.UseVisualStyleBackColor = True
        '
        'frmMedidorDivergente
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(757, 275)
        Me.Controls.Add(Me.txtObs)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.grpMedidor)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "frmMedidorDivergente"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Informar Medidor Divergente"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.grpMedidor.ResumeLayout(False)
        Me.grpMedidor.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents btSalvar As System.Windows.Forms.ToolStripButton
    Friend WithEvents btFechar As System.Windows.Forms.ToolStripButton
    Friend WithEvents btImprimir As System.Windows.Forms.ToolStripButton
    Friend WithEvents grpMedidor As System.Windows.Forms.GroupBox
    Friend WithEvents btNovoMedidor As System.Windows.Forms.Button
    Friend WithEvents txtTipoPadraoMedicao As System.Windows.Forms.TextBox
    Friend WithEvents txtDisjuntor As System.Windows.Forms.TextBox
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents txtCodigoTransformador As System.Windows.Forms.TextBox
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents btLimparMedidor As System.Windows.Forms.Button
    Friend WithEvents btPesqMedidor As System.Windows.Forms.Button
    Friend WithEvents txtCodigoMedidor As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents txtTipoMedidor As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents txtNrPatrimonial As System.Windows.Forms.TextBox
    Friend WithEvents txtCorrente As System.Windows.Forms.TextBox
    Friend WithEvents txtTensao As System.Windows.Forms.TextBox
    Friend WithEvents txtConstante As System.Windows.Forms.TextBox
    Friend WithEvents txtNrDigitos As System.Windows.Forms.TextBox
    Friend WithEvents txtModelo As System.Windows.Forms.TextBox
    Friend WithEvents txtMarca As System.Windows.Forms.TextBox
    Friend WithEvents txtNrMedidor As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtObs As System.Windows.Forms.TextBox
End Class

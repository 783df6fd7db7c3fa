<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmOrdemServicoProjeto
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
        Me.lvHistorico = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.txtNomeReclamante = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtDataOs = New System.Windows.Forms.TextBox()
        Me.txtCodigoReclamante = New System.Windows.Forms.TextBox()
        Me.txtSolicitante = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtPrazo = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtHistorico = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtDescrSolServico = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtProtocolo = New System.Windows.Forms.TextBox()
        Me.txtSubProtocolo = New System.Windows.Forms.TextBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.txtBeneficiado = New System.Windows.Forms.TextBox()
        Me.txtCodigoProjeto = New System.Windows.Forms.TextBox()
        Me.txtDescricaoProjeto = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtDescricaoMotivo = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.tsMenuSuperior = New System.Windows.Forms.ToolStrip()
        Me.btSalvar = New System.Windows.Forms.ToolStripButton()
        Me.btCancelar = New System.Windows.Forms.ToolStripButton()
        Me.GroupBox1.SuspendLayout
        Me.GroupBox2.SuspendLayout
        Me.GroupBox3.SuspendLayout
        Me.tsMenuSuperior.SuspendLayout
        Me.SuspendLayout
        '
        'lvHistorico
        '
        Me.lvHistorico.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top  _
            Or System.Windows.Forms.AnchorStyles.Bottom)  _
            Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.lvHistorico.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3})
        Me.lvHistorico.Font = New System.Drawing.Font("Segoe UI", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.lvHistorico.FullRowSelect = true
        Me.lvHistorico.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lvHistorico.HideSelection = false
        Me.lvHistorico.Location = New System.Drawing.Point(18, 22)
        Me.lvHistorico.MultiSelect = false
        Me.lvHistorico.Name = "lvHistorico"
        Me.lvHistorico.Size = New System.Drawing.Size(657, 123)
        Me.lvHistorico.TabIndex = 0
        Me.lvHistorico.UseCompatibleStateImageBehavior = false
        Me.lvHistorico.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Data"
        Me.ColumnHeader1.Width = 80
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Hora"
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Histórico"
        Me.ColumnHeader3.Width = 400
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.lvHistorico)
        Me.GroupBox1.Font = New System.Drawing.Font("Segoe UI", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(12, 405)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(15, 3, 15, 7)
        Me.GroupBox1.Size = New System.Drawing.Size(693, 155)
        Me.GroupBox1.TabIndex = 3
        Me.GroupBox1.TabStop = false
        Me.GroupBox1.Text = "Histórico da Solicitação de Serviço"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.txtNomeReclamante)
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Controls.Add(Me.Label11)
        Me.GroupBox2.Controls.Add(Me.txtDataOs)
        Me.GroupBox2.Controls.Add(Me.txtCodigoReclamante)
        Me.GroupBox2.Controls.Add(Me.txtSolicitante)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.txtPrazo)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.txtHistorico)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.txtDescrSolServico)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.txtProtocolo)
        Me.GroupBox2.Controls.Add(Me.txtSubProtocolo)
        Me.GroupBox2.Font = New System.Drawing.Font("Segoe UI", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(12, 57)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Padding = New System.Windows.Forms.Padding(15, 3, 15, 7)
        Me.GroupBox2.Size = New System.Drawing.Size(693, 140)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = false
        Me.GroupBox2.Text = "Informações da Ordem de Serviço"
        '
        'txtNomeReclamante
        '
        Me.txtNomeReclamante.Font = New System.Drawing.Font("Segoe UI", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txtNomeReclamante.Location = New System.Drawing.Point(145, 80)
        Me.txtNomeReclamante.Name = "txtNomeReclamante"
        Me.txtNomeReclamante.ReadOnly = true
        Me.txtNomeReclamante.Size = New System.Drawing.Size(530, 23)
        Me.txtNomeReclamante.TabIndex = 14
        '
        'Label10
        '
        Me.Label10.AutoSize = true
        Me.Label10.Font = New System.Drawing.Font("Segoe UI", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label10.Location = New System.Drawing.Point(34, 83)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(49, 15)
        Me.Label10.TabIndex = 12
        Me.Label10.Text = "Código:"
        '
        'Label11
        '
        Me.Label11.AutoSize = true
        Me.Label11.Font = New System.Drawing.Font("Segoe UI", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label11.Location = New System.Drawing.Point(18, 112)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(65, 15)
        Me.Label11.TabIndex = 15
        Me.Label11.Text = "Solicitante:"
        '
        'txtDataOs
        '
        Me.txtDataOs.Font = New System.Drawing.Font("Segoe UI", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txtDataOs.Location = New System.Drawing.Point(605, 22)
        Me.txtDataOs.Name = "txtDataOs"
        Me.txtDataOs.ReadOnly = true
        Me.txtDataOs.Size = New System.Drawing.Size(70, 23)
        Me.txtDataOs.TabIndex = 6
        Me.txtDataOs.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtCodigoReclamante
        '
        Me.txtCodigoReclamante.Font = New System.Drawing.Font("Segoe UI", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txtCodigoReclamante.Location = New System.Drawing.Point(89, 80)
        Me.txtCodigoReclamante.Name = "txtCodigoReclamante"
        Me.txtCodigoReclamante.ReadOnly = true
        Me.txtCodigoReclamante.Size = New System.Drawing.Size(50, 23)
        Me.txtCodigoReclamante.TabIndex = 13
        Me.txtCodigoReclamante.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSolicitante
        '
        Me.txtSolicitante.Font = New System.Drawing.Font("Segoe UI", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txtSolicitante.Location = New System.Drawing.Point(89, 109)
        Me.txtSolicitante.Name = "txtSolicitante"
        Me.txtSolicitante.ReadOnly = true
        Me.txtSolicitante.Size = New System.Drawing.Size(586, 23)
        Me.txtSolicitante.TabIndex = 16
        '
        'Label9
        '
        Me.Label9.AutoSize = true
        Me.Label9.Font = New System.Drawing.Font("Segoe UI", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label9.Location = New System.Drawing.Point(644, 54)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(31, 15)
        Me.Label9.TabIndex = 11
        Me.Label9.Text = "dias."
        '
        'Label1
        '
        Me.Label1.AutoSize = true
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label1.Location = New System.Drawing.Point(565, 25)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(34, 15)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "Data:"
        '
        'Label8
        '
        Me.Label8.AutoSize = true
        Me.Label8.Font = New System.Drawing.Font("Segoe UI", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label8.Location = New System.Drawing.Point(568, 54)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(39, 15)
        Me.Label8.TabIndex = 9
        Me.Label8.Text = "Prazo:"
        '
        'txtPrazo
        '
        Me.txtPrazo.Font = New System.Drawing.Font("Segoe UI", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txtPrazo.Location = New System.Drawing.Point(613, 51)
        Me.txtPrazo.Name = "txtPrazo"
        Me.txtPrazo.ReadOnly = true
        Me.txtPrazo.Size = New System.Drawing.Size(25, 23)
        Me.txtPrazo.TabIndex = 10
        '
        'Label7
        '
        Me.Label7.AutoSize = true
        Me.Label7.Font = New System.Drawing.Font("Segoe UI", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label7.Location = New System.Drawing.Point(25, 54)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(58, 15)
        Me.Label7.TabIndex = 7
        Me.Label7.Text = "Histórico:"
        '
        'txtHistorico
        '
        Me.txtHistorico.Font = New System.Drawing.Font("Segoe UI", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txtHistorico.Location = New System.Drawing.Point(89, 51)
        Me.txtHistorico.Name = "txtHistorico"
        Me.txtHistorico.ReadOnly = true
        Me.txtHistorico.Size = New System.Drawing.Size(463, 23)
        Me.txtHistorico.TabIndex = 8
        '
        'Label6
        '
        Me.Label6.AutoSize = true
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label6.Location = New System.Drawing.Point(214, 25)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(70, 15)
        Me.Label6.TabIndex = 3
        Me.Label6.Text = "Sol. Serviço:"
        '
        'txtDescrSolServico
        '
        Me.txtDescrSolServico.Font = New System.Drawing.Font("Segoe UI", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txtDescrSolServico.Location = New System.Drawing.Point(290, 22)
        Me.txtDescrSolServico.Name = "txtDescrSolServico"
        Me.txtDescrSolServico.ReadOnly = true
        Me.txtDescrSolServico.Size = New System.Drawing.Size(262, 23)
        Me.txtDescrSolServico.TabIndex = 4
        '
        'Label5
        '
        Me.Label5.AutoSize = true
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label5.Location = New System.Drawing.Point(21, 25)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(62, 15)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "Protocolo:"
        '
        'txtProtocolo
        '
        Me.txtProtocolo.Font = New System.Drawing.Font("Segoe UI", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txtProtocolo.Location = New System.Drawing.Point(89, 22)
        Me.txtProtocolo.Name = "txtProtocolo"
        Me.txtProtocolo.ReadOnly = true
        Me.txtProtocolo.Size = New System.Drawing.Size(100, 23)
        Me.txtProtocolo.TabIndex = 1
        '
        'txtSubProtocolo
        '
        Me.txtSubProtocolo.Font = New System.Drawing.Font("Segoe UI", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txtSubProtocolo.Location = New System.Drawing.Point(188, 22)
        Me.txtSubProtocolo.Name = "txtSubProtocolo"
        Me.txtSubProtocolo.ReadOnly = true
        Me.txtSubProtocolo.Size = New System.Drawing.Size(20, 23)
        Me.txtSubProtocolo.TabIndex = 2
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.txtBeneficiado)
        Me.GroupBox3.Controls.Add(Me.txtCodigoProjeto)
        Me.GroupBox3.Controls.Add(Me.txtDescricaoProjeto)
        Me.GroupBox3.Controls.Add(Me.Label4)
        Me.GroupBox3.Controls.Add(Me.txtDescricaoMotivo)
        Me.GroupBox3.Controls.Add(Me.Label3)
        Me.GroupBox3.Font = New System.Drawing.Font("Segoe UI", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(12, 203)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(693, 196)
        Me.GroupBox3.TabIndex = 5
        Me.GroupBox3.TabStop = false
        Me.GroupBox3.Text = "Motivo para Envio"
        '
        'txtBeneficiado
        '
        Me.txtBeneficiado.Font = New System.Drawing.Font("Segoe UI", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txtBeneficiado.Location = New System.Drawing.Point(145, 109)
        Me.txtBeneficiado.Name = "txtBeneficiado"
        Me.txtBeneficiado.ReadOnly = true
        Me.txtBeneficiado.Size = New System.Drawing.Size(530, 23)
        Me.txtBeneficiado.TabIndex = 13
        '
        'txtCodigoProjeto
        '
        Me.txtCodigoProjeto.Font = New System.Drawing.Font("Segoe UI", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txtCodigoProjeto.Location = New System.Drawing.Point(89, 109)
        Me.txtCodigoProjeto.Name = "txtCodigoProjeto"
        Me.txtCodigoProjeto.ReadOnly = true
        Me.txtCodigoProjeto.Size = New System.Drawing.Size(50, 23)
        Me.txtCodigoProjeto.TabIndex = 12
        Me.txtCodigoProjeto.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtDescricaoProjeto
        '
        Me.txtDescricaoProjeto.Font = New System.Drawing.Font("Segoe UI", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txtDescricaoProjeto.Location = New System.Drawing.Point(89, 138)
        Me.txtDescricaoProjeto.Multiline = true
        Me.txtDescricaoProjeto.Name = "txtDescricaoProjeto"
        Me.txtDescricaoProjeto.ReadOnly = true
        Me.txtDescricaoProjeto.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtDescricaoProjeto.Size = New System.Drawing.Size(586, 49)
        Me.txtDescricaoProjeto.TabIndex = 14
        '
        'Label4
        '
        Me.Label4.AutoSize = true
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label4.Location = New System.Drawing.Point(35, 112)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(48, 15)
        Me.Label4.TabIndex = 5
        Me.Label4.Text = "Projeto:"
        '
        'txtDescricaoMotivo
        '
        Me.txtDescricaoMotivo.Enabled = false
        Me.txtDescricaoMotivo.Font = New System.Drawing.Font("Segoe UI", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txtDescricaoMotivo.Location = New System.Drawing.Point(89, 22)
        Me.txtDescricaoMotivo.Multiline = true
        Me.txtDescricaoMotivo.Name = "txtDescricaoMotivo"
        Me.txtDescricaoMotivo.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtDescricaoMotivo.Size = New System.Drawing.Size(586, 81)
        Me.txtDescricaoMotivo.TabIndex = 4
        '
        'Label3
        '
        Me.Label3.AutoSize = true
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label3.Location = New System.Drawing.Point(22, 25)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(61, 15)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Descrição:"
        '
        'tsMenuSuperior
        '
        Me.tsMenuSuperior.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.tsMenuSuperior.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btSalvar, Me.btCancelar})
        Me.tsMenuSuperior.Location = New System.Drawing.Point(0, 0)
        Me.tsMenuSuperior.Name = "tsMenuSuperior"
        Me.tsMenuSuperior.Padding = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.tsMenuSuperior.Size = New System.Drawing.Size(717, 54)
        Me.tsMenuSuperior.TabIndex = 4
        Me.tsMenuSuperior.Text = "ToolStripEx1"
        '
        'btSalvar
        '
        Me.btSalvar.Enabled = false
        Me.btSalvar.Image = My.Resources.Resources.accept
        Me.btSalvar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btSalvar.Name = "btSalvar"
        Me.btSalvar.Size = New System.Drawing.Size(42, 51)
        Me.btSalvar.Text = "&Salvar"
        Me.btSalvar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'btCancelar
        '
        Me.btCancelar.Image = My.Resources.Resources.remove
        Me.btCancelar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btCancelar.Name = "btCancelar"
        Me.btCancelar.Size = New System.Drawing.Size(57, 51)
        Me.btCancelar.Text = "&Cancelar"
        Me.btCancelar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'frmOrdemServicoProjeto
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7!, 15!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(717, 572)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.tsMenuSuperior)
        Me.Font = New System.Drawing.Font("Segoe UI", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = true
        Me.MaximizeBox = false
        Me.MinimizeBox = false
        Me.Name = "frmOrdemServicoProjeto"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Enviar Ordem de Serviço para Projeto"
        Me.GroupBox1.ResumeLayout(false)
        Me.GroupBox2.ResumeLayout(false)
        Me.GroupBox2.PerformLayout
        Me.GroupBox3.ResumeLayout(false)
        Me.GroupBox3.PerformLayout
        Me.tsMenuSuperior.ResumeLayout(false)
        Me.tsMenuSuperior.PerformLayout
        Me.ResumeLayout(false)
        Me.PerformLayout

End Sub

    Friend WithEvents lvHistorico As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents tsMenuSuperior As System.Windows.Forms.ToolStrip
    Friend WithEvents btCancelar As System.Windows.Forms.ToolStripButton
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtDataOs As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtProtocolo As System.Windows.Forms.TextBox
    Friend WithEvents txtSubProtocolo As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtDescrSolServico As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtPrazo As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtHistorico As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtSolicitante As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtCodigoReclamante As System.Windows.Forms.TextBox
    Friend WithEvents txtNomeReclamante As System.Windows.Forms.TextBox
    Friend WithEvents btSalvar As System.Windows.Forms.ToolStripButton
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents txtDescricaoMotivo As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtBeneficiado As System.Windows.Forms.TextBox
    Friend WithEvents txtCodigoProjeto As System.Windows.Forms.TextBox
    Friend WithEvents txtDescricaoProjeto As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
End Class

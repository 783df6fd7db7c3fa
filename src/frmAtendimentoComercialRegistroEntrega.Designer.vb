<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAtendimentoComercialRegistroEntrega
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.btSalvar = New System.Windows.Forms.ToolStripButton()
        Me.btFechar = New System.Windows.Forms.ToolStripButton()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtCodigoUc = New System.Windows.Forms.TextBox()
        Me.btPesquisarUc = New System.Windows.Forms.Button()
        Me.txtNomeUc = New System.Windows.Forms.TextBox()
        Me.txtEndereco = New System.Windows.Forms.TextBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtDocumento = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtRecebedor = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.dtpDataEntrega = New System.Windows.Forms.DateTimePicker()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtObservacao = New System.Windows.Forms.TextBox()
        Me.lvEntregas = New System.Windows.Forms.ListView()
        Me.colData = New System.Windows.Forms.ColumnHeader()
        Me.colDocumento = New System.Windows.Forms.ColumnHeader()
        Me.colRecebedor = New System.Windows.Forms.ColumnHeader()
        Me.colObservacao = New System.Windows.Forms.ColumnHeader()
        Me.ToolStrip1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btSalvar, Me.btFechar})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(640, 25)
        Me.ToolStrip1.TabIndex = 0
        '
        'btSalvar
        '
        Me.btSalvar.Name = "btSalvar"
        Me.btSalvar.Text = "Salvar"
        '
        'btFechar
        '
        Me.btFechar.Name = "btFechar"
        Me.btFechar.Text = "Fechar"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.txtCodigoUc)
        Me.GroupBox1.Controls.Add(Me.btPesquisarUc)
        Me.GroupBox1.Controls.Add(Me.txtNomeUc)
        Me.GroupBox1.Controls.Add(Me.txtEndereco)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 32)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(616, 84)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Unidade Consumidora"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(10, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "Código:"
        '
        'txtCodigoUc
        '
        Me.txtCodigoUc.Location = New System.Drawing.Point(80, 20)
        Me.txtCodigoUc.Name = "txtCodigoUc"
        Me.txtCodigoUc.Size = New System.Drawing.Size(80, 23)
        Me.txtCodigoUc.TabIndex = 0
        Me.txtCodigoUc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'btPesquisarUc
        '
        Me.btPesquisarUc.Location = New System.Drawing.Point(164, 19)
        Me.btPesquisarUc.Name = "btPesquisarUc"
        Me.btPesquisarUc.Size = New System.Drawing.Size(28, 25)
        Me.btPesquisarUc.TabIndex = 1
        Me.btPesquisarUc.Text = "..."
        '
        'txtNomeUc
        '
        Me.txtNomeUc.Location = New System.Drawing.Point(198, 20)
        Me.txtNomeUc.Name = "txtNomeUc"
        Me.txtNomeUc.ReadOnly = True
        Me.txtNomeUc.Size = New System.Drawing.Size(406, 23)
        Me.txtNomeUc.TabStop = False
        '
        'txtEndereco
        '
        Me.txtEndereco.Location = New System.Drawing.Point(80, 50)
        Me.txtEndereco.Name = "txtEndereco"
        Me.txtEndereco.ReadOnly = True
        Me.txtEndereco.Size = New System.Drawing.Size(524, 23)
        Me.txtEndereco.TabStop = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.txtDocumento)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.txtRecebedor)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.dtpDataEntrega)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.txtObservacao)
        Me.GroupBox2.Location = New System.Drawing.Point(12, 122)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(616, 142)
        Me.GroupBox2.TabIndex = 2
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Entrega"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(10, 24)
        Me.Label2.Name = "Label2"
        Me.Label2.Text = "Documento:"
        '
        'txtDocumento
        '
        Me.txtDocumento.AccessibleDescription = "Documento"
        Me.txtDocumento.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDocumento.Location = New System.Drawing.Point(100, 20)
        Me.txtDocumento.Name = "txtDocumento"
        Me.txtDocumento.Size = New System.Drawing.Size(504, 23)
        Me.txtDocumento.TabIndex = 0
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(10, 54)
        Me.Label3.Name = "Label3"
        Me.Label3.Text = "Recebedor:"
        '
        'txtRecebedor
        '
        Me.txtRecebedor.AccessibleDescription = "Recebedor"
        Me.txtRecebedor.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtRecebedor.Location = New System.Drawing.Point(100, 50)
        Me.txtRecebedor.Name = "txtRecebedor"
        Me.txtRecebedor.Size = New System.Drawing.Size(300, 23)
        Me.txtRecebedor.TabIndex = 1
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(410, 54)
        Me.Label4.Name = "Label4"
        Me.Label4.Text = "Data:"
        '
        'dtpDataEntrega
        '
        Me.dtpDataEntrega.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dtpDataEntrega.Location = New System.Drawing.Point(454, 50)
        Me.dtpDataEntrega.Name = "dtpDataEntrega"
        Me.dtpDataEntrega.Size = New System.Drawing.Size(150, 23)
        Me.dtpDataEntrega.TabIndex = 2
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(10, 84)
        Me.Label5.Name = "Label5"
        Me.Label5.Text = "Observação:"
        '
        'txtObservacao
        '
        Me.txtObservacao.Location = New System.Drawing.Point(100, 80)
        Me.txtObservacao.Multiline = True
        Me.txtObservacao.Name = "txtObservacao"
        Me.txtObservacao.Size = New System.Drawing.Size(504, 50)
        Me.txtObservacao.TabIndex = 3
        '
        'lvEntregas
        '
        Me.lvEntregas.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colData, Me.colDocumento, Me.colRecebedor, Me.colObservacao})
        Me.lvEntregas.FullRowSelect = True
        Me.lvEntregas.Location = New System.Drawing.Point(12, 270)
        Me.lvEntregas.Name = "lvEntregas"
        Me.lvEntregas.Size = New System.Drawing.Size(616, 160)
        Me.lvEntregas.TabIndex = 3
        Me.lvEntregas.View = System.Windows.Forms.View.Details
        '
        'colData
        '
        Me.colData.Text = "Data"
        Me.colData.Width = 90
        '
        'colDocumento
        '
        Me.colDocumento.Text = "Documento"
        Me.colDocumento.Width = 220
        '
        'colRecebedor
        '
        Me.colRecebedor.Text = "Recebedor"
        Me.colRecebedor.Width = 160
        '
        'colObservacao
        '
        Me.colObservacao.Text = "Observação"
        Me.colObservacao.Width = 140
        '
        'frmAtendimentoComercialRegistroEntrega
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(640, 442)
        Me.Controls.Add(Me.lvEntregas)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "frmAtendimentoComercialRegistroEntrega"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Registro de Entrega"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents btSalvar As System.Windows.Forms.ToolStripButton
    Friend WithEvents btFechar As System.Windows.Forms.ToolStripButton
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtCodigoUc As System.Windows.Forms.TextBox
    Friend WithEvents btPesquisarUc As System.Windows.Forms.Button
    Friend WithEvents txtNomeUc As System.Windows.Forms.TextBox
    Friend WithEvents txtEndereco As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtDocumento As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtRecebedor As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents dtpDataEntrega As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtObservacao As System.Windows.Forms.TextBox
    Friend WithEvents lvEntregas As System.Windows.Forms.ListView
    Friend WithEvents colData As System.Windows.Forms.ColumnHeader
    Friend WithEvents colDocumento As System.Windows.Forms.ColumnHeader
    Friend WithEvents colRecebedor As System.Windows.Forms.ColumnHeader
    Friend WithEvents colObservacao As System.Windows.Forms.ColumnHeader
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRegistraCorte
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

    'OBSERVAÇÃO: a procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.tspPrincipal = New System.Windows.Forms.ToolStrip()
        Me.tsbRegistrar = New System.Windows.Forms.ToolStripButton()
        Me.tsbConsultar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbFechar = New System.Windows.Forms.ToolStripButton()
        Me.gbxUnidade = New System.Windows.Forms.GroupBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtCodigoUC = New System.Windows.Forms.TextBox()
        Me.btPesquisarUC = New System.Windows.Forms.Button()
        Me.txtZLC = New System.Windows.Forms.TextBox()
        Me.txtNome = New System.Windows.Forms.TextBox()
        Me.gbxCorte = New System.Windows.Forms.GroupBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.dtpDataCorte = New System.Windows.Forms.DateTimePicker()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtLeitura = New System.Windows.Forms.TextBox()
        Me.gbxFaturas = New System.Windows.Forms.GroupBox()
        Me.dwgFaturas = New System.Windows.Forms.DataGridView()
        Me.tspPrincipal.SuspendLayout()
        Me.gbxUnidade.SuspendLayout()
        Me.gbxCorte.SuspendLayout()
        Me.gbxFaturas.SuspendLayout()
        CType(Me.dwgFaturas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tspPrincipal
        '
        Me.tspPrincipal.AutoSize = False
        Me.tspPrincipal.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tspPrincipal.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.tspPrincipal.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbRegistrar, Me.tsbConsultar, Me.ToolStripSeparator1, Me.tsbFechar})
        Me.tspPrincipal.Location = New System.Drawing.Point(0, 0)
        Me.tspPrincipal.Name = "tspPrincipal"
        Me.tspPrincipal.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.tspPrincipal.Size = New System.Drawing.Size(594, 57)
        Me.tspPrincipal.TabIndex = 0
        Me.tspPrincipal.Text = "Menu Principal"
        '
        'tsbRegistrar
        '
        Me.tsbRegistrar.Image = Global.MelreLia.My.Resources.Resources.accept
        Me.tsbRegistrar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbRegistrar.Name = "tsbRegistrar"
        Me.tsbRegistrar.Size = New System.Drawing.Size(61, 54)
        Me.tsbRegistrar.Text = "&Registrar"
        Me.tsbRegistrar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'tsbConsultar
        '
        Me.tsbConsultar.Image = Global.MelreLia.My.Resources.Resources.search
        Me.tsbConsultar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbConsultar.Name = "tsbConsultar"
        Me.tsbConsultar.Size = New System.Drawing.Size(61, 54)
        Me.tsbConsultar.Text = "&Consultar"
        Me.tsbConsultar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 57)
        '
        'tsbFechar
        '
        Me.tsbFechar.Image = Global.MelreLia.My.Resources.Resources.home
        Me.tsbFechar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbFechar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbFechar.Name = "tsbFechar"
        Me.tsbFechar.Size = New System.Drawing.Size(46, 54)
        Me.tsbFechar.Text = "&Fechar"
        Me.tsbFechar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'gbxUnidade
        '
        Me.gbxUnidade.Controls.Add(Me.Label1)
        Me.gbxUnidade.Controls.Add(Me.txtCodigoUC)
        Me.gbxUnidade.Controls.Add(Me.btPesquisarUC)
        Me.gbxUnidade.Controls.Add(Me.txtZLC)
        Me.gbxUnidade.Controls.Add(Me.txtNome)
        Me.gbxUnidade.Location = New System.Drawing.Point(6, 60)
        Me.gbxUnidade.Name = "gbxUnidade"
        Me.gbxUnidade.Size = New System.Drawing.Size(581, 50)
        Me.gbxUnidade.TabIndex = 1
        Me.gbxUnidade.TabStop = False
        Me.gbxUnidade.Text = "Unidade Consumidora"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 22)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "Código"
        '
        'txtCodigoUC
        '
        Me.txtCodigoUC.Location = New System.Drawing.Point(50, 19)
        Me.txtCodigoUC.Name = "txtCodigoUC"
        Me.txtCodigoUC.Size = New System.Drawing.Size(60, 22)
        Me.txtCodigoUC.TabIndex = 0
        '
        'btPesquisarUC
        '
        Me.btPesquisarUC.Location = New System.Drawing.Point(112, 18)
        Me.btPesquisarUC.Name = "btPesquisarUC"
        Me.btPesquisarUC.Size = New System.Drawing.Size(26, 23)
        Me.btPesquisarUC.TabIndex = 1
        Me.btPesquisarUC.Text = "..."
        '
        'txtZLC
        '
        Me.txtZLC.Location = New System.Drawing.Point(144, 19)
        Me.txtZLC.Name = "txtZLC"
        Me.txtZLC.ReadOnly = True
        Me.txtZLC.Size = New System.Drawing.Size(100, 22)
        Me.txtZLC.TabIndex = 2
        Me.txtZLC.TabStop = False
        '
        'txtNome
        '
        Me.txtNome.Location = New System.Drawing.Point(250, 19)
        Me.txtNome.Name = "txtNome"
        Me.txtNome.ReadOnly = True
        Me.txtNome.Size = New System.Drawing.Size(325, 22)
        Me.txtNome.TabIndex = 3
        Me.txtNome.TabStop = False
        '
        'gbxCorte
        '
        Me.gbxCorte.Controls.Add(Me.Label2)
        Me.gbxCorte.Controls.Add(Me.dtpDataCorte)
        Me.gbxCorte.Controls.Add(Me.Label3)
        Me.gbxCorte.Controls.Add(Me.txtLeitura)
        Me.gbxCorte.Location = New System.Drawing.Point(6, 112)
        Me.gbxCorte.Name = "gbxCorte"
        Me.gbxCorte.Size = New System.Drawing.Size(581, 50)
        Me.gbxCorte.TabIndex = 2
        Me.gbxCorte.TabStop = False
        Me.gbxCorte.Text = "Corte"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(6, 22)
        Me.Label2.Name = "Label2"
        Me.Label2.Text = "Data"
        '
        'dtpDataCorte
        '
        Me.dtpDataCorte.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpDataCorte.Location = New System.Drawing.Point(50, 19)
        Me.dtpDataCorte.Name = "dtpDataCorte"
        Me.dtpDataCorte.Size = New System.Drawing.Size(100, 22)
        Me.dtpDataCorte.TabIndex = 0
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(170, 22)
        Me.Label3.Name = "Label3"
        Me.Label3.Text = "Leitura"
        '
        'txtLeitura
        '
        Me.txtLeitura.Location = New System.Drawing.Point(220, 19)
        Me.txtLeitura.Name = "txtLeitura"
        Me.txtLeitura.Size = New System.Drawing.Size(100, 22)
        Me.txtLeitura.TabIndex = 1
        Me.txtLeitura.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'gbxFaturas
        '
        Me.gbxFaturas.Controls.Add(Me.dwgFaturas)
        Me.gbxFaturas.Location = New System.Drawing.Point(6, 164)
        Me.gbxFaturas.Name = "gbxFaturas"
        Me.gbxFaturas.Size = New System.Drawing.Size(581, 240)
        Me.gbxFaturas.TabIndex = 3
        Me.gbxFaturas.TabStop = False
        Me.gbxFaturas.Text = "Faturas em processo de corte"
        '
        'dwgFaturas
        '
        Me.dwgFaturas.AllowUserToAddRows = False
        Me.dwgFaturas.AllowUserToDeleteRows = False
        Me.dwgFaturas.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.dwgFaturas.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dwgFaturas.Name = "dwgFaturas"
        Me.dwgFaturas.ReadOnly = True
        Me.dwgFaturas.RowHeadersVisible = False
        Me.dwgFaturas.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dwgFaturas.TabIndex = 0
        '
        'frmRegistraCorte
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(594, 410)
        Me.Controls.Add(Me.gbxFaturas)
        Me.Controls.Add(Me.gbxCorte)
        Me.Controls.Add(Me.gbxUnidade)
        Me.Controls.Add(Me.tspPrincipal)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmRegistraCorte"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Suspensão de Fornecimento"
        Me.tspPrincipal.ResumeLayout(False)
        Me.tspPrincipal.PerformLayout()
        Me.gbxUnidade.ResumeLayout(False)
        Me.gbxUnidade.PerformLayout()
        Me.gbxCorte.ResumeLayout(False)
        Me.gbxCorte.PerformLayout()
        Me.gbxFaturas.ResumeLayout(False)
        CType(Me.dwgFaturas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tspPrincipal As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbRegistrar As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbConsultar As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbFechar As System.Windows.Forms.ToolStripButton
    Friend WithEvents gbxUnidade As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtCodigoUC As System.Windows.Forms.TextBox
    Friend WithEvents btPesquisarUC As System.Windows.Forms.Button
    Friend WithEvents txtZLC As System.Windows.Forms.TextBox
    Friend WithEvents txtNome As System.Windows.Forms.TextBox
    Friend WithEvents gbxCorte As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents dtpDataCorte As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtLeitura As System.Windows.Forms.TextBox
    Friend WithEvents gbxFaturas As System.Windows.Forms.GroupBox
    Friend WithEvents dwgFaturas As System.Windows.Forms.DataGridView
End Class

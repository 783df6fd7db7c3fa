<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmControleOuvidoria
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.btPesquisa = New System.Windows.Forms.ToolStripButton()
        Me.btNova = New System.Windows.Forms.ToolStripButton()
        Me.btAbrir = New System.Windows.Forms.ToolStripButton()
        Me.btEncaminhar = New System.Windows.Forms.ToolStripButton()
        Me.btConcluir = New System.Windows.Forms.ToolStripButton()
        Me.btFechar = New System.Windows.Forms.ToolStripButton()
        Me.gbxSituacao = New System.Windows.Forms.GroupBox()
        Me.cmbSituacao = New System.Windows.Forms.ComboBox()
        Me.gbxCriterios = New System.Windows.Forms.GroupBox()
        Me.txtCriterios = New System.Windows.Forms.TextBox()
        Me.dtgResultado = New System.Windows.Forms.DataGridView()
        Me.lblQuantidade = New System.Windows.Forms.Label()
        Me.ToolStrip1.SuspendLayout()
        Me.gbxSituacao.SuspendLayout()
        Me.gbxCriterios.SuspendLayout()
        CType(Me.dtgResultado, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btPesquisa, Me.btNova, Me.btAbrir, Me.btEncaminhar, Me.btConcluir, Me.btFechar})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(984, 25)
        Me.ToolStrip1.TabIndex = 0
        '
        'btPesquisa
        '
        Me.btPesquisa.Name = "btPesquisa"
        Me.btPesquisa.Text = "Pesquisar"
        '
        'btNova
        '
        Me.btNova.Name = "btNova"
        Me.btNova.Text = "Nova Reclamação"
        '
        'btAbrir
        '
        Me.btAbrir.Name = "btAbrir"
        Me.btAbrir.Text = "Abrir"
        '
        'btEncaminhar
        '
        Me.btEncaminhar.Name = "btEncaminhar"
        Me.btEncaminhar.Text = "Encaminhamento"
        '
        'btConcluir
        '
        Me.btConcluir.Name = "btConcluir"
        Me.btConcluir.Text = "Conclusão"
        '
        'btFechar
        '
        Me.btFechar.Name = "btFechar"
        Me.btFechar.Text = "Fechar"
        '
        'gbxSituacao
        '
        Me.gbxSituacao.Controls.Add(Me.cmbSituacao)
        Me.gbxSituacao.Location = New System.Drawing.Point(12, 28)
        Me.gbxSituacao.Name = "gbxSituacao"
        Me.gbxSituacao.Size = New System.Drawing.Size(200, 50)
        Me.gbxSituacao.TabIndex = 1
        Me.gbxSituacao.TabStop = False
        Me.gbxSituacao.Text = "Situação"
        '
        'cmbSituacao
        '
        Me.cmbSituacao.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSituacao.Location = New System.Drawing.Point(6, 19)
        Me.cmbSituacao.Name = "cmbSituacao"
        Me.cmbSituacao.Size = New System.Drawing.Size(188, 23)
        Me.cmbSituacao.TabIndex = 0
        '
        'gbxCriterios
        '
        Me.gbxCriterios.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbxCriterios.Controls.Add(Me.txtCriterios)
        Me.gbxCriterios.Location = New System.Drawing.Point(218, 28)
        Me.gbxCriterios.Name = "gbxCriterios"
        Me.gbxCriterios.Size = New System.Drawing.Size(754, 50)
        Me.gbxCriterios.TabIndex = 2
        Me.gbxCriterios.TabStop = False
        Me.gbxCriterios.Text = "Critérios de Pesquisa"
        '
        'txtCriterios
        '
        Me.txtCriterios.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCriterios.Location = New System.Drawing.Point(6, 19)
        Me.txtCriterios.Name = "txtCriterios"
        Me.txtCriterios.Size = New System.Drawing.Size(742, 23)
        Me.txtCriterios.TabIndex = 0
        '
        'dtgResultado
        '
        Me.dtgResultado.AllowUserToAddRows = False
        Me.dtgResultado.AllowUserToDeleteRows = False
        Me.dtgResultado.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dtgResultado.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.DisplayedCells
        Me.dtgResultado.Location = New System.Drawing.Point(12, 84)
        Me.dtgResultado.MultiSelect = False
        Me.dtgResultado.Name = "dtgResultado"
        Me.dtgResultado.ReadOnly = True
        Me.dtgResultado.RowHeadersVisible = False
        Me.dtgResultado.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dtgResultado.Size = New System.Drawing.Size(960, 445)
        Me.dtgResultado.TabIndex = 3
        '
        'lblQuantidade
        '
        Me.lblQuantidade.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblQuantidade.AutoSize = True
        Me.lblQuantidade.Location = New System.Drawing.Point(12, 535)
        Me.lblQuantidade.Name = "lblQuantidade"
        Me.lblQuantidade.TabIndex = 4
        '
        'frmControleOuvidoria
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(984, 561)
        Me.Controls.Add(Me.lblQuantidade)
        Me.Controls.Add(Me.dtgResultado)
        Me.Controls.Add(Me.gbxCriterios)
        Me.Controls.Add(Me.gbxSituacao)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Name = "frmControleOuvidoria"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Controle de Ouvidoria"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.gbxSituacao.ResumeLayout(False)
        Me.gbxCriterios.ResumeLayout(False)
        Me.gbxCriterios.PerformLayout()
        CType(Me.dtgResultado, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents btPesquisa As System.Windows.Forms.ToolStripButton
    Friend WithEvents btNova As System.Windows.Forms.ToolStripButton
    Friend WithEvents btAbrir As System.Windows.Forms.ToolStripButton
    Friend WithEvents btEncaminhar As System.Windows.Forms.ToolStripButton
    Friend WithEvents btConcluir As System.Windows.Forms.ToolStripButton
    Friend WithEvents btFechar As System.Windows.Forms.ToolStripButton
    Friend WithEvents gbxSituacao As System.Windows.Forms.GroupBox
    Friend WithEvents cmbSituacao As System.Windows.Forms.ComboBox
    Friend WithEvents gbxCriterios As System.Windows.Forms.GroupBox
    Friend WithEvents txtCriterios As System.Windows.Forms.TextBox
    Friend WithEvents dtgResultado As System.Windows.Forms.DataGridView
    Friend WithEvents lblQuantidade As System.Windows.Forms.Label
End Class

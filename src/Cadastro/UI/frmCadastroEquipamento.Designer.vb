Namespace Global.Cadastro.UI

    <Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
    Partial Class frmCadastroEquipamento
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
            Me.btNovo = New System.Windows.Forms.ToolStripButton()
            Me.btSalvar = New System.Windows.Forms.ToolStripButton()
            Me.btExcluir = New System.Windows.Forms.ToolStripButton()
            Me.btFechar = New System.Windows.Forms.ToolStripButton()
            Me.Label1 = New System.Windows.Forms.Label()
            Me.txtCodigo = New System.Windows.Forms.TextBox()
            Me.Label2 = New System.Windows.Forms.Label()
            Me.txtDescricao = New System.Windows.Forms.TextBox()
            Me.Label3 = New System.Windows.Forms.Label()
            Me.txtPotencia = New System.Windows.Forms.TextBox()
            Me.chkEmpresa = New System.Windows.Forms.CheckBox()
            Me.lvEquipamentos = New System.Windows.Forms.ListView()
            Me.colCodigo = New System.Windows.Forms.ColumnHeader()
            Me.colDescricao = New System.Windows.Forms.ColumnHeader()
            Me.colPotencia = New System.Windows.Forms.ColumnHeader()
            Me.colEmpresa = New System.Windows.Forms.ColumnHeader()
            Me.ToolStrip1.SuspendLayout()
            Me.SuspendLayout()
            '
            'ToolStrip1
            '
            Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btNovo, Me.btSalvar, Me.btExcluir, Me.btFechar})
            Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
            Me.ToolStrip1.Name = "ToolStrip1"
            Me.ToolStrip1.Size = New System.Drawing.Size(560, 25)
            Me.ToolStrip1.TabIndex = 0
            '
            'btNovo
            '
            Me.btNovo.Name = "btNovo"
            Me.btNovo.Text = "&Novo"
            '
            'btSalvar
            '
            Me.btSalvar.Name = "btSalvar"
            Me.btSalvar.Text = "&Salvar"
            '
            'btExcluir
            '
            Me.btExcluir.Name = "btExcluir"
            Me.btExcluir.Text = "&Excluir"
            '
            'btFechar
            '
            Me.btFechar.Name = "btFechar"
            Me.btFechar.Text = "&Fechar"
            '
            'Label1
            '
            Me.Label1.AutoSize = True
            Me.Label1.Location = New System.Drawing.Point(12, 38)
            Me.Label1.Name = "Label1"
            Me.Label1.Text = "Código:"
            '
            'txtCodigo
            '
            Me.txtCodigo.Location = New System.Drawing.Point(90, 35)
            Me.txtCodigo.Name = "txtCodigo"
            Me.txtCodigo.ReadOnly = True
            Me.txtCodigo.Size = New System.Drawing.Size(70, 20)
            Me.txtCodigo.TabStop = False
            '
            'Label2
            '
            Me.Label2.AutoSize = True
            Me.Label2.Location = New System.Drawing.Point(12, 64)
            Me.Label2.Name = "Label2"
            Me.Label2.Text = "Descrição:"
            '
            'txtDescricao
            '
            Me.txtDescricao.AccessibleDescription = "Descrição"
            Me.txtDescricao.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
            Me.txtDescricao.Location = New System.Drawing.Point(90, 61)
            Me.txtDescricao.MaxLength = 150
            Me.txtDescricao.Name = "txtDescricao"
            Me.txtDescricao.Size = New System.Drawing.Size(458, 20)
            Me.txtDescricao.TabIndex = 1
            '
            'Label3
            '
            Me.Label3.AutoSize = True
            Me.Label3.Location = New System.Drawing.Point(12, 90)
            Me.Label3.Name = "Label3"
            Me.Label3.Text = "Potência (W):"
            '
            'txtPotencia
            '
            Me.txtPotencia.AccessibleDescription = "Potência (W)"
            Me.txtPotencia.Location = New System.Drawing.Point(90, 87)
            Me.txtPotencia.Name = "txtPotencia"
            Me.txtPotencia.Size = New System.Drawing.Size(100, 20)
            Me.txtPotencia.TabIndex = 2
            Me.txtPotencia.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
            '
            'chkEmpresa
            '
            Me.chkEmpresa.AutoSize = True
            Me.chkEmpresa.Location = New System.Drawing.Point(210, 89)
            Me.chkEmpresa.Name = "chkEmpresa"
            Me.chkEmpresa.TabIndex = 3
            Me.chkEmpresa.Text = "Padrão da empresa (listado em todo levantamento de carga)"
            '
            'lvEquipamentos
            '
            Me.lvEquipamentos.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
            Me.lvEquipamentos.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colCodigo, Me.colDescricao, Me.colPotencia, Me.colEmpresa})
            Me.lvEquipamentos.FullRowSelect = True
            Me.lvEquipamentos.GridLines = True
            Me.lvEquipamentos.HideSelection = False
            Me.lvEquipamentos.Location = New System.Drawing.Point(12, 116)
            Me.lvEquipamentos.MultiSelect = False
            Me.lvEquipamentos.Name = "lvEquipamentos"
            Me.lvEquipamentos.Size = New System.Drawing.Size(536, 282)
            Me.lvEquipamentos.TabIndex = 4
            Me.lvEquipamentos.UseCompatibleStateImageBehavior = False
            Me.lvEquipamentos.View = System.Windows.Forms.View.Details
            '
            'colCodigo
            '
            Me.colCodigo.Text = "Código"
            Me.colCodigo.Width = 60
            '
            'colDescricao
            '
            Me.colDescricao.Text = "Descrição"
            Me.colDescricao.Width = 300
            '
            'colPotencia
            '
            Me.colPotencia.Text = "Potência (W)"
            Me.colPotencia.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
            Me.colPotencia.Width = 90
            '
            'colEmpresa
            '
            Me.colEmpresa.Text = "Padrão"
            Me.colEmpresa.Width = 60
            '
            'frmCadastroEquipamento
            '
            Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
            Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
            Me.ClientSize = New System.Drawing.Size(560, 410)
            Me.Controls.Add(Me.lvEquipamentos)
            Me.Controls.Add(Me.chkEmpresa)
            Me.Controls.Add(Me.txtPotencia)
            Me.Controls.Add(Me.Label3)
            Me.Controls.Add(Me.txtDescricao)
            Me.Controls.Add(Me.Label2)
            Me.Controls.Add(Me.txtCodigo)
            Me.Controls.Add(Me.Label1)
            Me.Controls.Add(Me.ToolStrip1)
            Me.Name = "frmCadastroEquipamento"
            Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
            Me.Text = "Cadastro de Equipamentos para Carga Instalada"
            Me.ToolStrip1.ResumeLayout(False)
            Me.ToolStrip1.PerformLayout()
            Me.ResumeLayout(False)
            Me.PerformLayout()

        End Sub

        Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
        Friend WithEvents btNovo As System.Windows.Forms.ToolStripButton
        Friend WithEvents btSalvar As System.Windows.Forms.ToolStripButton
        Friend WithEvents btExcluir As System.Windows.Forms.ToolStripButton
        Friend WithEvents btFechar As System.Windows.Forms.ToolStripButton
        Friend WithEvents Label1 As System.Windows.Forms.Label
        Friend WithEvents txtCodigo As System.Windows.Forms.TextBox
        Friend WithEvents Label2 As System.Windows.Forms.Label
        Friend WithEvents txtDescricao As System.Windows.Forms.TextBox
        Friend WithEvents Label3 As System.Windows.Forms.Label
        Friend WithEvents txtPotencia As System.Windows.Forms.TextBox
        Friend WithEvents chkEmpresa As System.Windows.Forms.CheckBox
        Friend WithEvents lvEquipamentos As System.Windows.Forms.ListView
        Friend WithEvents colCodigo As System.Windows.Forms.ColumnHeader
        Friend WithEvents colDescricao As System.Windows.Forms.ColumnHeader
        Friend WithEvents colPotencia As System.Windows.Forms.ColumnHeader
        Friend WithEvents colEmpresa As System.Windows.Forms.ColumnHeader

    End Class

End Namespace

Namespace Global.Apoio.UI

    <Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
    Partial Class frmPesquisaSimples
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
            Me.GroupBox1 = New System.Windows.Forms.GroupBox()
            Me.txtCriterios = New System.Windows.Forms.TextBox()
            Me.btPesquisar = New System.Windows.Forms.Button()
            Me.GroupBox2 = New System.Windows.Forms.GroupBox()
            Me.dtgResultado = New System.Windows.Forms.DataGridView()
            Me.GroupBox1.SuspendLayout()
            Me.GroupBox2.SuspendLayout()
            CType(Me.dtgResultado, System.ComponentModel.ISupportInitialize).BeginInit()
            Me.SuspendLayout()
            '
            'GroupBox1
            '
            Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
            Me.GroupBox1.Controls.Add(Me.txtCriterios)
            Me.GroupBox1.Controls.Add(Me.btPesquisar)
            Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
            Me.GroupBox1.Name = "GroupBox1"
            Me.GroupBox1.Size = New System.Drawing.Size(760, 55)
            Me.GroupBox1.TabIndex = 0
            Me.GroupBox1.TabStop = False
            Me.GroupBox1.Text = "Critérios da Pesquisa"
            '
            'txtCriterios
            '
            Me.txtCriterios.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
            Me.txtCriterios.Location = New System.Drawing.Point(9, 21)
            Me.txtCriterios.Name = "txtCriterios"
            Me.txtCriterios.Size = New System.Drawing.Size(658, 20)
            Me.txtCriterios.TabIndex = 0
            '
            'btPesquisar
            '
            Me.btPesquisar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
            Me.btPesquisar.Location = New System.Drawing.Point(673, 19)
            Me.btPesquisar.Name = "btPesquisar"
            Me.btPesquisar.Size = New System.Drawing.Size(78, 24)
            Me.btPesquisar.TabIndex = 1
            Me.btPesquisar.Text = "&Pesquisar"
            Me.btPesquisar.UseVisualStyleBackColor = True
            '
            'GroupBox2
            '
            Me.GroupBox2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                Or System.Windows.Forms.AnchorStyles.Left) _
                Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
            Me.GroupBox2.Controls.Add(Me.dtgResultado)
            Me.GroupBox2.Location = New System.Drawing.Point(12, 73)
            Me.GroupBox2.Name = "GroupBox2"
            Me.GroupBox2.Size = New System.Drawing.Size(760, 376)
            Me.GroupBox2.TabIndex = 1
            Me.GroupBox2.TabStop = False
            Me.GroupBox2.Text = "Resultado da Pesquisa"
            '
            'dtgResultado
            '
            Me.dtgResultado.AllowUserToAddRows = False
            Me.dtgResultado.AllowUserToDeleteRows = False
            Me.dtgResultado.Dock = System.Windows.Forms.DockStyle.Fill
            Me.dtgResultado.MultiSelect = False
            Me.dtgResultado.Name = "dtgResultado"
            Me.dtgResultado.ReadOnly = True
            Me.dtgResultado.RowHeadersVisible = False
            Me.dtgResultado.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
            Me.dtgResultado.TabIndex = 0
            '
            'frmPesquisaSimples
            '
            Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
            Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
            Me.ClientSize = New System.Drawing.Size(784, 461)
            Me.Controls.Add(Me.GroupBox2)
            Me.Controls.Add(Me.GroupBox1)
            Me.KeyPreview = True
            Me.MaximizeBox = False
            Me.MinimizeBox = False
            Me.Name = "frmPesquisaSimples"
            Me.ShowInTaskbar = False
            Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
            Me.Text = "Pesquisar"
            Me.GroupBox1.ResumeLayout(False)
            Me.GroupBox1.PerformLayout()
            Me.GroupBox2.ResumeLayout(False)
            CType(Me.dtgResultado, System.ComponentModel.ISupportInitialize).EndInit()
            Me.ResumeLayout(False)

        End Sub

        Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
        Friend WithEvents txtCriterios As System.Windows.Forms.TextBox
        Friend WithEvents btPesquisar As System.Windows.Forms.Button
        Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
        Friend WithEvents dtgResultado As System.Windows.Forms.DataGridView

    End Class

End Namespace

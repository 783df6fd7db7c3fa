<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLogin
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
        Me.LabelConexao = New System.Windows.Forms.Label()
        Me.cmbConexao = New System.Windows.Forms.ComboBox()
        Me.LabelUsuario = New System.Windows.Forms.Label()
        Me.txtUsuario = New System.Windows.Forms.TextBox()
        Me.LabelSenha = New System.Windows.Forms.Label()
        Me.txtSenha = New System.Windows.Forms.TextBox()
        Me.btEntrar = New System.Windows.Forms.Button()
        Me.btCancelar = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'LabelConexao
        '
        Me.LabelConexao.AutoSize = True
        Me.LabelConexao.Location = New System.Drawing.Point(12, 15)
        Me.LabelConexao.Name = "LabelConexao"
        Me.LabelConexao.Text = "Conexão:"
        '
        'cmbConexao
        '
        Me.cmbConexao.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbConexao.Location = New System.Drawing.Point(80, 12)
        Me.cmbConexao.Name = "cmbConexao"
        Me.cmbConexao.Size = New System.Drawing.Size(200, 21)
        Me.cmbConexao.TabIndex = 0
        '
        'LabelUsuario
        '
        Me.LabelUsuario.AutoSize = True
        Me.LabelUsuario.Location = New System.Drawing.Point(12, 45)
        Me.LabelUsuario.Name = "LabelUsuario"
        Me.LabelUsuario.Text = "Usuário:"
        '
        'txtUsuario
        '
        Me.txtUsuario.Location = New System.Drawing.Point(80, 42)
        Me.txtUsuario.Name = "txtUsuario"
        Me.txtUsuario.Size = New System.Drawing.Size(200, 20)
        Me.txtUsuario.TabIndex = 1
        '
        'LabelSenha
        '
        Me.LabelSenha.AutoSize = True
        Me.LabelSenha.Location = New System.Drawing.Point(12, 75)
        Me.LabelSenha.Name = "LabelSenha"
        Me.LabelSenha.Text = "Senha:"
        '
        'txtSenha
        '
        Me.txtSenha.Location = New System.Drawing.Point(80, 72)
        Me.txtSenha.Name = "txtSenha"
        Me.txtSenha.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtSenha.Size = New System.Drawing.Size(200, 20)
        Me.txtSenha.TabIndex = 2
        '
        'btEntrar
        '
        Me.btEntrar.Location = New System.Drawing.Point(124, 106)
        Me.btEntrar.Name = "btEntrar"
        Me.btEntrar.Size = New System.Drawing.Size(75, 23)
        Me.btEntrar.TabIndex = 3
        Me.btEntrar.Text = "Entrar"
        Me.btEntrar.UseVisualStyleBackColor = True
        '
        'btCancelar
        '
        Me.btCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btCancelar.Location = New System.Drawing.Point(205, 106)
        Me.btCancelar.Name = "btCancelar"
        Me.btCancelar.Size = New System.Drawing.Size(75, 23)
        Me.btCancelar.TabIndex = 4
        Me.btCancelar.Text = "Cancelar"
        Me.btCancelar.UseVisualStyleBackColor = True
        '
        'frmLogin
        '
        Me.AcceptButton = Me.btEntrar
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btCancelar
        Me.ClientSize = New System.Drawing.Size(294, 141)
        Me.Controls.Add(Me.LabelConexao)
        Me.Controls.Add(Me.cmbConexao)
        Me.Controls.Add(Me.LabelUsuario)
        Me.Controls.Add(Me.txtUsuario)
        Me.Controls.Add(Me.LabelSenha)
        Me.Controls.Add(Me.txtSenha)
        Me.Controls.Add(Me.btEntrar)
        Me.Controls.Add(Me.btCancelar)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmLogin"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "MelreLia - Login"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents LabelConexao As System.Windows.Forms.Label
    Friend WithEvents cmbConexao As System.Windows.Forms.ComboBox
    Friend WithEvents LabelUsuario As System.Windows.Forms.Label
    Friend WithEvents txtUsuario As System.Windows.Forms.TextBox
    Friend WithEvents LabelSenha As System.Windows.Forms.Label
    Friend WithEvents txtSenha As System.Windows.Forms.TextBox
    Friend WithEvents btEntrar As System.Windows.Forms.Button
    Friend WithEvents btCancelar As System.Windows.Forms.Button
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMySqlConfig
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
        Me.lstPerfis = New System.Windows.Forms.ListBox()
        Me.btNovo = New System.Windows.Forms.Button()
        Me.btRenomear = New System.Windows.Forms.Button()
        Me.btExcluir = New System.Windows.Forms.Button()
        Me.lblServidor = New System.Windows.Forms.Label()
        Me.txtServidor = New System.Windows.Forms.TextBox()
        Me.lblPorta = New System.Windows.Forms.Label()
        Me.txtPorta = New System.Windows.Forms.TextBox()
        Me.lblUsuario = New System.Windows.Forms.Label()
        Me.txtUsuario = New System.Windows.Forms.TextBox()
        Me.lblSenha = New System.Windows.Forms.Label()
        Me.txtSenha = New System.Windows.Forms.TextBox()
        Me.lblBanco = New System.Windows.Forms.Label()
        Me.txtBanco = New System.Windows.Forms.TextBox()
        Me.btSalvar = New System.Windows.Forms.Button()
        Me.btFechar = New System.Windows.Forms.Button()
        Me.gbConexao = New System.Windows.Forms.GroupBox()
        Me.gbConexao.SuspendLayout()
        Me.SuspendLayout()
        '
        'lstPerfis
        '
        Me.lstPerfis.Location = New System.Drawing.Point(12, 12)
        Me.lstPerfis.Name = "lstPerfis"
        Me.lstPerfis.Size = New System.Drawing.Size(180, 184)
        '
        'btNovo
        '
        Me.btNovo.Location = New System.Drawing.Point(12, 204)
        Me.btNovo.Name = "btNovo"
        Me.btNovo.Size = New System.Drawing.Size(52, 23)
        Me.btNovo.Text = "Novo"
        '
        'btRenomear
        '
        Me.btRenomear.Location = New System.Drawing.Point(68, 204)
        Me.btRenomear.Name = "btRenomear"
        Me.btRenomear.Size = New System.Drawing.Size(70, 23)
        Me.btRenomear.Text = "Renomear"
        '
        'btExcluir
        '
        Me.btExcluir.Location = New System.Drawing.Point(142, 204)
        Me.btExcluir.Name = "btExcluir"
        Me.btExcluir.Size = New System.Drawing.Size(50, 23)
        Me.btExcluir.Text = "Excluir"
        '
        'btSalvar
        '
        Me.btSalvar.Location = New System.Drawing.Point(278, 204)
        Me.btSalvar.Name = "btSalvar"
        Me.btSalvar.Size = New System.Drawing.Size(75, 23)
        Me.btSalvar.Text = "Salvar"
        '
        'btFechar
        '
        Me.btFechar.Location = New System.Drawing.Point(363, 204)
        Me.btFechar.Name = "btFechar"
        Me.btFechar.Size = New System.Drawing.Size(75, 23)
        Me.btFechar.Text = "Fechar"
        '
        'lblServidor
        '
        Me.lblServidor.AutoSize = True
        Me.lblServidor.Location = New System.Drawing.Point(10, 24)
        Me.lblServidor.Name = "lblServidor"
        Me.lblServidor.Size = New System.Drawing.Size(70, 13)
        Me.lblServidor.Text = "Servidor:"
        Me.gbConexao.Controls.Add(Me.lblServidor)
        '
        'txtServidor
        '
        Me.txtServidor.Location = New System.Drawing.Point(84, 21)
        Me.txtServidor.Name = "txtServidor"
        Me.txtServidor.Size = New System.Drawing.Size(150, 20)
        Me.gbConexao.Controls.Add(Me.txtServidor)
        '
        'lblPorta
        '
        Me.lblPorta.AutoSize = True
        Me.lblPorta.Location = New System.Drawing.Point(10, 50)
        Me.lblPorta.Name = "lblPorta"
        Me.lblPorta.Size = New System.Drawing.Size(70, 13)
        Me.lblPorta.Text = "Porta:"
        Me.gbConexao.Controls.Add(Me.lblPorta)
        '
        'txtPorta
        '
        Me.txtPorta.Location = New System.Drawing.Point(84, 47)
        Me.txtPorta.Name = "txtPorta"
        Me.txtPorta.Size = New System.Drawing.Size(60, 20)
        Me.gbConexao.Controls.Add(Me.txtPorta)
        '
        'lblUsuario
        '
        Me.lblUsuario.AutoSize = True
        Me.lblUsuario.Location = New System.Drawing.Point(10, 76)
        Me.lblUsuario.Name = "lblUsuario"
        Me.lblUsuario.Size = New System.Drawing.Size(70, 13)
        Me.lblUsuario.Text = "Usuário:"
        Me.gbConexao.Controls.Add(Me.lblUsuario)
        '
        'txtUsuario
        '
        Me.txtUsuario.Location = New System.Drawing.Point(84, 73)
        Me.txtUsuario.Name = "txtUsuario"
        Me.txtUsuario.Size = New System.Drawing.Size(150, 20)
        Me.gbConexao.Controls.Add(Me.txtUsuario)
        '
        'lblSenha
        '
        Me.lblSenha.AutoSize = True
        Me.lblSenha.Location = New System.Drawing.Point(10, 102)
        Me.lblSenha.Name = "lblSenha"
        Me.lblSenha.Size = New System.Drawing.Size(70, 13)
        Me.lblSenha.Text = "Senha:"
        Me.gbConexao.Controls.Add(Me.lblSenha)
        '
        'txtSenha
        '
        Me.txtSenha.Location = New System.Drawing.Point(84, 99)
        Me.txtSenha.Name = "txtSenha"
        Me.txtSenha.Size = New System.Drawing.Size(150, 20)
        Me.txtSenha.UseSystemPasswordChar = True
        Me.gbConexao.Controls.Add(Me.txtSenha)
        '
        'lblBanco
        '
        Me.lblBanco.AutoSize = True
        Me.lblBanco.Location = New System.Drawing.Point(10, 128)
        Me.lblBanco.Name = "lblBanco"
        Me.lblBanco.Size = New System.Drawing.Size(70, 13)
        Me.lblBanco.Text = "Banco:"
        Me.gbConexao.Controls.Add(Me.lblBanco)
        '
        'txtBanco
        '
        Me.txtBanco.Location = New System.Drawing.Point(84, 125)
        Me.txtBanco.Name = "txtBanco"
        Me.txtBanco.Size = New System.Drawing.Size(150, 20)
        Me.gbConexao.Controls.Add(Me.txtBanco)
        '
        'gbConexao
        '
        Me.gbConexao.Location = New System.Drawing.Point(204, 12)
        Me.gbConexao.Name = "gbConexao"
        Me.gbConexao.Size = New System.Drawing.Size(244, 160)
        Me.gbConexao.Text = "Conexão"
        '
        'frmMySqlConfig
        '
        Me.ClientSize = New System.Drawing.Size(460, 239)
        Me.Controls.Add(Me.lstPerfis)
        Me.Controls.Add(Me.btNovo)
        Me.Controls.Add(Me.btRenomear)
        Me.Controls.Add(Me.btExcluir)
        Me.Controls.Add(Me.btSalvar)
        Me.Controls.Add(Me.btFechar)
        Me.Controls.Add(Me.gbConexao)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "frmMySqlConfig"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Configurar Conexões"
        Me.gbConexao.ResumeLayout(False)
        Me.gbConexao.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lstPerfis As System.Windows.Forms.ListBox
    Friend WithEvents btNovo As System.Windows.Forms.Button
    Friend WithEvents btRenomear As System.Windows.Forms.Button
    Friend WithEvents btExcluir As System.Windows.Forms.Button
    Friend WithEvents lblServidor As System.Windows.Forms.Label
    Friend WithEvents txtServidor As System.Windows.Forms.TextBox
    Friend WithEvents lblPorta As System.Windows.Forms.Label
    Friend WithEvents txtPorta As System.Windows.Forms.TextBox
    Friend WithEvents lblUsuario As System.Windows.Forms.Label
    Friend WithEvents txtUsuario As System.Windows.Forms.TextBox
    Friend WithEvents lblSenha As System.Windows.Forms.Label
    Friend WithEvents txtSenha As System.Windows.Forms.TextBox
    Friend WithEvents lblBanco As System.Windows.Forms.Label
    Friend WithEvents txtBanco As System.Windows.Forms.TextBox
    Friend WithEvents btSalvar As System.Windows.Forms.Button
    Friend WithEvents btFechar As System.Windows.Forms.Button
    Friend WithEvents gbConexao As System.Windows.Forms.GroupBox
End Class

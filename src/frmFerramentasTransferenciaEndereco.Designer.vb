<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFerramentasTransferenciaEndereco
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
        Me.lblOrigem = New System.Windows.Forms.Label()
        Me.txtCodigoOrigem = New System.Windows.Forms.TextBox()
        Me.lblDescricaoOrigem = New System.Windows.Forms.Label()
        Me.lblDestino = New System.Windows.Forms.Label()
        Me.txtCodigoDestino = New System.Windows.Forms.TextBox()
        Me.lblDescricaoDestino = New System.Windows.Forms.Label()
        Me.btTransferir = New System.Windows.Forms.Button()
        Me.btFechar = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblOrigem
        '
        Me.lblOrigem.AutoSize = True
        Me.lblOrigem.Location = New System.Drawing.Point(12, 15)
        Me.lblOrigem.Name = "lblOrigem"
        Me.lblOrigem.Size = New System.Drawing.Size(110, 13)
        Me.lblOrigem.Text = "Logradouro de origem:"
        '
        'txtCodigoOrigem
        '
        Me.txtCodigoOrigem.Location = New System.Drawing.Point(128, 12)
        Me.txtCodigoOrigem.Name = "txtCodigoOrigem"
        Me.txtCodigoOrigem.Size = New System.Drawing.Size(60, 20)
        '
        'lblDescricaoOrigem
        '
        Me.lblDescricaoOrigem.AutoSize = True
        Me.lblDescricaoOrigem.Location = New System.Drawing.Point(194, 15)
        Me.lblDescricaoOrigem.Name = "lblDescricaoOrigem"
        Me.lblDescricaoOrigem.Size = New System.Drawing.Size(250, 13)
        '
        'lblDestino
        '
        Me.lblDestino.AutoSize = True
        Me.lblDestino.Location = New System.Drawing.Point(12, 45)
        Me.lblDestino.Name = "lblDestino"
        Me.lblDestino.Size = New System.Drawing.Size(110, 13)
        Me.lblDestino.Text = "Logradouro de destino:"
        '
        'txtCodigoDestino
        '
        Me.txtCodigoDestino.Location = New System.Drawing.Point(128, 42)
        Me.txtCodigoDestino.Name = "txtCodigoDestino"
        Me.txtCodigoDestino.Size = New System.Drawing.Size(60, 20)
        '
        'lblDescricaoDestino
        '
        Me.lblDescricaoDestino.AutoSize = True
        Me.lblDescricaoDestino.Location = New System.Drawing.Point(194, 45)
        Me.lblDescricaoDestino.Name = "lblDescricaoDestino"
        Me.lblDescricaoDestino.Size = New System.Drawing.Size(250, 13)
        '
        'btTransferir
        '
        Me.btTransferir.Location = New System.Drawing.Point(288, 76)
        Me.btTransferir.Name = "btTransferir"
        Me.btTransferir.Size = New System.Drawing.Size(75, 23)
        Me.btTransferir.Text = "Transferir"
        '
        'btFechar
        '
        Me.btFechar.Location = New System.Drawing.Point(369, 76)
        Me.btFechar.Name = "btFechar"
        Me.btFechar.Size = New System.Drawing.Size(75, 23)
        Me.btFechar.Text = "Fechar"
        '
        'frmFerramentasTransferenciaEndereco
        '
        Me.ClientSize = New System.Drawing.Size(456, 111)
        Me.Controls.Add(Me.lblOrigem)
        Me.Controls.Add(Me.txtCodigoOrigem)
        Me.Controls.Add(Me.lblDescricaoOrigem)
        Me.Controls.Add(Me.lblDestino)
        Me.Controls.Add(Me.txtCodigoDestino)
        Me.Controls.Add(Me.lblDescricaoDestino)
        Me.Controls.Add(Me.btTransferir)
        Me.Controls.Add(Me.btFechar)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "frmFerramentasTransferenciaEndereco"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Transferência de Logradouro"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblOrigem As System.Windows.Forms.Label
    Friend WithEvents txtCodigoOrigem As System.Windows.Forms.TextBox
    Friend WithEvents lblDescricaoOrigem As System.Windows.Forms.Label
    Friend WithEvents lblDestino As System.Windows.Forms.Label
    Friend WithEvents txtCodigoDestino As System.Windows.Forms.TextBox
    Friend WithEvents lblDescricaoDestino As System.Windows.Forms.Label
    Friend WithEvents btTransferir As System.Windows.Forms.Button
    Friend WithEvents btFechar As System.Windows.Forms.Button
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmIndicadorProgresso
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
        Me.lblMensagem = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.pgbProgresso = New System.Windows.Forms.ProgressBar()
        Me.SuspendLayout()
        '
        'lblMensagem
        '
        Me.lblMensagem.Location = New System.Drawing.Point(12, 9)
        Me.lblMensagem.Name = "lblMensagem"
        Me.lblMensagem.Size = New System.Drawing.Size(396, 30)
        Me.lblMensagem.Text = "Aguarde..."
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(12, 42)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(196, 15)
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(212, 42)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(196, 15)
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'pgbProgresso
        '
        Me.pgbProgresso.Location = New System.Drawing.Point(12, 62)
        Me.pgbProgresso.Name = "pgbProgresso"
        Me.pgbProgresso.Size = New System.Drawing.Size(396, 20)
        Me.pgbProgresso.Step = 1
        '
        'frmIndicadorProgresso
        '
        Me.ClientSize = New System.Drawing.Size(420, 94)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblMensagem)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.pgbProgresso)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "frmIndicadorProgresso"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Processando"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblMensagem As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents pgbProgresso As System.Windows.Forms.ProgressBar
End Class

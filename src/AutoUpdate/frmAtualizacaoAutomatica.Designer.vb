Namespace Global.AutoUpdate

    <Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
    Partial Class frmAtualizacaoAutomatica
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
            Me.lblArquivo = New System.Windows.Forms.Label()
            Me.pbProgresso = New System.Windows.Forms.ProgressBar()
            Me.lblProgresso = New System.Windows.Forms.Label()
            Me.SuspendLayout()
            '
            'lblArquivo
            '
            Me.lblArquivo.AutoEllipsis = True
            Me.lblArquivo.Location = New System.Drawing.Point(12, 15)
            Me.lblArquivo.Name = "lblArquivo"
            Me.lblArquivo.Size = New System.Drawing.Size(420, 18)
            Me.lblArquivo.TabIndex = 0
            Me.lblArquivo.Text = "Verificando arquivos..."
            '
            'pbProgresso
            '
            Me.pbProgresso.Location = New System.Drawing.Point(12, 40)
            Me.pbProgresso.Name = "pbProgresso"
            Me.pbProgresso.Size = New System.Drawing.Size(420, 23)
            Me.pbProgresso.TabIndex = 1
            '
            'lblProgresso
            '
            Me.lblProgresso.Location = New System.Drawing.Point(12, 70)
            Me.lblProgresso.Name = "lblProgresso"
            Me.lblProgresso.Size = New System.Drawing.Size(420, 18)
            Me.lblProgresso.TabIndex = 2
            '
            'frmAtualizacaoAutomatica
            '
            Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
            Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
            Me.ClientSize = New System.Drawing.Size(444, 100)
            Me.ControlBox = False
            Me.Controls.Add(Me.lblProgresso)
            Me.Controls.Add(Me.pbProgresso)
            Me.Controls.Add(Me.lblArquivo)
            Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
            Me.Name = "frmAtualizacaoAutomatica"
            Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
            Me.Text = "Atualização Automática"
            Me.ResumeLayout(False)

        End Sub
        Friend WithEvents lblArquivo As System.Windows.Forms.Label
        Friend WithEvents pbProgresso As System.Windows.Forms.ProgressBar
        Friend WithEvents lblProgresso As System.Windows.Forms.Label
    End Class

End Namespace

Namespace Global.Apoio.UI

    <Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
    Partial Class frmAguarde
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
            Me.SuspendLayout()
            '
            'lblMensagem
            '
            Me.lblMensagem.Dock = System.Windows.Forms.DockStyle.Fill
            Me.lblMensagem.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.lblMensagem.Location = New System.Drawing.Point(0, 0)
            Me.lblMensagem.Name = "lblMensagem"
            Me.lblMensagem.Size = New System.Drawing.Size(340, 70)
            Me.lblMensagem.TabIndex = 0
            Me.lblMensagem.Text = "Aguarde! Processando..."
            Me.lblMensagem.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
            '
            'frmAguarde
            '
            Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
            Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
            Me.ClientSize = New System.Drawing.Size(340, 70)
            Me.ControlBox = False
            Me.Controls.Add(Me.lblMensagem)
            Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
            Me.Name = "frmAguarde"
            Me.ShowInTaskbar = False
            Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
            Me.Text = "Aguarde"
            Me.ResumeLayout(False)

        End Sub

        Friend WithEvents lblMensagem As System.Windows.Forms.Label

    End Class

End Namespace

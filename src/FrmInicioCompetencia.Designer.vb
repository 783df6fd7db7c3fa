<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmInicioCompetencia
    Inherits System.Windows.Forms.Form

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

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblMesAno = New System.Windows.Forms.Label()
        Me.txtMesAno = New System.Windows.Forms.MaskedTextBox()
        Me.btAbrir = New System.Windows.Forms.Button()
        Me.btCancelar = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblMesAno
        '
        Me.lblMesAno.AutoSize = True
        Me.lblMesAno.Location = New System.Drawing.Point(12, 15)
        Me.lblMesAno.Name = "lblMesAno"
        Me.lblMesAno.Text = "Competência (mês/ano):"
        '
        'txtMesAno
        '
        Me.txtMesAno.Location = New System.Drawing.Point(170, 12)
        Me.txtMesAno.Mask = "00/0000"
        Me.txtMesAno.Name = "txtMesAno"
        Me.txtMesAno.Size = New System.Drawing.Size(70, 20)
        Me.txtMesAno.TabIndex = 0
        Me.txtMesAno.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'btAbrir
        '
        Me.btAbrir.Location = New System.Drawing.Point(84, 45)
        Me.btAbrir.Name = "btAbrir"
        Me.btAbrir.Size = New System.Drawing.Size(75, 25)
        Me.btAbrir.TabIndex = 1
        Me.btAbrir.Text = "Abrir"
        '
        'btCancelar
        '
        Me.btCancelar.Location = New System.Drawing.Point(165, 45)
        Me.btCancelar.Name = "btCancelar"
        Me.btCancelar.Size = New System.Drawing.Size(75, 25)
        Me.btCancelar.TabIndex = 2
        Me.btCancelar.Text = "Cancelar"
        '
        'FrmInicioCompetencia
        '
        Me.AcceptButton = Me.btAbrir
        Me.CancelButton = Me.btCancelar
        Me.ClientSize = New System.Drawing.Size(260, 82)
        Me.Controls.Add(Me.lblMesAno)
        Me.Controls.Add(Me.txtMesAno)
        Me.Controls.Add(Me.btAbrir)
        Me.Controls.Add(Me.btCancelar)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmInicioCompetencia"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Abrir Competência DRP/DRC"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblMesAno As System.Windows.Forms.Label
    Friend WithEvents txtMesAno As System.Windows.Forms.MaskedTextBox
    Friend WithEvents btAbrir As System.Windows.Forms.Button
    Friend WithEvents btCancelar As System.Windows.Forms.Button
End Class

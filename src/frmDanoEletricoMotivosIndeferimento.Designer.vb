<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDanoEletricoMotivosIndeferimento
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then components.Dispose()
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.clbMotivos = New System.Windows.Forms.CheckedListBox()
        Me.btSalvar = New System.Windows.Forms.Button()
        Me.btFechar = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'clbMotivos
        '
        Me.clbMotivos.Location = New System.Drawing.Point(12, 12)
        Me.clbMotivos.Name = "clbMotivos"
        Me.clbMotivos.Size = New System.Drawing.Size(440, 180)
        Me.clbMotivos.TabIndex = 0
        Me.clbMotivos.CheckOnClick = True
        '
        'btSalvar
        '
        Me.btSalvar.Location = New System.Drawing.Point(296, 200)
        Me.btSalvar.Name = "btSalvar"
        Me.btSalvar.Size = New System.Drawing.Size(75, 25)
        Me.btSalvar.TabIndex = 1
        Me.btSalvar.Text = "&Salvar"
        '
        'btFechar
        '
        Me.btFechar.Location = New System.Drawing.Point(377, 200)
        Me.btFechar.Name = "btFechar"
        Me.btFechar.Size = New System.Drawing.Size(75, 25)
        Me.btFechar.TabIndex = 2
        Me.btFechar.Text = "&Fechar"
        '
        'frmDanoEletricoMotivosIndeferimento
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(464, 235)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.clbMotivos, Me.btSalvar, Me.btFechar})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmDanoEletricoMotivosIndeferimento"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Motivos do Indeferimento"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents clbMotivos As System.Windows.Forms.CheckedListBox
    Friend WithEvents btSalvar As System.Windows.Forms.Button
    Friend WithEvents btFechar As System.Windows.Forms.Button
End Class

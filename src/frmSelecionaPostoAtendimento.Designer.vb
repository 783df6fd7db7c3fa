<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSelecionaPostoAtendimento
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
        Me.LabelPostoAtendimento = New System.Windows.Forms.Label()
        Me.cmbPostoAtendimento = New System.Windows.Forms.ComboBox()
        Me.btConfirmar = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'LabelPostoAtendimento
        '
        Me.LabelPostoAtendimento.AutoSize = True
        Me.LabelPostoAtendimento.Location = New System.Drawing.Point(12, 9)
        Me.LabelPostoAtendimento.Name = "LabelPostoAtendimento"
        Me.LabelPostoAtendimento.Text = "Posto de Atendimento:"
        '
        'cmbPostoAtendimento
        '
        Me.cmbPostoAtendimento.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPostoAtendimento.Location = New System.Drawing.Point(12, 27)
        Me.cmbPostoAtendimento.Name = "cmbPostoAtendimento"
        Me.cmbPostoAtendimento.Size = New System.Drawing.Size(270, 21)
        Me.cmbPostoAtendimento.TabIndex = 0
        '
        'btConfirmar
        '
        Me.btConfirmar.Location = New System.Drawing.Point(207, 58)
        Me.btConfirmar.Name = "btConfirmar"
        Me.btConfirmar.Size = New System.Drawing.Size(75, 23)
        Me.btConfirmar.TabIndex = 1
        Me.btConfirmar.Text = "OK"
        Me.btConfirmar.UseVisualStyleBackColor = True
        '
        'frmSelecionaPostoAtendimento
        '
        Me.AcceptButton = Me.btConfirmar
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(294, 93)
        Me.Controls.Add(Me.LabelPostoAtendimento)
        Me.Controls.Add(Me.cmbPostoAtendimento)
        Me.Controls.Add(Me.btConfirmar)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSelecionaPostoAtendimento"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Selecionar Posto de Atendimento"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents LabelPostoAtendimento As System.Windows.Forms.Label
    Friend WithEvents cmbPostoAtendimento As System.Windows.Forms.ComboBox
    Friend WithEvents btConfirmar As System.Windows.Forms.Button
End Class

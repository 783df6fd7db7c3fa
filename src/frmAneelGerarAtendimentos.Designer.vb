<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAneelGerarAtendimentos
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
        Me.dtpMesAno = New System.Windows.Forms.DateTimePicker()
        Me.lblPasta = New System.Windows.Forms.Label()
        Me.txtPasta = New System.Windows.Forms.TextBox()
        Me.btPasta = New System.Windows.Forms.Button()
        Me.btGerar = New System.Windows.Forms.Button()
        Me.btFechar = New System.Windows.Forms.Button()
        Me.fbdPasta = New System.Windows.Forms.FolderBrowserDialog()
        Me.SuspendLayout()
        '
        'lblMesAno
        '
        Me.lblMesAno.AutoSize = True
        Me.lblMesAno.Location = New System.Drawing.Point(12, 16)
        Me.lblMesAno.Name = "lblMesAno"
        Me.lblMesAno.Text = "Mês/Ano:"
        '
        'dtpMesAno
        '
        Me.dtpMesAno.CustomFormat = "MM/yyyy"
        Me.dtpMesAno.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpMesAno.Location = New System.Drawing.Point(70, 12)
        Me.dtpMesAno.Name = "dtpMesAno"
        Me.dtpMesAno.ShowUpDown = True
        Me.dtpMesAno.Size = New System.Drawing.Size(80, 20)
        Me.dtpMesAno.TabIndex = 0
        '
        'lblPasta
        '
        Me.lblPasta.AutoSize = True
        Me.lblPasta.Location = New System.Drawing.Point(12, 45)
        Me.lblPasta.Name = "lblPasta"
        Me.lblPasta.Text = "Pasta:"
        '
        'txtPasta
        '
        Me.txtPasta.Location = New System.Drawing.Point(70, 42)
        Me.txtPasta.Name = "txtPasta"
        Me.txtPasta.Size = New System.Drawing.Size(260, 20)
        Me.txtPasta.TabIndex = 1
        '
        'btPasta
        '
        Me.btPasta.Location = New System.Drawing.Point(336, 40)
        Me.btPasta.Name = "btPasta"
        Me.btPasta.Size = New System.Drawing.Size(30, 23)
        Me.btPasta.TabIndex = 2
        Me.btPasta.Text = "..."
        '
        'btGerar
        '
        Me.btGerar.Location = New System.Drawing.Point(210, 75)
        Me.btGerar.Name = "btGerar"
        Me.btGerar.Size = New System.Drawing.Size(75, 25)
        Me.btGerar.TabIndex = 3
        Me.btGerar.Text = "Gerar"
        '
        'btFechar
        '
        Me.btFechar.Location = New System.Drawing.Point(291, 75)
        Me.btFechar.Name = "btFechar"
        Me.btFechar.Size = New System.Drawing.Size(75, 25)
        Me.btFechar.TabIndex = 4
        Me.btFechar.Text = "Fechar"
        '
        'fbdPasta
        '
        Me.fbdPasta.Description = "Informe a pasta do arquivo"
        '
        'frmAneelGerarAtendimentos
        '
        Me.ClientSize = New System.Drawing.Size(380, 112)
        Me.Controls.Add(Me.lblMesAno)
        Me.Controls.Add(Me.dtpMesAno)
        Me.Controls.Add(Me.lblPasta)
        Me.Controls.Add(Me.txtPasta)
        Me.Controls.Add(Me.btPasta)
        Me.Controls.Add(Me.btGerar)
        Me.Controls.Add(Me.btFechar)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.Name = "frmAneelGerarAtendimentos"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "ANEEL - Exportar Atendimentos"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblMesAno As System.Windows.Forms.Label
    Friend WithEvents dtpMesAno As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblPasta As System.Windows.Forms.Label
    Friend WithEvents txtPasta As System.Windows.Forms.TextBox
    Friend WithEvents btPasta As System.Windows.Forms.Button
    Friend WithEvents btGerar As System.Windows.Forms.Button
    Friend WithEvents btFechar As System.Windows.Forms.Button
    Friend WithEvents fbdPasta As System.Windows.Forms.FolderBrowserDialog
End Class

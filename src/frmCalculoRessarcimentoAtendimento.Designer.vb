<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCalculoRessarcimentoAtendimento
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
        Me.lblMesAno = New System.Windows.Forms.Label()
        Me.dtpMesAno = New System.Windows.Forms.DateTimePicker()
        Me.btPesquisar = New System.Windows.Forms.Button()
        Me.dgvResultado = New System.Windows.Forms.DataGridView()
        Me.lblTotal = New System.Windows.Forms.Label()
        Me.btFechar = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblMesAno
        '
        Me.lblMesAno.AutoSize = True
        Me.lblMesAno.Location = New System.Drawing.Point(12, 15)
        Me.lblMesAno.Name = "lblMesAno"
        Me.lblMesAno.TabIndex = 0
        Me.lblMesAno.Text = "Mês/Ano:"
        '
        'dtpMesAno
        '
        Me.dtpMesAno.Location = New System.Drawing.Point(70, 12)
        Me.dtpMesAno.Name = "dtpMesAno"
        Me.dtpMesAno.Size = New System.Drawing.Size(90, 20)
        Me.dtpMesAno.TabIndex = 1
        Me.dtpMesAno.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpMesAno.CustomFormat = "MM/yyyy"
        '
        'btPesquisar
        '
        Me.btPesquisar.Location = New System.Drawing.Point(170, 10)
        Me.btPesquisar.Name = "btPesquisar"
        Me.btPesquisar.Size = New System.Drawing.Size(75, 25)
        Me.btPesquisar.TabIndex = 2
        Me.btPesquisar.Text = "&Pesquisar"
        '
        'dgvResultado
        '
        Me.dgvResultado.Location = New System.Drawing.Point(12, 42)
        Me.dgvResultado.Name = "dgvResultado"
        Me.dgvResultado.Size = New System.Drawing.Size(680, 330)
        Me.dgvResultado.TabIndex = 3
        Me.dgvResultado.AllowUserToAddRows = False
        Me.dgvResultado.AllowUserToDeleteRows = False
        Me.dgvResultado.ReadOnly = True
        '
        'lblTotal
        '
        Me.lblTotal.AutoSize = True
        Me.lblTotal.Location = New System.Drawing.Point(12, 387)
        Me.lblTotal.Name = "lblTotal"
        Me.lblTotal.TabIndex = 4
        '
        'btFechar
        '
        Me.btFechar.Location = New System.Drawing.Point(617, 382)
        Me.btFechar.Name = "btFechar"
        Me.btFechar.Size = New System.Drawing.Size(75, 25)
        Me.btFechar.TabIndex = 5
        Me.btFechar.Text = "&Fechar"
        '
        'frmCalculoRessarcimentoAtendimento
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(704, 420)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblMesAno, Me.dtpMesAno, Me.btPesquisar, Me.dgvResultado, Me.lblTotal, Me.btFechar})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCalculoRessarcimentoAtendimento"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Ressarcimento de Indicadores de Atendimento Comercial"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents lblMesAno As System.Windows.Forms.Label
    Friend WithEvents dtpMesAno As System.Windows.Forms.DateTimePicker
    Friend WithEvents btPesquisar As System.Windows.Forms.Button
    Friend WithEvents dgvResultado As System.Windows.Forms.DataGridView
    Friend WithEvents lblTotal As System.Windows.Forms.Label
    Friend WithEvents btFechar As System.Windows.Forms.Button
End Class

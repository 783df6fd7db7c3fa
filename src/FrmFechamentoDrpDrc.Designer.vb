<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmFechamentoDrpDrc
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
        Me.dgvCompetencias = New System.Windows.Forms.DataGridView()
        Me.btFecharCompetencia = New System.Windows.Forms.Button()
        Me.btSair = New System.Windows.Forms.Button()
        CType(Me.dgvCompetencias, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dgvCompetencias
        '
        Me.dgvCompetencias.AllowUserToAddRows = False
        Me.dgvCompetencias.AllowUserToDeleteRows = False
        Me.dgvCompetencias.Location = New System.Drawing.Point(12, 12)
        Me.dgvCompetencias.MultiSelect = False
        Me.dgvCompetencias.Name = "dgvCompetencias"
        Me.dgvCompetencias.ReadOnly = True
        Me.dgvCompetencias.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvCompetencias.Size = New System.Drawing.Size(360, 150)
        Me.dgvCompetencias.TabIndex = 0
        '
        'btFecharCompetencia
        '
        Me.btFecharCompetencia.Location = New System.Drawing.Point(156, 170)
        Me.btFecharCompetencia.Name = "btFecharCompetencia"
        Me.btFecharCompetencia.Size = New System.Drawing.Size(135, 25)
        Me.btFecharCompetencia.TabIndex = 1
        Me.btFecharCompetencia.Text = "Fechar Competência"
        '
        'btSair
        '
        Me.btSair.Location = New System.Drawing.Point(297, 170)
        Me.btSair.Name = "btSair"
        Me.btSair.Size = New System.Drawing.Size(75, 25)
        Me.btSair.TabIndex = 2
        Me.btSair.Text = "Sair"
        '
        'FrmFechamentoDrpDrc
        '
        Me.ClientSize = New System.Drawing.Size(384, 205)
        Me.Controls.Add(Me.dgvCompetencias)
        Me.Controls.Add(Me.btFecharCompetencia)
        Me.Controls.Add(Me.btSair)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.Name = "FrmFechamentoDrpDrc"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Fechamento DRP/DRC"
        CType(Me.dgvCompetencias, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents dgvCompetencias As System.Windows.Forms.DataGridView
    Friend WithEvents btFecharCompetencia As System.Windows.Forms.Button
    Friend WithEvents btSair As System.Windows.Forms.Button
End Class

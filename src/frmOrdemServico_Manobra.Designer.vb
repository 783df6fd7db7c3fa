<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmOrdemServico_Manobra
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
        Me.tsMenuSuperior = New System.Windows.Forms.ToolStrip()
        Me.btSalvar = New System.Windows.Forms.ToolStripButton()
        Me.btFechar = New System.Windows.Forms.ToolStripButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtProtocolo = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtCodigoUC = New System.Windows.Forms.TextBox()
        Me.btAdicionar = New System.Windows.Forms.Button()
        Me.btRemover = New System.Windows.Forms.Button()
        Me.lvUcs = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader()
        Me.lblTotal = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'tsMenuSuperior
        '
        Me.tsMenuSuperior.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btSalvar, Me.btFechar})
        Me.tsMenuSuperior.Name = "tsMenuSuperior"
        Me.btSalvar.Name = "btSalvar"
        Me.btSalvar.Text = "&Salvar"
        Me.btFechar.Name = "btFechar"
        Me.btFechar.Text = "Fechar"
        '
        'Campos
        '
        Me.Label1.Location = New System.Drawing.Point(8, 36)
        Me.Label1.Size = New System.Drawing.Size(70, 20)
        Me.Label1.Text = "Protocolo:"
        Me.txtProtocolo.Location = New System.Drawing.Point(80, 33)
        Me.txtProtocolo.Name = "txtProtocolo"
        Me.txtProtocolo.ReadOnly = True
        Me.txtProtocolo.Size = New System.Drawing.Size(120, 20)
        Me.Label2.Location = New System.Drawing.Point(8, 63)
        Me.Label2.Size = New System.Drawing.Size(70, 20)
        Me.Label2.Text = "Cód. UC:"
        Me.txtCodigoUC.Location = New System.Drawing.Point(80, 60)
        Me.txtCodigoUC.Name = "txtCodigoUC"
        Me.txtCodigoUC.Size = New System.Drawing.Size(120, 20)
        Me.btAdicionar.Location = New System.Drawing.Point(206, 58)
        Me.btAdicionar.Name = "btAdicionar"
        Me.btAdicionar.Size = New System.Drawing.Size(80, 24)
        Me.btAdicionar.Text = "Adicionar"
        Me.btRemover.Location = New System.Drawing.Point(292, 58)
        Me.btRemover.Name = "btRemover"
        Me.btRemover.Size = New System.Drawing.Size(80, 24)
        Me.btRemover.Text = "Remover"
        '
        'lvUcs
        '
        Me.lvUcs.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3})
        Me.lvUcs.FullRowSelect = True
        Me.lvUcs.Location = New System.Drawing.Point(8, 88)
        Me.lvUcs.Name = "lvUcs"
        Me.lvUcs.Size = New System.Drawing.Size(560, 260)
        Me.lvUcs.View = System.Windows.Forms.View.Details
        Me.ColumnHeader1.Text = "UC"
        Me.ColumnHeader2.Text = "Nome"
        Me.ColumnHeader2.Width = 200
        Me.ColumnHeader3.Text = "Endereço"
        Me.ColumnHeader3.Width = 280
        Me.lblTotal.Location = New System.Drawing.Point(8, 352)
        Me.lblTotal.Name = "lblTotal"
        Me.lblTotal.Size = New System.Drawing.Size(300, 20)
        '
        'frmOrdemServico_Manobra
        '
        Me.ClientSize = New System.Drawing.Size(576, 376)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblTotal, Me.lvUcs, Me.btRemover, Me.btAdicionar, Me.txtCodigoUC, Me.Label2, Me.txtProtocolo, Me.Label1, Me.tsMenuSuperior})
        Me.Name = "frmOrdemServico_Manobra"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Manobra - UCs Atingidas"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents tsMenuSuperior As System.Windows.Forms.ToolStrip
    Friend WithEvents btSalvar As System.Windows.Forms.ToolStripButton
    Friend WithEvents btFechar As System.Windows.Forms.ToolStripButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtProtocolo As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtCodigoUC As System.Windows.Forms.TextBox
    Friend WithEvents btAdicionar As System.Windows.Forms.Button
    Friend WithEvents btRemover As System.Windows.Forms.Button
    Friend WithEvents lvUcs As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents lblTotal As System.Windows.Forms.Label
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmImportaMedidores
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
        Me.txtArquivo = New System.Windows.Forms.TextBox()
        Me.btProcurar = New System.Windows.Forms.Button()
        Me.btImportar = New System.Windows.Forms.Button()
        Me.btFechar = New System.Windows.Forms.Button()
        Me.dlgArquivo = New System.Windows.Forms.OpenFileDialog()
        Me.SuspendLayout()
        '
        'lblArquivo
        '
        Me.lblArquivo.AutoSize = True
        Me.lblArquivo.Location = New System.Drawing.Point(12, 15)
        Me.lblArquivo.Name = "lblArquivo"
        Me.lblArquivo.Text = "Planilha:"
        '
        'txtArquivo
        '
        Me.txtArquivo.Location = New System.Drawing.Point(70, 12)
        Me.txtArquivo.Name = "txtArquivo"
        Me.txtArquivo.Size = New System.Drawing.Size(300, 20)
        '
        'btProcurar
        '
        Me.btProcurar.Location = New System.Drawing.Point(376, 10)
        Me.btProcurar.Name = "btProcurar"
        Me.btProcurar.Size = New System.Drawing.Size(30, 23)
        Me.btProcurar.Text = "..."
        '
        'btImportar
        '
        Me.btImportar.Location = New System.Drawing.Point(250, 44)
        Me.btImportar.Name = "btImportar"
        Me.btImportar.Size = New System.Drawing.Size(75, 23)
        Me.btImportar.Text = "Importar"
        '
        'btFechar
        '
        Me.btFechar.Location = New System.Drawing.Point(331, 44)
        Me.btFechar.Name = "btFechar"
        Me.btFechar.Size = New System.Drawing.Size(75, 23)
        Me.btFechar.Text = "Fechar"
        '
        'dlgArquivo
        '
        Me.dlgArquivo.Filter = "Planilhas do Excel (*.xls)|*.xls"
        '
        'frmImportaMedidores
        '
        Me.ClientSize = New System.Drawing.Size(418, 79)
        Me.Controls.Add(Me.lblArquivo)
        Me.Controls.Add(Me.txtArquivo)
        Me.Controls.Add(Me.btProcurar)
        Me.Controls.Add(Me.btImportar)
        Me.Controls.Add(Me.btFechar)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "frmImportaMedidores"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Importar Planilha de Medidores"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblArquivo As System.Windows.Forms.Label
    Friend WithEvents txtArquivo As System.Windows.Forms.TextBox
    Friend WithEvents btProcurar As System.Windows.Forms.Button
    Friend WithEvents btImportar As System.Windows.Forms.Button
    Friend WithEvents btFechar As System.Windows.Forms.Button
    Friend WithEvents dlgArquivo As System.Windows.Forms.OpenFileDialog
End Class

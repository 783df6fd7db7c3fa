<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGeraIndGer_SAC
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
        Me.lblArquivo = New System.Windows.Forms.Label()
        Me.txtArquivo = New System.Windows.Forms.TextBox()
        Me.btArquivo = New System.Windows.Forms.Button()
        Me.btImportar = New System.Windows.Forms.Button()
        Me.btFechar = New System.Windows.Forms.Button()
        Me.lblReferencia = New System.Windows.Forms.Label()
        Me.dgvIndicadores = New System.Windows.Forms.DataGridView()
        Me.colMunicipio = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colTipologia = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colFormaContato = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colRecebidas = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colProcedentes = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colImprocedentes = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colPrazoProcedentes = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colPrazoImprocedentes = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.lblTotal = New System.Windows.Forms.Label()
        Me.ofdArquivo = New System.Windows.Forms.OpenFileDialog()
        CType(Me.dgvIndicadores, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblArquivo
        '
        Me.lblArquivo.AutoSize = True
        Me.lblArquivo.Location = New System.Drawing.Point(12, 15)
        Me.lblArquivo.Name = "lblArquivo"
        Me.lblArquivo.Text = "Arquivo XML:"
        '
        'txtArquivo
        '
        Me.txtArquivo.Location = New System.Drawing.Point(90, 12)
        Me.txtArquivo.Name = "txtArquivo"
        Me.txtArquivo.Size = New System.Drawing.Size(440, 20)
        Me.txtArquivo.TabIndex = 0
        '
        'btArquivo
        '
        Me.btArquivo.Location = New System.Drawing.Point(536, 10)
        Me.btArquivo.Name = "btArquivo"
        Me.btArquivo.Size = New System.Drawing.Size(30, 23)
        Me.btArquivo.TabIndex = 1
        Me.btArquivo.Text = "..."
        '
        'btImportar
        '
        Me.btImportar.Location = New System.Drawing.Point(572, 10)
        Me.btImportar.Name = "btImportar"
        Me.btImportar.Size = New System.Drawing.Size(75, 23)
        Me.btImportar.TabIndex = 2
        Me.btImportar.Text = "Importar"
        '
        'btFechar
        '
        Me.btFechar.Location = New System.Drawing.Point(653, 10)
        Me.btFechar.Name = "btFechar"
        Me.btFechar.Size = New System.Drawing.Size(75, 23)
        Me.btFechar.TabIndex = 3
        Me.btFechar.Text = "Fechar"
        '
        'lblReferencia
        '
        Me.lblReferencia.AutoSize = True
        Me.lblReferencia.Location = New System.Drawing.Point(12, 42)
        Me.lblReferencia.Name = "lblReferencia"
        '
        'dgvIndicadores
        '
        Me.dgvIndicadores.AllowUserToAddRows = False
        Me.dgvIndicadores.AllowUserToDeleteRows = False
        Me.dgvIndicadores.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colMunicipio, Me.colTipologia, Me.colFormaContato, Me.colRecebidas, Me.colProcedentes, Me.colImprocedentes, Me.colPrazoProcedentes, Me.colPrazoImprocedentes})
        Me.dgvIndicadores.Location = New System.Drawing.Point(12, 62)
        Me.dgvIndicadores.Name = "dgvIndicadores"
        Me.dgvIndicadores.ReadOnly = True
        Me.dgvIndicadores.Size = New System.Drawing.Size(716, 300)
        Me.dgvIndicadores.TabIndex = 4
        '
        'colMunicipio
        '
        Me.colMunicipio.HeaderText = "Município"
        Me.colMunicipio.Name = "colMunicipio"
        '
        'colTipologia
        '
        Me.colTipologia.HeaderText = "Tipologia"
        Me.colTipologia.Name = "colTipologia"
        '
        'colFormaContato
        '
        Me.colFormaContato.HeaderText = "Forma Contato"
        Me.colFormaContato.Name = "colFormaContato"
        '
        'colRecebidas
        '
        Me.colRecebidas.HeaderText = "Recebidas"
        Me.colRecebidas.Name = "colRecebidas"
        '
        'colProcedentes
        '
        Me.colProcedentes.HeaderText = "Procedentes"
        Me.colProcedentes.Name = "colProcedentes"
        '
        'colImprocedentes
        '
        Me.colImprocedentes.HeaderText = "Improcedentes"
        Me.colImprocedentes.Name = "colImprocedentes"
        '
        'colPrazoProcedentes
        '
        Me.colPrazoProcedentes.HeaderText = "Prazo Proc."
        Me.colPrazoProcedentes.Name = "colPrazoProcedentes"
        '
        'colPrazoImprocedentes
        '
        Me.colPrazoImprocedentes.HeaderText = "Prazo Improc."
        Me.colPrazoImprocedentes.Name = "colPrazoImprocedentes"
        '
        'lblTotal
        '
        Me.lblTotal.AutoSize = True
        Me.lblTotal.Location = New System.Drawing.Point(12, 370)
        Me.lblTotal.Name = "lblTotal"
        '
        'ofdArquivo
        '
        Me.ofdArquivo.Filter = "xml files (*.xml)|*.xml"
        '
        'frmGeraIndGer_SAC
        '
        Me.ClientSize = New System.Drawing.Size(740, 392)
        Me.Controls.Add(Me.lblArquivo)
        Me.Controls.Add(Me.txtArquivo)
        Me.Controls.Add(Me.btArquivo)
        Me.Controls.Add(Me.btImportar)
        Me.Controls.Add(Me.btFechar)
        Me.Controls.Add(Me.lblReferencia)
        Me.Controls.Add(Me.dgvIndicadores)
        Me.Controls.Add(Me.lblTotal)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "frmGeraIndGer_SAC"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "IndGer/SAC"
        CType(Me.dgvIndicadores, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblArquivo As System.Windows.Forms.Label
    Friend WithEvents txtArquivo As System.Windows.Forms.TextBox
    Friend WithEvents btArquivo As System.Windows.Forms.Button
    Friend WithEvents btImportar As System.Windows.Forms.Button
    Friend WithEvents btFechar As System.Windows.Forms.Button
    Friend WithEvents lblReferencia As System.Windows.Forms.Label
    Friend WithEvents dgvIndicadores As System.Windows.Forms.DataGridView
    Friend WithEvents colMunicipio As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colTipologia As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colFormaContato As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colRecebidas As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colProcedentes As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colImprocedentes As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colPrazoProcedentes As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colPrazoImprocedentes As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents lblTotal As System.Windows.Forms.Label
    Friend WithEvents ofdArquivo As System.Windows.Forms.OpenFileDialog
End Class

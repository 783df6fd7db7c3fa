<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmConsumidorDePara
    Inherits System.Windows.Forms.Form

    'Descartar substituições de formulário para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()>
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

    'OBSERVAÇÃO: o procedimento a seguir é exigido pelo Windows Form Designer
    'Modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.dgvHomonimos = New System.Windows.Forms.DataGridView()
        Me.lblConsumidorPara = New System.Windows.Forms.Label()
        Me.lblConsumidorDe = New System.Windows.Forms.Label()
        Me.txtConsumidorPara = New System.Windows.Forms.TextBox()
        Me.txtConsumidorDe = New System.Windows.Forms.TextBox()
        Me.btnConsumidorDePara = New System.Windows.Forms.Button()
        Me.dgvTabelasDe = New System.Windows.Forms.DataGridView()
        Me.dgvTabelasPara = New System.Windows.Forms.DataGridView()
        Me.dgvFatWinDe = New System.Windows.Forms.DataGridView()
        Me.dgvFatWinPara = New System.Windows.Forms.DataGridView()
        Me.btnRecarregaHomonimos = New System.Windows.Forms.Button()
        Me.txtConsRegDe = New System.Windows.Forms.TextBox()
        Me.txtConsRegPara = New System.Windows.Forms.TextBox()
        Me.fbdAux = New System.Windows.Forms.FolderBrowserDialog()
        Me.btnExporta = New System.Windows.Forms.Button()
        CType(Me.dgvHomonimos, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvTabelasDe, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvTabelasPara, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvFatWinDe, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvFatWinPara, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dgvHomonimos
        '
        Me.dgvHomonimos.AllowUserToAddRows = False
        Me.dgvHomonimos.AllowUserToDeleteRows = False
        Me.dgvHomonimos.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.dgvHomonimos.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvHomonimos.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.dgvHomonimos.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dgvHomonimos.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgvHomonimos.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        Me.dgvHomonimos.ColumnHeadersHeight = 26
        Me.dgvHomonimos.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgvHomonimos.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.dgvHomonimos.GridColor = System.Drawing.SystemColors.Window
        Me.dgvHomonimos.Location = New System.Drawing.Point(0, 364)
        Me.dgvHomonimos.Margin = New System.Windows.Forms.Padding(0)
        Me.dgvHomonimos.MultiSelect = False
        Me.dgvHomonimos.Name = "dgvHomonimos"
        Me.dgvHomonimos.ReadOnly = True
        Me.dgvHomonimos.RowHeadersWidth = 25
        Me.dgvHomonimos.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.dgvHomonimos.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvHomonimos.Size = New System.Drawing.Size(1154, 311)
        Me.dgvHomonimos.TabIndex = 7
        '
        'lblConsumidorPara
        '
        Me.lblConsumidorPara.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.lblConsumidorPara.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblConsumidorPara.Location = New System.Drawing.Point(621, 38)
        Me.lblConsumidorPara.Name = "lblConsumidorPara"
        Me.lblConsumidorPara.Size = New System.Drawing.Size(533, 116)
        Me.lblConsumidorPara.TabIndex = 4
        '
        'lblConsumidorDe
        '
        Me.lblConsumidorDe.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.lblConsumidorDe.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblConsumidorDe.Location = New System.Drawing.Point(0, 38)
        Me.lblConsumidorDe.Name = "lblConsumidorDe"
        Me.lblConsumidorDe.Size = New System.Drawing.Size(532, 116)
        Me.lblConsumidorDe.TabIndex = 3
        '
        'txtConsumidorPara
        '
        Me.txtConsumidorPara.Location = New System.Drawing.Point(849, 12)
        Me.txtConsumidorPara.Name = "txtConsumidorPara"
        Me.txtConsumidorPara.Size = New System.Drawing.Size(76, 23)
        Me.txtConsumidorPara.TabIndex = 1
        Me.txtConsumidorPara.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtConsumidorDe
        '
        Me.txtConsumidorDe.Location = New System.Drawing.Point(228, 12)
        Me.txtConsumidorDe.Name = "txtConsumidorDe"
        Me.txtConsumidorDe.Size = New System.Drawing.Size(76, 23)
        Me.txtConsumidorDe.TabIndex = 0
        Me.txtConsumidorDe.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'btnConsumidorDePara
        '
        Me.btnConsumidorDePara.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnConsumidorDePara.Location = New System.Drawing.Point(537, 157)
        Me.btnConsumidorDePara.Name = "btnConsumidorDePara"
        Me.btnConsumidorDePara.Size = New System.Drawing.Size(79, 57)
        Me.btnConsumidorDePara.TabIndex = 2
        Me.btnConsumidorDePara.Text = "Consumidor De Para"
        Me.btnConsumidorDePara.UseVisualStyleBackColor = True
        '
        'dgvTabelasDe
        '
        Me.dgvTabelasDe.AllowUserToAddRows = False
        Me.dgvTabelasDe.AllowUserToDeleteRows = False
        Me.dgvTabelasDe.AllowUserToResizeRows = False
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.dgvTabelasDe.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle4
        Me.dgvTabelasDe.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgvTabelasDe.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.dgvTabelasDe.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dgvTabelasDe.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgvTabelasDe.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        Me.dgvTabelasDe.ColumnHeadersHeight = 26
        Me.dgvTabelasDe.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgvTabelasDe.GridColor = System.Drawing.SystemColors.Window
        Me.dgvTabelasDe.Location = New System.Drawing.Point(0, 157)
        Me.dgvTabelasDe.Margin = New System.Windows.Forms.Padding(0)
        Me.dgvTabelasDe.MultiSelect = False
        Me.dgvTabelasDe.Name = "dgvTabelasDe"
        Me.dgvTabelasDe.ReadOnly = True
        Me.dgvTabelasDe.RowHeadersWidth = 25
        Me.dgvTabelasDe.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.dgvTabelasDe.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvTabelasDe.Size = New System.Drawing.Size(264, 201)
        Me.dgvTabelasDe.TabIndex = 5
        '
        'dgvTabelasPara
        '
        Me.dgvTabelasPara.AllowUserToAddRows = False
        Me.dgvTabelasPara.AllowUserToDeleteRows = False
        Me.dgvTabelasPara.AllowUserToResizeRows = False
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.dgvTabelasPara.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle2
        Me.dgvTabelasPara.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgvTabelasPara.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.dgvTabelasPara.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dgvTabelasPara.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgvTabelasPara.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        Me.dgvTabelasPara.ColumnHeadersHeight = 26
        Me.dgvTabelasPara.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgvTabelasPara.GridColor = System.Drawing.SystemColors.Window
        Me.dgvTabelasPara.Location = New System.Drawing.Point(621, 157)
        Me.dgvTabelasPara.Margin = New System.Windows.Forms.Padding(0)
        Me.dgvTabelasPara.MultiSelect = False
        Me.dgvTabelasPara.Name = "dgvTabelasPara"
        Me.dgvTabelasPara.ReadOnly = True
        Me.dgvTabelasPara.RowHeadersWidth = 25
        Me.dgvTabelasPara.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.dgvTabelasPara.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvTabelasPara.Size = New System.Drawing.Size(264, 201)
        Me.dgvTabelasPara.TabIndex = 6
        '
        'dgvFatWinDe
        '
        Me.dgvFatWinDe.AllowUserToAddRows = False
        Me.dgvFatWinDe.AllowUserToDeleteRows = False
        Me.dgvFatWinDe.AllowUserToResizeRows = False
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.dgvFatWinDe.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle3
        Me.dgvFatWinDe.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgvFatWinDe.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.dgvFatWinDe.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dgvFatWinDe.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgvFatWinDe.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        Me.dgvFatWinDe.ColumnHeadersHeight = 26
        Me.dgvFatWinDe.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgvFatWinDe.GridColor = System.Drawing.SystemColors.Window
        Me.dgvFatWinDe.Location = New System.Drawing.Point(268, 157)
        Me.dgvFatWinDe.Margin = New System.Windows.Forms.Padding(0)
        Me.dgvFatWinDe.MultiSelect = False
        Me.dgvFatWinDe.Name = "dgvFatWinDe"
        Me.dgvFatWinDe.ReadOnly = True
        Me.dgvFatWinDe.RowHeadersWidth = 25
        Me.dgvFatWinDe.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.dgvFatWinDe.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvFatWinDe.Size = New System.Drawing.Size(264, 201)
        Me.dgvFatWinDe.TabIndex = 8
        '
        'dgvFatWinPara
        '
        Me.dgvFatWinPara.AllowUserToAddRows = False
        Me.dgvFatWinPara.AllowUserToDeleteRows = False
        Me.dgvFatWinPara.AllowUserToResizeRows = False
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.dgvFatWinPara.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle5
        Me.dgvFatWinPara.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgvFatWinPara.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.dgvFatWinPara.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dgvFatWinPara.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgvFatWinPara.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        Me.dgvFatWinPara.ColumnHeadersHeight = 26
        Me.dgvFatWinPara.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgvFatWinPara.GridColor = System.Drawing.SystemColors.Window
        Me.dgvFatWinPara.Location = New System.Drawing.Point(890, 157)
        Me.dgvFatWinPara.Margin = New System.Windows.Forms.Padding(0)
        Me.dgvFatWinPara.MultiSelect = False
        Me.dgvFatWinPara.Name = "dgvFatWinPara"
        Me.dgvFatWinPara.ReadOnly = True
        Me.dgvFatWinPara.RowHeadersWidth = 25
        Me.dgvFatWinPara.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.dgvFatWinPara.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvFatWinPara.Size = New System.Drawing.Size(264, 201)
        Me.dgvFatWinPara.TabIndex = 9
        '
        'btnRecarregaHomonimos
        '
        Me.btnRecarregaHomonimos.Location = New System.Drawing.Point(537, 228)
        Me.btnRecarregaHomonimos.Name = "btnRecarregaHomonimos"
        Me.btnRecarregaHomonimos.Size = New System.Drawing.Size(79, 57)
        Me.btnRecarregaHomonimos.TabIndex = 10
        Me.btnRecarregaHomonimos.Text = "Recarrega"
        Me.btnRecarregaHomonimos.UseVisualStyleBackColor = True
        '
        'txtConsRegDe
        '
        Me.txtConsRegDe.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.txtConsRegDe.Enabled = False
        Me.txtConsRegDe.Location = New System.Drawing.Point(310, 12)
        Me.txtConsRegDe.Name = "txtConsRegDe"
        Me.txtConsRegDe.Size = New System.Drawing.Size(76, 23)
        Me.txtConsRegDe.TabIndex = 11
        Me.txtConsRegDe.TabStop = False
        Me.txtConsRegDe.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtConsRegPara
        '
        Me.txtConsRegPara.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.txtConsRegPara.Enabled = False
        Me.txtConsRegPara.Location = New System.Drawing.Point(931, 12)
        Me.txtConsRegPara.Name = "txtConsRegPara"
        Me.txtConsRegPara.Size = New System.Drawing.Size(76, 23)
        Me.txtConsRegPara.TabIndex = 12
        Me.txtConsRegPara.TabStop = False
        Me.txtConsRegPara.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'fbdAux
        '
        Me.fbdAux.Description = "Informe o caminho de exportação"
        '
        'btnExporta
        '
        Me.btnExporta.Location = New System.Drawing.Point(537, 291)
        Me.btnExporta.Name = "btnExporta"
        Me.btnExporta.Size = New System.Drawing.Size(79, 57)
        Me.btnExporta.TabIndex = 13
        Me.btnExporta.Text = "Exporta"
        Me.btnExporta.UseVisualStyleBackColor = True
        '
        'frmConsumidorDePara
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1154, 675)
        Me.Controls.Add(Me.btnExporta)
        Me.Controls.Add(Me.txtConsRegPara)
        Me.Controls.Add(Me.txtConsRegDe)
        Me.Controls.Add(Me.btnRecarregaHomonimos)
        Me.Controls.Add(Me.dgvFatWinPara)
        Me.Controls.Add(Me.dgvFatWinDe)
        Me.Controls.Add(Me.dgvTabelasPara)
        Me.Controls.Add(Me.dgvTabelasDe)
        Me.Controls.Add(Me.txtConsumidorPara)
        Me.Controls.Add(Me.txtConsumidorDe)
        Me.Controls.Add(Me.btnConsumidorDePara)
        Me.Controls.Add(Me.dgvHomonimos)
        Me.Controls.Add(Me.lblConsumidorPara)
        Me.Controls.Add(Me.lblConsumidorDe)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmConsumidorDePara"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmConsumidorDePara"
        CType(Me.dgvHomonimos, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvTabelasDe, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvTabelasPara, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvFatWinDe, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvFatWinPara, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents dgvHomonimos As DataGridView
    Friend WithEvents lblConsumidorPara As Label
    Friend WithEvents lblConsumidorDe As Label
    Friend WithEvents txtConsumidorPara As TextBox
    Friend WithEvents txtConsumidorDe As TextBox
    Friend WithEvents btnConsumidorDePara As Button
    Friend WithEvents dgvTabelasDe As DataGridView
    Friend WithEvents dgvTabelasPara As DataGridView
    Friend WithEvents dgvFatWinDe As DataGridView
    Friend WithEvents dgvFatWinPara As DataGridView
    Friend WithEvents btnRecarregaHomonimos As Button
    Friend WithEvents txtConsRegDe As TextBox
    Friend WithEvents txtConsRegPara As TextBox
    Friend WithEvents fbdAux As FolderBrowserDialog
    Friend WithEvents btnExporta As Button
End Class

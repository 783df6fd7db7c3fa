<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMMGD
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMMGD))
        Me.lblFiltro = New System.Windows.Forms.Label()
        Me.txtFiltro = New System.Windows.Forms.TextBox()
        Me.dgvDados = New System.Windows.Forms.DataGridView()
        Me.panelHeader = New System.Windows.Forms.FlowLayoutPanel()
        Me.pbxHeader = New System.Windows.Forms.PictureBox()
        Me.lblHeader = New System.Windows.Forms.Label()
        Me.cmbFiltro = New System.Windows.Forms.ComboBox()
        Me.panelGrid = New System.Windows.Forms.Panel()
        Me.panelText = New System.Windows.Forms.Panel()
        Me.btnNovo = New System.Windows.Forms.Button()
        CType(Me.dgvDados, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panelHeader.SuspendLayout()
        CType(Me.pbxHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panelGrid.SuspendLayout()
        Me.panelText.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblFiltro
        '
        Me.lblFiltro.AutoSize = True
        Me.lblFiltro.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFiltro.Location = New System.Drawing.Point(12, 73)
        Me.lblFiltro.Name = "lblFiltro"
        Me.lblFiltro.Size = New System.Drawing.Size(46, 20)
        Me.lblFiltro.TabIndex = 16
        Me.lblFiltro.Text = "Filtro:"
        '
        'txtFiltro
        '
        Me.txtFiltro.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtFiltro.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtFiltro.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtFiltro.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFiltro.Location = New System.Drawing.Point(3, 3)
        Me.txtFiltro.Margin = New System.Windows.Forms.Padding(0)
        Me.txtFiltro.Name = "txtFiltro"
        Me.txtFiltro.Size = New System.Drawing.Size(299, 18)
        Me.txtFiltro.TabIndex = 18
        '
        'dgvDados
        '
        Me.dgvDados.BackgroundColor = System.Drawing.Color.White
        Me.dgvDados.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvDados.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvDados.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvDados.GridColor = System.Drawing.SystemColors.Control
        Me.dgvDados.Location = New System.Drawing.Point(1, 1)
        Me.dgvDados.Margin = New System.Windows.Forms.Padding(0)
        Me.dgvDados.Name = "dgvDados"
        Me.dgvDados.Size = New System.Drawing.Size(478, 403)
        Me.dgvDados.TabIndex = 19
        '
        'panelHeader
        '
        Me.panelHeader.BackgroundImage = My.Resources.Resources.back_ground
        Me.panelHeader.Controls.Add(Me.pbxHeader)
        Me.panelHeader.Controls.Add(Me.lblHeader)
        Me.panelHeader.Dock = System.Windows.Forms.DockStyle.Top
        Me.panelHeader.Location = New System.Drawing.Point(0, 0)
        Me.panelHeader.MaximumSize = New System.Drawing.Size(0, 57)
        Me.panelHeader.MinimumSize = New System.Drawing.Size(391, 57)
        Me.panelHeader.Name = "panelHeader"
        Me.panelHeader.Size = New System.Drawing.Size(504, 57)
        Me.panelHeader.TabIndex = 15
        '
        'pbxHeader
        '
        Me.pbxHeader.BackColor = System.Drawing.Color.Transparent
        Me.pbxHeader.ErrorImage = My.Resources.Resources.cartao32x32
        Me.pbxHeader.Image = My.Resources.Resources.placa_solar
        Me.pbxHeader.Location = New System.Drawing.Point(3, 3)
        Me.pbxHeader.MaximumSize = New System.Drawing.Size(54, 54)
        Me.pbxHeader.MinimumSize = New System.Drawing.Size(40, 40)
        Me.pbxHeader.Name = "pbxHeader"
        Me.pbxHeader.Size = New System.Drawing.Size(54, 54)
        Me.pbxHeader.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pbxHeader.TabIndex = 1
        Me.pbxHeader.TabStop = False
        '
        'lblHeader
        '
        Me.lblHeader.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblHeader.AutoSize = True
        Me.lblHeader.BackColor = System.Drawing.Color.Transparent
        Me.lblHeader.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHeader.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblHeader.Location = New System.Drawing.Point(63, 17)
        Me.lblHeader.Name = "lblHeader"
        Me.lblHeader.Size = New System.Drawing.Size(433, 25)
        Me.lblHeader.TabIndex = 0
        Me.lblHeader.Text = "Controle de Mini e Microgeração Distribuída"
        Me.lblHeader.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmbFiltro
        '
        Me.cmbFiltro.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFiltro.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbFiltro.FormattingEnabled = True
        Me.cmbFiltro.Location = New System.Drawing.Point(12, 96)
        Me.cmbFiltro.Name = "cmbFiltro"
        Me.cmbFiltro.Size = New System.Drawing.Size(124, 25)
        Me.cmbFiltro.TabIndex = 17
        '
        'panelGrid
        '
        Me.panelGrid.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.panelGrid.BackColor = System.Drawing.Color.Transparent
        Me.panelGrid.Controls.Add(Me.dgvDados)
        Me.panelGrid.Location = New System.Drawing.Point(12, 139)
        Me.panelGrid.Margin = New System.Windows.Forms.Padding(3, 15, 3, 15)
        Me.panelGrid.Name = "panelGrid"
        Me.panelGrid.Padding = New System.Windows.Forms.Padding(1)
        Me.panelGrid.Size = New System.Drawing.Size(480, 405)
        Me.panelGrid.TabIndex = 21
        '
        'panelText
        '
        Me.panelText.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.panelText.BackColor = System.Drawing.Color.Transparent
        Me.panelText.Controls.Add(Me.txtFiltro)
        Me.panelText.Location = New System.Drawing.Point(142, 96)
        Me.panelText.Name = "panelText"
        Me.panelText.Padding = New System.Windows.Forms.Padding(3)
        Me.panelText.Size = New System.Drawing.Size(305, 25)
        Me.panelText.TabIndex = 22
        '
        'btnNovo
        '
        Me.btnNovo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnNovo.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(171, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(179, Byte), Integer))
        Me.btnNovo.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNovo.Image = My.Resources.Resources.add1
        Me.btnNovo.Location = New System.Drawing.Point(453, 93)
        Me.btnNovo.Name = "btnNovo"
        Me.btnNovo.Padding = New System.Windows.Forms.Padding(7, 0, 7, 0)
        Me.btnNovo.Size = New System.Drawing.Size(39, 28)
        Me.btnNovo.TabIndex = 23
        Me.btnNovo.UseVisualStyleBackColor = True
        '
        'frmMMGD
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(504, 568)
        Me.Controls.Add(Me.btnNovo)
        Me.Controls.Add(Me.panelText)
        Me.Controls.Add(Me.panelGrid)
        Me.Controls.Add(Me.cmbFiltro)
        Me.Controls.Add(Me.lblFiltro)
        Me.Controls.Add(Me.panelHeader)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmMMGD"
        Me.Text = "Mini e Microgeração Distribuída"
        CType(Me.dgvDados, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panelHeader.ResumeLayout(False)
        Me.panelHeader.PerformLayout()
        CType(Me.pbxHeader, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panelGrid.ResumeLayout(False)
        Me.panelText.ResumeLayout(False)
        Me.panelText.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents panelHeader As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents pbxHeader As System.Windows.Forms.PictureBox
    Friend WithEvents lblHeader As System.Windows.Forms.Label
    Friend WithEvents lblFiltro As System.Windows.Forms.Label
    Friend WithEvents txtFiltro As System.Windows.Forms.TextBox
    Friend WithEvents dgvDados As System.Windows.Forms.DataGridView
    Friend WithEvents cmbFiltro As System.Windows.Forms.ComboBox
    Friend WithEvents panelGrid As System.Windows.Forms.Panel
    Friend WithEvents panelText As System.Windows.Forms.Panel
    Friend WithEvents btnNovo As System.Windows.Forms.Button
End Class

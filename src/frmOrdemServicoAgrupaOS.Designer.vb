<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmOrdemServicoAgrupaOS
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

    'OBSERVAÇÃO: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
    Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmOrdemServicoAgrupaOS))
    Me.panelHeader = New System.Windows.Forms.FlowLayoutPanel()
    Me.pbxHeader = New System.Windows.Forms.PictureBox()
    Me.lblHeader = New System.Windows.Forms.Label()
    Me.tlpDetalhes = New System.Windows.Forms.TableLayoutPanel()
    Me.txtProtocoloSub = New System.Windows.Forms.TextBox()
    Me.txtProtocolo = New System.Windows.Forms.TextBox()
    Me.lblCodigoParcelamento = New System.Windows.Forms.Label()
    Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
    Me.GroupBox2 = New System.Windows.Forms.GroupBox()
    Me.dgvAgrupadas = New System.Windows.Forms.DataGridView()
    Me.panelHeader.SuspendLayout()
    CType(Me.pbxHeader, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.tlpDetalhes.SuspendLayout()
    Me.TableLayoutPanel1.SuspendLayout()
    Me.GroupBox2.SuspendLayout()
    CType(Me.dgvAgrupadas, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SuspendLayout()
    '
    'panelHeader
    '
    Me.panelHeader.BackgroundImage = My.Resources.Resources.back_ground
    Me.panelHeader.Controls.Add(Me.pbxHeader)
    Me.panelHeader.Controls.Add(Me.lblHeader)
    Me.panelHeader.Dock = System.Windows.Forms.DockStyle.Top
    Me.panelHeader.Location = New System.Drawing.Point(0, 0)
    Me.panelHeader.MinimumSize = New System.Drawing.Size(391, 57)
    Me.panelHeader.Name = "panelHeader"
    Me.panelHeader.Size = New System.Drawing.Size(538, 57)
    Me.panelHeader.TabIndex = 15
    '
    'pbxHeader
    '
    Me.pbxHeader.BackColor = System.Drawing.Color.Transparent
    Me.pbxHeader.ErrorImage = My.Resources.Resources.attachment
    Me.pbxHeader.Image = My.Resources.Resources.attachment
    Me.pbxHeader.Location = New System.Drawing.Point(3, 3)
    Me.pbxHeader.MaximumSize = New System.Drawing.Size(50, 50)
    Me.pbxHeader.MinimumSize = New System.Drawing.Size(50, 50)
    Me.pbxHeader.Name = "pbxHeader"
    Me.pbxHeader.Size = New System.Drawing.Size(50, 50)
    Me.pbxHeader.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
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
    Me.lblHeader.Location = New System.Drawing.Point(59, 15)
    Me.lblHeader.Name = "lblHeader"
    Me.lblHeader.Size = New System.Drawing.Size(194, 25)
    Me.lblHeader.TabIndex = 0
    Me.lblHeader.Text = "Ordens Agrupadas"
    Me.lblHeader.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'tlpDetalhes
    '
    Me.tlpDetalhes.AutoSize = True
    Me.tlpDetalhes.ColumnCount = 3
    Me.tlpDetalhes.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
    Me.tlpDetalhes.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
    Me.tlpDetalhes.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
    Me.tlpDetalhes.Controls.Add(Me.txtProtocoloSub, 2, 0)
    Me.tlpDetalhes.Controls.Add(Me.txtProtocolo, 1, 0)
    Me.tlpDetalhes.Controls.Add(Me.lblCodigoParcelamento, 0, 0)
    Me.tlpDetalhes.Dock = System.Windows.Forms.DockStyle.Top
    Me.tlpDetalhes.Location = New System.Drawing.Point(0, 57)
    Me.tlpDetalhes.Name = "tlpDetalhes"
    Me.tlpDetalhes.RowCount = 1
    Me.tlpDetalhes.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
    Me.tlpDetalhes.Size = New System.Drawing.Size(538, 29)
    Me.tlpDetalhes.TabIndex = 20
    '
    'txtProtocoloSub
    '
    Me.txtProtocoloSub.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.txtProtocoloSub.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
    Me.txtProtocoloSub.Enabled = False
    Me.txtProtocoloSub.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txtProtocoloSub.Location = New System.Drawing.Point(491, 3)
    Me.txtProtocoloSub.Name = "txtProtocoloSub"
    Me.txtProtocoloSub.ReadOnly = True
    Me.txtProtocoloSub.Size = New System.Drawing.Size(44, 23)
    Me.txtProtocoloSub.TabIndex = 2
    '
    'txtProtocolo
    '
    Me.txtProtocolo.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.txtProtocolo.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
    Me.txtProtocolo.Enabled = False
    Me.txtProtocolo.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txtProtocolo.Location = New System.Drawing.Point(113, 3)
    Me.txtProtocolo.Name = "txtProtocolo"
    Me.txtProtocolo.ReadOnly = True
    Me.txtProtocolo.Size = New System.Drawing.Size(372, 23)
    Me.txtProtocolo.TabIndex = 1
    '
    'lblCodigoParcelamento
    '
    Me.lblCodigoParcelamento.Anchor = System.Windows.Forms.AnchorStyles.None
    Me.lblCodigoParcelamento.AutoSize = True
    Me.lblCodigoParcelamento.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblCodigoParcelamento.Location = New System.Drawing.Point(3, 6)
    Me.lblCodigoParcelamento.Name = "lblCodigoParcelamento"
    Me.lblCodigoParcelamento.Size = New System.Drawing.Size(104, 17)
    Me.lblCodigoParcelamento.TabIndex = 0
    Me.lblCodigoParcelamento.Text = "Protocolo Mãe: "
    '
    'TableLayoutPanel1
    '
    Me.TableLayoutPanel1.ColumnCount = 1
    Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
    Me.TableLayoutPanel1.Controls.Add(Me.GroupBox2, 0, 0)
    Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
    Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 86)
    Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
    Me.TableLayoutPanel1.RowCount = 1
    Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
    Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
    Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
    Me.TableLayoutPanel1.Size = New System.Drawing.Size(538, 345)
    Me.TableLayoutPanel1.TabIndex = 21
    '
    'GroupBox2
    '
    Me.GroupBox2.Controls.Add(Me.dgvAgrupadas)
    Me.GroupBox2.Dock = System.Windows.Forms.DockStyle.Fill
    Me.GroupBox2.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold)
    Me.GroupBox2.Location = New System.Drawing.Point(3, 3)
    Me.GroupBox2.Name = "GroupBox2"
    Me.GroupBox2.Size = New System.Drawing.Size(532, 339)
    Me.GroupBox2.TabIndex = 1
    Me.GroupBox2.TabStop = False
    Me.GroupBox2.Text = "Ordens de Serviço Agrupadas"
    '
    'dgvAgrupadas
    '
    Me.dgvAgrupadas.AllowUserToAddRows = False
    Me.dgvAgrupadas.AllowUserToDeleteRows = False
    Me.dgvAgrupadas.AllowUserToOrderColumns = True
    Me.dgvAgrupadas.AllowUserToResizeRows = False
    DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.ButtonFace
    Me.dgvAgrupadas.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
    Me.dgvAgrupadas.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.DisplayedCells
    Me.dgvAgrupadas.BackgroundColor = System.Drawing.SystemColors.Window
    Me.dgvAgrupadas.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
    Me.dgvAgrupadas.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
    Me.dgvAgrupadas.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
    Me.dgvAgrupadas.Dock = System.Windows.Forms.DockStyle.Fill
    Me.dgvAgrupadas.GridColor = System.Drawing.SystemColors.Window
    Me.dgvAgrupadas.Location = New System.Drawing.Point(3, 21)
    Me.dgvAgrupadas.MultiSelect = False
    Me.dgvAgrupadas.Name = "dgvAgrupadas"
    Me.dgvAgrupadas.ReadOnly = True
    Me.dgvAgrupadas.RowHeadersVisible = False
    Me.dgvAgrupadas.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
    Me.dgvAgrupadas.ShowCellToolTips = False
    Me.dgvAgrupadas.Size = New System.Drawing.Size(526, 315)
    Me.dgvAgrupadas.TabIndex = 1
    '
    'frmOrdemServicoAgrupaOS
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.ClientSize = New System.Drawing.Size(538, 431)
    Me.Controls.Add(Me.TableLayoutPanel1)
    Me.Controls.Add(Me.tlpDetalhes)
    Me.Controls.Add(Me.panelHeader)
    Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
    Me.MaximizeBox = False
    Me.MinimizeBox = False
    Me.Name = "frmOrdemServicoAgrupaOS"
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
    Me.Text = "Agrupar Ordens de Serviço"
    Me.panelHeader.ResumeLayout(False)
    Me.panelHeader.PerformLayout()
    CType(Me.pbxHeader, System.ComponentModel.ISupportInitialize).EndInit()
    Me.tlpDetalhes.ResumeLayout(False)
    Me.tlpDetalhes.PerformLayout()
    Me.TableLayoutPanel1.ResumeLayout(False)
    Me.GroupBox2.ResumeLayout(False)
    CType(Me.dgvAgrupadas, System.ComponentModel.ISupportInitialize).EndInit()
    Me.ResumeLayout(False)
    Me.PerformLayout()

  End Sub
  Friend WithEvents panelHeader As System.Windows.Forms.FlowLayoutPanel
  Friend WithEvents pbxHeader As System.Windows.Forms.PictureBox
  Friend WithEvents lblHeader As System.Windows.Forms.Label
    Friend WithEvents tlpDetalhes As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents txtProtocolo As System.Windows.Forms.TextBox
    Friend WithEvents lblCodigoParcelamento As System.Windows.Forms.Label
  Friend WithEvents txtProtocoloSub As System.Windows.Forms.TextBox
  Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
  Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
  Private WithEvents dgvAgrupadas As System.Windows.Forms.DataGridView
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmParticipacaoFinanceiraConsumidor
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.tsMenuPrincipal = New System.Windows.Forms.ToolStrip()
        Me.btNovo = New System.Windows.Forms.ToolStripButton()
        Me.btSalvar = New System.Windows.Forms.ToolStripButton()
        Me.btExcluir = New System.Windows.Forms.ToolStripButton()
        Me.btFechar = New System.Windows.Forms.ToolStripButton()
        Me.gbParticipacao = New System.Windows.Forms.GroupBox()
        Me.txtCodigo = New System.Windows.Forms.TextBox()
        Me.btPesquisarConsumidor = New System.Windows.Forms.Button()
        Me.dgvParticipacoes = New System.Windows.Forms.DataGridView()
        Me.txtNumProtocolo = New System.Windows.Forms.TextBox()
        Me.txtNumOrcamento = New System.Windows.Forms.TextBox()
        Me.txtNumProjeto = New System.Windows.Forms.TextBox()
        Me.txtIdConsumidor = New System.Windows.Forms.TextBox()
        Me.txtNomeConsumidor = New System.Windows.Forms.TextBox()
        Me.txtDescricao = New System.Windows.Forms.TextBox()
        Me.txtValorOrcado = New System.Windows.Forms.TextBox()
        Me.txtValorParticipacao = New System.Windows.Forms.TextBox()
        Me.lblNumProtocolo = New System.Windows.Forms.Label()
        Me.lblNumOrcamento = New System.Windows.Forms.Label()
        Me.lblNumProjeto = New System.Windows.Forms.Label()
        Me.lblIdConsumidor = New System.Windows.Forms.Label()
        Me.lblDescricao = New System.Windows.Forms.Label()
        Me.lblValorOrcado = New System.Windows.Forms.Label()
        Me.lblValorParticipacao = New System.Windows.Forms.Label()
        Me.tsMenuPrincipal.SuspendLayout()
        Me.gbParticipacao.SuspendLayout()
        CType(Me.dgvParticipacoes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tsMenuPrincipal
        '
        Me.tsMenuPrincipal.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btNovo, Me.btSalvar, Me.btExcluir, Me.btFechar})
        Me.tsMenuPrincipal.Location = New System.Drawing.Point(0, 0)
        Me.tsMenuPrincipal.Name = "tsMenuPrincipal"
        Me.tsMenuPrincipal.Size = New System.Drawing.Size(784, 25)
        '
        'btNovo
        '
        Me.btNovo.Name = "btNovo"
        Me.btNovo.Text = "&Novo"
        '
        'btSalvar
        '
        Me.btSalvar.Name = "btSalvar"
        Me.btSalvar.Text = "&Gravar"
        '
        'btExcluir
        '
        Me.btExcluir.Name = "btExcluir"
        Me.btExcluir.Text = "&Excluir"
        '
        'btFechar
        '
        Me.btFechar.Name = "btFechar"
        Me.btFechar.Text = "&Fechar"
        '
        'gbParticipacao
        '
        Me.gbParticipacao.Controls.Add(Me.txtNumProtocolo)
        Me.gbParticipacao.Controls.Add(Me.txtNumOrcamento)
        Me.gbParticipacao.Controls.Add(Me.txtNumProjeto)
        Me.gbParticipacao.Controls.Add(Me.txtIdConsumidor)
        Me.gbParticipacao.Controls.Add(Me.txtNomeConsumidor)
        Me.gbParticipacao.Controls.Add(Me.txtDescricao)
        Me.gbParticipacao.Controls.Add(Me.txtValorOrcado)
        Me.gbParticipacao.Controls.Add(Me.txtValorParticipacao)
        Me.gbParticipacao.Controls.Add(Me.lblNumProtocolo)
        Me.gbParticipacao.Controls.Add(Me.lblNumOrcamento)
        Me.gbParticipacao.Controls.Add(Me.lblNumProjeto)
        Me.gbParticipacao.Controls.Add(Me.lblIdConsumidor)
        Me.gbParticipacao.Controls.Add(Me.lblDescricao)
        Me.gbParticipacao.Controls.Add(Me.lblValorOrcado)
        Me.gbParticipacao.Controls.Add(Me.lblValorParticipacao)
        Me.gbParticipacao.Controls.Add(Me.btPesquisarConsumidor)
        Me.gbParticipacao.Controls.Add(Me.txtCodigo)
        Me.gbParticipacao.Location = New System.Drawing.Point(12, 32)
        Me.gbParticipacao.Name = "gbParticipacao"
        Me.gbParticipacao.Size = New System.Drawing.Size(760, 140)
        Me.gbParticipacao.Text = "Participação Financeira"
        '
        'txtNumProtocolo
        '
        Me.txtNumProtocolo.Location = New System.Drawing.Point(140, 20)
        Me.txtNumProtocolo.Name = "txtNumProtocolo"
        Me.txtNumProtocolo.Size = New System.Drawing.Size(120, 23)
        Me.txtNumProtocolo.TabIndex = 1
        '
        'txtNumOrcamento
        '
        Me.txtNumOrcamento.Location = New System.Drawing.Point(400, 20)
        Me.txtNumOrcamento.Name = "txtNumOrcamento"
        Me.txtNumOrcamento.Size = New System.Drawing.Size(120, 23)
        Me.txtNumOrcamento.TabIndex = 2
        '
        'txtNumProjeto
        '
        Me.txtNumProjeto.Location = New System.Drawing.Point(630, 20)
        Me.txtNumProjeto.Name = "txtNumProjeto"
        Me.txtNumProjeto.Size = New System.Drawing.Size(120, 23)
        Me.txtNumProjeto.TabIndex = 3
        '
        'txtIdConsumidor
        '
        Me.txtIdConsumidor.Location = New System.Drawing.Point(140, 50)
        Me.txtIdConsumidor.Name = "txtIdConsumidor"
        Me.txtIdConsumidor.Size = New System.Drawing.Size(80, 23)
        Me.txtIdConsumidor.TabIndex = 4
        Me.txtIdConsumidor.ReadOnly = True
        '
        'txtNomeConsumidor
        '
        Me.txtNomeConsumidor.Location = New System.Drawing.Point(260, 50)
        Me.txtNomeConsumidor.Name = "txtNomeConsumidor"
        Me.txtNomeConsumidor.Size = New System.Drawing.Size(490, 23)
        Me.txtNomeConsumidor.TabIndex = 5
        Me.txtNomeConsumidor.ReadOnly = True
        '
        'txtDescricao
        '
        Me.txtDescricao.Location = New System.Drawing.Point(140, 80)
        Me.txtDescricao.Name = "txtDescricao"
        Me.txtDescricao.Size = New System.Drawing.Size(610, 23)
        Me.txtDescricao.TabIndex = 6
        '
        'txtValorOrcado
        '
        Me.txtValorOrcado.Location = New System.Drawing.Point(140, 110)
        Me.txtValorOrcado.Name = "txtValorOrcado"
        Me.txtValorOrcado.Size = New System.Drawing.Size(120, 23)
        Me.txtValorOrcado.TabIndex = 7
        '
        'txtValorParticipacao
        '
        Me.txtValorParticipacao.Location = New System.Drawing.Point(400, 110)
        Me.txtValorParticipacao.Name = "txtValorParticipacao"
        Me.txtValorParticipacao.Size = New System.Drawing.Size(120, 23)
        Me.txtValorParticipacao.TabIndex = 8
        '
        'lblNumProtocolo
        '
        Me.lblNumProtocolo.AutoSize = True
        Me.lblNumProtocolo.Location = New System.Drawing.Point(10, 23)
        Me.lblNumProtocolo.Name = "lblNumProtocolo"
        Me.lblNumProtocolo.Text = "Número Protocolo:"
        '
        'lblNumOrcamento
        '
        Me.lblNumOrcamento.AutoSize = True
        Me.lblNumOrcamento.Location = New System.Drawing.Point(270, 23)
        Me.lblNumOrcamento.Name = "lblNumOrcamento"
        Me.lblNumOrcamento.Text = "Número Orçamento:"
        '
        'lblNumProjeto
        '
        Me.lblNumProjeto.AutoSize = True
        Me.lblNumProjeto.Location = New System.Drawing.Point(530, 23)
        Me.lblNumProjeto.Name = "lblNumProjeto"
        Me.lblNumProjeto.Text = "Número Projeto:"
        '
        'lblIdConsumidor
        '
        Me.lblIdConsumidor.AutoSize = True
        Me.lblIdConsumidor.Location = New System.Drawing.Point(10, 53)
        Me.lblIdConsumidor.Name = "lblIdConsumidor"
        Me.lblIdConsumidor.Text = "Consumidor:"
        '
        'lblDescricao
        '
        Me.lblDescricao.AutoSize = True
        Me.lblDescricao.Location = New System.Drawing.Point(10, 83)
        Me.lblDescricao.Name = "lblDescricao"
        Me.lblDescricao.Text = "Descrição:"
        '
        'lblValorOrcado
        '
        Me.lblValorOrcado.AutoSize = True
        Me.lblValorOrcado.Location = New System.Drawing.Point(10, 113)
        Me.lblValorOrcado.Name = "lblValorOrcado"
        Me.lblValorOrcado.Text = "Valor Orçado (R$):"
        '
        'lblValorParticipacao
        '
        Me.lblValorParticipacao.AutoSize = True
        Me.lblValorParticipacao.Location = New System.Drawing.Point(270, 113)
        Me.lblValorParticipacao.Name = "lblValorParticipacao"
        Me.lblValorParticipacao.Text = "Valor Participação (R$):"
        '
        'btPesquisarConsumidor
        '
        Me.btPesquisarConsumidor.Location = New System.Drawing.Point(224, 49)
        Me.btPesquisarConsumidor.Name = "btPesquisarConsumidor"
        Me.btPesquisarConsumidor.Size = New System.Drawing.Size(30, 25)
        Me.btPesquisarConsumidor.Text = "..."
        '
        'txtCodigo
        '
        Me.txtCodigo.Name = "txtCodigo"
        Me.txtCodigo.Visible = False
        '
        'dgvParticipacoes
        '
        Me.dgvParticipacoes.AllowUserToAddRows = False
        Me.dgvParticipacoes.AllowUserToDeleteRows = False
        Me.dgvParticipacoes.Location = New System.Drawing.Point(12, 180)
        Me.dgvParticipacoes.Name = "dgvParticipacoes"
        Me.dgvParticipacoes.ReadOnly = True
        Me.dgvParticipacoes.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvParticipacoes.Size = New System.Drawing.Size(760, 270)
        '
        'frmParticipacaoFinanceiraConsumidor
        '
        Me.ClientSize = New System.Drawing.Size(784, 462)
        Me.Controls.Add(Me.dgvParticipacoes)
        Me.Controls.Add(Me.gbParticipacao)
        Me.Controls.Add(Me.tsMenuPrincipal)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "frmParticipacaoFinanceiraConsumidor"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Participação Financeira do Consumidor"
        Me.tsMenuPrincipal.ResumeLayout(False)
        Me.tsMenuPrincipal.PerformLayout()
        Me.gbParticipacao.ResumeLayout(False)
        Me.gbParticipacao.PerformLayout()
        CType(Me.dgvParticipacoes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents tsMenuPrincipal As System.Windows.Forms.ToolStrip
    Friend WithEvents btNovo As System.Windows.Forms.ToolStripButton
    Friend WithEvents btSalvar As System.Windows.Forms.ToolStripButton
    Friend WithEvents btExcluir As System.Windows.Forms.ToolStripButton
    Friend WithEvents btFechar As System.Windows.Forms.ToolStripButton
    Friend WithEvents gbParticipacao As System.Windows.Forms.GroupBox
    Friend WithEvents txtCodigo As System.Windows.Forms.TextBox
    Friend WithEvents btPesquisarConsumidor As System.Windows.Forms.Button
    Friend WithEvents dgvParticipacoes As System.Windows.Forms.DataGridView
    Friend WithEvents txtNumProtocolo As System.Windows.Forms.TextBox
    Friend WithEvents txtNumOrcamento As System.Windows.Forms.TextBox
    Friend WithEvents txtNumProjeto As System.Windows.Forms.TextBox
    Friend WithEvents txtIdConsumidor As System.Windows.Forms.TextBox
    Friend WithEvents txtNomeConsumidor As System.Windows.Forms.TextBox
    Friend WithEvents txtDescricao As System.Windows.Forms.TextBox
    Friend WithEvents txtValorOrcado As System.Windows.Forms.TextBox
    Friend WithEvents txtValorParticipacao As System.Windows.Forms.TextBox
    Friend WithEvents lblNumProtocolo As System.Windows.Forms.Label
    Friend WithEvents lblNumOrcamento As System.Windows.Forms.Label
    Friend WithEvents lblNumProjeto As System.Windows.Forms.Label
    Friend WithEvents lblIdConsumidor As System.Windows.Forms.Label
    Friend WithEvents lblDescricao As System.Windows.Forms.Label
    Friend WithEvents lblValorOrcado As System.Windows.Forms.Label
    Friend WithEvents lblValorParticipacao As System.Windows.Forms.Label
End Class

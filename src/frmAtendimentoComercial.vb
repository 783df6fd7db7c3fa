<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmAtendimentoComercial
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declares the controls of a Windows Forms window as Friend WithEvents fields: labels, text
    ''' boxes, a combo box, a radio button, buttons, panels, and tool strip buttons and menu items.
    ''' Because each field is WithEvents, any method in this partial class whose Handles clause
    ''' names a field is attached to whatever instance that field holds. Reassigning a field moves
    ''' those handlers to the new instance. Friend access lets any code in the same assembly reach
    ''' these controls by name, so renaming or retyping a field can break callers elsewhere.
    ''' </summary>
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents btHistorico As System.Windows.Forms.ToolStripButton
    Friend WithEvents mnuSolicitacaoServicos301210 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents txtNumeroMedidor As System.Windows.Forms.TextBox
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents mnuSolicitacaoServicos301211 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmbEstadoCivil As System.Windows.Forms.ComboBox
    Friend WithEvents mnuSolicitacaoServicos301212 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents txtOrgaoExpedicao As System.Windows.Forms.TextBox
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents mnuSolicitacaoServicos301213 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSolicitacaoServicos301214 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents txtTipoPadraoMedicao As System.Windows.Forms.TextBox
    Friend WithEvents Label43 As System.Windows.Forms.Label
    ''' <summary>
    ''' Declared as a ToolStripDropDownButton rather than a plain ToolStripButton, so clicking it
    ''' can show a list of items instead of only raising a single Click.
    ''' </summary>
    Friend WithEvents tsbOutros As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents mnuOutros40 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuOutros50 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuOutros60 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuOutros70 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuReclamacao2016 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSolicitacaoServicos3011 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents txtGrupo As System.Windows.Forms.TextBox
    Friend WithEvents txtMricroGeracao As System.Windows.Forms.TextBox
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents txtLocalEntrega As System.Windows.Forms.TextBox
    ''' <summary>
    ''' These are form Buttons, unlike the ToolStripButtons above, so each one is a standalone
    ''' control that can also be set as a form's AcceptButton or CancelButton.
    ''' </summary>
    Friend WithEvents btLimpar As System.Windows.Forms.Button
    Friend WithEvents btPesquisarSub As System.Windows.Forms.Button
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents txtNome As System.Windows.Forms.TextBox
    Friend WithEvents txtCodigo As System.Windows.Forms.TextBox
    Friend WithEvents btAjuda As System.Windows.Forms.ToolStripButton
    ''' <summary>
    ''' A RadioButton unchecks its sibling RadioButtons in the same parent container when it is
    ''' checked, so the container this control sits in decides which options it excludes.
    ''' </summary>
    Friend WithEvents rbTipoEmail As System.Windows.Forms.RadioButton
    Friend WithEvents lblMsg_Parcelamento As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents lblMsg As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents lblMsg_Vital As System.Windows.Forms.Label
    Friend WithEvents mnuOutros90 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    ''' <summary>
    ''' Both date fields are plain TextBox controls, so they hold free text and the control itself
    ''' does no date checking.
    ''' </summary>
    Friend WithEvents txtDataDesassociacao As System.Windows.Forms.TextBox
    Friend WithEvents txtDataAssociacao As System.Windows.Forms.TextBox
    Friend WithEvents txtconslivre As System.Windows.Forms.TextBox
    Friend WithEvents txtbxrenda As System.Windows.Forms.TextBox
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents Label49 As System.Windows.Forms.Label

#Region " Variáveis do formulário "

    'Objetos da tabela 
#End Region

End Class

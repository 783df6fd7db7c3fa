<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmAtendimentoNovaLigacao
    Inherits System.Windows.Forms.Form

    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents rbDoacaoNaoAplica As System.Windows.Forms.RadioButton
    Friend WithEvents btPesqZLC As System.Windows.Forms.Button
    Friend WithEvents txtConta As System.Windows.Forms.TextBox
    Friend WithEvents txtLivro As System.Windows.Forms.TextBox
    Friend WithEvents txtZona As System.Windows.Forms.TextBox
    Friend WithEvents lblZLC As System.Windows.Forms.Label
    Friend WithEvents Label66 As System.Windows.Forms.Label
    Friend WithEvents Label65 As System.Windows.Forms.Label
    Friend WithEvents txtClasseTarifaria As System.Windows.Forms.TextBox
    Friend WithEvents chkDoacaoKit As System.Windows.Forms.CheckBox
    Friend WithEvents chkDoacaoPadrao As System.Windows.Forms.CheckBox
    Friend WithEvents chkDoacaoRamal As System.Windows.Forms.CheckBox
    Friend WithEvents txtEmissorRG As System.Windows.Forms.TextBox
    Friend WithEvents Label69 As System.Windows.Forms.Label
    Friend WithEvents Label70 As System.Windows.Forms.Label
    Friend WithEvents btRefreshNacionalidade As System.Windows.Forms.Button
    Friend WithEvents cmbNacionalidade As System.Windows.Forms.ComboBox
    Friend WithEvents cmbConjunto As System.Windows.Forms.ComboBox
    Friend WithEvents Label71 As System.Windows.Forms.Label
    Friend WithEvents cmbEstadoCivil As System.Windows.Forms.ComboBox
    Friend WithEvents Label72 As System.Windows.Forms.Label
    Friend WithEvents btPesquisarDivida As System.Windows.Forms.ToolStripButton
    Friend WithEvents btAddLogra As System.Windows.Forms.Button
    Friend WithEvents btAddLograEntrega As System.Windows.Forms.Button
    Friend WithEvents btLimparFormEndereco As System.Windows.Forms.Button
    Friend WithEvents txtNomeUC As System.Windows.Forms.TextBox
    Friend WithEvents Label67 As System.Windows.Forms.Label
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents Label64 As System.Windows.Forms.Label
    Friend WithEvents txtRegImovel As System.Windows.Forms.TextBox
    Friend WithEvents txtFaxConsumidor As System.Windows.Forms.TextBox
    Friend WithEvents txtCelularConsumidor As System.Windows.Forms.TextBox
    Friend WithEvents txtTelefoneConsumidor As System.Windows.Forms.TextBox
    Friend WithEvents Txt_Numero_Caixa As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_Numero_Caixa As System.Windows.Forms.Label
    Friend WithEvents GroupBox16 As System.Windows.Forms.GroupBox
    Friend WithEvents Label68 As System.Windows.Forms.Label
    Friend WithEvents txtHistorico As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Holds Nothing until assigned, unlike the Integer fields below, which start at 0. Code that
    ''' reads it before it is set must allow for Nothing.
    ''' </summary>
    Private protocolo As String
    Private sub_protocolo As Integer
    ''' <summary>
    ''' Every id here starts at 0. Code that takes 0 to mean "not yet loaded" must not receive 0 as
    ''' a real id.
    ''' </summary>
    Private id_uc As Integer
    Private id_consumidor As Integer
    Private id_reclamante As Integer
    Private ConsReg_Fatwin As Integer
    Private tipo_registro As String
    ''' <summary>
    ''' Dim at class level declares a Private field, the same access as the fields above. It starts
    ''' False until something sets it.
    ''' </summary>
    Dim nova_uc As Boolean

    ''' <summary>
    ''' Holds Nothing until an instance is created. Adding to or iterating it earlier raises
    ''' NullReferenceException.
    ''' </summary>
    Private listaItens As List(Of String)
    ''' <summary>
    ''' Holds Nothing until created. A TextBox using it as AutoCompleteCustomSource shows no
    ''' suggestions until the collection is filled.
    ''' </summary>
    Private sugestoes As AutoCompleteStringCollection
    Private isUpdatingSuggestions As Boolean
    ''' <summary>
    ''' Starts at 0. Any limit taken from it before assignment allows no items.
    ''' </summary>
    Private MaxItensExibidos As Integer

End Class

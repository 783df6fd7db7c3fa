' Declares the controls of a service-order completion form: a meter-swap checkbox, a branch group
' with a two-column list, search, new and clear buttons, stock-code, transformer, phase and
' voltage fields, and breaker and measurement-pattern combo boxes. It also holds a protocol string
' and an integer sub-protocol as private per-form state.
Imports ADODB
Imports Apoio
Imports Cadastro

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmOrdemServicoConclusaoAltCarga
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' WithEvents lets Handles clauses attach handlers to these controls' events.
    ''' </summary>
    Friend WithEvents chkTrocaMedidor As CheckBox
    Friend WithEvents grpRamal As GroupBox
    Friend WithEvents chkRetiradaRamal As CheckBox
    Friend WithEvents Label34 As Label
    Friend WithEvents lvRamalAgrupado As ListView
    ''' <summary>
    ''' Together with ColumnHeader1, this gives lvRamalAgrupado its two columns.
    ''' </summary>
    Friend WithEvents Código As ColumnHeader
    Friend WithEvents ColumnHeader1 As ColumnHeader
    Friend WithEvents btPesqRamalAgrupado As Button
    Friend WithEvents btNovoRamal As Button
    Friend WithEvents txtTipoLigacaoRamal As TextBox
    Friend WithEvents txtFaseLigacaoRamal As TextBox
    Friend WithEvents txtFormacaoRamal As TextBox
    Friend WithEvents Label29 As Label
    Friend WithEvents txtDescricaoAlmoxRamal As TextBox
    Friend WithEvents txtCodigoAlmoxRamal As TextBox
    Friend WithEvents Label30 As Label
    Friend WithEvents Label31 As Label
    Friend WithEvents Label32 As Label
    Friend WithEvents Label33 As Label
    Friend WithEvents btLimparRamal As Button
    Friend WithEvents txtCodigoRamal As TextBox
    Friend WithEvents btPesqRamal As Button
    Friend WithEvents Label35 As Label
    Friend WithEvents txtCodigoTransformador As TextBox
    Friend WithEvents Label36 As Label
    Friend WithEvents cmbTipoPadraoMedicao As ComboBox
    Friend WithEvents Label37 As Label
    Friend WithEvents cmbDisjuntor As ComboBox
    Friend WithEvents Label38 As Label
    Friend WithEvents cmbTensaoUC As ComboBox
    Friend WithEvents cmbFaseUC As ComboBox
    Friend WithEvents Label39 As Label
    Friend WithEvents Label40 As Label
    Friend WithEvents txtDescricao_Tipo_Fase As TextBox
    Friend WithEvents txtDescricao_Transformador As TextBox
    Friend WithEvents txtUC_Tensao As TextBox
    Friend WithEvents txtUC_Tipo_Fase As TextBox
    Friend WithEvents Label42 As Label
    Friend WithEvents Label41 As Label

    ''' <summary>
    ''' Until assigned, protocolo is Nothing and sub_protocolo is 0, so code reading them must not
    ''' treat those defaults as real values.
    ''' </summary>
    Private protocolo As String
    Private sub_protocolo As Integer

End Class

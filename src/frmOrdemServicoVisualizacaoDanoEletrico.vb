Imports Servico_ao_Cliente.Constantes
Imports Cadastro
Imports Cadastro.Constantes
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmOrdemServicoVisualizacaoDanoEletrico
    Inherits System.Windows.Forms.Form

    'Do not delete the following code
    'required by designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents mnuConclusaoOs As ToolStripMenuItem
    Friend WithEvents txtDataOcorrenciaEstimada As TextBox
    Friend WithEvents Label20 As Label
    Friend WithEvents txtJustificativa As TextBox
    Friend WithEvents Label30 As Label
    Friend WithEvents btSalvar As ToolStripButton
    Friend WithEvents TabPage4 As TabPage
    Friend WithEvents Label21 As Label
    Friend WithEvents Label22 As Label
    Friend WithEvents txtMediacao As TextBox
    Friend WithEvents txtHistoricoConclusao As TextBox
    Friend WithEvents btnPdf As Button
    Friend WithEvents txtCodigoAnalise As TextBox
    ''' <summary>
    ''' The non-ASCII letter in this name is a valid Visual Basic identifier character. Any Handles
    ''' clause or code referring to this field must spell it exactly the same way.
    ''' </summary>
    Friend WithEvents HistóricoOSToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents mnuOrdemServico As ToolStripMenuItem
    Friend WithEvents mnuReclamacao As ToolStripMenuItem
    Friend WithEvents mnuProcoloAtendimento As ToolStripMenuItem
    Friend WithEvents TabPage5 As TabPage
    Friend WithEvents gpbMedicao As GroupBox
    Friend WithEvents txtRota As TextBox
    Friend WithEvents Label59 As Label
    Friend WithEvents txtSequencia As TextBox
    Friend WithEvents Label35 As Label
    Friend WithEvents Label34 As Label
    Friend WithEvents txtDescricaoTransformador As TextBox
    Friend WithEvents txtNumeroMedidor As TextBox
    Friend WithEvents Label66 As Label
    Friend WithEvents gpbEndereco As GroupBox
    Friend WithEvents txtRegImovel As TextBox
    Friend WithEvents Label25 As Label
    Friend WithEvents txtLote As TextBox
    Friend WithEvents Label55 As Label
    Friend WithEvents txtQuadra As TextBox
    Friend WithEvents Label58 As Label
    Friend WithEvents Label26 As Label
    Friend WithEvents Label39 As Label
    Friend WithEvents txtDistrito As TextBox
    Friend WithEvents txtEndereco As TextBox
    Friend WithEvents Label27 As Label
    Friend WithEvents txtComplemento As TextBox
    Friend WithEvents txtNumero As TextBox
    Friend WithEvents Label28 As Label
    Friend WithEvents txtBairro As TextBox
    Friend WithEvents Label29 As Label
    ''' <summary>
    ''' Unlike the other address fields this is a MaskedTextBox. Its Text property may include the
    ''' mask's literal characters, depending on TextMaskFormat, so code reading it should not assume
    ''' plain digits.
    ''' </summary>
    Friend WithEvents txtCep As MaskedTextBox
    Friend WithEvents txtUf As TextBox
    Friend WithEvents txtMunicipio As TextBox
    Friend WithEvents Label31 As Label
    Friend WithEvents Label32 As Label
    Friend WithEvents Label33 As Label

    ''' <summary>
    ''' Dim at class level makes these Private, visible only to this class and its other partial
    ''' parts. The order id is Int64 while the sub-id is Integer, so storing the id in an Integer
    ''' can overflow.
    ''' </summary>
    Dim os_id As Int64
    Dim os_id_sub As Integer

    Dim id_uc As Integer
    ''' <summary>
    ''' Until assigned, this Boolean is False and the Integer ids are 0.
    ''' </summary>
    Dim uc_nova_ligacao As Boolean
    Dim id_consumidor As Integer

    ''' <summary>
    ''' Each deadline is kept twice, as a Double and as a Date. Until assigned, the Double is 0 and
    ''' the Date holds its default of midnight on 1/1/0001, not Nothing. Code must not treat that
    ''' default as a real deadline.
    ''' </summary>
    Dim prazo_laudo_assistencia As Double
    Dim dt_prazo_laudo_assistencia As Date

    Dim prazo_laudo_comunicacao As Double
    Dim dt_prazo_laudo_comunicacao As Date

    Dim prazo_conclusao As Double
    Dim dt_prazo_conclusao As Date

    ''' <summary>
    ''' Until assigned, this String is Nothing, not an empty string.
    ''' </summary>
    Dim pArquivoTemp As String

    Public Sub New(ByVal pProtocolo As Int64, ByVal pSubProtocolo As Integer)
        InitializeComponent()
        os_id = pProtocolo
        os_id_sub = pSubProtocolo
    End Sub
End Class

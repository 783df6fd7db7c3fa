Imports System.Data
Imports ADODB
Imports System.Windows.Forms

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class frmNovoDanoEletricoSolicitacao
    Inherits System.Windows.Forms.Form

    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents txtEQ_Ds_Prazo As System.Windows.Forms.TextBox
    Friend WithEvents txtEQ_Id_Prazo As System.Windows.Forms.TextBox
    Friend WithEvents txtEQ_Prazo As System.Windows.Forms.TextBox
    Friend WithEvents lblEQ_Prazo_Qtde As System.Windows.Forms.Label
    Friend WithEvents lblEQ_Prazo_Sigla As System.Windows.Forms.Label
    Friend WithEvents lblSinalAgendamento As System.Windows.Forms.Label
    Friend WithEvents imlAuxiliar As System.Windows.Forms.ImageList

    ''' <summary>
    ''' These are plain fields, not designer controls, and live only as long as this form instance.
    ''' protocolo starts as Nothing and sub_protocolo as 0 until code assigns them. Nothing here
    ''' ties them to txtProtocolo or txtProtocoloSub, so keep any such link up to date by hand.
    ''' </summary>
    Private protocolo As String
    Private sub_protocolo As Integer

    ''' <summary>
    ''' Each search has its own position counter, so searching brands never moves the place reached
    ''' in the alphabetical equipment search. Both counters start at 0 on every new form.
    ''' </summary>
    Private iintPosicaoPesquisaEquipamentoAlfabetico As Integer
    Private iintPosicaoPesquisaMarcas As Integer

    ''' <summary>
    ''' These start as Nothing. Code that reads them before they are assigned raises a
    ''' NullReferenceException, so they must be set first.
    ''' </summary>
    Private idtb_Eq_Tabela As DataTable
    Private idts_Eq_Dados As DataSet
    Private idtw_Eq_Registros As DataRow

End Class

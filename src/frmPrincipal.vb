' Declares the main window's menu items, toolbar buttons and status-bar labels, plus three private
' fields, as one part of a partial form class. Each control field is Friend WithEvents, so event
' handlers that use Handles clauses on this class attach to whatever control the field holds. The
' DesignerGenerated attribute marks the class as maintained by the Windows Forms designer.
Imports AutoUpdateBatch
Imports MODULOS
Imports Apoio
Imports APOIO.UI

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class frmPrincipal
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend makes these fields reachable from any code in the same assembly. WithEvents makes
    ''' Visual Basic move Handles-clause handlers from the old object to the new one whenever a
    ''' field is reassigned, so swapping a control keeps its handlers.
    ''' </summary>
    Friend WithEvents PesquisaSóciosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator15 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FolhaDeVotaçãoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FichaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ParcelamentoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MotivoDeCausasToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Buttons of this kind are clicked straight from the tool strip, unlike menu items, which open
    ''' from a drop-down parent.
    ''' </summary>
    Friend WithEvents btReimprimeProtocolo As System.Windows.Forms.ToolStripButton
    Friend WithEvents IndgerToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DRPDRCToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuCadastroDrpDrcToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuCalculoDrpDrcToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuFechamentoDrpDrcToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuMetasDrpDrcToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ConsultaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' As ToolStripStatusLabel items, these two sit in a status strip, and their Text can be
    ''' changed while the form runs.
    ''' </summary>
    Friend WithEvents labelPostoAtendimento As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents labelNomePostoAtendimento As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents PostosDeAtendimentoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SetoresToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btControleParcelamento As System.Windows.Forms.ToolStripButton
    Friend WithEvents ConsumidoresToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuHistoricoConsumoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ConverterFatwinToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UCsCortadasToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContabilizaçãoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AssociadosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btControleParticipacaoFinanceira As System.Windows.Forms.ToolStripButton
    Friend WithEvents mnuLimites As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuLimitesDec As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuLimitesDIC As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuLimitesDMIC As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExportacoesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Exportacao_DEC_FEC_ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnCadastroMMGD As System.Windows.Forms.ToolStripButton

    ''' <summary>
    ''' These three fields are Private and not WithEvents, so no Handles clause binds to them. The
    ''' string and Form fields start as Nothing until assigned, and the Boolean starts False.
    ''' </summary>
    Private pArquivoAtendimentoTelefonico As String
    Private ifrmNotificacao As System.Windows.Forms.Form
    Private iblnMenuOuvidoria As Boolean

End Class

Imports Cadastro.UI

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmOrdemServicoVisualizacao
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents txtDescricaoTransformador As System.Windows.Forms.TextBox
    Friend WithEvents txtRota As System.Windows.Forms.TextBox
    Friend WithEvents Label59 As System.Windows.Forms.Label
    Friend WithEvents txtSequencia As System.Windows.Forms.TextBox
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents btImpOsAvisoCorte As System.Windows.Forms.ToolStripButton
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    ''' <summary>
    ''' This is a different control from txtConclusao; VB ignores case but not underscores or the
    ''' extra Os, so code that writes to one never updates the other.
    ''' </summary>
    Friend WithEvents Txt_Os_Conclusao As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents TxtZonaLivroConta As System.Windows.Forms.TextBox
    Friend WithEvents btImpTOI As System.Windows.Forms.ToolStripButton

    '--------------------------------------------
    '       VARIÁVEIS COMPARTILHADAS
    '--------------------------------------------
    Dim os_id As Long                       'ID DA ORDEM DE SERVIÇO
    ''' <summary>
    ''' These Dim fields are Private instance fields, not Shared, so each open copy of this form
    ''' keeps its own order and consumer identifiers. os_id is a Long but this and the next Integer
    ''' fields stop at 2,147,483,647; with VB's default overflow checking, putting a larger Long
    ''' into one raises OverflowException instead of wrapping.
    ''' </summary>
    Dim os_id_sub As Integer                'SUBID DA ORDEM DE SERVIÇO
    Dim id_uc As Integer             'ID UC DA ORDEM DE SERVIÇO
    ''' <summary>
    ''' A Boolean field starts as False, so until something sets it the consumer unit is treated as
    ''' already connected rather than as a new connection.
    ''' </summary>
    Dim uc_nova_ligacao As Boolean          'IDENTIFICA SE A UC DO IMÓVEL É NOVA (AINDA NÃO LIGADA)

End Class

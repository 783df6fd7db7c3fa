' Designer-side part of a Windows Forms form that holds menu, drop-down and label controls as
' WithEvents fields, a thread field, an integer field and a user32 import.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmOrdemServico
    Inherits System.Windows.Forms.Form

    'Requerido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses in any part of this partial class bind to these controls'
    ''' events.
    ''' </summary>
    Friend WithEvents VistoriaUnidadeConsumidoraToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents tsdManobra As ToolStripDropDownButton
    Friend WithEvents lblNome As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents mnuInspecaoTecnica As ToolStripMenuItem

    Private buttonThread As Threading.Thread

    Private perfilUsuarioCOD As Integer



#Region "Variáveis utilizadas"

#End Region

    ''' <summary>
    ''' Win32 GetActiveWindow returns the active window attached to the calling thread's message
    ''' queue, or IntPtr.Zero when there is none.
    ''' </summary>
    Private Declare Function GetActiveWindow Lib "user32" () As IntPtr

End Class

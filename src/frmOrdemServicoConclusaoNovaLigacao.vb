' Holds state for one Windows form: a protocol string with a sub-protocol number, a Boolean flag
' and two integer ids.
Imports ADODB

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmOrdemServicoConclusaoNovaLigacao
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Unset, protocolo is Nothing and sub_protocolo is 0.
    ''' </summary>
    Private protocolo As String, sub_protocolo As Integer
    Private uc_nova_ligacao As Boolean
    Private idConsumidor As Integer
    Private IdUC As Integer

End Class

' Declares a designer-generated partial Windows Forms form with one search button, four group
' boxes and private fields that hold form state. Each group box pairs a code text box and a
' description text box with a label and with buttons to locate and clear. Option Strict Off allows
' late binding and implicit narrowing conversions throughout this file.
Option Strict Off
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmOrdemServicoConclusao
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents btPesquisarMotivoCausa As System.Windows.Forms.Button
    ''' <summary>
    ''' Each group repeats the same five-control pattern, and WithEvents lets event handlers attach
    ''' to these controls through Handles clauses.
    ''' </summary>
    Friend WithEvents GbxOrigem As System.Windows.Forms.GroupBox
    Friend WithEvents btnLimpaOrigem As System.Windows.Forms.Button
    Friend WithEvents btnLocalizaOrigem As System.Windows.Forms.Button
    Friend WithEvents TxtDescricaoOrigem As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents TxtCodigoOrigem As System.Windows.Forms.TextBox
    Friend WithEvents GbxTipo As System.Windows.Forms.GroupBox
    Friend WithEvents btnLimpaTipo As System.Windows.Forms.Button
    Friend WithEvents btnLocalizaTipo As System.Windows.Forms.Button
    Friend WithEvents TxtDescricaoTipo As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents TxtCodigoTipo As System.Windows.Forms.TextBox
    Friend WithEvents GbxDetalhe As System.Windows.Forms.GroupBox
    Friend WithEvents btnLimpaDetalhe As System.Windows.Forms.Button
    Friend WithEvents btnLocalizaDetalhe As System.Windows.Forms.Button
    Friend WithEvents TxtDescricaoDetalhe As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents TxtCodigoDetalhe As System.Windows.Forms.TextBox
    Friend WithEvents GbxCausa As System.Windows.Forms.GroupBox
    Friend WithEvents btnLimpaCausa As System.Windows.Forms.Button
    Friend WithEvents btnLocalizaCausa As System.Windows.Forms.Button
    Friend WithEvents TxtDescricaoCausa As System.Windows.Forms.TextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents TxtCodigoCausa As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Dim at class level makes these fields Private; until they are assigned, the strings are
    ''' Nothing, the Int32 is 0 and the Booleans are False.
    ''' </summary>
    Dim protocolo As String
    Dim sub_protocolo As Int32
    Dim sSeccs As String
    Dim bConcluirTodos As Boolean
    Dim conclui_agrupamento As Boolean
End Class

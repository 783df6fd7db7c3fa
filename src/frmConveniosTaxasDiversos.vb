' Declares part of a Windows Forms form: a designer component container, list column headers,
' labels, text boxes and a toolbar print button held as WithEvents fields, plus four private
' string fields.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmConveniosTaxasDiversos
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds designer-managed components; as an unassigned reference field it is Nothing until
    ''' something sets it.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets any Handles clause in this partial class stay attached even when one of
    ''' these fields is reassigned to a new control.
    ''' </summary>
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader6 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader7 As System.Windows.Forms.ColumnHeader
    Friend WithEvents txtSituacao As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtTipoFase As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtZlc As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtNumero As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtComplemento As System.Windows.Forms.TextBox
    Friend WithEvents txtRg As System.Windows.Forms.TextBox
    Friend WithEvents btImprimir As System.Windows.Forms.ToolStripButton
    Friend WithEvents txtCodigoConvenio As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    ''' <summary>
    ''' This type name is unqualified, so it resolves only through an imported System.Windows.Forms
    ''' namespace.
    ''' </summary>
    Friend WithEvents txtUnidIdFatwin As TextBox

    ''' <summary>
    ''' Dim at class level makes these fields Private to the form, and each String starts as Nothing
    ''' until assigned.
    ''' </summary>
    Dim protocolo As String
    Dim codigoClassificacaoComercial As String
    Dim idUnidadeConsumidora As String
    Dim integracao_fatwin As String
End Class

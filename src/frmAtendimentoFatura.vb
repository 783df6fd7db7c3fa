<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmAtendimentoFatura
    Inherits System.Windows.Forms.Form

    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    '******* objetos p/ pesquisas e recebimento de parametros via ponteiro  *******
    Private zlc As String
    Private id_consumidor As Integer
    Private nome_consumidor As String
    Private id_uc As Integer
    Private nome_uc As String

End Class

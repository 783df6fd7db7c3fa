' Declares the fields of a designer-generated partial Windows Forms class: ListView column
' headers, a list view, tab pages, group boxes, buttons, combo boxes, text boxes and labels, plus
' one private integer. Every control field is declared WithEvents, so Handles clauses elsewhere in
' the class attach to whatever instance is currently assigned to the field. Friend access lets any
' code in the same assembly reach these controls directly.
Imports Modulos.Conexao
Imports ADODB
Imports Relatorio.UI
Imports Cadastro.UI
Imports Apoio.UI
Imports Medicao.UI

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmTransfLigacao
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declaring a ColumnHeader field creates no column: each field stays Nothing until an instance
    ''' is assigned, and only shows as a column once added to a ListView's Columns collection.
    ''' </summary>
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader6 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader7 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader8 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader9 As System.Windows.Forms.ColumnHeader
    ''' <summary>
    ''' Because this field is WithEvents, assigning a new Button to it detaches Handles-based
    ''' handlers from the old instance and attaches them to the new one.
    ''' </summary>
    Friend WithEvents btPesquisarFatura As System.Windows.Forms.Button
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents cmbBanco As System.Windows.Forms.ComboBox
    Friend WithEvents txtContaCorrente As System.Windows.Forms.TextBox
    Friend WithEvents txtAgencia As System.Windows.Forms.TextBox
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents txtTipo As System.Windows.Forms.TextBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    ''' <summary>
    ''' A TabPage appears only when added to a TabControl's TabPages collection; until then, its
    ''' child controls, such as lvCarga, stay hidden.
    ''' </summary>
    Friend WithEvents tabCarga As System.Windows.Forms.TabPage
    Friend WithEvents lvCarga As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader10 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader11 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader12 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader13 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader14 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader15 As System.Windows.Forms.ColumnHeader
    Friend WithEvents txtTotalCarga As System.Windows.Forms.TextBox
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents btCadastroCarga As System.Windows.Forms.Button
    Friend WithEvents txtRegImovel As System.Windows.Forms.TextBox
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents txtUnidIdFatwin As System.Windows.Forms.TextBox
    Friend WithEvents txtCelular As System.Windows.Forms.TextBox
    Friend WithEvents txtFax As System.Windows.Forms.TextBox
    Friend WithEvents txtTelefone As System.Windows.Forms.TextBox
    ''' <summary>
    ''' The controls declared after this TabPage are ordinary fields; grouping them on it depends on
    ''' their being added to its Controls collection.
    ''' </summary>
    Friend WithEvents tabAgrup As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox14 As System.Windows.Forms.GroupBox
    Friend WithEvents Label66 As System.Windows.Forms.Label
    Friend WithEvents Label65 As System.Windows.Forms.Label
    Friend WithEvents txtNomeUcAgrupa As System.Windows.Forms.TextBox
    Friend WithEvents btLimparUcAgrupa As System.Windows.Forms.Button
    Friend WithEvents btPesquisarUcAgrupa As System.Windows.Forms.Button
    Friend WithEvents txtCodigoUcAgrupa As System.Windows.Forms.TextBox
    Friend WithEvents cbAgrupamentos As System.Windows.Forms.ComboBox

#Disable Warning BC42008 ' A avaliação genérica de tipo ou membro pode resultar na verificação de objetos em tempo de execução
#Enable Warning BC42008 ' A avaliação genérica de tipo ou membro pode resultar na verificação de objetos em tempo de execução
    ''' <summary>
    ''' As an Integer field, IdUC starts at 0 until code assigns it, so 0 cannot be told apart from
    ''' an unset value.
    ''' </summary>
    Private IdUC As Integer
End Class

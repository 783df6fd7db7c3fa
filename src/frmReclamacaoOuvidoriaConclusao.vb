' Declares the controls and components of a Windows Forms form as fields of one partial class, so
' the rest of the class can reach them by name. The form combines a RichTextBox with a formatting
' ToolStrip, a panel with a combo box and buttons, a date picker, a color dialog and a panel of
' three radio buttons. Every control field is Friend WithEvents, so Handles clauses anywhere in
' the class bind to whatever instance the field holds. No field is given a value here, so each is
' Nothing until something assigns it.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmReclamacaoOuvidoriaConclusao
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Plain IContainer field without WithEvents; it stays Nothing unless assigned, so any code
    ''' that disposes through it must test for Nothing first.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Under WithEvents, assigning a new TextBox to this field moves every Handles-bound handler
    ''' from the old instance to the new one, and the same holds for every WithEvents field below.
    ''' </summary>
    Friend WithEvents txtEncaminhamento As System.Windows.Forms.TextBox
    Friend WithEvents richtbTextoEncerramento As System.Windows.Forms.RichTextBox
    Friend WithEvents lblTextoEncerramento As System.Windows.Forms.Label
    Friend WithEvents tspBarraFerramentas As System.Windows.Forms.ToolStrip
    Friend WithEvents tspbBarraFerramentasRefazer As System.Windows.Forms.ToolStripButton
    Friend WithEvents tspbBarraFerramentasDesfazer As System.Windows.Forms.ToolStripButton
    Friend WithEvents tspbBarraFerramentasSeparador1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tspbBarraFerramentasNegrito As System.Windows.Forms.ToolStripButton
    Friend WithEvents tspbBarraFerramentasItalico As System.Windows.Forms.ToolStripButton
    Friend WithEvents tspbBarraFerramentasSublinhado As System.Windows.Forms.ToolStripButton
    Friend WithEvents tspbBarraFerramentasSeparador2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tspbBarraFerramentasTachado As System.Windows.Forms.ToolStripButton
    Friend WithEvents tspbBarraFerramentasSubscrito As System.Windows.Forms.ToolStripButton
    Friend WithEvents tspbBarraFerramentasSobrescrito As System.Windows.Forms.ToolStripButton
    Friend WithEvents tspbBarraFerramentasSeparador3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tspbBarraFerramentasAlinharEsquerda As System.Windows.Forms.ToolStripButton
    Friend WithEvents tspbBarraFerramentasCentralizar As System.Windows.Forms.ToolStripButton
    Friend WithEvents tspbBarraFerramentasAlinharDireita As System.Windows.Forms.ToolStripButton
    Friend WithEvents tspbBarraFerramentasSeparador4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tspbBarraFerramentasAumentarFonte As System.Windows.Forms.ToolStripButton
    Friend WithEvents tspbBarraFerramentasReduzirFonte As System.Windows.Forms.ToolStripButton
    Friend WithEvents tspbBarraFerramentasSeparador5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tspbBarraFerramentasTextoRealce As System.Windows.Forms.ToolStripButton
    Friend WithEvents tspbBarraFerramentasTextoCor As System.Windows.Forms.ToolStripButton
    Friend WithEvents pnlModeloConclusao As System.Windows.Forms.Panel
    Friend WithEvents btnInsereModelosCartas As System.Windows.Forms.Button
    Friend WithEvents btnNovoModelosCartas As System.Windows.Forms.Button
    Friend WithEvents btnLimpaModelosCartas As System.Windows.Forms.Button
    Friend WithEvents btnRecarregaModelosCartas As System.Windows.Forms.Button
    Friend WithEvents cmbModelos As System.Windows.Forms.ComboBox
    Friend WithEvents lblModeloCarta As System.Windows.Forms.Label
    ''' <summary>
    ''' DateTimePicker.Value is a full DateTime, so it carries a time of day even when only the date
    ''' is shown.
    ''' </summary>
    Friend WithEvents dtpConclusao As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblConclusao As System.Windows.Forms.Label
    ''' <summary>
    ''' A ColorDialog is a component, not a control; it is never part of the form's Controls and
    ''' appears only when ShowDialog is called.
    ''' </summary>
    Friend WithEvents cdgCores As System.Windows.Forms.ColorDialog
    Friend WithEvents pnlConclusaoProcImprScri As System.Windows.Forms.Panel
    ''' <summary>
    ''' Automatic RadioButton exclusion works only among buttons that share one parent container.
    ''' </summary>
    Friend WithEvents rbtScript As System.Windows.Forms.RadioButton
    Friend WithEvents rbtImprocedente As System.Windows.Forms.RadioButton
    Friend WithEvents rbtProcedente As System.Windows.Forms.RadioButton
    Friend WithEvents tssMSSeparador3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbSalvarTextoEncerramento As System.Windows.Forms.ToolStripButton
    ''' <summary>
    ''' A ToolStripLabel only displays text and takes no input, unlike the ToolStripButton items
    ''' above.
    ''' </summary>
    Friend WithEvents tsplBarraFerramentasTamanhoFonte As System.Windows.Forms.ToolStripLabel

End Class

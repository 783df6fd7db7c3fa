<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmReclamacaoOuvidoria
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Components added to this container are disposed together when the container is disposed.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    Friend WithEvents lblCodigoConsumidor As System.Windows.Forms.Label
    Friend WithEvents lblClassificacaoComercial As System.Windows.Forms.Label
    Friend WithEvents lblOSConclusao As System.Windows.Forms.Label
    Friend WithEvents lblOSSolicitacao As System.Windows.Forms.Label
    Friend WithEvents lblOSReprovada As System.Windows.Forms.Label
    Friend WithEvents lblOSCancelado As System.Windows.Forms.Label
    Friend WithEvents lblOSSequencia As System.Windows.Forms.Label
    Friend WithEvents tpFeitopor As System.Windows.Forms.TabPage
    ''' <summary>
    ''' The same sibling rule applies to the "feito por" options; keep all four under one parent, or
    ''' a complaint can arrive by two channels at once.
    ''' </summary>
    Friend WithEvents rbtFeitoPorEmail As System.Windows.Forms.RadioButton
    Friend WithEvents rbtFeitoPorTelefone As System.Windows.Forms.RadioButton
    Friend WithEvents rbtFeitoPorOutros As System.Windows.Forms.RadioButton
    Friend WithEvents txtFeitoPorTelefone As System.Windows.Forms.TextBox
    Friend WithEvents lblFeitoPorTelefone As System.Windows.Forms.Label
    Friend WithEvents txtFeitoPorEmail As System.Windows.Forms.TextBox
    Friend WithEvents lblFeitoPorEmail As System.Windows.Forms.Label
    Friend WithEvents txtFeitoPorOutros As System.Windows.Forms.TextBox
    Friend WithEvents lblFeitoPorOutros As System.Windows.Forms.Label
    Friend WithEvents dtpFeitoPorEmail As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtFeitoPorNome As System.Windows.Forms.TextBox
    Friend WithEvents lblFeitoPorNome As System.Windows.Forms.Label
    Friend WithEvents rbtFeitoPorPresencial As System.Windows.Forms.RadioButton
    Friend WithEvents lblFeitoPorEmailAssunto As System.Windows.Forms.Label
    Friend WithEvents txtFeitoPorEmailAssunto As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Radio buttons exclude each other only among siblings of one parent control, so moving this
    ''' one or the other protocol options to a different panel lets two be checked at once.
    ''' </summary>
    Friend WithEvents rbtSemProtocoloComTratativa As System.Windows.Forms.RadioButton

    '*************ATRIBUTOS DO FRAME*************** 

    '*************CONTROLES COMPOSTOS****************

    Private iCaixaGrupo() As System.Windows.Forms.GroupBox                    'Implementa um controle composto de recursos como multiplos "group boxes", para poder utilizar de subtitulos
    ''' <summary>
    ''' Declared without a size, this array is Nothing until it is assigned or ReDim'd, so looping
    ''' or indexing before that throws NullReferenceException.
    ''' </summary>
    Private iCaixaTexto() As System.Windows.Forms.TextBox                     'Implementa um controle composto de recursos como multiplos "text boxes", para poder utilzar multiplo complementos de campos
    Private iBotao() As System.Windows.Forms.Button                           'Implementa um controle composto de recursos como multiplos "buttons", os botões podem utilizar outros formulário para pesquisa

    '*************CONTROLE DE GRADE*****************

    ''' <summary>
    ''' A DataGridViewCellStyle is a reference object, so every cell or column given this same
    ''' instance changes when it is changed.
    ''' </summary>
    Private iGradeDados_EstiloCelulas As System.Windows.Forms.DataGridViewCellStyle   'Indica o estilo (cor) das células

    '*************BARRA DE ESTADO*******************

    Private iBarraEstado As System.Windows.Forms.StatusStrip                  'Deine uma barra de estado
    ''' <summary>
    ''' Like the other control arrays, this stays Nothing until sized; touching a label index
    ''' earlier fails.
    ''' </summary>
    Private iBarraEstado_Rotulo() As System.Windows.Forms.ToolStripStatusLabel'Indica os rótulos dentro da barra, com seu texto e detalhes

    '*************SQL*******************************

    Private i3Tabela As String                                                'Indica o nome da tabela com ou sem JOIN para para carregar a grade
    Private i4CriterioOpcional As String                                      'Indica o critério opcional/obrigatório para para carregar a grade
    ''' <summary>
    ''' Two indices address each element; GetUpperBound(0) and GetUpperBound(1) give separate
    ''' limits, and mixing them up reads the wrong entry or goes out of range.
    ''' </summary>
    Private i6Colunas(,) As String                                            'Indica as colunas que comporão a grade e seu tipo
    Private i7ColunasLista() As String                                        'Indica as colunas que comporão a lista e sua coluna correspondente
    Private i5OrdemListagem As String                                         'Indica a ordem das colunas na listagem para percorrer o objeto tabela montado
'Frame-end
    '*************ATRIBUTOS DO FORMULÁRIO***************

    Private i8ColunasFiltro() As String                                       'Instancia um vetor com as colunas utilizáveis para filtros
    Private i10GroupBy As String                                              'Cláusula GroupBy para ser utilizada na SQL
End Class

' Edits the closing text of an ombudsman complaint, with toolbar actions that depend on the state
' passed in. The constructor stores the complaint id and states, and Load then enables the toolbar
' actions, refreshes the data and reloads the letter templates. On close, the owner form's
' Pesquisar runs again so that it reflects any changes.
Imports System.Data.SqlClient

Partial Public Class frmReclamacaoOuvidoriaConclusao
    Inherits System.Windows.Forms.Form

#Region "Variaveis"
    Private ilngIdOuvidoria As Long = 0
    Private istrEstado As String = ""
    Private istrEstadoSetor As String = ""
    Private isngTamanhoFonte As Single = 9
    Private isngFonte As Single = 0
#End Region

#Region "Metodos"
    ''' <summary>
    ''' The stored state strings are read only in Load, so they must be set before the form is
    ''' shown.
    ''' </summary>
    Public Sub New(ByVal pintIdOuvidoria As Long,
                   ByVal pstrEstado As String,
                   ByVal pstrEstado_Setor As String)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        ilngIdOuvidoria = pintIdOuvidoria
        istrEstado = pstrEstado
        istrEstadoSetor = pstrEstado_Setor
    End Sub
#End Region

#Region "Eventos"
    Private Sub frmReclamacaoOuvidoriaConclusao_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' CallByName binds late, so the owner needs a public Pesquisar method or the call fails at
        ' run time.
        If Owner IsNot Nothing Then
            CallByName(Owner, "Pesquisar", CallType.Method)
        End If

        Owner.BringToFront()

        Me.Dispose()
    End Sub

    Private Sub frmReclamacaoOuvidoriaConclusao_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            ' Suppressing the key stops Escape reaching the focused control, and the form closes
            ' through the close button's Click handler.
            e.SuppressKeyPress = True
            tsbFechar.PerformClick()
        End If
    End Sub

    Private Sub frmReclamacaoOuvidoriaConclusao_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = Owner.Icon

        tsplBarraFerramentasTamanhoFonte.Text = CStr(richtbTextoEncerramento.Font.SizeInPoints)

        ' Any state other than "PE", including an empty one, makes the text editable and saveable
        ' while the template panels stay locked.
        If istrEstado = "PE" Then
            tsbCancelar.Enabled = True
            tsbConcluir.Enabled = True
            tsbSalvarTextoEncerramento.Enabled = False
        Else
            tsbCancelar.Enabled = False
            tsbConcluir.Enabled = False
            tsbSalvarTextoEncerramento.Enabled = True

            richtbTextoEncerramento.ReadOnly = False
            tspBarraFerramentas.Enabled = True
            pnlModeloConclusao.Enabled = False
            pnlConclusaoProcImprScri.Enabled = False
        End If

        Pesquisar()

        btnRecarregaModelosCartas.PerformClick()
    End Sub

#End Region
End Class

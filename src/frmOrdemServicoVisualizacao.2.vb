Partial Public Class frmOrdemServicoVisualizacao
    Inherits System.Windows.Forms.Form

    Dim id_consumidor As Integer = 0

    Public Sub New(ByVal pId As Long, ByVal pIdSub As Integer)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        os_id = pId
        os_id_sub = pIdSub


        ' Each print button is both hidden and disabled, so it neither appears on the toolbar nor
        ' can be triggered on this read-only screen.
        Me.btImpAcompanhamento.Enabled = False
        Me.btImpAcompanhamento.Visible = False
        Me.btImpContratoNovaLigacao.Enabled = False
        Me.btImpContratoNovaLigacao.Visible = False
        Me.btImpCroqui.Enabled = False
        Me.btImpCroqui.Visible = False
        Me.btImpReclamacao.Enabled = False
        Me.btImpReclamacao.Visible = False
        Me.btImpSolicitacao.Enabled = False
        Me.btImpSolicitacao.Visible = False
        Me.btImpVistoria.Enabled = False
        Me.btImpVistoria.Visible = False
        Me.btImpOsAvisoCorte.Enabled = False
        Me.btImpOsAvisoCorte.Visible = False
    End Sub

    Private Sub btFechar_Click(sender As Object, e As EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

    Private Sub frmOrdemServicoVisualizacao_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' The form must be shown with an owner, because this line throws when Owner is Nothing.
        ' The owner is raised so the calling window comes back to the front after this screen
        ' closes.
        Me.Owner.BringToFront()
        MyBase.Dispose()
    End Sub

    Private Sub frmOrdemServicoVisualizacao_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            ' Suppressing the key also stops the KeyPress event for this Escape, so no control
            ' acts on it while the form closes.
            e.SuppressKeyPress = True
            Me.Close()
        End If
    End Sub

    Private Sub frmOrdemServicoVisualizacao_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' The request lookup runs on Load, after the constructor has stored the order key.
        Me.LocalizarSolicitacao()
    End Sub

    Private Sub LocalizarMovtoVeiculo()

        Dim Sql As String = ""

    End Sub

End Class

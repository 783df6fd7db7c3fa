''' <summary>
''' Modal dialog that requires a non-blank deactivation reason, centred on its owner, and hands it
''' back through motivo once closed with DialogResult.OK.
''' </summary>
Public Class frmBeneficios_Motivo_Desativacao

    ''' <summary>
    ''' Stays empty unless confirmation succeeds, so callers should check DialogResult first.
    ''' </summary>
    Public motivo As String = ""

    Private Sub frmBeneficios_Motivo_Desativacao_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Modulos.classPrincipal.CenterFormByOwner(Me, Me.Owner)
        txtMotivoDesativacao.Text = ""
    End Sub

    Private Sub btnConfirmar_Click(sender As Object, e As EventArgs) Handles btnConfirmar.Click

        If txtMotivoDesativacao.Text.Trim.Length = 0 Then
            MessageBox.Show("Para confirmar a desativação, é necessário que um motivo seja preenchido!", "Atenção", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        motivo = txtMotivoDesativacao.Text
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()

    End Sub

    Private Sub txtMotivoDesativacao_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtMotivoDesativacao.KeyPress
        ' Typed single and double quotes are swallowed.
        If e.KeyChar = "'"c OrElse e.KeyChar = """"c Then : e.Handled = True : End If
    End Sub

End Class

''' <summary>
''' A help window that paints a legend of five status icons with a text label beside each, closes on
''' its button or the Escape key, and takes its owner's icon when it loads.
''' </summary>
Public Class frmAtendimentoAjuda

    Private Sub btFechar_Click(sender As Object, e As EventArgs) Handles btFechar.Click

        Close()

    End Sub

    Private Sub frmOrdemServicoAjuda_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown

        If e.KeyCode = Keys.Escape Then Me.Close()

    End Sub

    Private Sub frmAtendimentoAjuda_Paint(sender As Object, e As PaintEventArgs) Handles Me.Paint

        Using varFontN As New Font("Segoe UI", 9, FontStyle.Bold), varFont As New Font("Segoe UI", 9)

        e.Graphics.Clear(Color.White)

        ' The icons come from the default instance of frmAtendimentoComercial, so its ImageList1
        ' must hold at least five images. Icon i is drawn at x 10, y 65 + 20·i, and its label at x
        ' 30 on the same row.
        With frmAtendimentoComercial
            e.Graphics.DrawImage(.ImageList1.Images(0), 10, 65)
            e.Graphics.DrawImage(.ImageList1.Images(1), 10, 85)
            e.Graphics.DrawImage(.ImageList1.Images(2), 10, 105)
            e.Graphics.DrawImage(.ImageList1.Images(3), 10, 125)
            e.Graphics.DrawImage(.ImageList1.Images(4), 10, 145)

            e.Graphics.DrawString("Ligado", varFont, Brushes.Black, 30, 65)
            e.Graphics.DrawString("Desligado", varFont, Brushes.Black, 30, 85)
            e.Graphics.DrawString("Suspendido", varFont, Brushes.Black, 30, 105)
            e.Graphics.DrawString("Desativado", varFont, Brushes.Black, 30, 125)
            e.Graphics.DrawString("Sem.U.C", varFont, Brushes.Black, 30, 145)
        End With
        End Using

    End Sub

    Private Sub frmAtendimentoAjuda_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' The window must be shown with an owner, for example through Show(owner) or
        ' ShowDialog(owner). Without one, Owner is Nothing and this line throws a
        ' NullReferenceException.
        Icon = Owner.Icon

    End Sub
End Class

''' <summary>
''' Help window that paints a legend of status icons and single-letter codes straight onto its own
''' surface. It has no legend controls. Icons are taken by index from frmOrdemServico.imglistStatus,
''' so each label matches its icon only while that list keeps its order. Closes on the close button
''' or on Escape.
''' </summary>
Public Class frmOrdemServicoAjuda

  Private Sub btFechar_Click(sender As Object, e As EventArgs) Handles btFechar.Click
    Me.Close()
  End Sub

  Private Sub frmOrdemServicoAjuda_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
    If e.KeyCode = Keys.Escape Then Me.Close()
  End Sub

  ''' <summary>
  ''' The whole legend is redrawn on every Paint. Clearing to white first wipes whatever was drawn
  ''' before. Both fonts are created here and disposed at the end of each paint.
  ''' </summary>
  Private Sub frmOrdemServicoAjuda_Paint(sender As Object, e As PaintEventArgs) Handles Me.Paint
    Dim bold As New Font("Segoe UI", 9, FontStyle.Bold)
    Dim font As New Font("Segoe UI", 9)
    e.Graphics.Clear(Color.White)
    ' First column: icons at x=10 with labels at x=30, one row every 20 px from y=65 to y=145.
    ' Indices are not in order (2, 1, 0, 6, 10), and index 7 is never drawn.
    e.Graphics.DrawImage(frmOrdemServico.imglistStatus.Images(2), 10, 65)
    e.Graphics.DrawImage(frmOrdemServico.imglistStatus.Images(1), 10, 85)
    e.Graphics.DrawImage(frmOrdemServico.imglistStatus.Images(0), 10, 105)
    e.Graphics.DrawImage(frmOrdemServico.imglistStatus.Images(6), 10, 125)
    e.Graphics.DrawImage(frmOrdemServico.imglistStatus.Images(10), 10, 145)
    e.Graphics.DrawString("Um dia até o prazo.", font, Brushes.Black, 30, 65)
    e.Graphics.DrawString("No prazo.", font, Brushes.Black, 30, 85)
    e.Graphics.DrawString("Prazo expirado.", font, Brushes.Black, 30, 105)
    e.Graphics.DrawString("Reprovado.", font, Brushes.Black, 30, 125)
    e.Graphics.DrawString("Cancelado.", font, Brushes.Black, 30, 145)

    ' Second column uses the same rows, with icons at x=160 and labels at x=180.
    e.Graphics.DrawImage(frmOrdemServico.imglistStatus.Images(3), 160, 65)
    e.Graphics.DrawImage(frmOrdemServico.imglistStatus.Images(4), 160, 85)
    e.Graphics.DrawImage(frmOrdemServico.imglistStatus.Images(5), 160, 105)
    e.Graphics.DrawImage(frmOrdemServico.imglistStatus.Images(8), 160, 125)
    e.Graphics.DrawImage(frmOrdemServico.imglistStatus.Images(9), 160, 145)
    e.Graphics.DrawString("Concluído.", font, Brushes.Black, 180, 65)
    e.Graphics.DrawString("Sem ocorrência.", font, Brushes.Black, 180, 85)
    e.Graphics.DrawString("Com ocorrência.", font, Brushes.Black, 180, 105)
    e.Graphics.DrawString("Em Operação.", font, Brushes.Black, 180, 125)
    e.Graphics.DrawString("Prazo Suspenso.", font, Brushes.Black, 180, 145)

    ' The separator has a fixed 500 px length and does not follow the form's width.
    e.Graphics.DrawLine(Pens.DarkGray, 0, 170, 500, 170)

    ' Bold letters at x=10. Their descriptions start at x=20 with " - ", stepping 20 px from y=180
    ' to y=280.
    e.Graphics.DrawString("P", bold, Brushes.Black, 10, 180)
    e.Graphics.DrawString("A", bold, Brushes.Black, 10, 200)
    e.Graphics.DrawString("R", bold, Brushes.Black, 10, 220)
    e.Graphics.DrawString("J", bold, Brushes.Black, 10, 240)
    e.Graphics.DrawString("V", bold, Brushes.Black, 10, 260)
    e.Graphics.DrawString("O", bold, Brushes.Black, 10, 280)

    e.Graphics.DrawString(" - Prazo geral da OS/Reclamação.", font, Brushes.Black, 20, 180)
    e.Graphics.DrawString(" - Agendamento da Execução.", font, Brushes.Black, 20, 200)
    e.Graphics.DrawString(" - OS/Reclamação com Reprovação.", font, Brushes.Black, 20, 220)
    e.Graphics.DrawString(" - Encaminhamento para Projeto.", font, Brushes.Black, 20, 240)
    e.Graphics.DrawString(" - Com alocação de Equipe.", font, Brushes.Black, 20, 260)
    e.Graphics.DrawString(" - Liberação para Operação.", font, Brushes.Black, 20, 280)

    bold.Dispose()
    font.Dispose()
  End Sub
End Class

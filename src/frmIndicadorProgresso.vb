''' <summary>
''' Janela de progresso de um processamento longo (a baixa das O.S. de suspensão): uma mensagem,
''' dois textos de andamento e a barra.
''' </summary>
Public Class frmIndicadorProgresso

    Public Sub SetText(ByVal pTexto As String)
        lblMensagem.Text = pTexto
        lblMensagem.Refresh()
    End Sub

    Public Sub SetTextLabel1(ByVal pTexto As String)
        Label1.Text = pTexto
        Label1.Refresh()
    End Sub

    Public Sub SetTextLabel2(ByVal pTexto As String)
        Label2.Text = pTexto
        Label2.Refresh()
    End Sub

    Public Sub SetProgressBarValues(ByVal pMinimo As Integer, ByVal pMaximo As Integer, ByVal pValor As Integer)
        pgbProgresso.Minimum = pMinimo
        pgbProgresso.Maximum = pMaximo
        pgbProgresso.Value = pValor
    End Sub

    Public Sub PerformStep()
        pgbProgresso.PerformStep()
        pgbProgresso.Refresh()
    End Sub

End Class

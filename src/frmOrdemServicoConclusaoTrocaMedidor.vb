''' <summary>
''' Conclusão da troca de medidor (30.10): a conclusão de alteração de carga com "Medidor trocado"
''' marcado, que instala na UC o novo medidor e grava as leituras do retirado e do instalado.
''' </summary>
Public Class frmOrdemServicoConclusaoTrocaMedidor
    Inherits frmOrdemServicoConclusaoAltCarga

    Public Sub New(ByVal pProtocolo As Long, ByVal pSubProtocolo As Integer)
        MyBase.New(pProtocolo, pSubProtocolo)
        Me.Text = "Conclusão de Ordem de Serviço de Troca de Medidor"
        chkTrocaMedidor.Checked = True
    End Sub
End Class

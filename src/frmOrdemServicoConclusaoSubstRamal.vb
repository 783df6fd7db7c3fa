''' <summary>
''' Conclusão da substituição de ramal (30.12.05): a conclusão de alteração de carga com a retirada
''' de ramal marcada, que liga a UC ao novo ramal informado.
''' </summary>
Public Class frmOrdemServicoConclusaoSubstRamal
    Inherits frmOrdemServicoConclusaoAltCarga

    Public Sub New(ByVal pProtocolo As Long, ByVal pSubProtocolo As Integer)
        MyBase.New(pProtocolo, pSubProtocolo)
        Me.Text = "Conclusão de Ordem de Serviço de Substituição de Ramal"
        chkTrocaMedidor.Checked = False
        chkRetiradaRamal.Checked = True
    End Sub
End Class

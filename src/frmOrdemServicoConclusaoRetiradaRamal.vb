''' <summary>
''' Conclusão da retirada de ramal (30.12.04): a conclusão de desligamento com o ramal (e com ele o
''' medidor) retirado, que desativa o ramal e a UC.
''' </summary>
Public Class frmOrdemServicoConclusaoRetiradaRamal
    Inherits frmDesligamentoPedidoConclusao

    Public Sub New(ByVal pProtocolo As Long, ByVal pSubProtocolo As Integer)
        MyBase.New(pProtocolo, pSubProtocolo)
        Me.Text = "Conclusão de Retirada de Ramal"
    End Sub

    Protected Overrides Sub OnLoad(ByVal e As System.EventArgs)
        MyBase.OnLoad(e)
        chkRetirarRamal.Checked = True
        chkRetirarRamal.Enabled = False
    End Sub
End Class

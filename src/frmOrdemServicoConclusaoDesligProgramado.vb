''' <summary>
''' Conclusão do desligamento programado (30.12.06): a conclusão de vistoria já trata esse código
''' (desliga a UC e, vindo de 30.12.08, abre a religação programada 30.12.07).
''' </summary>
Public Class frmOrdemServicoConclusaoDesligProgramado
    Inherits frmOrdemServicoConclusaoVistoria

    Public Sub New(ByVal pProtocolo As Long, ByVal pSubProtocolo As Integer)
        MyBase.New(pProtocolo, pSubProtocolo)
        Me.Text = "Conclusão de Desligamento Programado"
    End Sub
End Class

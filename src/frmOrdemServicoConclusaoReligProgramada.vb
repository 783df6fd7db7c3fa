''' <summary>
''' Conclusão da religação programada (30.12.07): a conclusão de vistoria já trata esse código
''' (religa a UC).
''' </summary>
Public Class frmOrdemServicoConclusaoReligProgramada
    Inherits frmOrdemServicoConclusaoVistoria

    Public Sub New(ByVal pProtocolo As Long, ByVal pSubProtocolo As Integer)
        MyBase.New(pProtocolo, pSubProtocolo)
        Me.Text = "Conclusão de Religação Programada"
    End Sub
End Class

''' <summary>
''' Conclusão da averiguação técnica do medidor (30.07): como a verificação de leitura, grava na
''' conclusão o medidor da UC e a leitura encontrada.
''' </summary>
Public Class frmOrdemServicoConclusaoAfericao
    Inherits frmOrdemServicoConclusaoVerifLeitura

    Public Sub New(ByVal pProtocolo As Long, ByVal pSubProtocolo As Integer)
        MyBase.New(pProtocolo, pSubProtocolo)
        Me.Text = "Aferição de Medidor: Conclusão de Ordem de Serviço"
    End Sub
End Class

''' <summary>
''' Conclusão de reclamação (20.xx): a conclusão geral de OS, em que Concluir grava a reclamação
''' como procedente e Reprovar como improcedente, com a justificativa.
''' </summary>
Public Class frmReclamacaoConclusao
    Inherits frmOrdemServicoConclusao

    Public Sub New(ByVal pProtocolo As Long, ByVal pSubProtocolo As Integer)
        MyBase.New(pProtocolo, pSubProtocolo, "")
        Me.Text = "Conclusão de Reclamação"
    End Sub
End Class

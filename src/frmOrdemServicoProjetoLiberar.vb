' Placeholder: part G writes this screen.
Public Class frmOrdemServicoProjetoLiberar
    Inherits System.Windows.Forms.Form
    Public Sub New(ByVal pProtocolo As Long, ByVal pSubProtocolo As Integer, ByVal pSituacaoProjeto As String, ByVal pSituacaoOrcamento As String, ByVal pFormOrigem As Form)
    End Sub
End Class

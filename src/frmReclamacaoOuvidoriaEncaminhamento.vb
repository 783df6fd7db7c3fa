' Placeholder: part J writes this screen.
Public Class frmReclamacaoOuvidoriaEncaminhamento
    Inherits System.Windows.Forms.Form
    Public Sub New(ByVal pIdOuvidoria As Long, ByVal pStatusSub As String, ByVal pStatusEnc As String, ByVal pNivel As Integer, ByVal pObservacao As String)
    End Sub
End Class

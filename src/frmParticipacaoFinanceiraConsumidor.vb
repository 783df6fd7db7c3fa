' Placeholder: part K writes this screen.
Public Class frmParticipacaoFinanceiraConsumidor
    Inherits System.Windows.Forms.Form
    Public Sub New(ByVal pIdConsumidor As Integer, ByVal pIdUc As Integer, ByVal pNome As String, ByVal pDescricao As String, ByVal pForm As Form)
    End Sub
End Class

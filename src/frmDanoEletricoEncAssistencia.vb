' Placeholder: part I writes this screen.
Public Class frmDanoEletricoEncAssistencia
    Inherits System.Windows.Forms.Form
    Public Sub New(ByVal pFormOrigem As Form, ByVal pProtocolo As Long, ByVal pSubProtocolo As Integer, ByVal pIdConsumidor As Integer, ByVal pIdUc As Integer)
    End Sub
End Class

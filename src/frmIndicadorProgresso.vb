' Placeholder: part N writes this screen.
Public Class frmIndicadorProgresso
    Inherits System.Windows.Forms.Form
    Public Sub SetText(ByVal pTexto As String)
    End Sub
    Public Sub SetTextLabel1(ByVal pTexto As String)
    End Sub
    Public Sub SetTextLabel2(ByVal pTexto As String)
    End Sub
    Public Sub SetProgressBarValues(ByVal pMinimo As Integer, ByVal pMaximo As Integer, ByVal pValor As Integer)
    End Sub
    Public Sub PerformStep()
    End Sub
End Class

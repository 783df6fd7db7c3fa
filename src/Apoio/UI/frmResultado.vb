' Placeholder: part N writes this screen.
Namespace Global.Apoio.UI
    Public Class frmResultado
        Inherits System.Windows.Forms.Form
        Public Sub New(ByVal pTitulo As String, ByVal pAbas() As String, ByVal pConsultas() As String, ByVal pLargura As Integer, ByVal pAltura As Integer, ByVal pEstadoJanela As FormWindowState)
        End Sub
    End Class
End Namespace

' Placeholder: part G writes this screen.
Public Class frmOrdemServicoVisualizacaoDet
    Inherits System.Windows.Forms.Form
    Public Sub New(ByVal pSequencia As Double)
    End Sub
End Class

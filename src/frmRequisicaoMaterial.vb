' Placeholder: part G writes this screen.
Public Class frmRequisicaoMaterial
    Inherits System.Windows.Forms.Form
    Public Sub New(ByVal pSequencia As Double)
    End Sub
End Class

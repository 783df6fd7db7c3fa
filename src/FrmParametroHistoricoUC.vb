' Placeholder: part F writes this screen.
Public Class FrmParametroHistoricoUC
    Inherits System.Windows.Forms.Form
    Public Sub New(ByVal pIdUnidade As Integer)
    End Sub
End Class

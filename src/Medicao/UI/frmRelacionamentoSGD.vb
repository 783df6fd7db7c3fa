' Placeholder: part P writes this screen.
Namespace Global.Medicao.UI
    Public Class frmRelacionamentoSGD
        Inherits System.Windows.Forms.Form
    End Class
End Namespace

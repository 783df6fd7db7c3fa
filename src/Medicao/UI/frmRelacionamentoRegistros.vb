' Placeholder: part P writes this screen.
Namespace Global.Medicao.UI
    Public Class frmRelacionamentoRegistros
        Inherits System.Windows.Forms.Form
    End Class
End Namespace

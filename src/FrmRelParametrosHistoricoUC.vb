' Placeholder: part F writes this screen.
Public Class FrmRelParametrosHistoricoUC
    Inherits System.Windows.Forms.Form
End Class

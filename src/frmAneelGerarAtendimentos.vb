' Placeholder: part L writes this screen.
Public Class frmAneelGerarAtendimentos
    Inherits System.Windows.Forms.Form
End Class

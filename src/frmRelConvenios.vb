' Placeholder: part K writes this screen.
Public Class frmRelConvenios
    Inherits System.Windows.Forms.Form
End Class

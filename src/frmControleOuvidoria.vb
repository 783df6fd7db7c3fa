' Placeholder: part J writes this screen.
Public Class frmControleOuvidoria
    Inherits System.Windows.Forms.Form
End Class

' Placeholder: part I writes this screen.
Public Class frmRelRessarcimento
    Inherits System.Windows.Forms.Form
End Class

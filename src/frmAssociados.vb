' Placeholder: part M writes this screen.
Public Class frmAssociados
    Inherits System.Windows.Forms.Form
End Class

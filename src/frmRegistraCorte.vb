' Placeholder: part M writes this screen.
Public Class frmRegistraCorte
    Inherits System.Windows.Forms.Form
End Class

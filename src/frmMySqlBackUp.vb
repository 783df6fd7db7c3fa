' Placeholder: part N writes this screen.
Public Class frmMySqlBackUp
    Inherits System.Windows.Forms.Form
End Class

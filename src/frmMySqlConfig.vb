' Placeholder: part N writes this screen.
Public Class frmMySqlConfig
    Inherits System.Windows.Forms.Form
End Class

' Placeholder: part N writes this screen.
Public Class frmEspelhoTabelaMedidor
    Inherits System.Windows.Forms.Form
End Class

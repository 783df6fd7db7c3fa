' Placeholder: part N writes this screen.
Public Class frmFerramentasTransferenciaEndereco
    Inherits System.Windows.Forms.Form
End Class

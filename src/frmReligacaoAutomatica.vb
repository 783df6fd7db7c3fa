' Placeholder: part N writes this screen.
Public Class frmReligacaoAutomatica
    Inherits System.Windows.Forms.Form
End Class

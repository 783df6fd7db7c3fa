' Placeholder: part L writes this screen.
Public Class frmGeraIndGer_SAC
    Inherits System.Windows.Forms.Form
End Class

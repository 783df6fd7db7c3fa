' Placeholder: part F writes this screen.
Public Class frmConverteFatwin
    Inherits System.Windows.Forms.Form
End Class

' Placeholder: part L writes this screen.
Public Class FrmFechamentoDrpDrc
    Inherits System.Windows.Forms.Form
End Class

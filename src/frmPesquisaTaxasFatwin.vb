' Placeholder: part F writes this screen.
Public Class frmPesquisaTaxasFatwin
    Inherits System.Windows.Forms.Form
End Class

' Placeholder: part O writes this screen.
Namespace Global.Apoio.UI
    Public Class frmRelErro
        Inherits System.Windows.Forms.Form
    End Class
End Namespace

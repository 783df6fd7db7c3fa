' Placeholder: part O writes this screen.
Namespace Global.Apoio.UI
    Public Class frmConfiguracoes
        Inherits System.Windows.Forms.Form
    End Class
End Namespace

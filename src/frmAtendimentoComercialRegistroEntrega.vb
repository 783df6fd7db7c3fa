' Placeholder: part D writes this screen.
Public Class frmAtendimentoComercialRegistroEntrega
    Inherits System.Windows.Forms.Form
End Class

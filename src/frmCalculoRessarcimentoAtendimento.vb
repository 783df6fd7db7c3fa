' Placeholder: part I writes this screen.
Public Class frmCalculoRessarcimentoAtendimento
    Inherits System.Windows.Forms.Form
End Class

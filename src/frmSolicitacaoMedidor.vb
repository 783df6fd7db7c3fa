' Placeholder: part N writes this screen.
Public Class frmSolicitacaoMedidor
    Inherits System.Windows.Forms.Form
End Class

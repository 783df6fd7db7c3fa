' Placeholder: part L writes this screen.
Public Class FrmInicioCompetencia
    Inherits System.Windows.Forms.Form
End Class

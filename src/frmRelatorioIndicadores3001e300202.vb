' Placeholder: part L writes this screen.
Public Class frmRelatorioIndicadores3001e300202
    Inherits System.Windows.Forms.Form
    Public Enum TipoOS
        NovaLigacao
        ReligacaoUrgencia
    End Enum
    Public Sub New(ByVal pTipoOS As TipoOS)
    End Sub
End Class

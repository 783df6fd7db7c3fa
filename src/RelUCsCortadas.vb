''' <summary>
''' Compiled Crystal report class that ImprimirRelatorioUCsCortadas instantiates directly for its
''' cut-units listing.
''' </summary>
Public Class RelUCsCortadas
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass
End Class

''' <summary>
''' A Crystal Reports report type built on the engine's ReportClass base.
''' </summary>
Public Class CorpoModeloPaisagem
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass
End Class

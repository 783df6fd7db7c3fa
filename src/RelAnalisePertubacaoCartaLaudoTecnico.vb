''' <summary>
''' Exposes a compiled Crystal report as a ReportClass subclass adding no members.
''' </summary>
Public Class RelAnalisePertubacaoCartaLaudoTecnico
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass
End Class

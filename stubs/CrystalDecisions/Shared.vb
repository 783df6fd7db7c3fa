' Stand-in for the outside library Crystal Reports (assembly CrystalDecisions), written over its
' callers in src/: the names of CrystalDecisions.Shared that they use.
Namespace CrystalDecisions.Shared

    ''' <summary>
    ''' Named by the Cached* report components for their toolbox icon.
    ''' </summary>
    Public Class ExportOptions
    End Class

    ''' <summary>
    ''' Handed to ICachedReport.GetCustomizedCacheKey.
    ''' </summary>
    Public Class RequestContext
    End Class

    ''' <summary>
    ''' Formats ReportDocument.ExportToDisk writes: this stand-in writes plain text.
    ''' </summary>
    Public Enum ExportFormatType
        Text
    End Enum

End Namespace

Imports System
Imports System.ComponentModel
Imports CrystalDecisions
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports CrystalDecisions.ReportSource

''' <summary>
''' Hands RelTermoLGPD to the report cache; the toolbox icon is the report.bmp resource in the
''' ExportOptions assembly.
''' </summary>
<ToolboxBitmap(GetType(ExportOptions), "report.bmp")> _
Public Class CachedRelTermoLGPD
   Inherits Component
   Implements ICachedReport

   Public Sub New() 
   End Sub


   ' This property determines whether or not the report should be cached.
   ' Returning false is equilvalent to not implementing this interface at all
   Public Overridable Property IsCacheable() As Boolean Implements ICachedReport.IsCacheable
      Get
         Return true
      End Get
      Set
      End Set
   End Property


   ' Specifies whether the report is shared for all users or individualized per user
   Public Overridable Property ShareDBLogonInfo() As Boolean Implements ICachedReport.ShareDBLogonInfo
      Get
         Return false
      End Get
      Set
      End Set
   End Property

   ' Specifies the length of time the report should be cached
   Public Overridable Property CacheTimeOut() As TimeSpan Implements ICachedReport.CacheTimeOut
      Get
         ' This is a shared constant, so editing it changes the timeout of every report here. The
         ' empty setter ignores assignment.
         Return CachedReportConstants.DEFAULT_TIMEOUT
      End Get
      Set
      End Set
   End Property

   ' Creates the ReportDocument object to be cached.  This function will
   ' only be executed when the report needs to be generated.
   Public Overridable Function CreateReport() As ReportDocument Implements ICachedReport.CreateReport
      ' Builds a new instance on each call; nothing is kept here between calls.
      Dim report As RelTermoLGPD = New RelTermoLGPD
      report.Site = Site

      Return report
      
   End Function

   Public Overridable Function GetCustomizedCacheKey(request As RequestContext) As String Implements ICachedReport.GetCustomizedCacheKey
      Dim key As String
      ' The request is ignored, so no per-request key is built.
      key = Nothing

      Return key
   End Function

End Class

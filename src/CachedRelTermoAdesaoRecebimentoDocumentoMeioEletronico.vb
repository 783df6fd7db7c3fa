Imports System
Imports System.ComponentModel
Imports CrystalDecisions
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports CrystalDecisions.ReportSource

''' <summary>
''' Hands RelTermoAdesaoRecebimentoDocumentoMeioEletronico to the report cache; the toolbox icon is
''' the report.bmp resource in the ExportOptions assembly.
''' </summary>
<ToolboxBitmap(GetType(ExportOptions), "report.bmp")> _
Public Class CachedRelTermoAdesaoRecebimentoDocumentoMeioEletronico
   Inherits Component
   Implements ICachedReport

   Public Sub New() 
   End Sub


   ' This property determines whether or not the report should be cached.
   ' Returning false is equilvalent to not implementing this interface at all
   Public Overridable Property IsCacheable() As Boolean Implements ICachedReport.IsCacheable
      Get
         ' The empty setter ignores assignment, so this stays True unless a subclass overrides it.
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
         Return CachedReportConstants.DEFAULT_TIMEOUT
      End Get
      Set
      End Set
   End Property

   ' Creates the ReportDocument object to be cached.  This function will
   ' only be executed when the report needs to be generated.
   Public Overridable Function CreateReport() As ReportDocument Implements ICachedReport.CreateReport
      Dim report As RelTermoAdesaoRecebimentoDocumentoMeioEletronico = New RelTermoAdesaoRecebimentoDocumentoMeioEletronico
      ' Passes on this component's site, which is Nothing when the component is not sited.
      report.Site = Site

      Return report
      
   End Function

   Public Overridable Function GetCustomizedCacheKey(request As RequestContext) As String Implements ICachedReport.GetCustomizedCacheKey
      Dim key As String
      ' The request is never read, so every request yields the same Nothing key.
      key = Nothing

      Return key
   End Function

End Class

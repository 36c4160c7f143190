''' <summary>
''' Supplies the report cache with CDCReportData documents, built fresh by CreateReport each time
''' the cache asks for one. All properties are constant: caching is on, the timeout is the library
''' default and logon info is not shared. Assignments to any property are dropped, so a subclass
''' must override the getter to alter these choices.
''' </summary>
<System.Drawing.ToolboxBitmap(GetType(CrystalDecisions.Shared.ExportOptions), "report.bmp")> _
Public Class CachedCDCReportData
  Inherits System.ComponentModel.Component
  Implements CrystalDecisions.ReportSource.ICachedReport

  Public Overridable Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument _
    Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport

    Dim rpt As New CDCReportData
    ' Copying Site lets the new report use services of whatever container hosts this component.
    rpt.Site = Site
    Return rpt
  End Function

  Public Overridable Function GetCustomizedCacheKey(ByVal request As CrystalDecisions.Shared.RequestContext) As System.String _
    Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey

    ' Returning Nothing leaves the cache with no request-specific key from this class.
    Dim key As String = Nothing
    Return key
  End Function

  Public Overridable Property CacheTimeOut() As TimeSpan _
    Implements CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut

    Get
      ' Assigning a different TimeSpan has no effect, as this getter ignores it.
      Return CrystalDecisions.ReportSource.CachedReportConstants.DEFAULT_TIMEOUT
    End Get
    Set(ByVal Value As TimeSpan)
    End Set
  End Property

  Public Overridable Property IsCacheable() As Boolean _
    Implements CrystalDecisions.ReportSource.ICachedReport.IsCacheable

    Get
      Return True
    End Get
    Set(ByVal Value As Boolean)
    End Set
  End Property

  Public Overridable Property ShareDBLogonInfo() As Boolean _
    Implements CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo

    Get
      Return False
    End Get
    Set(ByVal Value As Boolean)
    End Set
  End Property
End Class

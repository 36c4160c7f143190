''' <summary>
''' Supplies the report cache with Amplification documents: the cache calls CreateReport for a fresh
''' instance and reads the properties to decide whether and how long to keep it. Each property
''' returns a fixed value and its setter discards what is assigned, so cache behavior changes only
''' by overriding these members.
''' </summary>
<System.Drawing.ToolboxBitmap(GetType(CrystalDecisions.Shared.ExportOptions), "report.bmp")> _
Public Class CachedAmplification
  Inherits System.ComponentModel.Component
  Implements CrystalDecisions.ReportSource.ICachedReport

  Public Overridable Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument _
    Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport

    Dim rpt As New Amplification
    ' The report takes this component's Site, so services from the hosting container reach it too.
    rpt.Site = Site
    Return rpt
  End Function

  Public Overridable Function GetCustomizedCacheKey(ByVal request As CrystalDecisions.Shared.RequestContext) As System.String _
    Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey

    ' Nothing means no custom key is supplied for the request.
    Dim key As String = Nothing
    Return key
  End Function

  Public Overridable Property CacheTimeOut() As TimeSpan _
    Implements CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut

    Get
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
      ' Database logon details are not shared between cached report instances.
      Return False
    End Get
    Set(ByVal Value As Boolean)
    End Set
  End Property
End Class

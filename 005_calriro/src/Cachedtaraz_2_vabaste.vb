' Acts as the cache-aware factory for the taraz_2_vabaste report. A report cache calls
' CreateReport for a fresh instance. The fixed property values allow caching for the default
' timeout without sharing database logon information.
Option Compare Text

Imports System
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports System.ComponentModel

<ToolboxBitmap(GetType(ExportOptions), "report.bmp")> _
Public Class Cachedtaraz_2_vabaste
  Inherits Component
  Implements ICachedReport

  ''' <summary>
  ''' Every setter in this class discards its value, so these settings stay fixed unless a subclass
  ''' overrides them.
  ''' </summary>
  Public Overridable Property IsCacheable() As Boolean Implements ICachedReport.IsCacheable
    Get
      Return True
    End Get
    Set(ByVal value As Boolean)
      ' Do nothing
    End Set
  End Property

  Public Overridable Property ShareDBLogonInfo() As Boolean Implements ICachedReport.ShareDBLogonInfo
    Get
      Return False
    End Get
    Set(ByVal value As Boolean)
      ' Do nothing
    End Set
  End Property

  Public Overridable Property [CacheTimeOut]() As TimeSpan Implements ICachedReport.CacheTimeOut
    Get
      Return CachedReportConstants.DEFAULT_TIMEOUT
    End Get
    Set(ByVal value As TimeSpan)
      ' Do nothing
    End Set
  End Property

  Public Overridable Function CreateReport() As ReportDocument Implements ICachedReport.CreateReport
    Dim rpt As taraz_2_vabaste = New taraz_2_vabaste
    ' Copying this component's Site places the new report in the same container as this factory.
    rpt.Site = Me.Site
    Return rpt
  End Function

  ''' <summary>
  ''' Always returns Nothing, so no key is built from the request.
  ''' </summary>
  Public Overridable Function GetCustomizedCacheKey(ByVal request As RequestContext) As String Implements ICachedReport.GetCustomizedCacheKey
    Dim key As String = Nothing
    Return key
  End Function

End Class

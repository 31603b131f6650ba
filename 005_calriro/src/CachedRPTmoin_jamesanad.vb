' Supplies a Crystal Reports cache with RPTmoin_jamesanad reports. Each CreateReport call builds a
' new report sited like this component. The properties return constant settings: cacheable, no
' shared database logon, and the shared default timeout. No cache key of its own is offered.
Option Compare Text

Imports System.ComponentModel
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared

<ToolboxBitmap(GetType(ExportOptions), "report.bmp")> _
Public Class CachedRPTmoin_jamesanad
    Inherits Component
    Implements ICachedReport
    ''' <summary>
    ''' Every setter in this class discards its value, so assigning these properties never changes
    ''' what the getters return.
    ''' </summary>
    Public Overridable Property IsCacheable() As Boolean Implements ICachedReport.IsCacheable
        Get
            Return True
        End Get
        Set(ByVal Value As Boolean)
            ' do nothing
        End Set
    End Property

    Public Overridable Property ShareDBLogonInfo() As Boolean Implements ICachedReport.ShareDBLogonInfo
        Get
            Return False
        End Get
        Set(ByVal Value As Boolean)
            ' do nothing
        End Set
    End Property

    Public Overridable Property CacheTimeOut() As TimeSpan Implements ICachedReport.CacheTimeOut
        Get
            Return CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set(ByVal Value As TimeSpan)
            ' do nothing
        End Set
    End Property

    Public Overridable Function CreateReport() As ReportDocument Implements ICachedReport.CreateReport
        Dim rpt As New RPTmoin_jamesanad()
        ' Handing over this component's Site places the new report in the same container, so it
        ' can reach the same services.
        rpt.Site = Me.Site
        Return rpt
    End Function

    Public Overridable Function GetCustomizedCacheKey(ByVal request As RequestContext) As String Implements ICachedReport.GetCustomizedCacheKey
        Dim key As String = Nothing

        'The default cache key is produced internally by CR

        Return key
    End Function
End Class

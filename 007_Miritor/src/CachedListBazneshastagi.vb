' Wraps the ListBazneshastagi report as a Crystal Reports cached report source. CreateReport
' builds a fresh report instance on this component's site. The ICachedReport properties return
' fixed values and ignore any value assigned to them.
Option Strict Off
Option Explicit On

Imports System.ComponentModel

''' <summary>
''' The toolbox icon is the "report.bmp" resource, looked up beside the
''' CrystalDecisions.Shared.ExportOptions type.
''' </summary>
<ToolboxBitmap(GetType(CrystalDecisions.Shared.ExportOptions), "report.bmp")> _
Public Class CachedListBazneshastagi
    Inherits Component
    Implements CrystalDecisions.ReportSource.ICachedReport

#Region " Constructors "

    Public Sub New()
    End Sub
#End Region

#Region " Properties "

    ''' <summary>
    ''' Each getter here returns a constant and each setter discards its value. Caching therefore
    ''' stays on, database logon info is not shared, and the library's default timeout applies.
    ''' </summary>
    Public Overridable Property IsCacheable() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.IsCacheable
        Get
            Return True
        End Get
        Set(ByVal Value As Boolean)
        End Set
    End Property

    Public Overridable Property ShareDBLogonInfo() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo
        Get
            Return False
        End Get
        Set(ByVal Value As Boolean)
        End Set
    End Property

    Public Overridable Property CacheTimeOut() As TimeSpan Implements CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut
        Get
            Return CrystalDecisions.ReportSource.CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set(ByVal Value As TimeSpan)
        End Set
    End Property

#End Region

#Region " Methods "

    ''' <summary>
    ''' A new report is built on every call. The report is given this component's Site, so it sits
    ''' in the same container as the component.
    ''' </summary>
    Public Overridable Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport
        Dim rpt As New ListBazneshastagi
        rpt.Site = Site
        Return rpt
    End Function

    Public Overridable Function GetCustomizedCacheKey(ByVal request As CrystalDecisions.Shared.RequestContext) As String Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
        ' The request is never read, and the key returned is always Nothing.
        Dim key As String = Nothing
        Return key
    End Function

#End Region

End Class

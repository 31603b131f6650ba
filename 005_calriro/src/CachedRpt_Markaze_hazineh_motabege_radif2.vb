' Exposes Rpt_Markaze_hazineh_motabege_radif2 to Crystal report caching through ICachedReport. Its
' caching settings are fixed, every setter drops the assigned value, and CreateReport builds a
' fresh report on each call. Option Compare Text makes string comparisons in this file
' case-insensitive.
Option Compare Text

Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports System.ComponentModel

<Global.System.Drawing.ToolboxBitmap(GetType(CrystalDecisions.Shared.ExportOptions), "report.bmp")>  _
Public Class CachedRpt_Markaze_hazineh_motabege_radif2
    Inherits System.ComponentModel.Component
    Implements CrystalDecisions.ReportSource.ICachedReport

    Public Sub New()
        MyBase.New
    End Sub

    ''' <summary>
    ''' Always true. The setter discards its value, so assigning False does not turn caching off.
    ''' </summary>
    Public Overridable Property IsCacheable() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.IsCacheable
        Get
            Return true
        End Get
        Set(ByVal value As Boolean)
        End Set
    End Property

    ''' <summary>
    ''' Always false, whatever is assigned.
    ''' </summary>
    Public Overridable Property ShareDBLogonInfo() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo
        Get
            Return false
        End Get
        Set(ByVal Value As Boolean)
        End Set
    End Property

    Public Overridable Property CacheTimeOut() As TimeSpan Implements CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut
        Get
            Return CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set(ByVal Value As TimeSpan)
        End Set
    End Property

    Public Overridable Function CreateReport() As ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport
        Dim rpt As Rpt_Markaze_hazineh_motabege_radif2 = New Rpt_Markaze_hazineh_motabege_radif2
        ' Passing on this component's Site puts the new report in the same container context.
        rpt.Site = Me.Site
        Return rpt
    End Function

    Public Overridable Function GetCustomizedCacheKey(ByVal request As CrystalDecisions.Shared.RequestContext) As String Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
        ' Every request gets Nothing, so no request-specific key comes from this class.
        Dim key As String = Nothing
        Return key
    End Function
End Class

Option Strict Off
Option Explicit On
Imports System.ComponentModel
Imports System.Drawing.Design
Imports System.Drawing.Printing
Imports CrystalDecisions
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports System

<ToolboxBitmap(GetType(ExportOptions), "report.bmp")> _
Public Class CachedSanade_DastorPay
    Inherits Component
    Implements ICachedReport

    ''' <summary>
    ''' Always true, so the report source may cache this report. Assignments are ignored.
    ''' </summary>
    Public Overridable Property IsCacheable() As Boolean Implements ICachedReport.IsCacheable
        Get
            Return true
        End Get
        Set
            'Do nothing
        End Set
    End Property

    ''' <summary>
    ''' Fixed at false, so cached copies are not shared across database logons. The setter discards
    ''' any assigned value.
    ''' </summary>
    Public Overridable Property ShareDBLogonInfo() As Boolean Implements ICachedReport.ShareDBLogonInfo
        Get
            Return false
        End Get
        Set
            'Do nothing
        End Set
    End Property

    ''' <summary>
    ''' Always the library's default timeout. Assignments are ignored.
    ''' </summary>
    Public Overridable Property CacheTimeOut() As TimeSpan Implements ICachedReport.CacheTimeOut
        Get
            Return CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set
            'Do nothing
        End Set
    End Property

    Public Overridable Function CreateReport() As ReportDocument Implements ICachedReport.CreateReport
        Dim rpt as Sanade_DastorPay
    rpt = New Sanade_DastorPay
    ' Passing on this component's site lets the new report reach the same container and services
    ' as this wrapper.
    rpt.Site = Me.Site
    return rpt
    End Function

    Public Overridable Function GetCustomizedCacheKey(request as RequestContext) As String Implements ICachedReport.GetCustomizedCacheKey
        ' The key returned by this method is used to look up the cached report.  
        ' If you return Nothing, the ReportSource framework will use an
        ' internal default      key.
        ' The following example uses the internal default caching
        Dim key as string = nothing
    return key
    End Function
End Class

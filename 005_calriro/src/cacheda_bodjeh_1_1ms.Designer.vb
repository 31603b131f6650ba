Option Compare Text
Option Explicit On
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
<ToolboxBitmap(GetType(ExportOptions), "report.bmp")>  _
Public Class Cacheda_bodjeh_1_1ms
    Inherits System.ComponentModel.Component
    Implements ICachedReport

    Public Sub New()
        MyBase.New
    End Sub

    Public Overridable Property IsCacheable() As Boolean Implements ICachedReport.IsCacheable
        Get
            Return true
        End Get
        Set
        End Set
    End Property

    Public Overridable Property ShareDBLogonInfo() As Boolean Implements ICachedReport.ShareDBLogonInfo
        Get
            Return false
        End Get
        Set
        End Set
    End Property

    Public Overridable Property CacheTimeOut() As TimeSpan Implements ICachedReport.CacheTimeOut
        Get
            Return CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set
        End Set
    End Property

    Public Overridable Function CreateReport() As ReportDocument Implements ICachedReport.CreateReport
		Dim result As a_bodjeh_1_1ms = New a_bodjeh_1_1ms
		result.Site = Me.Site
        Return result
    End Function

    Public Overridable Function GetCustomizedCacheKey(ByVal request As RequestContext) As String Implements ICachedReport.GetCustomizedCacheKey
        Dim key As String
        key = Nothing
        Return key
    End Function
End Class

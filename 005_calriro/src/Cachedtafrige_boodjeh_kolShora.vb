' Supplies a Crystal Reports cache with new instances of the tafrige_boodjeh_kolShora report
' through ICachedReport. The cache settings are fixed: each getter returns a constant and each
' setter discards its value, so assigning IsCacheable, ShareDBLogonInfo or CacheTimeOut changes
' nothing. CreateReport builds a fresh report on every call.
Imports System.ComponentModel
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports CrystalDecisions.ReportSource
<Global.System.Drawing.ToolboxBitmapAttribute(GetType(ExportOptions), "report.bmp")> _
Public Class Cachedtafrige_boodjeh_kolShora
    Inherits Component
    Implements ICachedReport

    Public Sub New()
        MyBase.New()
    End Sub

    <Global.System.ComponentModel.Browsable(False)> _
    Public Overridable Property IsCacheable() As Boolean Implements ICachedReport.IsCacheable
        Get
            Return True
        End Get
        Set(ByVal Value As Boolean)
        End Set
    End Property

    <Global.System.ComponentModel.Browsable(False)> _
    Public Overridable Property ShareDBLogonInfo() As Boolean Implements ICachedReport.ShareDBLogonInfo
        Get
            Return False
        End Get
        Set(ByVal Value As Boolean)
        End Set
    End Property

    <Global.System.ComponentModel.Browsable(False)> _
    Public Overridable Property CacheTimeOut() As TimeSpan Implements ICachedReport.CacheTimeOut
        Get
            ' The timeout comes from the shared default constant, not from a value stored on this
            ' component.
            Return CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set(ByVal Value As TimeSpan)
        End Set
    End Property

    Public Overridable Function CreateReport() As ReportDocument Implements ICachedReport.CreateReport
        Dim rpt As tafrige_boodjeh_kolShora = New tafrige_boodjeh_kolShora()
        ' Passing on the Site places the new report in the same container as this wrapper.
        rpt.Site = Me.Site
        Return rpt
    End Function

    ''' <summary>
    ''' Every request gets Nothing, so no per-request key is supplied.
    ''' </summary>
    Public Overridable Function GetCustomizedCacheKey(ByVal request As RequestContext) As String Implements ICachedReport.GetCustomizedCacheKey
        Dim key As String = Nothing
        Return key
    End Function

End Class

Option Compare Text

Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System
Imports System.ComponentModel
Imports System.Drawing


<ToolboxBitmap(GetType(ExportOptions), "report.bmp")> _
Public Class Cachedvosol_chek_melat3_3
    Inherits Component
    Implements ICachedReport
    '************************************************************************
    'Remove this constructor and set the Version number to regenerate the 
    'saved report.
    '************************************************************************
    Public Sub New()
    End Sub

#Region "ICachedReport Methods"
    ''' <summary>
    ''' Indicates if the report should be cached.
    ''' </summary>
    Public Overridable Property IsCacheable() As Boolean Implements ICachedReport.IsCacheable
        Get
            ' The setter ignores its value, so this report is always cacheable whatever a
            ' caller assigns.
            Return True
        End Get
        Set(ByVal Value As Boolean)
        End Set
    End Property

    Public Overridable Property ShareDBLogonInfo() As Boolean Implements ICachedReport.ShareDBLogonInfo
        Get
            ' Always false and the setter is ignored, so cached instances never share database
            ' logon info.
            Return False
        End Get
        Set(ByVal Value As Boolean)
        End Set
    End Property

    ''' <summary>
    ''' The number of minutes to store a cached report before expiring the cached report.
    ''' </summary>
    Public Overridable Property CacheTimeOut() As TimeSpan Implements ICachedReport.CacheTimeOut
        Get
            ' Assignments are discarded; expiry is always the library's default timeout.
            Return CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set(ByVal Value As TimeSpan)
        End Set
    End Property

    ''' <summary>
    ''' Creates or retrieves an instance of the report that is to be cached.
    ''' </summary>
    Public Overridable Function CreateReport() As ReportDocument Implements ICachedReport.CreateReport
        ' Each call builds a fresh report; reuse is left to the cache.
        Dim report As vosol_chek_melat3_3 = New vosol_chek_melat3_3
        ' The new report takes this wrapper's site, so it is hosted in the same container as
        ' the component that created it.
        report.Site = Me.Site
        Return report
    End Function

    ''' <summary>
    ''' Provides an identifier that is used to store and retrieve the cached report from the cache.
    ''' </summary>
    Public Overridable Function GetCustomizedCacheKey(ByVal request As RequestContext) As String Implements ICachedReport.GetCustomizedCacheKey
        ' By default, null is returned. The ReportSource's default key, a combination of the report name
        ' along with all the report parameters, will be used to identify the cache instance.
        Dim key As String = Nothing
        Return key
    End Function

#End Region

End Class

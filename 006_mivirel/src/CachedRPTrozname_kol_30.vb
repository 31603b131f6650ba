''' <summary>
''' Gives Crystal Reports a report source it may cache. All three settings are fixed, because their
''' setters discard any value.
''' </summary>
<Global.System.Drawing.ToolboxBitmapAttribute(GetType(CrystalDecisions.[Shared].ExportOptions), "report.bmp")> Public Class CachedRPTrozname_kol_30
    Inherits System.ComponentModel.Component
    Implements CrystalDecisions.ReportSource.ICachedReport
#Region " Component Designer generated code "
    Public Sub New()
        MyBase.New()
    End Sub
#End Region
    
    'IcachedReport Methods
    
    'Gets or sets a value indicating if the report object is able to be cached.
    
    Public Overridable Property IsCacheable() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.IsCacheable
        Get
            ' Always true; assignments are ignored.
            Return true
        End Get
        Set
            'do nothing
        End Set
    End Property
    
    'Gets or sets a value indicating if the Database.Tables(x).LogonInfo should be shared with the rest of the tables
    'in the report.
    
    Public Overridable Property ShareDBLogonInfo() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo
        Get
            ' Always false, so each table keeps its own logon info.
            Return false
        End Get
        Set
            'do nothing
        End Set
    End Property
    
    'Gets or sets the amount of time before the report expires. When the report expires, it will no longer
    'be stored in the cache
    
    Public Overridable Property CacheTimeOut() As System.TimeSpan Implements CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut
        Get
            ' Uses the library's default timeout; assigning a new TimeSpan does nothing.
            Return CrystalDecisions.ReportSource.CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set
            'do nothing
        End Set
    End Property
    
    Public Overridable Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport
        Dim report As RPTrozname_kol_30 = New RPTrozname_kol_30
        ' Every call builds a new report, so one caller's parameters never reach another. It is
        ' placed in this component's Site.
        report.Site = Site
        CreateReport = report
    End Function
    
    Public Overridable Function GetCustomizedCacheKey(ByVal request As CrystalDecisions.[Shared].RequestContext) As String Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
        ' Always Nothing, so no custom cache key is added.
        Dim key As String = Nothing
        Return key
    End Function
End Class

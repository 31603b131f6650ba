''' <summary>
''' Gives Crystal Reports a report source it may cache. Every property setter here is ignored, so
''' these settings can only be changed in code.
''' </summary>
<Global.System.Drawing.ToolboxBitmapAttribute(GetType(CrystalDecisions.[Shared].ExportOptions), "report.bmp")> Public Class CachedRPTrozname_kol_28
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
            ' Assigning IsCacheable has no effect; this getter always returns true.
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
            ' Each table keeps its own logon info; this always returns false.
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
            Return CrystalDecisions.ReportSource.CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set
            'do nothing
        End Set
    End Property
    
    Public Overridable Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport
        Dim report As RPTrozname_kol_28 = New RPTrozname_kol_28
        ' A new report is built on every call and placed in the same Site as this component.
        report.Site = Site
        CreateReport = report
    End Function
    
    Public Overridable Function GetCustomizedCacheKey(ByVal request As CrystalDecisions.[Shared].RequestContext) As String Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
        ' Always Nothing, whatever the request holds, so no custom cache key is added.
        Dim key As String = Nothing
        Return key
    End Function
End Class

''' <summary>
''' Gives Crystal Reports a cacheable source for RPTroznem_moin. Setters are empty, so these values
''' are fixed.
''' </summary>
<Global.System.Drawing.ToolboxBitmapAttribute(GetType(CrystalDecisions.[Shared].ExportOptions), "report.bmp")> Public Class CachedRPTroznem_moin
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
            ' Always true; the setter ignores any value.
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
            Return CrystalDecisions.ReportSource.CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set
            'do nothing
        End Set
    End Property
    
    Public Overridable Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport
        Dim report As RPTroznem_moin = New RPTroznem_moin
        ' RPTroznem_moin orders its parameters differently from the RPTrozname_kol reports:
        ' count_r is index 0 and sanadaz is index 7. Set parameters by name, not index. A new
        ' instance is built on every call.
        report.Site = Site
        CreateReport = report
    End Function
    
    Public Overridable Function GetCustomizedCacheKey(ByVal request As CrystalDecisions.[Shared].RequestContext) As String Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
        ' Always Nothing; no custom cache key is added.
        Dim key As String = Nothing
        Return key
    End Function
End Class

''' <summary>
''' Gives Crystal Reports a report source it may cache. Setters are empty, so assignments from a
''' designer or caller change nothing.
''' </summary>
<Global.System.Drawing.ToolboxBitmapAttribute(GetType(CrystalDecisions.[Shared].ExportOptions), "report.bmp")> Public Class CachedRPTrozname_kol_29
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
            ' Always true; the setter ignores any value it is given.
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
            ' Logon info is never shared between tables; this always returns false.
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
        Dim report As RPTrozname_kol_29 = New RPTrozname_kol_29
        ' Each call returns a separate instance, so callers never share parameter values. It takes
        ' this component's Site.
        report.Site = Site
        CreateReport = report
    End Function
    
    Public Overridable Function GetCustomizedCacheKey(ByVal request As CrystalDecisions.[Shared].RequestContext) As String Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
        ' No custom key is built; the result is Nothing for every request.
        Dim key As String = Nothing
        Return key
    End Function
End Class

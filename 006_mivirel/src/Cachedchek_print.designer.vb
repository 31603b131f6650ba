Option Strict On
Option Explicit On


#Region "Class Definition"

'''<summary>
'''Provides a common interface allowing report clients to use a CachedReport object
'''without knowledge of the report type or having a direct reference to it
'''</summary>
<ToolboxBitmap(GetType(CrystalDecisions.Shared.ExportOptions), "report.bmp")> _
Public Class Cachedchek_print
    Inherits System.ComponentModel.Component
    Implements CrystalDecisions.ReportSource.ICachedReport


#Region " CachedReport Constructor "

    Public Sub New()
        MyBase.New()
    End Sub

#End Region


#Region "Methods"

    Public Overridable Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport
        Dim report As chek_print = New chek_print
        report.Site = Me.Site
        Return report
    End Function


    Public Overridable Function GetCustomizedCacheKey(ByVal request As CrystalDecisions.Shared.RequestContext) As System.String Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
        Dim key As String
        'The default cache Key is generated in code; 
        'To customize the cache Key, modify the code in this function.
        'Return the customized cache key.  
        key = Nothing
        Return key
    End Function

#End Region


#Region "Properties"

    Public Overridable Property IsCacheable() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.IsCacheable
        Get
            Return True
        End Get
        Set(ByVal value As Boolean)
        End Set
    End Property


    Public Overridable Property ShareDBLogonInfo() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo
        Get
            Return False
        End Get
        Set(ByVal value As Boolean)
        End Set
    End Property


    Public Overridable Property CacheTimeOut() As TimeSpan Implements CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut
        Get
            Return CrystalDecisions.ReportSource.CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set(ByVal value As TimeSpan)
        End Set
    End Property


#End Region
End Class

#End Region

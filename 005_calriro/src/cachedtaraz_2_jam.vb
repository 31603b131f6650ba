Option Compare Text
Option Strict On
Option Explicit On


Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports System
Imports System.ComponentModel
Imports System.Drawing.Printing

'''<summary>
'''This class provides a design time wrapper for the CrystalReport taraz_2_jam.rpt
'''Use this class to display and print reports from a report viewer.
'''</summary>
<ToolboxBitmap(GetType(ExportOptions), "report.bmp")> _
Public Class Cachedtaraz_2_jam
    Inherits Component
    Implements ICachedReport
    
    'Indicates if Report is cacheable
    Public Overridable Property IsCacheable() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.IsCacheable
        Get
            ' Fixed at True, and the setter ignores assignments, so a caller cannot turn caching
            ' off through this property.
            Return True
        End Get
        Set
            'Do nothing
        End Set
    End Property
    
    'Specify if Report is sharable
    Public Overridable Property ShareDBLogonInfo() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo
        Get
            ' Always False and not settable, so this cached report never shares a database logon
            ' with other reports.
            Return False
        End Get
        Set
            'Do nothing
        End Set
    End Property
    
    'Specify the CacheDuration
    Public Overridable Property CacheTimeOut() As TimeSpan Implements CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut
        Get
            Return CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set
            'Do nothing
        End Set
    End Property
    
    'Use this to create a Report
    Public Overridable Function CreateReport() As ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport
        ' A new report object on every call; copying Site places it in the same design container
        ' as this component.
        Dim rptDoc As taraz_2_jam = New taraz_2_jam
        rptDoc.Site = Me.Site
        Return rptDoc
    End Function 'CreateReport
    
    'Use this to obtain the Customized Cache Key
    Public Overridable Function GetCustomizedCacheKey(ByVal request As RequestContext) As String Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
        ' Always Nothing, so no cache key is built from the request.
        Dim key As String = Nothing
        Return key
    End Function 'GetCustomizedCacheKey
End Class 'Cachedtaraz_2_jam

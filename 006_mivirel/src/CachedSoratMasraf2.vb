' Adapts the SoratMasraf2 report to ICachedReport so that Crystal Reports' report cache can create
' copies on demand. Cacheability, logon sharing and timeout are constants. CreateReport builds one
' new document per call and passes along this component's Site.
Imports System
Imports System.ComponentModel
Imports System.Drawing
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports CrystalDecisions.Windows.Forms

''' <summary>
''' The designer toolbox shows the "report.bmp" resource resolved next to ExportOptions.
''' </summary>
<ToolboxBitmapAttribute(GetType(ExportOptions),"report.bmp")>
Public Class CachedSoratMasraf2
    Inherits Component
    Implements ICachedReport

    Public Sub New()
        MyBase.New
    End Sub
    
    ''' <summary>
    ''' Assignments are ignored, so cacheability stays true whatever a caller sets.
    ''' </summary>
    Public Overridable Property IsCacheable() As Boolean Implements ICachedReport.IsCacheable
        Get
            Return true
        End Get
        Set
        End Set
    End Property

    ''' <summary>
    ''' Always false, and writes to it have no effect.
    ''' </summary>
    Public Overridable Property ShareDBLogonInfo() As Boolean Implements ICachedReport.ShareDBLogonInfo
        Get
            Return false
        End Get
        Set
        End Set
    End Property

    ''' <summary>
    ''' Returns the shared default, so a timeout set on this instance is lost.
    ''' </summary>
    Public Overridable Property CacheTimeOut() As TimeSpan Implements ICachedReport.CacheTimeOut
        Get
            Return CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set
        End Set
    End Property
    
    ''' <summary>
    ''' A new SoratMasraf2 is created on every call, and the Site is copied before it is returned.
    ''' </summary>
    Public Overridable Function CreateReport() As ReportDocument Implements ICachedReport.CreateReport
        Dim report As SoratMasraf2 = New SoratMasraf2()
        report.Site = Site
        Return report
    End Function

    ''' <summary>
    ''' No request data is read; the result is Nothing in every case.
    ''' </summary>
    Public Overridable Function GetCustomizedCacheKey(ByVal request As CrystalDecisions.Shared.RequestContext) As String Implements ICachedReport.GetCustomizedCacheKey
        Dim key As String = Nothing

        Return key
    End Function
End Class

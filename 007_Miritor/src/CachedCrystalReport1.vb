Option Explicit On

Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports System
Imports System.ComponentModel

''' <summary>
''' Cache descriptor for CrystalReport1. Each property returns a constant, and its setter discards
''' the assigned value, so changing behavior means overriding in a subclass.
''' </summary>
<Global.System.Drawing.ToolboxBitmap(GetType(CrystalDecisions.Shared.ExportOptions), "report.bmp")> _
Public Class CachedCrystalReport1
    Inherits Component
    Implements ICachedReport

#Region " Cache Data Property "


    ''' <summary>
    ''' Defines if data should be cached or refreshed when report is loaded.
    ''' </summary>
    Public Overridable Property IsCacheable() As Boolean Implements ICachedReport.IsCacheable
        Get
            ' Always True: the data is cached, and assignments are ignored.
            Return True
        End Get
        Set(value As Boolean)
        End Set
    End Property

#End Region

#Region " Shared Cache Property "

    ''' <summary>
    ''' Defines if the report is cached per user or application wide.
    ''' </summary>
    Public Overridable Property ShareDBLogonInfo() As Boolean Implements ICachedReport.ShareDBLogonInfo
        Get
            ' False means entries are kept per user rather than application wide.
            Return False
        End Get
        Set(value As Boolean)
        End Set
    End Property

#End Region

#Region " Cache Timeout Property "


    ''' <summary>
    ''' Determines length of time (in minutes) that report is held in cache
    ''' </summary>
    Public Overridable Property CacheTimeOut() As TimeSpan Implements ICachedReport.CacheTimeOut
        Get
            ' The shared default timeout, so editing DEFAULT_TIMEOUT affects every cached report
            ' using it.
            Return CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set(value As TimeSpan)
        End Set
    End Property

#End Region

#Region " Create Report Instance "


    ''' <summary>
    ''' Creates an instance of the Report
    ''' </summary>
    Public Overridable Function CreateReport() As ReportDocument Implements ICachedReport.CreateReport
        Dim rptDoc As ReportDocument = Nothing

        ' A fresh CrystalReport1 each call; no reference is held here, so the caller owns and
        ' disposes it.
        rptDoc = New CrystalReport1
        ' Forwards this component's Site so the report joins the same container; outside a
        ' designer this is Nothing.
        rptDoc.Site = Site

        Return rptDoc
    End Function

#End Region

#Region " Get Unique String for this report instance to be used as Key to Cache "


    ''' <summary>
    ''' Override this method to provide a specific key, if multiple instances of the report are cached
    ''' </summary>
    Public Overridable Function GetCustomizedCacheKey(request As RequestContext) As String Implements ICachedReport.GetCustomizedCacheKey
        Dim key As String = Nothing

        'If the key is nothing, the caching code will generate a unique key
        'Note that the default key is generated based on user information (if Shared is false) 
        'and you should really only override it if special processing is required
        'If the report has parameters that could affect the data or if you 
        'need some of the parameter info to generate the cache key, those parameters
        'values can be extracted form the request
        Return key
    End Function

#End Region

End Class

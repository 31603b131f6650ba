Option Explicit On

Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports System
Imports System.ComponentModel

''' <summary>
''' Cache descriptor for groh_hesabha. Every property returns a constant and ignores assignment; a
''' subclass override is the only way to change one.
''' </summary>
<Global.System.Drawing.ToolboxBitmap(GetType(CrystalDecisions.Shared.ExportOptions), "report.bmp")> _
Public Class Cachedgroh_hesabha
    Inherits Component
    Implements ICachedReport

#Region " Cache Data Property "


    ''' <summary>
    ''' Defines if data should be cached or refreshed when report is loaded.
    ''' </summary>
    Public Overridable Property IsCacheable() As Boolean Implements ICachedReport.IsCacheable
        Get
            ' Always True, so data is cached; assigning False does nothing.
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
            ' False keeps the cache per user instead of application wide.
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
            ' Shared default timeout; changing DEFAULT_TIMEOUT changes it for all reports using
            ' it.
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

        ' New instance on each call with no reference kept, so the caller owns and disposes it.
        rptDoc = New groh_hesabha
        ' Forwards this component's Site; it is Nothing when the component is not sited.
        rptDoc.Site = Site

        Return rptDoc
    End Function

#End Region

#Region " Get Unique String for this report instance to be used as Key to Cache "


    ''' <summary>
    ''' Override this method to provide a specific key, if multiple instances of the report are cached
    ''' </summary>
    Public Overridable Function GetCustomizedCacheKey(request As RequestContext) As String Implements ICachedReport.GetCustomizedCacheKey
        ' The date parameter is not read from the request here, so the key is whatever the caching
        ' code derives by default.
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

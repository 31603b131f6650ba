' Implements ICachedReport so a Crystal Reports cache can build and hold kardekes_kala_m reports.
' Each property returns a constant and ignores assignment, and CreateReport is the single factory
' point.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports CrystalDecisions
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Drawing.Design

<Global.System.Drawing.ToolboxBitmapAttribute(GetType(Global.CrystalDecisions.Shared.ExportOptions), "report.bmp")> _
Public Class Cachedkardekes_kala_m
    Inherits Component
	
	Implements ICachedReport
	
	Public Sub New()
		MyBase.New
	End Sub
	
	Public Overridable Overloads Property IsCacheable() As Boolean Implements ICachedReport.IsCacheable
		Get
			Return true
		End Get
		Set
		End Set
	End Property
	
	Public Overridable Overloads Property ShareDBLogonInfo() As Boolean Implements ICachedReport.ShareDBLogonInfo
		Get
			Return false
		End Get
		Set
		End Set
	End Property
	
	Public Overridable Overloads Property CacheTimeOut() As TimeSpan Implements ICachedReport.CacheTimeOut
		Get
			Return CachedReportConstants.DEFAULT_TIMEOUT
		End Get
		Set
		End Set
	End Property
	
	''' <summary>
	''' A new kardekes_kala_m report is made per call and given this component's Site, so it is
	''' hosted alongside its creator.
	''' </summary>
	Public Overridable Function CreateReport() As ReportDocument Implements ICachedReport.CreateReport
		Dim report As kardekes_kala_m = New kardekes_kala_m
		report.Site = Me.Site
		Return report
	End Function
	
	''' <summary>
	''' The return value is always Nothing, so this class never customises the cache key from the
	''' request.
	''' </summary>
	Public Overridable Function GetCustomizedCacheKey(ByVal request As RequestContext) As String Implements ICachedReport.GetCustomizedCacheKey
  Return Nothing
	End Function
End Class

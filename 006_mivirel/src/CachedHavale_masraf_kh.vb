' Supplies the Havale_masraf_kh report to a Crystal Reports cache through the ICachedReport
' contract. Each property getter returns a fixed value and each setter discards its input, so the
' caching behaviour cannot be changed at runtime. CreateReport is the only member that builds
' anything.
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
Public Class CachedHavale_masraf_kh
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
	''' Builds a new report on every call. It passes this component's Site to the report so both
	''' share one container.
	''' </summary>
	Public Overridable Function CreateReport() As ReportDocument Implements ICachedReport.CreateReport
		Dim report As Havale_masraf_kh = New Havale_masraf_kh
		report.Site = Me.Site
		Return report
	End Function
	
	''' <summary>
	''' The key starts as Nothing and is never assigned, so the request context has no effect on the
	''' cache key.
	''' </summary>
	Public Overridable Function GetCustomizedCacheKey(ByVal request As RequestContext) As String Implements ICachedReport.GetCustomizedCacheKey
		Dim key As String = Nothing
		Return key
	End Function
End Class

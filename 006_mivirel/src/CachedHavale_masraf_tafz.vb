' Lets a Crystal Reports cache create and reuse Havale_masraf_tafz report instances by
' implementing ICachedReport. Caching is on, database logon information is not shared, and the
' timeout is the library's default constant. Setters are empty, so assigning any of these
' properties has no effect.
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
Public Class CachedHavale_masraf_tafz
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
	''' Every call creates a separate Havale_masraf_tafz instance and gives it this component's
	''' Site.
	''' </summary>
	Public Overridable Function CreateReport() As ReportDocument Implements ICachedReport.CreateReport
		Dim report As Havale_masraf_tafz = New Havale_masraf_tafz
		report.Site = Me.Site
		Return report
	End Function
	
	''' <summary>
	''' Returns Nothing for every request, so no request-specific key is supplied.
	''' </summary>
	Public Overridable Function GetCustomizedCacheKey(ByVal request As RequestContext) As String Implements ICachedReport.GetCustomizedCacheKey
  Return Nothing
	End Function
End Class

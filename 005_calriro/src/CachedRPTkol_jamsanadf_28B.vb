' Exposes the Crystal report RPTkol_jamsanadf_28B through the ICachedReport interface, so a
' report-caching host can ask for new instances. The host reads fixed caching settings from the
' three properties and calls CreateReport for a fresh report that shares this component's Site.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports System.ComponentModel

<ToolboxBitmap(GetType(ExportOptions), "report.bmp")> _
Public Class CachedRPTkol_jamsanadf_28B
	Inherits Component
	Implements ICachedReport
#Region " ICachedReport Members "

	''' <summary>
	''' Each setter in this region discards its value, so IsCacheable, ShareDBLogonInfo and
	''' CacheTimeOut always return the constants in their getters.
	''' </summary>
	Public Overridable Property IsCacheable() As Boolean Implements ICachedReport.IsCacheable
		Get
			Return True
		End Get
		Set(ByVal Value As Boolean)
		End Set
	End Property

	Public Overridable Property ShareDBLogonInfo() As Boolean Implements ICachedReport.ShareDBLogonInfo
		Get
			Return False
		End Get
		Set(ByVal Value As Boolean)
		End Set
	End Property

	Public Overridable Property CacheTimeOut() As TimeSpan Implements ICachedReport.CacheTimeOut
		Get
			Return CachedReportConstants.DEFAULT_TIMEOUT
		End Get
		Set(ByVal Value As TimeSpan)
		End Set
	End Property

	Public Overridable Function CreateReport() As ReportDocument Implements ICachedReport.CreateReport
		Dim rpt As RPTkol_jamsanadf_28B = New RPTkol_jamsanadf_28B
		' The new report takes this component's Site, putting it in the same container context.
		rpt.Site = Me.Site
		Return rpt
	End Function

	Public Overridable Function GetCustomizedCacheKey(ByVal request As RequestContext) As String Implements ICachedReport.GetCustomizedCacheKey
		' Always returns Nothing, so no request data is added to the cache key.
		Dim key As String = Nothing

		Return key
	End Function

#End Region
End Class

Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared

''' <summary>
'''Cached intance factory for ReportDocument
''' </summary>
<ToolboxBitmap(GetType(ExportOptions), "report.bmp")> _
Public Class CachedrptVendas15r
Inherits System.ComponentModel.Component
Implements ICachedReport

''' <summary>
''' Indicates if caching is activated or not
''' </summary>
Public Overridable Property IsCacheable() As Boolean Implements ICachedReport.IsCacheable
	Get
		' Always true; the empty Set block discards any assigned value.
		Return true
	End Get
	Set
	End Set
End Property
''' <summary>
''' Declares if the database logon info is shared or not
''' </summary>
Public Overridable Property ShareDBLogonInfo() As Boolean Implements ICachedReport.ShareDBLogonInfo
	Get
		Return false
	End Get
	Set
	End Set
End Property
''' <summary>
''' Indicates cache expiration timeout
''' </summary>
Public Overridable Property CacheTimeOut() As TimeSpan Implements ICachedReport.CacheTimeOut
	Get
		Return CachedReportConstants.DEFAULT_TIMEOUT
	End Get
	Set
	End Set
End Property

''' <summary>
''' Creates the ReportDocument instance
''' </summary>
Public Overridable Function CreateReport() As ReportDocument Implements ICachedReport.CreateReport
	' Builds a new report on every call; this factory keeps no instance between calls.
	Dim rpt As New rptVendas15r
	' Hands over this component's site, which is Nothing unless the component sits in a
	' container.
	rpt.Site = Me.Site
	Return rpt
End Function

''' <summary>
''' Returns customized cache key
''' </summary>
''' <param name="request">Current request context</param>
''' <returns>A cache key. The default key is null</returns>
Public Overridable Function GetCustomizedCacheKey(ByVal request As CrystalDecisions.Shared.RequestContext) As String Implements ICachedReport.GetCustomizedCacheKey
	' The request is never read, so every request gets the same Nothing key.
	Dim key As String = Nothing
	Return key
End Function


End Class

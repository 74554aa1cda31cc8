''' <summary>
''' Exposes the SolarRebibo report to Crystal Reports as a cacheable report source component. The
''' engine reads the three properties to decide whether and how long to cache. It asks
''' GetCustomizedCacheKey for a key and calls CreateReport to build a new document. Every setter
''' discards its value, so these answers never change at run time.
''' </summary>
<Global.System.Drawing.ToolboxBitmapAttribute(GetType(CrystalDecisions.Shared.ExportOptions), "report.bmp")> _
Public Class CachedSolarRebibo
	Inherits System.ComponentModel.Component
	Implements CrystalDecisions.ReportSource.ICachedReport

	Public Overridable Property IsCacheable() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.IsCacheable
		Get
			Return True
		End Get
		Set(ByVal Value As Boolean)
		End Set
	End Property

	Public Overridable Property ShareDBLogonInfo() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo
		Get
			Return False
		End Get
		Set(ByVal Value As Boolean)
		End Set
	End Property

	Public Overridable Property CacheTimeOut() As TimeSpan Implements CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut
		Get
			Return CrystalDecisions.ReportSource.CachedReportConstants.DEFAULT_TIMEOUT
		End Get
		Set(ByVal Value As TimeSpan)
		End Set
	End Property

	Public Overridable Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport
		Dim rpt As SolarRebibo = New SolarRebibo()
		' Hands this component's Site to the new report so both sit in the same container.
		rpt.Site = Site
		Return rpt
	End Function

	Public Overridable Function GetCustomizedCacheKey(ByVal request As CrystalDecisions.Shared.RequestContext) As String Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
		Return Nothing
	End Function

End Class

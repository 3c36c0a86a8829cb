''' <summary>
''' Hands a Crystal Reports host a fresh crListados_contabilidad_imputaciones report through the
''' ICachedReport contract, with every cache setting fixed. Each property setter discards its value,
''' so the report is always cacheable, never shares database logon info and keeps the library's
''' default timeout.
''' </summary>
<Global.System.Drawing.ToolboxBitmap(GetType(CrystalDecisions.Shared.ExportOptions), "report.bmp")>  _
Public Class CachedcrListados_contabilidad_imputaciones
	Inherits Global.System.ComponentModel.Component
	Implements CrystalDecisions.ReportSource.ICachedReport
	
	
	''' <summary>
	''' Returning Nothing supplies no customized cache key for any request.
	''' </summary>
	Public Overridable Function GetCustomizedCacheKey(ByVal request As CrystalDecisions.Shared.RequestContext) As String Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
		Return Nothing
	End Function
	
	Public Overridable Property IsCacheable() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.IsCacheable
		Get
			Return True
		End Get
		Set
			'do nothing
		End Set
	End Property
	
	Public Overridable Property ShareDBLogonInfo() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo
		Get
			Return False
		End Get
		Set
			'do nothing
		End Set
	End Property
	
	Public Overridable Property CacheTimeOut() As Global.System.TimeSpan Implements CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut
		Get
			Return CrystalDecisions.ReportSource.CachedReportConstants.DEFAULT_TIMEOUT
		End Get
		Set
			'do nothing
		End Set
	End Property
	
	Public Overridable Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport
		Dim rpt As New GALBERIX.crListados_contabilidad_imputaciones()
		' Passing on this component's Site places the new report in the same container as this
		' component.
		rpt.Site = Me.Site
		Return rpt
	End Function
End Class

' Hooks the per-family price-list report into the Crystal Reports cache. The cache asks this
' component whether to cache, whether to share logon info and for how long, then calls
' CreateReport to get a fresh report instance. Every setter ignores its value, so caching stays
' on, logon info is never shared and the timeout is always the default constant.
Imports Microsoft.VisualBasic
Imports System
Imports System.ComponentModel
Imports System.Drawing.Design
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

<ToolboxBitmap(GetType(CrystalDecisions.Shared.ExportOptions), "report.bmp")> _
Public Class CachedcrListados_archivos_items_listas_precio_por_familia
	Inherits Component
	Implements ICachedReport

  Public Overridable Property IsCacheable() As Boolean Implements ICachedReport.IsCacheable
    Get
      Return True
    End Get
    Set(ByVal value As Boolean)
    End Set
  End Property

  Public Overridable Property ShareDBLogonInfo() As Boolean Implements ICachedReport.ShareDBLogonInfo
    Get
      Return False
    End Get
    Set(ByVal value As Boolean)
    End Set
  End Property

  Public Overridable Property CacheTimeOut() As TimeSpan Implements ICachedReport.CacheTimeOut
    Get
      Return CachedReportConstants.DEFAULT_TIMEOUT
    End Get
    Set(ByVal value As TimeSpan)
    End Set
  End Property

Public Overridable Function CreateReport() As ReportDocument Implements ICachedReport.CreateReport
    Dim rpt As crListados_archivos_items_listas_precio_por_familia

    rpt = New crListados_archivos_items_listas_precio_por_familia
        ' Passes this component's site on to the new report so both sit in the same container
        ' context.
        rpt.Site = Me.Site
        Return (rpt)
    End Function

    Public Overridable Function GetCustomizedCacheKey(ByVal request As RequestContext) As String Implements ICachedReport.GetCustomizedCacheKey
    ' Supplies no custom key, so this class adds nothing that tells one request apart from
    ' another.
    Return (Nothing)
  End Function

End Class

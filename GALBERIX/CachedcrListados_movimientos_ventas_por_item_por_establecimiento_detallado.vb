' Provides Crystal Reports' caching layer with a factory for the per-item, per-establishment
' detailed sales movements report. The engine reads the fixed cache settings below and calls
' CreateReport whenever it needs a document. Every setter throws its value away, so these settings
' can only be changed by overriding the Overridable members in a subclass.
Imports System
Imports System.ComponentModel
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports System.Drawing
<ToolboxBitmapAttribute(GetType(CrystalDecisions.Shared.ExportOptions), "report.bmp")> _
Public Class CachedcrListados_movimientos_ventas_por_item_por_establecimiento_detallado
    Inherits Component
    Implements ICachedReport
    ''' <summary>
    ''' Always True, so the engine may keep and reuse documents this class creates. Assigning False
    ''' has no effect.
    ''' </summary>
    Public Overridable Property IsCacheable() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.IsCacheable
        Get
            Return True
        End Get
        Set(ByVal value As Boolean)
        End Set
    End Property

    ''' <summary>
    ''' Always False. The empty setter discards any assignment, as the other settings here do.
    ''' </summary>
    Public Overridable Property ShareDBLogonInfo() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo
        Get
            Return False
        End Get
        Set(ByVal value As Boolean)
        End Set
    End Property

    Public Overridable Property CacheTimeOut() As TimeSpan Implements CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut
        Get
            Return CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set(ByVal value As TimeSpan)
        End Set
    End Property

    Public Overridable Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport
        ' A new typed report is built on each call and given this component's Site, so it joins
        ' the same container as its creator.
        Dim rptdoc As New crListados_movimientos_ventas_por_item_por_establecimiento_detallado()
        rptdoc.Site = Me.Site
        Return rptdoc
    End Function

    Public Overridable Function GetCustomizedCacheKey(ByVal request As CrystalDecisions.Shared.RequestContext) As String Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
        ' Nothing for every request, so no request-specific key is supplied and the RequestContext
        ' is never read.
        Return Nothing
    End Function

End Class

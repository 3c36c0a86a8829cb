' Wraps the Crystal report crReciboX as a cacheable report component. CreateReport builds a fresh
' report tied to this component's Site, and the properties report fixed settings: cacheable, no
' shared database logon info, and the default timeout. Their setters discard any assigned value.
Imports System.ComponentModel
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared

<ToolboxBitmap(GetType(ExportOptions), "report.bmp")> _
Public Class CachedcrReciboX
    Inherits Component
    Implements ICachedReport

    Public Sub New()
        MyBase.New()
    End Sub
    
    ''' <summary>
    ''' The getter always returns True and the empty setter ignores assignments, as do the two
    ''' properties below.
    ''' </summary>
    Public Overridable Property IsCacheable() As Boolean Implements ICachedReport.IsCacheable
         
            Get
                    return true
            End Get
            Set
            End Set
    
    End Property

    Public Overridable Property ShareDBLogonInfo() As Boolean Implements ICachedReport.ShareDBLogonInfo
         
            Get
                    return false
            End Get
            Set
            End Set
    
    End Property

    Public Overridable Property CacheTimeOut() As TimeSpan Implements ICachedReport.CacheTimeOut
         
            Get
                    return CachedReportConstants.DEFAULT_TIMEOUT
            End Get
            Set
            End Set
    
    End Property

    Public Overridable Function CreateReport() As ReportDocument Implements ICachedReport.CreateReport
        Dim rpt As New crReciboX
        ' Passing the Site lets the new report use the same container as this component.
        rpt.Site = Me.Site
        CreateReport = rpt
    End Function

    Public Overridable Function GetCustomizedCacheKey(ByVal request As RequestContext) As String Implements ICachedReport.GetCustomizedCacheKey
        ' No customized cache key is supplied for any request.
        Return Nothing
    End Function

End Class

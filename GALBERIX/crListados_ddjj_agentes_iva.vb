' Wraps an embedded Crystal Reports layout as a strongly typed ReportClass, and adds a
' cached-report component that creates new instances of it. The report class finds its layout by
' embedded resource name. It exposes five sections and five parameter fields by position, so
' callers can reach parameters through properties instead of name lookups. The cached component
' implements ICachedReport: CreateReport builds a new report and passes the component's Site to
' it. Its fixed properties mark the report as cacheable, using the library's default timeout, with
' no shared database logon info.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports System.ComponentModel
Imports System

Public Class crListados_ddjj_agentes_iva
    Inherits ReportClass

    Public Overrides Property ResourceName() As String
        Get
            ' The setter ignores any value, so the short resource name stays fixed no matter what
            ' a caller or designer assigns.
            Return "crListados_ddjj_agentes_iva.rpt"
        End Get
        Set(ByVal value As String)
            ' Do nothing
        End Set
    End Property

    Public Overrides Property NewGenerator() As Boolean
        Get
            Return True
        End Get
        Set(ByVal value As Boolean)
            ' Do nothing
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            ' The root namespace is prefixed to the file name, so this string must match the
            ' .rpt's embedded resource name; renaming the file or the namespace breaks loading.
            Return "GALBERIX.crListados_ddjj_agentes_iva.rpt"
        End Get
        Set(ByVal value As String)
            ' Do nothing
        End Set
    End Property

    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public ReadOnly Property Section1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Sections are looked up by zero-based index in layout order; adding, removing or
            ' reordering sections in the layout silently shifts what Section1 to Section5 return.
            Return Me.ReportDefinition.Sections(0)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public ReadOnly Property Section2() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(1)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public ReadOnly Property Section3() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(2)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public ReadOnly Property Section4() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(3)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public ReadOnly Property Section5() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(4)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public ReadOnly Property Parameter_NOMBRE_SOFTWARE() As CrystalDecisions.Shared.IParameterField
        Get
            ' Each parameter is read by position, not by name, so this property holds
            ' NOMBRE_SOFTWARE only while it is the first parameter field in the layout; reordering
            ' returns a different parameter without any error.
            Return Me.DataDefinition.ParameterFields(0)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public ReadOnly Property Parameter_NOMBRE_EMPRESA() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(1)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public ReadOnly Property Parameter_CUIT_EMPRESA() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(2)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public ReadOnly Property Parameter_PERIODO() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(3)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public ReadOnly Property Parameter_TITULO_REPORTE() As CrystalDecisions.Shared.IParameterField
        Get
            ' Index 4 is the last parameter exposed here; a parameter added to the layout has no
            ' typed accessor until one is written.
            Return Me.DataDefinition.ParameterFields(4)
        End Get
    End Property

End Class

''' <summary>
''' The engine never builds this component's report directly; it goes through CreateReport.
''' </summary>
<ToolboxBitmap(GetType(ExportOptions), "report.bmp")> _
Public Class CachedcrListados_ddjj_agentes_iva
    Inherits Component
    Implements ICachedReport

    Public Overridable Property IsCacheable() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.IsCacheable
        Get
            Return True
        End Get
        Set(ByVal value As Boolean)
            ' Do nothing. Should not be able to set this property value.
        End Set
    End Property

    Public Overridable Property ShareDBLogonInfo() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo
        Get
            ' False keeps each created report's database logon info separate instead of sharing it
            ' across cached instances.
            Return False
        End Get
        Set(ByVal value As Boolean)
            ' Do nothing. Should not be able to set this property value.
        End Set
    End Property

    Public Overridable Property CacheTimeOut() As TimeSpan Implements CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut
        Get
            ' The timeout is the library's default constant; like the other ICachedReport
            ' properties here, the setter drops any assigned value.
            Return CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set(ByVal value As TimeSpan)
            ' Do nothing. Should not be able to set this property value.
        End Set
    End Property

    Public Overridable Function CreateReport() As ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport
        Dim rptDoc As crListados_ddjj_agentes_iva = New crListados_ddjj_agentes_iva()
        ' Passing the component's Site gives the new report the same container context as the
        ' component that created it.
        rptDoc.Site = Me.Site
        Return rptDoc
    End Function

    Public Overridable Function GetCustomizedCacheKey(ByVal request As CrystalDecisions.Shared.RequestContext) As String Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
        ' Nothing supplies no custom cache key, so requests are not split into separate cache
        ' entries by this class.
        Return Nothing
    End Function
End Class

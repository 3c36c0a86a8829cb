' Binds the embedded layout crListados_movimientos_ventas_por_item_no_agrupado_resumido.rpt to a
' typed ReportClass, with nine sections and six parameters exposed by position. The shape matches
' the detailed variant, with two differences. This layout has one fewer group header, so every
' section from the detail onward sits one index lower. It also has no decimal-precision
' parameters, so the title and company parameters move down two places. A companion ICachedReport
' component builds a fresh instance on every call and reports fixed cache settings.
Imports System
Imports System.ComponentModel
Imports CrystalDecisions.Shared
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.CrystalReports.Engine


''' <summary>
''' Carries no fields. All behaviour comes from ReportClass plus the names and index lookups below.
''' </summary>
Public Class crListados_movimientos_ventas_por_item_no_agrupado_resumido
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    ''' <summary>
    ''' File name of the summary layout. The setter ignores writes, so the resource cannot be
    ''' redirected at runtime.
    ''' </summary>
    Public Overrides Property ResourceName() As String
    Get
        Return "crListados_movimientos_ventas_por_item_no_agrupado_resumido.rpt"
    End Get
    Set(ByVal value As String)
        ' Do nothing
    End Set
    End Property

    ''' <summary>
    ''' Fixed at True. Assignments have no effect.
    ''' </summary>
    Public Overrides Property NewGenerator() As Boolean
    Get
        Return True
    End Get
    Set(ByVal value As Boolean)
        ' Do nothing
    End Set
    End Property

    ''' <summary>
    ''' Namespace-qualified resource name. It must equal the embedded resource's manifest name, or
    ''' the layout cannot be found when the report loads.
    ''' </summary>
    Public Overrides Property FullResourceName() As String
    Get
        Return "GALBERIX.crListados_movimientos_ventas_por_item_no_agrupado_resumido.rpt"
    End Get
    Set(ByVal value As String)
        ' Do nothing
    End Set
    End Property

    ''' <summary>
    ''' Sections are fetched by position, hidden from the property grid and from designer
    ''' serialization. As in the detailed layout, GroupHeaderSection2 comes before
    ''' GroupHeaderSection1, at indexes 2 and 3.
    ''' </summary>
    <Browsable(False)> <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property ReportHeaderSection1() As CrystalDecisions.CrystalReports.Engine.Section
    Get
        Return Me.ReportDefinition.Sections(0)
    End Get
    End Property

    <Browsable(False)> <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property PageHeaderSection1() As CrystalDecisions.CrystalReports.Engine.Section
    Get
        Return Me.ReportDefinition.Sections(1)
    End Get
    End Property

    <Browsable(False)> <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property GroupHeaderSection2() As CrystalDecisions.CrystalReports.Engine.Section
    Get
        Return Me.ReportDefinition.Sections(2)
    End Get
    End Property

    <Browsable(False)> <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property GroupHeaderSection1() As CrystalDecisions.CrystalReports.Engine.Section
    Get
        Return Me.ReportDefinition.Sections(3)
    End Get
    End Property

    ''' <summary>
    ''' The detail rows are at index 4 here, against 5 in the detailed layout, because only two
    ''' group headers precede them. Code that reaches sections by number cannot be shared unchanged
    ''' between the two variants.
    ''' </summary>
    <Browsable(False)> <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property DetailSection1() As CrystalDecisions.CrystalReports.Engine.Section
    Get
        Return Me.ReportDefinition.Sections(4)
    End Get
    End Property

    <Browsable(False)> <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property GroupFooterSection1() As CrystalDecisions.CrystalReports.Engine.Section
    Get
        Return Me.ReportDefinition.Sections(5)
    End Get
    End Property

    <Browsable(False)> <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property GroupFooterSection2() As CrystalDecisions.CrystalReports.Engine.Section
    Get
        Return Me.ReportDefinition.Sections(6)
    End Get
    End Property

    ''' <summary>
    ''' The report footer is at 7 and the page footer at 8. Reading an index the layout lacks fails
    ''' at that point.
    ''' </summary>
    <Browsable(False)> <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property ReportFooterSection1() As CrystalDecisions.CrystalReports.Engine.Section
    Get
        Return Me.ReportDefinition.Sections(7)
    End Get
    End Property

    <Browsable(False)> <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property PageFooterSection1() As CrystalDecisions.CrystalReports.Engine.Section
    Get
        Return Me.ReportDefinition.Sections(8)
    End Get
    End Property

    ''' <summary>
    ''' Only six parameters exist: software name, the two dates, title, company name and company
    ''' address.
    ''' </summary>
    <Browsable(False)> <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_NOMBRE_SOFTWARE() As CrystalDecisions.Shared.IParameterField
    Get
           return Me.DataDefinition.ParameterFields(0)
    End Get

    End Property


    <Browsable(False)> <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_FECHA_DESDE() As CrystalDecisions.Shared.IParameterField
    Get
           return Me.DataDefinition.ParameterFields(1)
    End Get

    End Property


    <Browsable(False)> <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_FECHA_HASTA() As CrystalDecisions.Shared.IParameterField
    Get
           return Me.DataDefinition.ParameterFields(2)
    End Get

    End Property


    ''' <summary>
    ''' The title is index 3 here but index 5 in the detailed layout, because the two decimal
    ''' parameters are absent. Filling parameters by position with the detailed layout's numbering
    ''' would put the title into company name and leave index 5 with the address instead.
    ''' </summary>
    <Browsable(False)> <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_TITULO() As CrystalDecisions.Shared.IParameterField
    Get
           return Me.DataDefinition.ParameterFields(3)
    End Get

    End Property


    <Browsable(False)> <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_NOMBRE_EMPRESA() As CrystalDecisions.Shared.IParameterField
    Get
           return Me.DataDefinition.ParameterFields(4)
    End Get

    End Property


    <Browsable(False)> <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_DIRECCION_EMPRESA() As CrystalDecisions.Shared.IParameterField
    Get
           return Me.DataDefinition.ParameterFields(5)
    End Get

    End Property

End Class

''' <summary>
''' Cache-facing wrapper for the summary report. Its members mirror the detailed variant's wrapper.
''' </summary>
<ToolboxBitmapAttribute(GetType(CrystalDecisions.Shared.ExportOptions), "report.bmp")> _
Public Class CachedcrListados_movimientos_ventas_por_item_no_agrupado_resumido
    Inherits System.ComponentModel.Component
    Implements CrystalDecisions.ReportSource.ICachedReport

    ''' <summary>
    ''' No custom cache key is produced. Nothing is returned for every request.
    ''' </summary>
    Public Overridable Function GetCustomizedCacheKey(ByVal request As CrystalDecisions.Shared.RequestContext) As String Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
        Return Nothing
    End Function

    ''' <summary>
    ''' Caching is reported as enabled regardless of any assignment.
    ''' </summary>
    Public Overridable Property IsCacheable() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.IsCacheable
    Get
        Return True
    End Get
    Set(value As Boolean)

    End Set
    End Property


    ''' <summary>
    ''' Logon sharing is reported as off, and the setter cannot change that.
    ''' </summary>
    Public Overridable Property ShareDBLogonInfo() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo
    Get
        Return False
    End Get
    Set(value As Boolean)

    End Set
    End Property


    ''' <summary>
    ''' Returns the library default timeout. The setter has no effect.
    ''' </summary>
    Public Overridable Property CacheTimeOut() As TimeSpan Implements CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut
    Get
        Return CachedReportConstants.DEFAULT_TIMEOUT
    End Get
    Set(value As TimeSpan)

    End Set
    End Property


    ''' <summary>
    ''' A new summary report is created on each call, and it inherits this component's Site.
    ''' </summary>
    Public Overridable Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport
        Dim rpt As crListados_movimientos_ventas_por_item_no_agrupado_resumido = New crListados_movimientos_ventas_por_item_no_agrupado_resumido
        rpt.Site = Me.Site
        Return rpt
    End Function
End Class

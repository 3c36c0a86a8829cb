' Binds the embedded Crystal Reports layout
' crListados_movimientos_ventas_por_item_no_agrupado_detallado.rpt to a typed ReportClass, so
' callers can load the report by class instead of by file path. The report class exposes the
' layout's ten sections and eight parameter fields as named properties. Each property is a fixed
' positional lookup into ReportDefinition.Sections or DataDefinition.ParameterFields, so the
' indexes here must stay in step with the order inside the .rpt. A second class wraps the report
' for cache-aware report sources. Its CreateReport hands out a fresh report instance on every
' call, and its other members return fixed cache settings while discarding any values written to
' them.
Imports System
Imports System.ComponentModel
Imports CrystalDecisions.Shared
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.CrystalReports.Engine


''' <summary>
''' ReportClass does the loading and rendering. This subclass only supplies the resource names and
''' typed accessors, and keeps no state of its own.
''' </summary>
Public Class crListados_movimientos_ventas_por_item_no_agrupado_detallado
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    ''' <summary>
    ''' Bare file name of the embedded layout. The setter discards writes, so this report always
    ''' resolves to this one resource.
    ''' </summary>
    Public Overrides Property ResourceName() As String
    Get
        Return "crListados_movimientos_ventas_por_item_no_agrupado_detallado.rpt"
    End Get
    Set(ByVal value As String)
        ' Do nothing
    End Set
    End Property

    ''' <summary>
    ''' Returns True whatever is assigned, so callers cannot change this setting on the report.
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
    ''' Root namespace plus file name. It has to match the manifest resource name of the .rpt in the
    ''' assembly, so renaming the root namespace or the file without updating this string leaves the
    ''' layout unfindable.
    ''' </summary>
    Public Overrides Property FullResourceName() As String
    Get
        Return "GALBERIX.crListados_movimientos_ventas_por_item_no_agrupado_detallado.rpt"
    End Get
    Set(ByVal value As String)
        ' Do nothing
    End Set
    End Property

    ''' <summary>
    ''' Section accessors are hidden from the property grid and from designer serialization, and
    ''' they return sections by position, not by name. The numeric suffixes do not follow position:
    ''' GroupHeaderSection2 is index 2 and GroupHeaderSection1 is index 3, so go by the index when
    ''' editing.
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

    <Browsable(False)> <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property GroupHeaderSection3() As CrystalDecisions.CrystalReports.Engine.Section
    Get
        Return Me.ReportDefinition.Sections(4)
    End Get
    End Property

    ''' <summary>
    ''' Index 5 puts the detail rows after the group headers at 2, 3 and 4 and before the group
    ''' footers at 6 and 7. Adding or removing a group in the .rpt shifts every later index.
    ''' </summary>
    <Browsable(False)> <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property DetailSection1() As CrystalDecisions.CrystalReports.Engine.Section
    Get
        Return Me.ReportDefinition.Sections(5)
    End Get
    End Property

    <Browsable(False)> <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property GroupFooterSection1() As CrystalDecisions.CrystalReports.Engine.Section
    Get
        Return Me.ReportDefinition.Sections(6)
    End Get
    End Property

    <Browsable(False)> <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property GroupFooterSection2() As CrystalDecisions.CrystalReports.Engine.Section
    Get
        Return Me.ReportDefinition.Sections(7)
    End Get
    End Property

    ''' <summary>
    ''' The report footer is at 8 and the page footer at 9, the last of the ten sections. An index
    ''' beyond the layout's section count fails when the property is read.
    ''' </summary>
    <Browsable(False)> <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property ReportFooterSection1() As CrystalDecisions.CrystalReports.Engine.Section
    Get
        Return Me.ReportDefinition.Sections(8)
    End Get
    End Property

    <Browsable(False)> <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property PageFooterSection1() As CrystalDecisions.CrystalReports.Engine.Section
    Get
        Return Me.ReportDefinition.Sections(9)
    End Get
    End Property

    ''' <summary>
    ''' Parameter accessors index ParameterFields in the order the .rpt declares them: 0 software
    ''' name, 1 and 2 the date range, 3 and 4 the decimal settings, 5 title, 6 and 7 company name
    ''' and address. A value set through the wrong index lands in the wrong parameter, for example a
    ''' date in the title.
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


    <Browsable(False)> <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_DECIMALES_CANTIDAD() As CrystalDecisions.Shared.IParameterField
    Get
           return Me.DataDefinition.ParameterFields(3)
    End Get

    End Property


    <Browsable(False)> <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_DECIMALES_PRECIO() As CrystalDecisions.Shared.IParameterField
    Get
           return Me.DataDefinition.ParameterFields(4)
    End Get

    End Property


    <Browsable(False)> <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_TITULO() As CrystalDecisions.Shared.IParameterField
    Get
           return Me.DataDefinition.ParameterFields(5)
    End Get

    End Property


    <Browsable(False)> <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_NOMBRE_EMPRESA() As CrystalDecisions.Shared.IParameterField
    Get
           return Me.DataDefinition.ParameterFields(6)
    End Get

    End Property


    <Browsable(False)> <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_DIRECCION_EMPRESA() As CrystalDecisions.Shared.IParameterField
    Get
           return Me.DataDefinition.ParameterFields(7)
    End Get

    End Property

End Class

''' <summary>
''' Component that implements ICachedReport, the interface a Crystal caching report source uses to
''' create and cache instances of the report class above.
''' </summary>
<ToolboxBitmapAttribute(GetType(CrystalDecisions.Shared.ExportOptions), "report.bmp")> _
Public Class CachedcrListados_movimientos_ventas_por_item_no_agrupado_detallado
    Inherits System.ComponentModel.Component
    Implements CrystalDecisions.ReportSource.ICachedReport

    ''' <summary>
    ''' Returning Nothing supplies no custom key, so key choice is left to the caching layer.
    ''' </summary>
    Public Overridable Function GetCustomizedCacheKey(ByVal request As CrystalDecisions.Shared.RequestContext) As String Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
        Return Nothing
    End Function

    ''' <summary>
    ''' The getter returns True, and the empty setter drops any attempt to turn caching off.
    ''' </summary>
    Public Overridable Property IsCacheable() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.IsCacheable
    Get
        Return True
    End Get
    Set(value As Boolean)

    End Set
    End Property


    ''' <summary>
    ''' Returns False with an ignored setter, so database logon details are not shared through this
    ''' cached source.
    ''' </summary>
    Public Overridable Property ShareDBLogonInfo() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo
    Get
        Return False
    End Get
    Set(value As Boolean)

    End Set
    End Property


    ''' <summary>
    ''' Uses the library's default timeout constant. Assigned values are discarded.
    ''' </summary>
    Public Overridable Property CacheTimeOut() As TimeSpan Implements CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut
    Get
        Return CachedReportConstants.DEFAULT_TIMEOUT
    End Get
    Set(value As TimeSpan)

    End Set
    End Property


    ''' <summary>
    ''' Builds a new report on every call and passes on this component's Site, so a report created
    ''' from a designer-hosted component sees the same container services.
    ''' </summary>
    Public Overridable Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport
        Dim rpt As crListados_movimientos_ventas_por_item_no_agrupado_detallado = New crListados_movimientos_ventas_por_item_no_agrupado_detallado
        rpt.Site = Me.Site
        Return rpt
    End Function
End Class

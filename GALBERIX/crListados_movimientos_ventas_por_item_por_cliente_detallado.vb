' Binds the embedded layout crListados_movimientos_ventas_por_item_por_cliente_detallado.rpt to a
' typed ReportClass, exposing its fourteen sections and eight parameters as named properties.
' Every accessor is a positional lookup, so section and parameter order in the .rpt is part of
' this class's contract. This layout has five group headers and four group footers around the
' detail rows, more nesting than the no_agrupado variants, so its section indexes differ widely
' from theirs. The parameter list has the same eight entries in the same order as the no_agrupado
' detailed report. The companion ICachedReport component creates a new report on every call and
' returns fixed cache settings.
Imports System
Imports System.ComponentModel
Imports CrystalDecisions.Shared
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.CrystalReports.Engine


''' <summary>
''' Adds only resource names and typed accessors to ReportClass and holds no state of its own.
''' </summary>
Public Class crListados_movimientos_ventas_por_item_por_cliente_detallado
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    ''' <summary>
    ''' File name of the per-client detailed layout. Writes are discarded.
    ''' </summary>
    Public Overrides Property ResourceName() As String
    Get
        Return "crListados_movimientos_ventas_por_item_por_cliente_detallado.rpt"
    End Get
    Set(ByVal value As String)
        ' Do nothing
    End Set
    End Property

    ''' <summary>
    ''' Always True, whatever is assigned.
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
    ''' Must equal the manifest name of the embedded .rpt. A mismatch means the layout cannot be
    ''' loaded.
    ''' </summary>
    Public Overrides Property FullResourceName() As String
    Get
        Return "GALBERIX.crListados_movimientos_ventas_por_item_por_cliente_detallado.rpt"
    End Get
    Set(ByVal value As String)
        ' Do nothing
    End Set
    End Property

    ''' <summary>
    ''' Sections are returned by index and hidden from the property grid and from designer
    ''' serialization. The suffix numbers are not positions.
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

    ''' <summary>
    ''' The group headers occupy indexes 2 to 6 in the order 2, 4, 5, 1, 3 by name, so
    ''' GroupHeaderSection1 is at index 5, not 2.
    ''' </summary>
    <Browsable(False)> <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property GroupHeaderSection2() As CrystalDecisions.CrystalReports.Engine.Section
    Get
        Return Me.ReportDefinition.Sections(2)
    End Get
    End Property

    <Browsable(False)> <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property GroupHeaderSection4() As CrystalDecisions.CrystalReports.Engine.Section
    Get
        Return Me.ReportDefinition.Sections(3)
    End Get
    End Property

    <Browsable(False)> <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property GroupHeaderSection5() As CrystalDecisions.CrystalReports.Engine.Section
    Get
        Return Me.ReportDefinition.Sections(4)
    End Get
    End Property

    <Browsable(False)> <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property GroupHeaderSection1() As CrystalDecisions.CrystalReports.Engine.Section
    Get
        Return Me.ReportDefinition.Sections(5)
    End Get
    End Property

    <Browsable(False)> <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property GroupHeaderSection3() As CrystalDecisions.CrystalReports.Engine.Section
    Get
        Return Me.ReportDefinition.Sections(6)
    End Get
    End Property

    ''' <summary>
    ''' The detail rows are at index 7, after all five group headers. Inserting or removing a group
    ''' in the layout shifts this index and every one after it.
    ''' </summary>
    <Browsable(False)> <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property DetailSection1() As CrystalDecisions.CrystalReports.Engine.Section
    Get
        Return Me.ReportDefinition.Sections(7)
    End Get
    End Property

    ''' <summary>
    ''' The group footers occupy indexes 8 to 11 in the order 1, 4, 3, 2 by name. There are four
    ''' footers against five headers, so names cannot be paired with positions by simple arithmetic.
    ''' </summary>
    <Browsable(False)> <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property GroupFooterSection1() As CrystalDecisions.CrystalReports.Engine.Section
    Get
        Return Me.ReportDefinition.Sections(8)
    End Get
    End Property

    <Browsable(False)> <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property GroupFooterSection4() As CrystalDecisions.CrystalReports.Engine.Section
    Get
        Return Me.ReportDefinition.Sections(9)
    End Get
    End Property

    <Browsable(False)> <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property GroupFooterSection3() As CrystalDecisions.CrystalReports.Engine.Section
    Get
        Return Me.ReportDefinition.Sections(10)
    End Get
    End Property

    <Browsable(False)> <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property GroupFooterSection2() As CrystalDecisions.CrystalReports.Engine.Section
    Get
        Return Me.ReportDefinition.Sections(11)
    End Get
    End Property

    ''' <summary>
    ''' The report footer is at 12 and the page footer at 13, the last section. Any index beyond the
    ''' layout's section count fails when read.
    ''' </summary>
    <Browsable(False)> <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property ReportFooterSection1() As CrystalDecisions.CrystalReports.Engine.Section
    Get
        Return Me.ReportDefinition.Sections(12)
    End Get
    End Property

    <Browsable(False)> <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property PageFooterSection1() As CrystalDecisions.CrystalReports.Engine.Section
    Get
        Return Me.ReportDefinition.Sections(13)
    End Get
    End Property

    ''' <summary>
    ''' The parameter order matches the no_agrupado detailed report: 0 software name, 1 and 2 the
    ''' date range, 3 and 4 the quantity and price decimals, 5 title, 6 and 7 company name and
    ''' address. Code that sets these by position can serve both reports, but not the summary one.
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
    ''' Index 3 holds the quantity-decimals parameter and index 4 the price-decimals one. Swapping
    ''' them would format quantities with the price precision and the reverse.
    ''' </summary>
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
''' ICachedReport wrapper that lets a caching report source create this per-client report.
''' </summary>
<ToolboxBitmapAttribute(GetType(CrystalDecisions.Shared.ExportOptions), "report.bmp")> _
Public Class CachedcrListados_movimientos_ventas_por_item_por_cliente_detallado
    Inherits System.ComponentModel.Component
    Implements CrystalDecisions.ReportSource.ICachedReport

    ''' <summary>
    ''' Nothing is returned for every request, so no custom cache key is supplied.
    ''' </summary>
    Public Overridable Function GetCustomizedCacheKey(ByVal request As CrystalDecisions.Shared.RequestContext) As String Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
        Return Nothing
    End Function

    ''' <summary>
    ''' The getter reports caching as enabled, and the setter discards changes.
    ''' </summary>
    Public Overridable Property IsCacheable() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.IsCacheable
    Get
        Return True
    End Get
    Set(value As Boolean)

    End Set
    End Property


    ''' <summary>
    ''' Database logon sharing is reported as off, and assignments cannot turn it on.
    ''' </summary>
    Public Overridable Property ShareDBLogonInfo() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo
    Get
        Return False
    End Get
    Set(value As Boolean)

    End Set
    End Property


    ''' <summary>
    ''' Returns the library's default timeout constant. Values written here are dropped.
    ''' </summary>
    Public Overridable Property CacheTimeOut() As TimeSpan Implements CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut
    Get
        Return CachedReportConstants.DEFAULT_TIMEOUT
    End Get
    Set(value As TimeSpan)

    End Set
    End Property


    ''' <summary>
    ''' Every call yields a separate report instance, given this component's Site so it shares the
    ''' same container services.
    ''' </summary>
    Public Overridable Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport
        Dim rpt As crListados_movimientos_ventas_por_item_por_cliente_detallado = New crListados_movimientos_ventas_por_item_por_cliente_detallado
        rpt.Site = Me.Site
        Return rpt
    End Function
End Class

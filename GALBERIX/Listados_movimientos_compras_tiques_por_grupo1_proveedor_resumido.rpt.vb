' Wraps a second embedded Crystal Reports layout, the summary counterpart of the detailed listing,
' as a strongly typed ReportClass with fixed resource names and positional section and parameter
' accessors. A companion Component implements ICachedReport, so a report viewer or web host can
' request instances of that layout through the cache interface. The cached wrapper creates a fresh
' report object each time and passes its own Site to it. It reports that the report may be cached,
' that database logon is not shared, and that the key carries no request-specific data. As in the
' detailed report, the accessors rely on section and parameter order inside the .rpt.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports System.ComponentModel
''' <summary>
''' The engine loads the layout named by the resource overrides below. Callers still supply
''' parameter values and data connections before rendering.
''' </summary>
Public Class cListados_movimientos_compras_tiques_por_grupo1_proveedor_resumido
    Inherits ReportClass

    ''' <summary>
    ''' Assignments are ignored because the setter body is empty; the getter always returns this
    ''' file name.
    ''' </summary>
    Public Overrides Property ResourceName() As String
        Get
            Return "cListados_movimientos_compras_tiques_por_grupo1_proveedor_resumido.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property

    ''' <summary>
    ''' Always True; the empty setter makes this property effectively read-only.
    ''' </summary>
    Public Overrides Property NewGenerator() As Boolean
        Get
            Return True
        End Get
        Set(ByVal value As Boolean)
        End Set
    End Property

    ''' <summary>
    ''' This must equal the manifest resource name of the embedded .rpt. Renaming the file or
    ''' changing the root namespace breaks the lookup, and the error appears only when the report is
    ''' loaded.
    ''' </summary>
    Public Overrides Property FullResourceName() As String
        Get
            Return "GALBERIX.cListados_movimientos_compras_tiques_por_grupo1_proveedor_resumido.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property

    ''' <summary>
    ''' The nine section accessors map names to positions 0 through 8 in ReportDefinition.Sections.
    ''' The names do not follow position order; for example, GroupFooterSection1 is index 5 and
    ''' GroupFooterSection2 is index 6. Editing the section layout in the designer therefore
    ''' requires checking every index here.
    ''' </summary>
    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(0)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section2() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(1)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property GroupHeaderSection2() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(2)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property GroupHeaderSection1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(3)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section3() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(4)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property GroupFooterSection1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(5)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property GroupFooterSection2() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(6)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section4() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(7)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section5() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(8)
        End Get
    End Property

#Region " Property Fields "
    ''' <summary>
    ''' The eight parameter accessors read DataDefinition.ParameterFields by index, so their meaning
    ''' depends entirely on the parameter order in the .rpt. For example, the two date parameters
    ''' sit at 6 and 7 with FECHA_HASTA first.
    ''' </summary>
    <Browsable(False), DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_NOMBRE_SOFTWARE() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(0)
        End Get
    End Property
    <Browsable(False), DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_TITULO() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(1)
        End Get
    End Property
    <Browsable(False), DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_NOMBRE_EMPRESA() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(2)
        End Get
    End Property
    <Browsable(False), DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_REGISTRO_CUIT() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(3)
        End Get
    End Property
    <Browsable(False), DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_DIRECCION_EMPRESA() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(4)
        End Get
    End Property
    <Browsable(False), DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_CUIT_EMPRESA() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(5)
        End Get
    End Property
    <Browsable(False), DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_FECHA_HASTA() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(6)
        End Get
    End Property
    <Browsable(False), DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_FECHA_DESDE() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(7)
        End Get
    End Property
#End Region

End Class

''' <summary>
''' Component that lets cache-aware report hosts obtain this report through ICachedReport instead of
''' constructing it directly. Its properties are fixed: the setters ignore assignments.
''' </summary>
<ToolboxBitmapAttribute(GetType(CrystalDecisions.Shared.ExportOptions), "report.bmp")> Public Class CachedcListados_movimientos_compras_tiques_por_grupo1_proveedor_resumido
    Inherits Component
    Implements ICachedReport

#Region " ICachedReport Methods "

    ''' <summary>
    ''' Indicates if the report should be cached.
    ''' </summary>
    Public Overridable Property IsCacheable() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.IsCacheable
        Get
            ' Always True, so the host is allowed to keep generated instances in its cache.
            Return True
        End Get
        Set(ByVal Value As Boolean)
            ' Read-only
        End Set
    End Property

    ''' <summary>
    ''' Indicates if the database logon information is shared.
    ''' </summary>
    Public Overridable Property ShareDBLogonInfo() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo
        Get
            ' Always False; each cached report keeps its own database logon information rather
            ' than sharing it with other reports.
            Return False
        End Get
        Set(ByVal Value As Boolean)
            ' Read-only
        End Set
    End Property

    ''' <summary>
    ''' Indicates how long the report can remain in the cache.
    ''' </summary>
    Public Overridable Property CacheTimeOut() As TimeSpan Implements CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut
        Get
            ' Uses the library's default timeout constant, so the cache lifetime cannot be tuned
            ' per instance through this property.
            Return CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set(ByVal Value As TimeSpan)
            ' Read-only
        End Set
    End Property


    ''' <summary>
    ''' Creates an instance of the ReportDocument class and sets its Site property.
    ''' </summary>
    Public Overridable Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport
        ' Builds a new report object on every call; caching of the result is left to the host that
        ' calls this method.
        Dim rptObj As cListados_movimientos_compras_tiques_por_grupo1_proveedor_resumido = New cListados_movimientos_compras_tiques_por_grupo1_proveedor_resumido
        ' Copying the component's Site lets the report reach the same design-time or hosting
        ' services as the component that created it.
        rptObj.Site = Me.Site
        Return rptObj
    End Function

    ''' <summary>
    ''' Generates unique information for report retrieval from the cache.
    ''' </summary>
    ''' <param name="request">Information from the current request</param>
    ''' <returns>String containing customized information for the report</returns>
    Public Overridable Function GetCustomizedCacheKey(ByVal request As CrystalDecisions.Shared.RequestContext) As String Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
        ' CStr(Nothing) yields a null string, so no request-specific text is added to the cache
        ' key. Requests with different parameters are therefore not told apart by this method.
        Return CStr(Nothing)
    End Function

#End Region

End Class

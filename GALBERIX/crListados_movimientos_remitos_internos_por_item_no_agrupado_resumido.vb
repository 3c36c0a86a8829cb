' Wraps the embedded Crystal Reports layout whose resource name it returns, and adds a component
' that creates instances of that report for caching. The report class fixes its resource names and
' reaches each layout section and parameter field by its fixed position. The cache component
' reports constant settings and builds a new report on each CreateReport call, passing on its own
' Site. Values assigned to any overridden property are discarded.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports System
Imports System.Drawing.Printing
Imports System.ComponentModel


Public Class crListados_movimientos_remitos_internos_por_item_no_agrupado_resumido
	Inherits ReportClass

	''' <summary>
	''' The setter ignores its value, so the layout file name cannot be changed at run time.
	''' </summary>
	Public Overrides Property ResourceName() As String
		Get
			Return "crListados_movimientos_remitos_internos_por_item_no_agrupado_resumido.rpt"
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

	''' <summary>
	''' ReportClass locates the embedded layout by this namespace-qualified name. Renaming the .rpt
	''' or moving it to another root namespace means changing this string as well.
	''' </summary>
	Public Overrides Property FullResourceName() As String
		Get
			Return "GALBERIX.crListados_movimientos_remitos_internos_por_item_no_agrupado_resumido.rpt"
		End Get
		Set(ByVal value As String)
			' Do nothing
		End Set
	End Property

	''' <summary>
	''' Each section accessor returns ReportDefinition.Sections at a fixed index in layout order:
	''' report header 0, page header 1, group headers 2 and 3, detail 4, group footers 5 and 6,
	''' report footer 7, page footer 8. Adding or removing a section in the .rpt shifts every later
	''' index.
	''' </summary>
	<Browsable(False), _
	DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
	Public ReadOnly Property ReportHeaderSection1() As CrystalDecisions.CrystalReports.Engine.Section
		Get
			Return Me.ReportDefinition.Sections(0)
		End Get
	End Property

	<Browsable(False), _
DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
	Public ReadOnly Property PageHeaderSection1() As CrystalDecisions.CrystalReports.Engine.Section
		Get
			Return Me.ReportDefinition.Sections(1)
		End Get
	End Property

	''' <summary>
	''' The number in a property name is not its position. GroupHeaderSection2 (index 2) precedes
	''' GroupHeaderSection1 (3), and GroupFooterSection2 (6) follows GroupFooterSection1 (5), so
	''' group 2 encloses group 1 around the detail rows.
	''' </summary>
	<Browsable(False), _
DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
	Public ReadOnly Property GroupHeaderSection2() As CrystalDecisions.CrystalReports.Engine.Section
		Get
			Return Me.ReportDefinition.Sections(2)
		End Get
	End Property

	<Browsable(False), _
DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
	Public ReadOnly Property GroupHeaderSection1() As CrystalDecisions.CrystalReports.Engine.Section
		Get
			Return Me.ReportDefinition.Sections(3)
		End Get
	End Property

	<Browsable(False), _
DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
	Public ReadOnly Property DetailSection1() As CrystalDecisions.CrystalReports.Engine.Section
		Get
			Return Me.ReportDefinition.Sections(4)
		End Get
	End Property

	<Browsable(False), _
DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
	Public ReadOnly Property GroupFooterSection1() As CrystalDecisions.CrystalReports.Engine.Section
		Get
			Return Me.ReportDefinition.Sections(5)
		End Get
	End Property

	<Browsable(False), _
DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
	Public ReadOnly Property GroupFooterSection2() As CrystalDecisions.CrystalReports.Engine.Section
		Get
			Return Me.ReportDefinition.Sections(6)
		End Get
	End Property

	<Browsable(False), _
DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
	Public ReadOnly Property ReportFooterSection1() As CrystalDecisions.CrystalReports.Engine.Section
		Get
			Return Me.ReportDefinition.Sections(7)
		End Get
	End Property

	<Browsable(False), _
DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
	Public ReadOnly Property PageFooterSection1() As CrystalDecisions.CrystalReports.Engine.Section
		Get
			Return Me.ReportDefinition.Sections(8)
		End Get
	End Property

	''' <summary>
	''' Parameter accessors index DataDefinition.ParameterFields at positions 0 to 5, in the order
	''' the .rpt defines. The same names sit elsewhere in the per-client detailed report: TITULO is
	''' 3 here but 5 there. Index-based code cannot be shared between the two classes.
	''' </summary>
	<Browsable(False), _
DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
	Public ReadOnly Property Parameter_NOMBRE_SOFTWARE() As CrystalDecisions.Shared.IParameterField
		Get
			Return Me.DataDefinition.ParameterFields(0)
		End Get
	End Property

	<Browsable(False), _
DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
	Public ReadOnly Property Parameter_FECHA_DESDE() As CrystalDecisions.Shared.IParameterField
		Get
			Return Me.DataDefinition.ParameterFields(1)
		End Get
	End Property

	<Browsable(False), _
DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
	Public ReadOnly Property Parameter_FECHA_HASTA() As CrystalDecisions.Shared.IParameterField
		Get
			Return Me.DataDefinition.ParameterFields(2)
		End Get
	End Property

	<Browsable(False), _
DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
	Public ReadOnly Property Parameter_TITULO() As CrystalDecisions.Shared.IParameterField
		Get
			Return Me.DataDefinition.ParameterFields(3)
		End Get
	End Property

	<Browsable(False), _
DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
	Public ReadOnly Property Parameter_NOMBRE_EMPRESA() As CrystalDecisions.Shared.IParameterField
		Get
			Return Me.DataDefinition.ParameterFields(4)
		End Get
	End Property

	<Browsable(False), _
DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
	Public ReadOnly Property Parameter_DIRECCION_EMPRESA() As CrystalDecisions.Shared.IParameterField
		Get
			Return Me.DataDefinition.ParameterFields(5)
		End Get
	End Property


End Class

'''<summary>
'''This is a report object that can be used to source a strongly-typed report object
'''</summary>
<ToolboxBitmap(GetType(ExportOptions), "report.bmp")> _
Public Class CachedcrListados_movimientos_remitos_internos_por_item_no_agrupado_resumido
	Inherits Component
	Implements ICachedReport

	''' <summary>
	''' Every caching setting is a constant, and assignments are ignored. The report is always
	''' cacheable, never shares database logon information and uses the library's default timeout.
	''' </summary>
	Public Overridable Property IsCacheable() As Boolean Implements ICachedReport.IsCacheable
		Get
			Return True
		End Get
		Set(value As Boolean)
			' Do nothing
		End Set
	End Property

	Public Overridable Property ShareDBLogonInfo() As Boolean Implements ICachedReport.ShareDBLogonInfo
		Get
			Return False
		End Get
		Set(value As Boolean)
			' Do nothing
		End Set
	End Property

	Public Overridable Property CacheTimeOut() As TimeSpan Implements ICachedReport.CacheTimeOut
		Get
			Return CachedReportConstants.DEFAULT_TIMEOUT
		End Get
		Set(value As TimeSpan)
			' Do nothing
		End Set
	End Property

	''' <summary>
	''' Each call returns a new report object. Copying Site places it in the same component
	''' container as this factory.
	''' </summary>
	Public Overridable Function CreateReport() As ReportDocument Implements ICachedReport.CreateReport
		Dim rpt As New crListados_movimientos_remitos_internos_por_item_no_agrupado_resumido
		rpt.Site = Site
		Return rpt
	End Function

	''' <summary>
	''' Always returns Nothing, so the request context is never used to build a customized key.
	''' </summary>
	Public Overridable Function GetCustomizedCacheKey(request As RequestContext) As String Implements ICachedReport.GetCustomizedCacheKey
		Dim key As String = Nothing
		Return key
	End Function
End Class

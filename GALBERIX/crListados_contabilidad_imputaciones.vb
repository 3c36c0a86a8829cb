' Wraps the embedded report crListados_contabilidad_imputaciones.rpt as a typed ReportClass: the
' base class loads the layout from the resource named below, and the read-only properties reach
' its sections and parameter fields purely by position. Each index has to match the order inside
' the .rpt, so moving or adding a section or parameter in the designer can make these names return
' different objects.
Option Strict Off
Option Explicit On


''' <summary>
''' Every overridden setter ignores its value, so the resource names and the generator flag cannot
''' be changed at run time.
''' </summary>
Public Class crListados_contabilidad_imputaciones
	Inherits CrystalDecisions.CrystalReports.Engine.ReportClass
	
	Public Overrides Property ResourceName() As String
		Get
			Return "crListados_contabilidad_imputaciones.rpt"
		End Get
		Set
			'Do nothing
		End Set
	End Property
	
	Public Overrides Property NewGenerator() As Boolean
		Get
			Return true
		End Get
		Set
			'Do nothing
		End Set
	End Property
	
	''' <summary>
	''' The namespace-qualified form of ResourceName, prefixed with GALBERIX.
	''' </summary>
	Public Overrides Property FullResourceName() As String
		Get
			Return "GALBERIX.crListados_contabilidad_imputaciones.rpt"
		End Get
		Set
			'Do nothing
		End Set
	End Property
	
	
	''' <summary>
	''' Browsable(false) and Hidden keep these accessors out of the property grid and out of
	''' designer-serialized code.
	''' </summary>
	<Global.System.ComponentModel.Browsable(false),Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
	Public ReadOnly Property Section1() As CrystalDecisions.CrystalReports.Engine.Section
		Get
			Return Me.ReportDefinition.Sections(0)
		End Get
	End Property
	
	<Global.System.ComponentModel.Browsable(false),Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
	Public ReadOnly Property Section2() As CrystalDecisions.CrystalReports.Engine.Section
		Get
			Return Me.ReportDefinition.Sections(1)
		End Get
	End Property
	
	<Global.System.ComponentModel.Browsable(false),Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
	Public ReadOnly Property GroupHeaderSection1() As CrystalDecisions.CrystalReports.Engine.Section
		Get
			' Group sections sit between the plain ones in the collection: index 2 is the group
			' header after Section2 and index 4 the group footer after Section3, so the number in
			' a SectionN name does not follow its index.
			Return Me.ReportDefinition.Sections(2)
		End Get
	End Property
	
	<Global.System.ComponentModel.Browsable(false),Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
	Public ReadOnly Property Section3() As CrystalDecisions.CrystalReports.Engine.Section
		Get
			Return Me.ReportDefinition.Sections(3)
		End Get
	End Property
	
	<Global.System.ComponentModel.Browsable(false),Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
	Public ReadOnly Property GroupFooterSection1() As CrystalDecisions.CrystalReports.Engine.Section
		Get
			Return Me.ReportDefinition.Sections(4)
		End Get
	End Property
	
	<Global.System.ComponentModel.Browsable(false),Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
	Public ReadOnly Property Section4() As CrystalDecisions.CrystalReports.Engine.Section
		Get
			Return Me.ReportDefinition.Sections(5)
		End Get
	End Property
	
	<Global.System.ComponentModel.Browsable(false),Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
	Public ReadOnly Property Section5() As CrystalDecisions.CrystalReports.Engine.Section
		Get
			Return Me.ReportDefinition.Sections(6)
		End Get
	End Property
	
	<Global.System.ComponentModel.Browsable(false),Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
	Public ReadOnly Property Parameter_NOMBRE_EMPRESA() As CrystalDecisions.Shared.IParameterField
		Get
			' Parameters are also taken by index: 0 is NOMBRE_EMPRESA, 1 PERIODO and 2
			' NOMBRE_SOFTWARE.
			Return Me.DataDefinition.ParameterFields(0)
		End Get
	End Property
	
	<Global.System.ComponentModel.Browsable(false),Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
	Public ReadOnly Property Parameter_PERIODO() As CrystalDecisions.Shared.IParameterField
		Get
			Return Me.DataDefinition.ParameterFields(1)
		End Get
	End Property
	
	<Global.System.ComponentModel.Browsable(false),Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
	Public ReadOnly Property Parameter_NOMBRE_SOFTWARE() As CrystalDecisions.Shared.IParameterField
		Get
			Return Me.DataDefinition.ParameterFields(2)
		End Get
	End Property
	
End Class

' Ties the embedded report layout to a typed class. Its resource-name properties tell the Crystal
' engine which .rpt to load, and read-only accessors expose the report's sections and parameter
' fields by fixed position. The cache wrapper's CreateReport builds instances of this class. Each
' accessor reads ReportDefinition or DataDefinition on every call and stores nothing here, so the
' indexes hold only while the .rpt keeps the same section and parameter order.
Imports System.ComponentModel

Public Class crListados_archivos_items_listas_precio_por_familia
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

  ''' <summary>
  ''' Short file name of the embedded report; the setter discards any value, so this name cannot be
  ''' changed at run time.
  ''' </summary>
  Public Overrides Property ResourceName() As String
    Get
      Return "crListados_archivos_items_listas_precio_por_familia.rpt"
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
  ''' Must match the manifest name of the embedded .rpt, so if the root namespace or the file name
  ''' changes, this string has to change with it.
  ''' </summary>
  Public Overrides Property FullResourceName() As String
    Get
      Return "GALBERIX.crListados_archivos_items_listas_precio_por_familia.rpt"
    End Get
    Set(ByVal value As String)
      ' Do nothing
    End Set
  End Property

  ''' <summary>
  ''' Hidden from the property grid and from designer code generation, because the value comes from
  ''' the loaded definition and is not a setting.
  ''' </summary>
  <Browsable(False)> _
  <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
  Public ReadOnly Property Section1() As CrystalDecisions.CrystalReports.Engine.Section
    Get
      ' Sections are fetched by position, not by name: this is index 0, and each following
      ' accessor takes the next index up to 9, so the report needs ten sections for every accessor
      ' to work.
      Return Me.ReportDefinition.Sections(0)
    End Get
  End Property

  <Browsable(False)> _
  <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
  Public ReadOnly Property Section2() As CrystalDecisions.CrystalReports.Engine.Section
    Get
      Return Me.ReportDefinition.Sections(1)
    End Get
  End Property

  <Browsable(False)> _
  <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
  Public ReadOnly Property PageHeaderSection2() As CrystalDecisions.CrystalReports.Engine.Section
    Get
      ' The names do not follow the indexes: PageHeaderSection2 is index 2, while Section3 below
      ' is index 5, so choose a section by its number.
      Return Me.ReportDefinition.Sections(2)
    End Get
  End Property

  <Browsable(False)> _
  <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
  Public ReadOnly Property PageHeaderSection3() As CrystalDecisions.CrystalReports.Engine.Section
    Get
      Return Me.ReportDefinition.Sections(3)
    End Get
  End Property

  <Browsable(False)> _
  <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
  Public ReadOnly Property GroupHeaderSection1() As CrystalDecisions.CrystalReports.Engine.Section
    Get
      Return Me.ReportDefinition.Sections(4)
    End Get
  End Property

  <Browsable(False)> _
  <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
  Public ReadOnly Property Section3() As CrystalDecisions.CrystalReports.Engine.Section
    Get
      Return Me.ReportDefinition.Sections(5)
    End Get
  End Property

  <Browsable(False)> _
  <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
  Public ReadOnly Property DetailSection2() As CrystalDecisions.CrystalReports.Engine.Section
    Get
      Return Me.ReportDefinition.Sections(6)
    End Get
  End Property

  <Browsable(False)> _
  <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
  Public ReadOnly Property GroupFooterSection1() As CrystalDecisions.CrystalReports.Engine.Section
    Get
      Return Me.ReportDefinition.Sections(7)
    End Get
  End Property

  <Browsable(False)> _
  <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
  Public ReadOnly Property Section4() As CrystalDecisions.CrystalReports.Engine.Section
    Get
      ' Indexes 8 and 9 are the last two sections; adding a section earlier in the .rpt shifts
      ' what these return.
      Return Me.ReportDefinition.Sections(8)
    End Get
  End Property

  <Browsable(False)> _
  <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
  Public ReadOnly Property Section5() As CrystalDecisions.CrystalReports.Engine.Section
    Get
      Return Me.ReportDefinition.Sections(9)
    End Get
  End Property

  <Browsable(False)> _
  <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
  Public ReadOnly Property Parameter_NOMBRE_SOFTWARE() As CrystalDecisions.Shared.IParameterField
    Get
      ' Parameter fields are also positional, indexes 0 through 11; reordering the parameters in
      ' the .rpt silently remaps these accessors, and values set through them must be in place
      ' before the report runs.
      Return Me.DataDefinition.ParameterFields(0)
    End Get
  End Property

  <Browsable(False)> _
  <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
  Public ReadOnly Property Parameter_DECIMALES_PRECIO() As CrystalDecisions.Shared.IParameterField
    Get
      Return Me.DataDefinition.ParameterFields(1)
    End Get
  End Property

  <Browsable(False)> _
  <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
  Public ReadOnly Property Parameter_TITULO() As CrystalDecisions.Shared.IParameterField
    Get
      Return Me.DataDefinition.ParameterFields(2)
    End Get
  End Property

  <Browsable(False)> _
  <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
  Public ReadOnly Property Parameter_DESCRIPCION_LISTA1() As CrystalDecisions.Shared.IParameterField
    Get
      ' The four DESCRIPCION_LISTA fields (indexes 3 to 6) and the four CODIGO_LISTA fields (8 to
      ' 11) form parallel sets, with list n at index 2+n and 7+n; for list 2 that is description
      ' index 4 and code index 9, and NOMBRE_EMPRESA at index 7 sits between the two sets.
      Return Me.DataDefinition.ParameterFields(3)
    End Get
  End Property

  <Browsable(False)> _
  <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
  Public ReadOnly Property Parameter_DESCRIPCION_LISTA2() As CrystalDecisions.Shared.IParameterField
    Get
      Return Me.DataDefinition.ParameterFields(4)
    End Get
  End Property

  <Browsable(False)> _
  <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
  Public ReadOnly Property Parameter_DESCRIPCION_LISTA3() As CrystalDecisions.Shared.IParameterField
    Get
      Return Me.DataDefinition.ParameterFields(5)
    End Get
  End Property

  <Browsable(False)> _
  <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
  Public ReadOnly Property Parameter_DESCRIPCION_LISTA4() As CrystalDecisions.Shared.IParameterField
    Get
      Return Me.DataDefinition.ParameterFields(6)
    End Get
  End Property

  <Browsable(False)> _
  <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
  Public ReadOnly Property Parameter_NOMBRE_EMPRESA() As CrystalDecisions.Shared.IParameterField
    Get
      Return Me.DataDefinition.ParameterFields(7)
    End Get
  End Property

  <Browsable(False)> _
  <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
  Public ReadOnly Property Parameter_CODIGO_LISTA1() As CrystalDecisions.Shared.IParameterField
    Get
      Return Me.DataDefinition.ParameterFields(8)
    End Get
  End Property

  <Browsable(False)> _
  <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
  Public ReadOnly Property Parameter_CODIGO_LISTA2() As CrystalDecisions.Shared.IParameterField
    Get
      Return Me.DataDefinition.ParameterFields(9)
    End Get
  End Property

  <Browsable(False)> _
  <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
  Public ReadOnly Property Parameter_CODIGO_LISTA3() As CrystalDecisions.Shared.IParameterField
    Get
      Return Me.DataDefinition.ParameterFields(10)
    End Get
  End Property

  <Browsable(False)> _
  <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
  Public ReadOnly Property Parameter_CODIGO_LISTA4() As CrystalDecisions.Shared.IParameterField
    Get
      ' Index 11 is the last parameter exposed here; any parameter the .rpt defines beyond it has
      ' no typed accessor and must be reached through DataDefinition.ParameterFields directly.
      Return Me.DataDefinition.ParameterFields(11)
    End Get
  End Property

End Class

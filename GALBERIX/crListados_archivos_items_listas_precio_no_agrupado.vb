''' <summary>
''' Binds a report layout embedded as a resource to a .NET class, so code can load it and reach its
''' sections and parameters through named properties instead of raw indexes. The base ReportClass
''' uses ResourceName and FullResourceName to find the embedded .rpt. ReportDefinition and
''' DataDefinition then expose its layout and parameter list. Each section and parameter property is
''' a fixed positional lookup into those collections, so a name points at the right object only
''' while the order inside the .rpt matches the index used here. Every overridden property is
''' effectively constant, because its setter discards whatever is assigned.
''' </summary>
Public Class crListados_archivos_items_listas_precio_no_agrupado
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    ''' <summary>
    ''' Short resource name of the layout. The empty setter means assigning a different name cannot
    ''' point the class at another report file.
    ''' </summary>
    Public Overrides Property ResourceName() As String
        Get
            Return "crListados_archivos_items_listas_precio_no_agrupado.rpt"
        End Get
        Set
            ' Do nothing
        End Set
    End Property
    ''' <summary>
    ''' Always yields True. Assignments are ignored, the same as in the other overrides here.
    ''' </summary>
    Public Overrides Property NewGenerator() As Boolean
        Get
            Return True
        End Get
        Set
            ' Do nothing
        End Set
    End Property
    ''' <summary>
    ''' Name qualified with the namespace prefix. It has to match the name under which the .rpt is
    ''' embedded in the assembly, or the base class cannot locate the layout.
    ''' </summary>
    Public Overrides Property FullResourceName() As String
        Get
            Return "GALBERIX.crListados_archivos_items_listas_precio_no_agrupado.rpt"
        End Get
        Set
            ' Do nothing
        End Set
    End Property

    ''' <summary>
    ''' The two attributes keep these properties out of the designer's property grid and out of
    ''' designer serialization, so they are reached only from code. Index 0 is the first section in
    ''' the layout's own order.
    ''' </summary>
    <System.ComponentModel.Browsable(False)> <System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> Public ReadOnly Property Section1 As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(0)
        End Get
    End Property

    <System.ComponentModel.Browsable(False)> <System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> Public ReadOnly Property Section2 As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Property names follow the names of the sections in the layout, not their positions.
            ' The number in a name therefore says nothing about which index it reads.
            Return Me.ReportDefinition.Sections(1)
        End Get
    End Property

    <System.ComponentModel.Browsable(False)> <System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> Public ReadOnly Property PageHeaderSection2 As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Here the third section, at index 2, is named PageHeaderSection2, and index 3 is
            ' PageHeaderSection3. Don't work out an index from the digit at the end of a name.
            Return Me.ReportDefinition.Sections(2)
        End Get
    End Property

    <System.ComponentModel.Browsable(False)> <System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> Public ReadOnly Property PageHeaderSection3 As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(3)
        End Get
    End Property

    <System.ComponentModel.Browsable(False)> <System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> Public ReadOnly Property Section3 As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(4)
        End Get
    End Property

    <System.ComponentModel.Browsable(False)> <System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> Public ReadOnly Property DetailSection2 As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Index 5 is named DetailSection2, although no DetailSection1 is declared in this
            ' class.
            Return Me.ReportDefinition.Sections(5)
        End Get
    End Property

    <System.ComponentModel.Browsable(False)> <System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> Public ReadOnly Property Section4 As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(6)
        End Get
    End Property

    <System.ComponentModel.Browsable(False)> <System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> Public ReadOnly Property Section5 As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Index 7 is the highest section position used. If the layout held fewer than eight
            ' sections, reading this property would throw an index error instead of returning
            ' Nothing.
            Return Me.ReportDefinition.Sections(7)
        End Get
    End Property

    <System.ComponentModel.Browsable(False)> <System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> Public ReadOnly Property Parameter_NOMBRE_SOFTWARE As CrystalDecisions.Shared.IParameterField
        Get
            ' Parameters are also looked up by position, 0 through 11, in
            ' DataDefinition.ParameterFields. Callers supply values through the returned field
            ' object. Reordering the parameters in the layout silently reassigns these names.
            Return Me.DataDefinition.ParameterFields(0)
        End Get
    End Property

    <System.ComponentModel.Browsable(False)> <System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> Public ReadOnly Property Parameter_DECIMALES_PRECIO As CrystalDecisions.Shared.IParameterField
        Get
            ' Position 1. Its name suggests it controls how many decimals prices show, but this
            ' class only returns the field. How the value is used lives in the layout.
            Return Me.DataDefinition.ParameterFields(1)
        End Get
    End Property

    <System.ComponentModel.Browsable(False)> <System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> Public ReadOnly Property Parameter_TITULO As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(2)
        End Get
    End Property

    <System.ComponentModel.Browsable(False)> <System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> Public ReadOnly Property Parameter_DESCRIPCION_LISTA1 As CrystalDecisions.Shared.IParameterField
        Get
            ' The four list descriptions sit at positions 3 to 6, and the four list codes sit at 8
            ' to 11. A list's code is therefore five positions after its description. For example,
            ' list 2 has its description at 4 and its code at 9.
            Return Me.DataDefinition.ParameterFields(3)
        End Get
    End Property

    <System.ComponentModel.Browsable(False)> <System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> Public ReadOnly Property Parameter_DESCRIPCION_LISTA2 As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(4)
        End Get
    End Property

    <System.ComponentModel.Browsable(False)> <System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> Public ReadOnly Property Parameter_DESCRIPCION_LISTA3 As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(5)
        End Get
    End Property

    <System.ComponentModel.Browsable(False)> <System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> Public ReadOnly Property Parameter_DESCRIPCION_LISTA4 As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(6)
        End Get
    End Property

    <System.ComponentModel.Browsable(False)> <System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> Public ReadOnly Property Parameter_NOMBRE_EMPRESA As CrystalDecisions.Shared.IParameterField
        Get
            ' Position 7 falls between the description block and the code block. It breaks the
            ' otherwise contiguous run of list parameters.
            Return Me.DataDefinition.ParameterFields(7)
        End Get
    End Property

    <System.ComponentModel.Browsable(False)> <System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> Public ReadOnly Property Parameter_CODIGO_LISTA1 As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(8)
        End Get
    End Property

    <System.ComponentModel.Browsable(False)> <System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> Public ReadOnly Property Parameter_CODIGO_LISTA2 As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(9)
        End Get
    End Property

    <System.ComponentModel.Browsable(False)> <System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> Public ReadOnly Property Parameter_CODIGO_LISTA3 As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(10)
        End Get
    End Property

    <System.ComponentModel.Browsable(False)> <System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> Public ReadOnly Property Parameter_CODIGO_LISTA4 As CrystalDecisions.Shared.IParameterField
        Get
            ' Position 11 is the highest parameter index. Twelve parameters are exposed in total,
            ' so a layout with fewer parameters makes this property throw when read.
            Return Me.DataDefinition.ParameterFields(11)
        End Get
    End Property

End Class

' Wraps one embedded Crystal Reports layout in a typed ReportClass subclass, letting code create
' the report with New instead of loading the .rpt by path. Two name properties tell the engine
' which manifest resource to load, and a fixed flag governs how it is loaded; all three ignore
' assignments. The remaining read-only properties index into the loaded definition, seven sections
' and four parameters, purely by position. Those positions must keep matching the layout order
' saved in the .rpt, or each property quietly returns a neighbouring section or parameter.
Option Explicit On
Option Strict On

Imports System
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports System.ComponentModel

Public Class cListados_movimientos_ventas_facturas_por_establecimiento_resumido
		Inherits ReportClass


        
        Public Overrides Property ResourceName() As String
            Get
                ' Only the file part of the resource name; writes through the setter are
                ' discarded.
                Return "cListados_movimientos_ventas_facturas_por_establecimiento_resumido.rpt"
            End Get
            Set
                ' Do nothing
            End Set
        End Property
        ''' <summary>
        ''' Returns True regardless of what is assigned; the library consults this when deciding how
        ''' to load the layout.
        ''' </summary>
        Public Overrides Property NewGenerator As Boolean
            Get
                Return True
            End Get
            Set
                ' Do nothing
            End Set
        End Property
        Public Overrides Property FullResourceName As String
            Get
                ' Must equal the embedded resource's manifest name exactly, root namespace prefix
                ' included; renaming the .rpt file or the namespace without updating this string
                ' stops the layout from loading.
                Return "GALBERIX.cListados_movimientos_ventas_facturas_por_establecimiento_resumido.rpt"
            End Get
            Set
                ' Do nothing
            End Set
        End Property
        
        <Browsable(False)> _
        <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
        Public ReadOnly Property Section1() As CrystalDecisions.CrystalReports.Engine.Section
            Get
                ' Position 0 is the first section in the layout's own order; none of these section
                ' getters cache anything, each call reads ReportDefinition afresh.
                Return Me.ReportDefinition.Sections(0)
            End Get
        End Property
        
        <Browsable(False)> _
         <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
        Public ReadOnly Property Section2() As CrystalDecisions.CrystalReports.Engine.Section
            Get
                Return Me.ReportDefinition.Sections(1)
            End Get
        End Property
        
        <Browsable(False)> _
          <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
        Public ReadOnly Property GroupHeaderSection3() As CrystalDecisions.CrystalReports.Engine.Section
            Get
                ' Per its name, the group header sits at position 2 and the matching footer at 4,
                ' with Section3 between them at 3.
                Return Me.ReportDefinition.Sections(2)
            End Get
        End Property
        
        <Browsable(False)> _
          <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
        Public ReadOnly Property Section3() As CrystalDecisions.CrystalReports.Engine.Section
            Get
                Return Me.ReportDefinition.Sections(3)
            End Get
        End Property
        
        <Browsable(False)> _
         <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
        Public ReadOnly Property GroupFooterSection3() As CrystalDecisions.CrystalReports.Engine.Section
            Get
                Return Me.ReportDefinition.Sections(4)
            End Get
        End Property
        
        <Browsable(False)> _
         <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
        Public ReadOnly Property Section4() As CrystalDecisions.CrystalReports.Engine.Section
            Get
                Return Me.ReportDefinition.Sections(5)
            End Get
        End Property
        
        <Browsable(False)> _
          <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
        Public ReadOnly Property Section5() As CrystalDecisions.CrystalReports.Engine.Section
            Get
                ' Position 6 is the last of the seven sections exposed; any section added to the
                ' .rpt after it has no typed accessor.
                Return Me.ReportDefinition.Sections(6)
            End Get
        End Property
        
        <Browsable(False)> _
           <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
        Public ReadOnly Property Parameter_FECHA_DESDE() As CrystalDecisions.Shared.IParameterField
            Get
                ' Parameter index 0; the four parameter getters rely on the order of
                ' ParameterFields, so reordering the report's parameters swaps which field each
                ' property returns.
                Return Me.DataDefinition.ParameterFields(0)
            End Get
        End Property
        
        <Browsable(False)> _
            <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
        Public ReadOnly Property Parameter_FECHA_HASTA() As CrystalDecisions.Shared.IParameterField
            Get
                Return Me.DataDefinition.ParameterFields(1)
            End Get
        End Property
        
        <Browsable(False)> _
             <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
        Public ReadOnly Property Parameter_NOMBRE_SOFTWARE() As CrystalDecisions.Shared.IParameterField
            Get
                Return Me.DataDefinition.ParameterFields(2)
            End Get
        End Property
        
        <Browsable(False)> _
                <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
        Public ReadOnly Property Parameter_TITULO() As CrystalDecisions.Shared.IParameterField
            Get
                Return Me.DataDefinition.ParameterFields(3)
            End Get
        End Property
        
End Class

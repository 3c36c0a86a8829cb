' Exposes an embedded Crystal Reports layout as a typed ReportClass so the report can be created
' directly in code. ResourceName and FullResourceName identify the .rpt resource the engine loads,
' and NewGenerator fixes the loading mode; their setters do nothing, keeping these values
' constant. Seven section properties and four parameter properties then read the loaded definition
' by numeric position. Because nothing is looked up by name, any change to section or parameter
' order in the .rpt must be mirrored by the indexes here.
Option Explicit On
Option Strict On

Imports System
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports System.ComponentModel

Public Class cListados_movimientos_ventas_facturas_por_punto_venta_detallado
		Inherits ReportClass


        
        Public Overrides Property ResourceName() As String
            Get
                ' File name of the layout resource; assignments are dropped by the empty setter.
                Return "cListados_movimientos_ventas_facturas_por_punto_venta_detallado.rpt"
            End Get
            Set
                ' Do nothing
            End Set
        End Property
        Public Overrides Property NewGenerator As Boolean
            Get
                ' Constant True; setting it has no effect, so the loading mode ReportClass picks
                ' from it never varies.
                Return True
            End Get
            Set
                ' Do nothing
            End Set
        End Property
        Public Overrides Property FullResourceName As String
            Get
                ' Fully qualified manifest name, root namespace plus file name, used to locate the
                ' embedded layout; a mismatch with the actual resource name prevents the report
                ' from loading.
                Return "GALBERIX.cListados_movimientos_ventas_facturas_por_punto_venta_detallado.rpt"
            End Get
            Set
                ' Do nothing
            End Set
        End Property
        
        ''' <summary>
        ''' Both attributes keep this property out of designer property grids and out of serialized
        ''' designer code; the same pair appears on each property below.
        ''' </summary>
        <Browsable(False)> _
        <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
        Public ReadOnly Property Section1() As CrystalDecisions.CrystalReports.Engine.Section
            Get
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
                ' Named as the group header at index 2; the group footer at index 4 closes the
                ' group around Section3 at index 3.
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
                ' Index 5 follows the group footer; inserting a section earlier in the .rpt would
                ' shift this and Section5 onto different sections.
                Return Me.ReportDefinition.Sections(5)
            End Get
        End Property
        
        <Browsable(False)> _
          <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
        Public ReadOnly Property Section5() As CrystalDecisions.CrystalReports.Engine.Section
            Get
                Return Me.ReportDefinition.Sections(6)
            End Get
        End Property
        
        <Browsable(False)> _
           <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
        Public ReadOnly Property Parameter_FECHA_DESDE() As CrystalDecisions.Shared.IParameterField
            Get
                ' Index 0 of ParameterFields; the four parameter accessors are positional, so they
                ' follow the parameter order in the .rpt and not the names in these properties.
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
                ' Highest parameter index used; extra parameters in the .rpt stay reachable only
                ' through DataDefinition.ParameterFields.
                Return Me.DataDefinition.ParameterFields(3)
            End Get
        End Property
        
End Class

' Binds one embedded Crystal Reports layout to a strongly typed ReportClass, so code can
' instantiate the report without naming the .rpt file. The engine locates the layout through the
' resource-name properties, whose setters discard assignments so the binding stays fixed at run
' time. The other read-only properties reach into the loaded definition by fixed position: seven
' report sections and four parameter fields. Every index depends on the order inside the .rpt, so
' reordering sections or parameters in the designer changes what these properties return.
Option Explicit On
Option Strict On

Imports System
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports System.ComponentModel

Public Class cListados_movimientos_ventas_facturas_por_establecimiento
		Inherits ReportClass


        
        ''' <summary>
        ''' Short name of the .rpt resource; the empty setter means assigning a different name has
        ''' no effect.
        ''' </summary>
        Public Overrides Property ResourceName() As String
            Get
                Return "cListados_movimientos_ventas_facturas_por_establecimiento.rpt"
            End Get
            Set
                ' Do nothing
            End Set
        End Property
        ''' <summary>
        ''' Pinned to True with an ignored setter; ReportClass reads this flag when choosing how to
        ''' load the layout, so that choice cannot be switched by callers.
        ''' </summary>
        Public Overrides Property NewGenerator As Boolean
            Get
                Return True
            End Get
            Set
                ' Do nothing
            End Set
        End Property
        ''' <summary>
        ''' Namespace-qualified manifest name of the embedded .rpt (the GALBERIX prefix plus the
        ''' file name); it has to match the resource name exactly, or the layout cannot be found.
        ''' </summary>
        Public Overrides Property FullResourceName As String
            Get
                Return "GALBERIX.cListados_movimientos_ventas_facturas_por_establecimiento.rpt"
            End Get
            Set
                ' Do nothing
            End Set
        End Property
        
        ''' <summary>
        ''' Browsable(False) hides the property from property grids, and Hidden keeps designers from
        ''' serializing it into code; every section and parameter property below carries the same
        ''' pair.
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
                ' By name this is a group header at position 2, with its footer at 4 around
                ' Section3; adding another group in the .rpt would shift every later index,
                ' Section4 and Section5 included.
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
                Return Me.ReportDefinition.Sections(6)
            End Get
        End Property
        
        ''' <summary>
        ''' Parameters are taken by position, not by name: 0 here, then 1 to 3 below, mirroring the
        ''' parameter order stored in the .rpt.
        ''' </summary>
        <Browsable(False)> _
           <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
        Public ReadOnly Property Parameter_FECHA_DESDE() As CrystalDecisions.Shared.IParameterField
            Get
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
                ' Last of the four parameter positions; a fifth parameter added to the .rpt gets
                ' no typed property and must be read through DataDefinition.ParameterFields
                ' directly.
                Return Me.DataDefinition.ParameterFields(3)
            End Get
        End Property
        
End Class

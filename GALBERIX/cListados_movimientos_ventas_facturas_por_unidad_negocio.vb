' Connects one embedded Crystal Reports layout to a typed ReportClass, so callers can construct
' the report without knowing where its .rpt lives. Three overridden properties fix the resource
' names and the loading flag, each discarding assigned values. The rest read seven sections from
' ReportDefinition and four parameter fields from DataDefinition, always by zero-based position.
' Those positions have to keep matching the section and parameter order saved in the .rpt; edits
' in the designer that reorder either collection shift what every later property returns.
Option Explicit On
Option Strict On

Imports System
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports System.ComponentModel

Public Class cListados_movimientos_ventas_facturas_por_unidad_negocio
		Inherits ReportClass


        
        Public Overrides Property ResourceName() As String
            Get
                ' Resource file name only; the setter intentionally leaves it unchanged.
                Return "cListados_movimientos_ventas_facturas_por_unidad_negocio.rpt"
            End Get
            Set
                ' Do nothing
            End Set
        End Property
        Public Overrides Property NewGenerator As Boolean
            Get
                ' Always returns True, whatever a caller assigns; ReportClass consults it when
                ' loading the layout.
                Return True
            End Get
            Set
                ' Do nothing
            End Set
        End Property
        Public Overrides Property FullResourceName As String
            Get
                ' Manifest resource name, namespace prefix included, through which the embedded
                ' .rpt is found; it must stay in step with the real resource name.
                Return "GALBERIX.cListados_movimientos_ventas_facturas_por_unidad_negocio.rpt"
            End Get
            Set
                ' Do nothing
            End Set
        End Property
        
        ''' <summary>
        ''' Hidden from property grids and from designer serialization, like every section and
        ''' parameter accessor that follows.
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
                ' By its name, a group header at position 2; its footer is at 4 and Section3 at 3
                ' lies between them.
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
                ' Position 6 is the last of the seven sections read; a section appended in the
                ' .rpt gets no accessor.
                Return Me.ReportDefinition.Sections(6)
            End Get
        End Property
        
        <Browsable(False)> _
           <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
        Public ReadOnly Property Parameter_FECHA_DESDE() As CrystalDecisions.Shared.IParameterField
            Get
                ' Positional parameter lookup starting at 0; reordering parameters in the .rpt
                ' would make these properties return each other's fields.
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
                ' Index 3 is the last parameter exposed; further parameters must be read directly
                ' from DataDefinition.ParameterFields.
                Return Me.DataDefinition.ParameterFields(3)
            End Get
        End Property
        
End Class

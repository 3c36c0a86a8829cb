' Wraps the embedded Crystal Reports layout for the SUSS payment-order certificate in a strongly
' typed ReportClass, and supplies a component that hands out new instances of it to the Crystal
' report cache. The report class fixes its resource names, exposes its five sections and three
' parameter fields by position in the loaded definition, and ignores every property assignment.
' The cache component builds the report on demand and copies its own Site onto each new instance.
' It also reports a fixed cacheable flag and the default timeout.
Option Strict On
Option Explicit On

Imports System.ComponentModel
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared

Public Class crORDEN_DE_PAGO_CERTIFICADO_SUSS
    Inherits ReportClass

    ''' <summary>
    ''' The setter discards its value, so the report always loads the same layout, and this name
    ''' must match the embedded .rpt resource.
    ''' </summary>
    Public Overrides Property ResourceName() As String
        Get
            Return "crORDEN_DE_PAGO_CERTIFICADO_SUSS.rpt"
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
            'Do nothing
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            ' The name is qualified with the root namespace GALBERIX, so renaming that namespace
            ' or moving the .rpt file changes the resource path, and this string must change with
            ' it.
            Return "GALBERIX.crORDEN_DE_PAGO_CERTIFICADO_SUSS.rpt"
        End Get
        Set(ByVal value As String)
            ' Do nothing
        End Set
    End Property

    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property ReportHeaderSection1() As Section
        Get
            ' Sections are looked up by position, not by name: 0 report header, 1 page header, 2
            ' detail, 3 report footer, 4 page footer. Reordering or adding sections in the report
            ' definition shifts these indexes.
            Return Me.ReportDefinition.Sections(0)
        End Get
    End Property

    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property PageHeaderSection1() As Section
        Get
            Return Me.ReportDefinition.Sections(1)
        End Get
    End Property

    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property DetailSection1() As Section
        Get
            Return Me.ReportDefinition.Sections(2)
        End Get
    End Property

    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property ReportFooterSection1() As Section
        Get
            Return Me.ReportDefinition.Sections(3)
        End Get
    End Property

    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property PageFooterSection1() As Section
        Get
            Return Me.ReportDefinition.Sections(4)
        End Get
    End Property


    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_NOMBRE_EMPRESA() As IParameterField
        Get
            ' Parameters are also positional: 0 company name, 1 address, 2 CUIT. Their order must
            ' follow the parameter order in the report's DataDefinition, or values land in the
            ' wrong field.
            Return Me.DataDefinition.ParameterFields(0)
        End Get
    End Property


    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_DIRECCION_EMPRESA() As IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(1)
        End Get
    End Property


    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_CUIT_EMPRESA() As IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(2)
        End Get
    End Property

End Class
''' <summary>
''' Strongly typed class to provide cached instance of the report.
''' </summary>
<System.Drawing.ToolboxBitmap(GetType(ExportOptions), "report.bmp")> _
Public Class CachedcrORDEN_DE_PAGO_CERTIFICADO_SUSS
    Inherits Component
    Implements ICachedReport

    ''' <summary>
    ''' The report is always reported as cacheable, because the setter ignores any assignment.
    ''' </summary>
    Public Overridable Property IsCacheable() As Boolean Implements ICachedReport.IsCacheable
        Get
            Return True
        End Get
        Set(ByVal value As Boolean)
            ' Do nothing.  
        End Set
    End Property

    Public Overridable Property ShareDBLogonInfo() As Boolean Implements ICachedReport.ShareDBLogonInfo
        Get
            ' Database logon info is not shared across cached instances, and this cannot be
            ' changed from outside.
            Return False
        End Get
        Set(ByVal value As Boolean)
            ' Do nothing.  
        End Set
    End Property

    Public Overridable Property CacheTimeOut() As TimeSpan Implements ICachedReport.CacheTimeOut
        Get
            ' Uses the library's default timeout, and the setter cannot override it.
            Return CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set(ByVal value As TimeSpan)
            ' Do nothing.  
        End Set
    End Property

    Public Overridable Function CreateReport() As ReportDocument Implements ICachedReport.CreateReport
        ' A new report is built on each call, and reuse is left to the cache that invokes this
        ' method.
        Dim rpt As crORDEN_DE_PAGO_CERTIFICADO_SUSS = New crORDEN_DE_PAGO_CERTIFICADO_SUSS
        ' Hands this component's Site to the report so it belongs to the same hosting container.
        rpt.Site = Site
        Return rpt
    End Function

    Public Overridable Function GetCustomizedCacheKey(ByVal request As RequestContext) As String Implements ICachedReport.GetCustomizedCacheKey
        Dim key As String = Nothing

        ' The key will default to Nothing which means no customization of the ReportCache.  
        ' If customization is desired then create a string based key based on the current request.
        ' If the same key is returned for a different request then the same cached report will be used.
        Return key
    End Function

End Class

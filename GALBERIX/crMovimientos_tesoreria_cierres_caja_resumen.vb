''' <summary>
''' Wraps a Crystal Reports definition, loaded by resource name, as a typed ReportClass whose
''' read-only properties return its fourteen sections and four parameter fields by fixed position. A
''' second class implements ICachedReport so that a caching report host can ask it for new instances
''' of that report. Every overridden property here has a fixed getter and a setter that discards the
''' assigned value, so the report's resource name, generator flag and cache settings cannot be
''' changed at run time. Positions follow the order stored in the report definition, so the property
''' names say nothing about where a section sits.
''' </summary>
Public Class crMovimientos_tesoreria_cierres_caja_resumen
   Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

   ''' <summary>
   ''' The setter ignores its argument, so reading this property after an assignment still yields
   ''' the fixed .rpt name.
   ''' </summary>
   Public Overrides Property ResourceName() As String
      Get
         Return "crMovimientos_tesoreria_cierres_caja_resumen.rpt"
      End Get
      Set(ByVal value As String)
         ' Do nothing
      End Set
   End Property

   ''' <summary>
   ''' Always reports True; as with the other overrides, assignments are silently dropped.
   ''' </summary>
   Public Overrides Property NewGenerator() As Boolean
      Get
         Return True
      End Get
      Set(ByVal value As Boolean)
         ' Do nothing
      End Set
   End Property

   ''' <summary>
   ''' The getter prefixes the root namespace GALBERIX to the file name, and this qualified name has
   ''' to match the name under which the .rpt is embedded for the report to be located.
   ''' </summary>
   Public Overrides Property FullResourceName() As String
      Get
         Return "GALBERIX.crMovimientos_tesoreria_cierres_caja_resumen.rpt"
      End Get
      Set(ByVal value As String)
         ' Do nothing
      End Set
   End Property

   ''' <summary>
   ''' Browsable(False) keeps the property out of the property grid, and Hidden stops the designer
   ''' from writing it into generated code, since it only reads the loaded definition.
   ''' </summary>
   <Global.System.ComponentModel.Browsable(False), Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section1() As CrystalDecisions.CrystalReports.Engine.Section
      Get
         ' Index 0 is the first section in the report's stored order. If sections are added,
         ' removed or reordered in the .rpt, each index below has to shift with them, or the
         ' property returns a different section.
         Return Me.ReportDefinition.Sections(0)
      End Get
   End Property

   <Global.System.ComponentModel.Browsable(False), Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section2() As CrystalDecisions.CrystalReports.Engine.Section
      Get
         Return Me.ReportDefinition.Sections(1)
      End Get
   End Property

   <Global.System.ComponentModel.Browsable(False), Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property PageHeaderSection2() As CrystalDecisions.CrystalReports.Engine.Section
      Get
         ' The name carries a 2 although this is position 2 in the list, the third section; the
         ' suffixes do not track position.
         Return Me.ReportDefinition.Sections(2)
      End Get
   End Property

   <Global.System.ComponentModel.Browsable(False), Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property GroupHeaderSection1() As CrystalDecisions.CrystalReports.Engine.Section
      Get
         ' Positions 3, 4 and 5 are group headers named 1, 5 and 2 in that order, so the suffix
         ' cannot be used to guess the index.
         Return Me.ReportDefinition.Sections(3)
      End Get
   End Property

   <Global.System.ComponentModel.Browsable(False), Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property GroupHeaderSection5() As CrystalDecisions.CrystalReports.Engine.Section
      Get
         Return Me.ReportDefinition.Sections(4)
      End Get
   End Property

   <Global.System.ComponentModel.Browsable(False), Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property GroupHeaderSection2() As CrystalDecisions.CrystalReports.Engine.Section
      Get
         Return Me.ReportDefinition.Sections(5)
      End Get
   End Property

   <Global.System.ComponentModel.Browsable(False), Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section3() As CrystalDecisions.CrystalReports.Engine.Section
      Get
         ' Position 6 sits between the group headers and the group footers.
         Return Me.ReportDefinition.Sections(6)
      End Get
   End Property

   <Global.System.ComponentModel.Browsable(False), Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property GroupFooterSection2() As CrystalDecisions.CrystalReports.Engine.Section
      Get
         ' The two group footers follow at positions 7 and 8, named 2 then 1.
         Return Me.ReportDefinition.Sections(7)
      End Get
   End Property

   <Global.System.ComponentModel.Browsable(False), Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property GroupFooterSection1() As CrystalDecisions.CrystalReports.Engine.Section
      Get
         Return Me.ReportDefinition.Sections(8)
      End Get
   End Property

   <Global.System.ComponentModel.Browsable(False), Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section4() As CrystalDecisions.CrystalReports.Engine.Section
      Get
         ' Position 9 precedes the three report footer sections.
         Return Me.ReportDefinition.Sections(9)
      End Get
   End Property

   <Global.System.ComponentModel.Browsable(False), Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property ReportFooterSection6() As CrystalDecisions.CrystalReports.Engine.Section
      Get
         ' Report footers occupy positions 10, 11 and 12 and carry the suffixes 6, 3 and 2 in that
         ' order.
         Return Me.ReportDefinition.Sections(10)
      End Get
   End Property

   <Global.System.ComponentModel.Browsable(False), Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property ReportFooterSection3() As CrystalDecisions.CrystalReports.Engine.Section
      Get
         Return Me.ReportDefinition.Sections(11)
      End Get
   End Property

   <Global.System.ComponentModel.Browsable(False), Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property ReportFooterSection2() As CrystalDecisions.CrystalReports.Engine.Section
      Get
         Return Me.ReportDefinition.Sections(12)
      End Get
   End Property

   <Global.System.ComponentModel.Browsable(False), Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section5() As CrystalDecisions.CrystalReports.Engine.Section
      Get
         ' Position 13 is the last of the fourteen sections that this class exposes.
         Return Me.ReportDefinition.Sections(13)
      End Get
   End Property

   <Global.System.ComponentModel.Browsable(False), Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_NOMBRE_SOFTWARE() As CrystalDecisions.Shared.IParameterField
      Get
         ' Parameter fields are also read by position in DataDefinition.ParameterFields, from 0 to
         ' 3. Reordering the parameters in the report changes which parameter each of these
         ' properties returns.
         Return Me.DataDefinition.ParameterFields(0)
      End Get
   End Property

   <Global.System.ComponentModel.Browsable(False), Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_NOMBRE_EMPRESA() As CrystalDecisions.Shared.IParameterField
      Get
         Return Me.DataDefinition.ParameterFields(1)
      End Get
   End Property

   <Global.System.ComponentModel.Browsable(False), Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_OBSERVACIONES() As CrystalDecisions.Shared.IParameterField
      Get
         Return Me.DataDefinition.ParameterFields(2)
      End Get
   End Property

   <Global.System.ComponentModel.Browsable(False), Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_BORRADOR() As CrystalDecisions.Shared.IParameterField
      Get
         ' Position 3 is the fourth and last parameter exposed here.
         Return Me.DataDefinition.ParameterFields(3)
      End Get
   End Property

End Class

''' <summary>
''' The toolbox icon is the report.bmp resource found in the assembly that defines ExportOptions.
''' </summary>
<Global.System.Drawing.ToolboxBitmapAttribute(GetType(CrystalDecisions.Shared.ExportOptions), "report.bmp")> _
 Public Class CachedcrMovimientos_tesoreria_cierres_caja_resumen
   Inherits System.ComponentModel.Component
   Implements CrystalDecisions.ReportSource.ICachedReport

   <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
   Public Sub New()
      ' Only the base Component constructor runs, so no report is built until CreateReport is
      ' called.
      MyBase.New()
   End Sub

   ''' <summary>
   ''' Always True, so the host may cache the reports this class creates; assignments are ignored.
   ''' </summary>
   Public Overridable Property IsCacheable() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.IsCacheable
      <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
      Get
         Return True
      End Get
      <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
      Set(ByVal value As Boolean)
         ' Do nothing
      End Set
   End Property

   Public Overridable Property ShareDBLogonInfo() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo
      <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
      Get
         ' Always False, and the setter ignores its value.
         Return False
      End Get
      <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
      Set(ByVal value As Boolean)
         ' Do nothing
      End Set
   End Property

   Public Overridable Property CacheTimeOut() As System.TimeSpan Implements CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut
      <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
      Get
         ' The timeout is the library's DEFAULT_TIMEOUT constant, and it cannot be overridden
         ' through the setter.
         Return CrystalDecisions.ReportSource.CachedReportConstants.DEFAULT_TIMEOUT
      End Get
      <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
      Set(ByVal value As System.TimeSpan)
         ' Do nothing
      End Set
   End Property

   <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Overridable Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport
      ' Each call builds a new report object instead of returning a shared one.
      Dim rpt As New crMovimientos_tesoreria_cierres_caja_resumen
      ' Copying this component's Site places the new report in the same designer or container
      ' context as this component.
      rpt.Site = Me.Site
      Return rpt
   End Function

   <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
   Public Overridable Function GetCustomizedCacheKey(ByVal request As CrystalDecisions.Shared.RequestContext) As String Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
      ' Returning Nothing supplies no custom key, which leaves the cache key to the caching
      ' framework's default.
      Return Nothing
   End Function
End Class

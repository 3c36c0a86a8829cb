Imports System.ComponentModel
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared

Public Class crReciboX
     Inherits ReportClass 

     Public Sub New()
         MyBase.New()
     End Sub

     Public Overrides Property ResourceName() As String
        
             Get
                Return "crReciboX.rpt"
                End Get
       
             Set
            End Set
     
     End Property


     Public Overrides Property NewGenerator() As Boolean
        
             Get
                Return true
                End Get
       
             Set
            End Set
     
     End Property


     Public Overrides Property FullResourceName() As String
        
             Get
                Return "GALBERIX.crReciboX.rpt"
                End Get
       
             Set
            End Set
     
     End Property


     <Browsable(false)> <DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
     Public ReadOnly Property ReportHeaderSection1() As CrystalDecisions.CrystalReports.Engine.Section
         Get
             Return Me.ReportDefinition.Sections(0)
         End Get
     End Property
     <Browsable(false)> <DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
     Public ReadOnly Property PageHeaderSection1() As CrystalDecisions.CrystalReports.Engine.Section
         Get
             Return Me.ReportDefinition.Sections(1)
         End Get
     End Property
     <Browsable(false)> <DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
     Public ReadOnly Property GroupHeaderSection1() As CrystalDecisions.CrystalReports.Engine.Section
         Get
             Return Me.ReportDefinition.Sections(2)
         End Get
     End Property
     <Browsable(false)> <DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
     Public ReadOnly Property DetailSection1() As CrystalDecisions.CrystalReports.Engine.Section
         Get
             Return Me.ReportDefinition.Sections(3)
         End Get
     End Property
     <Browsable(false)> <DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
     Public ReadOnly Property GroupFooterSection1() As CrystalDecisions.CrystalReports.Engine.Section
         Get
             Return Me.ReportDefinition.Sections(4)
         End Get
     End Property
     <Browsable(false)> <DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
     Public ReadOnly Property GroupFooterSection12() As CrystalDecisions.CrystalReports.Engine.Section
         Get
             Return Me.ReportDefinition.Sections(5)
         End Get
     End Property
     <Browsable(false)> <DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
     Public ReadOnly Property GroupFooterSection2() As CrystalDecisions.CrystalReports.Engine.Section
         Get
             Return Me.ReportDefinition.Sections(6)
         End Get
     End Property
     <Browsable(false)> <DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
     Public ReadOnly Property GroupFooterSection13() As CrystalDecisions.CrystalReports.Engine.Section
         Get
             Return Me.ReportDefinition.Sections(7)
         End Get
     End Property
     <Browsable(false)> <DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
     Public ReadOnly Property GroupFooterSection16() As CrystalDecisions.CrystalReports.Engine.Section
         Get
             Return Me.ReportDefinition.Sections(8)
         End Get
     End Property
     <Browsable(false)> <DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
     Public ReadOnly Property GroupFooterSection8() As CrystalDecisions.CrystalReports.Engine.Section
         Get
             Return Me.ReportDefinition.Sections(9)
         End Get
     End Property
     <Browsable(false)> <DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
     Public ReadOnly Property GroupFooterSection5() As CrystalDecisions.CrystalReports.Engine.Section
         Get
             Return Me.ReportDefinition.Sections(10)
         End Get
     End Property
     <Browsable(false)> <DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
     Public ReadOnly Property GroupFooterSection7() As CrystalDecisions.CrystalReports.Engine.Section
         Get
             Return Me.ReportDefinition.Sections(11)
         End Get
     End Property
     <Browsable(false)> <DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
     Public ReadOnly Property GroupFooterSection9() As CrystalDecisions.CrystalReports.Engine.Section
         Get
             Return Me.ReportDefinition.Sections(12)
         End Get
     End Property
     <Browsable(false)> <DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
     Public ReadOnly Property GroupFooterSection10() As CrystalDecisions.CrystalReports.Engine.Section
         Get
             Return Me.ReportDefinition.Sections(13)
         End Get
     End Property
     <Browsable(false)> <DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
     Public ReadOnly Property GroupFooterSection11() As CrystalDecisions.CrystalReports.Engine.Section
         Get
             Return Me.ReportDefinition.Sections(14)
         End Get
     End Property
     <Browsable(false)> <DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
     Public ReadOnly Property GroupFooterSection15() As CrystalDecisions.CrystalReports.Engine.Section
         Get
             Return Me.ReportDefinition.Sections(15)
         End Get
     End Property
     <Browsable(false)> <DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
     Public ReadOnly Property ReportFooterSection1() As CrystalDecisions.CrystalReports.Engine.Section
         Get
             Return Me.ReportDefinition.Sections(16)
         End Get
     End Property
     <Browsable(false)> <DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
     Public ReadOnly Property PageFooterSection1() As CrystalDecisions.CrystalReports.Engine.Section
         Get
             Return Me.ReportDefinition.Sections(17)
         End Get
     End Property
   
     <Browsable(false)> <DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
     Public ReadOnly Property Parameter_MONTO_LETRAS() As CrystalDecisions.Shared.IParameterField
         Get
             Return Me.DataDefinition.ParameterFields(0)
         End Get
     End Property

     <Browsable(false)> <DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
     Public ReadOnly Property Parameter_NOMBRE_SOFTWARE() As CrystalDecisions.Shared.IParameterField
         Get
             Return Me.DataDefinition.ParameterFields(1)
         End Get
     End Property

     <Browsable(false)> <DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
     Public ReadOnly Property Parameter_ASIENTOS_TESORERIA_CHEQUES_TERCEROS_Pm_RECIBOREGISTRO_CUIT() As CrystalDecisions.Shared.IParameterField
         Get
             Return Me.DataDefinition.ParameterFields(2)
         End Get
     End Property

     <Browsable(false)> <DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
     Public ReadOnly Property Parameter_ASIENTOS_TESORERIA_CHEQUES_TERCEROS_Pm_RECIBOREGISTRO() As CrystalDecisions.Shared.IParameterField
         Get
             Return Me.DataDefinition.ParameterFields(3)
         End Get
     End Property

     <Browsable(false)> <DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
     Public ReadOnly Property Parameter_FACTURAS_Pm_VENTAS_RECIBOREGISTRO_CUIT() As CrystalDecisions.Shared.IParameterField
         Get
             Return Me.DataDefinition.ParameterFields(10)
         End Get
     End Property

     <Browsable(false)> <DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
     Public ReadOnly Property Parameter_FACTURAS_Pm_VENTAS_RECIBOREGISTRO() As CrystalDecisions.Shared.IParameterField
         Get
             Return Me.DataDefinition.ParameterFields(11)
         End Get
     End Property

     <Browsable(false)> <DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
     Public ReadOnly Property Parameter_VALES_COMPRA_Pm_RECIBOREGISTRO_CUIT() As CrystalDecisions.Shared.IParameterField
         Get
             Return Me.DataDefinition.ParameterFields(14)
         End Get
     End Property

     <Browsable(false)> <DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
     Public ReadOnly Property Parameter_VALES_COMPRA_Pm_RECIBOREGISTRO() As CrystalDecisions.Shared.IParameterField
         Get
             Return Me.DataDefinition.ParameterFields(15)
         End Get
     End Property

     <Browsable(false)> <DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
     Public ReadOnly Property Parameter_VENTAS_RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_Pm_RECIBOREGISTRO_CUIT() As CrystalDecisions.Shared.IParameterField
         Get
             Return Me.DataDefinition.ParameterFields(16)
         End Get
     End Property


End Class

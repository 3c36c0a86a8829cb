''' <summary>
''' The report crMovimientos_ventas_presupuestos_imprimirB.rpt: its rows are the tables the caller gives with SetDataSource (or reads through the
''' report's connection), shown with the parameter values it sets.
''' </summary>
Public Class crMovimientos_ventas_presupuestos_imprimirB
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "crMovimientos_ventas_presupuestos_imprimirB.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property

End Class

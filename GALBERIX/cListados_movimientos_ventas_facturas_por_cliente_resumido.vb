''' <summary>
''' The report cListados_movimientos_ventas_facturas_por_cliente_resumido.rpt: its rows are the tables the caller gives with SetDataSource (or reads through the
''' report's connection), shown with the parameter values it sets.
''' </summary>
Public Class cListados_movimientos_ventas_facturas_por_cliente_resumido
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "cListados_movimientos_ventas_facturas_por_cliente_resumido.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property

End Class

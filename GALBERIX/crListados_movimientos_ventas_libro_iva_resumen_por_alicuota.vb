''' <summary>
''' The report crListados_movimientos_ventas_libro_iva_resumen_por_alicuota.rpt: its rows are the tables the caller gives with SetDataSource (or reads through the
''' report's connection), shown with the parameter values it sets.
''' </summary>
Public Class crListados_movimientos_ventas_libro_iva_resumen_por_alicuota
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "crListados_movimientos_ventas_libro_iva_resumen_por_alicuota.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property

End Class

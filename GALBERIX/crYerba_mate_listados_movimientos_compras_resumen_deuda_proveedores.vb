''' <summary>
''' The report crYerba_mate_listados_movimientos_compras_resumen_deuda_proveedores.rpt: its rows are the tables the caller gives with SetDataSource (or reads through the
''' report's connection), shown with the parameter values it sets.
''' </summary>
Public Class crYerba_mate_listados_movimientos_compras_resumen_deuda_proveedores
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "crYerba_mate_listados_movimientos_compras_resumen_deuda_proveedores.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property

End Class

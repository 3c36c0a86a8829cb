''' <summary>
''' The report crListados_movimientos_stock_por_codigo_lotes.rpt: its rows are the tables the caller gives with SetDataSource (or reads through the
''' report's connection), shown with the parameter values it sets.
''' </summary>
Public Class crListados_movimientos_stock_por_codigo_lotes
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "crListados_movimientos_stock_por_codigo_lotes.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property

End Class

''' <summary>
''' The report crMovimientos_tesoreria_cierres_caja_ventas_canceladas.rpt: its rows are the tables the caller gives with SetDataSource (or reads through the
''' report's connection), shown with the parameter values it sets.
''' </summary>
Public Class crMovimientos_tesoreria_cierres_caja_ventas_canceladas
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "crMovimientos_tesoreria_cierres_caja_ventas_canceladas.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property

End Class

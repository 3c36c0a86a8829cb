''' <summary>
''' The report CrListados_movimientos_tesoreria_vencimientos_proveedores_detallado.rpt: its rows are the tables the caller gives with SetDataSource (or reads through the
''' report's connection), shown with the parameter values it sets.
''' </summary>
Public Class CrListados_movimientos_tesoreria_vencimientos_proveedores_detallado
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "CrListados_movimientos_tesoreria_vencimientos_proveedores_detallado.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property

End Class

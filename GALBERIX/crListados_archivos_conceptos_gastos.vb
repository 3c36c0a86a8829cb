''' <summary>
''' The report crListados_archivos_conceptos_gastos.rpt: its rows are the tables the caller gives with SetDataSource (or reads through the
''' report's connection), shown with the parameter values it sets.
''' </summary>
Public Class crListados_archivos_conceptos_gastos
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "crListados_archivos_conceptos_gastos.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property

End Class

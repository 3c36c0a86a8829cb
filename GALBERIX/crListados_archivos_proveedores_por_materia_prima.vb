''' <summary>
''' The report crListados_archivos_proveedores_por_materia_prima.rpt: its rows are the tables the caller gives with SetDataSource (or reads through the
''' report's connection), shown with the parameter values it sets.
''' </summary>
Public Class crListados_archivos_proveedores_por_materia_prima
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "crListados_archivos_proveedores_por_materia_prima.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property

End Class

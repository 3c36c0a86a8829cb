''' <summary>
''' The report rptListados_archivos_ventas_etiquetas_formato4.rpt: its rows are the tables the caller gives with SetDataSource (or reads through the
''' report's connection), shown with the parameter values it sets.
''' </summary>
Public Class rptListados_archivos_ventas_etiquetas_formato4
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "rptListados_archivos_ventas_etiquetas_formato4.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property

End Class

''' <summary>
''' The report cLiquidacion_detalle_adjunto.rpt: its rows are the tables the caller gives with SetDataSource (or reads through the
''' report's connection), shown with the parameter values it sets.
''' </summary>
Public Class cLiquidacion_detalle_adjunto
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "cLiquidacion_detalle_adjunto.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property

End Class

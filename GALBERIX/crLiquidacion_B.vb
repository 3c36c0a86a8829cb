''' <summary>
''' The report crLiquidacion_B.rpt: its rows are the tables the caller gives with SetDataSource (or reads through the
''' report's connection), shown with the parameter values it sets.
''' </summary>
Public Class crLiquidacion_B
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "crLiquidacion_B.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property

End Class

''' <summary>
''' The report crLiquidacion_A.rpt: its rows are the tables the caller gives with SetDataSource (or reads through the
''' report's connection), shown with the parameter values it sets.
''' </summary>
Public Class crLiquidacion_A
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "crLiquidacion_A.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property

End Class

''' <summary>
''' The report crFacturaX_A4Normal.rpt: its rows are the tables the caller gives with SetDataSource (or reads through the
''' report's connection), shown with the parameter values it sets.
''' </summary>
Public Class crFacturaX_A4Normal
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "crFacturaX_A4Normal.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property

End Class

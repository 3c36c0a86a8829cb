''' <summary>
''' The report Informe_control_z.rpt: its rows are the tables the caller gives with SetDataSource (or reads through the
''' report's connection), shown with the parameter values it sets.
''' </summary>
Public Class Informe_control_z
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "Informe_control_z.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property

End Class

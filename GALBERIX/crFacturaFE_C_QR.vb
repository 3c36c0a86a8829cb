''' <summary>
''' The report crFacturaFE_C_QR.rpt: its rows are the tables the caller gives with SetDataSource (or reads through the
''' report's connection), shown with the parameter values it sets.
''' </summary>
Public Class crFacturaFE_C_QR
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "crFacturaFE_C_QR.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property

End Class

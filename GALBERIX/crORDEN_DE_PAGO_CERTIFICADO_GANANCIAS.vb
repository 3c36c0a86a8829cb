''' <summary>
''' The report crORDEN_DE_PAGO_CERTIFICADO_GANANCIAS.rpt: its rows are the tables the caller gives with SetDataSource (or reads through the
''' report's connection), shown with the parameter values it sets.
''' </summary>
Public Class crORDEN_DE_PAGO_CERTIFICADO_GANANCIAS
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "crORDEN_DE_PAGO_CERTIFICADO_GANANCIAS.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property

End Class

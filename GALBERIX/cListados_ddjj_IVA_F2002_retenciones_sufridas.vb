''' <summary>
''' The report cListados_ddjj_IVA_F2002_retenciones_sufridas.rpt: its rows are the tables the caller gives with SetDataSource (or reads through the
''' report's connection), shown with the parameter values it sets.
''' </summary>
Public Class cListados_ddjj_IVA_F2002_retenciones_sufridas
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "cListados_ddjj_IVA_F2002_retenciones_sufridas.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property

End Class

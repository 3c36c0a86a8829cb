''' <summary>
''' The report viewer: the caller sets crv.ReportSource and the title, then shows it.
''' </summary>
Public Class frmReportesViewer
End Class

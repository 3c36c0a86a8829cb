''' <summary>
''' The viewer of a receipt: the caller sets crv1.ReportSource and the title, then shows it.
''' </summary>
Public Class frmReportesViewerRecibos
End Class

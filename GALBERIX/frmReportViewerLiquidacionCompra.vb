''' <summary>
''' Class with an empty body; it declares no members or logic of its own.
''' </summary>
Public Class frmReportViewerLiquidacionCompra
End Class

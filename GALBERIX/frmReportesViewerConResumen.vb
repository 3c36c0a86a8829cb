''' <summary>
''' Two tabs, each with a report viewer: the detailed listing (crv1) and its summary (crv2).
''' </summary>
Public Class frmReportesViewerConResumen
End Class

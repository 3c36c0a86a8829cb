''' <summary>
''' A payment order and its withholding certificates, one a tab (crv1 to crv5); the caller detaches the tabs that have
''' no report.
''' </summary>
Public Class frmMovimientos_tesoreria_ordenes_pago_view_report
End Class

''' <summary>
''' The reports of a cash register closing, one a tab: summary, cash, current-account invoices, cancelled sales and
''' purchase vouchers (crv1 to crv5).
''' </summary>
Public Class frmMovimientos_tesoreria_cierres_caja3_viewer
End Class

' Lists payment orders in a grid and shows totals for their amount columns. The caller sets
' CadenaWhere, fecha_desde and fecha_hasta before the form loads. On Load these are appended to
' the base ORDENES_PAGO query, the rows fill dtDataGrid, and Totaliza sums that table into the
' total boxes and the record count.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT.mDB
Imports Fenix_Datos_GT.oORDENES_PAGO
Public Class frmListados_movimientos_compras_ordenes_pantalla_pago_no_agrupado
	Public CadenaWhere As String
	Public fecha_desde As DateTime
	Public fecha_hasta As DateTime

	Dim dtDataGrid As DataTable = New DataTable

	Private Sub frmListadosMovimientosMovimientoValores_pantalla_pantalla_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
		Using cn As SqlClient.SqlConnection = New SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))
			cn.Open()
			Dim SQL As String = Fenix_Datos_GT.oORDENES_PAGO.SQL & " WHERE ORDENES_PAGO.REGISTRO_CUIT = " & REGISTRO_CUIT
			' Both date bounds are inclusive and are sent as compact yyyyMMdd text literals.
			SQL += " AND ORDENES_PAGO.FECHA >= '" & Format(fecha_desde, "yyyyMMdd") & "'"
			SQL += " AND ORDENES_PAGO.FECHA <= '" & Format(fecha_hasta, "yyyyMMdd") & "'"
			' CadenaWhere goes in as raw SQL after AND, so it must be a complete condition.
			SQL += " AND " & CadenaWhere
			SQL += " ORDER BY ORDENES_PAGO.FECHA, ORDENES_PAGO.REGISTRO"
			Using da As SqlClient.SqlDataAdapter = New SqlClient.SqlDataAdapter(SQL, cn)
				' Clearing first keeps rows from piling up if the table is filled again.
				dtDataGrid.Rows.Clear()
				da.Fill(dtDataGrid)
				' Only the grid's own defined columns are shown, not every column the query
				' returns.
				dg.AutoGenerateColumns = False
				dg.DataSource = dtDataGrid
				Totaliza()
			End Using
		End Using

	End Sub

	Private Sub cmdSalir_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdSalir.Click
		Me.Close()
	End Sub

	Private Sub Totaliza()

		Dim total_facturas As Decimal = 0
		Dim total_pago_a_cuenta As Decimal = 0
		Dim total_imputaciones_pagos_a_cuenta As Decimal = 0
		Dim total_otros As Decimal = 0
		Dim total_total As Decimal = 0
		For Each row As DataRow In dtDataGrid.Rows
			' Each amount must be non-null, because CDec raises an exception on DBNull.
			total_facturas += CDec(row("monto_facturas"))
			total_pago_a_cuenta += CDec(row("monto_pago_a_cuenta"))
			total_imputaciones_pagos_a_cuenta += CDec(row("monto_imputaciones_pagos_a_cuenta"))
			total_otros += CDec(row("monto_otros"))
			total_total += CDec(row("monto_total"))
		Next
		' Formats with group separators and two decimals, so 1234567.5 shows as 1,234,567.50 under
		' an English culture.
		txtTotal_importe_facturas.Text = Format(total_facturas, "###,###,##0.00")
		txtTotal_importe_pago_a_cuenta.Text = Format(total_pago_a_cuenta, "###,###,##0.00")
		txtTotal_importe_imputacion_pago_a_cuenta.Text = Format(total_imputaciones_pagos_a_cuenta, "###,###,##0.00")
		txtTotal_importe_otros.Text = Format(total_otros, "###,###,##0.00")
		txtImporte_total.Text = Format(total_total, "###,###,##0.00")
		RegistrosToolStripStatusLabel2.Text = "REGISTROS: " & dtDataGrid.Rows.Count.ToString
	End Sub
End Class

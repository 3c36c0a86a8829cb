' Builds a per-supplier current-account summary for a date range and turns it into a Crystal
' report. Calcular reads the suppliers whose REGISTRO_CUIT equals mDB.REGISTRO_CUIT and queries
' each one's opening balance and period debit and credit totals through
' Fenix_Datos_GT.oTABLA_PROVEEDORES. It fills the Shared ds with one row per supplier while
' driving a progress bar. CrearReport binds ds.CUENTAS_CORRIENTE to the report, so it must run
' after Calcular, because ds is Nothing before that. Since ds and CANCELAR are Shared, each new
' Calcular replaces the previous results for every caller.
Imports Fenix_Datos_GT
Imports System.Data.SqlClient
Public Class oListados_movimientos_compras_cuentas
	''' <summary>
	''' Checked after each supplier; code running during DoEvents can set it True to stop the loop.
	''' Calcular resets it first, so a stale cancel cannot abort a new run.
	''' </summary>
	Public Shared CANCELAR As Boolean
	Public Shared ds As DataSetListados_movimientos_compras_saldos_cuenta
	Public Shared Sub Calcular(ByVal fecha_desde As DateTime, ByVal fecha_hasta As DateTime, ByVal resumen_deuda As Boolean, ByVal PB As ToolStripProgressBar)

		CANCELAR = False

		ds = New DataSetListados_movimientos_compras_saldos_cuenta

		Dim dt As New DataTable
		Using DAProveedores As New SqlDataAdapter("SELECT NUMERO, NOMBRE, NUMERO_DOCUMENTO FROM TABLA_PROVEEDORES WHERE REGISTRO_CUIT = @REGISTRO_CUIT ORDER BY NOMBRE", CADENA_CONEXION_SQLSERVER())
			DAProveedores.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
			DAProveedores.Fill(dt)
		End Using

		PB.Minimum = 0
		' Maximum is the last row index (zero when there are no rows), so PB.Value = fila always
		' stays in range. With no suppliers the loop body never runs and ds stays empty.
		PB.Maximum = Math.Max(0, dt.Rows.Count - 1)

		For fila As Integer = 0 To dt.Rows.Count - 1

			With dt.Rows(fila)

				Dim numero_proveedor As Integer = .Item("NUMERO")

				Dim saldo_inicial As Decimal = 0
				Dim total_debe As Decimal = 0
				Dim total_haber As Decimal = 0

				Dim total_debe_facturas_importe_total As Decimal = 0
				Dim total_debe_ordenes_pago_imputaciones_pagos_a_cuenta As Decimal = 0
				Dim total_haber_ordenes_pago_importe_facturas As Decimal = 0
				Dim total_haber_ordenes_pago_imputaciones_pagos_a_cuenta As Decimal = 0
				Dim total_haber_ordenes_pago_importe_pagos_a_cuenta As Decimal = 0
				Dim total_haber_facturas_importe_otros_creditos As Decimal = 0

				' Comparing a DateTime with Nothing tests for DateTime.MinValue, meaning no start
				' date. The opening balance is then 0, and fecha_desde is still passed unchanged
				' to the total queries.
				If fecha_desde <> Nothing Then
					' The balance is taken up to the day before fecha_desde, so it ends where the
					' period totals begin.
					saldo_inicial = Fenix_Datos_GT.oTABLA_PROVEEDORES.SELECT_SALDO_CTACTE(numero_proveedor, Nothing, fecha_desde.AddDays(-1))
				Else
					saldo_inicial = 0
				End If

				total_debe_facturas_importe_total = Fenix_Datos_GT.oTABLA_PROVEEDORES.SELECT_TOTAL_COMPRAS_FACTURAS_CTACTE_IMPORTE_TOTAL(numero_proveedor, fecha_desde, fecha_hasta)
				total_debe_ordenes_pago_imputaciones_pagos_a_cuenta = Fenix_Datos_GT.oTABLA_PROVEEDORES.SELECT_TOTAL_ORDENES_PAGO_IMPORTE_IMPUTACIONES_ADELANTOS(numero_proveedor, fecha_desde, fecha_hasta)

				total_haber_ordenes_pago_importe_facturas = Fenix_Datos_GT.oTABLA_PROVEEDORES.SELECT_TOTAL_ORDENES_PAGO_IMPORTE_FACTURAS(numero_proveedor, fecha_desde, fecha_hasta)
				total_haber_ordenes_pago_importe_pagos_a_cuenta = Fenix_Datos_GT.oTABLA_PROVEEDORES.SELECT_TOTAL_ORDENES_PAGO_IMPORTE_ADELANTOS(numero_proveedor, fecha_desde, fecha_hasta)
				total_haber_facturas_importe_otros_creditos = Fenix_Datos_GT.oTABLA_PROVEEDORES.SELECT_TOTAL_COMPRAS_FACTURAS_IMPORTE_OTROS_CREDITOS(numero_proveedor, fecha_desde, fecha_hasta)

				' Example: opening balance 1000, invoices 500, advance imputations 100 gives debe
				' 600. Payment-order invoices 300, advances 200 and other credits 50 give haber
				' 550. TOTAL_SALDO is then 1000 + 600 - 550 = 1050.
				total_debe = total_debe_facturas_importe_total + total_debe_ordenes_pago_imputaciones_pagos_a_cuenta
				total_haber = total_haber_ordenes_pago_importe_facturas + total_haber_ordenes_pago_importe_pagos_a_cuenta + total_haber_facturas_importe_otros_creditos

				Dim nrow As DataSetListados_movimientos_compras_saldos_cuenta.CUENTAS_CORRIENTERow = ds.CUENTAS_CORRIENTE.NewCUENTAS_CORRIENTERow
				nrow.NUMERO = numero_proveedor
				nrow.NOMBRE = .Item("NOMBRE").ToString
				nrow.NUMERO_DOCUMENTO = .Item("NUMERO_DOCUMENTO").ToString

				nrow.SALDO_INICIAL = saldo_inicial
				nrow.TOTAL_DEBE = total_debe
				nrow.TOTAL_HABER = total_haber

				nrow.TOTAL_DEBE_FACTURAS_IMPORTE_TOTAL = total_debe_facturas_importe_total
				nrow.TOTAL_DEBE_ORDENES_PAGO_IMPORTE_IMPUTACIONES_PAGOS_A_CUENTA = total_debe_ordenes_pago_imputaciones_pagos_a_cuenta
				nrow.TOTAL_HABER_ORDENES_PAGO_IMPORTE_FACTURAS = total_haber_ordenes_pago_importe_facturas
				nrow.TOTAL_HABER_ORDENES_PAGO_IMPORTE_PAGOS_A_CUENTA = total_haber_ordenes_pago_importe_pagos_a_cuenta
				nrow.TOTAL_HABER_FACTURAS_IMPORTE_OTROS_CREDITOS = total_haber_facturas_importe_otros_creditos

				'SALDO TOTAL
				nrow.TOTAL_SALDO = saldo_inicial + total_debe - total_haber

				' The debt summary passes Nothing for both dates instead of the period bounds, and
				' when it is off the column is stored as 0 so it is never left empty.
				If resumen_deuda = True Then

					'RESUMEN DE DEUDA
					'DEUDA (TOTAL FACTURADO - PAGOS A CUENTA)

					nrow.OPCIONAL_RESUMEN_DEUDA = Fenix_Datos_GT.oTABLA_PROVEEDORES.SELECT_SALDO_DEUDA_COMPRAS_FACTURAS(numero_proveedor, Nothing, Nothing) - Fenix_Datos_GT.oTABLA_PROVEEDORES.SELECT_SALDO_DEUDA_ORDENES_PAGO(numero_proveedor, Nothing, Nothing)

				Else
					nrow.OPCIONAL_RESUMEN_DEUDA = 0

				End If


				' The row is added before the cancel check, so a cancelled run keeps every
				' supplier processed so far, including the current one.
				ds.CUENTAS_CORRIENTE.AddCUENTAS_CORRIENTERow(nrow)

				' DoEvents lets pending UI events run, which repaints PB and gives a cancel
				' handler the chance to set CANCELAR.
				PB.Value = fila : System.Windows.Forms.Application.DoEvents()
				If CANCELAR = True Then Exit For

			End With
		Next fila

		' Resets the bar after both a complete and a cancelled run.
		PB.Value = 0

	End Sub

	Public Shared Function CrearReport(ByVal fecha_desde As DateTime, ByVal fecha_hasta As DateTime, ByVal mostrar_subtotales_concepto As Boolean) As crListados_movimientos_compras_saldos_cuenta

		Dim rpt As New crListados_movimientos_compras_saldos_cuenta
		' Binds whatever the last Calcular left in ds, including a partial table after a cancel,
		' then VerifyDatabase checks the binding.
		rpt.Database.Tables(0).SetDataSource(ds.CUENTAS_CORRIENTE)
		rpt.VerifyDatabase()

		rpt.SetParameterValue("NOMBRE_EMPRESA", oTABLA_CUITS.SELECT_NOMBRE(mDB.REGISTRO_CUIT))

		' An unset date, DateTime.MinValue, is sent as an empty string instead of a date value.
		If fecha_desde <> Nothing Then rpt.SetParameterValue("FECHA_DESDE", fecha_desde) Else rpt.SetParameterValue("FECHA_DESDE", "")
		If fecha_hasta <> Nothing Then rpt.SetParameterValue("FECHA_HASTA", fecha_hasta) Else rpt.SetParameterValue("FECHA_HASTA", "")

		rpt.SetParameterValue("MOSTRAR_SUBTOTALES_CONCEPTO", mostrar_subtotales_concepto)

		rpt.SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)

		CrearReport = rpt

	End Function

End Class

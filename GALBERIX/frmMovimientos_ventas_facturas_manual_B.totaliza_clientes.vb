' Recalculates the totals of a manual sales invoice and handles the form's client and
' associated-document actions. TOTALIZA rebuilds the invoice item table from the editing grid's
' rows in dtITEMS, spreads the general discount over the items and splits each item into taxed,
' exempt or non-taxed amounts with its VAT and internal taxes. It then refreshes the calculated
' internal-tax row, adds up the perception rows and checks that the invoice total matches the sum
' of its parts before writing the result to the total boxes. The discount box calls TOTALIZA each
' time it loses focus. The client handlers fill the client fields from search, new-client or
' web-service dialogs and load a registered client through txtNumero_cliente_LostFocus.
Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.mTiposGeneral

Partial Public Class frmMovimientos_ventas_facturas_manual_B
	Inherits System.Windows.Forms.Form

	'CONTROLES DE TOTAL

#Region "MANEJO DE FORMULA"

	Private Sub TOTALIZA()

		' A discount that does not parse shows an error and leaves every total and table as it
		' was.
		If decimal.TryParse(txtImporte_descuento.Text, SUMA_IMPORTE_DESCUENTO) = False Then
			Call Fenix_Mensajes_Pantalla.oMessageBox.MostrarError("Importe descuento inválido.", "Factura manual.", "", Nothing)
			Exit Sub
		End If

		' A perception amount that does not parse ends the recalculation without any message, so
		' the previous totals stay on screen.
		If decimal.TryParse(txtImporte_percepcion_iva_no_categorizado.Text, SUMA_IMPORTE_PERCEPCION_IVA_NO_CATEGORIZADO) = False Then
			Exit Sub
		End If

		SUMA_IMPORTE_DESCUENTO = Redondeo(SUMA_IMPORTE_DESCUENTO, 2)

		Dim SUMA_IMPORTE_TOTAL_ITEMS As Decimal

		' Rebuilds each row's IMPORTE_TOTAL as quantity times price minus the bonus. For example,
		' 3 × 12.50 − 2.50 = 35.00.
		For Each ROW As DataSetMovimientos_ventas_facturas_manual_B.ITEMSRow In dtITEMS

			'SE AJUSTA EL IMPORTE TOTAL PORQUE EN MODIFICAR SI RECUPERA EL PRECIO CON EL DESCUENTO INCLUIDO
			ROW.IMPORTE_TOTAL = Redondeo(ROW.CANTIDAD * ROW.PRECIO - ROW.IMPORTE_BONIFICACION, 2)

		Next

		'TOTAL DE LA COLUMNA IMPORTE_TOTAL
		SUMA_IMPORTE_TOTAL_ITEMS = 0
		For Each ROW As DataSetMovimientos_ventas_facturas_manual_B.ITEMSRow In dtITEMS.Rows

			' The base for the discount percentage leaves out the fixed per-unit taxes. For
			' example, a total of 50 with quantity 2 and fixed, ICLYGN and TH amounts of 1, 3 and
			' 1 gives 50 − 2 × 5 = 40.
			SUMA_IMPORTE_TOTAL_ITEMS = SUMA_IMPORTE_TOTAL_ITEMS + ROW.IMPORTE_TOTAL - ROW.CANTIDAD * (ROW.IMPUESTO_INTERNO_FIJO + ROW.IMPUESTO_ICLYGN + ROW.IMPUESTO_TH)

		Next

		'SE DETERMINA EL PORCENTAJE DESCUENTO GENERAL DE LA FACTURA EN PORCENTAJE (20,00%)
		If SUMA_IMPORTE_TOTAL_ITEMS <> 0 Then

			'SE CALCULA CON IMPORTE_TOTAL PORQUE EL IMPORTE_NETO EN MANUAL ES SIN IMPUESTOS INTERNOS
			PORCENTAJE_DESCUENTO = SUMA_IMPORTE_DESCUENTO / SUMA_IMPORTE_TOTAL_ITEMS * 100

		Else
			' An empty or zero-sum item list gives a 0% rate, which avoids dividing by zero and
			' leaves every item without a discount.
			PORCENTAJE_DESCUENTO = 0
		End If

		' The invoice item table is cleared and refilled from dtITEMS on every call, so repeated
		' recalculation does not duplicate items.
		dsVENTAS_FACTURAS.VENTAS_FACTURAS_ITEMS.Rows.Clear()

		For INDICE As Integer = 0 To dtITEMS.Rows.Count - 1

			Dim Row As DataSetMovimientos_ventas_facturas_manual_B.ITEMSRow = dtITEMS.Rows(INDICE)
			Dim ROW_ITEMS As DataSetVENTAS_FACTURAS.VENTAS_FACTURAS_ITEMSRow = dsVENTAS_FACTURAS.VENTAS_FACTURAS_ITEMS.NewVENTAS_FACTURAS_ITEMSRow

			ROW_ITEMS.RENGLON = Row.RENGLON
			ROW_ITEMS.CODIGO = Row.CODIGO
			ROW_ITEMS.DESCRIPCION = Row.DESCRIPCION
			ROW_ITEMS.TIPO_UNIDAD_MEDIDA = Row.TIPO_UNIDAD_MEDIDA
			ROW_ITEMS.UNIDAD_MEDIDA = Row.UNIDAD_MEDIDA
			ROW_ITEMS.CANTIDAD = Row.CANTIDAD
			ROW_ITEMS.PRECIO = Row.PRECIO
			ROW_ITEMS.PRECIO_NETO = Row.PRECIO_NETO
			' PRECIO_TABLA_ITEMS is filled from PRECIO_NETO, not from PRECIO.
			ROW_ITEMS.PRECIO_TABLA_ITEMS = Row.PRECIO_NETO
			ROW_ITEMS.PORCENTAJE_BONIFICACION = Row.PORCENTAJE_BONIFICACION
			ROW_ITEMS.IMPORTE_BONIFICACION = Redondeo(Row.IMPORTE_BONIFICACION, 2)
			ROW_ITEMS.TIPO_PORCENTAJE_IVA = Row.TIPO_PORCENTAJE_IVA
			ROW_ITEMS.PORCENTAJE_IVA = Row.PORCENTAJE_IVA
			ROW_ITEMS.PORCENTAJE_IMPUESTO_INTERNO = Row.PORCENTAJE_IMPUESTO_INTERNO
			ROW_ITEMS.IMPUESTO_INTERNO_FIJO = Row.IMPUESTO_INTERNO_FIJO
			ROW_ITEMS.IMPUESTO_ICLYGN = Row.IMPUESTO_ICLYGN
			ROW_ITEMS.IMPUESTO_TH = Row.IMPUESTO_TH

			' ICLYGN and TH are stored per unit, so their amounts are the unit value times the
			' quantity.
			ROW_ITEMS.IMPORTE_IMPUESTO_ICLYGN = ROW_ITEMS.CANTIDAD * ROW_ITEMS.IMPUESTO_ICLYGN
			ROW_ITEMS.IMPORTE_IMPUESTO_TH = ROW_ITEMS.CANTIDAD * ROW_ITEMS.IMPUESTO_TH
			ROW_ITEMS.IMPORTE_TOTAL = Row.IMPORTE_TOTAL

			' Each item's discount is its share of the general rate, with VAT and the internal-tax
			' percentage then removed from it. For example, at 20% an item totalling 121 with 21%
			' VAT and no other taxes gives 24.20 gross, then 24.20 / 1.21 = 20.00 discount, a net
			' of 121 / 1.21 − 20 = 80.00 and VAT of 80 × 0.21 = 16.80.
			Dim IMPORTE_CALCULO As Decimal

			'EL IMPORTE DE DESCUENTO SE DETERMINA ALICUOTANDO EN % EL IMPORTE NETO DE CADA ITEM
			'SE RECACULA EL PRECIO NETO PARA CONTEMPLAR EL CASO DE FACTURAS QUE QUEDAN SIN DESCUENTO.

			'1 - CALCULO EL IMPORTE DE DESCUENTO SI EL PRECIO INCLUYERA EL IMPUESTO INTERNO
			IMPORTE_CALCULO = Redondeo(((ROW_ITEMS.IMPORTE_TOTAL - ROW_ITEMS.CANTIDAD * (ROW_ITEMS.IMPUESTO_INTERNO_FIJO + ROW_ITEMS.IMPUESTO_ICLYGN + ROW_ITEMS.IMPUESTO_TH)) * PORCENTAJE_DESCUENTO) / 100, 2)

			'HAY ITEMS QUE SON EXENTOS Y NO LLEVAN IVA
			ROW_ITEMS.IMPORTE_DESCUENTO = Redondeo(IMPORTE_CALCULO / (1 + ROW_ITEMS.PORCENTAJE_IVA / 100 + ROW_ITEMS.PORCENTAJE_IMPUESTO_INTERNO / 100), 2)

			'2 - CALCULO EL NETO
			Dim IMPORTE_NETO_IMPUESTO_INTERNO As Decimal = (ROW_ITEMS.IMPORTE_TOTAL - ROW_ITEMS.CANTIDAD * (ROW_ITEMS.IMPUESTO_INTERNO_FIJO + ROW_ITEMS.IMPUESTO_ICLYGN + ROW_ITEMS.IMPUESTO_TH)) / (1 + ROW_ITEMS.PORCENTAJE_IVA / 100 + ROW_ITEMS.PORCENTAJE_IMPUESTO_INTERNO / 100) - ROW_ITEMS.IMPORTE_DESCUENTO

			'3 - CALCULO IMPORTE_IVA QUE NO SE CONSIDERA EN MANUALES
			ROW_ITEMS.IMPORTE_IVA = Redondeo(IMPORTE_NETO_IMPUESTO_INTERNO * ROW_ITEMS.PORCENTAJE_IVA / 100, 2)
			'3 - FIN

			'4 - CALCULAR EL 'PRECIO_NETO_BONIFICACION' PARA CALCULAR EL IMPUESTO INTERNO EN FORMA DINAMICA
			Dim IMPORTE_BONIFICACION_NETO As Decimal = ROW_ITEMS.IMPORTE_BONIFICACION / (1 + ROW_ITEMS.PORCENTAJE_IVA / 100 + ROW_ITEMS.PORCENTAJE_IMPUESTO_INTERNO / 100)

			'5 - CALCULA IMPORTE_IMPUESTOS_INTERNOS EN DINAMICA CON EL DESCUENTO APLICADO
			ROW_ITEMS.IMPORTE_IMPUESTOS_INTERNOS = Fenix_Datos_GT.mDB.CalculaImporteImpuestosInternos(ROW_ITEMS.CANTIDAD, ROW_ITEMS.PRECIO_NETO, IMPORTE_BONIFICACION_NETO, ROW_ITEMS.IMPORTE_DESCUENTO, ROW_ITEMS.PORCENTAJE_IMPUESTO_INTERNO, ROW_ITEMS.IMPUESTO_INTERNO_FIJO)

			'CLASIFICACION DEL ITEM EN CADA IMPORTE SEGUN IVA
			Select Case ROW_ITEMS.TIPO_PORCENTAJE_IVA

				' For the VAT-bearing rates the taxed amount is the net after discount and after
				' removing VAT and the internal-tax percentage.
				Case TiposPorcentajeIvaENUM.IVA_21, TiposPorcentajeIvaENUM.IVA_10, TiposPorcentajeIvaENUM.IVA_27, TiposPorcentajeIvaENUM.IVA_5

					ROW_ITEMS.IMPORTE_GRAVADO = Redondeo(IMPORTE_NETO_IMPUESTO_INTERNO, 2)
					ROW_ITEMS.IMPORTE_EXENTO = 0
					ROW_ITEMS.IMPORTE_NO_GRAVADO = 0

				' Exempt and non-taxed items are not divided by a VAT factor. Their amount is the
				' total minus internal taxes and minus the item discount.
				Case TiposPorcentajeIvaENUM.IVA_EXENTO

					ROW_ITEMS.IMPORTE_GRAVADO = 0
					ROW_ITEMS.IMPORTE_EXENTO = Redondeo(ROW_ITEMS.IMPORTE_TOTAL - ROW_ITEMS.IMPORTE_IMPUESTOS_INTERNOS - ROW_ITEMS.IMPORTE_DESCUENTO, 2)
					ROW_ITEMS.IMPORTE_NO_GRAVADO = 0

				Case TiposPorcentajeIvaENUM.IVA_NO_GRAVADO

					ROW_ITEMS.IMPORTE_GRAVADO = 0
					ROW_ITEMS.IMPORTE_EXENTO = 0
					ROW_ITEMS.IMPORTE_NO_GRAVADO = Redondeo(ROW_ITEMS.IMPORTE_TOTAL - ROW_ITEMS.IMPORTE_IMPUESTOS_INTERNOS - ROW_ITEMS.IMPORTE_DESCUENTO, 2)

				' SIN_IVA items use the same formula as exempt items, but the result is booked as
				' taxed. Any other rate type leaves the three amounts unassigned here.
				Case TiposPorcentajeIvaENUM.SIN_IVA

					ROW_ITEMS.IMPORTE_GRAVADO = Redondeo(ROW_ITEMS.IMPORTE_TOTAL - ROW_ITEMS.IMPORTE_IMPUESTOS_INTERNOS - ROW_ITEMS.IMPORTE_DESCUENTO, 2)
					ROW_ITEMS.IMPORTE_EXENTO = 0
					ROW_ITEMS.IMPORTE_NO_GRAVADO = 0

			End Select

			' Items never carry the uncategorized VAT perception. That amount enters only the
			' invoice total.
			ROW_ITEMS.IMPORTE_PERCEPCION_IVA_NO_CATEGORIZADO = 0
			ROW_ITEMS.CANTIDAD_REMITIDO = Row.CANTIDAD_REMITIDO
			ROW_ITEMS.CANTIDAD_ANULADO = 0

			' The activity code, purchase price, cost date and package are looked up by item code
			' for every row.
			ROW_ITEMS.CODIGO_ACTIVIDAD = oTABLA_ITEMS_VENTA.SELECT_CODIGO_ACTIVIDAD(Row.CODIGO, PARAMETRO_TIPO_ACTIVIDAD)

			ROW_ITEMS.PRECIO_COMPRA = oTABLA_ITEMS_VENTA.SELECT_PRECIO_COMPRA(Row.CODIGO, Nothing)
			Dim FECHA_COSTO As Date = oTABLA_ITEMS_VENTA.SELECT_FECHA_COSTO(Row.CODIGO, Nothing)
			' When the cost date comes back as the default Date, the purchase-price date is set to
			' Nothing as well.
			If oTABLA_ITEMS_VENTA.SELECT_FECHA_COSTO(Row.CODIGO, Nothing) <> Nothing Then
				ROW_ITEMS.FECHA_PRECIO_COMPRA = FECHA_COSTO
			Else
				ROW_ITEMS.FECHA_PRECIO_COMPRA = Nothing
			End If

			ROW_ITEMS.BULTO = oTABLA_ITEMS_VENTA.SELECT_BULTO(Row.CODIGO)

			ROW_ITEMS.NUMERO_LOTE = Row.NUMERO_LOTE
			ROW_ITEMS.TIPO_ITEM_STOCK = Row.TIPO_ITEM_STOCK
			ROW_ITEMS.CODIGO_LISTA_PRECIOS = Row.CODIGO_LISTA_PRECIOS

			dsVENTAS_FACTURAS.VENTAS_FACTURAS_ITEMS.AddVENTAS_FACTURAS_ITEMSRow(ROW_ITEMS)

		Next

		'INICIALIZAR LOS IMPORTES EN CERO (0)
		SUMA_IMPORTE_GRAVADO = 0
		SUMA_IMPORTE_EXENTO = 0
		SUMA_IMPORTE_NO_GRAVADO = 0
		SUMA_IMPORTE_IVA = 0
		SUMA_IMPORTE_IMPUESTOS_INTERNOS = 0
		SUMA_IMPORTE_IMPUESTO_ICLYGN = 0
		SUMA_IMPORTE_IMPUESTO_TH = 0
		' The item total is now summed again from the full IMPORTE_TOTAL, fixed taxes included,
		' unlike the discount base at the top.
		SUMA_IMPORTE_TOTAL_ITEMS = 0

		For Each ROW_ITEMS As DataSetVENTAS_FACTURAS.VENTAS_FACTURAS_ITEMSRow In dsVENTAS_FACTURAS.VENTAS_FACTURAS_ITEMS
			SUMA_IMPORTE_GRAVADO += ROW_ITEMS.IMPORTE_GRAVADO
			SUMA_IMPORTE_EXENTO += ROW_ITEMS.IMPORTE_EXENTO
			SUMA_IMPORTE_NO_GRAVADO += ROW_ITEMS.IMPORTE_NO_GRAVADO
			SUMA_IMPORTE_IVA += ROW_ITEMS.IMPORTE_IVA
			SUMA_IMPORTE_IMPUESTOS_INTERNOS += ROW_ITEMS.IMPORTE_IMPUESTOS_INTERNOS
			SUMA_IMPORTE_IMPUESTO_ICLYGN += ROW_ITEMS.IMPORTE_IMPUESTO_ICLYGN
			SUMA_IMPORTE_IMPUESTO_TH += ROW_ITEMS.IMPORTE_IMPUESTO_TH
			SUMA_IMPORTE_TOTAL_ITEMS += ROW_ITEMS.IMPORTE_TOTAL
		Next

		' All internal tax is gathered into one calculated tax row of type 4, with base and rate
		' left at 0. The calculated rows of an earlier run are removed first, so running TOTALIZA
		' again does not stack duplicates; rows entered in the tax dialog stay.
		Dim ROWS_CALCULADOS() As DataRow = dsMovimientos_ventas_facturas_impuestos.VENTAS_FACTURAS_IMPUESTOS.Select("TIPO_DETERMINACION = 1")
		For i As Integer = 0 To ROWS_CALCULADOS.Length - 1
			dsMovimientos_ventas_facturas_impuestos.VENTAS_FACTURAS_IMPUESTOS.Rows.Remove(ROWS_CALCULADOS(i))
		Next
		' The internal-tax row is added only when the items carry some internal tax.
		If SUMA_IMPORTE_IMPUESTOS_INTERNOS <> 0 Then
			'CUANDO EXISTE ESTE IMPORTE GENERA UN NUEVO REGISTRO EN IMPUESTOS

			Dim ROW_VENTAS_FACTURAS_IMPUESTOS As DataSetMovimientos_ventas_facturas_impuestos.VENTAS_FACTURAS_IMPUESTOSRow
			ROW_VENTAS_FACTURAS_IMPUESTOS = dsMovimientos_ventas_facturas_impuestos.VENTAS_FACTURAS_IMPUESTOS.NewVENTAS_FACTURAS_IMPUESTOSRow
			ROW_VENTAS_FACTURAS_IMPUESTOS.RENGLON = CaluclaRenglonImpuestos()
			ROW_VENTAS_FACTURAS_IMPUESTOS.TIPO_DETERMINACION = 1 'CALCULADO
			ROW_VENTAS_FACTURAS_IMPUESTOS.CODIGO = DBNull.Value
			ROW_VENTAS_FACTURAS_IMPUESTOS.DESCRIPCION = mCONSTANTES.CONST_DESCRIPCION_IMPUESTOS_INTERNOS
			ROW_VENTAS_FACTURAS_IMPUESTOS.TIPO_IMPUESTO = 4 'INTERNOS
			ROW_VENTAS_FACTURAS_IMPUESTOS.TIPO_JURISDICCION_IIBB = DBNull.Value
			ROW_VENTAS_FACTURAS_IMPUESTOS.JURISDICCION_MUNICIPAL = ""
			ROW_VENTAS_FACTURAS_IMPUESTOS.PORCENTAJE_IVA = DBNull.Value

			ROW_VENTAS_FACTURAS_IMPUESTOS.BASE_IMPONIBLE = 0 'CALCULADO
			ROW_VENTAS_FACTURAS_IMPUESTOS.ALICUOTA = 0 'CALCULADO
			ROW_VENTAS_FACTURAS_IMPUESTOS.IMPORTE = Redondeo(SUMA_IMPORTE_IMPUESTOS_INTERNOS, 2)
			ROW_VENTAS_FACTURAS_IMPUESTOS.CODIGO_REGIMEN = ""
			ROW_VENTAS_FACTURAS_IMPUESTOS.BORRADO = False
			ROW_VENTAS_FACTURAS_IMPUESTOS.MODIFICADO = False
			dsMovimientos_ventas_facturas_impuestos.VENTAS_FACTURAS_IMPUESTOS.AddVENTAS_FACTURAS_IMPUESTOSRow(ROW_VENTAS_FACTURAS_IMPUESTOS)

		End If

		'SE CALCULA EL IMPORTE DE LA FACTURA
		SUMA_IMPORTE_PERCEPCION_IIBB = 0
		SUMA_IMPORTE_PERCEPCION_MUNICIPAL = 0
		SUMA_IMPORTE_TASA_FORESTAL = 0
		SUMA_IMPORTE_OTROS_TRIBUTOS = 0

		' Rows marked BORRADO are skipped. INTERNOS rows match a case but add to no sum, because
		' internal taxes are already inside the item totals. Tax types not listed are ignored.
		For Each ROW As DataSetMovimientos_ventas_facturas_impuestos.VENTAS_FACTURAS_IMPUESTOSRow In dsMovimientos_ventas_facturas_impuestos.VENTAS_FACTURAS_IMPUESTOS
			If ROW.BORRADO = False Then
				Select Case ROW.TIPO_IMPUESTO
					Case TiposImpuestosENUM.INTERNOS	'INTERNOS
						'External ISSUE #383
						'Se agrega el tratamiento de impuesto interno, en caso que se confeccionen a futuro facturas manuales con impuesto interno
					Case TiposImpuestosENUM.IIBB		'PERCEPCION DE INGRESOS BRUTOS
						SUMA_IMPORTE_PERCEPCION_IIBB += ROW.IMPORTE
					Case TiposImpuestosENUM.MUNICIPAL	'PERCEPCION MUNICIPAL
						SUMA_IMPORTE_PERCEPCION_MUNICIPAL += ROW.IMPORTE
					Case TiposImpuestosENUM.TASA_FORESTAL	'PERCEPCION DE TASA FORESTAL
						SUMA_IMPORTE_TASA_FORESTAL += ROW.IMPORTE
					Case TiposImpuestosENUM.OTROS_TRIBUTOS	'OTROS TRIBUTOS
						SUMA_IMPORTE_OTROS_TRIBUTOS += ROW.IMPORTE
				End Select
			End If
		Next

		'External ISSUE #388
		SUMA_IMPORTE_TOTAL = Redondeo(SUMA_IMPORTE_TOTAL_ITEMS, 2) - Redondeo(SUMA_IMPORTE_DESCUENTO, 2) + Redondeo(SUMA_IMPORTE_PERCEPCION_IVA_NO_CATEGORIZADO, 2) + Redondeo(SUMA_IMPORTE_PERCEPCION_IIBB + SUMA_IMPORTE_PERCEPCION_MUNICIPAL + SUMA_IMPORTE_TASA_FORESTAL, 2) + Redondeo(SUMA_IMPORTE_OTROS_TRIBUTOS, 2)

		'External ISSUE #388
		'Importe_Debe y Importe_Haber de los importes que componen el total con redondeo de 2 decimales
		Dim IMPORTE_DEBE, IMPORTE_HABER As Decimal

		' With the 121-item example, the debit side is 121 − 24.20 = 96.80 and the credit side is
		' 80.00 taxed + 16.80 VAT = 96.80, so the difference is 0.
		IMPORTE_DEBE = Redondeo(SUMA_IMPORTE_TOTAL, 2)
		IMPORTE_HABER = Redondeo(SUMA_IMPORTE_GRAVADO, 2) +
						Redondeo(SUMA_IMPORTE_EXENTO, 2) +
						Redondeo(SUMA_IMPORTE_NO_GRAVADO, 2) +
						Redondeo(SUMA_IMPORTE_IVA, 2) +
						Redondeo(SUMA_IMPORTE_PERCEPCION_IVA_NO_CATEGORIZADO, 2) +
						Redondeo(SUMA_IMPORTE_IMPUESTOS_INTERNOS, 2) +
						Redondeo(SUMA_IMPORTE_IMPUESTO_ICLYGN, 2) +
						Redondeo(SUMA_IMPORTE_IMPUESTO_TH, 2) +
						Redondeo(SUMA_IMPORTE_PERCEPCION_IIBB, 2) +
						Redondeo(SUMA_IMPORTE_PERCEPCION_MUNICIPAL, 2) +
						Redondeo(SUMA_IMPORTE_TASA_FORESTAL, 2) +
						Redondeo(SUMA_IMPORTE_OTROS_TRIBUTOS, 2)

		'External ISSUE #388
		REDONDEO_CONTABLE = IMPORTE_DEBE - IMPORTE_HABER
		' A difference above 1 shows the error and TOTALIZA leaves without updating the boxes, while
		' the form stays open. A negative difference, or one up to 1, passes and stays in
		' REDONDEO_CONTABLE.
		If REDONDEO_CONTABLE > 1 Then
			Call Fenix_Mensajes_Pantalla.oMessageBox.MostrarError("Error en el control REDONDEO_CONTABLE = IMPORTE_DEBE - IMPORTE_HABER de TOTALIZA. COMUNIQUESE CON EL SOPORTE TECNICO.", "MOVIMIENTOS > FACTURACION MANUAL", "", Nothing)
			Exit Sub
		End If

		' The boxes are written only after the balance check passes. The subtotal is shown before
		' the general discount. The uncategorized VAT perception is not part of the other-taxes
		' box, although it is part of the total.
		txtImporte_subtotal.Text = Format(Redondeo(SUMA_IMPORTE_TOTAL_ITEMS, 2), "###,###,##0.00")
		txtImporte_otros_impuestos.Text = Format(Redondeo(SUMA_IMPORTE_PERCEPCION_IIBB + SUMA_IMPORTE_PERCEPCION_MUNICIPAL + SUMA_IMPORTE_TASA_FORESTAL + SUMA_IMPORTE_OTROS_TRIBUTOS, 2), "###,###,##0.00")	'External ISSUE #388
		txtImporte_total.Text = Format(SUMA_IMPORTE_TOTAL, "###,###,##0.00")

		'Impuestos
		dsVENTAS_FACTURAS.VENTAS_FACTURAS_IMPUESTOS.Clear()
		For Each ROW As DataSetMovimientos_ventas_facturas_impuestos.VENTAS_FACTURAS_IMPUESTOSRow In dsMovimientos_ventas_facturas_impuestos.VENTAS_FACTURAS_IMPUESTOS
			If ROW.BORRADO = False Then
				dsVENTAS_FACTURAS.VENTAS_FACTURAS_IMPUESTOS.ImportRow(ROW)
			End If
		Next

	End Sub

#End Region

	''' <summary>
	''' The button reuses the toolbar tax handler, so both paths open the same tax dialog.
	''' </summary>
	Private Sub cmdImpuestos_Click(sender As Object, e As EventArgs) Handles cmdImpuestos.Click
		ImpuestosToolStripButton1_Click(sender, e)
	End Sub

	Private Sub cmdNuevo_cliente_Click(sender As Object, e As EventArgs) Handles cmdNuevo_cliente.Click
		' After a client is created, its number goes into the client box, and the TAB keystroke
		' moves focus on so that the box's leave handling loads the client. The dialog is disposed
		' whether it was cancelled or not.
		With frmArchivos_clientes_grabar
			.ShowDialog()
			If Not .CANCELADO Then
				txtNumero_cliente.Text = .txtNumero.Text
				txtNumero_cliente.Focus()
				SendKeys.Send("{TAB}")
			End If
			.Dispose()
		End With
	End Sub

	''' <summary>
	''' Selecting all the text on entry lets a new amount replace the old one as it is typed.
	''' </summary>
	Private Sub txtImporte_descuento_GotFocus(sender As Object, e As EventArgs) Handles txtImporte_descuento.GotFocus
		txtImporte_descuento.SelectAll()
	End Sub

	Private Sub txtImporte_descuento_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtImporte_descuento.KeyPress
		Call KeyPressed(e, KeyPressedENUM.Decimales)
	End Sub

	''' <summary>
	''' Unreadable input becomes 0 and is reformatted with two decimals before TOTALIZA runs, so
	''' TOTALIZA always parses the reformatted text.
	''' </summary>
	Private Sub txtImporte_descuento_LostFocus(sender As Object, e As EventArgs) Handles txtImporte_descuento.LostFocus

		Dim IMPORTE As Decimal
		If decimal.TryParse(txtImporte_descuento.Text, IMPORTE) = False Then
			IMPORTE = 0
		End If
		txtImporte_descuento.Text = Format(IMPORTE, "###,###,##0.00")
		TOTALIZA()

	End Sub

#Region "BUSCAR CLIENTE "

	Private Sub PadrónDeClientesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PadrónDeClientesToolStripMenuItem.Click

		' Int32.MinValue is the search's "nothing chosen" result. Otherwise the registered-client
		' option is set and the client is loaded by calling the leave handler directly.
		Dim NUMERO As Integer = oBuscar_cliente.Buscar()
		If Not NUMERO = Int32.MinValue Then
			Me.opCliente_registrado.Checked = True
			txtNumero_cliente.Text = NUMERO.ToString
			Me.txtNumero_cliente_LostFocus(sender, e)
			dg.Focus()
		End If

	End Sub

#End Region

#Region "AGREGAR CLIENTE NUEVO "

	Private Sub AgregarClienteToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AgregarClienteToolStripMenuItem.Click

		' This works like the new-client button, but it loads the client by calling the leave
		' handler directly instead of sending a TAB keystroke.
		With frmArchivos_clientes_grabar
			.ShowDialog()
			If Not .CANCELADO Then
				Me.opCliente_registrado.Checked = True
				txtNumero_cliente.Text = .txtNumero.Text
				Me.txtNumero_cliente_LostFocus(sender, e)
				dg.Focus()
			End If
			.Dispose()
		End With

	End Sub

#End Region


#Region "LEER WEB SERVICE PADRON A5 "

	Private Sub DesdeServidorAFIPToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DesdeServidorAFIPToolStripMenuItem.Click

		' A confirmed lookup fills the fields of an eventual client. The name is the company name,
		' or surname and first name when the company name is Nothing. The text is cut to 40, 20
		' and 40 characters to fit the name, street and locality fields. The province code is
		' translated through oTIPOS_PROVINCIA.
		With frmBuscar_WS_PadronA5
			.ShowDialog()
			If Not .CANCELADO Then
				Me.opClienteEventual.Checked = True
				With .PERSONA5
					Me.txtNombre.Text = Microsoft.VisualBasic.Left(If(.datosGenerales.razonSocial, .datosGenerales.apellido & " " & .datosGenerales.nombre), 40)
					Me.txtNumero_documento.Text = .datosGenerales.idPersona.ToString
					Me.txtTipo_documento.SelectedValue = TiposDocumentoENUM.CUIT
					With .datosGenerales.domicilioFiscal
						Me.txtCalle.Text = Microsoft.VisualBasic.Left(.direccion, 20)
						Me.txtLocalidad.Text = Microsoft.VisualBasic.Left(.localidad, 40)
						Me.txtCP.Text = .codPostal
						Me.txtCodigo_provincia.SelectedValue = Fenix_Datos_GT.oTIPOS_PROVINCIA.SELECT_CODIGO(.idProvincia)
					End With
				End With
			End If
			.Dispose()
		End With

	End Sub

#End Region

#Region "MANEJO DE ATENDIDOS PARCIALMENTE"

	Private Sub AsociarComprobantesToolStripButton1_Click(sender As Object, e As EventArgs) Handles AsociarComprobantesToolStripButton1.Click

		' The dialog edits a copy of the table, so cancelling leaves the associated documents
		' untouched. Accepting replaces them with the dialog's rows.
		With frmMovimientos_ventas_facturas_dialogo_comprobantes_asociados1
			Dim dt As DataTable
			dt = dsVENTAS_FACTURAS.VENTAS_FACTURAS_COMPROBANTES_ASOCIADOS.Copy
			.VENTAS_FACTURAS_COMPROBANTES_ASOCIADOS = dt
			.ShowDialog()
			If .cancelado = False Then

				dsVENTAS_FACTURAS.VENTAS_FACTURAS_COMPROBANTES_ASOCIADOS.Clear()
				For Each ROW As DataSetVENTAS_FACTURAS.VENTAS_FACTURAS_COMPROBANTES_ASOCIADOSRow In .VENTAS_FACTURAS_COMPROBANTES_ASOCIADOS
					dsVENTAS_FACTURAS.VENTAS_FACTURAS_COMPROBANTES_ASOCIADOS.ImportRow(ROW)
				Next

			End If
			.Dispose()
		End With

		' The button caption shows how many documents are associated, or an ellipsis when there
		' are none.
		If dsVENTAS_FACTURAS.VENTAS_FACTURAS_COMPROBANTES_ASOCIADOS.Rows.Count > 0 Then
			AsociarComprobantesToolStripButton1.Text = "Asociar comprobantes (" & dsVENTAS_FACTURAS.VENTAS_FACTURAS_COMPROBANTES_ASOCIADOS.Rows.Count.ToString.Trim & ")"
		Else
			AsociarComprobantesToolStripButton1.Text = "Asociar comprobantes ..."
		End If

	End Sub

#End Region

End Class

' Adds purchase-invoice item rows from a supplier's own item code, and lets the user edit the
' invoice's tax rows in a separate dialog. Adding is reached by Ctrl+Insert on the grid or by a
' toolbar button, and both run the same sequence. That sequence checks that the supplier number
' parses and exists, asks for the supplier item code, and maps it to an internal code. It refuses
' when delivery control is by reception, then shows the item dialog prefilled with that code.
' Accepted values go into a new ITEMS row numbered from the shared RENGLON counter, the grid moves
' to that row, and TOTALIZA recomputes totals.
Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.mTiposGeneral
Imports Fenix_Mensajes_Pantalla

Partial Public Class frmMovimientos_compras_facturas_CB
	Inherits System.Windows.Forms.Form

#Region "DECLARACIONES"

#End Region

#Region "EVENTOS"
	''' <summary>
	''' Only Ctrl+Insert acts; every other key in the grid passes through untouched.
	''' </summary>
	Private Sub dg_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles dg.KeyDown
		If e.Control AndAlso e.KeyCode = Keys.Insert Then
			Dim IPROV As Integer
			' The supplier number is read from the header text box at key time, so blank or
			' non-numeric text stops here before any dialog opens.
			If Not Integer.TryParse(Me.txtNumero_proveedor.Text, IPROV) Then
				Dim msgError As String = "Número de proveedor inválido."
				oMessageBox.MostrarError(msgError, "MOVIMIENTOS > COMPROBANTES DE COMPRA > Agregar por código de item de proveedor")
				Return
			End If
			' Existence is checked before opening the dialog, so the code lookup below always gets
			' a real supplier.
			If Not oTABLA_PROVEEDORES.EXISTE(IPROV) Then
				Dim msgError As String = "Número de proveedor inexistente."
				oMessageBox.MostrarError(msgError, "MOVIMIENTOS > COMPROBANTES DE COMPRA > Agregar por código de item de proveedor")
				Return
			End If
			Dim CODIGO As String
			With frmMovimientos_compras_facturas_item_codigo_proveedor
				.PARAMETRO_NUMERO_PROVEEDOR = IPROV
				.ShowDialog()
				' The lookup result doubles as the outcome: an empty CODIGO, from a cancel or from
				' a code with no match, means nothing is added and no message is shown.
				If .CANCELADO = False Then
					Dim CODIGO_ITEM_PROVEEDOR As String = .txtCodigo_item_proveedor.Text
					CODIGO = oTABLA_ITEMS_VENTA_CODIGO_PROVEEDOR.SELECT_CODIGO_POR_PROVEEDOR_Y_CODIGO_ITEM_PROVEEDOR(IPROV, .txtCodigo_item_proveedor.Text)
				Else
					CODIGO = ""
				End If
				' Disposing the default-instance dialog after each use makes the next reference
				' build a fresh form, so no text or flags carry over between adds.
				.Dispose()
			End With
			If CODIGO <> "" Then
				' The code lookup and dialog run before this check, so the refusal appears only
				' after the user has entered a code that resolved.
				If Me.PARAMETRO_TIPO_CONTROL_ENTREGA = TiposControlEntregaFacturaCompraENUM.PorIngresoDeRecepcion Then
					Dim msgError As String = "No puede ingresar Items de venta porque el tipo de control de entrega es por Recepción de compra."
					Dim msgAyuda As String = "Ingrese todos los Items por Imputación de recepción."
					oMessageBox.MostrarError(msgError, "MOVIMIENTOS > COMPRAS > Comprobantes de compra", msgAyuda)
				Else
					With frmMovimientos_compras_facturas_CB_item_venta
						.PARAMETRO_NUMERO_PROVEEDOR = IPROV
						.txtCodigo.Text = CODIGO
						.ShowDialog()
						If .CANCELADO = False Then
							Dim rowITEMS As DataSetMovimientos_compras_facturas_CB.ITEMSRow = Me.dsMovimientos_compras_facturas_CB.ITEMS.NewITEMSRow
							' The counter is raised before assignment, so lines are numbered from
							' the last value used. For example, with RENGLON at 3 the new row gets
							' 4, and the counter stays at 4 for the next add.
							Me.RENGLON += 1S
							rowITEMS.RENGLON = Me.RENGLON
							rowITEMS.TIPO_IMPUTACION = 1S
							rowITEMS.TIPO_CONCEPTO = 1S
							' Only the first character of the concept description is stored, as a
							' short tag shown in the grid.
							rowITEMS.DESCRIPCION_TIPO_CONCEPTO = oTIPOS_CONCEPTO_COMPRA.SELECT_DESCRIPCION(rowITEMS.TIPO_CONCEPTO).Substring(0, 1)
							rowITEMS.CODIGO = .txtCodigo.Text
							rowITEMS.DESCRIPCION = .txtDescripcion.Text
							rowITEMS.UNIDAD_MEDIDA = .txtUnidad_medida.Text
							rowITEMS.UNIDAD_MEDIDA_COMPRA = .txtUnidad_medida_compra.Text
							' Numeric fields are parsed from the dialog's text boxes, so each must
							' hold a valid decimal or Decimal.Parse throws and no row is added.
							rowITEMS.COEFICIENTE_UNIDAD_MEDIDA = Decimal.Parse(.txtCoeficiente_unidad_medida.Text)
							rowITEMS.CODIGO_ITEM_PROVEEDOR = .txtCodigo_item_proveedor.Text
							rowITEMS.CANTIDAD = Decimal.Parse(.txtCantidad.Text)
							rowITEMS.PRECIO = Decimal.Parse(.txtPrecio.Text)
							rowITEMS.IMPORTE_BONIFICACION = Decimal.Parse(.txtImporte_bonificacion.Text)
							rowITEMS.IMPORTE_TOTAL = Decimal.Parse(.txtImporte_total.Text)
							' A fresh line starts with nothing voided or delivered against it.
							rowITEMS.CANTIDAD_ANULADO = 0
							rowITEMS.CANTIDAD_REMITIDO = 0
							rowITEMS.TIPO_ITEM_STOCK = .TIPO_ITEM_STOCK
							Me.dsMovimientos_compras_facturas_CB.ITEMS.AddITEMSRow(rowITEMS)
							' Find locates the row by its RENGLON rather than by index, so the new
							' line is selected even if the grid is sorted.
							Me.bsDataGrid.Position = Me.bsDataGrid.Find("RENGLON", rowITEMS.RENGLON)
							' Totals are recomputed only after the row is in the table, so they
							' include the new line.
							Call Me.TOTALIZA()
						End If
						.Dispose()
					End With
				End If
			End If
		End If
	End Sub

	''' <summary>
	''' Despite its name, this handler serves txtTipo_comprobante and passes each keystroke to
	''' KeyPressed with 0.
	''' </summary>
	Private Sub txtDescripcion_tipo_afip_comprobante_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTipo_comprobante.KeyPress
		Call KeyPressed(e, 0)
	End Sub

	''' <summary>
	''' The tax dialog works on a copy of the invoice's tax rows. Cancelling leaves the form's table
	''' unchanged, and accepting replaces it entirely.
	''' </summary>
	Private Sub ImpuestosToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImpuestosToolStripButton1.Click
		With frmMovimientos_compras_facturas_tributos
			' A new table is built for each opening, so the dialog never holds a reference to the
			' form's own table.
			.PARAMETRO_COMPRAS_FACTURAS_IMPUESTOS = New DataSetMovimientos_compras_facturas_impuestos.COMPRAS_FACTURAS_IMPUESTOSDataTable
			For i As Integer = 0 To Me.dsMovimientos_compras_facturas_CB.COMPRAS_FACTURAS_IMPUESTOS.Count - 1
				.PARAMETRO_COMPRAS_FACTURAS_IMPUESTOS.ImportRow(dsMovimientos_compras_facturas_CB.COMPRAS_FACTURAS_IMPUESTOS(i))
			Next
			.ShowDialog()
			If .CANCELADO = False Then
				' The old rows are cleared before the edited ones are imported, so removed taxes
				' disappear and kept ones are not duplicated.
				Me.dsMovimientos_compras_facturas_CB.COMPRAS_FACTURAS_IMPUESTOS.Clear()
				For i As Integer = 0 To .PARAMETRO_COMPRAS_FACTURAS_IMPUESTOS.Rows.Count - 1
					Me.dsMovimientos_compras_facturas_CB.COMPRAS_FACTURAS_IMPUESTOS.ImportRow(.PARAMETRO_COMPRAS_FACTURAS_IMPUESTOS(i))
				Next
				' Totals are refreshed only when taxes were accepted.
				Call Me.TOTALIZA()
			End If
			.Dispose()
		End With
	End Sub

	''' <summary>
	''' The toolbar route to the same add-by-supplier-code sequence as Ctrl+Insert on the grid; a
	''' change to one should be mirrored in the other.
	''' </summary>
	Private Sub CodigoItemProveedorToolStripButton1_Click(sender As System.Object, e As System.EventArgs) Handles CodigoItemProveedorToolStripButton1.Click

		Dim IPROV As Integer
		If Not Integer.TryParse(Me.txtNumero_proveedor.Text, IPROV) Then
			Dim msgError As String = "Número de proveedor inválido."
			oMessageBox.MostrarError(msgError, "MOVIMIENTOS > COMPROBANTES DE COMPRA > Agregar por código de item de proveedor")
			Return
		End If
		If Not oTABLA_PROVEEDORES.EXISTE(IPROV) Then
			Dim msgError As String = "Número de proveedor inexistente."
			oMessageBox.MostrarError(msgError, "MOVIMIENTOS > COMPROBANTES DE COMPRA > Agregar por código de item de proveedor")
			Return
		End If
		Dim CODIGO As String
		With frmMovimientos_compras_facturas_item_codigo_proveedor
			.PARAMETRO_NUMERO_PROVEEDOR = IPROV
			.ShowDialog()
			If .CANCELADO = False Then
                Dim CODIGO_ITEM_PROVEEDOR As String = .txtCodigo_item_proveedor.Text
                CODIGO = oTABLA_ITEMS_VENTA_CODIGO_PROVEEDOR.SELECT_CODIGO_POR_PROVEEDOR_Y_CODIGO_ITEM_PROVEEDOR(IPROV, .txtCodigo_item_proveedor.Text)
            Else
                CODIGO = ""
			End If
            .Dispose()
        End With
        If CODIGO <> "" Then
            ' Lines under reception-based delivery control must come from reception imputation, so
            ' direct item entry is blocked here.
            If Me.PARAMETRO_TIPO_CONTROL_ENTREGA = TiposControlEntregaFacturaCompraENUM.PorIngresoDeRecepcion Then
                Dim msgError As String = "No puede ingresar Items de venta porque el tipo de control de entrega es por Recepción de compra."
                Dim msgAyuda As String = "Ingrese todos los Items por Imputación de recepción."
                oMessageBox.MostrarError(msgError, "MOVIMIENTOS > COMPRAS > Comprobantes de compra", msgAyuda)
            Else
                With frmMovimientos_compras_facturas_CB_item_venta
                    .PARAMETRO_NUMERO_PROVEEDOR = IPROV
                    .txtCodigo.Text = CODIGO
                    .ShowDialog()
                    If .CANCELADO = False Then
                        Dim rowITEMS As DataSetMovimientos_compras_facturas_CB.ITEMSRow = Me.dsMovimientos_compras_facturas_CB.ITEMS.NewITEMSRow
                        Me.RENGLON += 1S
                        rowITEMS.RENGLON = Me.RENGLON
                        rowITEMS.TIPO_IMPUTACION = 1S
                        rowITEMS.TIPO_CONCEPTO = 1S
                        rowITEMS.DESCRIPCION_TIPO_CONCEPTO = oTIPOS_CONCEPTO_COMPRA.SELECT_DESCRIPCION(rowITEMS.TIPO_CONCEPTO).Substring(0, 1)
                        rowITEMS.CODIGO = .txtCodigo.Text
                        rowITEMS.DESCRIPCION = .txtDescripcion.Text
                        rowITEMS.UNIDAD_MEDIDA = .txtUnidad_medida.Text
                        rowITEMS.UNIDAD_MEDIDA_COMPRA = .txtUnidad_medida_compra.Text
                        rowITEMS.COEFICIENTE_UNIDAD_MEDIDA = Decimal.Parse(.txtCoeficiente_unidad_medida.Text)
                        rowITEMS.CODIGO_ITEM_PROVEEDOR = .txtCodigo_item_proveedor.Text
                        rowITEMS.CANTIDAD = Decimal.Parse(.txtCantidad.Text)
                        rowITEMS.PRECIO = Decimal.Parse(.txtPrecio.Text)
                        rowITEMS.IMPORTE_BONIFICACION = Decimal.Parse(.txtImporte_bonificacion.Text)
                        rowITEMS.IMPORTE_TOTAL = Decimal.Parse(.txtImporte_total.Text)

                        rowITEMS.CANTIDAD_ANULADO = 0
                        rowITEMS.CANTIDAD_REMITIDO = 0
                        rowITEMS.TIPO_ITEM_STOCK = .TIPO_ITEM_STOCK

                        ' The row is added before the grid search, since Find cannot locate a row
                        ' that is not yet in the bound table.
                        Me.dsMovimientos_compras_facturas_CB.ITEMS.AddITEMSRow(rowITEMS)
                        Me.bsDataGrid.Position = Me.bsDataGrid.Find("RENGLON", rowITEMS.RENGLON)
                        Call Me.TOTALIZA()
                    End If
                    .Dispose()
                End With
            End If
        End If
    End Sub

#End Region

End Class

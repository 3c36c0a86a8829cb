' Runs invoice type C entry on this form: item grid editing, line and invoice totals, client-type
' presets and printing on a preprinted form. A code typed in the grid is looked up in SQL Server
' and fills the row in CellValidating. RowValidating then checks the row, gives it the next
' `renglon` number and computes its amounts. RowValidated calls TOTALIZA, which drops unnumbered
' rows, hands both datasets to `oMovimientos_ventas_facturas_totaliza.TOTALIZA_C`, and sums the
' resulting invoice items into the SUMA_* fields and total boxes. The form-level `renglon`
' counter, `PORCENTAJE_DESCUENTO` and the SUMA_* fields are shared by these handlers.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT.mDB
Imports Fenix_Datos_GT.mTiposGeneral
Imports Fenix_Datos_GT.mTipos_globales
Imports ZenlaNix
Imports ZenlaNix.oConfiguracionLocalEmpresa
Imports Fenix_Datos_GT
Imports Fenix_Generador_Listados.OTIPOS_SALIDA_LISTADO
Imports Fenix_Datos_GT.mVariablesGlobales
Imports Fenix_Mensajes_Pantalla
Imports Fenix_Datos_GT.mTIPOS
Imports ValleVo.mModulos

Partial Public Class frmMovimientos_ventas_facturas_C
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shows two dialogs before printing. From the first, only a Cancel result matters. The printer
    ''' name passed on comes from ShowDialogoPrinterName, which starts from the configured
    ''' electronic-invoice printer.
    ''' </summary>
    Private Sub Imprimir_impresora_windows_preimpreso(ByVal oFormatoFacturaXML As ClassFormatoComprobanteXML)


        Dim PrintDialog1 As New System.Windows.Forms.PrintDialog


        If PrintDialog1.ShowDialog <> System.Windows.Forms.DialogResult.Cancel Then

            Dim strImpresora As String = oMovimientosVentasFacturacion.ShowDialogoPrinterName(oConfiguracionLocalEmpresa.IMPRESORA_FACTURAS_ELECTRONICAS)

            ' An empty name means no printer was picked, so nothing is printed.
            If strImpresora <> "" Then


                ' Prints the saved invoice record for the local number, using the layout in the
                ' XML format object.
                Imprimir_factura_formulario_preimpreso(strImpresora, P_NUMERO_LOCAL, REGISTRO_VENTAS_FACTURAS_GRABADO, oFormatoFacturaXML)

            End If

        End If

    End Sub


#Region "EVENTOS"
#Region "CONTROLES"
#Region "TEXTBOX"
#Region "CALLE"
    ''' <summary>
    ''' Selecting all text on focus lets a new entry replace the street instead of being appended to
    ''' it.
    ''' </summary>
    Private Sub txtCalle_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCalle.GotFocus
        txtCalle.SelectAll()
    End Sub
    Private Sub txtCalle_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCalle.KeyPress
        ' Each typed character goes through the shared KeyPressed filter in Mayusculas mode.
        KeyPressed(e, KeyPressedENUM.Mayusculas)
    End Sub
#End Region
#End Region
#End Region
#Region "TOTALIZA"
    ''' <summary>
    ''' Returns False and leaves the totals and control states unchanged when the discount, the
    ''' client number or TOTALIZA_C fails. Runs after every validated row, so it must cope with rows
    ''' that never got through RowValidating.
    ''' </summary>
    Private Function TOTALIZA() As Boolean

        Dim oRegistro_item As DataSetMovimientos_ventas_facturas_C.ITEMSRow
        Dim oRegistro_item_factura As DataSetVENTAS_FACTURAS.VENTAS_FACTURAS_ITEMSRow

        ' Keeps the current column so the focused cell can be put back after rows are removed.
        Dim index_columna As Integer
        If dg.CurrentCell IsNot Nothing Then
            index_columna = dg.CurrentCell.ColumnIndex
        Else
            index_columna = 0
        End If

        ' DataRow.AcceptChanges ends any pending edit, so the RENGLON values read by the Select
        ' below are current.
        dsMovimientos_ventas_facturas.ITEMS.AcceptChanges()

        'Para quitar los items que no tengan necesariamente la cantidad debido a EVENTOS asincronos con la grilla (ej: cuando el usuario edita una celda y hace click en anular factura antes de RowValidating)
        For Each oRegistro_item In dsMovimientos_ventas_facturas.ITEMS.Select("RENGLON = 0")
            ' Select returns an array, so removing rows while looping over it does not disturb the
            ' loop. A RENGLON of 0 marks a row that RowValidating never numbered.
            dsMovimientos_ventas_facturas.ITEMS.RemoveITEMSRow(oRegistro_item)
        Next

        ' Commits the removals so the deleted rows leave the table instead of staying as Deleted
        ' rows.
        dsMovimientos_ventas_facturas.ITEMS.AcceptChanges()

        ' Removing rows can move or clear the current cell; this puts the focus back in the same
        ' column of whatever row is current.
        If dg.CurrentRow IsNot Nothing Then
            dg.CurrentCell = dg.CurrentRow.Cells(index_columna)
        End If

        ' Parses straight into the form-level discount field that TOTALIZA_C receives. Text that
        ' does not parse, such as an empty box, stops totalling.
        If Decimal.TryParse(txtPorcentaje_descuento.Text, PORCENTAJE_DESCUENTO) = False Then
            TOTALIZA = False
            Exit Function
        End If


        Dim NUMERO_CLIENTE As Integer
        ' An empty client box passes. A typed number must parse and exist in the client table, or
        ' totalling stops.
        If txtNumero_cliente.Text <> "" Then
            If Integer.TryParse(txtNumero_cliente.Text, NUMERO_CLIENTE) = False Then
                TOTALIZA = False
                Exit Function
            Else

                If oTABLA_CLIENTES.EXISTE(NUMERO_CLIENTE) = False Then

                    TOTALIZA = False
                    Exit Function

                End If
            End If
        Else
            NUMERO_CLIENTE = Integer.MinValue
        End If


        ' Called before TOTALIZA_C; its return value is not read here.
        oTIPOS_COMPROBANTE.SELECT_SIGNO(PARAMETRO_TIPO_COMPROBANTE)

        ' TOTALIZA_C receives both datasets. The sums below read only
        ' dsVENTAS_FACTURAS.VENTAS_FACTURAS_ITEMS, so they reflect whatever rows TOTALIZA_C leaves
        ' there.
        If oMovimientos_ventas_facturas_totaliza.TOTALIZA_C(dsVENTAS_FACTURAS,
                                                            dsMovimientos_ventas_facturas,
                                                            PARAMETRO_TIPO_ACTIVIDAD,
                                                            PORCENTAJE_DESCUENTO,
                                                            PORCENTAJE_RECARGO_CTACTE) = False Then

            TOTALIZA = False
            Exit Function
        End If


        ' Resets the form-level sums so that repeated calls do not accumulate.
        SUMA_IMPORTE_DESCUENTO = DECIMAL_CERO
        SUMA_IMPORTE_SUBTOTAL = DECIMAL_CERO

        ' Example: two items with IMPORTE_TOTAL 270 and 130 and IMPORTE_DESCUENTO 27 and 13 give a
        ' subtotal of 400, a discount of 40 and a total of 360.00.
        For Each oRegistro_item_factura In dsVENTAS_FACTURAS.VENTAS_FACTURAS_ITEMS
            SUMA_IMPORTE_SUBTOTAL += oRegistro_item_factura.IMPORTE_TOTAL
            SUMA_IMPORTE_DESCUENTO += oRegistro_item_factura.IMPORTE_DESCUENTO
        Next

        SUMA_IMPORTE_TOTAL = Redondeo(SUMA_IMPORTE_SUBTOTAL - SUMA_IMPORTE_DESCUENTO, 2)

        txtImporte_subtotal.Text = Format(SUMA_IMPORTE_SUBTOTAL, "###,###,##0.00")
        txtImporte_descuento.Text = Format(SUMA_IMPORTE_DESCUENTO, "###,###,##0.00")
        txtImporte_total.Text = Format(SUMA_IMPORTE_TOTAL, "###,###,##0.00")

        ' Resets the scanner quantity shown in the status bar to 1 after each totalling.
        CantidadEscaner2ToolStripStatusLabel.Text = Format(1, FORMATO_CANTIDAD)

        ' Once the grid holds any item, client selection is locked so the client cannot change
        ' under priced lines. Emptying the grid unlocks it again.
        If dsMovimientos_ventas_facturas.ITEMS.Count > 0 Then

            txtNumero_cliente.Enabled = False
            cmdBuscarCliente.Enabled = False
            cmdNuevo_cliente.Enabled = False

            opCliente_registrado.Enabled = False
            opCliente_eventual.Enabled = False
            opConsumidor_final.Enabled = False
        Else
            txtNumero_cliente.Enabled = True
            cmdBuscarCliente.Enabled = True
            cmdNuevo_cliente.Enabled = True

            opCliente_registrado.Enabled = True
            opCliente_eventual.Enabled = True
            opConsumidor_final.Enabled = True
        End If


        ' The total boxes were only written on this path, so True means they match the current
        ' grid.
        TOTALIZA = True

    End Function
#End Region
#Region "TXTCODIGO_LISTA_PRECIOS"
    ''' <summary>
    ''' Restricts the price-list box to integer digits.
    ''' </summary>
    Private Sub txtCodigo_lista_precios_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodigo_lista_precios.KeyPress
        KeyPressed(e, KeyPressedENUM.Numeros_enteros_sin_punto_decimal)
    End Sub
#End Region
#Region "cmdNuevo_cliente_Click"
    ''' <summary>
    ''' Reuses the menu handler that adds a client, so the button and the menu behave the same.
    ''' </summary>
    Private Sub cmdNuevo_cliente_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNuevo_cliente.Click
        AgregarClienteToolStripMenuItem_Click(sender, e)
    End Sub



#End Region
#Region "GRILLA"
#Region "dg_CellBeginEdit"
    ''' <summary>
    ''' Blocks editing when no price list is chosen, because CellValidating looks up prices against
    ''' it. Also blocks rows whose RENGLON appears in VENTAS_FACTURAS_REMITOS.
    ''' </summary>
    Private Sub dg_CellBeginEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles dg.CellBeginEdit
        If txtCodigo_lista_precios.SelectedValue Is Nothing Then
            MessageBox.Show("Debe indicar la lista de precios.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            e.Cancel = True
            Exit Sub
        End If
        ' Rows tied to delivery notes are matched by line number, so editing them here would break
        ' that link.
        If dsVENTAS_FACTURAS.VENTAS_FACTURAS_REMITOS.Select("RENGLON = " & dg.Rows(e.RowIndex).Cells(dgcRenglon.Name).Value.ToString).Count > 0 Then
            MessageBox.Show("Los Items imputados a remitos solo pueden cambiarse a traves del botón Imputar remitos.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            e.Cancel = True
            Exit Sub
        End If

        ' Disables the toolbar while a cell is edited, so toolbar actions cannot run on a
        ' half-edited row. CellEndEdit turns it back on. A cancelled begin never reaches this
        ' line.
        ToolStrip1.Enabled = False

    End Sub
#End Region
#Region "dg_CellValidating"
    ''' <summary>
    ''' Only cells in edit mode are handled, so values written by code into other cells do not
    ''' trigger lookups.
    ''' </summary>
    Private Sub dg_CellValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles dg.CellValidating
        Dim oRow As DataGridViewRow

        oRow = dg.Rows(e.RowIndex)

        If oRow.Cells(e.ColumnIndex).IsInEditMode Then

            Select Case dg.Columns(e.ColumnIndex).DataPropertyName

                Case "CODIGO"

                    ' An empty code is left for RowValidating to reject.
                    If e.FormattedValue.ToString = STRING_VACIO Then Exit Sub

                    Dim CODIGO As String
                    Dim SELECT_sql As String

                    CODIGO = e.FormattedValue.ToString

                    SELECT_sql = STRING_VACIO

                    ' The typed text is tried first as a GTIN-13 barcode, then as an internal
                    ' code. If neither matches, the handler exits without cancelling and
                    ' RowValidating later reports the code as missing.
                    If oTABLA_ITEMS_VENTA.EXISTE_CODIGO_BARRAS(TiposCodigoBarraENUM.GTIN_13, CODIGO) Then
                        SELECT_sql = "SELECT * FROM TABLA_ITEMS_VENTA WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND CODIGO_BARRAS = @CODIGO"
                    ElseIf oTABLA_ITEMS_VENTA.EXISTE(CODIGO) Then
                        SELECT_sql = "SELECT * FROM TABLA_ITEMS_VENTA WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND CODIGO = @CODIGO"
                    Else
                        Exit Sub
                    End If


                    ' Each lookup opens its own connection; the Using blocks close it and the
                    ' command whether or not a row is found.
                    Using oSqlConnection As New System.Data.SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))

                        oSqlConnection.Open()
                        Using oSqlCommand As New System.Data.SqlClient.SqlCommand(SELECT_sql, oSqlConnection)
                            ' Both the company key and the code are sent as parameters, so the
                            ' typed text is never joined into the SQL string.
                            oSqlCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                            oSqlCommand.Parameters.AddWithValue("@CODIGO", CODIGO)
                            Dim oReader As SqlDataReader = oSqlCommand.ExecuteReader()

                            ' Fills the whole row from the item record. The cells written here are
                            ' the ones RowValidating later reads and checks.
                            If oReader.Read Then
                                ' Reads the price from the selected price list using the internal
                                ' `codigo` column. This matters when the user typed a barcode.
                                Dim PRECIO As Decimal = Redondeo(oTABLA_ITEMS_VENTA_PRECIOS.SELECT_PRECIO(oReader.Item("codigo").ToString, txtCodigo_lista_precios.SelectedValue), DECIMALES_PRECIO)

                                ' Invoices not printed on a preprinted form always use the full
                                ' description. Preprinted invoices use DESCRIPCION_TIQUE when
                                ' IMPRIMIR_DESCRIPCION_CORTA is set.
                                If PARAMETRO_TIPO_FORMA_EMISION <> TiposFormaEmisionFacturaENUM.FormularioPreimpreso Then
                                    oRow.Cells(dgcDescripcion.Name).Value = oReader.Item("DESCRIPCION").ToString
                                Else
                                    If Not (oConfiguracionLocalEmpresa.IMPRIMIR_DESCRIPCION_CORTA) Then
                                        oRow.Cells(dgcDescripcion.Name).Value = oReader.Item("DESCRIPCION").ToString
                                    Else
                                        oRow.Cells(dgcDescripcion.Name).Value = oReader.Item("DESCRIPCION_TIQUE").ToString
                                    End If
                                End If


                                oRow.Cells(dgcTipo_unidad_medida.Name).Value = CShort(oReader.Item("tipo_unidad_medida"))
                                oRow.Cells(dgcDescripcion_tipo_unidad_medida.Name).Value = oReader.Item("unidad_medida").ToString

                                ' A quantity or bonus the user already typed is kept; only empty
                                ' cells get defaults, 1 and 0.
                                If oRow.Cells(dgcCantidad.Name).Value Is DBNull.Value Then
                                    oRow.Cells(dgcCantidad.Name).Value = 1
                                End If
                                oRow.Cells(dgcPrecio.Name).Value = PRECIO

                                If oRow.Cells(dgcPorcentaje_bonificacion.Name).Value Is DBNull.Value Then
                                    oRow.Cells(dgcPorcentaje_bonificacion.Name).Value = 0
                                End If

                                ' A freshly picked item starts with no quantity delivered and none
                                ' rejected.
                                oRow.Cells(dgcCantidad_remitida.Name).Value = 0

                                ' The activity code depends on both the item and the form's
                                ' activity type.
                                oRow.Cells(dgcCodigo_actividad.Name).Value = oTABLA_ITEMS_VENTA.SELECT_CODIGO_ACTIVIDAD(oReader.Item("codigo").ToString, PARAMETRO_TIPO_ACTIVIDAD)

                                oRow.Cells(dgcCantidad_rechazado.Name).Value = 0


                                oRow.Cells(dgcPrecio_tabla_items.Name).Value = Redondeo(oTABLA_ITEMS_VENTA_PRECIOS.SELECT_PRECIO(oReader.Item("codigo").ToString, txtCodigo_lista_precios.SelectedValue), DECIMALES_PRECIO)


                                oRow.Cells(dgcNumero_lote.Name).Value = STRING_VACIO

                                ' When the item has stock types, a search dialog must return one.
                                ' An empty result cancels validation and keeps the user in the
                                ' code cell.
                                Dim TIPO_ITEM_STOCK As String
                                If oTABLA_ITEMS_VENTA_TIPOS_ITEM_STOCK.EXISTE(oReader.Item("codigo").ToString) Then
                                    oBuscarTiposItemStock.Buscar(oReader.Item("codigo").ToString)
                                    If oBuscarTiposItemStock.TIPO = String.Empty Then
                                        e.Cancel = True
                                        Exit Sub
                                    End If
                                    TIPO_ITEM_STOCK = oBuscarTiposItemStock.TIPO

                                Else
                                    TIPO_ITEM_STOCK = String.Empty
                                End If

                                oRow.Cells(dgcTipo_item_stock.Name).Value = TIPO_ITEM_STOCK

                                ' This is the last value written to dgcPrecio_tabla_items in this
                                ' branch, so the cell ends up holding this call's result.
                                oRow.Cells(dgcPrecio_tabla_items.Name).Value = oTABLA_ITEMS_VENTA_PRECIOS.SELECT_PRECIO(oReader.Item("codigo").ToString, txtCodigo_lista_precios.SelectedValue)

                                ' Stores the price list used, so each line records where its price
                                ' came from.
                                oRow.Cells(dgcCodigo_lista_precios.Name).Value = CInt(txtCodigo_lista_precios.SelectedValue)

                                oReader.Close()

                            End If
                        End Using
                    End Using


                ' A typed line amount is turned back into a quantity at the current price.
                ' Example: amount 250 at price 100 gives quantity 2.5, and RowValidating then
                ' recomputes 100 × 2.5 = 250.
                Case "IMPORTE_TOTAL"

                    Dim importe As Decimal
                    Dim precio_unitario As Decimal
                    Dim cantidad As Decimal
                    Dim CODIGO As String = oRow.Cells(dgcCodigo.Name).Value.ToString

                    Try

                        importe = Val(e.FormattedValue.ToString)

                    Catch ex As Exception

                        Exit Sub

                    End Try
                    ' Without a numeric price no quantity can be derived, so the typed amount is
                    ' left as is.
                    If Decimal.TryParse(oRow.Cells(dgcPrecio.Name).Value.ToString, precio_unitario) = False Then Exit Sub

                    Select Case oTABLA_ITEMS_VENTA.SELECT_TIPO_IMPRESION_ITEM(CODIGO)


                        ' Items of the Importe print type keep 4 decimals of quantity; other items
                        ' use DECIMALES_CANTIDAD.
                        Case TiposImpresionTiqueItemVentaENUM.Importe

                            ' With a zero price, the typed amount becomes the unit price and the
                            ' quantity becomes 1. This avoids dividing by zero, and price ×
                            ' quantity still equals the amount.
                            If precio_unitario <> 0 Then
                                cantidad = Redondeo(importe / precio_unitario, 4)
                            Else
                                cantidad = 1
                                dg.Rows(e.RowIndex).Cells(dgcPrecio.Name).Value = Format(importe, mDB.FORMATO_NUMERICO_SIMPLE(DECIMALES_PRECIO))
                            End If

                        Case Else

                            If precio_unitario <> 0 Then
                                cantidad = Redondeo(importe / precio_unitario, DECIMALES_CANTIDAD)
                            Else


                                cantidad = 1
                                dg.Rows(e.RowIndex).Cells(dgcPrecio.Name).Value = Format(importe, mDB.FORMATO_NUMERICO_SIMPLE(DECIMALES_PRECIO))


                            End If

                    End Select

                    oRow.Cells(dgcCantidad.Name).Value = cantidad.ToString
                    ' The bonus is zeroed so RowValidating's recalculation does not subtract a
                    ' discount from the amount the user typed.
                    oRow.Cells(dgcPorcentaje_bonificacion.Name).Value = Format(0, mDB.FORMATO_NUMERICO_SIMPLE(2))
            End Select
        End If


    End Sub
#End Region
#Region "dg_RowValidating"
    ''' <summary>
    ''' Checks a finished row and computes its amounts. Any failure sets e.Cancel so the user stays
    ''' on the row until it is fixed or dropped with Escape.
    ''' </summary>
    Private Sub dg_RowValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles dg.RowValidating

        Dim oRow As DataGridViewRow
        Dim IMPORTE_BONIFICACION As Decimal
        Dim IMPORTE_TOTAL As Decimal

        ' Rows with no pending changes and the grid's new-row placeholder are skipped, so browsing
        ' does not re-validate or renumber rows.
        If dg.IsCurrentRowDirty = False Then Exit Sub

        Dim CODIGO As String
        Dim DESCRIPCION As String
        Dim CANTIDAD As Decimal
        Dim PRECIO As Decimal
        Dim PORCENTAJE_BONIFICACION As Decimal

        oRow = dg.Rows(e.RowIndex)


        If oRow.IsNewRow = True Then
            Exit Sub
        End If

        ' Requires an IVA condition before any item can be kept. This branch also calls
        ' CancelEdit, discarding the edit.
        If txtTipo_condicion_iva.SelectedValue Is Nothing Then
            oMessageBox.MostrarError("Seleccione la condición frente al IVA.",
                                  "ATENCION",
                                  "MOVIMIENTOS > FACTURACION > FACTURAS C > Nuevo item.",
                                  Nothing)

            oRow.ErrorText = "Condición IVA."

            dg.CancelEdit()

            e.Cancel = True

            Exit Sub
        End If

        If dg.Rows(e.RowIndex).Cells(dgcCodigo.Name).Value.ToString = STRING_VACIO Then

            oMessageBox.MostrarError("Código inválido.",
                                  "Evento de validación de fila en grilla de datos.",
                                  "Ingrese un valor válido o pulse Escape para anular eliminar la fila.", Nothing)

            dg.Rows(e.RowIndex).ErrorText = "Código inválido."

            e.Cancel = True
            Exit Sub

        End If

        ' A 13-character value that matches a GTIN-13 barcode is replaced by the internal item
        ' code, so the existence check and later price lookups use the code.
        If dg.Rows(e.RowIndex).Cells(dgcCodigo.Name).Value.ToString.Length = 13 Then

            If oTABLA_ITEMS_VENTA.EXISTE_CODIGO_BARRAS(TiposCodigoBarraENUM.GTIN_13, dg.Rows(e.RowIndex).Cells(dgcCodigo.Name).Value.ToString) Then

                dg.Rows(e.RowIndex).Cells(dgcCodigo.Name).Value = oTABLA_ITEMS_VENTA.SELECT_CODIGO_POR_CODIGO_BARRAS(TiposCodigoBarraENUM.GTIN_13, dg.Rows(e.RowIndex).Cells(dgcCodigo.Name).Value.ToString)

            End If

        End If

        If oTABLA_ITEMS_VENTA.EXISTE(dg.Rows(e.RowIndex).Cells(dgcCodigo.Name).Value.ToString) = False Then

            oMessageBox.MostrarError("Código inexistente.",
                                  "Evento de validación de fila en grilla de datos.",
                                  "Ingrese un valor válido o pulse Escape para anular eliminar la fila.", Nothing)

            dg.Rows(e.RowIndex).ErrorText = "Código inexistente."

            e.Cancel = True
            Exit Sub

        End If

        If dg.Rows(e.RowIndex).Cells(dgcDescripcion.Name).Value.ToString = STRING_VACIO Then

            oMessageBox.MostrarError("Falta la descripción.",
                                  "Evento de validación de fila en grilla de datos.",
                                  "Ingrese un valor válido o pulse Escape para anular eliminar la fila.", Nothing)

            dg.Rows(e.RowIndex).ErrorText = "Falta la descripción."

            e.Cancel = True
            Exit Sub

        End If

        ' Zeroed before parsing so each failing TryParse leaves a known value.
        CANTIDAD = 0
        PRECIO = 0
        PORCENTAJE_BONIFICACION = 0
        Try

            If Decimal.TryParse(dg.Rows(e.RowIndex).Cells(dgcCantidad.Name).Value.ToString, CANTIDAD) = False Then

                oMessageBox.MostrarError("Cantidad incorrecta.",
                                  "Evento de validación de fila en grilla de datos.",
                                  "Ingrese un valor válido o pulse Escape para anular eliminar la fila.", Nothing)

                e.Cancel = True
                Exit Sub

            End If

            If Decimal.TryParse(dg.Rows(e.RowIndex).Cells(dgcPrecio.Name).Value.ToString, PRECIO) = False Then

                oMessageBox.MostrarError("Precio incorrecto.",
                                  "Evento de validación de fila en grilla de datos.",
                                  "Ingrese un valor válido o pulse Escape para anular eliminar la fila.", Nothing)

                e.Cancel = True
                Exit Sub

            End If

            If Decimal.TryParse(dg.Rows(e.RowIndex).Cells(dgcPorcentaje_bonificacion.Name).Value.ToString, PORCENTAJE_BONIFICACION) = False Then

                oMessageBox.MostrarError("Porcentaje de bonificación incorrecto.",
                                  "Evento de validación de fila en grilla de datos.",
                                  "Ingrese un valor válido o pulse Escape para anular eliminar la fila.", Nothing)

                e.Cancel = True
                Exit Sub

            End If

        Catch ex As Exception

            oMessageBox.MostrarExepcion("Error en número ingresado.",
                         "Evento de validación de fila en grilla de datos.",
                         ex,
                         "Ingrese un valor válido o pulse Escape para anular eliminar la fila.")

            e.Cancel = True

            Exit Sub

        End Try
        ' The price-expiry warning applies only when the local setting is on. A DIAS_VIGENCIA of 0
        ' and a price date of Date.MinValue each skip it.
        If oConfiguracionLocalEmpresa.ALERTA_POR_PRECIO_VENCIDO = True Then

            Dim DIAS_VIGENCIA As Integer
            DIAS_VIGENCIA = oTABLA_LISTAS_PRECIOS.SELECT_DIAS_VIGENCIA(txtCodigo_lista_precios.SelectedValue)

            If DIAS_VIGENCIA <> 0 Then

                Dim FECHA_PRECIO_PRODUCTO As Date
                FECHA_PRECIO_PRODUCTO = oTABLA_ITEMS_VENTA_PRECIOS.SELECT_FECHA_PRECIO(dg.Rows(e.RowIndex).Cells(dgcCodigo.Name).Value.ToString, txtCodigo_lista_precios.SelectedValue)

                If FECHA_PRECIO_PRODUCTO <> Date.MinValue Then

                    ' Example: a price dated 15 days ago in a list valid for 10 days expired 5
                    ' days ago. The question shows 5, and answering No cancels the row.
                    If FECHA_PRECIO_PRODUCTO.AddDays(DIAS_VIGENCIA) < Date.Today Then

                        If MessageBox.Show("El precio del producto expiró hace " & DateDiff(DateInterval.Day, FECHA_PRECIO_PRODUCTO.AddDays(DIAS_VIGENCIA), Date.Today) & " días." & vbCrLf & vbCrLf _
                                           & "Ignorar y continuar?", "ATENCION",
                                           MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = System.Windows.Forms.DialogResult.No Then

                            e.Cancel = True
                            Exit Sub

                        End If

                    End If


                End If


            End If

        End If

        ' A RENGLON of 0 marks a row never numbered. It gets the next value of the form-level
        ' counter, and existing rows keep their numbers. TOTALIZA removes rows still at 0.
        If CShort(dg.Rows(e.RowIndex).Cells(dgcRenglon.Name).Value) = 0 Then
            renglon += 1
            dg.Rows(e.RowIndex).Cells(dgcRenglon.Name).Value = renglon
        End If

        ' The quantity is limited to DECIMALES_CANTIDAD before it is written back and used in the
        ' amounts below.
        CANTIDAD = Redondeo(CANTIDAD, DECIMALES_CANTIDAD)

        dg.Rows(e.RowIndex).Cells(dgcCantidad.Name).Value = Format(CANTIDAD, mDB.FORMATO_NUMERICO_SIMPLE(DECIMALES_CANTIDAD))
        dg.Rows(e.RowIndex).Cells(dgcPrecio.Name).Value = Format(PRECIO, mDB.FORMATO_NUMERICO_SIMPLE(DECIMALES_PRECIO))
        dg.Rows(e.RowIndex).Cells(dgcPorcentaje_bonificacion.Name).Value = Format(PORCENTAJE_BONIFICACION, mDB.FORMATO_NUMERICO_SIMPLE(2))

        ' Example: price 100, quantity 3 and a 10% bonus give IMPORTE_BONIFICACION 30.00 and
        ' IMPORTE_TOTAL 300 − 30 = 270.
        IMPORTE_BONIFICACION = Redondeo(PRECIO * CANTIDAD * PORCENTAJE_BONIFICACION / 100, 2)
        IMPORTE_TOTAL = Redondeo(PRECIO * CANTIDAD, 2) - IMPORTE_BONIFICACION

        dg.Rows(e.RowIndex).Cells(dgcImporte_bonificacion.Name).Value = Format(IMPORTE_BONIFICACION, mDB.FORMATO_NUMERICO_SIMPLE(2))

        ' The line total is stored unformatted, unlike the other amount cells, which receive
        ' formatted text.
        dg.Rows(e.RowIndex).Cells(dgcImporte_total.Name).Value = IMPORTE_TOTAL


    End Sub
#End Region
#Region "dg_RowValidated"
    ''' <summary>
    ''' Runs only after RowValidating was not cancelled, so the row being totalled already has its
    ''' line number and amounts.
    ''' </summary>
    Private Sub dg_RowValidated(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg.RowValidated
        TOTALIZA()
    End Sub
#End Region
#Region "dg_CancelRowEdit"
    ''' <summary>
    ''' Sets Response to True on every row-edit cancel.
    ''' </summary>
    Private Sub dg_CancelRowEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.QuestionEventArgs) Handles dg.CancelRowEdit
        e.Response = True
    End Sub
#End Region
#Region "dg_DataError"
    ''' <summary>
    ''' Handling this event stops the grid's default error dialog. Cancel keeps the bad value from
    ''' being committed to the cell.
    ''' </summary>
    Private Sub dg_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles dg.DataError
        e.Cancel = True
    End Sub
#End Region
#Region "dg_CellEndEdit"
    ''' <summary>
    ''' Pairs with CellBeginEdit, turning the toolbar back on after any edit ends.
    ''' </summary>
    Private Sub dg_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg.CellEndEdit
        ToolStrip1.Enabled = True
    End Sub
#End Region
#End Region
#Region "OPCLIENTEEVENTUAL"
    ''' <summary>
    ''' Switches the form to a one-off client typed in by hand. The client-number box and search are
    ''' disabled and cleared, and all identity and address fields are emptied for fresh input.
    ''' </summary>
    Private Sub opClienteEventual_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles opCliente_eventual.CheckedChanged
        If opCliente_eventual.Checked = True Then

            txtTipo_documento.Enabled = True
            txtNumero_documento.Enabled = True
            txtNombre.Enabled = True



            txtTipo_condicion_iva.Enabled = True


            txtNumero_cliente.Enabled = False
            cmdBuscarCliente.Enabled = False

            txtNumero_cliente.Text = STRING_VACIO
            txtNumero_documento.Text = STRING_VACIO
            txtNombre.Text = STRING_VACIO
            ' The one-off client starts as Responsable_inscripto with cash terms; the user can
            ' change both.
            txtTipo_condicion_iva.SelectedValue = CInt(TiposCondicionIVAClientesENUM.Responsable_inscripto)

            txtTipo_condicion_venta.SelectedValue = CInt(TiposCondicionVentaENUM.Efectivo)

            txtCalle.Text = STRING_VACIO
            txtNumero_casa.Text = STRING_VACIO
            txtPiso.Text = STRING_VACIO
            txtDpto.Text = STRING_VACIO
            txtLocalidad.Text = STRING_VACIO
            txtCP.Text = STRING_VACIO
            txtCodigo_provincia.SelectedIndex = -1
            txtMail.Text = STRING_VACIO
            txtTipo_documento.SelectedValue = TiposDocumentoENUM.Sin_calificar

            ' Integer.MinValue in PARAMETRO_CODIGO_LISTA_PRECIOS means no default list, so the
            ' combo is left with nothing selected.
            If PARAMETRO_CODIGO_LISTA_PRECIOS <> Integer.MinValue Then
                txtCodigo_lista_precios.SelectedValue = PARAMETRO_CODIGO_LISTA_PRECIOS
            Else
                txtCodigo_lista_precios.SelectedIndex = -1
            End If
            ' Clears any discount carried over from a registered client.
            txtPorcentaje_descuento.Text = Format(0, "###,###,##0.00")

            txtNombre.Focus()
            ResumenCuentaToolStripStatusLabel2.Text = STRING_VACIO

        End If

    End Sub
#End Region
#Region "OPCONSUMIDORFINAL"
    ''' <summary>
    ''' Fills the fixed final-consumer identity: no document, name "CONSUMIDOR FINAL" and IVA
    ''' Consumidor_final. It clears the address and disables picking a registered client.
    ''' </summary>
    Private Sub opConsumidorFinal_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles opConsumidor_final.CheckedChanged
        If opConsumidor_final.Checked = True Then


            txtTipo_documento.Enabled = True
            txtNumero_documento.Enabled = True
            txtNombre.Enabled = True
            txtTipo_condicion_iva.Enabled = True

            txtNumero_cliente.Enabled = False
            cmdBuscarCliente.Enabled = False

            txtNumero_cliente.Text = STRING_VACIO
            txtTipo_documento.SelectedValue = TiposDocumentoENUM.Sin_identificar
            txtNumero_documento.Text = STRING_VACIO
            txtNombre.Text = "CONSUMIDOR FINAL"

            txtTipo_condicion_iva.SelectedValue = CInt(TiposCondicionIVAClientesENUM.Consumidor_final)

            txtTipo_condicion_venta.SelectedValue = CInt(TiposCondicionVentaENUM.Efectivo)
            txtCalle.Text = STRING_VACIO
            txtNumero_casa.Text = STRING_VACIO
            txtPiso.Text = STRING_VACIO
            txtDpto.Text = STRING_VACIO
            txtLocalidad.Text = STRING_VACIO
            txtCP.Text = STRING_VACIO
            txtCodigo_provincia.SelectedIndex = -1
            ' The list is cleared first, then set from the form parameter when one is given
            ' (anything other than Integer.MinValue).
            txtCodigo_lista_precios.SelectedIndex = -1
            If PARAMETRO_CODIGO_LISTA_PRECIOS <> Integer.MinValue Then
                txtCodigo_lista_precios.SelectedValue = PARAMETRO_CODIGO_LISTA_PRECIOS
            Else
                txtCodigo_lista_precios.SelectedIndex = -1
            End If


            ' Sends focus to the barcode scanner box when it is visible, otherwise to the grid, so
            ' item entry can start at once.
            If Not txtEscaner.Visible Then
                dg.Focus()
            Else
                txtEscaner.Focus()
            End If

        End If

    End Sub
#End Region

#End Region

End Class

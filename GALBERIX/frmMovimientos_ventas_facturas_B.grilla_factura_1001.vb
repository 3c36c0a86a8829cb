' Handles the item grid of a type B invoice entry form and the save, print and lookup commands
' around it. Each edited row is checked in RowValidating: IVA condition, item code, description,
' quantity and discount, an optional expired-price warning, then a recalculation whose branch
' depends on whether the configuration expects net or final prices to be typed. RowValidated then
' locks the IVA condition once items exist and calls TOTALIZA, whose SUMA_* totals
' GRABAR_FACTURA_1001 later writes into the header. The save button validates, saves, prints
' according to the configured format, shows the generated number and hides the form. The menu
' handlers fill the client fields or the associated-voucher table that the save passes along.
Imports Fenix_Datos_GT
Imports ZenlaNix
Imports Fenix_Mensajes_Pantalla
Imports Fenix_Datos_GT.DataSetTIPOS_CONDICION_VENTA
Imports Fenix_Datos_GT.DataSetTIPOS_DOCUMENTO_CLIENTES
Imports Fenix_Datos_GT.DataSetARCHIVOS_CLIENTES
Imports Fenix_Datos_GT.DataSetTIPOS_CONDICION_IVA_CLIENTES
Imports Fenix_Datos_GT.DataSetASIENTOS_TESORERIA
Imports Fenix_Datos_GT.DataSetMOVIMIENTOS_VENTAS_COBRANZAS
Imports Fenix_Datos_GT.DataSetVENTAS_ENTREGAS
Imports Fenix_Datos_GT.DataSetVENTAS_FACTURAS
Imports Fenix_Datos_GT.DataSetIMPUESTOS_INTERNOS_CATEGORIAS
Imports Fenix_Datos_GT.DataSetTIPOS_MOVIMIENTO_ARCHIVOS_ITEMS
Imports Fenix_Datos_GT.DataSetMOVIMIENTOS_ARCHIVOS_ITEMS
Imports Fenix_Datos_GT.DataSetTIPOS_PRECIO
Imports Fenix_Datos_GT.DataSetITEMS_VENTA_PRECIOS
Imports Fenix_Datos_GT.DataSetTIPOS_BONIFICACION

Partial Public Class frmMovimientos_ventas_facturas_B
    Inherits System.Windows.Forms.Form

#Region "Eventos de la grilla"

    ''' <summary>
    ''' Runs only for rows with uncommitted edits and never for the new-row placeholder. Each check
    ''' that fails sets e.Cancel, which keeps focus on the row, and exits, so later checks assume
    ''' the earlier ones passed. When every check passes, the row's cells are rewritten with
    ''' recalculated, formatted values.
    ''' </summary>
    Private Sub dg_RowValidating(sender As Object, e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles dg.RowValidating
        If dg.IsCurrentRowDirty Then
            Dim oRow As DataGridViewRow = dg.Rows(e.RowIndex)

            If oRow.IsNewRow = False Then
                ' The IVA condition is checked first because the final-price branch below needs it
                ' to pick the IVA percentage for each item.
                If txtTipo_condicion_iva.SelectedValue Is Nothing Then
                    oMessageBox.MostrarError("Seleccione la condición frente al IVA.",
                                             "ATENCION", "MOVIMIENTOS > FACTURACION > FACTURAS B > Nuevo item.", Nothing)

                    oRow.ErrorText = "Condición IVA."

                    ' Unlike the other checks, this one also discards the pending edit, so the
                    ' user must choose the IVA condition before the typed values can be kept.
                    dg.CancelEdit()

                    e.Cancel = True

                    Exit Sub
                End If

                ' Rejects an empty code before the EXISTE lookup, so the lookup only ever receives
                ' a non-empty code.
                If oRow.Cells(dgcCodigo.Name).Value.ToString = "" Then
                    oMessageBox.MostrarError("Código inválido.",
                                             "Evento de validación de fila en grilla de datos.", "Ingrese un valor válido o pulse Escape para anular eliminar la fila.", Nothing)

                    oRow.ErrorText = "Código inválido."

                    e.Cancel = True

                    Exit Sub
                End If

                If oTABLA_ITEMS_VENTA.EXISTE(oRow.Cells(dgcCodigo.Name).Value.ToString) = False Then
                    oMessageBox.MostrarError("Código inexistente.",
                                             "Evento de validación de fila en grilla de datos.", "Ingrese un valor válido o pulse Escape para anular eliminar la fila.", Nothing)

                    oRow.ErrorText = "Código inexistente."

                    e.Cancel = True

                    Exit Sub
                End If

                If oRow.Cells(dgcDescripcion.Name).Value.ToString = "" Then
                    oMessageBox.MostrarError("Falta la descripción.",
                                             "Evento de validación de fila en grilla de datos.", "Ingrese un valor válido o pulse Escape para anular eliminar la fila.", Nothing)

                    oRow.ErrorText = "Falta la descripción."

                    e.Cancel = True

                    Exit Sub
                End If

                Dim cantidad As Decimal

                ' Any value Decimal.TryParse accepts passes, including negative quantities. Only a
                ' non-numeric entry or exactly zero is refused.
                If Decimal.TryParse(oRow.Cells(dgcCantidad.Name).Value.ToString, cantidad) = False Then
                    oMessageBox.MostrarError("Cantidad incorrecta.",
                                             "Evento de validación de fila en grilla de datos.", "Ingrese un valor válido o pulse Escape para anular eliminar la fila.", Nothing)

                    e.Cancel = True

                    Exit Sub
                ElseIf cantidad = 0 Then
                    oMessageBox.MostrarError("La cantidad no puede ser cero.",
                                             "Evento de validación de fila en grilla de datos.", "Ingrese un valor válido o pulse Escape para anular eliminar la fila.", Nothing)

                    e.Cancel = True

                    Exit Sub
                End If

                Dim porcentaje_bonificacion_item As Decimal = 0

                ' No range is enforced on the percentage here. Any parseable decimal is accepted,
                ' and a value of zero is what later makes the typed discount amount apply instead.
                If Decimal.TryParse(oRow.Cells(dgcPorcentaje_bonificacion.Name).Value.ToString, porcentaje_bonificacion_item) = False Then
                    oMessageBox.MostrarError("Porcentaje de bonificación incorrecto.",
                                             "Evento de validación de fila en grilla de datos.", "Ingrese un valor válido o pulse Escape para anular eliminar la fila.", Nothing)

                    e.Cancel = True

                    Exit Sub
                End If

                'precios vencidos
                If oConfiguracionLocalEmpresa.ALERTA_POR_PRECIO_VENCIDO Then
                    ' A zero day count from SELECT_DIAS_VIGENCIA skips the alert, because the
                    ' Integer is tested as a Boolean.
                    Dim dias As Integer = oTABLA_LISTAS_PRECIOS.SELECT_DIAS_VIGENCIA(txtCodigo_lista_precios.SelectedValue)

                    If dias Then
                        Dim fecha_precio As Date = oTABLA_ITEMS_VENTA_PRECIOS.SELECT_FECHA_PRECIO(oRow.Cells(dgcCodigo.Name).Value.ToString, txtCodigo_lista_precios.SelectedValue)

                        ' A default (empty) Date skips the warning. Example: a price dated 10 days
                        ' ago with 7 days of validity expired 3 days ago, and the dialog reports 3
                        ' days.
                        If fecha_precio <> Nothing AndAlso fecha_precio.AddDays(dias) < Date.Today Then
                            If (MessageBox.Show("El precio del producto expiró hace " & DateDiff(DateInterval.Day,
                                                                            fecha_precio.AddDays(dias),
                                                                            Date.Today) & " días." & vbCrLf & vbCrLf & "Ignorar y continuar?",
                                                "ATENCION",
                                                MessageBoxButtons.YesNo,
                                                MessageBoxIcon.Question,
                                                MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.No) Then

                                ' Answering No keeps the row in edit. The default button is No, so
                                ' pressing Enter also rejects the row.
                                e.Cancel = True

                                Exit Sub
                            End If
                        End If
                    End If
                End If

                ' The configuration decides which price column the user types. Any value other
                ' than the two handled cases leaves the row as typed, with no recalculation and no
                ' renumbering.
                Select Case CType(oConfiguracionLocalEmpresa.TIPO_PRECIO_VENTA_MANUAL_FACTURA_B, TiposPrecioManualVentaENUM)
                    Case TiposPrecioManualVentaENUM.PRECIO_NETO

                        Dim precio_neto As Decimal = 0

                        If Decimal.TryParse(oRow.Cells(dgcPrecio_neto.Name).Value.ToString, precio_neto) = False Then
                            oMessageBox.MostrarError("Precio incorrecto.",
                                                     "Evento de validación de fila en grilla de datos.", "Ingrese un valor válido o pulse Escape para anular eliminar la fila.", Nothing)

                            e.Cancel = True

                            Exit Sub
                        End If

                        Dim importe_bonificacion_neto_item As Decimal = 0

                        If Decimal.TryParse(oRow.Cells(dgcImporte_bonificacion_neto.Name).Value.ToString, importe_bonificacion_neto_item) = False Then
                            oMessageBox.MostrarError("Importe de bonificación incorrecto.",
                                                     "Evento de validación de fila en grilla de datos.", "Ingrese un valor válido o pulse Escape para anular eliminar la fila.", Nothing)

                            e.Cancel = True

                            Exit Sub
                        End If

                        ' A nonzero percentage overrides any typed amount. Example: quantity 3,
                        ' net price 100, 10% gives 3*100*10/100 = 30. With a zero percentage, the
                        ' amount typed by hand is kept.
                        If porcentaje_bonificacion_item Then
                            importe_bonificacion_neto_item = Redondeo(cantidad * precio_neto * porcentaje_bonificacion_item / 100, 2)
                        Else
                            importe_bonificacion_neto_item = Redondeo(importe_bonificacion_neto_item, 2)
                        End If

                        ' Only rows still carrying 0 get a number from the form-level renglon
                        ' counter, so revalidating an existing row keeps its line number. Example:
                        ' after two lines, renglon is 2 and the next new row gets 3.
                        If CType(oRow.Cells(dgcRenglon.Name).Value, Short) = 0 Then
                            renglon += 1

                            oRow.Cells(dgcRenglon.Name).Value = renglon
                        End If

                        Dim codigo_item As String = oRow.Cells(dgcCodigo.Name).Value.ToString
                        ' Cells are written back as formatted strings, using DECIMALES_CANTIDAD
                        ' and DECIMALES_PRECIO decimals for quantity and price and 2 decimals for
                        ' the discount.
                        oRow.Cells(dgcCantidad.Name).Value = Format(cantidad, mDB.FORMATO_NUMERICO_SIMPLE(DECIMALES_CANTIDAD))
                        oRow.Cells(dgcPrecio_neto.Name).Value = Format(precio_neto, mDB.FORMATO_NUMERICO_SIMPLE(DECIMALES_PRECIO))
                        oRow.Cells(dgcPorcentaje_bonificacion.Name).Value = Format(porcentaje_bonificacion_item, mDB.FORMATO_NUMERICO_SIMPLE(2))
                        oRow.Cells(dgcImporte_bonificacion_neto.Name).Value = Format(importe_bonificacion_neto_item, mDB.FORMATO_NUMERICO_SIMPLE(2))

                    Case TiposPrecioManualVentaENUM.PRECIO_FINAL
                        Dim precio_final As Decimal = 0

                        ' In this branch the final price and the final discount amount are the
                        ' typed inputs, and the net values are derived from them.
                        If Decimal.TryParse(oRow.Cells(dgcPrecio_final.Name).Value.ToString, precio_final) = False Then
                            oMessageBox.MostrarError("Precio incorrecto.",
                                                     "Evento de validación de fila en grilla de datos.", "Ingrese un valor válido o pulse Escape para anular eliminar la fila.", Nothing)

                            e.Cancel = True

                            Exit Sub
                        End If

                        Dim importe_bonificacion_final As Decimal = 0

                        If Decimal.TryParse(oRow.Cells(dgcImporte_bonificacion_final.Name).Value.ToString, importe_bonificacion_final) = False Then
                            oMessageBox.MostrarError("Importe de bonificación incorrecto.",
                                                     "Evento de validación de fila en grilla de datos.", "Ingrese un valor válido o pulse Escape para anular eliminar la fila.", Nothing)

                            e.Cancel = True

                            Exit Sub
                        End If

                        Dim importe_bonificacion_neto_item As Decimal
                        Dim precio_neto As Decimal

                        ' Same line numbering rule as in the net-price branch.
                        If CType(oRow.Cells(dgcRenglon.Name).Value, Short) = 0 Then
                            renglon += 1

                            oRow.Cells(dgcRenglon.Name).Value = renglon
                        End If

                        Dim codigo_item As String = oRow.Cells(dgcCodigo.Name).Value.ToString
                        ' The IVA percentage type depends on both the IVA condition chosen in the
                        ' header and the item. It is used for both the discount conversion and the
                        ' net price below.
                        Dim tipos_porcentaje_iva As TiposPorcentajeIvaENUM = mDB.DeterminarTipoPorcentajeIVADcto567ExeptoInscriptos(txtTipo_condicion_iva.SelectedValue, codigo_item)

                        'determinar el porcentaje de bonificación
                        If porcentaje_bonificacion_item Then
                            ' The percentage applies to the final price minus the item's fixed
                            ' internal tax, ICLYGN and TH amounts. Example: quantity 2, final
                            ' price 121, no fixed taxes, 10% gives 2*121*10/100 = 24.2.
                            importe_bonificacion_final = Redondeo(cantidad * (precio_final - oTABLA_ITEMS_VENTA.SELECT_IMPUESTO_INTERNO_FIJO(codigo_item) - oTABLA_ITEMS_VENTA.SELECT_IMPUESTO_ICLYGN(codigo_item) - oTABLA_ITEMS_VENTA.SELECT_IMPUESTO_TH(codigo_item)) * porcentaje_bonificacion_item / 100, 2)
                        Else
                            importe_bonificacion_final = Redondeo(importe_bonificacion_final, 2)
                        End If

                        ' Converts the final discount to net by dividing by 1 plus the IVA and
                        ' internal-tax percentages. Example: 24.2 with IVA 21% and no internal tax
                        ' gives 24.2/1.21 = 20.
                        importe_bonificacion_neto_item = Redondeo(importe_bonificacion_final / (1 + oTIPOS_PORCENTAJE_IVA.SELECT_PORCENTAJE(tipos_porcentaje_iva) / 100 + oTABLA_ITEMS_VENTA.SELECT_PORCENTAJE_IMPUESTO_INTERNO(codigo_item) / 100), 2)

                        ' CALCULA_PRECIO_NETO gets the typed final price together with every
                        ' percentage and fixed tax of the item, so the net value matches the
                        ' discount conversion above.
                        precio_neto = mDB.CALCULA_PRECIO_NETO(precio_final,
                                                             oTIPOS_PORCENTAJE_IVA.SELECT_PORCENTAJE(tipos_porcentaje_iva),
                                                             oTABLA_ITEMS_VENTA.SELECT_PORCENTAJE_IMPUESTO_INTERNO(codigo_item),
                                                             oTABLA_ITEMS_VENTA.SELECT_IMPUESTO_INTERNO_FIJO(codigo_item),
                                                             oTABLA_ITEMS_VENTA.SELECT_IMPUESTO_ICLYGN(codigo_item),
                                                             oTABLA_ITEMS_VENTA.SELECT_IMPUESTO_TH(codigo_item))

                        ' The derived net price and net discount go into the net-side cells, so
                        ' both branches leave the row holding the same set of net values.
                        oRow.Cells(dgcCantidad.Name).Value = Format(cantidad, mDB.FORMATO_NUMERICO_SIMPLE(DECIMALES_CANTIDAD))
                        oRow.Cells(dgcPrecio_neto.Name).Value = Format(precio_neto, mDB.FORMATO_NUMERICO_SIMPLE(DECIMALES_PRECIO))
                        oRow.Cells(dgcPorcentaje_bonificacion.Name).Value = Format(porcentaje_bonificacion_item, mDB.FORMATO_NUMERICO_SIMPLE(2))
                        oRow.Cells(dgcImporte_bonificacion_neto.Name).Value = Format(importe_bonificacion_neto_item, mDB.FORMATO_NUMERICO_SIMPLE(2))
                End Select
            End If
        End If
    End Sub

    Private Sub dg_RowValidated(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg.RowValidated
        ' Once the items table has any row, the IVA condition is locked, because every row's net
        ' values were derived from it.
        If dsMovimientos_ventas_factura.ITEMS.Rows.Count Then
            txtTipo_condicion_iva.Enabled = False
        End If

        ' Totals are recomputed after every validated row, whether or not it changed.
        TOTALIZA()
    End Sub

    Private Sub dg_CancelRowEdit(sender As Object, e As System.Windows.Forms.QuestionEventArgs) Handles dg.CancelRowEdit 'ELIMINA FILA DE LA GRILLA
        ' Answers the grid's CancelRowEdit question with True on every cancelled row edit.
        e.Response = True
    End Sub

    Private Sub dg_DataError(sender As Object, e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles dg.DataError
        ' Handling DataError at all stops the grid's default error dialog. Cancel is set for every
        ' conversion or commit error.
        e.Cancel = True
    End Sub

    Private Sub dg_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles dg.CellEndEdit
        ' Re-enables ToolStrip1 each time a cell edit ends.
        ToolStrip1.Enabled = True
    End Sub

    Private Sub dg_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles dg.CellValueChanged
        ' A negative index is the header row, so only data cells are touched.
        If e.RowIndex > -1 Then
            'corregir el separador decimal invertido del ingresado desde el textbox
            If dg.Columns(e.ColumnIndex).Name = dgcCantidad.Name Or
                    dg.Columns(e.ColumnIndex).Name = dgcPrecio_neto.Name Or
                    dg.Columns(e.ColumnIndex).Name = dgcPrecio_final.Name Or
                    dg.Columns(e.ColumnIndex).Name = dgcImporte_total_neto.Name Or
                    dg.Columns(e.ColumnIndex).Name = dgcImporte_total_final.Name Or
                    dg.Columns(e.ColumnIndex).Name = dgcPorcentaje_bonificacion.Name Or
                    dg.Columns(e.ColumnIndex).Name = dgcImporte_bonificacion_neto.Name Or
                    dg.Columns(e.ColumnIndex).Name = dgcImporte_bonificacion_final.Name Then

                ' Applies only to numeric columns. It replaces each '.' with the current culture's
                ' decimal separator. For example, with a comma separator "12.5" becomes "12,5",
                ' which the Decimal.TryParse calls in RowValidating then read as twelve and a
                ' half.
                Dim valor As String = dg.Rows(e.RowIndex).Cells(e.ColumnIndex).Value.ToString

                dg.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = Replace(valor, ".",
                                                                         Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator)
            End If
        End If
    End Sub

#End Region

#Region "Grabar"
    ''' <summary>
    ''' The number taken from the invoice counter, the header and the point-of-sale last record
    ''' commit together in one transaction. The purchase vouchers are updated after that commit.
    ''' </summary>
    Private Sub GRABAR_FACTURA_1001()
        ' Integer.MinValue and, below, Short.MinValue are the values passed to INSERT when there
        ' is no registered client or no province selected.
        Dim numero_cliente As Integer

        If opCliente_registrado.Checked = True Then
            ' Integer.Parse throws if the client number box does not hold a whole number.
            numero_cliente = Integer.Parse(txtNumero_cliente.Text)
        Else
            numero_cliente = Integer.MinValue
        End If

        ' With no document qualifier, any typed document number is dropped before it reaches the
        ' header.
        If CType(txtTipo_documento.SelectedValue, TiposDocumentoENUM) = TiposDocumentoENUM.SIN_CALIFICADOR Then
            txtNumero_documento.Text = ""
        End If

        Dim codigo_provincia As Short

        If Not (txtCodigo_provincia.SelectedValue Is DBNull.Value) Then
            codigo_provincia = txtCodigo_provincia.SelectedValue
        Else
            codigo_provincia = Short.MinValue
        End If

        Dim condicion_venta As TiposCondicionVentaENUM

        ' Any unpaid remainder forces current account. Example: total 1000 with 600 paid in cash
        ' leaves 400, so CUENTA_CORRIENTE is used. With exactly 1000 paid, the condition chosen in
        ' the combo is used.
        If Decimal.Parse(txtImporte_total.Text) - SUMA_IMPORTE_CONTADO <> 0 Then
            condicion_venta = TiposCondicionVentaENUM.CUENTA_CORRIENTE
        Else
            condicion_venta = CType(txtTipo_condicion_venta.SelectedValue, TiposCondicionVentaENUM)
        End If

        'grabar encabezado
        Using cn As New SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            ' The header insert and the point-of-sale update below all use the transaction ta on
            ' this one connection. The discount percentage sent to INSERT is the typed discount
            ' minus PORCENTAJE_RECARGO_CTACTE; for example, 10 and 3 store 7.
            cn.Open()

            ' If INSERT or UPDATE_ULTIMO_REGISTRO throws before Commit, disposing the connection
            ' rolls back the uncommitted transaction, the counter's advance with it.
            Dim ta As SqlClient.SqlTransaction = cn.BeginTransaction

            ' The new number is the counter advanced by one inside this transaction, which holds the
            ' point of sale's row until the commit: an overlapping save waits and takes the next one.
            NUMERO2 = oTABLA_PUNTOS_VENTA.AVANZA_CONTADOR_FACTURAS(ta, PARAMETRO_PUNTO_VENTA, CInt(PARAMETRO_TIPO_COMPROBANTE))

            'insertar encabezado de factura de venta
            REGISTRO_VENTAS_FACTURAS_GRABADO = oVENTAS_FACTURAS.INSERT(ta,
                                                           TiposRegimenFacturacionENUM.GENERAL,
                                                           PARAMETRO_TIPO_FORMA_EMISION,
                                                           Date.Today,
                                                           CType(PARAMETRO_TIPO_COMPROBANTE, Short),
                                                           oTIPOS_COMPROBANTE.SELECT_LETRA(PARAMETRO_TIPO_COMPROBANTE),
                                                           PARAMETRO_PUNTO_VENTA,
                                                           NUMERO2,
                                                           NUMERO2,
                                                           numero_cliente,
                                                           txtTipo_condicion_iva.SelectedValue,
                                                           txtTipo_documento.SelectedValue,
                                                           txtNumero_documento.Text,
                                                           txtNombre.Text,
                                                           txtCalle.Text,
                                                           txtNumero_casa.Text,
                                                           txtPiso.Text,
                                                           txtDpto.Text,
                                                           txtLocalidad.Text,
                                                           txtCP.Text,
                                                           codigo_provincia,
                                                           "",
                                                           condicion_venta,
                                                           TiposConceptoFacturaVentaENUM.ITEMS_VARIOS, 'parametro "conceptos a facturar"
                                                           Date.MinValue,
                                                           Date.MinValue,
                                                           Date.MinValue,
                                                           Decimal.Parse(txtPorcentaje_descuento.Text) - PORCENTAJE_RECARGO_CTACTE,
                                                           Redondeo(SUMA_IMPORTE_DESCUENTO, 2),
                                                           Redondeo(SUMA_IMPORTE_GRAVADO, 2),
                                                           Redondeo(SUMA_IMPORTE_EXENTO, 2),
                                                           Redondeo(SUMA_IMPORTE_NO_GRAVADO, 2),
                                                           Redondeo(SUMA_IMPORTE_IVA, 2),
                                                           Redondeo(SUMA_IMPORTE_IMPUESTOS_INTERNOS, 2),
                                                           Redondeo(SUMA_IMPORTE_IMPUESTO_ICLYGN, 2),
                                                           Redondeo(SUMA_IMPORTE_IMPUESTO_TH, 2),
                                                           Redondeo(SUMA_IMPORTE_PERCEPCION_IVA_NO_CATEGORIZADO, 2),
                                                           0,
                                                           Redondeo(SUMA_IMPORTE_PERCEPCION_IIBB, 2),
                                                           Redondeo(SUMA_IMPORTE_PERCEPCION_MUNICIPAL, 2),
                                                           Redondeo(SUMA_IMPORTE_TASA_FORESTAL, 2),
                                                           Redondeo(SUMA_IMPORTE_OTROS_TRIBUTOS, 2),
                                                           Redondeo(SUMA_IMPORTE_TOTAL, 2),
                                                           SUMA_IMPORTE_CONTADO,
                                                           REDONDEO_CONTABLE,
                                                           REDONDEO_FISCAL,
                                                           txtDescripcion.Text,
                                                           PARAMETRO_NUMERO_VENDEDOR,
                                                           PARAMETRO_TIPO_CONTROL_ENTREGA,
                                                           PARAMETRO_NUMERO_ALMACEN,
                                                           NUMERO_CAEI,
                                                           FECHA_VENCE_CAEI,
                                                           IMPORTE_PAGADO,
                                                           IMPORTE_OTROS_CREDITOS,
                                                           PARAMETRO_NUMERO_CAJA,
                                                           oTABLA_CAJAS.SELECT_NUMERO_CIERRE(PARAMETRO_NUMERO_CAJA),
                                                           PARAMETRO_NUMERO_LOCAL_NC,
                                                           PARAMETRO_REGISTRO_FACTURA_NC,
                                                           PARAMETRO_REGISTRO_PRESUPUESTO,
                                                           1,
                                                           1,
                                                           Integer.MinValue,
                                                           PARAMETRO_NUMERO_UNIDAD_NEGOCIO,
                                                           PARAMETRO_NUMERO_ESTABLECIMIENTO,
                                                           Byte.Parse(txtTipo_moneda.Text),
                                                           Decimal.Parse(txtCotizacion_moneda.Text),
                                                           0,
                                                           False,
                                                           dsVENTAS_FACTURAS,
                                                           Nothing,
                                                           dsASIENTOS_TESORERIA,
                                                           RetencionIVA, 'parametro retencion de iva
                                                           Nothing,
                                                           System.Windows.Forms.Application.ProductVersion)

            ' Stores the record returned by INSERT as the point of sale's last record, inside the
            ' same transaction, so it commits together with the header.
            oTABLA_PUNTOS_VENTA.UPDATE_ULTIMO_REGISTRO(ta,
                                                  PARAMETRO_PUNTO_VENTA,
                                                           REGISTRO_VENTAS_FACTURAS_GRABADO)

            ' After the commit, NUMERO2 and REGISTRO_VENTAS_FACTURAS_GRABADO hold the saved number
            ' and record, which the click handler uses for printing and display.
            ta.Commit()
        End Using

        ' The voucher update is skipped when the treasury dataset holds no
        ' ASIENTOS_TESORERIA_VALES_COMPRA rows.
        If dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_VALES_COMPRA.Count > 0 Then
            ActualizarImporteUsadoValesCompra()
        End If
    End Sub
#End Region

#Region "Eventos"
    Private Sub cmdGrabarTipo1001_Click(sender As System.Object, e As System.EventArgs) Handles cmdGrabarTipo1001.Click
        ' Nothing is saved, printed or shown unless VALIDA_DATOS returns True.
        If VALIDA_DATOS() Then
            ' The save takes the new number, used as both the from and the to number of the header.
            FECHA = Date.Today

            'grabar encabezado
            GRABAR_FACTURA_1001()

            ' Print failures are caught and only reported, so a committed invoice still gets its
            ' number shown and the form still closes as completed.
            Try
                ' The configured format picks the print routine. Each routine receives the local
                ' number and the saved record, and the printer-object routines also receive the
                ' default printer's name.
                Select Case CType(oConfiguracionLocalEmpresa.FORMATO_IMPRESION_FACTURA_X, TiposFormatoImpresionFacturasX)
                    Case TiposFormatoImpresionFacturasX.CRYSTAL_VERTICAL_A4
                        oMovimientos_ventas_facturas_imprimir_crystal_facturaX.ImprimirA4NormalCrystal(mDB.P_NUMERO_LOCAL, REGISTRO_VENTAS_FACTURAS_GRABADO)
                    Case TiposFormatoImpresionFacturasX.CRYSTAL_VERTICAL_A4_HORIZONTAL
                        oMovimientos_ventas_facturas_imprimir_crystal_facturaX.ImprimirA4SinMembreteCrystal(mDB.P_NUMERO_LOCAL, REGISTRO_VENTAS_FACTURAS_GRABADO)
                    Case TiposFormatoImpresionFacturasX.INTERMEC_PRINTER_OBJECT_ECO_VERTICAL_A4_TIQU_COMPLETO
                        oMovimientos_ventas_facturas_imprimir_facturaX_printer_object_A4.ImprimirA4EcoVerticalPrinterObject(mDB.P_NUMERO_LOCAL, REGISTRO_VENTAS_FACTURAS_GRABADO, oMovimientosVentasFacturacion.ObtenerDefaultPrinterName())
                    Case TiposFormatoImpresionFacturasX.INTERMEC_PRINTER_OBJECT_TIQUE_32_COLUMNAS
                        oMovimientos_ventas_facturas_imprimir_printer_rollo_facturaX.ImprimirTiqueRolloConEncabezadoRolloAncho(mDB.P_NUMERO_LOCAL, REGISTRO_VENTAS_FACTURAS_GRABADO, oMovimientosVentasFacturacion.ObtenerDefaultPrinterName())
                    Case TiposFormatoImpresionFacturasX.INTERMEC_PRINTER_OBJECT_TIQUE_32_COLUMNAS_SIN_MEMBRETE_COMERCIAL
                        oMovimientos_ventas_facturas_imprimir_printer_rollo_facturaX.ImprimirTiqueRolloAnchoSinMebrete(mDB.P_NUMERO_LOCAL, REGISTRO_VENTAS_FACTURAS_GRABADO, oMovimientosVentasFacturacion.ObtenerDefaultPrinterName())
                    Case Else
                        'No hay impresión de comprobante X para este caso
                End Select
            Catch ex As Exception
                oMessageBox.MostrarExepcion("No fue posible imprimir el comprobante X.",
                                            "MOVIMIENTOS > VENTAS > Grabar",
                                            ex,
                                            "Imprima el tique desde Facturación una vez resueldo el problema en windows.")
            End Try

            ' Shows the number zero-padded. Example: point of sale 3 and number 125 are displayed
            ' as "00003" and "00000125".
            With frmMovimientos_ventas_facturas_mostrar_numero_factura_generado
                .Text = "COMPROBANTE GENERADO"
                .txtTipo.Text = "COMPROBANTE DE VENTA"
                .txtNumero_punto_venta.Text = Format(PARAMETRO_PUNTO_VENTA, "00000")
                .txtNumero_comprobante.Text = Format(NUMERO2, "00000000")

                ' The dialog is modal and disposed right after it closes.
                .ShowDialog()
                .Dispose()
            End With

            ' CANCELADO = False marks the entry as completed. Hiding rather than closing keeps the
            ' form instance and its fields available to whoever opened it.
            CANCELADO = False

            Me.Hide()
        End If
    End Sub

    Private Sub PadrónDeClientesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PadrónDeClientesToolStripMenuItem.Click
        ' A result of 0 counts as no selection, because the Integer is tested as a Boolean, and
        ' leaves the form unchanged.
        Dim numero_cliente As Integer = oBuscar_cliente.Buscar

        If numero_cliente Then
            opCliente_registrado.Checked = True
            txtNumero_cliente.Text = numero_cliente.ToString
            ' Calls the client number box's LostFocus handler directly, so the selected client is
            ' loaded the same way as when the user leaves that box.
            txtNumero_cliente_LostFocus(sender, e)

            ' Focus goes to the scanner box when it is visible, otherwise to the grid.
            If txtEscaner.Visible = False Then
                dg.Focus()
            Else
                txtEscaner.Focus()
            End If
        End If

    End Sub

    Private Sub AgregarClienteToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AgregarClienteToolStripMenuItem.Click
        Dim f As frmArchivos_clientes_grabar = frmArchivos_clientes_grabar
        f.ShowDialog()

        ' The new client's number is taken from the dialog's own number box, and the dialog is
        ' disposed whether or not it was cancelled.
        If Not f.CANCELADO Then
            opCliente_registrado.Checked = True
            txtNumero_cliente.Text = f.txtNumero.Text
            txtNumero_cliente_LostFocus(sender, e)

            dg.Focus()
        End If

        f.Dispose()
        f = Nothing

    End Sub

    Private Sub AsociarComprobantesToolStripButton1_Click(sender As Object, e As System.EventArgs) Handles AsociarComprobantesToolStripButton1.Click
        Dim f As frmMovimientos_ventas_facturas_dialogo_comprobantes_asociados1 = frmMovimientos_ventas_facturas_dialogo_comprobantes_asociados1

        ' The dialog edits a copy, so the form's table changes only when the dialog is accepted.
        f.VENTAS_FACTURAS_COMPROBANTES_ASOCIADOS = dsVENTAS_FACTURAS.VENTAS_FACTURAS_COMPROBANTES_ASOCIADOS.Copy

        f.ShowDialog()

        If f.cancelado = False Then
            ' On acceptance, the table is cleared and each edited row is imported, replacing the
            ' whole set rather than merging it.
            dsVENTAS_FACTURAS.VENTAS_FACTURAS_COMPROBANTES_ASOCIADOS.Clear()

            For Each Item As DataSetVENTAS_FACTURAS.VENTAS_FACTURAS_COMPROBANTES_ASOCIADOSRow In f.VENTAS_FACTURAS_COMPROBANTES_ASOCIADOS
                dsVENTAS_FACTURAS.VENTAS_FACTURAS_COMPROBANTES_ASOCIADOS.ImportRow(Item)
            Next
        End If

        f.Dispose()
        f = Nothing

        ' The button caption shows the current count. Example: two associated vouchers give
        ' "Asociar comprobantes (2)".
        If dsVENTAS_FACTURAS.VENTAS_FACTURAS_COMPROBANTES_ASOCIADOS.Rows.Count Then
            AsociarComprobantesToolStripButton1.Text = "Asociar comprobantes (" & dsVENTAS_FACTURAS.VENTAS_FACTURAS_COMPROBANTES_ASOCIADOS.Rows.Count.ToString.Trim & ")"
        Else
            AsociarComprobantesToolStripButton1.Text = "Asociar comprobantes ..."
        End If

    End Sub
#End Region

End Class

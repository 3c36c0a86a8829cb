' Saves a sales order from this form and keeps its item grid consistent while rows are typed or
' scanned. cmdGrabar_Click picks the order date and number, then inserts or updates the order in
' one SQL Server transaction. It passes the SUMA_ totals, dsVENTAS_PEDIDOS and the grid-derived
' form fields set elsewhere in the class. The grid handlers fill a row when a code is entered and
' convert between net price, final price and total amount. RowValidating then checks and rounds
' each finished row, and RowValidated recomputes the totals. The scanner box sends keyboard
' shortcuts to the same save, search and cancel paths the toolbar uses.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT
Imports Fenix_Mensajes_Pantalla

Partial Public Class frmMovimientos_ventas_pedidos_grabar
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs from the save button and also from F10 in the scanner box, which passes its
    ''' KeyEventArgs as the EventArgs. Nothing is written unless ValidaDatos returns True, and the
    ''' form is only hidden after the database work succeeds.
    ''' </summary>
    Private Sub cmdGrabar_Click(sender As System.Object, e As System.EventArgs) Handles cmdGrabar.Click

        If ValidaDatos() Then

            ' When the number panel is hidden, the order takes today's date and the next number of
            ' the configured point of sale. For example, a counter of 41 gives NUMERO2 = 42. When
            ' the panel is visible, the user's date and numbers are parsed as typed.
            If Not PanelNumero.Visible Then
                'Asigno los datos auutomaticos
                FECHA = Date.Today
                NUMERO1 = PARAMETRO_PUNTO_VENTA
                ' The counter is only read here. It is advanced by UPDATE_NUMERO_PEDIDO inside the
                ' same transaction as the insert, so a failed save leaves the counter unchanged.
                NUMERO2 = oTABLA_PUNTOS_VENTA.SELECT_CONTADOR_PEDIDOS_VENTA(PARAMETRO_PUNTO_VENTA) + 1
            Else
                'Asigno los datos del cuadro
                FECHA = Date.Parse(txtFecha.Text)
                ' These parses throw on non-numeric text, so any check that the text is numeric
                ' has to happen in ValidaDatos before this point.
                NUMERO1 = Integer.Parse(txtNumero1.Text)
                NUMERO2 = Integer.Parse(txtNumero2.Text)
            End If

            'Determinar el codigo de provincia
            Dim CODIGO_PROVINCIA As Int16
            ' The selected province value is converted directly to Int16. A combo with no
            ' selection would fail here rather than store an empty province.
            CODIGO_PROVINCIA = CType(txtCodigo_provincia.SelectedValue, Int16)

            'Determinar el numero de cliente
            Dim NUMERO_CLIENTE As Integer
            ' Only a registered customer's number is read from the text box. Otherwise
            ' Int32.MinValue is passed to INSERT or UPDATE as the customer number.
            If opCliente_registrado.Checked Then
                NUMERO_CLIENTE = Integer.Parse(txtNumero_cliente.Text)
            Else
                ' Int32.MinValue cannot come from the registered-customer branch in normal use, so
                ' it marks the order as having no registered customer.
                NUMERO_CLIENTE = System.Int32.MinValue
            End If


            'determina el nro de documento
            If CType(txtTipo_documento.SelectedValue, Int16) = Fenix_Datos_GT.mTiposGeneral.TiposTipoDocumentoClientesENUM.SIN_IDENTIFICAR Then
            ' For the unidentified document type, the document number is cleared both on screen
            ' and in the value saved below, whatever the user typed.
            txtNumero_documento.Text = ""
            End If

            ' Captured before the insert, because INSERT overwrites PARAMETRO_REGISTRO with the
            ' new record number. After that, the variable could no longer tell a new order from an
            ' edit. The value later chooses between the number dialog and the plain confirmation.
            Dim ES_NUEVO As Boolean = (PARAMETRO_REGISTRO = 0)

            ' A fresh connection is opened for each save. Every write below goes through
            ' oTransaccion, so the order and the point-of-sale counter are committed together or
            ' not at all.
            Using oConexion As New SqlClient.SqlConnection(oDBCentral.CADENA_CONEXION_SQLSERVER_CENTRAL)
                oConexion.Open()
                Dim oTransaccion As SqlClient.SqlTransaction
                oTransaccion = oConexion.BeginTransaction()

                Try
                ' A record number of 0 means the form was opened for a new order. Any other value
                ' is the record being edited.
                If PARAMETRO_REGISTRO = 0 Then

                    ' INSERT returns the new record number, which is kept in PARAMETRO_REGISTRO.
                    ' The due date text is parsed twice and sent in two argument positions. The
                    ' currency type is converted from the text box's Text, not from a
                    ' SelectedValue.
                    PARAMETRO_REGISTRO = oVENTAS_PEDIDOS.INSERT(oTransaccion,
                                                                        FECHA, 'fecha
                                                                        NUMERO1, 'numero 1
                                                                        NUMERO2, 'numero 2
                                                                        NUMERO_CLIENTE, 'numero_cliente
                                                                        CType(txtTipo_condicion_iva.SelectedValue, Byte), 'condicion de IVA
                                                                        CType(txtTipo_documento.SelectedValue, Int16),
                                                                        txtNumero_documento.Text, 'numero documento
                                                                        txtNombre.Text, 'nombre
                                                                        txtCalle.Text, 'calle
                                                                        txtNumero_casa.Text, 'numero calle
                                                                        txtPiso.Text, 'piso
                                                                        txtDpto.Text, 'dpto
                                                                        txtLocalidad.Text, ' localidad
                                                                        txtCP.Text, ' cp
                                                                        CODIGO_PROVINCIA, 'provincia
                                                                        "", '"' DEVOLUCION
                                                                        CType(txtCondicion_venta.SelectedValue, Byte), 'condicion de venta
                                                                        CType(txtCodigo_lista_precios.SelectedValue, Integer), 'lista de precios
                                                                        Date.Parse(txtFecha_vencimiento.Text), 'fecha de vencimiento
                                                                        Decimal.Parse(txtPorcentaje_descuento.Text), 'porcentaje de descuento
                                                                        Decimal.Parse(txtImporte_descuento.Text), 'importe de descuento
                                                                        SUMA_IMPORTE_GRAVADO,
                                                                        SUMA_IMPORTE_EXENTO,
                                                                        SUMA_IMPORTE_NO_GRAVADO,
                                                                        SUMA_IMPORTE_IVA,
                                                                        SUMA_IMPORTE_IMPUESTOS_INTERNOS,
                                                                        SUMA_IMPORTE_IMPUESTO_ICLYGN,
                                                                        SUMA_IMPORTE_IMPUESTO_TH,
                                                                        SUMA_IMPORTE_PERCEPCION_IVA,
                                                                        SUMA_IMPORTE_PERCEPCION_IIBB,
                                                                        SUMA_IMPORTE_PERCEPCION_MUNICIPAL,
                                                                        SUMA_IMPORTE_TOTAL,
                                                                        CType(txtTipo_moneda.Text, Byte),
                                                                        Decimal.Parse(txtCotizacion_moneda.Text),
                                                                        txtDescripcion.Text, 'descripcion
                                                                        PARAMETRO_NUMERO_VENDEDOR,
                                                                        Date.Parse(txtFecha_vencimiento.Text),
                                                                        NUMERO_DISPOSITIVO,
                                                                        NUMERO_PREVENTA,
                                                                        NUMERO_LOCAL_REPARTO,
                                                                        False,
                                                                        dsVENTAS_PEDIDOS,
                                                                        Nothing)

                    ' Stores NUMERO1 and NUMERO2 as the point of sale's last order number, which
                    ' is what the next automatic number is built from. This runs for new orders
                    ' whether the number was automatic or typed in the panel.
                    oTABLA_PUNTOS_VENTA.UPDATE_NUMERO_PEDIDO(oTransaccion, NUMERO1, NUMERO2)
                Else
                    ' An edit also identifies the record by PARAMETRO_NUMERO_LOCAL, and it leaves
                    ' the point-of-sale counter alone. That way, changing an existing order never
                    ' uses up an order number.
                    oVENTAS_PEDIDOS.UPDATE(oTransaccion,
                                                PARAMETRO_NUMERO_LOCAL, 'punto de venta
                                                PARAMETRO_REGISTRO, 'numero de registro
                                                FECHA, 'fecha
                                                NUMERO1, 'numero 1
                                                NUMERO2, 'numero 2
                                                NUMERO_CLIENTE, 'numero_cliente
                                                CType(txtTipo_condicion_iva.SelectedValue, Byte), 'condicion de IVA
                                                CType(txtTipo_documento.SelectedValue, Int16),
                                                txtNumero_documento.Text, 'numero documento
                                                txtNombre.Text, 'nombre
                                                txtCalle.Text, 'calle
                                                txtNumero_casa.Text, 'numero calle
                                                txtPiso.Text, 'piso
                                                txtDpto.Text, 'dpto
                                                txtLocalidad.Text, ' localidad
                                                txtCP.Text, ' cp
                                                CODIGO_PROVINCIA, 'provincia
                                                "", 'devolucion
                                                CType(txtCondicion_venta.SelectedValue, Byte), 'condicion de venta
                                                CType(txtCodigo_lista_precios.SelectedValue, Integer), 'lista de precios
                                                Date.Parse(txtFecha_vencimiento.Text), 'fecha de vencimiento
                                                Decimal.Parse(txtPorcentaje_descuento.Text), 'porcentaje de descuento
                                                Decimal.Parse(txtImporte_descuento.Text), 'importe de descuento
                                                SUMA_IMPORTE_GRAVADO,
                                                SUMA_IMPORTE_EXENTO,
                                                SUMA_IMPORTE_NO_GRAVADO,
                                                SUMA_IMPORTE_IVA,
                                                SUMA_IMPORTE_IMPUESTOS_INTERNOS,
                                                SUMA_IMPORTE_IMPUESTO_ICLYGN,
                                                SUMA_IMPORTE_IMPUESTO_TH,
                                                SUMA_IMPORTE_PERCEPCION_IVA,
                                                SUMA_IMPORTE_PERCEPCION_IIBB,
                                                SUMA_IMPORTE_PERCEPCION_MUNICIPAL,
                                                SUMA_IMPORTE_TOTAL,
                                                CType(txtTipo_moneda.Text, Byte),
                                                Decimal.Parse(txtCotizacion_moneda.Text),
                                                txtDescripcion.Text, 'descripcion
                                                PARAMETRO_NUMERO_VENDEDOR,
                                                Date.Parse(txtFecha_vencimiento.Text),
                                                NUMERO_DISPOSITIVO,
                                                NUMERO_PREVENTA,
                                                NUMERO_LOCAL_REPARTO,
                                                False,
                                                dsVENTAS_PEDIDOS)
                End If


                ' If any call above throws, Commit is skipped, a new order's record number goes
                ' back to 0, the exception reaches the caller, and disposing the connection rolls
                ' back the open transaction.
                oTransaccion.Commit()
                Catch
                    If ES_NUEVO Then PARAMETRO_REGISTRO = 0
                    Throw
                End Try


            End Using


            ' New orders show the generated number in a separate dialog, with the point of sale
            ' padded to five digits and the order number to eight. For example, point of sale 3
            ' and number 42 are shown as 00003 and 00000042.
            If ES_NUEVO Then

                ' The default instance from My.Forms is used. Disposing it after ShowDialog means
                ' the next access of My.Forms creates a new instance rather than reusing a
                ' disposed one.
                With My.Forms.frmMovimientos_ventas_facturas_mostrar_numero_factura_generado
                    .Text = "PEDIDOS"
                    .txtTipo.Text = "PEDIDOS"
                    .txtNumero_punto_venta.Text = Format(NUMERO1, "00000")
                    .txtNumero_comprobante.Text = Format(NUMERO2, "00000000")
                    .ShowDialog()
                    .Dispose()
                End With
            Else

                MessageBox.Show("El registro ha sido grabado.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)

            End If

            ' CANCELADO is set only on this successful path. A failed save throws before reaching
            ' it, and so does a rejected ValidaDatos.
            CANCELADO = False

            ' Hide keeps the instance alive, so the form's fields, such as CANCELADO and
            ' PARAMETRO_REGISTRO, remain readable after the form closes from view.
            Me.Hide()


        End If

    End Sub

#Region "GRILLA"

    ''' <summary>
    ''' Blocks editing any cell until a price list is chosen, because the code lookup in
    ''' CellValidating reads prices from that list. While a cell is being edited, the toolbar is
    ''' disabled; CellEndEdit turns it back on.
    ''' </summary>
    Private Sub dg_CellBeginEdit(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles dg.CellBeginEdit

        'pregunto si se eligio la lista de precios, si no hay lista de precios no dejo cargar items porque me va a fallar en el metodo SELECT_PRECIO
        If txtCodigo_lista_precios.SelectedValue Is Nothing Then

            MessageBox.Show("Debe indicar la lista de precios.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ' Cancelling here means the edit never starts. The toolbar was not disabled in this
            ' case, so it stays usable.
            e.Cancel = True

        Else

            'deshabilito los controles de la grilla
            ToolStrip1.Enabled = False

        End If

    End Sub

    ''' <summary>
    ''' Reacts only to cells that are in edit mode, so values set by code are not recomputed here.
    ''' The typed value is read from FormattedValue, because the cell's Value has not been committed
    ''' yet. Each branch updates the related cells of the same row.
    ''' </summary>
    Private Sub dg_CellValidating(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles dg.CellValidating

        Dim dgr As DataGridViewRow = dg.Rows(e.RowIndex)

        If dgr.Cells(e.ColumnIndex).IsInEditMode Then

            Select Case e.ColumnIndex
                ' A new code fills the whole row from the items table. A code that is empty or
                ' unknown leaves the row untouched, and RowValidating reports it.
                Case dgcCodigo.Index

                    If e.FormattedValue.ToString <> "" Then

                        Dim CODIGO As String = e.FormattedValue.ToString

                        If oTABLA_ITEMS_VENTA.EXISTE(CODIGO) Then

                            Dim DESCRIPCION As String = oTABLA_ITEMS_VENTA.SELECT_DESCRIPCION(CODIGO, Nothing)

                            'OBTENGO EL TIPO DE PORCENTAJE DE IVA
                            Dim oTIPO_PORCENTAJE_IVA As mTiposGeneral.TiposPorcentajeIvaENUM
                            ' The row's IVA type depends on the customer's IVA condition and on
                            ' the item. Registered taxpayers use a separate lookup that also takes
                            ' TIPO_BENEFICIO_INSCRIPTOS_DCTO_567_2019. This dependency is why the
                            ' condition combo is locked once items exist.
                            If CType(txtTipo_condicion_iva.SelectedValue, Byte) <> Fenix_Datos_GT.mTiposGeneral.TiposCondicionIVAClientesENUM.RESPONSABLE_INSCRIPTO Then
                                'obtengo el porcentaje de IVA
                                oTIPO_PORCENTAJE_IVA = mDB.DeterminarTipoPorcentajeIVADcto567ExeptoInscriptos(CType(txtTipo_condicion_iva.SelectedValue, Byte), CODIGO)

                            Else
                                'obtengo el porcentaje de IVA
                                oTIPO_PORCENTAJE_IVA = mDB.DeterminarTipoPorcentajeIVADcto567Inscriptos(CType(txtTipo_condicion_iva.SelectedValue, Byte), TIPO_BENEFICIO_INSCRIPTOS_DCTO_567_2019, CODIGO)
                            End If

                            'OBTENGO EL PORCENTAJE DE IVA
                            Dim PORCENTAJE_IVA As Decimal = oTIPOS_PORCENTAJE_IVA.SELECT_PORCENTAJE(oTIPO_PORCENTAJE_IVA)

                            ' The net price comes from the selected price list. The final price is
                            ' then built from it and the item's internal, ICLYGN and TH taxes,
                            ' using the same call as the price branches and RowValidating.
                            Dim PRECIO_NETO As Decimal = oTABLA_ITEMS_VENTA_PRECIOS.SELECT_PRECIO(CODIGO, CType(txtCodigo_lista_precios.SelectedValue, Integer))

                            Dim PRECIO_FINAL As Decimal = mDB.CALCULA_PRECIO_FINAL(PRECIO_NETO,
                                                                                    PORCENTAJE_IVA,
                                                                                    oTABLA_ITEMS_VENTA.SELECT_PORCENTAJE_IMPUESTO_INTERNO(CODIGO),
                                                                                    oTABLA_ITEMS_VENTA.SELECT_IMPUESTO_INTERNO_FIJO(CODIGO),
                                                                                    oTABLA_ITEMS_VENTA.SELECT_IMPUESTO_ICLYGN(CODIGO),
                                                                                    oTABLA_ITEMS_VENTA.SELECT_IMPUESTO_TH(CODIGO))

                            ' All the row's tax data is copied into hidden or read-only cells, so
                            ' later recalculations can read the IVA percentage from the row
                            ' instead of looking it up again.
                            dgr.Cells(dgcDescripcion.Index).Value = DESCRIPCION
                            dgr.Cells(dgcTipo_unidad_medida.Index).Value = oTABLA_ITEMS_VENTA.SELECT_TIPO_UNIDAD_MEDIDA(CODIGO)
                            dgr.Cells(dgcUnidad_medida.Index).Value = oTABLA_ITEMS_VENTA.SELECT_UNIDAD_MEDIDA(CODIGO, Nothing)
                            dgr.Cells(dgcTipo_porcentaje_iva.Index).Value = oTIPO_PORCENTAJE_IVA
                            dgr.Cells(dgcPorcentaje_iva.Index).Value = PORCENTAJE_IVA
                            dgr.Cells(dgcPorcentaje_impuesto_interno.Index).Value = oTABLA_ITEMS_VENTA.SELECT_PORCENTAJE_IMPUESTO_INTERNO(CODIGO)
                            dgr.Cells(dgcImpuesto_interno_fijo.Index).Value = oTABLA_ITEMS_VENTA.SELECT_IMPUESTO_INTERNO_FIJO(CODIGO)
                            dgr.Cells(dgcImpuesto_iclygn.Index).Value = oTABLA_ITEMS_VENTA.SELECT_IMPUESTO_ICLYGN(CODIGO)
                            dgr.Cells(dgcImpuesto_th.Index).Value = oTABLA_ITEMS_VENTA.SELECT_IMPUESTO_TH(CODIGO)
                            ' A freshly entered code starts with quantity 1 and both discounts at
                            ' 0. Prices are written as formatted strings with the configured
                            ' decimal places.
                            dgr.Cells(dgcCantidad.Index).Value = Format(1, mDB.FORMATO_NUMERICO_SIMPLE(mVariablesGlobales.DECIMALES_CANTIDAD))
                            dgr.Cells(dgcPrecio_neto.Index).Value = Format(PRECIO_NETO, mDB.FORMATO_NUMERICO_SIMPLE(mVariablesGlobales.DECIMALES_PRECIO))

                            dgr.Cells(dgcPrecio_final.Index).Value = Format(PRECIO_FINAL, mDB.FORMATO_NUMERICO_SIMPLE(mVariablesGlobales.DECIMALES_PRECIO))
                            dgr.Cells(dgcPorcentaje_bonificacion.Index).Value = Format(0, mDB.FORMATO_NUMERICO_SIMPLE(2))
                            dgr.Cells(dgcImporte_bonificacion.Index).Value = Format(0, mDB.FORMATO_NUMERICO_SIMPLE(2))

                        End If

                    End If

                ' Editing the net price recomputes only the final price. The net cell itself is
                ' committed by the grid after validation. A dot in the typed value is first
                ' replaced by the culture's decimal separator, so in a comma culture "12.5" parses
                ' as 12,5.
                Case dgcPrecio_neto.Index

                    ' Requires a row that already holds a known code, because the IVA percentage
                    ' and the taxes come from that item. Text that does not parse is ignored here
                    ' and is caught again in RowValidating.
                    If dgr.Cells(dgcCodigo.Index).Value.ToString <> "" AndAlso oTABLA_ITEMS_VENTA.EXISTE(dgr.Cells(dgcCodigo.Index).Value.ToString) Then

                        Dim PRECIO_NETO As Decimal

                        If Decimal.TryParse(Replace(e.FormattedValue.ToString, ".", System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator), PRECIO_NETO) Then

                            Dim CODIGO As String = dgr.Cells(dgcCodigo.Index).Value.ToString
                            ' The IVA percentage is read from the cell that the code lookup
                            ' filled, not from the items table.
                            Dim PORCENTAJE_IVA As Decimal = CType(dgr.Cells(dgcPorcentaje_iva.Index).Value, Decimal)

                            Dim PRECIO_FINAL As Decimal = mDB.CALCULA_PRECIO_FINAL(PRECIO_NETO,
                                                                                    PORCENTAJE_IVA,
                                                                                    oTABLA_ITEMS_VENTA.SELECT_PORCENTAJE_IMPUESTO_INTERNO(CODIGO),
                                                                                    oTABLA_ITEMS_VENTA.SELECT_IMPUESTO_INTERNO_FIJO(CODIGO),
                                                                                    oTABLA_ITEMS_VENTA.SELECT_IMPUESTO_ICLYGN(CODIGO),
                                                                                    oTABLA_ITEMS_VENTA.SELECT_IMPUESTO_TH(CODIGO))

                            dgr.Cells(dgcPrecio_final.Index).Value = Format(PRECIO_FINAL, mDB.FORMATO_NUMERICO_SIMPLE(mVariablesGlobales.DECIMALES_PRECIO))

                        End If

                    End If

                ' This is the reverse of the net price branch. A typed final price is converted
                ' back to a net price through CALCULA_PRECIO_NETO, with the same item taxes.
                Case dgcPrecio_final.Index

                    If dgr.Cells(dgcCodigo.Index).Value.ToString <> "" AndAlso oTABLA_ITEMS_VENTA.EXISTE(dgr.Cells(dgcCodigo.Index).Value.ToString) Then

                        Dim PRECIO_FINAL As Decimal

                        If Decimal.TryParse(Replace(e.FormattedValue.ToString, ".", System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator), PRECIO_FINAL) Then

                            Dim CODIGO As String = dgr.Cells(dgcCodigo.Index).Value.ToString
                            Dim PORCENTAJE_IVA As Decimal = CType(dgr.Cells(dgcPorcentaje_iva.Index).Value, Decimal)

                            Dim PRECIO As Decimal = mDB.CALCULA_PRECIO_NETO(PRECIO_FINAL, PORCENTAJE_IVA, oTABLA_ITEMS_VENTA.SELECT_PORCENTAJE_IMPUESTO_INTERNO(CODIGO),
                                                                                                oTABLA_ITEMS_VENTA.SELECT_IMPUESTO_INTERNO_FIJO(CODIGO),
                                                                                                oTABLA_ITEMS_VENTA.SELECT_IMPUESTO_ICLYGN(CODIGO),
                                                                                                oTABLA_ITEMS_VENTA.SELECT_IMPUESTO_TH(CODIGO))

                            dgr.Cells(dgcPrecio_neto.Index).Value = Format(PRECIO, mDB.FORMATO_NUMERICO_SIMPLE(mVariablesGlobales.DECIMALES_PRECIO))

                        End If

                    End If

                ' The two discount fields exclude each other. Editing the percentage zeroes the
                ' amount, and editing the amount zeroes the percentage. RowValidating then
                ' recalculates the amount only when the percentage is not zero.
                Case dgcPorcentaje_bonificacion.Index

                    dgr.Cells(dgcImporte_bonificacion.Index).Value = Format(0, mDB.FORMATO_NUMERICO_SIMPLE(2))

                Case dgcImporte_bonificacion.Index

                    ' This cell is addressed by the column Name, while the other branches use
                    ' Index; both point to the same column.
                    dgr.Cells(dgcPorcentaje_bonificacion.Name).Value = Format(0, mDB.FORMATO_NUMERICO_SIMPLE(2))

                ' Typing a total amount derives the quantity from it. The net price must parse and
                ' be non-zero, so the division cannot be by zero. For example, a total of 150 with
                ' a net price of 60 gives a quantity of 2.5. The discounts are reset so that the
                ' total is not reduced again later.
                Case dgcImporte_total.Index

                    Dim CODIGO As String = dgr.Cells(dgcCodigo.Index).Value.ToString

                    Dim IMPORTE_TOTAL As Decimal
                    Dim PRECIO As Decimal

                    ' Unlike the price branches, the total is parsed without replacing '.' with
                    ' the culture separator.
                    If Decimal.TryParse(e.FormattedValue.ToString, IMPORTE_TOTAL) Then   ' IMPORTE TOTAL ES VALIDO
                        If Decimal.TryParse(dgr.Cells(dgcPrecio_neto.Index).Value.ToString, PRECIO) AndAlso PRECIO <> 0 Then   ' PRECIO NETO ES VALIDO

                            Dim TIPO_UNIDAD_MEDIDA As mTiposGeneral.TiposImpresionTiqueItemVentaENUM = oTABLA_ITEMS_VENTA.SELECT_TIPO_IMPRESION_ITEM(CODIGO)
                            Dim CANTIDAD As Decimal

                            ' Items whose ticket printing type is Impresion_tique_5C keep 4
                            ' decimals of quantity. All other items round to the configured
                            ' DECIMALES_CANTIDAD.
                            If TIPO_UNIDAD_MEDIDA = mTiposGeneral.TiposImpresionTiqueItemVentaENUM.Impresion_tique_5C Then
                                CANTIDAD = Redondeo(IMPORTE_TOTAL / PRECIO, 4)
                            Else
                                CANTIDAD = Redondeo(IMPORTE_TOTAL / PRECIO, mVariablesGlobales.DECIMALES_CANTIDAD)
                            End If

                            ' The quantity is written without a format string. RowValidating
                            ' reformats it when the row is left.
                            dgr.Cells(dgcCantidad.Index).Value = CANTIDAD.ToString
                            dgr.Cells(dgcPorcentaje_bonificacion.Index).Value = Format(0, mDB.FORMATO_NUMERICO_SIMPLE(2))
                            dgr.Cells(dgcImporte_bonificacion.Index).Value = Format(0, mDB.FORMATO_NUMERICO_SIMPLE(2))

                        End If
                    End If


            End Select

        End If

    End Sub

    ''' <summary>
    ''' Runs when the user leaves an edited row that is not the new-row placeholder. The checks run
    ''' in a fixed order, and the first failure shows a message and cancels the move, so the user
    ''' stays on the row. If every check passes, the row's amounts are recalculated and written back
    ''' in their display format.
    ''' </summary>
    Private Sub dg_RowValidating(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles dg.RowValidating

        'valido solo todos los controles de la grilla
        'ver si es válido el Código
        'ver si es válido el importe
        'ver si el importe es bonificación y hay prductos



        If dg.IsCurrentRowDirty AndAlso Not (dg.Rows(e.RowIndex).IsNewRow) Then

            ' An empty code is rejected before any database lookup.
            If dg.Rows(e.RowIndex).Cells(dgcCodigo.Index).Value.ToString = "" Then

                oMessageBox.MostrarError("Código inválido.", "Evento de validación de fila en grilla de datos.", "Ingrese un valor válido o pulse Escape para anular eliminar la fila.", Nothing)
                dg.Rows(e.RowIndex).ErrorText = "Código inválido."
                e.Cancel = True

            Else

                Dim CODIGO As String = dg.Rows(e.RowIndex).Cells(dgcCodigo.Name).Value.ToString

                ' A 13-character value that exists as an EAN13 barcode is replaced by the item's
                ' internal code. From that point on, both the cell and CODIGO hold the internal
                ' code, so the existence check below tests the converted value.
                If dg.Rows(e.RowIndex).Cells(dgcCodigo.Index).Value.ToString.Length = 13 AndAlso oTABLA_ITEMS_VENTA.EXISTE_CODIGO_BARRAS(TiposCodigoBarraENUM.EAN13, CODIGO) Then
                    dg.Rows(e.RowIndex).Cells(dgcCodigo.Name).Value = oTABLA_ITEMS_VENTA.SELECT_CODIGO_POR_CODIGO_BARRAS(TiposCodigoBarraENUM.EAN13, CODIGO)
                    CODIGO = dg.Rows(e.RowIndex).Cells(dgcCodigo.Name).Value.ToString
                End If

                If Not oTABLA_ITEMS_VENTA.EXISTE(CODIGO) Then

                    oMessageBox.MostrarError("Código inexistente.", "Evento de validación de fila en grilla de datos.", "Ingrese un valor válido o pulse Escape para anular eliminar la fila.", Nothing)
                    dg.Rows(e.RowIndex).ErrorText = "Código inexistente."
                    e.Cancel = True

                Else

                    ' The description is filled by the code lookup in CellValidating. If it is
                    ' empty, the code was probably never validated through that path, for example
                    ' when it was pasted or scanned.
                    If dg.Rows(e.RowIndex).Cells(dgcDescripcion.Index).Value.ToString = "" Then

                        oMessageBox.MostrarError("Falta la descripción.", "Evento de validación de fila en grilla de datos.", "Ingrese un valor válido o pulse Escape para anular eliminar la fila.", Nothing)
                        dg.Rows(e.RowIndex).ErrorText = "Falta la descripción."
                        e.Cancel = True

                    Else

                        Dim CANTIDAD As Decimal
                        Dim PORCENTAJE_BONIFICACION As Decimal
                        Dim IMPORTE_BONIFICACION As Decimal
                        Dim PRECIO_NETO As Decimal
                        Dim PORCENTAJE_IVA As Decimal
                        Dim PRECIO_FINAL As Decimal
                        Dim IMPORTE_TOTAL As Decimal

                        ' Each numeric cell is parsed in turn. Only code and description failures
                        ' also set the row's ErrorText; parse failures only show the message.
                        If Not Decimal.TryParse(dg.Rows(e.RowIndex).Cells(dgcCantidad.Index).Value.ToString, CANTIDAD) Then

                            oMessageBox.MostrarError("Cantidad incorrecta.", "Evento de validación de fila en grilla de datos.", "Ingrese un valor válido o pulse Escape para anular eliminar la fila.", Nothing)
                            e.Cancel = True

                        Else

                            If Not Decimal.TryParse(dg.Rows(e.RowIndex).Cells(dgcPorcentaje_bonificacion.Index).Value.ToString, PORCENTAJE_BONIFICACION) Then

                                oMessageBox.MostrarError("Porcentaje de bonificación incorrecto.", "Evento de validación de fila en grilla de datos.", "Ingrese un valor válido o pulse Escape para anular eliminar la fila.", Nothing)
                                e.Cancel = True

                            Else

                                If Not Decimal.TryParse(dg.Rows(e.RowIndex).Cells(dgcImporte_bonificacion.Index).Value.ToString, IMPORTE_BONIFICACION) Then
                                    oMessageBox.MostrarError("Importe de bonificación incorrecto.", "Evento de validación de fila en grilla de datos.", "Ingrese un valor válido o pulse Escape para anular eliminar la fila.", Nothing)
                                    e.Cancel = True
                                Else
                                    If Not Decimal.TryParse(dg.Rows(e.RowIndex).Cells(dgcPrecio_neto.Index).Value.ToString, PRECIO_NETO) Then

                                        oMessageBox.MostrarError("Precio incorrecto.", "Evento de validación de fila en grilla de datos.", "Ingrese un valor válido o pulse Escape para anular eliminar la fila.", Nothing)
                                        e.Cancel = True

                                    Else

                                        If Not Decimal.TryParse(dg.Rows(e.RowIndex).Cells(dgcPorcentaje_iva.Index).Value.ToString, PORCENTAJE_IVA) Then

                                            oMessageBox.MostrarError("Porcentaje IVA inválido.", "Evento de validación de fila en grilla de datos.", "Ingrese un valor válido o pulse Escape para anular eliminar la fila.", Nothing)
                                            e.Cancel = True

                                        Else

                                            ' The final price is recomputed from the stored net
                                            ' price and IVA percentage. A final price typed by the
                                            ' user is therefore replaced by the value derived from
                                            ' the net price when the row is left.
                                            PRECIO_FINAL = mDB.CALCULA_PRECIO_FINAL(PRECIO_NETO,
                                                                                    PORCENTAJE_IVA,
                                                                                    oTABLA_ITEMS_VENTA.SELECT_PORCENTAJE_IMPUESTO_INTERNO(CODIGO),
                                                                                    oTABLA_ITEMS_VENTA.SELECT_IMPUESTO_INTERNO_FIJO(CODIGO),
                                                                                    oTABLA_ITEMS_VENTA.SELECT_IMPUESTO_ICLYGN(CODIGO),
                                                                                    oTABLA_ITEMS_VENTA.SELECT_IMPUESTO_TH(CODIGO))


                                            ' A line number of 0 marks a row that has not been
                                            ' numbered yet. It takes the next value of the
                                            ' form-level renglon counter, so line numbers keep the
                                            ' order in which rows were first validated.
                                            If CType(dg.Rows(e.RowIndex).Cells(dgcRenglon.Name).Value, Int16) = 0 Then

                                                renglon += 1
                                                dg.Rows(e.RowIndex).Cells(dgcRenglon.Name).Value = renglon

                                            End If

                                            ' Example with the percentage set: net 100, quantity 3
                                            ' and 10% give a discount of 100 × 3 × 10 / 100 =
                                            ' 30.00 and a total of 300 − 30 = 270.00. With a
                                            ' percentage of 0, the typed discount amount is only
                                            ' rounded to 2 decimals and subtracted.
                                            CANTIDAD = Redondeo(CANTIDAD, mVariablesGlobales.DECIMALES_CANTIDAD)

                                            If PORCENTAJE_BONIFICACION <> 0 Then
                                                IMPORTE_BONIFICACION = Redondeo(((PRECIO_NETO * CANTIDAD) * PORCENTAJE_BONIFICACION) / 100, 2)
                                                'funciona bien el redondeo con esos parámetros
                                            Else
                                                IMPORTE_BONIFICACION = Redondeo(IMPORTE_BONIFICACION, 2)
                                            End If
                                            IMPORTE_TOTAL = Redondeo((PRECIO_NETO * CANTIDAD - IMPORTE_BONIFICACION), 2)

                                            dg.Rows(e.RowIndex).Cells(dgcCantidad.Index).Value = Format(CANTIDAD, mDB.FORMATO_NUMERICO_SIMPLE(mVariablesGlobales.DECIMALES_CANTIDAD))
                                            dg.Rows(e.RowIndex).Cells(dgcPrecio_neto.Index).Value = Format(PRECIO_NETO, mDB.FORMATO_NUMERICO_SIMPLE(mVariablesGlobales.DECIMALES_PRECIO))

                                            dg.Rows(e.RowIndex).Cells(dgcPrecio_final.Index).Value = Format(PRECIO_FINAL, mDB.FORMATO_NUMERICO_SIMPLE(mVariablesGlobales.DECIMALES_PRECIO))
                                            dg.Rows(e.RowIndex).Cells(dgcPorcentaje_bonificacion.Index).Value = Format(PORCENTAJE_BONIFICACION, mDB.FORMATO_NUMERICO_SIMPLE(2))
                                            dg.Rows(e.RowIndex).Cells(dgcImporte_bonificacion.Index).Value = Format(IMPORTE_BONIFICACION, mDB.FORMATO_NUMERICO_SIMPLE(2))

                                            ' The total is stored as a Decimal rather than a
                                            ' formatted string, unlike the other amount cells.
                                            dg.Rows(e.RowIndex).Cells(dgcImporte_total.Index).Value = IMPORTE_TOTAL


                                        End If

                                    End If

                                End If

                            End If

                        End If

                    End If

                End If

            End If

        End If

    End Sub

    ''' <summary>
    ''' Runs after a row has passed validation. Once dtITEMS holds any row, the IVA condition combo
    ''' is disabled, because each row's IVA type was derived from it. TOTALIZA(False) is then
    ''' called, so the totals are refreshed after every validated row.
    ''' </summary>
    Private Sub dg_RowValidated(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg.RowValidated

        If dtITEMS.Rows.Count <> 0 Then
            txtTipo_condicion_iva.Enabled = False
        End If

        TOTALIZA(False)

    End Sub

    ''' <summary>
    ''' Always answers yes when the grid asks about cancelling a row edit.
    ''' </summary>
    Private Sub dg_CancelRowEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.QuestionEventArgs) Handles dg.CancelRowEdit

        'respondo que si al enter
        e.Response = True

    End Sub

    ''' <summary>
    ''' Setting Cancel on the event arguments stops the grid's default data error dialog from
    ''' appearing. The failed value is left for RowValidating to report.
    ''' </summary>
    Private Sub dg_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles dg.DataError

        e.Cancel = True

    End Sub

    Private Sub dg_CellEndEdit(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg.CellEndEdit

        'habilito los controles de la grilla
        ToolStrip1.Enabled = True

    End Sub

    ''' <summary>
    ''' Normalizes the numeric columns so that any '.' becomes the current culture's decimal
    ''' separator, matching how TryParse reads them elsewhere. When the separator differs, the
    ''' assignment below raises this event again. On that second pass the text no longer contains
    ''' '.', so nothing changes.
    ''' </summary>
    Private Sub dg_CellValueChanged(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg.CellValueChanged
        ' A row index of -1 is the header row, which has no cells to normalize.
        If e.RowIndex <> -1 Then
            If e.ColumnIndex = dgcCantidad.Index Or e.ColumnIndex = dgcPrecio_neto.Index Or e.ColumnIndex = dgcPrecio_final.Index Or e.ColumnIndex = dgcPorcentaje_bonificacion.Index Or e.ColumnIndex = dgcImporte_bonificacion.Index Then
                Dim valor As String = dg.Rows(e.RowIndex).Cells(e.ColumnIndex).Value.ToString
                dg.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = Replace(valor, ".", System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator)
            End If

        End If

    End Sub

#End Region

#Region "ESCANER"

    ''' <summary>
    ''' Upper-cases every character typed or scanned into the box before it reaches the text.
    ''' </summary>
    Private Sub txtEscaner_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtEscaner.KeyPress
        e.KeyChar = UCase(e.KeyChar)
    End Sub

    ''' <summary>
    ''' Turns keys in the scanner box into shortcuts. Enter processes the scanned text, F3 opens the
    ''' item search, F10 saves, Escape cancels and Tab is swallowed.
    ''' </summary>
    Private Sub txtEscaner_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtEscaner.KeyDown

        If e.KeyCode = Keys.Enter Then

            ParseEscaner()

        ElseIf e.KeyCode = Keys.F3 Then

            BuscarItemVentaToolStripButton1_Click(sender, e)

            ' Focus goes back to the scanner box after the search, so the next scan lands there.
            txtEscaner.Focus()

        ElseIf e.KeyCode = Keys.F10 Then

            e.Handled = True
            ' F10 refuses to save while the grid has no rows. Otherwise it calls the same handler
            ' as the save button, with its validation and transaction.
            If dg.Rows.Count = 0 Then
                MessageBox.Show("No hay renglones.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Else
                cmdGrabar_Click(sender, e)
            End If

        ElseIf e.KeyCode = Keys.Escape Then

            e.Handled = True
            cmdCancelar_Click(sender, e)

        ElseIf e.KeyCode = Keys.Tab Then

            ' Marking Tab as handled stops the key from moving focus out of the scanner box.
            e.Handled = True

        End If

    End Sub

#End Region

End Class

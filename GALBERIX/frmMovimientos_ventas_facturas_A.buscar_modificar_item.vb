' Adds and edits item lines on the type A invoice form. Both toolbar handlers first refuse to act
' when PARAMETRO_REGISTRO_FACTURA_NC holds a value, when no price list is chosen or when the grid
' row is unconfirmed. They then open one of two line dialogs, chosen by the company's manual-price
' setting: the base dialog for SIMPLE and the final-price dialog otherwise. Customer, price list,
' VAT condition and sales profile go to the dialog as parameters before it is shown. On acceptance
' its fields are copied into an ITEMS row of dsMovimientos_ventas_factura, the tax figures are
' re-read from oTABLA_ITEMS_VENTA, and TOTALIZA runs so the totals follow the rows.
Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.Module2
Imports Fenix_Datos_GT.mTiposGeneral
Imports ZenlaNix
Imports Fenix_Mensajes_Pantalla

Partial Public Class frmMovimientos_ventas_facturas_A
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Adds a new line. After validating the form state, it lets the user pick an item code for the
    ''' selected price list and opens the line dialog with that code. An accepted dialog appends a
    ''' new ITEMS row numbered with the form-level counter renglon. Last, it may warn that the list
    ''' price has expired and take the new line back out.
    ''' </summary>
    Private Sub BuscarItemVentaToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BuscarItemVentaToolStripButton1.Click

        ' Integer.MinValue is the marker for no referenced invoice. Any other value means the
        ' document is a credit note linked to an invoice, and its lines are not allowed to change,
        ' so the add is refused.
        If PARAMETRO_REGISTRO_FACTURA_NC <> Integer.MinValue Then
            oMessageBox.MostrarError("No puede cambiar notas de crédito que anulan factura.", "Quitar renglón en comprobantes NC.", "Si desea emitir notas de crédito por devoluciónes parciales u otros no lo ingrese como nota de crédito de factura.", Nothing)
            Return
        End If

        ' A grid row still being typed would compete with the row about to be added, so that
        ' pending edit is dropped first.
        If dg.IsCurrentRowDirty Then
            dg.CancelEdit()
            ' CancelEdit reverts only the pending edit of the current row, and the click then ends
            ' without opening the search, so the user has to click again.
            Me.bsITEMS.CancelEdit()    ' Si no hago esto lanza un input de datos en el renglon anterior innecesario luego de presionar enter y agregar el renglón 2do.
            Return
        End If

        ' The dialog needs a customer number. A registered customer must have a number that parses
        ' and exists in oTABLA_CLIENTES.
        Dim numero_cliente As Integer

        If opCliente_registrado.Checked Then
            If Not Integer.TryParse(txtNumero_cliente.Text, numero_cliente) Then
                MessageBox.Show("Número de cliente inválido.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return
            End If

            If Not oTABLA_CLIENTES.EXISTE(numero_cliente) Then
                MessageBox.Show("Número de cliente inexistente.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return
            End If

        Else
            ' Integer.MinValue is what this path sends to the dialog when there is no registered
            ' customer.
            numero_cliente = Integer.MinValue
        End If

        ' SelectedIndex -1 means no price list is chosen. The item search, the dialog parameters
        ' and the price lookups below all read its SelectedValue.
        If txtCodigo_lista_precios.SelectedIndex = -1 Then
            MessageBox.Show("Indique el código de lista de precios.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtCodigo_lista_precios.Focus()     ' No mandar el focus a txttipo_condicionVE porque el tipo recargo_df 10 puede estar limitado por condiciones, ejemplo condicion exenta.
            Return
        End If

        Dim CODIGO_ITEM_VENTA As String

        ' The search is limited to the chosen price list. An empty result skips everything below,
        ' including the price-expiry check.
        CODIGO_ITEM_VENTA = oBuscar_items_venta_con_precio.Facil(txtCodigo_lista_precios.SelectedValue)

        If CODIGO_ITEM_VENTA <> "" Then
            ' The counter only moves when a dialog is accepted, so comparing it with this saved
            ' value later shows whether a line was really added. The saved value is also what the
            ' counter is rolled back to.
            Dim renglon_anterior As Integer = renglon

            ' With SIMPLE the base dialog is used, and the net price and discount amount are read
            ' from its text boxes. Any other setting uses the final-price dialog, where those
            ' values come from its PRECIO_NETO and IMPORTE_BONIFICACION_NETO members.
            If oConfiguracionLocalEmpresa.TIPO_PRECIO_VENTA_MANUAL_FACTURA_A = TiposPrecioManualVentaENUM.SIMPLE Then
                ' The dialog is used through its default form instance, so every parameter and the
                ' item code are set before ShowDialog. Its controls are read after it closes and
                ' before it is disposed.
                With frmMovimientos_ventas_facturas_items_base
                    .PARAMETRO_NUEVO = True
                    .txtCodigo.Text = CODIGO_ITEM_VENTA.ToString
                    .PARAMETRO_NUEVO = True
                    .PARAMETRO_TIPO_FORMA_EMISION = Me.PARAMETRO_TIPO_FORMA_EMISION
                    .PARAMETRO_NUMERO_CLIENTE = numero_cliente
                    .PARAMETRO_CODIGO_LISTA_PRECIOS = txtCodigo_lista_precios.SelectedValue
                    .PARAMETRO_REGISTRO_PERFIL_VENTA = PARAMETRO_REGISTRO_PERFIL_VENTAS
                    ' The VAT condition combo value is narrowed to Byte to match the dialog
                    ' parameter.
                    .PARAMETRO_TIPO_CONDICION_IVA = CType(txtTipo_condicion_iva.SelectedValue, Byte)
                    .PARAMETRO_TIPO_BENEFICIO_DCTO_567_2019 = TIPO_BENEFICIO_DCTO_567_2019
                    .ShowDialog()

                    ' CANCELADO is read after the modal dialog closes, and only an accepted dialog
                    ' produces a row.
                    If Not .CANCELADO Then
                        If Not .CANCELADO Then
                            Dim mITEMSROW As DataSetMovimientos_ventas_facturas.ITEMSRow

                            ' The counter is advanced before the row is built. For example, with
                            ' renglon at 3 the new line gets RENGLON 4, and 4 is also the value
                            ' searched for below.
                            renglon += 1

                            ' NewITEMSRow creates a detached row with the ITEMS schema. It becomes
                            ' part of the table only at AddITEMSRow, after every column is filled.
                            mITEMSROW = dsMovimientos_ventas_factura.ITEMS.NewITEMSRow

                            mITEMSROW.RENGLON = Me.renglon
                            mITEMSROW.CODIGO = .txtCodigo.Text
                            mITEMSROW.DESCRIPCION = .txtDescripcion.Text
                            ' The unit type and VAT type are parsed from the dialog's text boxes
                            ' with Short.Parse and Byte.Parse, which throw if the text is not
                            ' numeric.
                            mITEMSROW.TIPO_UNIDAD_MEDIDA = Short.Parse(.txtTipo_unidad_medida.Text)
                            mITEMSROW.UNIDAD_MEDIDA = .txtUnidad_medida.Text
                            mITEMSROW.TIPO_PORCENTAJE_IVA = Byte.Parse(.txtTipo_porcentaje_iva.Text)
                            ' In this base branch the VAT percentage comes from the dialog's
                            ' PORCENTAJE_IVA method. The final-price branch instead parses
                            ' txtPorcentaje_iva.
                            mITEMSROW.PORCENTAJE_IVA = .PORCENTAJE_IVA()
                            ' The tax figures are looked up again in the item table by code rather
                            ' than copied from the dialog, so the line carries the values stored
                            ' for that item.
                            mITEMSROW.PORCENTAJE_IMPUESTO_INTERNO = oTABLA_ITEMS_VENTA.SELECT_PORCENTAJE_IMPUESTO_INTERNO(.txtCodigo.Text)
                            mITEMSROW.IMPUESTO_INTERNO_FIJO = oTABLA_ITEMS_VENTA.SELECT_IMPUESTO_INTERNO_FIJO(.txtCodigo.Text)
                            mITEMSROW.IMPUESTO_ICLYGN = oTABLA_ITEMS_VENTA.SELECT_IMPUESTO_ICLYGN(.txtCodigo.Text)
                            mITEMSROW.IMPUESTO_TH = oTABLA_ITEMS_VENTA.SELECT_IMPUESTO_TH(.txtCodigo.Text)
                            ' Each amount passes through Format with a pattern from
                            ' mDB.FORMATO_NUMERICO_SIMPLE. Quantity uses DECIMALES_CANTIDAD, price
                            ' uses DECIMALES_PRECIO and both discount fields use 2 decimals.
                            mITEMSROW.CANTIDAD = Format(Decimal.Parse(.txtCantidad.Text), mDB.FORMATO_NUMERICO_SIMPLE(DECIMALES_CANTIDAD))
                            mITEMSROW.PRECIO_NETO = Format(Decimal.Parse(.txtPrecio_neto.Text), mDB.FORMATO_NUMERICO_SIMPLE(DECIMALES_PRECIO))
                            mITEMSROW.PORCENTAJE_BONIFICACION = Format(Decimal.Parse(.txtPorcentaje_bonificacion.Text), mDB.FORMATO_NUMERICO_SIMPLE(2))
                            mITEMSROW.IMPORTE_BONIFICACION_NETO = Format(Decimal.Parse(.txtImporte_bonificacion.Text), mDB.FORMATO_NUMERICO_SIMPLE(2))
                            ' A freshly added line has nothing delivered against it yet.
                            mITEMSROW.CANTIDAD_REMITIDO = Decimal.Zero
                            mITEMSROW.NUMERO_LOTE = .txtNumero_lote.Text
                            mITEMSROW.TIPO_ITEM_STOCK = .TIPO_ITEM_STOCK
                            mITEMSROW.CODIGO_LISTA_PRECIOS = txtCodigo_lista_precios.SelectedValue
                            ' PRECIO_TABLA_ITEMS stores the list price for this item and price
                            ' list as it is now, next to the price actually entered on the line.
                            mITEMSROW.PRECIO_TABLA_ITEMS = oTABLA_ITEMS_VENTA_PRECIOS.SELECT_PRECIO(.txtCodigo.Text, Me.txtCodigo_lista_precios.SelectedValue)

                            Me.dsMovimientos_ventas_factura.ITEMS.AddITEMSRow(mITEMSROW)


                            ' Find returns the position of the row whose RENGLON equals the new
                            ' counter, and the binding source moves to the added line. TOTALIZA
                            ' then recomputes totals with that line included.
                            bsITEMS.Position = bsITEMS.Find("RENGLON", renglon)
                            TOTALIZA()
                        End If
                    End If
                    ' Disposing the default instance means the next use of the dialog gets a fresh
                    ' form, with no values left over from this line.
                    .Dispose()
                End With
            Else
                ' Same flow as the base branch. The differences are that net price and net
                ' discount come from the dialog's PRECIO_NETO and IMPORTE_BONIFICACION_NETO
                ' members, and the VAT percentage is parsed from txtPorcentaje_iva.
                With frmMovimientos_ventas_facturas_items_final
                    .PARAMETRO_NUEVO = True
                    .txtCodigo.Text = CODIGO_ITEM_VENTA.ToString
                    .PARAMETRO_NUEVO = True
                    .PARAMETRO_TIPO_FORMA_EMISION = Me.PARAMETRO_TIPO_FORMA_EMISION
                    .PARAMETRO_NUMERO_CLIENTE = numero_cliente
                    .PARAMETRO_CODIGO_LISTA_PRECIOS = txtCodigo_lista_precios.SelectedValue
                    .PARAMETRO_REGISTRO_PERFIL_VENTA = PARAMETRO_REGISTRO_PERFIL_VENTAS
                    .PARAMETRO_TIPO_CONDICION_IVA = CType(txtTipo_condicion_iva.SelectedValue, Byte)
                    .PARAMETRO_TIPO_BENEFICIO_DCTO_567_2019 = TIPO_BENEFICIO_DCTO_567_2019
                    .ShowDialog()

                    If Not .CANCELADO Then
                        Dim ventasRenglonRow As DataSetMovimientos_ventas_facturas.ITEMSRow

                        ' Same numbering rule as the base branch: the counter moves only on
                        ' acceptance, and the row gets the new value.
                        renglon += 1

                        ventasRenglonRow = dsMovimientos_ventas_factura.ITEMS.NewITEMSRow

                        ventasRenglonRow.RENGLON = renglon
                        ventasRenglonRow.CODIGO = .txtCodigo.Text
                        ventasRenglonRow.DESCRIPCION = .txtDescripcion.Text
                        ventasRenglonRow.TIPO_UNIDAD_MEDIDA = Short.Parse(.txtTipo_unidad_medida.Text)
                        ventasRenglonRow.UNIDAD_MEDIDA = .txtUnidad_medida.Text
                        ventasRenglonRow.PORCENTAJE_IMPUESTO_INTERNO = oTABLA_ITEMS_VENTA.SELECT_PORCENTAJE_IMPUESTO_INTERNO(.txtCodigo.Text)
                        ventasRenglonRow.IMPUESTO_INTERNO_FIJO = oTABLA_ITEMS_VENTA.SELECT_IMPUESTO_INTERNO_FIJO(.txtCodigo.Text)
                        ventasRenglonRow.IMPUESTO_ICLYGN = oTABLA_ITEMS_VENTA.SELECT_IMPUESTO_ICLYGN(.txtCodigo.Text)
                        ventasRenglonRow.IMPUESTO_TH = oTABLA_ITEMS_VENTA.SELECT_IMPUESTO_TH(.txtCodigo.Text)
                        ventasRenglonRow.CANTIDAD = Format(Decimal.Parse(.txtCantidad.Text), mDB.FORMATO_NUMERICO_SIMPLE(DECIMALES_CANTIDAD))
                        ' PRECIO_NETO is taken from the dialog member rather than a text box,
                        ' because in this dialog the user works with a final price.
                        ventasRenglonRow.PRECIO_NETO = Format(.PRECIO_NETO(), mDB.FORMATO_NUMERICO_SIMPLE(DECIMALES_PRECIO))
                        ventasRenglonRow.PORCENTAJE_BONIFICACION = Format(Decimal.Parse(.txtPorcentaje_bonificacion.Text), mDB.FORMATO_NUMERICO_SIMPLE(2))
                        ventasRenglonRow.IMPORTE_BONIFICACION_NETO = Format(.IMPORTE_BONIFICACION_NETO, mDB.FORMATO_NUMERICO_SIMPLE(2))
                        ventasRenglonRow.TIPO_PORCENTAJE_IVA = Byte.Parse(.txtTipo_porcentaje_iva.Text)
                        ventasRenglonRow.PORCENTAJE_IVA = Decimal.Parse(.txtPorcentaje_iva.Text)
                        ventasRenglonRow.CANTIDAD_REMITIDO = Decimal.Zero
                        ventasRenglonRow.NUMERO_LOTE = .txtNumero_lote.Text
                        ventasRenglonRow.TIPO_ITEM_STOCK = .TIPO_ITEM_STOCK
                        ventasRenglonRow.CODIGO_LISTA_PRECIOS = txtCodigo_lista_precios.SelectedValue
                        ventasRenglonRow.PRECIO_TABLA_ITEMS = oTABLA_ITEMS_VENTA_PRECIOS.SELECT_PRECIO(.txtCodigo.Text, Me.txtCodigo_lista_precios.SelectedValue)
                        Me.dsMovimientos_ventas_factura.ITEMS.AddITEMSRow(ventasRenglonRow)

                        bsITEMS.Position = bsITEMS.Find("RENGLON", renglon)
                        Me.TOTALIZA()
                    End If
                    .Dispose()
                End With
            End If

            ' This check runs whenever an item was picked, whether or not the line dialog was
            ' accepted. It comes after the line is already in ITEMS, so No takes that line out.
            If oConfiguracionLocalEmpresa.ALERTA_POR_PRECIO_VENCIDO Then
                Dim dias_vigencia_precio_item_venta As Integer

                ' Validity is set per price list as a number of days counted from the item's price
                ' date.
                dias_vigencia_precio_item_venta = oTABLA_LISTAS_PRECIOS.SELECT_DIAS_VIGENCIA(txtCodigo_lista_precios.SelectedValue)

                If dias_vigencia_precio_item_venta <> 0 Then ' Esta configuración establece si dias_vigencia_precio=0, "vigencia indefinida".
                    ' Calculo cuántos dias pasaron desde la fecha de vencimiento del precio_item_venta?
                    If oTABLA_ITEMS_VENTA_PRECIOS.SELECT_FECHA_PRECIO(CODIGO_ITEM_VENTA, txtCodigo_lista_precios.SelectedValue) = CDate("00:00:00") Then
                    Else
                        ' Verifico si la fecha de expiración del precio_item_venta ya expiró?
                        Dim FECHA_PRECIO As Date

                        ' A price date equal to CDate("00:00:00") counts as no date, so no warning
                        ' is given for that item.
                        FECHA_PRECIO = oTABLA_ITEMS_VENTA_PRECIOS.SELECT_FECHA_PRECIO(CODIGO_ITEM_VENTA, txtCodigo_lista_precios.SelectedValue)

                        If FECHA_PRECIO <> CDate("00:00:00") Then
                            ' Worked example: with 30 days of validity and a price date 40 days
                            ' before today, expiry fell 10 days ago, so the prompt reports 10
                            ' days. If the price date is exactly 30 days back, expiry equals today
                            ' and the strict less-than shows no warning.
                            If FECHA_PRECIO.AddDays(dias_vigencia_precio_item_venta) < Date.Today Then  ' Si es diferente agrego el dias_vigencia_precio a la fecha del precio y lo resto contra la fecha actual?
                                ' Button2 makes No the default answer. No removes something only
                                ' when renglon differs from renglon_anterior, which happens only
                                ' when the dialog was accepted and a line was added; otherwise the
                                ' answer has no effect.
                                If MessageBox.Show("El precio del producto expiró hace " & DateDiff(DateInterval.Day, FECHA_PRECIO.AddDays(dias_vigencia_precio_item_venta), Date.Today) & " días." & vbCrLf & vbCrLf & "Ignorar y continuar?", "ATENCION", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = DialogResult.No AndAlso renglon <> renglon_anterior Then
                                    ' The added line is found by its RENGLON and deleted. Because
                                    ' that row was never committed, Delete drops it from ITEMS.
                                    ' The counter is then restored so the next line reuses the
                                    ' number, and totals are recomputed without it.
                                    Dim rows_agregados() As DataRow = Me.dsMovimientos_ventas_factura.ITEMS.Select("RENGLON = " & renglon.ToString)
                                    If rows_agregados.Length > 0 Then rows_agregados(0).Delete()
                                    renglon = renglon_anterior
                                    TOTALIZA()
                                End If
                            End If
                        End If
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Edits the line selected in the grid. It applies the same credit-note and price-list guards,
    ''' then refuses rows that are empty, unconfirmed or tied to delivery notes. The stored ITEMS
    ''' row is loaded into the chosen dialog and, on acceptance, overwritten in place before totals
    ''' are recomputed. RENGLON and CANTIDAD_REMITIDO of the row are never changed here.
    ''' </summary>
    Private Sub ModificarToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ModificarToolStripButton.Click


        If PARAMETRO_REGISTRO_FACTURA_NC <> Integer.MinValue Then
            oMessageBox.MostrarError("No puede cambiar notas de crédito que anulan factura.", "Quitar renglón en comprobantes NC.", "Si desea emitir notas de crédito por devoluciónes parciales u otros no lo ingrese como nota de crédito de factura.", Nothing)
            Return
        End If

        If txtCodigo_lista_precios.SelectedIndex = -1 Then
            oMessageBox.MostrarError("Indique el código de lista de precios.", "MOVIMIENTOS > VENTAS > FACTURAS A", "Modificar renglon", Nothing)
            Return
        End If

        ' CurrentRow is Nothing when the grid has no current row, for example when it is empty.
        If dg.CurrentRow Is Nothing Then
            oMessageBox.MostrarError("Seleccione un renglón.", "Modificar renglón en Comprobantes tipo A.", "", Nothing)
            Return
        End If

        ' A row still in edit has not reached ITEMS, so it could not be looked up by its RENGLON
        ' further down.
        If dg.IsCurrentRowDirty Then
            oMessageBox.MostrarError("Operación no admitida cuando el renglón no tiene datos o está sin confirmar.", "Modificar renglón de factura en emisión de Comprobantes B.", "Confirme el renglón antes de usar el botón modificar. Para confirmar debe rellenar el código y pulsar Enter o bien avanzar un rengón hacia abajo.", Nothing)
            Return
        End If

        Dim numero_cliente As Integer
        ' Podria optimizar toda esta parte pero por ahora es así, no puede modificar cuando ya se va liberando stock en este programa.
        If dsMovimientos_ventas_factura.ITEMS.Count Then
            ' A RENGLON present in VENTAS_FACTURAS_REMITOS means the line is tied to delivery
            ' notes. Those lines are changed only through the remito imputation, as the message
            ' tells the user.
            If dsVENTAS_FACTURAS.VENTAS_FACTURAS_REMITOS.Select("RENGLON = " & dg.CurrentRow.Cells(dgcRenglon.Name).Value.ToString).Count > 0 Then
                Fenix_Mensajes_Pantalla.oMessageBox.MostrarError("No puede modificar un Item que imputa remitos. Modifique a traves del botón Imputar remitos.", "MOVIMIENTOS > FACTURAS > Modificar item", "", Nothing)
                Exit Sub
            End If

            If opCliente_registrado.Checked Then
                If Not Integer.TryParse(txtNumero_cliente.Text, numero_cliente) Then
                    MessageBox.Show("Número de cliente inválido.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Return
                End If

                If Not oTABLA_CLIENTES.EXISTE(numero_cliente) Then
                    MessageBox.Show("Número de cliente inexistente.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Return
                End If
            Else
                ' Unlike the add path, which sends Integer.MinValue, this path passes 0 to the
                ' dialog when there is no registered customer.
                numero_cliente = 0
            End If

            ' This local Short shadows the form-level counter of the same name inside this method.
            ' Editing a line therefore never changes the numbering used for new lines.
            Dim renglon As Short

            renglon = CType(dg.CurrentRow.Cells(dgcRenglon.Name).Value, Short)

            If renglon = 0 Then ' Si no se apreto enter todavia con ese codigo en el renglon, aún no está confirmado.
                oMessageBox.MostrarError("No puede modificar un renglón que aún no está confirmado.", "Modificar ítem de factura en Comprobantes A.", "Confirme el renglón moviendo el foco hacia abajo.", Nothing)
                Return
            End If

            Dim dsVentasRenglonRowEdit As DataSetMovimientos_ventas_facturas.ITEMSRow

            ' Select returns the ITEMS rows whose RENGLON matches, and the first one is kept. That
            ' same row object is updated after the dialog, so it keeps its place in the table and
            ' in the grid.
            dsVentasRenglonRowEdit = CType(dsMovimientos_ventas_factura.ITEMS.Select("RENGLON = '" & renglon.ToString & "'")(0), DataSetMovimientos_ventas_facturas.ITEMSRow)

            If oConfiguracionLocalEmpresa.TIPO_PRECIO_VENTA_MANUAL_FACTURA_A = TiposPrecioManualVentaENUM.SIMPLE Then
                With frmMovimientos_ventas_facturas_items_base

                    ' PARAMETRO_NUEVO False puts the dialog in edit mode. The stored line values
                    ' are pushed into its controls before ShowDialog.
                    .PARAMETRO_NUEVO = False

                    ' Seteo antes de cargar porque el mismo clase setea codigo_lista_precios al cargarDatos.
                    .PARAMETRO_NUMERO_CLIENTE = numero_cliente
                    .PARAMETRO_CODIGO_LISTA_PRECIOS = txtCodigo_lista_precios.SelectedValue
                    .PARAMETRO_TIPO_CONDICION_IVA = CType(txtTipo_condicion_iva.SelectedValue, Byte)
                    .PARAMETRO_REGISTRO_PERFIL_VENTA = PARAMETRO_REGISTRO_PERFIL_VENTAS
                    .PARAMETRO_CANTIDAD_REMITIDO = dsVentasRenglonRowEdit.CANTIDAD_REMITIDO

                    .PARAMETRO_TIPO_FORMA_EMISION = Me.PARAMETRO_TIPO_FORMA_EMISION

                    .PARAMETRO_TIPO_BENEFICIO_DCTO_567_2019 = TIPO_BENEFICIO_DCTO_567_2019

                    ' The controls are filled from the stored row. The VAT description is looked
                    ' up again in oTIPOS_PORCENTAJE_IVA by casting the stored type to
                    ' TiposPorcentajeIvaENUM.
                    .txtCodigo.Text = dsVentasRenglonRowEdit.CODIGO
                    .txtDescripcion.Text = dsVentasRenglonRowEdit.DESCRIPCION
                    .txtTipo_unidad_medida.Text = dsVentasRenglonRowEdit.TIPO_UNIDAD_MEDIDA.ToString
                    .txtTipo_porcentaje_iva.Text = dsVentasRenglonRowEdit.TIPO_PORCENTAJE_IVA.ToString
                    .txtDescripcion_tipo_porcentaje_iva.Text = oTIPOS_PORCENTAJE_IVA.SELECT_DESCRIPCION(CType(dsVentasRenglonRowEdit.TIPO_PORCENTAJE_IVA, TiposPorcentajeIvaENUM))
                    .txtPorcentaje_iva.Text = dsVentasRenglonRowEdit.PORCENTAJE_IVA.ToString
                    .txtCantidad.Text = dsVentasRenglonRowEdit.CANTIDAD
                    .txtPrecio_neto.Text = dsVentasRenglonRowEdit.PRECIO_NETO
                    .txtPorcentaje_bonificacion.Text = dsVentasRenglonRowEdit.PORCENTAJE_BONIFICACION
                    .txtImporte_bonificacion.Text = dsVentasRenglonRowEdit.IMPORTE_BONIFICACION_NETO
                    .txtImpuesto_interno_fijo.Text = dsVentasRenglonRowEdit.IMPUESTO_INTERNO_FIJO.ToString
                    .txtImpuesto_iclygn.Text = dsVentasRenglonRowEdit.IMPUESTO_ICLYGN.ToString
                    .txtImpuesto_th.Text = dsVentasRenglonRowEdit.IMPUESTO_TH.ToString
                    .txtPorcentaje_impuesto_interno.Text = dsVentasRenglonRowEdit.PORCENTAJE_IMPUESTO_INTERNO.ToString
                    .txtNumero_lote.Text = dsVentasRenglonRowEdit.NUMERO_LOTE
                    .TIPO_ITEM_STOCK = dsVentasRenglonRowEdit.TIPO_ITEM_STOCK
                    .ShowDialog()

                    ' On acceptance the row is updated in place. In this base branch PRECIO_NETO,
                    ' PORCENTAJE_BONIFICACION and IMPORTE_BONIFICACION_NETO take the dialog text
                    ' as typed, without the Format step used when adding.
                    If Not .CANCELADO Then
                        If Not .CANCELADO Then

                            dsVentasRenglonRowEdit.CODIGO = .txtCodigo.Text
                            dsVentasRenglonRowEdit.DESCRIPCION = .txtDescripcion.Text
                            dsVentasRenglonRowEdit.TIPO_PORCENTAJE_IVA = Byte.Parse(.txtTipo_porcentaje_iva.Text)
                            dsVentasRenglonRowEdit.PORCENTAJE_IVA = .PORCENTAJE_IVA()
                            dsVentasRenglonRowEdit.TIPO_UNIDAD_MEDIDA = Short.Parse(.txtTipo_unidad_medida.Text)
                            dsVentasRenglonRowEdit.UNIDAD_MEDIDA = .txtUnidad_medida.Text
                            ' The tax figures are re-read for the possibly changed code, so
                            ' switching the item on an existing line also switches its taxes.
                            dsVentasRenglonRowEdit.PORCENTAJE_IMPUESTO_INTERNO = oTABLA_ITEMS_VENTA.SELECT_PORCENTAJE_IMPUESTO_INTERNO(.txtCodigo.Text)
                            dsVentasRenglonRowEdit.IMPUESTO_INTERNO_FIJO = oTABLA_ITEMS_VENTA.SELECT_IMPUESTO_INTERNO_FIJO(.txtCodigo.Text)
                            dsVentasRenglonRowEdit.IMPUESTO_ICLYGN = oTABLA_ITEMS_VENTA.SELECT_IMPUESTO_ICLYGN(.txtCodigo.Text)
                            dsVentasRenglonRowEdit.IMPUESTO_TH = oTABLA_ITEMS_VENTA.SELECT_IMPUESTO_TH(.txtCodigo.Text)
                            dsVentasRenglonRowEdit.CANTIDAD = Format(Decimal.Parse(.txtCantidad.Text), mDB.FORMATO_NUMERICO_SIMPLE(DECIMALES_CANTIDAD))
                            dsVentasRenglonRowEdit.PRECIO_NETO = .txtPrecio_neto.Text
                            dsVentasRenglonRowEdit.PORCENTAJE_BONIFICACION = .txtPorcentaje_bonificacion.Text
                            dsVentasRenglonRowEdit.IMPORTE_BONIFICACION_NETO = .txtImporte_bonificacion.Text

                            dsVentasRenglonRowEdit.NUMERO_LOTE = .txtNumero_lote.Text
                            dsVentasRenglonRowEdit.TIPO_ITEM_STOCK = .TIPO_ITEM_STOCK
                            dsVentasRenglonRowEdit.CODIGO_LISTA_PRECIOS = txtCodigo_lista_precios.SelectedValue
                            ' The list price is looked up again for the current code and price
                            ' list, so it reflects any change of item or list made during the
                            ' edit.
                            dsVentasRenglonRowEdit.PRECIO_TABLA_ITEMS = oTABLA_ITEMS_VENTA_PRECIOS.SELECT_PRECIO(.txtCodigo.Text, Me.txtCodigo_lista_precios.SelectedValue)

                            TOTALIZA()

                        End If
                    End If

                    .Dispose()
                End With
            Else
                ' The final-price dialog is loaded with the stored PRECIO_FINAL and
                ' IMPORTE_BONIFICACION_FINAL. On acceptance the net values written back come from
                ' its PRECIO_NETO and IMPORTE_BONIFICACION_NETO members.
                With frmMovimientos_ventas_facturas_items_final

                    .PARAMETRO_NUEVO = False
                    .PARAMETRO_CANTIDAD_REMITIDO = dsVentasRenglonRowEdit.CANTIDAD_REMITIDO
                    .PARAMETRO_TIPO_FORMA_EMISION = Me.PARAMETRO_TIPO_FORMA_EMISION

                    ' Seteo antes de cargar porque el mismo clase setea codigo_lista_precios al cargarDatos.
                    .PARAMETRO_NUMERO_CLIENTE = numero_cliente
                    ' Here the price list value is converted to Integer explicitly before it is
                    ' handed to the dialog.
                    .PARAMETRO_CODIGO_LISTA_PRECIOS = CType(Me.txtCodigo_lista_precios.SelectedValue, Integer)
                    .PARAMETRO_REGISTRO_PERFIL_VENTA = PARAMETRO_REGISTRO_PERFIL_VENTAS
                    .PARAMETRO_TIPO_CONDICION_IVA = CType(Me.txtTipo_condicion_iva.SelectedValue, Byte)
                    .PARAMETRO_TIPO_BENEFICIO_DCTO_567_2019 = TIPO_BENEFICIO_DCTO_567_2019

                    .txtCodigo.Text = dsVentasRenglonRowEdit.CODIGO
                    .txtDescripcion.Text = dsVentasRenglonRowEdit.DESCRIPCION
                    .txtTipo_unidad_medida.Text = dsVentasRenglonRowEdit.TIPO_UNIDAD_MEDIDA.ToString
                    .txtTipo_porcentaje_iva.Text = dsVentasRenglonRowEdit.TIPO_PORCENTAJE_IVA.ToString
                    .txtDescripcion_tipo_porcentaje_iva.Text = oTIPOS_PORCENTAJE_IVA.SELECT_DESCRIPCION(CType(dsVentasRenglonRowEdit.TIPO_PORCENTAJE_IVA, TiposPorcentajeIvaENUM))
                    .txtPorcentaje_iva.Text = dsVentasRenglonRowEdit.PORCENTAJE_IVA.ToString
                    .txtCantidad.Text = dsVentasRenglonRowEdit.CANTIDAD
                    ' The final price, not the net price, is what this dialog shows for editing.
                    .txtPrecio_final.Text = dsVentasRenglonRowEdit.PRECIO_FINAL
                    .txtPorcentaje_bonificacion.Text = dsVentasRenglonRowEdit.PORCENTAJE_BONIFICACION
                    .txtImporte_bonificacion.Text = dsVentasRenglonRowEdit.IMPORTE_BONIFICACION_FINAL
                    .txtImpuesto_interno_fijo.Text = dsVentasRenglonRowEdit.IMPUESTO_INTERNO_FIJO.ToString
                    .txtImpuesto_iclygn.Text = dsVentasRenglonRowEdit.IMPUESTO_ICLYGN.ToString
                    .txtImpuesto_th.Text = dsVentasRenglonRowEdit.IMPUESTO_TH.ToString
                    .txtPorcentaje_impuesto_interno.Text = dsVentasRenglonRowEdit.PORCENTAJE_IMPUESTO_INTERNO.ToString
                    .txtNumero_lote.Text = dsVentasRenglonRowEdit.NUMERO_LOTE
                    .TIPO_ITEM_STOCK = dsVentasRenglonRowEdit.TIPO_ITEM_STOCK
                    .ShowDialog()

                    If Not .CANCELADO Then
                        dsVentasRenglonRowEdit.CODIGO = .txtCodigo.Text
                        dsVentasRenglonRowEdit.DESCRIPCION = .txtDescripcion.Text
                        dsVentasRenglonRowEdit.TIPO_UNIDAD_MEDIDA = Short.Parse(.txtTipo_unidad_medida.Text)
                        dsVentasRenglonRowEdit.UNIDAD_MEDIDA = .txtUnidad_medida.Text
                        dsVentasRenglonRowEdit.PORCENTAJE_IMPUESTO_INTERNO = oTABLA_ITEMS_VENTA.SELECT_PORCENTAJE_IMPUESTO_INTERNO(.txtCodigo.Text)
                        dsVentasRenglonRowEdit.IMPUESTO_INTERNO_FIJO = oTABLA_ITEMS_VENTA.SELECT_IMPUESTO_INTERNO_FIJO(.txtCodigo.Text)
                        dsVentasRenglonRowEdit.IMPUESTO_ICLYGN = oTABLA_ITEMS_VENTA.SELECT_IMPUESTO_ICLYGN(.txtCodigo.Text)
                        dsVentasRenglonRowEdit.IMPUESTO_TH = oTABLA_ITEMS_VENTA.SELECT_IMPUESTO_TH(.txtCodigo.Text)
                        dsVentasRenglonRowEdit.CANTIDAD = Format(Decimal.Parse(.txtCantidad.Text), mDB.FORMATO_NUMERICO_SIMPLE(DECIMALES_CANTIDAD))
                        ' The net price is formatted with DECIMALES_PRECIO, as on the add path.
                        dsVentasRenglonRowEdit.PRECIO_NETO = Format(.PRECIO_NETO(), mDB.FORMATO_NUMERICO_SIMPLE(DECIMALES_PRECIO))
                        dsVentasRenglonRowEdit.PORCENTAJE_BONIFICACION = .txtPorcentaje_bonificacion.Text
                        ' The net discount uses a fixed two-decimal pattern with grouping. For
                        ' example, 1234.5 becomes 1,234.50 under a culture with comma grouping and
                        ' a dot decimal separator.
                        dsVentasRenglonRowEdit.IMPORTE_BONIFICACION_NETO = Format(.IMPORTE_BONIFICACION_NETO, "###,###,##0.00")
                        dsVentasRenglonRowEdit.TIPO_PORCENTAJE_IVA = Byte.Parse(.txtTipo_porcentaje_iva.Text)
                        dsVentasRenglonRowEdit.PORCENTAJE_IVA = Decimal.Parse(.txtPorcentaje_iva.Text)
                        dsVentasRenglonRowEdit.NUMERO_LOTE = .txtNumero_lote.Text
                        dsVentasRenglonRowEdit.TIPO_ITEM_STOCK = .TIPO_ITEM_STOCK
                        dsVentasRenglonRowEdit.CODIGO_LISTA_PRECIOS = txtCodigo_lista_precios.SelectedValue
                        dsVentasRenglonRowEdit.PRECIO_TABLA_ITEMS = oTABLA_ITEMS_VENTA_PRECIOS.SELECT_PRECIO(.txtCodigo.Text, Me.txtCodigo_lista_precios.SelectedValue)

                        TOTALIZA()
                    End If

                    ' As in the other branches, the default instance is disposed so the next edit
                    ' or add starts from a fresh dialog.
                    .Dispose()
                End With
            End If
        End If
    End Sub
End Class

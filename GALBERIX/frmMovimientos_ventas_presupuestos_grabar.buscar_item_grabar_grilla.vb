' Builds the item grid of a sales quote and saves the quote header. Items reach the grid in two
' ways. The search button runs a quick lookup and an item dialog, then appends a typed row to
' dtITEMS. Typing a code into the grid lets CellValidating fill the row from the item and price
' tables. Both ways need a selected price list, and both get the final price from
' CALCULA_PRECIO_FINAL using the net price, the VAT percent and four per-item tax values. The save
' reads the shared renglon counter, PARAMETRO_REGISTRO (0 means a new quote) and the SUMA_ totals,
' and writes everything in one SQL transaction.
Imports Fenix_Datos_GT.mDB
Imports Fenix_Datos_GT.mTiposGeneral
Imports Fenix_Datos_GT.oTABLA_ITEMS_VENTA_TIPOS_ITEM_STOCK
Imports Fenix_Datos_GT.mVariablesGlobales
Imports Fenix_Datos_GT
Imports System.Data.SqlClient

Partial Public Class frmMovimientos_ventas_presupuestos_grabar
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Adds one item through dialogs instead of typing in the grid. If a grid edit is pending, it
    ''' discards that edit and stops. Otherwise it checks the client and the price list, runs the
    ''' quick search, opens the item dialog prefilled with the chosen code, and builds a new ITEMS
    ''' row from the dialog's fields. That row gets the next RENGLON. Any failed check ends the
    ''' click with a message and no row added.
    ''' </summary>
    Private Sub BuscarItemVentaToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BuscarItemVentaToolStripButton1.Click

        Dim oFrmBuscarItemsCpaPrecioLocal As frmMovimientos_ventas_presupuestos_grabar_item
        Dim PARAMETRO_CODIGO_ITEM_RESULTANTE As String
        If dg.IsCurrentRowDirty Then
            dg.CancelEdit()
            ' CancelEdit reverts only the pending edit of the current row. The
            ' click then ends without searching, so the user must press again.
            bsITEMS.CancelEdit()
            Exit Sub
        End If

        ' A registered client's number must parse as an integer and exist in the clients table. An
        ' eventual client is sent to the dialog as Integer.MinValue, which marks "no client".
        Dim PARAMETRO_NUMERO_CLIENTE As Integer
        If opCliente_registrado.Checked Then
            If Integer.TryParse(txtNumero_cliente.Text, PARAMETRO_NUMERO_CLIENTE) = False Then
                MessageBox.Show("Número de cliente inválido.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
            If oTABLA_CLIENTES.EXISTE(PARAMETRO_NUMERO_CLIENTE) = False Then
                MessageBox.Show("Número de cliente inexistente.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
        Else
            PARAMETRO_NUMERO_CLIENTE = Integer.MinValue
        End If
        ' SelectedIndex -1 means no list is chosen. The search, the dialog price and the row's
        ' CODIGO_LISTA_PRECIOS all depend on the list, so the click stops and focuses the combo.
        If txtCodigo_lista_precios.SelectedIndex = -1 Then
            MessageBox.Show("Indique el código de lista de precios.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtCodigo_lista_precios.Focus()
            Exit Sub
        End If
        ' Facil takes the list code and returns an item code. An empty result skips the dialog
        ' entirely and leaves the grid unchanged.
        PARAMETRO_CODIGO_ITEM_RESULTANTE = oBuscar_items_venta_con_precio.Facil(CInt(txtCodigo_lista_precios.SelectedValue))
        If PARAMETRO_CODIGO_ITEM_RESULTANTE <> "" Then
            oFrmBuscarItemsCpaPrecioLocal = frmMovimientos_ventas_presupuestos_grabar_item
            oFrmBuscarItemsCpaPrecioLocal.txtCodigo.Text = PARAMETRO_CODIGO_ITEM_RESULTANTE
            ' These values let the dialog price the item for this client, list, VAT condition and
            ' benefit type before the user confirms.
            oFrmBuscarItemsCpaPrecioLocal.PARAMETRO_NUMERO_CLIENTE = PARAMETRO_NUMERO_CLIENTE
            oFrmBuscarItemsCpaPrecioLocal.PARAMETRO_CODIGO_LISTA_PRECIOS = CInt(txtCodigo_lista_precios.SelectedValue)
            oFrmBuscarItemsCpaPrecioLocal.PARAMETRO_TIPO_CONDICION_IVA = CByte(txtTipo_condicion_iva.SelectedValue)
            oFrmBuscarItemsCpaPrecioLocal.PARAMETRO_TIPO_BENEFICIO_DCTO_567_2019 = TIPO_BENEFICIO_INSCRIPTOS_DCTO_567_2019
            oFrmBuscarItemsCpaPrecioLocal.ShowDialog()
            ' CANCELADO False means the user confirmed the dialog. Only then is anything read from
            ' it or added to the grid.
            If oFrmBuscarItemsCpaPrecioLocal.CANCELADO = False Then
                If oFrmBuscarItemsCpaPrecioLocal.CANCELADO = False Then
                    PARAMETRO_CODIGO_ITEM_RESULTANTE = oFrmBuscarItemsCpaPrecioLocal.txtCodigo.Text
                    ' Decimal.Parse uses the current culture and throws if the dialog's text is
                    ' not a number in that format.
                    Dim PARAMETRO_PRECIO_NETO As Decimal = Decimal.Parse(oFrmBuscarItemsCpaPrecioLocal.txtPrecio_neto.Text)
                    Dim PARAMETRO_PORCENTAJE_IVA As Decimal = Decimal.Parse(oFrmBuscarItemsCpaPrecioLocal.txtPorcentaje_iva_valor.Text)
                    Dim PARAMETRO_PRECIO_FINAL As Decimal

                    PARAMETRO_PRECIO_FINAL = CALCULA_PRECIO_FINAL(PARAMETRO_PRECIO_NETO, PARAMETRO_PORCENTAJE_IVA,
                                                               oTABLA_ITEMS_VENTA.SELECT_PORCENTAJE_IMPUESTO_INTERNO(PARAMETRO_CODIGO_ITEM_RESULTANTE), oTABLA_ITEMS_VENTA.SELECT_IMPUESTO_INTERNO_FIJO(PARAMETRO_CODIGO_ITEM_RESULTANTE), oTABLA_ITEMS_VENTA.SELECT_IMPUESTO_ICLYGN(PARAMETRO_CODIGO_ITEM_RESULTANTE), oTABLA_ITEMS_VENTA.SELECT_IMPUESTO_TH(PARAMETRO_CODIGO_ITEM_RESULTANTE))

                    renglon += 1
                    Dim oRow As DataSetMovimientos_ventas_presupuesto.ITEMSRow
                    oRow = dtITEMS.NewITEMSRow
                    oRow.RENGLON = renglon
                    oRow.CODIGO = oFrmBuscarItemsCpaPrecioLocal.txtCodigo.Text
                    oRow.DESCRIPCION = oFrmBuscarItemsCpaPrecioLocal.txtDescripcion.Text
                    oRow.TIPO_UNIDAD_MEDIDA = Short.Parse(oFrmBuscarItemsCpaPrecioLocal.txtTipo_unidad_medida.Text)
                    oRow.UNIDAD_MEDIDA = oFrmBuscarItemsCpaPrecioLocal.txtUnidad_medida.Text
                    oRow.PORCENTAJE_IMPUESTO_INTERNO = oTABLA_ITEMS_VENTA.SELECT_PORCENTAJE_IMPUESTO_INTERNO(PARAMETRO_CODIGO_ITEM_RESULTANTE)
                    oRow.IMPUESTO_INTERNO_FIJO = oTABLA_ITEMS_VENTA.SELECT_IMPUESTO_INTERNO_FIJO(PARAMETRO_CODIGO_ITEM_RESULTANTE)
                    oRow.IMPUESTO_ICLYGN = oTABLA_ITEMS_VENTA.SELECT_IMPUESTO_ICLYGN(PARAMETRO_CODIGO_ITEM_RESULTANTE)
                    oRow.IMPUESTO_TH = oTABLA_ITEMS_VENTA.SELECT_IMPUESTO_TH(PARAMETRO_CODIGO_ITEM_RESULTANTE)
                    ' Format rounds the quantity to the decimals FORMATO_CANTIDAD shows. The
                    ' resulting string is then converted implicitly to the column's type.
                    oRow.CANTIDAD = Format(Decimal.Parse(oFrmBuscarItemsCpaPrecioLocal.txtCantidad.Text), FORMATO_CANTIDAD)
                    oRow.PRECIO_NETO = oFrmBuscarItemsCpaPrecioLocal.txtPrecio_neto.Text
                    oRow.PRECIO_FINAL = Format(PARAMETRO_PRECIO_FINAL, FORMATO_PRECIO)
                    oRow.PORCENTAJE_BONIFICACION = oFrmBuscarItemsCpaPrecioLocal.txtPorcentaje_bonificacion.Text
                    oRow.IMPORTE_BONIFICACION = oFrmBuscarItemsCpaPrecioLocal.txtImporte_bonificacion_neto.Text
                    oRow.TIPO_PORCENTAJE_IVA = Byte.Parse(oFrmBuscarItemsCpaPrecioLocal.txtTipo_porcentaje_iva.Text)
                    oRow.PORCENTAJE_IVA = oFrmBuscarItemsCpaPrecioLocal.PORCENTAJE_IVA
                    oRow.TIPO_ITEM_STOCK = oFrmBuscarItemsCpaPrecioLocal.TIPO_ITEM_STOCK
                    oRow.CODIGO_LISTA_PRECIOS = CInt(txtCodigo_lista_precios.SelectedValue)
                    ' PRECIO_TABLA_ITEMS is read directly from the price table for this item and
                    ' list. It therefore keeps the list price apart from the net price taken from
                    ' the dialog.
                    oRow.PRECIO_TABLA_ITEMS = oTABLA_ITEMS_VENTA_PRECIOS.SELECT_PRECIO(PARAMETRO_CODIGO_ITEM_RESULTANTE, CInt(txtCodigo_lista_precios.SelectedValue))

                    dtITEMS.AddITEMSRow(oRow)
                    ' Find on RENGLON moves the binding source, and so the grid cursor, onto the
                    ' new row. This relies on renglon values being unique within dtITEMS.
                    bsITEMS.Position = bsITEMS.Find("RENGLON", renglon)
                    ' Totals are recalculated after every added row so the SUMA_ values used by
                    ' the save match the grid.
                    Me.TOTALIZA(True)
                End If
            End If
            ' The dialog is disposed whether it was confirmed or cancelled.
            oFrmBuscarItemsCpaPrecioLocal.Dispose()
            oFrmBuscarItemsCpaPrecioLocal = Nothing
        End If
    End Sub

    Private Sub cmdImpuestos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    ''' <summary>
    ''' Key handling for the price-list combo is delegated to the shared KeyPressed routine with
    ''' argument 0.
    ''' </summary>
    Private Sub txtCodigo_lista_precios_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodigo_lista_precios.KeyPress
        KeyPressed(e, 0)
    End Sub

    ''' <summary>
    ''' Reuses the add-client menu handler so the button and the menu behave alike.
    ''' </summary>
    Private Sub cmdNuevo_cliente_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNuevo_cliente.Click
        AgregarClienteToolStripMenuItem_Click(sender, e)
    End Sub

    ''' <summary>
    ''' CheckedChanged also fires when the option is unchecked, so this work runs only on switching
    ''' to an eventual client. It enables manual identity entry, disables the client number and its
    ''' search, clears the address and resets the discount to zero. It also restores the price list
    ''' from PARAMETRO_CODIGO_LISTA_PRECIOS, or clears the list when none is set.
    ''' </summary>
    Private Sub opClienteEventual_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles opCliente_eventual.CheckedChanged
        If opCliente_eventual.Checked Then
            Me.txtTipo_documento.Enabled = True
            txtNumero_documento.Enabled = True
            Me.txtNombre.Enabled = True
            Me.txtTipo_condicion_iva.Enabled = True
            Me.txtNumero_cliente.Enabled = False
            cmdBuscarCliente.Enabled = False
            Me.txtNumero_cliente.Text = ""
            Me.txtNombre.Text = ""
            Me.txtTipo_condicion_iva.SelectedIndex = -1
            Me.txtCondicion_venta.SelectedValue = CInt(TiposCondicionVentaENUM.Contado) 'En la venta rapida a cliente identificado se usa siempre la cond de venta contado y no agarra de las condiciones de vta de la ficha del cliente
            txtCalle.Text = ""
            txtNumero_casa.Text = ""
            txtPiso.Text = ""
            txtDpto.Text = ""
            txtLocalidad.Text = ""
            txtCP.Text = ""
            txtCodigo_provincia.SelectedIndex = -1

            Me.txtTipo_condicion_iva.SelectedValue = CInt(TiposCondicionIVAClientesENUM.Inscripto)
            Me.txtTipo_documento.SelectedValue = TiposDocumentoENUM.Documento_nacional_de_identidad

            ' Integer.MinValue means no default list, so the combo is left with no selection.
            If PARAMETRO_CODIGO_LISTA_PRECIOS <> Integer.MinValue Then
                txtCodigo_lista_precios.SelectedValue = PARAMETRO_CODIGO_LISTA_PRECIOS
            Else
                txtCodigo_lista_precios.SelectedIndex = -1
            End If
            ' Format follows the current culture's separators, giving zero with two decimals such
            ' as 0.00 or 0,00.
            txtPorcentaje_descuento.Text = Format(0, "###,###,##0.00")
            ErrorDatosToolStripStatusLabel2.Text = ""
            txtNombre.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Saves only when ValidaDatos passes. When PanelNumero is hidden, the date is today, NUMERO1
    ''' is the point of sale and NUMERO2 is the stored counter plus one. Otherwise all three come
    ''' from the text boxes. The header is then inserted or updated inside one transaction.
    ''' Afterwards the number is shown or a confirmation appears, and the form is hidden.
    ''' </summary>
    Private Sub cmdGrabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdGrabar.Click
        Dim PARAMETRO_CODIGO_PROVINCIA As Short
        Dim PARAMETRO_NUMERO_CLIENTE As Integer
        Dim ES_NUEVO As Boolean
        If ValidaDatos() Then
            If PanelNumero.Visible = False Then
                FECHA = Date.Today
                NUMERO1 = PARAMETRO_PUNTO_VENTA
                ' The next number is the counter plus one. For example, a counter of 41 gives 42,
                ' which UPDATE_NUMERO_PRESUPUESTO stores inside the transaction when the quote is
                ' inserted.
                NUMERO2 = oTABLA_PUNTOS_VENTA.SELECT_CONTADOR_PRESUPUESTOS(PARAMETRO_PUNTO_VENTA) + 1
            Else
                FECHA = Date.Parse(txtFecha.Text)
                NUMERO1 = Integer.Parse(txtNumero1.Text)
                NUMERO2 = Integer.Parse(txtNumero2.Text)
            End If
            PARAMETRO_CODIGO_PROVINCIA = txtCodigo_provincia.SelectedValue
            If opCliente_registrado.Checked Then
                PARAMETRO_NUMERO_CLIENTE = Integer.Parse(txtNumero_cliente.Text)
            Else
                ' An eventual client is saved with Integer.MinValue as its client number, the same
                ' marker used when searching items.
                PARAMETRO_NUMERO_CLIENTE = Integer.MinValue
            End If
            ' For document type 99, any document number is cleared before saving.
            If CShort(txtTipo_documento.SelectedValue) = 99 Then
                txtNumero_documento.Text = ""
            End If
            ' ES_NUEVO must be captured here, because INSERT overwrites PARAMETRO_REGISTRO with
            ' the new record id. After the save, the two cases could no longer be told apart.
            ES_NUEVO = (PARAMETRO_REGISTRO = 0)
            ' If anything throws before Commit, disposing the connection closes it, and SqlClient
            ' rolls back the open transaction. Neither the header nor the counter change is kept.
            Using oSQLConexionLocal As New SqlConnection(oDBCentral.CADENA_CONEXION_SQLSERVER_CENTRAL)
                oSQLConexionLocal.Open()
                Dim oTR As SqlClient.SqlTransaction
                oTR = oSQLConexionLocal.BeginTransaction
                ' The insert branch stores the returned id in PARAMETRO_REGISTRO, so a later save
                ' from the same form takes the update branch. Only the insert advances the
                ' point-of-sale counter.
                If PARAMETRO_REGISTRO = 0 Then
                    'INSERT
                    PARAMETRO_REGISTRO = oVENTAS_PRESUPUESTOS.INSERT(oTR, FECHA, NUMERO1, NUMERO2, PARAMETRO_NUMERO_CLIENTE, CByte(txtTipo_condicion_iva.SelectedValue), txtTipo_documento.SelectedValue, txtNumero_documento.Text, Me.txtNombre.Text, txtCalle.Text, txtNumero_casa.Text, txtPiso.Text, txtDpto.Text, txtLocalidad.Text, txtCP.Text, PARAMETRO_CODIGO_PROVINCIA, "", CByte(txtCondicion_venta.SelectedValue), CInt(txtCodigo_lista_precios.SelectedValue), Date.Parse(txtFecha_vigencia.Text), Decimal.Parse(txtPorcentaje_descuento.Text), Decimal.Parse(txtImporte_descuento.Text), SUMA_IMPORTE_GRAVADO, SUMA_IMPORTE_EXENTO, SUMA_IMPORTE_NO_GRAVADO, SUMA_IMPORTE_IVA, SUMA_IMPORTE_IMPUESTOS_INTERNOS, SUMA_IMPORTE_IMPUESTO_ICLYGN, SUMA_IMPORTE_IMPUESTO_TH, SUMA_IMPORTE_PERCEPCION_IVA, SUMA_IMPORTE_PERCEPCION_IIBB, SUMA_IMPORTE_PERCEPCION_MUNICIPAL, SUMA_IMPORTE_TOTAL, CByte(txtTipo_moneda.Text), Decimal.Parse(txtCotizacion_moneda.Text), txtDescripcion.Text, PARAMETRO_NUMERO_VENDEDOR, False, dsVENTAS_PRESUPUESTOS, Nothing)

                    ' ACTUALIZA EL CONTADOR DE COMPROBANTES
                    oTABLA_PUNTOS_VENTA.UPDATE_NUMERO_PRESUPUESTO(oTR, NUMERO1, CLng(NUMERO2))
                Else
                    ' UPDATE de la tabla VENTAS
                    oVENTAS_PRESUPUESTOS.UPDATE(oTR, PARAMETRO_NUMERO_LOCAL, PARAMETRO_REGISTRO, FECHA, NUMERO1, NUMERO2, PARAMETRO_NUMERO_CLIENTE, CByte(txtTipo_condicion_iva.SelectedValue), txtTipo_documento.SelectedValue, txtNumero_documento.Text, Me.txtNombre.Text, txtCalle.Text, txtNumero_casa.Text, txtPiso.Text, txtDpto.Text, txtLocalidad.Text, txtCP.Text, PARAMETRO_CODIGO_PROVINCIA, "", CByte(txtCondicion_venta.SelectedValue), CInt(txtCodigo_lista_precios.SelectedValue), Date.Parse(txtFecha_vigencia.Text), Decimal.Parse(txtPorcentaje_descuento.Text), Decimal.Parse(txtImporte_descuento.Text), SUMA_IMPORTE_GRAVADO, SUMA_IMPORTE_EXENTO, SUMA_IMPORTE_NO_GRAVADO, SUMA_IMPORTE_IVA, SUMA_IMPORTE_IMPUESTOS_INTERNOS, SUMA_IMPORTE_IMPUESTO_ICLYGN, SUMA_IMPORTE_IMPUESTO_TH, SUMA_IMPORTE_PERCEPCION_IVA, SUMA_IMPORTE_PERCEPCION_IIBB, SUMA_IMPORTE_PERCEPCION_MUNICIPAL, SUMA_IMPORTE_TOTAL, CByte(txtTipo_moneda.Text), Decimal.Parse(txtCotizacion_moneda.Text), txtDescripcion.Text, PARAMETRO_NUMERO_VENDEDOR, False, dsVENTAS_PRESUPUESTOS)
                End If
                ' One commit covers the header write and, for a new quote, the counter update, so
                ' they persist together.
                oTR.Commit()
            End Using
            ' A new quote shows its generated number, padded to 5 and 8 digits. For example,
            ' NUMERO1 3 and NUMERO2 42 display as 00003 and 00000042. An update only gets a
            ' confirmation message.
            If ES_NUEVO Then
                Dim oFrmMovimientos_ventas_facturas_mostrar_numero_factura_generado As frmMovimientos_ventas_facturas_mostrar_numero_factura_generado
                oFrmMovimientos_ventas_facturas_mostrar_numero_factura_generado = frmMovimientos_ventas_facturas_mostrar_numero_factura_generado
                oFrmMovimientos_ventas_facturas_mostrar_numero_factura_generado.Text = "PRESUPUESTO"
                oFrmMovimientos_ventas_facturas_mostrar_numero_factura_generado.txtTipo.Text = "PRESUPUESTO"
                oFrmMovimientos_ventas_facturas_mostrar_numero_factura_generado.txtNumero_punto_venta.Text = Format(NUMERO1, "00000")
                oFrmMovimientos_ventas_facturas_mostrar_numero_factura_generado.txtNumero_comprobante.Text = Format(NUMERO2, "00000000")
                oFrmMovimientos_ventas_facturas_mostrar_numero_factura_generado.ShowDialog()
                oFrmMovimientos_ventas_facturas_mostrar_numero_factura_generado.Dispose()
            Else
                MessageBox.Show("El registro ha sido grabado.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
            ' CANCELADO False marks a completed save. Hide keeps the form instance and its fields
            ' alive for whoever showed it.
            CANCELADO = False
            Me.Hide()
        End If
    End Sub

    ''' <summary>
    ''' Editing a cell requires a price list, because CellValidating prices items from it. While a
    ''' cell is being edited the toolbar is disabled, so the search button cannot add rows mid-edit.
    ''' </summary>
    Private Sub dg_CellBeginEdit(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles dg.CellBeginEdit
        If txtCodigo_lista_precios.SelectedValue Is Nothing Then
            MessageBox.Show("Debe indicar la lista de precios.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            e.Cancel = True
            Exit Sub
        End If
        Me.ToolStrip1.Enabled = False
    End Sub

    ''' <summary>
    ''' Acts only when the cell is in edit mode, so values set in code do not trigger it. Each
    ''' column case recalculates the cells that depend on the edited one. Unparsable prices or
    ''' amounts change nothing and do not cancel the edit.
    ''' </summary>
    Private Sub dg_CellValidating(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles dg.CellValidating
        ' RUTINA DE VALIDACION GENERAL
        Dim oRow As DataGridViewRow
        oRow = dg.Rows(e.RowIndex)
        If oRow.Cells(e.ColumnIndex).IsInEditMode Then
            Select Case e.ColumnIndex
                Case dgcCodigo.Index
                    ' An empty or unknown code leaves the row as it is and does not block leaving
                    ' the cell.
                    If e.FormattedValue.ToString <> "" Then
                        Dim PARAMETRO_CODIGO As String
                        PARAMETRO_CODIGO = e.FormattedValue.ToString
                        If oTABLA_ITEMS_VENTA.EXISTE(PARAMETRO_CODIGO) Then
                            Dim PARAMETRO_DESCRIPCION As String
                            Dim PARAMETRO_PORCENTAJE_IVA As Decimal
                            Dim PARAMETRO_PRECIO_NETO As Decimal
                            Dim PARAMETRO_PRECIO_FINAL As Decimal
                            Dim PARAMETRO_TIPO_PORCENTAJE_IVA As TiposPorcentajeIvaENUM

                            PARAMETRO_DESCRIPCION = oTABLA_ITEMS_VENTA.SELECT_DESCRIPCION(PARAMETRO_CODIGO, Nothing)
                            ' The VAT rate type depends on the client's VAT condition. Inscripto
                            ' clients also pass the benefit type, while every other condition uses
                            ' the other function.
                            If CByte(txtTipo_condicion_iva.SelectedValue) <> TiposCondicionIVAClientesENUM.Inscripto Then
                                PARAMETRO_TIPO_PORCENTAJE_IVA = DeterminarTipoPorcentajeIVADcto567ExeptoInscriptos(CType(CByte(txtTipo_condicion_iva.SelectedValue), TiposCondicionIVAClientesENUM), PARAMETRO_CODIGO)
                            Else
                                PARAMETRO_TIPO_PORCENTAJE_IVA = DeterminarTipoPorcentajeIVADcto567Inscriptos(CType(CByte(txtTipo_condicion_iva.SelectedValue), TiposCondicionIVAClientesENUM), TIPO_BENEFICIO_INSCRIPTOS_DCTO_567_2019, PARAMETRO_CODIGO)
                            End If
                            PARAMETRO_PORCENTAJE_IVA = oTIPOS_PORCENTAJE_IVA.SELECT_PORCENTAJE(PARAMETRO_TIPO_PORCENTAJE_IVA)
                            PARAMETRO_PRECIO_NETO = oTABLA_ITEMS_VENTA_PRECIOS.SELECT_PRECIO(PARAMETRO_CODIGO, CInt(txtCodigo_lista_precios.SelectedValue))
                            PARAMETRO_PRECIO_FINAL = CALCULA_PRECIO_FINAL(PARAMETRO_PRECIO_NETO, PARAMETRO_PORCENTAJE_IVA,
                                                                        oTABLA_ITEMS_VENTA.SELECT_PORCENTAJE_IMPUESTO_INTERNO(PARAMETRO_CODIGO), oTABLA_ITEMS_VENTA.SELECT_IMPUESTO_INTERNO_FIJO(PARAMETRO_CODIGO), oTABLA_ITEMS_VENTA.SELECT_IMPUESTO_ICLYGN(PARAMETRO_CODIGO), oTABLA_ITEMS_VENTA.SELECT_IMPUESTO_TH(PARAMETRO_CODIGO))

                            oRow.Cells(Me.dgcDescripcion.Index).Value = PARAMETRO_DESCRIPCION
                            oRow.Cells(dgcTipo_unidad_medida.Index).Value = oTABLA_ITEMS_VENTA.SELECT_TIPO_UNIDAD_MEDIDA(PARAMETRO_CODIGO)
                            oRow.Cells(Me.dgcUnidad_medida.Index).Value = oTABLA_ITEMS_VENTA.SELECT_UNIDAD_MEDIDA(PARAMETRO_CODIGO, Nothing)
                            oRow.Cells(Me.dgcTipo_porcentaje_iva.Index).Value = PARAMETRO_TIPO_PORCENTAJE_IVA
                            oRow.Cells(Me.dgcPorcentaje_iva.Index).Value = PARAMETRO_PORCENTAJE_IVA
                            oRow.Cells(Me.dgcPorcentaje_impuesto_interno.Index).Value = oTABLA_ITEMS_VENTA.SELECT_PORCENTAJE_IMPUESTO_INTERNO(PARAMETRO_CODIGO)
                            oRow.Cells(Me.dgcImpuesto_interno_fijo.Index).Value = oTABLA_ITEMS_VENTA.SELECT_IMPUESTO_INTERNO_FIJO(PARAMETRO_CODIGO)
                            oRow.Cells(Me.dgcImpuesto_iclygn.Index).Value = oTABLA_ITEMS_VENTA.SELECT_IMPUESTO_ICLYGN(PARAMETRO_CODIGO)
                            oRow.Cells(Me.dgcImpuesto_th.Index).Value = oTABLA_ITEMS_VENTA.SELECT_IMPUESTO_TH(PARAMETRO_CODIGO)
                            ' A freshly coded row starts with quantity 1 and zero bonification in
                            ' both percent and amount.
                            oRow.Cells(Me.dgcCantidad.Index).Value = Format(1, FORMATO_NUMERICO_SIMPLE(DECIMALES_CANTIDAD))
                            oRow.Cells(Me.dgcPrecio_neto.Index).Value = Format(PARAMETRO_PRECIO_NETO, FORMATO_NUMERICO_SIMPLE(DECIMALES_PRECIO))
                            oRow.Cells(Me.dgcPrecio_final.Index).Value = Format(PARAMETRO_PRECIO_FINAL, FORMATO_NUMERICO_SIMPLE(DECIMALES_PRECIO))
                            oRow.Cells(Me.dgcPorcentaje_bonificacion.Index).Value = Format(0, FORMATO_NUMERICO_SIMPLE(2))
                            oRow.Cells(Me.dgcImporte_bonificacion.Index).Value = Format(0, FORMATO_NUMERICO_SIMPLE(2))
                            oRow.Cells(dgcCodigo_lista_precios.Name).Value = CInt(txtCodigo_lista_precios.SelectedValue)
                            oRow.Cells(dgcPrecio_tabla_items.Name).Value = oTABLA_ITEMS_VENTA_PRECIOS.SELECT_PRECIO(PARAMETRO_CODIGO, CInt(txtCodigo_lista_precios.SelectedValue))
                            Dim Tipo_item_stock_aux As String

                            ' Items with stock types need the user to pick one. Picking none
                            ' cancels validation, which keeps the cell in edit mode even though
                            ' the other cells above are already filled.
                            If oTABLA_ITEMS_VENTA_TIPOS_ITEM_STOCK.EXISTE(PARAMETRO_CODIGO) Then
                                oBuscarTiposItemStock.Buscar(PARAMETRO_CODIGO)
                                If oBuscarTiposItemStock.TIPO = String.Empty Then
                                    e.Cancel = True
                                    Exit Sub
                                End If
                                Tipo_item_stock_aux = oBuscarTiposItemStock.TIPO
                            Else
                                Tipo_item_stock_aux = String.Empty
                            End If
                            oRow.Cells(dgcTipo_item_stock.Name).Value = Tipo_item_stock_aux
                        End If
                    End If
                ' Editing the net price recomputes the final price. The dot is replaced with the
                ' culture's decimal separator, so "12.5" becomes "12,5" under a comma culture and
                ' parses as 12.5.
                Case dgcPrecio_neto.Index
                    If oRow.Cells(Me.dgcCodigo.Index).Value.ToString <> "" Then
                        If oTABLA_ITEMS_VENTA.EXISTE(oRow.Cells(Me.dgcCodigo.Index).Value.ToString) Then
                            Dim PARAMETRO_CODIGO As String
                            Dim PARAMETRO_PRECIO_NETO As Decimal
                            Dim PARAMETRO_PORCENTAJE_IVA As Decimal
                            Dim PARAMETRO_PRECIO_FINAL As Decimal

                            PARAMETRO_CODIGO = oRow.Cells(Me.dgcCodigo.Index).Value.ToString
                            If Decimal.TryParse(Replace(e.FormattedValue.ToString, ".", Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator), PARAMETRO_PRECIO_NETO) Then
                                ' The VAT percent comes from the row's cell, which the code case
                                ' filled when the item was entered.
                                PARAMETRO_PORCENTAJE_IVA = CDec(oRow.Cells(Me.dgcPorcentaje_iva.Index).Value)
                                PARAMETRO_PRECIO_FINAL = CALCULA_PRECIO_FINAL(PARAMETRO_PRECIO_NETO, PARAMETRO_PORCENTAJE_IVA, oTABLA_ITEMS_VENTA.SELECT_PORCENTAJE_IMPUESTO_INTERNO(PARAMETRO_CODIGO), oTABLA_ITEMS_VENTA.SELECT_IMPUESTO_INTERNO_FIJO(PARAMETRO_CODIGO), oTABLA_ITEMS_VENTA.SELECT_IMPUESTO_ICLYGN(PARAMETRO_CODIGO), oTABLA_ITEMS_VENTA.SELECT_IMPUESTO_TH(PARAMETRO_CODIGO))
                                oRow.Cells(Me.dgcPrecio_final.Index).Value = Format(PARAMETRO_PRECIO_FINAL, FORMATO_NUMERICO_SIMPLE(DECIMALES_PRECIO))
                            End If
                        End If
                    End If
                ' The inverse of the net-price case: a typed final price is turned back into a net
                ' price with CALCULA_PRECIO_NETO, using the same item taxes.
                Case dgcPrecio_final.Index
                    If oRow.Cells(Me.dgcCodigo.Index).Value.ToString <> "" Then
                        If oTABLA_ITEMS_VENTA.EXISTE(oRow.Cells(Me.dgcCodigo.Index).Value.ToString) Then
                            Dim PARAMETRO_CODIGO As String
                            Dim PARAMETRO_PRECIO_FINAL As Decimal
                            Dim PARAMETRO_PORCENTAJE_IVA As Decimal
                            Dim PARAMETRO_PRECIO_NETO As Decimal
                            PARAMETRO_CODIGO = oRow.Cells(Me.dgcCodigo.Index).Value.ToString
                            If Decimal.TryParse(Replace(e.FormattedValue.ToString, ".", Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator), PARAMETRO_PRECIO_FINAL) Then
                                PARAMETRO_PORCENTAJE_IVA = CDec(oRow.Cells(Me.dgcPorcentaje_iva.Index).Value)
                                PARAMETRO_PRECIO_NETO = CALCULA_PRECIO_NETO(PARAMETRO_PRECIO_FINAL, PARAMETRO_PORCENTAJE_IVA, oTABLA_ITEMS_VENTA.SELECT_PORCENTAJE_IMPUESTO_INTERNO(PARAMETRO_CODIGO), oTABLA_ITEMS_VENTA.SELECT_IMPUESTO_INTERNO_FIJO(PARAMETRO_CODIGO), oTABLA_ITEMS_VENTA.SELECT_IMPUESTO_ICLYGN(PARAMETRO_CODIGO), oTABLA_ITEMS_VENTA.SELECT_IMPUESTO_TH(PARAMETRO_CODIGO))
                                oRow.Cells(Me.dgcPrecio_neto.Index).Value = Format(PARAMETRO_PRECIO_NETO, FORMATO_NUMERICO_SIMPLE(DECIMALES_PRECIO))
                            End If
                        End If
                    End If
                ' Percent and amount bonification exclude each other. Editing either one resets
                ' the other to zero.
                Case dgcPorcentaje_bonificacion.Index
                    oRow.Cells("dgcImporte_bonificacion").Value = Format(0, FORMATO_NUMERICO_SIMPLE(2))
                Case dgcImporte_bonificacion.Index
                    oRow.Cells(Me.dgcPorcentaje_bonificacion.Name).Value = Format(0, FORMATO_NUMERICO_SIMPLE(2))
                ' A typed total amount is turned into a quantity by dividing by the net price. For
                ' example, 100 / 30 gives 3.333…, which Redondeo takes to 4 decimals for
                ' time-quantity items and to DECIMALES_CANTIDAD otherwise. A zero or unparsable
                ' net price skips the division, and the bonifications are reset whenever the
                ' quantity is recalculated.
                Case dgcImporte_total.Index
                    Dim PARAMETRO_CODIGO As String
                    Dim PARAMETRO_IMPORTE_VENTA As Decimal
                    Dim PARAMETRO_PRECIO_NETO As Decimal
                    PARAMETRO_CODIGO = oRow.Cells(Me.dgcCodigo.Index).Value.ToString
                    If Decimal.TryParse(e.FormattedValue.ToString, PARAMETRO_IMPORTE_VENTA) Then
                        If Decimal.TryParse(oRow.Cells(Me.dgcPrecio_neto.Index).Value.ToString, PARAMETRO_PRECIO_NETO) AndAlso PARAMETRO_PRECIO_NETO <> 0 Then
                            If oTABLA_ITEMS_VENTA.SELECT_TIPO_IMPRESION_ITEM(PARAMETRO_CODIGO) = TiposImpresionTiqueItemVentaENUM.CantidadTiempo Then
                                oRow.Cells(Me.dgcCantidad.Index).Value = Redondeo(PARAMETRO_IMPORTE_VENTA / PARAMETRO_PRECIO_NETO, 4).ToString
                            Else
                                oRow.Cells(Me.dgcCantidad.Index).Value = Redondeo(PARAMETRO_IMPORTE_VENTA / PARAMETRO_PRECIO_NETO, DECIMALES_CANTIDAD).ToString
                            End If
                            oRow.Cells(Me.dgcPorcentaje_bonificacion.Index).Value = Format(0, FORMATO_NUMERICO_SIMPLE(2))
                            oRow.Cells(Me.dgcImporte_bonificacion.Index).Value = Format(0, FORMATO_NUMERICO_SIMPLE(2))
                        End If
                    End If
            End Select
        End If
    End Sub

End Class

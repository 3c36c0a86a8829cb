' Handles editing of the sales-quote item grid and the scanner entry box on this form. Rows typed
' into the grid are checked and recomputed in RowValidating, where a barcode becomes an item code,
' numbers are parsed and the discount and line total are derived, and RowValidated then
' recalculates the totals through TOTALIZA. In the scanner box, Enter parses the entry: a leading
' "*" sets the quantity held in a status label, a leading apostrophe introduces an item code, and
' other text is resolved as a barcode or passed to the weighable-product parser. Resolved items
' are read from the database, priced for the selected list, given an IVA rate from the selected
' IVA condition, and appended through ADD_ITEM with the quantity from that label.
Imports Fenix_Datos_GT

Imports Fenix_Datos_GT.mTiposGeneral

Imports Fenix_Mensajes_Pantalla.oMessageBox

Partial Public Class frmMovimientos_ventas_presupuestos_grabar
    Inherits System.Windows.Forms.Form

#Region "Variables globales a la clase"
    'Para cargar la grilla de datos

#End Region

    Private Sub dg_RowValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles dg.RowValidating

        ' Only rows the user actually edited are validated, and the grid's blank placeholder row
        ' is skipped, so leaving an untouched row never raises errors.
        If dg.IsCurrentRowDirty = False Then Exit Sub
        If dg.Rows(e.RowIndex).IsNewRow Then Exit Sub

        Dim CANTIDAD As Decimal
        Dim PORCENTAJE_BONIFICACION As Decimal
        Dim IMPORTE_BONIFICACION As Decimal
        Dim PRECIO_NETO As Decimal
        Dim PORCENTAJE_IVA As Decimal

        'COLUMNA: Código
        If dg.Rows(e.RowIndex).Cells(dgcCodigo.Index).Value.ToString = "" Then
            ' Setting e.Cancel keeps focus on the row until it is corrected or the edit is
            ' abandoned with Escape.
            MostrarError("Código inválido.", "Evento de validación de fila en grilla de datos.", "Ingrese un valor válido o pulse Escape para anular eliminar la fila.")
            dg.Rows(e.RowIndex).ErrorText = "Código inválido."
            e.Cancel = True
            Exit Sub
        End If

        Dim vCodigo As String = dg.Rows(e.RowIndex).Cells(dgcCodigo.Name).Value.ToString

        'Verifico que no se callo al escanearlo como alfanumerico
        If dg.Rows(e.RowIndex).Cells(dgcCodigo.Index).Value.ToString.Length() = 13 Then
            If oTABLA_ITEMS_VENTA.EXISTE_CODIGO_BARRAS(TiposCodigoBarraENUM.NORMAL13, vCodigo) Then
                vCodigo = oTABLA_ITEMS_VENTA.SELECT_CODIGO_POR_CODIGO_BARRAS(TiposCodigoBarraENUM.NORMAL13, vCodigo)
                dg.Rows(e.RowIndex).Cells(dgcCodigo.Name).Value = vCodigo
            End If
        End If

        'COLUMNA: Codigo
        If oTABLA_ITEMS_VENTA.EXISTE(vCodigo) = False Then
            MostrarError("Código inexistente.", "Evento de validación de fila en grilla de datos.", "Ingrese un valor válido o pulse Escape para anular eliminar la fila.")
            dg.Rows(e.RowIndex).ErrorText = "Código inexistente."
            e.Cancel = True
            Exit Sub
        End If


        'COLUMNA: Descripción
        If dg.Rows(e.RowIndex).Cells(dgcDescripcion.Index).Value.ToString = "" Then
            MostrarError("Falta la descripción.", "Evento de validación de fila en grilla de datos.", "Ingrese un valor válido o pulse Escape para anular eliminar la fila.")
            dg.Rows(e.RowIndex).ErrorText = "Falta la descripción."
            e.Cancel = True
            Exit Sub
        End If

        'COLUMNA: Cantidad
        If Decimal.TryParse(dg.Rows(e.RowIndex).Cells(dgcCantidad.Index).Value.ToString, CANTIDAD) = False Then
            MostrarError("Cantidad incorrecta.", "Evento de validación de fila en grilla de datos.", "Ingrese un valor válido o pulse Escape para anular eliminar la fila.")
            e.Cancel = True
            Exit Sub
        End If

        'COLUMNA: Porcentaje %
        If Decimal.TryParse(dg.Rows(e.RowIndex).Cells(dgcPorcentaje_bonificacion.Index).Value.ToString, PORCENTAJE_BONIFICACION) = False Then
            MostrarError("Porcentaje de bonificación incorrecto.", "Evento de validación de fila en grilla de datos.", "Ingrese un valor válido o pulse Escape para anular eliminar la fila.")
            e.Cancel = True
            Exit Sub
        End If

        'COLUMNA: Importe bonificación
        If Decimal.TryParse(dg.Rows(e.RowIndex).Cells(dgcImporte_bonificacion.Index).Value.ToString, IMPORTE_BONIFICACION) = False Then
            MostrarError("Importe de bonificación incorrecto.", "Evento de validación de fila en grilla de datos.", "Ingrese un valor válido o pulse Escape para anular eliminar la fila.")
            e.Cancel = True
            Exit Sub
        End If

        'COLUMNA: Precio Neto
        If Decimal.TryParse(dg.Rows(e.RowIndex).Cells(dgcPrecio_neto.Index).Value.ToString, PRECIO_NETO) = False Then
            MostrarError("Precio incorrecto.", "Evento de validación de fila en grilla de datos.", "Ingrese un valor válido o pulse Escape para anular eliminar la fila.")
            e.Cancel = True
            Exit Sub
        End If

        'COLUMNA: % IVA
        If Decimal.TryParse(dg.Rows(e.RowIndex).Cells(dgcPorcentaje_iva.Index).Value.ToString, PORCENTAJE_IVA) = False Then
            MostrarError("Porcentaje IVA inválido.", "Evento de validación de fila en grilla de datos.", "Ingrese un valor válido o pulse Escape para anular eliminar la fila.")
            e.Cancel = True
            Exit Sub
        End If

        ' The final price is recomputed from the edited net price and IVA percentage plus the
        ' item's internal and fixed taxes read by item code, so a changed net price always
        ' refreshes the final-price cell.
        Dim PRECIO_FINAL As Decimal = mDB.CALCULA_PRECIO_FINAL(PRECIO_NETO, PORCENTAJE_IVA, oTABLA_ITEMS_VENTA.SELECT_PORCENTAJE_IMPUESTO_INTERNO(vCodigo), oTABLA_ITEMS_VENTA.SELECT_IMPUESTO_INTERNO_FIJO(vCodigo), oTABLA_ITEMS_VENTA.SELECT_IMPUESTO_ICLYGN(vCodigo), oTABLA_ITEMS_VENTA.SELECT_IMPUESTO_TH(vCodigo))

        Dim PRECIO_TOTAL As Decimal

        'Por tema de dateviews y dataset
        '¿Número de renglón asignado?
        If CShort(dg.Rows(e.RowIndex).Cells(dgcRenglon.Name).Value) = 0 Then
            renglon += 1
            dg.Rows(e.RowIndex).Cells(dgcRenglon.Name).Value = renglon
        End If

        CANTIDAD = Redondeo(CANTIDAD, DECIMALES_CANTIDAD)

        ' A non-zero percentage overrides any typed amount, e.g. net 100, quantity 2, 10 % gives
        ' 100 * 2 * 10 / 100 = 20; with 0 % the typed amount is kept, rounded to 2 decimals.
        If Not PORCENTAJE_BONIFICACION = 0 Then
            IMPORTE_BONIFICACION = Redondeo((PRECIO_NETO * CANTIDAD * PORCENTAJE_BONIFICACION) / 100, 2)
        Else
            IMPORTE_BONIFICACION = Redondeo(IMPORTE_BONIFICACION, 2)
        End If

        ' Line total is net price times quantity minus the discount amount, e.g. 100 * 2 - 20 =
        ' 180.
        PRECIO_TOTAL = Redondeo((PRECIO_NETO * CANTIDAD - IMPORTE_BONIFICACION), 2)

        'Actualizo la grilla con los valores formateados para una correcta visualización
        dg.Rows(e.RowIndex).Cells(dgcCantidad.Index).Value = Format(CANTIDAD, mDB.FORMATO_NUMERICO_SIMPLE(DECIMALES_CANTIDAD))
        dg.Rows(e.RowIndex).Cells(dgcPrecio_neto.Index).Value = Format(PRECIO_NETO, mDB.FORMATO_NUMERICO_SIMPLE(DECIMALES_PRECIO))
        dg.Rows(e.RowIndex).Cells(dgcPrecio_final.Index).Value = Format(PRECIO_FINAL, mDB.FORMATO_NUMERICO_SIMPLE(DECIMALES_PRECIO))
        dg.Rows(e.RowIndex).Cells(dgcPorcentaje_bonificacion.Index).Value = Format(PORCENTAJE_BONIFICACION, mDB.FORMATO_NUMERICO_SIMPLE(2))
        dg.Rows(e.RowIndex).Cells(dgcImporte_bonificacion.Index).Value = Format(IMPORTE_BONIFICACION, mDB.FORMATO_NUMERICO_SIMPLE(2))
        dg.Rows(e.RowIndex).Cells(dgcImporte_total.Index).Value = PRECIO_TOTAL

    End Sub

    Private Sub dg_RowValidated(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg.RowValidated
        ' Once the item table holds rows, the IVA condition selector is locked, since the IVA rate
        ' of each scanned item was chosen from that condition.
        If dtITEMS.Rows.Count <> 0 Then txtTipo_condicion_iva.Enabled = False
        TOTALIZA(False)
    End Sub

    Private Sub dg_CancelRowEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.QuestionEventArgs) Handles dg.CancelRowEdit
        ' Answers the grid's cancel-row-edit question with True.
        e.Response = True
    End Sub

    Private Sub dg_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles dg.DataError
        ' Handling this event stops the grid from showing its default data-error dialog for bad
        ' cell values.
        e.Cancel = True
    End Sub

    Private Sub dg_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg.CellEndEdit
        ' The toolbar is re-enabled whenever a cell edit ends.
        ToolStrip1.Enabled = True
    End Sub

    Private Sub dg_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg.CellValueChanged
        ' Header rows report index -1 and are ignored.
        If Not e.RowIndex = -1 Then
            If (e.ColumnIndex = dgcCantidad.Index Or e.ColumnIndex = dgcPrecio_neto.Index Or e.ColumnIndex = dgcPrecio_final.Index Or e.ColumnIndex = dgcPorcentaje_bonificacion.Index Or e.ColumnIndex = dgcImporte_bonificacion.Index) Then
                Dim VALOR As String = dg.Rows(e.RowIndex).Cells(e.ColumnIndex).Value.ToString
                ' Dots are turned into the current culture's decimal separator, e.g. "12.5"
                ' becomes "12,5" under a comma culture, so Decimal.TryParse in RowValidating reads
                ' the intended value.
                dg.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = Replace(VALOR, ".", Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator)
            End If
        End If
    End Sub
#Region "Escaner"
    Private Sub txtEscaner_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtEscaner.KeyPress
        ' Upper-casing each keystroke lets alphanumeric codes typed or scanned in lower case match
        ' stored codes.
        e.KeyChar = UCase(e.KeyChar)
    End Sub

    Private Sub txtEscaner_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtEscaner.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter ends a scan or typed entry; the handler parses and then clears the box.
            ParseEscaner()
        ElseIf e.KeyCode = Keys.F3 Then
            'Buscar ítems de venta
            '----------------------------------------------------------------------------------
            BuscarItemVentaToolStripButton1_Click(sender, e)
            'Ubicarme en el campo para escanear
            '----------------------------------------------------------------------------------
            txtEscaner.Focus()

        ElseIf e.KeyCode = Keys.F10 Then
            'Grabar
            '----------------------------------------------------------------------------------
            e.Handled = True
            ' Saving is refused when the grid has no rows.
            If dg.Rows.Count = 0 Then
                MessageBox.Show("No hay renglones.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
            cmdGrabar_Click(sender, e)

        ElseIf e.KeyCode = Keys.Escape Then
            'Cierra la ventana
            '----------------------------------------------------------------------------------
            e.Handled = True
            cmdCancelar_Click(sender, e)

        ElseIf e.KeyCode = Keys.Tab Then
            ' Tab is marked as handled here.
            e.Handled = True

        End If
    End Sub

    Private Sub ParseEscaner()
        ' Spaces are trimmed first so the prefix and length checks below see the real content.
        txtEscaner.Text = txtEscaner.Text.Trim

        'No seguir si esta vacío
        If txtEscaner.Text.Length = 0 Then Exit Sub

        Dim CantidadProducto As Decimal

        ' A "*" entry only changes the pending quantity, e.g. "*3" shows 3 formatted with
        ' FORMATO_CANTIDAD; it adds no item, and an unparseable number leaves the label unchanged
        ' while still clearing the box.
        If txtEscaner.Text.Substring(0, 1) = "*" Then

            ' punto de *
            If Decimal.TryParse(ReemplazoPuntoDecimalConSeparadorDecimalWindows(txtEscaner.Text.Substring(1, txtEscaner.Text.Length - 1)), CantidadProducto) Then
                'Cargar el label de cantidades
                CantidadEscaner2ToolStripStatusLabel.Text = Format(Redondeo(CantidadProducto, DECIMALES_CANTIDAD), mVariablesGlobales.FORMATO_CANTIDAD)
            End If

            txtEscaner.Text = ""
            Exit Sub
        End If

        'Primero ver si es un precio editable
        If txtEscaner.Text.Substring(0, 1) = "'" Then
            'Seria $ para el teclado alfanumerico
            'Como "-" y "'" tienen el mismo KeyValue
            'desde la clase de Escaner hago lo necesario.

            '¿Falta la lista?
            If txtCodigo_lista_precios.SelectedValue Is Nothing Then
                MessageBox.Show("Debe indicar la lista de precios.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtCodigo_lista_precios.Focus()
                txtEscaner.Text = ""
                Exit Sub
            End If

            ' The text after the apostrophe is handled as an item code; a lone apostrophe falls
            ' through without clearing the box.
            If Not (txtEscaner.Text.Length = 1) Then
                Dim LugarNumerico As String = txtEscaner.Text.Substring(1, txtEscaner.Text.Length - 1)
                ParseEscanerCodigoNormal(LugarNumerico)
                txtEscaner.Text = ""
                Exit Sub
            End If

        ElseIf txtEscaner.Text.Trim.Length <> 0 Then
            '¿Es un codigo de barras de lectura normal ó son uno para producto pesable?
            Dim BarraNormal As Boolean
            ' A 13-character entry starting with PREFIJO_CODIGO_BARRA_PESABLES goes to
            ' ParseEscanerCodigoPesables with the whole text; every other entry is looked up as a
            ' NORMAL13 barcode.
            If txtEscaner.Text.Length = 13 Then
                If txtEscaner.Text.Substring(0, PREFIJO_CODIGO_BARRA_PESABLES.Length) = PREFIJO_CODIGO_BARRA_PESABLES Then
                    BarraNormal = True
                Else
                    BarraNormal = False
                End If
            Else
                BarraNormal = False
            End If

            If BarraNormal = False Then
                'Buscar que no exista el código de barras
                Dim vCodigo As String = oTABLA_ITEMS_VENTA.SELECT_CODIGO_POR_CODIGO_BARRAS(TiposCodigoBarraENUM.NORMAL13, txtEscaner.Text)
                ' An empty result from the barcode lookup means no item carries that barcode; the
                ' entry is reported and cleared.
                If vCodigo = "" Then
                    MostrarError("Código de barras inexistente.", "MOVIMIENTOS > PRESUPUESTOS DE VENTA > Escaner", "")
                    txtEscaner.Text = ""
                    Exit Sub
                End If
                ParseEscanerCodigoNormal(vCodigo)
            Else
                ParseEscanerCodigoPesables(txtEscaner.Text)
            End If

            txtEscaner.Text = ""

        End If

    End Sub

    ''' <summary>
    ''' Returns False without adding anything when the price list or IVA condition is missing, the
    ''' code is unknown, or a stock-item type lookup comes back empty; returns True after ADD_ITEM.
    ''' </summary>
    Private Function ParseEscanerCodigoNormal(ByVal escaner As String) As Boolean
        Dim PORCENTAJE_IVA As Decimal
        Dim PORCENTAJE_IMPUESTO_INTERNO As Decimal
        Dim IMPUESTO_INTERNO_FIJO As Decimal
        Dim IMPUESTO_ICLYGN As Decimal
        Dim IMPUESTO_TH As Decimal

        '¿Falta la lista?
        If txtCodigo_lista_precios.SelectedValue Is Nothing Then
            MostrarError("Código de lista de precios inválido.", Me.Text & " > Escaner", "")
            txtCodigo_lista_precios.Focus()
            Return False
        End If

        '¿Falta la condición frente al IVA?
        If txtTipo_condicion_iva.SelectedValue Is Nothing Then
            MostrarError("No ha seleccionado la condicón frente al IVA.", "MOVIMIENTOS > VENTAS > FACTURA B > Escaner", "")
            txtTipo_condicion_iva.Focus()
            Return False
        End If

        Dim vCodigo As String
        ' A 13-character argument is resolved as a barcode again, while shorter or longer text is
        ' used directly as the item code.
        If escaner.Length = 13 Then
            vCodigo = oTABLA_ITEMS_VENTA.SELECT_CODIGO_POR_CODIGO_BARRAS(TiposCodigoBarraENUM.NORMAL13, escaner)
        Else
            vCodigo = escaner
        End If

        If vCodigo = "" Then
            MessageBox.Show("Código de barra inexistente.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End If

        If oTABLA_ITEMS_VENTA.EXISTE(vCodigo) = False Then
            MostrarError("Código inexistente.", "MOVIMIENTOS > FACTURAS", "")
            Return False
        End If

        Dim DESCRIPCION As String = ""
        Dim TIPO_PORCENTAJE_IVA As TiposPorcentajeIvaENUM
        Dim PRECIO_NETO As Decimal
        Dim PRECIO_FINAL As Decimal
        Dim TIPO_ITEM_STOCK As String
        Dim dt As New DataTable
        Dim dr As DataRow
        Dim CANTIDAD As Decimal

        ' The item row is read with parameters filtered by the current REGISTRO_CUIT and the code;
        ' EXISTE above has confirmed the code, so Rows(0) is expected to be present.
        Using da As New SqlClient.SqlDataAdapter("SELECT * FROM TABLA_ITEMS_VENTA WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND CODIGO = @CODIGO", mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
            da.SelectCommand.Parameters.AddWithValue("@CODIGO", vCodigo)
            da.Fill(dt)
        End Using

        dr = dt.Rows(0)
        DESCRIPCION = dr("DESCRIPCION").ToString

        'Tipo de ítem de stock
        If oTABLA_ITEMS_VENTA_TIPOS_ITEM_STOCK.EXISTE(vCodigo) Then
            oBuscarTiposItemStock.Buscar(vCodigo)
            If oBuscarTiposItemStock.TIPO = String.Empty Then
                Return False
            End If
            TIPO_ITEM_STOCK = oBuscarTiposItemStock.TIPO
        Else
            TIPO_ITEM_STOCK = String.Empty
        End If

        PRECIO_NETO = oTABLA_ITEMS_VENTA_PRECIOS.SELECT_PRECIO(vCodigo, CInt(txtCodigo_lista_precios.SelectedValue))

        ' IVA condition 1 uses the Inscriptos rule, which also takes
        ' TIPO_BENEFICIO_INSCRIPTOS_DCTO_567_2019; every other condition uses the ExeptoInscriptos
        ' rule, and both yield the IVA type whose percentage is read next.
        If CByte(txtTipo_condicion_iva.SelectedValue) <> 1 Then
            TIPO_PORCENTAJE_IVA = mDB.DeterminarTipoPorcentajeIVADcto567ExeptoInscriptos(CType(CByte(txtTipo_condicion_iva.SelectedValue), TiposCondicionIVAClientesENUM), vCodigo)
        Else
            TIPO_PORCENTAJE_IVA = mDB.DeterminarTipoPorcentajeIVADcto567Inscriptos(CType(CByte(txtTipo_condicion_iva.SelectedValue), TiposCondicionIVAClientesENUM), TIPO_BENEFICIO_INSCRIPTOS_DCTO_567_2019, vCodigo)
        End If

        PORCENTAJE_IVA = oTIPOS_PORCENTAJE_IVA.SELECT_PORCENTAJE(TIPO_PORCENTAJE_IVA)
        PORCENTAJE_IMPUESTO_INTERNO = oTABLA_ITEMS_VENTA.SELECT_PORCENTAJE_IMPUESTO_INTERNO(vCodigo)
        ' The fixed, ICLYGN and TH taxes come from the item row just read, while the internal-tax
        ' percentage comes from a separate table call.
        IMPUESTO_INTERNO_FIJO = CDec(dr("IMPUESTO_INTERNO_FIJO"))
        IMPUESTO_ICLYGN = CDec(dr("IMPUESTO_ICLYGN"))
        IMPUESTO_TH = CDec(dr("IMPUESTO_TH"))
        PRECIO_FINAL = mDB.CALCULA_PRECIO_FINAL(PRECIO_NETO, PORCENTAJE_IVA, PORCENTAJE_IMPUESTO_INTERNO, IMPUESTO_INTERNO_FIJO, IMPUESTO_ICLYGN, IMPUESTO_TH)

        ' A zero net price only raises a warning; the item is still added with price 0.
        If PRECIO_NETO = 0 Then
            MostrarExclamacion("El precio no está establecido.", "MOVIMIENTOS > VENTAS > FACTURACION > FACTURA A")
        End If

        ' The quantity is the value last shown in the status label, so it persists across scans
        ' until another "*" entry changes it, and it is parsed with the current culture.
        CANTIDAD = Decimal.Parse(CantidadEscaner2ToolStripStatusLabel.Text)

        ' The amount passed is net price times quantity rounded to 2 decimals, e.g. 10.50 * 3 =
        ' 31.50; the list price is read again for the last argument.
        ADD_ITEM(vCodigo, DESCRIPCION, CShort(dr("TIPO_UNIDAD_MEDIDA")), dr("UNIDAD_MEDIDA").ToString, Decimal.Parse(CantidadEscaner2ToolStripStatusLabel.Text), PRECIO_NETO, PRECIO_FINAL, TIPO_PORCENTAJE_IVA, Redondeo(PRECIO_NETO * CANTIDAD, 2), PORCENTAJE_IMPUESTO_INTERNO, IMPUESTO_INTERNO_FIJO, IMPUESTO_ICLYGN, IMPUESTO_TH, TIPO_ITEM_STOCK, CInt(txtCodigo_lista_precios.SelectedValue), oTABLA_ITEMS_VENTA_PRECIOS.SELECT_PRECIO(vCodigo, CInt(txtCodigo_lista_precios.SelectedValue)))

        Return True
    End Function

#End Region
End Class

' Validates and normalizes the item rows of the type-A invoice grid and handles the header actions
' for associated vouchers and customer selection. RowValidating checks each edited row in a fixed
' order and cancels at the first failure; only a row that passes reaches RowValidated, which
' recomputes the totals through TOTALIZA. The shared renglon counter gives each newly accepted row
' its line number. Customer data comes from three paths: the customer search, the new-customer
' form (both as a registered customer), or the AFIP registry lookup (as an eventual customer).
Imports ZenlaNix
Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.mDB
Imports Fenix_Datos_GT.mTiposGeneral
Imports Fenix_Datos_GT.mVariablesGlobales
Imports Fenix_Mensajes_Pantalla

Partial Public Class frmMovimientos_ventas_facturas_A
    Inherits System.Windows.Forms.Form

#Region "Variables públicas"
#End Region
#Region "Variables privadas"
#End Region

    ''' <summary>
    ''' Runs only for a dirty row that is not the grid's new-row placeholder. Each failed check
    ''' shows a message and sets e.Cancel so the user stays on the row, then exits, so at most one
    ''' error is reported per attempt.
    ''' </summary>
    Private Sub dg_RowValidating(sender As Object, e As DataGridViewCellCancelEventArgs) Handles dg.RowValidating
        If (dg.IsCurrentRowDirty) Then
            Dim currentDataRow As DataGridViewRow = dg.Rows(e.RowIndex)
            If Not currentDataRow.IsNewRow Then

                ' The IVA condition is required before any item check because the FINAL branch
                ' uses it to pick the IVA rate. This is the only check that also calls CancelEdit,
                ' which discards the row's pending edits.
                If txtTipo_condicion_iva.SelectedValue Is Nothing Then
                    oMessageBox.MostrarError("Seleccione la condición frente al IVA.", "ATENCION", "MOVIMIENTOS > FACTURACION > FACTURAS A > Nuevo item.", Nothing)
                    currentDataRow.ErrorText = "Condición IVA."
                    dg.CancelEdit()
                    e.Cancel = True
                    Exit Sub
                End If

                ' An empty code is rejected here, before the item table lookup on the next check.
                Dim CODIGO As String = currentDataRow.Cells(dgcCodigo.Name).Value.ToString
                Dim CANTIDAD As Decimal

                If CODIGO = "" Then
                    oMessageBox.MostrarError("Código inválido.", "Evento de validación de fila en grilla de datos.", "Ingrese un valor válido o pulse Escape para anular eliminar la fila.", Nothing)
                    currentDataRow.ErrorText = "Código inválido."
                    e.Cancel = True
                    Exit Sub
                End If
                If Not oTABLA_ITEMS_VENTA.EXISTE(CODIGO) Then
                    oMessageBox.MostrarError("Código inexistente.", "Evento de validación de fila en grilla de datos.", "Ingrese un valor válido o pulse Escape para anular eliminar la fila.", Nothing)
                    currentDataRow.ErrorText = "Código inexistente."
                    e.Cancel = True
                    Exit Sub
                End If

                Dim DESCRIPCION As String = currentDataRow.Cells(dgcDescripcion.Name).Value.ToString
                If DESCRIPCION = "" Then
                    oMessageBox.MostrarError("Falta la descripción.", "Evento de validación de fila en grilla de datos.", "Ingrese un valor válido o pulse Escape para anular eliminar la fila.", Nothing)
                    currentDataRow.ErrorText = "Falta la descripción."
                    e.Cancel = True
                    Exit Sub
                End If

                ' TryParse uses the current culture; dg_CellValueChanged has already turned typed
                ' dots into the culture's decimal separator, so "2.5" parses as intended.
                If Not Decimal.TryParse(currentDataRow.Cells(dgcCantidad.Name).Value.ToString, CANTIDAD) Then
                    oMessageBox.MostrarError("Cantidad incorrecta.", "Evento de validación de fila en grilla de datos.", "Ingrese un valor válido o pulse Escape para anular eliminar la fila.", Nothing)
                    e.Cancel = True
                    Exit Sub
                End If

                ' The discount percentage starts at 0, and a non-numeric value rejects the row.
                ' Any parsed value, including 0, is kept for the branches below.
                Dim PORCENTAJE_BONIFICACION As Decimal = 0
                If Not Decimal.TryParse(currentDataRow.Cells(dgcPorcentaje_bonificacion.Name).Value.ToString, PORCENTAJE_BONIFICACION) Then
                    oMessageBox.MostrarError("Porcentaje de bonificación incorrecto.", "Evento de validación de fila en grilla de datos.", "Ingrese un valor válido o pulse Escape para anular eliminar la fila.", Nothing)
                    e.Cancel = True
                    Exit Sub
                End If


                ' The expiry warning runs only when the company setting enables it. A validity of
                ' 0 days means the price list has no limit, so the check is skipped.
                If oConfiguracionLocalEmpresa.ALERTA_POR_PRECIO_VENCIDO Then
                    Dim DIAS_VIGENCIA As Integer = oTABLA_LISTAS_PRECIOS.SELECT_DIAS_VIGENCIA(CInt(txtCodigo_lista_precios.SelectedValue))
                    If DIAS_VIGENCIA <> 0 Then
                        Dim FECHA_MODIFICACION_PRECIO As Date = oTABLA_ITEMS_VENTA_PRECIOS.SELECT_FECHA_PRECIO(currentDataRow.Cells(dgcCodigo.Name).Value.ToString, CInt(txtCodigo_lista_precios.SelectedValue))
                        ' A default Date value means no price date was found, so no warning is
                        ' shown.
                        If FECHA_MODIFICACION_PRECIO <> Nothing Then
                            ' Example: a price changed 40 days ago in a list with 30 days of
                            ' validity expired 10 days ago, and the message reports 10 days. The
                            ' default button is No, so pressing Enter keeps the user on the row.
                            If FECHA_MODIFICACION_PRECIO.AddDays(DIAS_VIGENCIA) < Date.Today Then
                                If MessageBox.Show("El precio del producto expiró hace " & DateDiff(DateInterval.Day, FECHA_MODIFICACION_PRECIO.AddDays(DIAS_VIGENCIA), Date.Today) & " días." & vbCrLf & vbCrLf & "Ignorar y continuar?", "ATENCION", System.Windows.Forms.MessageBoxButtons.YesNo, System.Windows.Forms.MessageBoxIcon.Question, System.Windows.Forms.MessageBoxDefaultButton.Button2) = System.Windows.Forms.DialogResult.No Then
                                    e.Cancel = True
                                    Exit Sub
                                End If
                            End If
                        End If
                    End If
                End If

                ' The company setting decides whether manual prices are typed net or final. For
                ' any other setting value neither branch runs and the row is accepted without
                ' being reformatted.
                Select Case oConfiguracionLocalEmpresa.TIPO_PRECIO_VENTA_MANUAL_FACTURA_A
                    Case TiposPrecioManualVentaENUM.NETO
                        Dim PRECIO As Decimal = 0
                        If Not Decimal.TryParse(currentDataRow.Cells(dgcPrecio_neto.Name).Value.ToString, PRECIO) Then
                            oMessageBox.MostrarError("Precio incorrecto.", "Evento de validación de fila en grilla de datos.", "Ingrese un valor válido o pulse Escape para anular eliminar la fila.", Nothing)
                            e.Cancel = True
                            Exit Sub
                        End If

                        Dim IMPORTE_BONIFICACION_NETO As Decimal = 0
                        If Not Decimal.TryParse(currentDataRow.Cells(dgcImporte_bonificacion_neto.Name).Value.ToString, IMPORTE_BONIFICACION_NETO) Then
                            oMessageBox.MostrarError("Importe de bonificación incorrecto.", "Evento de validación de fila en grilla de datos.", "Ingrese un valor válido o pulse Escape para anular eliminar la fila.", Nothing)
                            e.Cancel = True
                            Exit Sub
                        End If

                        ' A non-zero percentage overrides any typed discount amount. Example:
                        ' quantity 3, price 100 and 10% give 3*100*10/100 = 30.00. With 0% the
                        ' typed amount is kept, rounded to 2 decimals.
                        If PORCENTAJE_BONIFICACION <> 0 Then
                            IMPORTE_BONIFICACION_NETO = Redondeo((CANTIDAD * PRECIO * PORCENTAJE_BONIFICACION) / 100, 2)
                        Else
                            IMPORTE_BONIFICACION_NETO = Redondeo(IMPORTE_BONIFICACION_NETO, 2)
                        End If

                        ' A line number of 0 marks a row that has never been accepted. The
                        ' form-level renglon counter is incremented only then, so re-validating a
                        ' row keeps its number.
                        If CType(currentDataRow.Cells(dgcRenglon.Name).Value, Int16) = 0 Then
                            renglon += 1
                            currentDataRow.Cells(dgcRenglon.Name).Value = renglon
                        End If

                        Dim PRODUCTO As String = currentDataRow.Cells(dgcCodigo.Name).Value.ToString

                        ' Values are written back as strings formatted with the configured decimal
                        ' places for quantity and price; the percentage and discount amount always
                        ' use 2 decimals.
                        currentDataRow.Cells(dgcCantidad.Name).Value = Format(CANTIDAD, mDB.FORMATO_NUMERICO_SIMPLE(DECIMALES_CANTIDAD))
                        currentDataRow.Cells(dgcPrecio_neto.Name).Value = Format(PRECIO, mDB.FORMATO_NUMERICO_SIMPLE(DECIMALES_PRECIO))
                        currentDataRow.Cells(dgcPorcentaje_bonificacion.Name).Value = Format(PORCENTAJE_BONIFICACION, mDB.FORMATO_NUMERICO_SIMPLE(2))
                        currentDataRow.Cells(dgcImporte_bonificacion_neto.Name).Value = Format(IMPORTE_BONIFICACION_NETO, mDB.FORMATO_NUMERICO_SIMPLE(2))

                    Case TiposPrecioManualVentaENUM.FINAL
                        Dim PRECIO_FINAL As Decimal = 0
                        If Not Decimal.TryParse(currentDataRow.Cells(dgcPrecio_final.Name).Value.ToString, PRECIO_FINAL) Then
                            oMessageBox.MostrarError("Precio incorrecto.", "Evento de validación de fila en grilla de datos.", "Ingrese un valor válido o pulse Escape para anular eliminar la fila.", Nothing)
                            e.Cancel = True
                            Exit Sub
                        End If

                        Dim IMPORTE_BONIFICACION_FINAL As Decimal = 0
                        If Not Decimal.TryParse(currentDataRow.Cells(dgcImporte_bonificacion_final.Name).Value.ToString, IMPORTE_BONIFICACION_FINAL) Then
                            oMessageBox.MostrarError("Importe de bonificación incorrecto.", "Evento de validación de fila en grilla de datos.", "Ingrese un valor válido o pulse Escape para anular eliminar la fila.", Nothing)
                            e.Cancel = True
                            Exit Sub
                        End If

                        If CType(currentDataRow.Cells(dgcRenglon.Name).Value, Int16) = 0 Then
                            renglon += 1
                            currentDataRow.Cells(dgcRenglon.Name).Value = renglon
                        End If

                        Dim PRODUCTO As String = currentDataRow.Cells(dgcCodigo.Name).Value.ToString
                        ' The IVA rate type comes from the customer's IVA condition, the form's
                        ' TIPO_BENEFICIO_DCTO_567_2019 value and the product, so the same product
                        ' can get different rates for different customers.
                        Dim TIPO_PORCENTAJE_IVA As TiposPorcentajeIvaENUM = DeterminarTipoPorcentajeIVADcto567Inscriptos(CType(CByte(txtTipo_condicion_iva.SelectedValue), TiposCondicionIVAClientesENUM), TIPO_BENEFICIO_DCTO_567_2019, PRODUCTO)

                        ' This follows the same rule as the net branch, but it is applied to the
                        ' final price.
                        If PORCENTAJE_BONIFICACION <> 0 Then
                            IMPORTE_BONIFICACION_FINAL = Redondeo((CANTIDAD * PRECIO_FINAL * PORCENTAJE_BONIFICACION) / 100, 2)
                        Else
                            IMPORTE_BONIFICACION_FINAL = Redondeo(IMPORTE_BONIFICACION_FINAL, 2)
                        End If
                        ' The final discount is converted to net by dividing by 1 plus the IVA and
                        ' internal-tax percentages. Example: 121 with 21% IVA and 0% internal tax
                        ' gives 121 / 1.21 = 100.00. The fixed and other per-product taxes are not
                        ' part of this divisor.
                        Dim IMPORTE_BONIFICACION_NETO As Decimal = Redondeo(IMPORTE_BONIFICACION_FINAL / (1 + (oTIPOS_PORCENTAJE_IVA.SELECT_PORCENTAJE(TIPO_PORCENTAJE_IVA) / 100) + (oTABLA_ITEMS_VENTA.SELECT_PORCENTAJE_IMPUESTO_INTERNO(PRODUCTO) / 100)), 2)

                        ' The net unit price is derived from the typed final price.
                        ' CALCULA_PRECIO_NETO also receives the fixed internal tax and the ICLYGN
                        ' and TH amounts.
                        Dim PRECIO_NETO As Decimal = CALCULA_PRECIO_NETO(PRECIO_FINAL, oTIPOS_PORCENTAJE_IVA.SELECT_PORCENTAJE(TIPO_PORCENTAJE_IVA), oTABLA_ITEMS_VENTA.SELECT_PORCENTAJE_IMPUESTO_INTERNO(PRODUCTO), oTABLA_ITEMS_VENTA.SELECT_IMPUESTO_INTERNO_FIJO(PRODUCTO), oTABLA_ITEMS_VENTA.SELECT_IMPUESTO_ICLYGN(PRODUCTO), oTABLA_ITEMS_VENTA.SELECT_IMPUESTO_TH(PRODUCTO))

                        ' Only the net columns receive the derived values. The final price and
                        ' final discount cells keep what the user typed.
                        currentDataRow.Cells(dgcCantidad.Name).Value = Format(CANTIDAD, mDB.FORMATO_NUMERICO_SIMPLE(DECIMALES_CANTIDAD))
                        currentDataRow.Cells(dgcPrecio_neto.Name).Value = Format(PRECIO_NETO, mDB.FORMATO_NUMERICO_SIMPLE(DECIMALES_PRECIO))
                        currentDataRow.Cells(dgcPorcentaje_bonificacion.Name).Value = Format(PORCENTAJE_BONIFICACION, mDB.FORMATO_NUMERICO_SIMPLE(2))
                        currentDataRow.Cells(dgcImporte_bonificacion_neto.Name).Value = Format(IMPORTE_BONIFICACION_NETO, mDB.FORMATO_NUMERICO_SIMPLE(2))
                End Select
            End If
        End If
    End Sub

    ''' <summary>
    ''' RowValidated fires only when RowValidating was not cancelled, so the totals are recomputed
    ''' after each accepted row.
    ''' </summary>
    Private Sub dg_RowValidated(sender As Object, e As DataGridViewCellEventArgs) Handles dg.RowValidated
        TOTALIZA()
    End Sub

    ''' <summary>
    ''' Answers True to the grid's question for every cancelled row edit.
    ''' </summary>
    Private Sub dg_CancelRowEdit(sender As Object, e As QuestionEventArgs) Handles dg.CancelRowEdit
        e.Response = True
    End Sub

    ''' <summary>
    ''' Handling the event stops the grid from showing its default error dialog for values it cannot
    ''' convert.
    ''' </summary>
    Private Sub dg_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles dg.DataError
        e.Cancel = True
    End Sub

    Private Sub dg_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles dg.CellEndEdit
        ' Re-enables the toolbar whenever a cell leaves edit mode.
        ToolStrip1.Enabled = True
    End Sub

    Private Sub dg_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles dg.CellValueChanged
        ' Limited to the numeric columns, so dots in code or description cells are left alone.
        If dg.Columns(e.ColumnIndex).Name = "dgcCantidad" _
            Or dg.Columns(e.ColumnIndex).Name = "dgcPrecio_neto" _
            Or dg.Columns(e.ColumnIndex).Name = "dgcPrecio_final" _
            Or dg.Columns(e.ColumnIndex).Name = "dgcImporte_total_neto" _
            Or dg.Columns(e.ColumnIndex).Name = "dgcImporte_total_final" _
            Or dg.Columns(e.ColumnIndex).Name = "dgcPorcentaje_bonificacion" _
            Or dg.Columns(e.ColumnIndex).Name = "dgcImporte_bonificacion_neto" _
            Or dg.Columns(e.ColumnIndex).Name = "dgcImporte_bonificacion_final" Then
            Dim VALOR As String = dg.Rows(e.RowIndex).Cells(e.ColumnIndex).Value.ToString
            ' Dots are replaced with the current culture's decimal separator; in a comma culture
            ' "12.5" becomes "12,5", which the TryParse calls in RowValidating accept.
            dg.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = Replace(VALOR, ".", System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator)
        End If
    End Sub

    ''' <summary>
    ''' The border style shows whether the grid has focus.
    ''' </summary>
    Private Sub dg_GotFocus(sender As Object, e As EventArgs) Handles dg.GotFocus
        dg.BorderStyle = BorderStyle.FixedSingle
    End Sub

    Private Sub dg_LostFocus(sender As Object, e As EventArgs) Handles dg.LostFocus
        dg.BorderStyle = BorderStyle.Fixed3D
    End Sub

    ''' <summary>
    ''' Insert opens the item search instead of being processed by the grid.
    ''' </summary>
    Private Sub dg_KeyDown(sender As Object, e As KeyEventArgs) Handles dg.KeyDown
        If e.KeyCode = Keys.Insert Then
            e.Handled = True
            BuscarItemVentaToolStripButton1_Click(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' The dialog edits a copy of the associated-vouchers table, so cancelling leaves the form's
    ''' data unchanged. On acceptance the form's table is cleared and refilled from the dialog's
    ''' rows.
    ''' </summary>
    Private Sub AsociarComprobantesToolStripButton1_Click(sender As Object, e As EventArgs) Handles AsociarComprobantesToolStripButton1.Click
        With frmMovimientos_ventas_facturas_dialogo_comprobantes_asociados1
            .VENTAS_FACTURAS_COMPROBANTES_ASOCIADOS = CType(dsVENTAS_FACTURAS.VENTAS_FACTURAS_COMPROBANTES_ASOCIADOS.Copy, DataSetVENTAS_FACTURAS.VENTAS_FACTURAS_COMPROBANTES_ASOCIADOSDataTable)
            .ShowDialog()
            If Not .cancelado Then
                dsVENTAS_FACTURAS.VENTAS_FACTURAS_COMPROBANTES_ASOCIADOS.Clear()
                For Each oRow As DataSetVENTAS_FACTURAS.VENTAS_FACTURAS_COMPROBANTES_ASOCIADOSRow In .VENTAS_FACTURAS_COMPROBANTES_ASOCIADOS
                    dsVENTAS_FACTURAS.VENTAS_FACTURAS_COMPROBANTES_ASOCIADOS.ImportRow(oRow)
                Next
            End If
            ' The dialog instance is disposed after each use, whether or not it was cancelled.
            .Dispose()
        End With

        ' The caption shows how many vouchers are associated. Example: two rows give "Asociar
        ' comprobantes (2)".
        If dsVENTAS_FACTURAS.VENTAS_FACTURAS_COMPROBANTES_ASOCIADOS.Count > 0 Then
            AsociarComprobantesToolStripButton1.Text = "Asociar comprobantes (" & dsVENTAS_FACTURAS.VENTAS_FACTURAS_COMPROBANTES_ASOCIADOS.Rows.Count.ToString.Trim & ")"
        Else
            AsociarComprobantesToolStripButton1.Text = "Asociar comprobantes ..."
        End If
    End Sub

    Private Sub ClientesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClientesToolStripMenuItem.Click
        ' A result of 0 (Nothing for Integer) means no customer was chosen, and the form is left
        ' as it was.
        Dim NUMERO_CLIENTE As Integer = oBuscar_cliente.Buscar
        txtNumero_cliente.Focus()

        If NUMERO_CLIENTE <> Nothing Then
            opCliente_registrado.Checked = True
            txtNumero_cliente.Text = NUMERO_CLIENTE.ToString
            ' The handler for the number box is called directly, so the customer's data loads as
            ' if the user had left that field.
            txtNumero_cliente_LostFocus(sender, e)

            ' Focus goes to the scanner box when it is visible and to the grid otherwise.
            If txtEscaner.Visible = False Then
                dg.Focus()
            Else
                txtEscaner.Focus()
            End If

            ' Customers who are neither Inscripto nor Monotributista only get a warning. The
            ' selection is kept, and the user decides whether to cancel and issue a type B
            ' invoice.
            If oTABLA_CLIENTES.SELECT_CONDICION_IVA(NUMERO_CLIENTE) <> TiposCondicionIVAClientesENUM.Inscripto And oTABLA_CLIENTES.SELECT_CONDICION_IVA(NUMERO_CLIENTE) <> TiposCondicionIVAClientesENUM.Monotributista Then
                oMessageBox.MostrarError("La condición en el IVA del cliente no es Inscripto o monotributo.", "MOVIMIENTOS > VENTAS > Facturación.", "Cancelar y volver a facturar con la opción de FACTURA B.", Nothing)
            End If
        End If
    End Sub

    Private Sub AgregarClienteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AgregarClienteToolStripMenuItem.Click
        With frmArchivos_clientes_grabar
            .ShowDialog()
            ' On acceptance the new customer's number is taken from the dialog's number box and
            ' loaded like a searched customer.
            If Not .CANCELADO Then
                opCliente_registrado.Checked = True
                txtNumero_cliente.Text = .txtNumero.Text
                txtNumero_cliente_LostFocus(sender, e)
                dg.Focus()
            End If
            .Dispose()
        End With
    End Sub

    Private Sub ContribuyenteAFIPToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DesdeServidorAFIPToolStripMenuItem.Click
        With frmBuscar_WS_PadronA5
            .ShowDialog()
            If Not .CANCELADO Then
                ' Data from the registry fills the eventual-customer fields, not a registered
                ' customer record.
                opCliente_eventual.Checked = True
                Dim oPersona5 As FE.WSPadronA5.personaReturn = .PERSONA5
                If Not oPersona5 Is Nothing Then
                    If Not oPersona5.datosGenerales Is Nothing Then
                        ' If() uses razonSocial when it is not Nothing and otherwise joins surname
                        ' and first name. The result is cut to 40 characters, and the street and
                        ' locality are cut to 20 and 40.
                        txtNombre.Text = Microsoft.VisualBasic.Left(If(oPersona5.datosGenerales.razonSocial, oPersona5.datosGenerales.apellido & " " & oPersona5.datosGenerales.nombre), 40)
                        txtNumero_documento.Text = oPersona5.datosGenerales.idPersona.ToString
                        ' The document type is always set to CUIT, because idPersona from the
                        ' registry is used as the document number.
                        txtTipo_documento.SelectedValue = TiposDocumentoENUM.CUIT

                        Dim oDomicilio As FE.WSPadronA5.domicilio = oPersona5.datosGenerales.domicilioFiscal
                        txtCalle.Text = Microsoft.VisualBasic.Left(oDomicilio.direccion, 20)
                        txtLocalidad.Text = Microsoft.VisualBasic.Left(oDomicilio.localidad, 40)
                        txtCP.Text = oDomicilio.codPostal
                        ' The registry's province id is translated to the local province code
                        ' before it is selected in the combo box.
                        txtCodigo_provincia.SelectedValue = oTIPOS_PROVINCIA.SELECT_CODIGO(oDomicilio.idProvincia)
                    End If
                End If
            End If
            .Dispose()
        End With
    End Sub
End Class

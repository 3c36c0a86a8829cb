' Validates the sales order form before it is saved, checks item prices before fiscal printing,
' and handles editing and removing item rows and several field events. ValidaDatos runs its checks
' in a fixed order and stops at the first failure, so the order decides which error the user sees.
' When it succeeds it sets PARAMETRO_TIPO_ACTIVIDAD and FECHA for whatever saves the order next.
' Item edits open the item dialog, copy its values back into the matching dtITEMS row and then
' call TOTALIZA. The handlers share the grid dg, its binding source bsITEMS, the table dtITEMS and
' the registered/eventual client option buttons.
Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.mDB
Imports Fenix_Datos_GT.mVariablesGlobales
Imports Fenix_Datos_GT.mTiposGeneral
Imports Fenix_Mensajes_Pantalla
Imports ZenlaNix

Partial Public Class frmMovimientos_ventas_pedidos_grabar
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True only when every check passes. Each failure shows a message, usually moves focus
    ''' to the field at fault and returns False, and a caller must treat False as "do not save".
    ''' Validation also changes the form: for a registered client it overwrites the document type
    ''' and number from the client table, and on success it sets PARAMETRO_TIPO_ACTIVIDAD and FECHA.
    ''' </summary>
    Private Function ValidaDatos() As Boolean

        ' f receives both date parses; only whether each parse succeeds matters, and the parsed
        ' values are discarded.
        Dim f As Date
        Dim n, i, NUMERO, resp As Integer
        Dim porc As Decimal

        ' The date and the two voucher number parts are checked only while PanelNumero is visible;
        ' otherwise all three checks are skipped.
        If PanelNumero.Visible Then
            '--------------------------------------------------------------------------------------------------
            'FECHA
            If Date.TryParse(txtFecha.Text, f) = False Then
                MessageBox.Show("Fecha inválida.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtFecha.Focus()
                ValidaDatos = False
                Exit Function
            End If
            '--------------------------------------------------------------------------------------------------
            'PUNTO DE VENTA.
            If Integer.TryParse(txtNumero1.Text, i) = False Then
                MessageBox.Show("Número de comprobante incorrecto.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtNumero1.Focus()
                ValidaDatos = False
                Exit Function
            Else
                ' The point of sale must parse as an integer and also exist in the points of sale
                ' table, so a typed "0003" is looked up as 3.
                If oTABLA_PUNTOS_VENTA.EXISTE(i) = False Then
                    MessageBox.Show("El número de punto de venta no existe en la tabla de Puntos de Venta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    txtNumero1.Focus()
                    ValidaDatos = False
                    Exit Function
                End If
            End If

            ' The second number part only has to parse; no table lookup is made for it here.
            If Integer.TryParse(txtNumero2.Text, NUMERO) = False Then
                MessageBox.Show("Número de comprobante incorrecto.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtNumero2.Focus()
                ValidaDatos = False
                Exit Function
            End If
        End If

        ' An empty item table blocks saving before any client data is checked.
        If dtITEMS.Rows.Count = 0 Then
            oMessageBox.MostrarError("No incluyó Items de venta.", "Emitir comprobante de venta.", "Haga click en Agregr item.", Nothing)
            ValidaDatos = False
            Exit Function
        End If

        '--------------------------------------------------------------------------------------------------
        'TIPO DOCUMENTO
        '--------------------------------------------------------------------------------------------------
        If txtTipo_documento.SelectedValue Is Nothing Then
            oMessageBox.MostrarError("Tipo de documento inválido.", "Validación de datos previo a grabar.", "Seleccione el tipo de documento.", Nothing)
            txtTipo_documento.Focus()
            ValidaDatos = False
            Exit Function
        End If

        ' Document type 1 requires a number that CuitValido accepts. Because And does not
        ' short-circuit, CuitValido runs for every document type, but its result only matters for
        ' type 1.
        If CShort(txtTipo_documento.SelectedValue) = 1 And CuitValido(txtNumero_documento.Text) = False Then
            MessageBox.Show("CUIT inválido.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtNumero_documento.Focus()
            ValidaDatos = False
            Exit Function
        End If
        '--------------------------------------------------------------------------------------------------
        'TIPO CONDICION IVA
        If txtTipo_condicion_iva.SelectedValue Is Nothing Then
            MessageBox.Show("Seleccione la condición frente al IVA.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtTipo_condicion_iva.Focus()
            ValidaDatos = False
            Exit Function
        End If

        '--------------------------------------------------------------------------------------------------
        'NOMBRE
        If txtNombre.Text = "" Then
            MessageBox.Show("Indique el nombre.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtNombre.Focus()
            ValidaDatos = False
            Exit Function
        End If
        '--------------------------------------------------------------------------------------------------
        '1-Cliente registrado
        If opCliente_registrado.Checked Then
            ' For a registered client the number must parse and exist in the client table. The
            ' stored document type and number are then copied into the form, so the later IVA and
            ' document type checks use the client record rather than what was typed.
            If Integer.TryParse(txtNumero_cliente.Text, n) = False Then
                MessageBox.Show("Número de cliente incorrecto.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtNumero_cliente.Focus()
                ValidaDatos = False
                Exit Function
            End If
            If oTABLA_CLIENTES.EXISTE(n) = False Then
                MessageBox.Show("Número de cliente inexistente.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtNumero_cliente.Focus()
                ValidaDatos = False
                Exit Function
            Else
                txtTipo_documento.SelectedValue = oTABLA_CLIENTES.SELECT_TIPO_DOCUMENTO(n)
                txtNumero_documento.Text = oTABLA_CLIENTES.SELECT_NUMERO_DOCUMENTO(n)
            End If
        Else    'Cliente eventual
            '--------------------------------------------------------------------------------------------------
            'Verifica que no sea cliente registrado
            If CShort(txtTipo_documento.SelectedValue) <> 99 Then
                ' For an eventual client, any document type other than 99 is looked up among
                ' registered clients. A match is rejected, and the message names that client's
                ' number so the user can switch to Registrado.
                If oTABLA_CLIENTES.EXISTE_DOCUMENTO(CShort(txtTipo_documento.SelectedValue), txtNumero_documento.Text) = True Then
                    MessageBox.Show("El número de documento indicado corresponde al cliente registrado Número " & oTABLA_CLIENTES.SELECT_NUMERO(CShort(txtTipo_documento.SelectedValue), txtNumero_documento.Text) & ". Cambie el tipo de cliente a Registrado.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    ValidaDatos = False
                    Exit Function
                End If
            End If

        End If

        ' Matches the IVA condition against the document type. Every category listed in the first
        ' Case requires document type 1, ConsumidorFinal rejects types 1 and 2, and other
        ' conditions pass. For example, Monotributista with type 2 fails here, and ConsumidorFinal
        ' with type 99 passes.
        Select Case CType(txtTipo_condicion_iva.SelectedValue, Byte)
            Case TiposCondicionIVAClientesENUM.NRINoResponsable, TiposCondicionIVAClientesENUM.Exento, TiposCondicionIVAClientesENUM.Monotributista, TiposCondicionIVAClientesENUM.MonotributistaCategoriaB, TiposCondicionIVAClientesENUM.Promocional, TiposCondicionIVAClientesENUM.REspInscripto
                '--------------------------------------------------------------------------------------------------
                'Si cambia el tipo de documento debe cambiar el tipo de condicion iva
                If CShort(txtTipo_documento.SelectedValue) <> 1 Then
                    oMessageBox.MostrarError("Tipo de documento incompatible para responsable en IVA.", "Grabar cliente.", "", Nothing)
                    ValidaDatos = False
                    Exit Function
                End If
            Case TiposCondicionIVAClientesENUM.ConsumidorFinal
                If CShort(txtTipo_documento.SelectedValue) = 1 Or CShort(txtTipo_documento.SelectedValue) = 2 Then
                    oMessageBox.MostrarError("Tipo de documento incompatible para consumidor final.", "Grabar cliente.", "", Nothing)
                    ValidaDatos = False
                    Exit Function
                End If
        End Select
        '--------------------------------------------------------------------------------------------------
        'CONDICION VENTA
        If opCliente_eventual.Checked And CByte(txtCondicion_venta.SelectedValue) = 2 Then
            ' Reached when an eventual client chooses sale condition 2, which the message names as
            ' current account. CByte of an empty selection gives 0, so a missing condition is not
            ' caught here; the Nothing check further down reports it.
            MessageBox.Show("No puede emitir facturas en cuenta corriente a clientes eventuales.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtCondicion_venta.Focus()
            ValidaDatos = False
            Exit Function
        End If
        '--------------------------------------------------------------------------------------------------
        'NO RESPONSABLE
        If CByte(txtTipo_condicion_iva.SelectedValue) <> 5 Then
            ' This block applies to every IVA condition except code 5. The name comparison is
            ' exact and case-sensitive, so only the literal uppercase "CONSUMIDOR FINAL" is
            ' rejected.
            If txtNombre.Text = "CONSUMIDOR FINAL" Then
                MessageBox.Show("Si indica consumidor final no puede asignar una condición diferente frente al IVA.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtTipo_condicion_iva.Focus()
                ValidaDatos = False
                Exit Function
            End If

            If txtNumero_documento.Text = "" Then
                MessageBox.Show("Falta el número de documento.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtTipo_condicion_iva.Focus()
                ValidaDatos = False
                Exit Function
            End If

            ' The address counts as present if any one of street, house number, floor or apartment
            ' has non-blank text. The trimmed parts concatenate to "" only when all four are
            ' blank.
            If txtCalle.Text.Trim & txtNumero_casa.Text.Trim & txtPiso.Text.Trim & txtDpto.Text.Trim = "" Then
                oMessageBox.MostrarError("Indique el domicilio del cliente.", "Emitir comprobantes B.", "", Nothing)
                txtCalle.Focus()
                ValidaDatos = False
                Exit Function
            End If

            If txtLocalidad.Text.Trim = "" Then
                MessageBox.Show("Seleccione la localidad de residencia del cliente.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtLocalidad.Focus()
                ValidaDatos = False
                Exit Function
            End If

            ' The province is compared with DBNull here; the later check in the ElseIf chain tests
            ' for Nothing instead.
            If txtCodigo_provincia.SelectedValue Is DBNull.Value Then
                MessageBox.Show("Seleccione la provincia de residencia del cliente.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtCodigo_provincia.Focus()
                ValidaDatos = False
                Exit Function
            End If

            ' Inside this block the document type must be 1. That means any IVA condition other
            ' than 5 ends up requiring type 1, even when the Select above let it pass.
            If CShort(txtTipo_documento.SelectedValue) <> 1 Then
                oMessageBox.MostrarError("Tipo de documento incompatible para responsables en IVA.", "Grabar cliente.", "", Nothing)
                ValidaDatos = False
                Exit Function
            End If

        End If
        '--------------------------------------------------------------------------------------------------
        'DOMICILIO
        If CByte(txtTipo_condicion_iva.SelectedValue) <> 5 AndAlso txtCalle.Text.Trim & txtNumero_casa.Text.Trim & txtPiso.Text.Trim & txtDpto.Text.Trim = "" Then
            ' This is the first branch of an ElseIf chain, so exactly one branch runs. Failing
            ' branches set False and fall through to End Function without Exit Function, and only
            ' the final Else can set True.
            oMessageBox.MostrarError("Indique el domicilio del cliente.", "MOVIMIENTOS > VENTAS > PEDIDOS > Grabar", "", Nothing)
            txtCodigo_provincia.Focus()
            ValidaDatos = False
        ElseIf CByte(txtTipo_condicion_iva.SelectedValue) <> 5 AndAlso txtLocalidad.Text.Trim = "" Then
            oMessageBox.MostrarError("Indique la localidad en el domicilio.", "MOVIMIENTOS > VENTAS > PEDIDOS > Grabar", "", Nothing)
            txtLocalidad.Focus()
            ValidaDatos = False
        ElseIf CByte(txtTipo_condicion_iva.SelectedValue) <> 5 AndAlso txtCodigo_provincia.SelectedValue Is Nothing Then
            oMessageBox.MostrarError("Seleccione la provincia del cliente.", "MOVIMIENTOS > VENTAS > PEDIDOS > Grabar", "", Nothing)
            txtCodigo_provincia.Focus()
            ValidaDatos = False
        ElseIf txtCondicion_venta.SelectedValue Is Nothing Then
            ' An empty sale condition selection is caught only here, after the earlier sale
            ' condition check treated it as 0.
            MessageBox.Show("Seleccione la condición de venta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtCondicion_venta.Focus()
            ValidaDatos = False
        ElseIf Decimal.TryParse(txtPorcentaje_descuento.Text, porc) = False Then
            ' The discount only has to parse as a Decimal. Negative values or values above 100
            ' pass this check, and porc is not used afterwards.
            oMessageBox.MostrarError("Porcentaje inválido.", "MOVIMIENTOS > VENTAS > PEDIDOS > Grabar", "", Nothing)
            txtPorcentaje_descuento.Focus()
            ValidaDatos = False
        ElseIf Date.TryParse(txtFecha_vencimiento.Text, f) = False Then
            ' The due date is parsed only to confirm it is a date; the value is discarded.
            oMessageBox.MostrarError("Fecha inválida.", "MOVIMIENTOS > VENTAS > PEDIDOS > Grabar", "", Nothing)
            txtFecha_vencimiento.Focus()
            ValidaDatos = False
        Else
            '--------------------------------------------------------------------------------------
            If oConfiguracionLocalEmpresa.TIPO_VALIDACION_DOCUMENTOS_AFIP = TiposValidacionDOCUMENTOS_AFIP.ConsultarSiempre Then
                ' The question is asked only when the company configuration says to always consult
                ' the AFIP server. Cancel aborts validation, and any other answer lets validation
                ' continue.
                Dim resp2 As DialogResult
                resp2 = MessageBox.Show("Desea validar la CUIT consultando el servidor de AFIP?", "ATENCION", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
                If resp2 = Windows.Forms.DialogResult.Yes Then
                ElseIf resp2 = Windows.Forms.DialogResult.Cancel Then
                    ValidaDatos = False
                    Exit Function
                End If
            End If
            '--------------------------------------------------------------------------------------
            PARAMETRO_TIPO_ACTIVIDAD = oConfiguracionLocalEmpresa.TIPO_ACTIVIDAD
            '--------------------------------------------------------------------------------------
            resp = oBuscar_tipos_actividad.Buscar(PARAMETRO_TIPO_ACTIVIDAD)
            ' The search starts from the company's configured activity type. A result of 0 aborts
            ' validation. Otherwise the TIPO chosen in the search replaces
            ' PARAMETRO_TIPO_ACTIVIDAD and FECHA is set to today's date, with no time part.
            If resp = 0 Then
                ValidaDatos = False
                Exit Function
            Else
                PARAMETRO_TIPO_ACTIVIDAD = oBuscar_tipos_actividad.TIPO
                FECHA = Date.Today
            End If
            '--------------------------------------------------------------------------------------------------
            ValidaDatos = True
        End If

    End Function

    ''' <summary>
    ''' Scans the items in table order and stops at the first net price of zero or less, leaving
    ''' that row and its net price cell selected for the user to fix. For prices 10, 0 and 5 it
    ''' stops at the second row. An empty table returns True.
    ''' </summary>
    Public Function ValidaDatosImpresoraFiscal() As Boolean

        For Each row As DataSetMovimientos_ventas_pedidos.ITEMSRow In dtITEMS.Rows
            If CDec(row.PRECIO_NETO) <= 0D Then
                ' Moving the binding source to the row with this RENGLON changes dg.CurrentRow,
                ' and the next line depends on that to pick the price cell in the right row.
                bsITEMS.Position = bsITEMS.Find("RENGLON", row.RENGLON)
                dg.CurrentCell = dg.CurrentRow.Cells(dgcPrecio_neto.Name)
                oMessageBox.MostrarError("Los precios en cero no se admiten en Controladores fiscales.", "Imprimir factura.", "Corregir el precio.", Nothing)
                ValidaDatosImpresoraFiscal = False
                Exit Function
            End If
        Next

        Return True

    End Function

    ''' <summary>
    ''' When registered client is chosen, the identity fields are locked because validation fills
    ''' them from the client table, and client number entry and search are enabled. Nothing happens
    ''' here when the option is cleared.
    ''' </summary>
    Private Sub opClienteRegistrado_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles opCliente_registrado.CheckedChanged

        If opCliente_registrado.Checked = True Then

            txtTipo_documento.Enabled = False
            txtNumero_documento.Enabled = False
            txtNombre.Enabled = False
            txtTipo_condicion_iva.Enabled = False

            txtNumero_cliente.Enabled = True
            cmdBuscarCliente.Enabled = True

            'Disparamos LOSTFOCUS cuando estaba deshabilitado
            txtNumero_cliente_LostFocus(sender, e)

            txtNumero_cliente.Focus()
            ' Clears any error text left in the status bar from the previous client type.
            ErrorDatosToolStripStatusLabel2.Text = ""

        End If

    End Sub

    ''' <summary>
    ''' Runs only for eventual clients. Document type 99 disables the number field, and any other
    ''' type enables it. Values that are not a Short, such as Nothing, leave the field unchanged.
    ''' </summary>
    Private Sub txtTipo_documento_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTipo_documento.SelectedIndexChanged

        If opCliente_registrado.Checked Then Exit Sub

        If TypeOf txtTipo_documento.SelectedValue Is Short Then
            'Tipo de documento no sin identificar
            If CShort(txtTipo_documento.SelectedValue) <> 99 Then
                txtNumero_documento.Enabled = True
            Else
                txtNumero_documento.Enabled = False
            End If
        End If

    End Sub

    ''' <summary>
    ''' Before opening the item dialog, requires a selected price list, a current row that is
    ''' confirmed and not dirty, and at least one item. It then resolves the client number, finds
    ''' the item by RENGLON, preloads the dialog, and writes the results back unless the user
    ''' cancelled.
    ''' </summary>
    Private Sub ModificarToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ModificarToolStripButton.Click

        Dim numero_cliente As Integer
        Dim renglon As Short

        If txtCodigo_lista_precios.SelectedIndex = -1 Then
            MessageBox.Show("Indique el código de lista de precios.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        If dg.CurrentRow Is Nothing Then
            oMessageBox.MostrarError("Seleccione un renglón.", "Modificar renglón en Comprobantes tipo A.", "", Nothing)
            Exit Sub
        End If

        If dg.IsCurrentRowDirty Then
            oMessageBox.MostrarError("Operación no admitida cuando el renglón no tiene datos o está sin confirmar.", "Modificar renglón de factura en emisión de Comprobantes B.", "Confirme el renglón antes de usar el botón modificar. Para confirmar debe rellenar el código y pulsar Enter o bien avanzar un rengón hacia abajo.", Nothing)
            Exit Sub
        End If

        If dtITEMS.Rows.Count = 0 Then Exit Sub

        '--------------------------------------------------------------------------------------------
        If opCliente_registrado.Checked Then
            If Integer.TryParse(txtNumero_cliente.Text, numero_cliente) = False Then
                MessageBox.Show("Número de cliente inválido.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            Else
                'Chequeamos que exista
                If oTABLA_CLIENTES.EXISTE(numero_cliente) = False Then
                    MessageBox.Show("Número de cliente inexistente.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If
            End If
        Else
            ' Eventual clients are passed to the item dialog as client number 0.
            numero_cliente = 0
        End If
        '--------------------------------------------------------------------------------------------

        renglon = CShort(dg.CurrentRow.Cells(dgcRenglon.Name).Value)

        ' RENGLON 0 marks a row that has not been confirmed yet, so it has no matching row in
        ' dtITEMS to edit.
        If renglon = 0 Then
            oMessageBox.MostrarError("No puede modificar un renglón que aún no está confirmado.", "Modificar ítem de factura en Comprobantes A.", "Confirme el renglón moviendo el foco hacia abajo.", Nothing)
            Exit Sub
        End If

        '-----------------------------------------------------------------------------------------------------------
        Dim row As DataSetMovimientos_ventas_pedidos.ITEMSRow

        ' Finds the item through a filter on RENGLON and takes the first matching row.
        row = dtITEMS.Select("RENGLON = '" & renglon.ToString & "'")(0)
        '-----------------------------------------------------------------------------------------------------------
        With frmMovimientos_ventas_pedidos_grabar_item
            ' The dialog receives the client, the price list, the IVA condition and the row's
            ' imputed and annulled quantities through its PARAMETRO_ fields before it is shown.
            .PARAMETRO_NUMERO_CLIENTE = numero_cliente
            .PARAMETRO_CODIGO_LISTA_PRECIOS = CInt(txtCodigo_lista_precios.SelectedValue)
            .PARAMETRO_TIPO_CONDICION_IVA = CType(txtTipo_condicion_iva.SelectedValue, TiposCondicionIVAClientesENUM)
            .PARAMETRO_CANTIDAD_IMPUTADO = row.CANTIDAD_IMPUTADO
            .PARAMETRO_CANTIDAD_ANULADO = row.CANTIDAD_ANULADO

            ' The dialog text fields are seeded from the current row, each value converted to
            ' text.
            .txtCodigo.Text = row.CODIGO
            .txtDescripcion.Text = row.DESCRIPCION
            .txtCantidad.Text = row.CANTIDAD
            .txtPrecio_neto.Text = row.PRECIO_NETO
            .txtPorcentaje_bonificacion.Text = row.PORCENTAJE_BONIFICACION
            .txtImporte_bonificacion_neto.Text = row.IMPORTE_BONIFICACION

            ' The dialog is shown modally, so CANCELADO and its field values are read only after
            ' the user closes it.
            .ShowDialog()

            If .CANCELADO = False Then
                If .CANCELADO = False Then
                    '-----------------------------------------------------------------------------------
                    Dim PRECIO_FINAL As Decimal = CALCULA_PRECIO_FINAL(Decimal.Parse(.txtPrecio_neto.Text), Decimal.Parse(.txtPorcentaje_iva_valor.Text), oTABLA_ITEMS_VENTA.SELECT_PORCENTAJE_IMPUESTO_INTERNO(.txtCodigo.Text), oTABLA_ITEMS_VENTA.SELECT_IMPUESTO_INTERNO_FIJO(.txtCodigo.Text), oTABLA_ITEMS_VENTA.SELECT_IMPUESTO_ICLYGN(.txtCodigo.Text), oTABLA_ITEMS_VENTA.SELECT_IMPUESTO_TH(.txtCodigo.Text))
                    '-----------------------------------------------------------------------------------
                    row.CODIGO = .txtCodigo.Text
                    ' Everything written to the row comes from the dialog's fields. Taxes that
                    ' depend on the item are read again from the items table using the code that
                    ' may have just changed, and PRECIO_FINAL above was computed by
                    ' CALCULA_PRECIO_FINAL from the net price, the VAT percentage and those same
                    ' taxes.
                    row.DESCRIPCION = .txtDescripcion.Text
                    row.TIPO_UNIDAD_MEDIDA = Short.Parse(.txtTipo_unidad_medida.Text)
                    row.UNIDAD_MEDIDA = .txtUnidad_medida.Text
                    row.PORCENTAJE_IMPUESTO_INTERNO = oTABLA_ITEMS_VENTA.SELECT_PORCENTAJE_IMPUESTO_INTERNO(.txtCodigo.Text)
                    row.IMPUESTO_INTERNO_FIJO = oTABLA_ITEMS_VENTA.SELECT_IMPUESTO_INTERNO_FIJO(.txtCodigo.Text)
                    row.IMPUESTO_ICLYGN = oTABLA_ITEMS_VENTA.SELECT_IMPUESTO_ICLYGN(.txtCodigo.Text)
                    row.IMPUESTO_TH = oTABLA_ITEMS_VENTA.SELECT_IMPUESTO_TH(.txtCodigo.Text)

                    ' Quantity and final price are formatted with FORMATO_CANTIDAD and
                    ' FORMATO_PRECIO before they are stored, so the stored values follow those
                    ' formats.
                    row.CANTIDAD = Format(Decimal.Parse(.txtCantidad.Text), FORMATO_CANTIDAD)
                    row.PRECIO_NETO = .txtPrecio_neto.Text
                    row.PRECIO_FINAL = Format(PRECIO_FINAL, FORMATO_PRECIO)
                    row.PORCENTAJE_BONIFICACION = .txtPorcentaje_bonificacion.Text
                    row.IMPORTE_BONIFICACION = .txtImporte_bonificacion_neto.Text
                    row.TIPO_PORCENTAJE_IVA = Byte.Parse(.txtTipo_porcentaje_iva.Text)
                    row.PORCENTAJE_IVA = .PORCENTAJE_IVA()
                    row.TIPO_ITEM_STOCK = .TIPO_ITEM_STOCK
                    ' The current price list code and that list's price for the item are stored on
                    ' the row, so the row records which list priced it.
                    row.CODIGO_LISTA_PRECIOS = CInt(txtCodigo_lista_precios.SelectedValue)
                    row.PRECIO_TABLA_ITEMS = oTABLA_ITEMS_VENTA_PRECIOS.SELECT_PRECIO(.txtCodigo.Text, CInt(txtCodigo_lista_precios.SelectedValue))

                    ' Totals are recomputed from dtITEMS only after every column has been updated.
                    Call TOTALIZA(True)

                End If
            End If

            ' The dialog is disposed only after all of its values have been read.
            .Dispose()

        End With

    End Sub

    ''' <summary>
    ''' Rows with RENGLON 0 or unconfirmed edits only have their edit cancelled. A confirmed row is
    ''' removed from the grid unless part of its quantity has already been invoiced. Totals are
    ''' recomputed except when the handler exits early.
    ''' </summary>
    Private Sub QuitarToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles QuitarToolStripButton.Click

        If dg.CurrentRow Is Nothing Then Exit Sub

        ' A RENGLON of 0 marks a row that was never confirmed, so cancelling the edit is enough
        ' and TOTALIZA is skipped.
        If CInt(dg.CurrentRow.Cells(dgcRenglon.Name).Value) = 0 Then
            dg.CancelEdit()
            Exit Sub
        End If

        If dg.IsCurrentRowDirty And CInt(dg.CurrentRow.Cells(dgcRenglon.Name).Value) = 0 Then
            dg.CancelEdit()
        ElseIf dg.IsCurrentRowDirty Then
            dg.CancelEdit()
        ElseIf dg.CurrentRow.IsNewRow = False Then

            Dim renglon As Short
            Dim row As DataSetMovimientos_ventas_pedidos.ITEMSRow

            renglon = CShort(dg.CurrentRow.Cells(dgcRenglon.Name).Value)
            row = dtITEMS.FindByRENGLON(renglon)
            ' A row with any invoiced quantity, that is a nonzero CANTIDAD_IMPUTADO, cannot be
            ' removed.
            If row.CANTIDAD_IMPUTADO <> 0D Then
                oMessageBox.MostrarError("No puede quitar el renglón porque existen cantidades facturadas.", "MOVIMIENTOS > VENTAS > PEDIDOS > Quitar", "", Nothing)
                Exit Sub
            End If

            ' Removing the grid row also removes the dtITEMS row it is bound to.
            dg.Rows.Remove(dg.CurrentRow)

        End If

        ' Once no items remain, an eventual client may choose the IVA condition again.
        If dtITEMS.Rows.Count = 0 Then
            If opCliente_eventual.Checked Then txtTipo_condicion_iva.Enabled = True
        End If

        TOTALIZA(True)

    End Sub

    ''' <summary>
    ''' The context menu option reuses the Modificar button handler, so it applies the same guards.
    ''' </summary>
    Private Sub ModificarImporteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ModificarImporteToolStripMenuItem.Click
        ModificarToolStripButton_Click(sender, e)
    End Sub

    ''' <summary>
    ''' The context menu option reuses the Quitar button handler.
    ''' </summary>
    Private Sub BorrarToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BorrarToolStripMenuItem.Click
        QuitarToolStripButton_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Selecting all the text on focus lets typed input replace the previous value.
    ''' </summary>
    Private Sub txtNumero_casa_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNumero_casa.GotFocus
        txtNumero_casa.SelectAll()
    End Sub

    ''' <summary>
    ''' Keystrokes are passed to KeyPressed in SoloNumeros mode.
    ''' </summary>
    Private Sub txtNumero_casa_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNumero_casa.KeyPress
        Call KeyPressed(e, Fenix_Datos_GT.mTiposGeneral.KeyPressedENUM.SoloNumeros)
    End Sub

    Private Sub txtPiso_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPiso.GotFocus
        txtPiso.SelectAll()
    End Sub

    Private Sub txtPiso_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPiso.KeyPress
        Call KeyPressed(e, Fenix_Datos_GT.mTiposGeneral.KeyPressedENUM.SoloNumeros)
    End Sub

    Private Sub txtDpto_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDpto.GotFocus
        txtDpto.SelectAll()
    End Sub

    Private Sub txtDpto_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDpto.KeyPress
        Call KeyPressed(e, Fenix_Datos_GT.mTiposGeneral.KeyPressedENUM.SoloNumeros)
    End Sub

    ''' <summary>
    ''' The province combo uses KeyPressed in SoloLetras mode, unlike the address fields.
    ''' </summary>
    Private Sub txtCodigo_provincia_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodigo_provincia.KeyPress
        Call KeyPressed(e, Fenix_Datos_GT.mTiposGeneral.KeyPressedENUM.SoloLetras)
    End Sub

    Private Sub txtTipo_condicion_iva_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTipo_condicion_iva.SelectedIndexChanged
        If txtTipo_condicion_iva.DisplayMember <> "" Then
            Dim valor As Object = txtTipo_condicion_iva.SelectedValue
        End If
    End Sub

    Private Sub txtDescripcion_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDescripcion.KeyPress
        Call KeyPressed(e, Fenix_Datos_GT.mTiposGeneral.KeyPressedENUM.SoloNumeros)
    End Sub

    ''' <summary>
    ''' Enables or disables all the listed controls together with one flag. The client number and
    ''' the IVA condition are not among them and keep their own state.
    ''' </summary>
    Private Sub HabilitarControles(ByVal flag As Boolean)

        txtTipo_documento.Enabled = flag
        txtNumero_documento.Enabled = flag
        cmdBuscarCliente.Enabled = flag
        txtNombre.Enabled = flag
        txtCalle.Enabled = flag
        txtLocalidad.Enabled = flag
        txtCP.Enabled = flag
        txtCondicion_venta.Enabled = flag
        txtDescripcion.Enabled = flag
        ModificarToolStripButton.Enabled = flag
        QuitarToolStripButton.Enabled = flag

    End Sub

    ''' <summary>
    ''' Selecting all the text on focus lets typed input replace the previous street.
    ''' </summary>
    Private Sub txtCalle_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCalle.GotFocus
        txtCalle.SelectAll()
    End Sub

    ''' <summary>
    ''' The street field uses the same SoloNumeros mode as the house number, floor and apartment
    ''' fields.
    ''' </summary>
    Private Sub txtCalle_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCalle.KeyPress
        Call KeyPressed(e, Fenix_Datos_GT.mTiposGeneral.KeyPressedENUM.SoloNumeros)
    End Sub

End Class

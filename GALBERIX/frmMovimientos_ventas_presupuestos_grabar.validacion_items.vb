' Validates a sales-quote form before it is saved and handles editing and removal of its item
' rows. ValidaDatos reads the form's controls and the dtITEMS table, consults the point-of-sale
' and customer tables, and stops at the first failing rule by showing a message, usually focusing
' the offending control, and returning False. When it succeeds it also sets
' PARAMETRO_TIPO_ACTIVIDAD and FECHA. The modify and remove handlers act on the row selected in
' the dg grid, write changes into dtITEMS, and call TOTALIZA(True) so totals follow each change.
' The remaining handlers filter keystrokes and toggle which customer fields can be edited.
Imports ZenlaNix.oConfiguracionLocalEmpresa
Imports Fenix_Datos_GT.oTABLA_ITEMS_VENTA
Imports Fenix_Datos_GT.mTiposGeneral
Imports Fenix_Mensajes_Pantalla
Imports Fenix_Mensajes_Pantalla.oMessageBox
Imports Fenix_Datos_GT.mDB
Imports Fenix_Datos_GT

Partial Public Class frmMovimientos_ventas_presupuestos_grabar
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Checks run in a fixed order, and each one returns at the first failure, so the user sees one
    ''' message at a time. Later checks can convert combo values with CShort or CByte because
    ''' earlier checks have already rejected a Nothing SelectedValue for document type and IVA
    ''' condition.
    ''' </summary>
    Private Function ValidaDatos() As Boolean

        ' The date and the two document-number parts are checked only while PanelNumero is shown.
        ' When it is hidden, the text in those fields is ignored.
        If PanelNumero.Visible Then
            Dim FECHA_EMISION As Date
            Dim NUMERO1_DOCUMENTO As Integer
            Dim NUMERO2_DOCUMENTO As Integer

            If Date.TryParse(txtFecha.Text, FECHA_EMISION) = False Then
                MessageBox.Show("Fecha inválida.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtFecha.Focus()
                Return False
            End If

            ' The first number part must parse as an Integer and must also exist in
            ' oTABLA_PUNTOS_VENTA. The second part is checked only for parsing.
            If Integer.TryParse(txtNumero1.Text, NUMERO1_DOCUMENTO) = False Then
                MessageBox.Show("Número de comprobante incorrecto.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtNumero1.Focus()
                Return False
            End If
            If oTABLA_PUNTOS_VENTA.EXISTE(NUMERO1_DOCUMENTO) = False Then
                MessageBox.Show("El número de punto de venta no existe en la tabla de Puntos de Venta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtNumero1.Focus()
                Return False
            End If

            If Integer.TryParse(txtNumero2.Text, NUMERO2_DOCUMENTO) = False Then
                MessageBox.Show("Número de comprobante incorrecto.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtNumero2.Focus()
                Return False
            End If
        End If

        ' An empty dtITEMS is rejected before any customer data is looked at.
        If dtITEMS.Rows.Count = 0 Then
            oMessageBox.MostrarError("No incluyó Items de venta.",
                                     "Emitir comprobante de venta.",
                                     "Haga click en Agregr item.",
                                     Nothing)
            Return False
        End If

        If txtTipo_documento.SelectedValue Is Nothing Then
            oMessageBox.MostrarError("Tipo de documento inválido.",
                                     "Validación de datos previo a grabar.",
                                     "Seleccione el tipo de documento.",
                                    Nothing)
            txtTipo_documento.Focus()
            Return False
        End If

        ' Document type 1 is the only type whose number is checked with CuitValido. Other types
        ' pass this step whatever the number text is.
        If CShort(txtTipo_documento.SelectedValue) = 1 And CuitValido(txtNumero_documento.Text) = False Then
            MessageBox.Show("CUIT inválido.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtNumero_documento.Focus()
            Return False
        End If

        If txtTipo_condicion_iva.SelectedValue Is Nothing Then
            MessageBox.Show("Seleccione la condición frente al IVA.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtTipo_condicion_iva.Focus()
            Return False
        End If

        If txtNombre.Text = "" Then
            MessageBox.Show("Indique el nombre.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtNombre.Focus()
            Return False
        End If

        ' A registered customer must have a numeric, existing customer number. Its document type
        ' and number are then reloaded from the customer table, so the IVA and document checks
        ' below use the stored values rather than what the form showed.
        If opCliente_registrado.Checked Then

            Dim NUMERO_CLIENTE As Integer

            If Integer.TryParse(txtNumero_cliente.Text, NUMERO_CLIENTE) = False Then
                MessageBox.Show("Número de cliente incorrecto.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtNumero_cliente.Focus()
                Return False
            End If

            If oTABLA_CLIENTES.EXISTE(NUMERO_CLIENTE) = False Then
                MessageBox.Show("Número de cliente inexistente.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtNumero_cliente.Focus()
                Return False
            End If

            txtTipo_documento.SelectedValue = oTABLA_CLIENTES.SELECT_TIPO_DOCUMENTO(NUMERO_CLIENTE)
            txtNumero_documento.Text = oTABLA_CLIENTES.SELECT_NUMERO_DOCUMENTO(NUMERO_CLIENTE)

        Else
            'TIPO OTRO => COMPRUEBA NUMERO
            If CShort(txtTipo_documento.SelectedValue) <> 99 Then
                If oTABLA_CLIENTES.EXISTE_DOCUMENTO(CShort(txtTipo_documento.SelectedValue), txtNumero_documento.Text) Then
                    MessageBox.Show("El número de documento indicado corresponde al cliente registrado Número " &
                                    oTABLA_CLIENTES.SELECT_NUMERO(CShort(txtTipo_documento.SelectedValue), txtNumero_documento.Text) & ". Cambie el tipo de cliente a Registrado.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Return False
                End If
            End If
        End If

        ' Each responsible-type IVA condition listed here requires document type 1. Consumidor
        ' final rejects types 1 and 2. Any other condition value passes this step unchanged.
        Select Case CByte(txtTipo_condicion_iva.SelectedValue)
            Case TiposCondicionIVAClientesENUM.RESPONSABLE_INSCRIPTO,
                 TiposCondicionIVAClientesENUM.RESPONSABLE_NOINSCRIPTO,
                 TiposCondicionIVAClientesENUM.EXCENTO,
                 TiposCondicionIVAClientesENUM.MONOTRIBUTO,
                 TiposCondicionIVAClientesENUM.CREDITO_FISCAL_COMPROBANTES_A_SUJETO_NO_CATEGORIZADO,
                 TiposCondicionIVAClientesENUM.PROVEEDOR_DEL_EXTERIOR
                'Tipo documento incompatible
                If CShort(txtTipo_documento.SelectedValue) <> 1 Then
                    oMessageBox.MostrarError("Tipo de documento incompatible para responsable en IVA.",
                                          "Grabar cliente.", "", Nothing)
                    Return False
                End If
            Case TiposCondicionIVAClientesENUM.CONSUMIDOR_FINAL
                'Tipo documento incompatible
                If CShort(txtTipo_documento.SelectedValue) = 1 Or CShort(txtTipo_documento.SelectedValue) = 2 Then
                    oMessageBox.MostrarError("Tipo de documento incompatible para consumidor final.",
                                           "Grabar cliente.", "", Nothing)
                    Return False
                End If
        End Select

        ' CByte of a Nothing SelectedValue yields 0 in VB, so this check passes when no sale
        ' condition is selected. The explicit Nothing check further down catches that case.
        If opCliente_eventual.Checked And CByte(txtCondicion_venta.SelectedValue) = 2 Then
            MessageBox.Show("No puede emitir facturas en cuenta corriente a clientes eventuales.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtCondicion_venta.Focus()
            Return False
        End If

        ' Every IVA condition except consumidor final must have a real name, a document number, an
        ' address, a locality, a province and document type 1.
        If CByte(txtTipo_condicion_iva.SelectedValue) <> TiposCondicionIVAClientesENUM.CONSUMIDOR_FINAL Then

            If txtNombre.Text = "CONSUMIDOR FINAL" Then
                MessageBox.Show("Si indica consumidor final no puede asignar una condición diferente frente al IVA.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtTipo_condicion_iva.Focus()
                Return False
            End If
            If txtNumero_documento.Text = "" Then
                MessageBox.Show("Falta el número de documento.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtTipo_condicion_iva.Focus()
                Return False
            End If
            ' The four address parts are trimmed and concatenated, so the address counts as
            ' missing only when all of them are blank. For example, a blank street with number
            ' "123" gives "123" and passes.
            If txtCalle.Text.Trim() + txtNumero_casa.Text.Trim() + txtPiso.Text.Trim() + txtDpto.Text.Trim() = "" Then
                MessageBox.Show("Indique el domicilio.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtCalle.Focus()
                Return False
            End If

            If txtLocalidad.Text.Trim() = "" Then
                MessageBox.Show("Seleccione la localidad de residencia.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtLocalidad.Focus()
                Return False
            End If

            If txtCodigo_provincia.SelectedValue Is Nothing Then
                MessageBox.Show("Seleccione la provincia de residencia.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtCodigo_provincia.Focus()
                Return False
            End If
            'Tipo documento incompatible
            If CShort(txtTipo_documento.SelectedValue) <> 1 Then
                oMessageBox.MostrarError("Tipo de documento incompatible para responsables en IVA.",
                                             "Grabar cliente.", "", Nothing)
                Return False
            End If

        End If

        If CByte(txtTipo_condicion_iva.SelectedValue) <> TiposCondicionIVAClientesENUM.CONSUMIDOR_FINAL Then
            If txtCalle.Text.Trim() + txtNumero_casa.Text.Trim() + txtPiso.Text.Trim() + txtDpto.Text.Trim() = "" Then
                oMessageBox.MostrarError("Indique el domicilio del cliente.", "Emitir Presupuesto.", "", Nothing)
                txtCodigo_provincia.Focus()
                Return False
            End If

            If CByte(txtTipo_condicion_iva.SelectedValue) <> TiposCondicionIVAClientesENUM.CONSUMIDOR_FINAL AndAlso txtLocalidad.Text.Trim() = "" Then
                oMessageBox.MostrarError("Indique la localidad en el domicilio.", "Emitir Presupuesto.", "", Nothing)
                txtLocalidad.Focus()
                Return False
            End If

            If CByte(txtTipo_condicion_iva.SelectedValue) <> TiposCondicionIVAClientesENUM.CONSUMIDOR_FINAL AndAlso txtCodigo_provincia.SelectedValue Is Nothing Then
                oMessageBox.MostrarError("Seleccione la provincia del cliente.", "Emitir Presupuesto.", "", Nothing)
                txtCodigo_provincia.Focus()
                Return False
            End If
        End If

        If txtCondicion_venta.SelectedValue Is Nothing Then
            MessageBox.Show("Seleccione la condición de venta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtCondicion_venta.Focus()
            Return False
        End If

        Dim PORCENTAJE As Decimal

        ' Decimal.TryParse uses the current culture's decimal separator. The percentage is not
        ' range-checked here, so negative values or values over 100 pass.
        If Decimal.TryParse(txtPorcentaje_descuento.Text, PORCENTAJE) = False Then
            oMessageBox.MostrarError("Porcentaje inválido.",
                                   "Grabar presupuesto.", "", Nothing)
            txtPorcentaje_descuento.Focus()
            Return False
        End If

        Dim FECHA_VIGENCIA As Date
        ' The validity date must parse as a date, but it is not compared with today or with the
        ' issue date.
        If Date.TryParse(txtFecha_vigencia.Text, FECHA_VIGENCIA) = False Then
            oMessageBox.MostrarError("Fecha inválida.",
                                   "Grabar presupuesto.", "", Nothing)
            txtFecha_vigencia.Focus()
            Return False
        End If

        ' Only Cancel stops validation here. Both Yes and No let it continue, and the answer is
        ' not used afterwards in this method.
        If TIPO_VALIDACION_DOCUMENTOS_AFIP = TiposValidacionDOCUMENTOS_AFIP.CONSULTAR Then
            Dim es As DialogResult = MessageBox.Show("Desea validar la CUIT consultando el servidor de AFIP?", "ATENCION", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
            If es = Windows.Forms.DialogResult.Cancel Then Return False
        End If

        ' The activity lookup is seeded with the current TIPO_ACTIVIDAD. If Buscar returns False,
        ' validation fails. Otherwise the lookup's TIPO replaces PARAMETRO_TIPO_ACTIVIDAD.
        PARAMETRO_TIPO_ACTIVIDAD = TIPO_ACTIVIDAD
        If oBuscar_tipos_actividad.Buscar(PARAMETRO_TIPO_ACTIVIDAD) = False Then Return False

        PARAMETRO_TIPO_ACTIVIDAD = oBuscar_tipos_actividad.TIPO

        ' FECHA is set to today rather than to the parsed issue date. Code that reads FECHA or
        ' PARAMETRO_TIPO_ACTIVIDAD afterwards sees the values left by the last call that reached
        ' this point.
        FECHA = Date.Today


        Return True
    End Function

    ''' <summary>
    ''' Rejects the items when any row's net price is zero or negative. An empty dtITEMS returns
    ''' True. For example, with net prices 10 and 0 the loop stops at the second row, and later rows
    ''' are not examined.
    ''' </summary>
    Public Function ValidaDatosImpresoraFiscal() As Boolean

        For Each ITEM As DataSetMovimientos_ventas_presupuesto.ITEMSRow In dtITEMS.Rows
            If CDec(ITEM.PRECIO_NETO) <= 0 Then
                ' The binding source is moved to the row with the same RENGLON, and then the
                ' grid's current cell is set to the net-price column, so the user lands on the
                ' value that needs correcting.
                bsITEMS.Position = bsITEMS.Find("RENGLON", ITEM.RENGLON)
                dg.CurrentCell = dg.CurrentRow.Cells(dgcPrecio_neto.Name)
                oMessageBox.MostrarError("Los precios en cero no se admiten en Controladores fiscales.",
                                         "Imprimir factura.",
                                         "Corregir el precio.", Nothing)
                Return False
            End If
        Next

        Return True
    End Function

    ''' <summary>
    ''' The event also fires when the option is unchecked, but this handler acts only when it
    ''' becomes checked. It locks the identity and IVA fields, because those come from the customer
    ''' record, and opens up the customer number and search button.
    ''' </summary>
    Private Sub opClienteRegistrado_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles opCliente_registrado.CheckedChanged
        If opCliente_registrado.Checked Then
            txtTipo_documento.Enabled = False
            txtNumero_documento.Enabled = False
            txtNombre.Enabled = False

            txtTipo_condicion_iva.Enabled = False

            txtNumero_cliente.Enabled = True
            cmdBuscarCliente.Enabled = True

            ' The customer number's LostFocus handler is called directly, so data for a number
            ' already typed is loaded at once without waiting for the user to leave the field.
            txtNumero_cliente_LostFocus(sender, e)
            txtNumero_cliente.Focus()

            ErrorDatosToolStripStatusLabel2.Text = ""

        End If
    End Sub

    ''' <summary>
    ''' This applies only to walk-in customers. Type 99 disables the document number field, which
    ''' matches ValidaDatos skipping the duplicate-document lookup for that type. The TypeOf Short
    ''' test skips values that are not Short, such as Nothing when no item is selected.
    ''' </summary>
    Private Sub txtTipo_documento_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTipo_documento.SelectedIndexChanged
        If Not opCliente_registrado.Checked AndAlso TypeOf txtTipo_documento.SelectedValue Is Short Then
            If CShort(txtTipo_documento.SelectedValue) <> 99 Then
                txtNumero_documento.Enabled = True
            Else
                txtNumero_documento.Enabled = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Opens the item editor for the selected grid row and writes the accepted values back into the
    ''' matching dtITEMS row. A price list, a selected and confirmed row, and a valid customer when
    ''' the registered option is on are all required first.
    ''' </summary>
    Private Sub ModificarToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ModificarToolStripButton.Click

        If txtCodigo_lista_precios.SelectedIndex = -1 Then
            MessageBox.Show("Indique el código de lista de precios.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        If dg.CurrentRow Is Nothing Then
            oMessageBox.MostrarError("Seleccione un renglón.",
                                         "Modificar renglón en Comprobantes tipo A.", "", Nothing)
            Exit Sub
        End If
        If dg.IsCurrentRowDirty Then
            oMessageBox.MostrarError("Operación no admitida cuando el renglón no tiene datos o está sin confirmar.",
                                            "Modificar renglón de factura en emisión de Comprobantes B.",
                                            "Confirme el renglón antes de usar el botón modificar. Para confirmar debe rellenar el código y pulsar Enter o bien avanzar un rengón hacia abajo.", Nothing)
            Exit Sub
        End If

        If dtITEMS.Rows.Count = 0 Then Exit Sub

        Dim NUMERO_CLIENTE As Integer

        If opCliente_registrado.Checked Then
            If Integer.TryParse(txtNumero_cliente.Text, NUMERO_CLIENTE) = False Then
                MessageBox.Show("Número de cliente inválido.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            If oTABLA_CLIENTES.EXISTE(NUMERO_CLIENTE) = False Then
                MessageBox.Show("Número de cliente inexistente.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

        Else

            ' Walk-in customers are passed to the item editor as customer number 0.
            NUMERO_CLIENTE = 0

        End If

        ' A RENGLON of 0 marks a row that has not yet been confirmed into the table, so there is
        ' no dtITEMS row to edit.
        Dim RENGLON As Short = CShort(dg.CurrentRow.Cells(dgcRenglon.Name).Value)

        If RENGLON = 0 Then
            oMessageBox.MostrarError("No puede modificar un renglón que aún no está confirmado.",
                                     "Modificar ítem de factura en Comprobantes A.",
                                     "Confirme el renglón moviendo el foco hacia abajo.", Nothing)
            Exit Sub
        End If


        Dim R As DataSetMovimientos_ventas_presupuesto.ITEMSRow
        ' The row is located by its RENGLON value, and the first match is used.
        R = CType(dtITEMS.Select("RENGLON = '" + RENGLON.ToString() + "'")(0), DataSetMovimientos_ventas_presupuesto.ITEMSRow)

        ' The editor form is used through its default instance. Disposing it at SALIDA means the
        ' next use starts from a fresh instance rather than from the previous field values.
        With frmMovimientos_ventas_presupuestos_grabar_item

            .PARAMETRO_NUMERO_CLIENTE = NUMERO_CLIENTE
            .PARAMETRO_CODIGO_LISTA_PRECIOS = txtCodigo_lista_precios.SelectedValue

            .PARAMETRO_TIPO_CONDICION_IVA = CByte(txtTipo_condicion_iva.SelectedValue)

            .txtCodigo.Text = R.CODIGO
            .txtDescripcion.Text = R.DESCRIPCION
            .txtCantidad.Text = R.CANTIDAD
            .txtPrecio_neto.Text = R.PRECIO_NETO
            .txtPorcentaje_bonificacion.Text = R.PORCENTAJE_BONIFICACION
            .txtImporte_bonificacion_neto.Text = R.IMPORTE_BONIFICACION

            .ShowDialog()

            ' On cancel, control jumps to SALIDA, so the form is still disposed and the row is
            ' left untouched.
            If .CANCELADO = True Then GoTo SALIDA

            If .CANCELADO = False Then

                Dim CODIGO_ITEM As String = .txtCodigo.Text
                ' Decimal.Parse throws on text that does not parse. This step depends on the
                ' editor leaving numeric text in its price and IVA fields.
                Dim PRECIO_NETO As Decimal = Decimal.Parse(.txtPrecio_neto.Text)
                Dim PORCENTAJE_IVA As Decimal = Decimal.Parse(.txtPorcentaje_iva_valor.Text)

                ' The tax helpers called here without a qualifier come from the imported
                ' oTABLA_ITEMS_VENTA, the same source used for the per-row tax fields below. The
                ' final price is therefore computed from the item code's stored taxes plus the
                ' edited net price and IVA percentage.
                Dim PRECIO_FINAL As Decimal = CALCULA_PRECIO_FINAL(PRECIO_NETO, PORCENTAJE_IVA,
                                                    SELECT_PORCENTAJE_IMPUESTO_INTERNO(CODIGO_ITEM), SELECT_IMPUESTO_INTERNO_FIJO(CODIGO_ITEM),
                                                    SELECT_IMPUESTO_ICLYGN(CODIGO_ITEM), SELECT_IMPUESTO_TH(CODIGO_ITEM))

                R.CODIGO = .txtCodigo.Text
                R.DESCRIPCION = .txtDescripcion.Text
                R.TIPO_UNIDAD_MEDIDA = CShort(.txtTipo_unidad_medida.Text)
                R.UNIDAD_MEDIDA = .txtUnidad_medida.Text
                R.PORCENTAJE_IMPUESTO_INTERNO = oTABLA_ITEMS_VENTA.SELECT_PORCENTAJE_IMPUESTO_INTERNO(.txtCodigo.Text)
                R.IMPUESTO_INTERNO_FIJO = oTABLA_ITEMS_VENTA.SELECT_IMPUESTO_INTERNO_FIJO(.txtCodigo.Text)
                R.IMPUESTO_ICLYGN = oTABLA_ITEMS_VENTA.SELECT_IMPUESTO_ICLYGN(.txtCodigo.Text)
                R.IMPUESTO_TH = oTABLA_ITEMS_VENTA.SELECT_IMPUESTO_TH(.txtCodigo.Text)
                ' Quantity and final price are stored as text formatted with the global formats,
                ' while net price, bonus percentage and bonus amount are copied as the editor's
                ' raw text.
                R.CANTIDAD = Format(Decimal.Parse(.txtCantidad.Text), mVariablesGlobales.FORMATO_CANTIDAD)
                R.PRECIO_NETO = .txtPrecio_neto.Text
                R.PRECIO_FINAL = Format(PRECIO_FINAL, mVariablesGlobales.FORMATO_PRECIO)
                R.PORCENTAJE_BONIFICACION = .txtPorcentaje_bonificacion.Text
                R.IMPORTE_BONIFICACION = .txtImporte_bonificacion_neto.Text
                R.TIPO_PORCENTAJE_IVA = Byte.Parse(.txtTipo_porcentaje_iva.Text)
                R.PORCENTAJE_IVA = .PORCENTAJE_IVA
                R.TIPO_ITEM_STOCK = .TIPO_ITEM_STOCK
                R.CODIGO_LISTA_PRECIOS = CInt(txtCodigo_lista_precios.SelectedValue)
                ' The list price for the code and the selected list is stored next to the edited
                ' net price, so both values are kept on the row.
                R.PRECIO_TABLA_ITEMS = oTABLA_ITEMS_VENTA_PRECIOS.SELECT_PRECIO(CODIGO_ITEM, CInt(txtCodigo_lista_precios.SelectedValue))

                ' Totals are recalculated only when the edit was accepted.
                TOTALIZA(True)

            End If

SALIDA:
            .Dispose()

        End With

    End Sub

    ''' <summary>
    ''' Removes the selected item or discards pending edits. A row with RENGLON 0 only has its edit
    ''' cancelled, and it returns before totals are recalculated.
    ''' </summary>
    Private Sub QuitarToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles QuitarToolStripButton.Click

        If dg.CurrentRow Is Nothing Then Exit Sub

        If CInt(dg.CurrentRow.Cells(dgcRenglon.Name).Value) = 0 Then
            dg.CancelEdit()
            Exit Sub
        End If

        If dg.IsCurrentRowDirty = True And CInt(dg.CurrentRow.Cells(dgcRenglon.Name).Value) = 0 Then
            dg.CancelEdit()
        Else
            ' A dirty confirmed row only has its uncommitted edit cancelled. A clean row is
            ' removed from the grid, except for the grid's new-row placeholder.
            If dg.IsCurrentRowDirty Then
                dg.CancelEdit()
            Else
                If Not dg.CurrentRow.IsNewRow Then dg.Rows.Remove(dg.CurrentRow)
            End If

        End If

        ' Once no items remain, a walk-in customer's IVA condition becomes editable again.
        If dtITEMS.Rows.Count = 0 AndAlso opCliente_eventual.Checked Then
            txtTipo_condicion_iva.Enabled = True
        End If

        TOTALIZA(True)

    End Sub

    Private Sub ModificarImporteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ModificarImporteToolStripMenuItem.Click
        ' The menu entry reuses the toolbar handler, so it applies the same guards.
        ModificarToolStripButton_Click(sender, e)
    End Sub

    Private Sub BorrarToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BorrarToolStripMenuItem.Click
        ' The menu entry reuses the toolbar handler, so it applies the same guards.
        QuitarToolStripButton_Click(sender, e)
    End Sub

    Private Sub txtNumero_casa_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNumero_casa.GotFocus
        ' Selecting all text on focus lets typing replace the whole value.
        txtNumero_casa.SelectAll()
    End Sub

    Private Sub txtNumero_casa_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNumero_casa.KeyPress
        ' Keystrokes are passed to KeyPressed with the address character set. The same set is used
        ' for floor, apartment, street and description.
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.CARACTERES_DOMICILIO)
    End Sub

    Private Sub txtPiso_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPiso.GotFocus
        txtPiso.SelectAll()
    End Sub

    Private Sub txtPiso_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPiso.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.CARACTERES_DOMICILIO)
    End Sub

    Private Sub txtDpto_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDpto.GotFocus
        txtDpto.SelectAll()
    End Sub

    Private Sub txtDpto_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDpto.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.CARACTERES_DOMICILIO)
    End Sub

    Private Sub txtCodigo_provincia_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodigo_provincia.KeyPress
        ' The province combo uses the KeyPressed overload that takes no character set.
        KeyPressed(e)
    End Sub

    Private Sub txtTipo_condicion_iva_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTipo_condicion_iva.SelectedIndexChanged
        If txtTipo_condicion_iva.DisplayMember <> "" Then
            If txtTipo_condicion_iva.SelectedValue Is Nothing Then
            End If
        End If
    End Sub

    Private Sub txtDescripcion_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDescripcion.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.CARACTERES_DOMICILIO)
    End Sub
    ''' <summary>
    ''' A single flag enables or disables the customer identity, address, sale-condition and
    ''' description fields together with the modify and remove buttons.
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

    Private Sub txtCalle_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCalle.GotFocus
        ' Selecting all text on focus lets typing replace the whole value.
        txtCalle.SelectAll()
    End Sub

    Private Sub txtCalle_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCalle.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.CARACTERES_DOMICILIO)
    End Sub

End Class

' Handles part of a sales-invoice form. It merges selected order lines into the invoice items,
' filters keystrokes and selects text in customer fields, loads a registered customer's data when
' the customer number loses focus, and prints through a fiscal printer. PROCESA_IMPUTACION_PEDIDO
' backs the previously imputed order quantities out of the item rows, drops rows left at zero,
' adds the new imputation and rebuilds the order-link table, then calls TOTALIZA. Printing runs
' VALIDA_DATOS and ValidaDatosImpresoraFiscal, then IF_imprimir_por_controlador_fiscal, which
' creates, starts, uses and releases the shared oDriverImpresoraFiscal field. Only after a
' successful print is the invoice saved and the form hidden with CANCELADO set to False.
Imports ZenlaNix
Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.mTiposGeneral
Imports Fenix_Mensajes_Pantalla

Partial Public Class frmMovimientos_ventas_facturas_A
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' The order-link rows already on the invoice live in
    ''' dsVENTAS_FACTURAS.VENTAS_FACTURAS_PEDIDOS, and the new selection comes in as the parameter.
    ''' The steps must run in order: subtract old, remove zeros, clear links, add new. Example: item
    ''' RENGLON 3 holds 10, of which 4 came from an order, so it drops to 6. If the new selection
    ''' brings 5 of the same CODIGO, it ends at 11.
    ''' </summary>
    Private Sub PROCESA_IMPUTACION_PEDIDO(ByVal dsMovimientos_ventas_facturas_imputar_pedidos As DataSetMovimientos_ventas_facturas_imputar_pedidos)

        'por cada renglon de pedido que fue cargado, resto en movimiento ventas factura la cantidad cargada en el pedido

        For Each vrowPEDIDO As DataSetVENTAS_FACTURAS.VENTAS_FACTURAS_PEDIDOSRow In dsVENTAS_FACTURAS.VENTAS_FACTURAS_PEDIDOS
            ' The first item whose RENGLON matches the link row is used. CANTIDAD is held as
            ' formatted text, so it is parsed with the current culture before the subtraction.
            With CType(dsMovimientos_ventas_factura.ITEMS.Select("RENGLON = '" & vrowPEDIDO.RENGLON.ToString & "'")(0), DataSetMovimientos_ventas_facturas.ITEMSRow)
                .CANTIDAD = Decimal.Parse(.CANTIDAD) - vrowPEDIDO.CANTIDAD
            End With
        Next

        'elimina los renglones de item en movimientos ventas con cero cantidades

        For Each vrowPEDIDO As DataSetVENTAS_FACTURAS.VENTAS_FACTURAS_PEDIDOSRow In dsVENTAS_FACTURAS.VENTAS_FACTURAS_PEDIDOS
            ' The length check covers link rows that share a RENGLON. The first such row removes
            ' the item, and later Selects for that RENGLON return an empty array.
            Dim vrowITEM As Data.DataRow() = dsMovimientos_ventas_factura.ITEMS.Select("RENGLON = '" & vrowPEDIDO.RENGLON.ToString & "'")
            If (vrowITEM.Length > 0) Then
                Dim vrowITEM0 As Data.DataRow = vrowITEM(0)
                If Decimal.Parse(vrowITEM0("cantidad").ToString) = 0 Then
                    ' Removing from ITEMS does not disturb this loop, which iterates the
                    ' order-link table.
                    dsMovimientos_ventas_factura.ITEMS.RemoveITEMSRow(vrowITEM0)
                End If
            End If
        Next


        'limpia los items de pedidos de la factura
        dsVENTAS_FACTURAS.VENTAS_FACTURAS_PEDIDOS.Rows.Clear()

        'por cada renglon en imputacion pedido recorre y lo integra en  movimientos ventas factura

        For Each vrowIMPUTACION_PEDIDOS As DataSetMovimientos_ventas_facturas_imputar_pedidos.IMPUTACIONES_PEDIDOSRow In dsMovimientos_ventas_facturas_imputar_pedidos.IMPUTACIONES_PEDIDOS

            ' renglon_actual records which item row this imputation line ended up on, whether the
            ' row was found or created, so the link row below points at it.
            Dim vrowPEDIDO As DataSetMovimientos_ventas_facturas.ITEMSRow = Nothing
            Dim renglon_actual As Int16

            ' Matching is by CODIGO rather than RENGLON, so a new order line joins any existing
            ' item with the same code. If several items share the code, only the first receives
            ' the quantity.
            Dim vrowITEM As Data.DataRow() = dsMovimientos_ventas_factura.ITEMS.Select("CODIGO = '" & vrowIMPUTACION_PEDIDOS.CODIGO & "'")

            'si el item existe lo suma
            If vrowITEM.Length > 0 Then
                vrowPEDIDO = vrowITEM(0)
                renglon_actual = vrowPEDIDO.RENGLON
            Else
                'si no existe lo crea
                Dim TIPO_PORCENTAJE_IVA As TiposPorcentajeIvaENUM = mDB.DeterminarTipoPorcentajeIVADcto567Inscriptos(txtTipo_condicion_iva.SelectedValue, TIPO_BENEFICIO_DCTO_567_2019, vrowIMPUTACION_PEDIDOS.CODIGO)

                ' renglon is the form-level line counter. It is incremented before use, so with
                ' renglon at 5 the new row gets 6 and the counter stays at 6.
                renglon += 1
                vrowPEDIDO = dsMovimientos_ventas_factura.ITEMS.NewITEMSRow
                vrowPEDIDO.RENGLON = renglon
                vrowPEDIDO.CODIGO = vrowIMPUTACION_PEDIDOS.CODIGO
                vrowPEDIDO.DESCRIPCION = vrowIMPUTACION_PEDIDOS.DESCRIPCION

                vrowPEDIDO.TIPO_UNIDAD_MEDIDA = vrowIMPUTACION_PEDIDOS.TIPO_UNIDAD_MEDIDA
                vrowPEDIDO.UNIDAD_MEDIDA = vrowIMPUTACION_PEDIDOS.UNIDAD_MEDIDA

                vrowPEDIDO.TIPO_PORCENTAJE_IVA = TIPO_PORCENTAJE_IVA
                vrowPEDIDO.PORCENTAJE_IVA = oTIPOS_PORCENTAJE_IVA.SELECT_PORCENTAJE(TIPO_PORCENTAJE_IVA)
                vrowPEDIDO.PORCENTAJE_IMPUESTO_INTERNO = oTABLA_ITEMS_VENTA.SELECT_PORCENTAJE_IMPUESTO_INTERNO(vrowPEDIDO.CODIGO)
                vrowPEDIDO.IMPUESTO_INTERNO_FIJO = oTABLA_ITEMS_VENTA.SELECT_IMPUESTO_INTERNO_FIJO(vrowPEDIDO.CODIGO)
                vrowPEDIDO.IMPUESTO_ICLYGN = oTABLA_ITEMS_VENTA.SELECT_IMPUESTO_ICLYGN(vrowPEDIDO.CODIGO)
                vrowPEDIDO.IMPUESTO_TH = oTABLA_ITEMS_VENTA.SELECT_IMPUESTO_TH(vrowPEDIDO.CODIGO)
                ' The quantity starts at a formatted zero, so the addition after this block works
                ' the same way for new rows and existing ones.
                vrowPEDIDO.CANTIDAD = Format(0, mDB.FORMATO_NUMERICO_SIMPLE(DECIMALES_CANTIDAD))
                ' The net price is rounded to DECIMALES_PRECIO and stored as text, while
                ' PRECIO_TABLA_ITEMS below keeps the unrounded list price. Both read the price
                ' list currently selected in txtCodigo_lista_precios.
                vrowPEDIDO.PRECIO_NETO = Format(Redondeo(oTABLA_ITEMS_VENTA_PRECIOS.SELECT_PRECIO(vrowIMPUTACION_PEDIDOS.CODIGO, txtCodigo_lista_precios.SelectedValue), DECIMALES_PRECIO), mDB.FORMATO_NUMERICO_SIMPLE(DECIMALES_PRECIO))
                vrowPEDIDO.PORCENTAJE_BONIFICACION = Format(0, "###,###,##0.00")
                vrowPEDIDO.IMPORTE_BONIFICACION_NETO = Format(0, "###,###,##0.00")
                vrowPEDIDO.CANTIDAD_REMITIDO = 0
                vrowPEDIDO.NUMERO_LOTE = ""
                vrowPEDIDO.TIPO_ITEM_STOCK = vrowIMPUTACION_PEDIDOS.TIPO_ITEM_STOCK
                vrowPEDIDO.CODIGO_LISTA_PRECIOS = txtCodigo_lista_precios.SelectedValue

                vrowPEDIDO.PRECIO_TABLA_ITEMS = oTABLA_ITEMS_VENTA_PRECIOS.SELECT_PRECIO(vrowIMPUTACION_PEDIDOS.CODIGO, txtCodigo_lista_precios.SelectedValue)

                dsMovimientos_ventas_factura.ITEMS.AddITEMSRow(vrowPEDIDO)

                renglon_actual = renglon
            End If

            ' The row is already in ITEMS at this point, so the new quantity updates the table
            ' directly. Parsing the text uses the current culture.
            vrowPEDIDO.CANTIDAD = Decimal.Parse(vrowPEDIDO.CANTIDAD) + vrowIMPUTACION_PEDIDOS.CANTIDAD

            ' Each imputation line produces exactly one link row carrying its quantity. The next
            ' call's first loop subtracts exactly that amount back out.
            Dim PEDIDO As DataSetVENTAS_FACTURAS.VENTAS_FACTURAS_PEDIDOSRow = dsVENTAS_FACTURAS.VENTAS_FACTURAS_PEDIDOS.NewVENTAS_FACTURAS_PEDIDOSRow

            PEDIDO.RENGLON = renglon_actual
            PEDIDO.NUMERO_LOCAL_PEDIDO = vrowIMPUTACION_PEDIDOS.NUMERO_LOCAL_PEDIDO
            PEDIDO.REGISTRO_PEDIDO = vrowIMPUTACION_PEDIDOS.REGISTRO_PEDIDO
            PEDIDO.RENGLON_PEDIDO = vrowIMPUTACION_PEDIDOS.RENGLON_PEDIDO
            PEDIDO.CANTIDAD = vrowIMPUTACION_PEDIDOS.CANTIDAD

            dsVENTAS_FACTURAS.VENTAS_FACTURAS_PEDIDOS.Rows.Add(PEDIDO)

        Next

        'totaliza
        TOTALIZA()

        ' The message says the included orders are marked as invoiced when the record is saved.
        ' This method itself only changes the in-memory tables.
        MessageBox.Show("Se han incluído todos los ítems de los pedidos seleccionados." & vbCrLf & vbCrLf & "Al grabar este registro, todos los pedidos incluídos serán marcados como facturados.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)

        ' Sending TAB after the dialog closes moves focus on to the next control.
        System.Windows.Forms.SendKeys.Send("{TAB}")

    End Sub

    Private Sub txtPorcentaje_descuento_KeyPress( _
    ByVal sender As Object, _
    ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPorcentaje_descuento.KeyPress

        ' Input is limited through KeyPressed using the Numeros category, and LostFocus normalises
        ' whatever text remains.
        KeyPressed(e, KeyPressedENUM.Numeros)

    End Sub

    Private Sub txtPorcentaje_descuento_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPorcentaje_descuento.LostFocus

        Dim PORCENTAJE As Decimal

        ' Text that does not parse falls back to zero, so "abc" becomes "0.00". The value is
        ' reformatted to two decimals and the totals are recomputed with it.
        If Not Decimal.TryParse(txtPorcentaje_descuento.Text, PORCENTAJE) Then
            PORCENTAJE = 0
        End If

        txtPorcentaje_descuento.Text = Format(PORCENTAJE, "###,###,##0.00")

        TOTALIZA()

    End Sub

    Private Sub txtTipo_condicion_iva_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTipo_condicion_iva.KeyPress
        KeyPressed(e, KeyPressedENUM.Letras)
    End Sub

 
    Private Sub txtNombre_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNombre.GotFocus
        txtNombre.SelectAll()
    End Sub

    Private Sub txtNombre_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNombre.KeyPress
        KeyPressed(e, KeyPressedENUM.Texto)
    End Sub

    Private Sub txtNumero_documento_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNumero_documento.GotFocus
        txtNumero_documento.SelectAll()
    End Sub

    Private Sub txtNumero_documento_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNumero_documento.KeyPress
        KeyPressed(e, KeyPressedENUM.Letras)
    End Sub

    Private Sub txtTipo_documento_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTipo_documento.KeyPress
        KeyPressed(e, KeyPressedENUM.Letras)
    End Sub

    Private Sub txtCondicion_venta_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTipo_condicion_venta.KeyPress
        KeyPressed(e, KeyPressedENUM.Letras)
    End Sub

    Private Sub cmdCancelar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCancelar.Click

        ' Answering No leaves the form open and unchanged.
        If MessageBox.Show("Está seguro que desea cancelar el comprobante?", "ATENCION", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If

        ' Hide is used rather than Close, so the form instance and its CANCELADO flag stay
        ' available after the form disappears.
        CANCELADO = True
        Me.Hide()

    End Sub

    Private Sub txtLocalidad_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLocalidad.GotFocus

        txtLocalidad.SelectAll()

    End Sub

    Private Sub txtLocalidad_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtLocalidad.KeyPress
        KeyPressed(e, KeyPressedENUM.Texto)
    End Sub

    Private Sub txtCP_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCP.GotFocus
        txtCP.SelectAll()
    End Sub

    Private Sub txtCP_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCP.KeyPress
        KeyPressed(e, KeyPressedENUM.Enteros)
    End Sub

    Private Sub txtNumero_cliente_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNumero_cliente.GotFocus
        txtNumero_cliente.SelectAll()
    End Sub

    Private Sub txtNumero_cliente_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNumero_cliente.KeyDown

        ' F3 in the customer number box runs the same search as the search button.
        If e.KeyCode = Keys.F3 Then
            cmdBuscarCliente_Click(sender, e)
        End If

    End Sub

    Private Sub txtNumero_cliente_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNumero_cliente.LostFocus

        ' The balance label is cleared before anything else, so a failed or non-existent lookup
        ' never leaves the previous customer's balance showing.
        ResumenCuentaToolStripStatusLabel2.Text = ""

        'DATOS DEL CLIENTE

        'limpia pantalla
        LimpiarPantalla()

        ' Surrounding spaces are trimmed before parsing, and the trimmed text is also what
        ' Int32.Parse reads further down.
        txtNumero_cliente.Text = txtNumero_cliente.Text.Trim

        Dim NUMERO_CLIENTE As Integer

        ' Only registered-customer mode requires a numeric number. In the other mode a failed
        ' TryParse leaves NUMERO_CLIENTE at 0, and EXISTE is then checked with 0.
        If opCliente_registrado.Checked And Not Integer.TryParse(txtNumero_cliente.Text, NUMERO_CLIENTE) Then
            Exit Sub
        End If

        'si el cliente existe
        If oTABLA_CLIENTES.EXISTE(NUMERO_CLIENTE) Then

            'busca los datos del cliente y los totaliza
            Using cn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER), cmd As New SqlClient.SqlCommand("SELECT * FROM TABLA_CLIENTES WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO = @NUMERO", cn)

                ' The query is scoped to the current REGISTRO_CUIT, so only customers of that CUIT
                ' are found.
                cmd.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                cmd.Parameters.AddWithValue("@NUMERO", Int32.Parse(txtNumero_cliente.Text))

                cn.Open()

                Dim rd As SqlClient.SqlDataReader = cmd.ExecuteReader

                If rd.Read Then

                    txtTipo_documento.SelectedValue = rd("TIPO_DOCUMENTO")
                    txtNumero_documento.Text = rd("numero_documento").ToString
                    txtNombre.Text = rd("NOMBRE").ToString
                    txtTipo_condicion_iva.SelectedValue = rd("condicion_iva")
                    txtCalle.Text = rd("calle").ToString
                    txtNumero_casa.Text = rd("numero_casa").ToString
                    txtPiso.Text = rd("piso").ToString
                    txtDpto.Text = rd("dpto").ToString
                    txtLocalidad.Text = rd("localidad").ToString
                    txtCP.Text = rd("cp").ToString
                    txtCodigo_provincia.SelectedValue = rd("codigo_provincia")
                    txtMail.Text = rd("MAIL").ToString

                    txtTipo_condicion_venta.SelectedValue = rd("CONDICION_VENTA")

                    ' The price list is chosen in this order: the customer's own list, then
                    ' PARAMETRO_CODIGO_LISTA_PRECIOS unless it holds the Int32.MinValue sentinel,
                    ' and otherwise no selection.
                    If Not rd("CODIGO_LISTA_PRECIOS") Is System.DBNull.Value Then
                        txtCodigo_lista_precios.SelectedValue = rd("CODIGO_LISTA_PRECIOS")
                    ElseIf PARAMETRO_CODIGO_LISTA_PRECIOS <> Int32.MinValue Then
                        txtCodigo_lista_precios.SelectedValue = PARAMETRO_CODIGO_LISTA_PRECIOS
                    Else
                        txtCodigo_lista_precios.SelectedIndex = -1
                    End If

                    ' The current-account surcharge is reset for every loaded customer, as it is
                    ' in LimpiarPantalla.
                    PORCENTAJE_RECARGO_CTACTE = 0

                End If

                rd.Close()

            End Using

            ' For both order and quote parameters, 0 and Integer.MinValue both mean none. Only
            ' when neither is set, and the voucher sign is not -1, are the customer's default sale
            ' condition and discount applied. For example, an invoice built from an order keeps
            ' the condition read from the row and leaves the discount as it was.
            If Not oTIPOS_COMPROBANTE.SELECT_SIGNO(PARAMETRO_TIPO_COMPROBANTE) = -1 And (PARAMETRO_REGISTRO_PEDIDO = 0 Or PARAMETRO_REGISTRO_PEDIDO = Integer.MinValue) And (PARAMETRO_REGISTRO_PRESUPUESTO = 0 Or PARAMETRO_REGISTRO_PRESUPUESTO = Integer.MinValue) Then

                txtTipo_condicion_venta.SelectedValue = oTABLA_CLIENTES.SELECT_CONDICION_VENTA(NUMERO_CLIENTE)
                txtPorcentaje_descuento.Text = Format(oTABLA_CLIENTES.SELECT_PORCENTAJE_DESCUENTO(NUMERO_CLIENTE), "###,###,##0.00")

            End If

            TOTALIZA()

            ' The balance label shows one of three things: the formatted balance, "########" when
            ' the central connection cannot be opened or the query throws, or "XXXXXXXX" when the
            ' configuration turns balance reading off.
            If oConfiguracionLocalEmpresa.LEER_SALDO_CUENTA_CORRIENTE_EN_CADA_VENTA Then
                Try
                    If (oSERVIDOR_CENTRAL.TratarDeAbrirConexion) Then
                        ResumenCuentaToolStripStatusLabel2.Text = Format(oTABLA_CLIENTES.SELECT_CTACTE_SALDO(NUMERO_CLIENTE, Nothing, Nothing, True, True, txtTipo_moneda.Text), "###,###,##0.00")
                    Else
                        ResumenCuentaToolStripStatusLabel2.Text = "########"
                    End If
                Catch ex As Exception
                    ResumenCuentaToolStripStatusLabel2.Text = "########"
                End Try
            Else
                ResumenCuentaToolStripStatusLabel2.Text = "XXXXXXXX"
            End If

            ' Focus goes to the first of these fields still empty, checked in this order. When all
            ' are filled, focus goes to the scanner box if it is visible, and otherwise to dg.
            If txtTipo_condicion_venta.SelectedValue Is Nothing Then
                txtTipo_condicion_venta.Focus()
            ElseIf txtCodigo_lista_precios.SelectedValue Is Nothing Then
                txtCodigo_lista_precios.Focus()
            ElseIf txtCalle.Text = "" Then
                txtCalle.Focus()
            ElseIf txtLocalidad.Text = "" Then
                txtLocalidad.Focus()
            ElseIf txtCodigo_provincia.SelectedValue Is DBNull.Value Then
                txtCodigo_provincia.Focus()
            Else
                If Not txtEscaner.Visible Then
                    dg.Focus()
                Else
                    txtEscaner.Focus()
                End If
            End If

        End If  'si el numero de cliente existe 

    End Sub

    ''' <summary>
    ''' Only customer fields are cleared. The customer number, price list and discount are left as
    ''' they are.
    ''' </summary>
    Private Sub LimpiarPantalla()

        '' quita datos de cliente

        txtTipo_documento.SelectedIndex = -1
        txtNumero_documento.Text = ""
        txtNombre.Text = ""
        txtTipo_condicion_iva.SelectedIndex = -1
        txtTipo_condicion_venta.SelectedIndex = -1
        txtCalle.Text = ""
        txtNumero_casa.Text = ""
        txtPiso.Text = ""
        txtDpto.Text = ""
        txtLocalidad.Text = ""
        txtCP.Text = ""
        txtCodigo_provincia.SelectedIndex = -1
        txtMail.Text = ""

        ResumenCuentaToolStripStatusLabel2.Text = ""
        PORCENTAJE_RECARGO_CTACTE = 0

    End Sub

    Private Sub cmdBuscarCliente_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdBuscarCliente.Click
        ' The search button and F3 both route to ClientesToolStripMenuItem_Click.
        ClientesToolStripMenuItem_Click(sender, e)
    End Sub

    Private Sub cmdImprimirImpresoraFiscal_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdImprimirImpresoraFiscal.Click

        ' General validation runs before the printer-specific checks, and either one failing stops
        ' the process before the printer is touched.
        If Not VALIDA_DATOS() Then
            Exit Sub
        End If

        If Not ValidaDatosImpresoraFiscal() Then
            Exit Sub
        End If

        ' The form is disabled while the printer works so the user cannot edit or press buttons in
        ' the middle of a print.
        Me.Enabled = False

        Dim OK As Boolean = IF_imprimir_por_controlador_fiscal()

        Me.Enabled = True

        If OK Then

            ' The invoice is saved only after the fiscal print reports success.
            GRABAR_FACTURA_CONTROLADOR_FISCAL()

            'tique ctacte
            If oTIPOS_COMPROBANTE.SELECT_SIGNO(PARAMETRO_TIPO_COMPROBANTE) > 0 AndAlso CByte(txtTipo_condicion_venta.SelectedValue) = CondicionVentaFacturaENUM.CtaCte AndAlso oTABLA_CUITS.SELECT_IMPRIMIR_CONSTANCIA_VENTA_CTACTE(mDB.REGISTRO_CUIT) Then

                ' The current-account ticket is printed only for a positive voucher sign, a
                ' current-account sale condition, and a CUIT configured to print the constancia.
                Me.Enabled = False
                Dim OK_TIQUE As Boolean

                ' The loop retries until the ticket prints or the user answers No. Answering No
                ' leaves the already saved invoice without a ticket.
                Do
                    OK_TIQUE = oMovimientos_ventas_facturas_imprimir_comprobante_ctacte_fiscal.ImprimirConstanciaDNF(mDB.P_NUMERO_LOCAL, REGISTRO_VENTAS_FACTURAS_GRABADO)
                    If Not OK_TIQUE Then
                        If oMessageBox.MostrarErrorReintentoSiNo("Hubo un error al imprimir el tique de cta.cte.", "MOVIMIENTOS > FACTURACION > Imprimir por controlador fiscal", MessageBoxDefaultButton.Button1) = Windows.Forms.DialogResult.No Then Exit Do
                    End If
                Loop Until OK_TIQUE

                Me.Enabled = True
            End If

            'mostrar el numero de comprobante generado
            With frmMovimientos_ventas_facturas_mostrar_numero_factura_generado
                .txtTipo.Text = oTIPOS_COMPROBANTE.SELECT_DESCRIPCION(PARAMETRO_TIPO_COMPROBANTE)
                ' NUMERO1 is padded to 5 digits and NUMERO2 to 8, so 3 and 1234 display as "00003"
                ' and "00001234".
                .txtNumero_punto_venta.Text = Format(NUMERO1, "00000")
                .txtNumero_comprobante.Text = Format(NUMERO2, "00000000")
                .ShowDialog()
                .Dispose()
            End With

            ' CANCELADO becomes False only on this success path. A failed print leaves the form
            ' open for another attempt.
            CANCELADO = False
            Me.Hide()

        End If  'imprimio ok


    End Sub

    Private Function IF_imprimir_por_controlador_fiscal() As Boolean

        Try
            ' If the driver object cannot be created, an explanatory message is shown and False is
            ' returned before Comenzar is ever called.
            oDriverImpresoraFiscal = GetObjectImpresoraFiscal()
        Catch ex As Exception
            oMessageBox.MostrarExepcion("Error al intentar iniciar objeto Impresora Fiscal (GetObjectImpresoraFiscal).", "Imprimir comprobante factura A en controlador fiscal.", ex, "Verifique si se han instalado los OCX y si la impresora conicide con el driver configurado." & vbCrLf & "Verifique las conexiones de los cables, la impresora debe estar encedida, y el puerto serial debe estar habilitado y funcionando.")
            Return False
        End Try

        Try
            oDriverImpresoraFiscal.Comenzar()
        Catch ex As Exception
            oMessageBox.MostrarExepcion("Error al intentar la conexión con la impresora fiscal", "Método Comenzar de driver fiscal en Imprimir comprobante A", ex, "Verifique las conexiones a la impresora y si ha especificado el controlador y parámetros correctos en la sección Imprsora fiscal del menú Parámetros en Archivos.")

            ' After Comenzar fails, Finalizar is attempted with any error ignored. The driver is
            ' then disposed and the field cleared, so no half-open driver stays in
            ' oDriverImpresoraFiscal.
            Try
                oDriverImpresoraFiscal.Finalizar()
            Catch
            End Try
            oDriverImpresoraFiscal.Dispose()
            oDriverImpresoraFiscal = Nothing

            Return False
        End Try

        Dim OK As Boolean

        ' A positive voucher sign prints an invoice, and zero or a negative sign prints a credit
        ' note.
        If oTIPOS_COMPROBANTE.SELECT_SIGNO(PARAMETRO_TIPO_COMPROBANTE) > 0 Then
            OK = IF_Imprimir_por_controlador_fiscal_factura()
        Else
            OK = IF_Imprimir_por_controlador_fiscal_nota_credito()
        End If


        ' On a normal return from either print routine, the driver is finalised, disposed and
        ' cleared whether it succeeded or not.
        oDriverImpresoraFiscal.Finalizar()
        oDriverImpresoraFiscal.Dispose()
        oDriverImpresoraFiscal = Nothing

        If Not OK Then

            ' A failed print gets this message here; the caller then skips saving.
            MessageBox.Show("No pudo concluir la impresión y registro de la venta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)

            Return False

        Else

            Return True
        End If


    End Function

End Class

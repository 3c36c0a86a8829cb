' Sets up a manual sales invoice form: it prepares the dynamic tax code, fills the voucher-type
' list, and either loads an existing invoice or starts a new one. When PARAMETRO_REGISTRO is
' nonzero, the header, items, associated vouchers and treasury payment details are read through
' one SQL Server connection into the form's controls, datasets and module-level fields. Stored
' amounts are multiplied by the sign of the voucher type. The next line number (renglon) is
' derived from the loaded items, and TOTALIZA recomputes the totals at the end. The remaining
' handlers filter keystrokes through the shared KeyPressed helper, select field text on focus, map
' F12 to save and F3 to client search, and enable the service-date fields depending on the
' concept.
Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.mDB
Imports Fenix_Datos_GT.mVariablesGlobales
Imports Fenix_Datos_GT.mTiposGeneral
Imports ZenlaNix

Partial Public Class frmMovimientos_ventas_facturas_manual_C
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The tax engine is prepared first, in a fixed order: generate the code, compile it, then
    ''' initialize its tax collection. All of this happens before any invoice data is loaded and
    ''' before TOTALIZA runs at the end.
    ''' </summary>
    Private Sub frmMovimientos_ventas_facturas_manual_C_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        'COMPILACION CODIGO DINAMICO DE IMPUESTOS
        Fenix_Codigo_Impuestos_Dinamico_GT.oImpuestos.IniciaCompilador()

        Fenix_Codigo_Impuestos_Dinamico_GT.oImpuestos.GenerarCodigoDinamico()

        ' A failed compile only shows the accumulated compiler errors and a hint to fix the tax
        ' table. Loading then continues, so the form still opens.
        If Not Fenix_Codigo_Impuestos_Dinamico_GT.oImpuestos.CompilarCodigoDinamico() Then
            Fenix_Mensajes_Pantalla.oMessageBox.MostrarError(Fenix_Codigo_Impuestos_Dinamico_GT.oImpuestos.sbErroresCompilacion.ToString(), "Compilando código dinámico de tabla de impuestos en evento New de formulario para emisión Comprobantes A", "Corregir la tabla de impuestos en Percepciones e impuestos en Parámetros.", Nothing)
        End If

        'Inicializa la tabla de impuestos asociada al control de flujo del algoritmo dinámico
        Fenix_Codigo_Impuestos_Dinamico_GT.oImpuestos.IniciarColeccionImpuestos()

        ' Integer defaults to 0 and is only assigned when an existing invoice is read. It is the
        ' multiplier applied to every stored amount and quantity loaded below.
        Dim signo As Integer

        'TIPO COMPROBANTE
        If PARAMETRO_ASUAR Then
            ' When PARAMETRO_ASUAR is set, the voucher-type combo is rebound to only the types
            ' with OTRI or OTOT equal to 1. Otherwise the combo keeps whatever source it already
            ' had.
            Using da = New SqlClient.SqlDataAdapter("SELECT TIPO, DESCRIPCION FROM TIPOS_COMPROBANTE WHERE OTRI = 1 OR OTOT = 1", CADENA_CONEXION_SQLSERVER)
                Dim dt = New DataTable
                da.Fill(dt)
                Dim bs = New BindingSource
                bs.DataSource = dt
                txtTipo_comprobante.DataSource = bs
                txtTipo_comprobante.ValueMember = "TIPO"
                txtTipo_comprobante.DisplayMember = "DESCRIPCION"
                ' The sort is applied to the BindingSource view, so the combo lists the types
                ' ordered by TIPO code rather than in query order.
                bs.Sort = "TIPO"
            End Using
        End If

        ' Totals start at zero so TOTALIZA has valid text to overwrite. With this pattern, 0 shows
        ' as "0.00" and 1234.5 as "1,234.50".
        txtImporte_subtotal.Text = Format(0, "###,###,##0.00")
        txtImporte_descuento.Text = Format(0, "###,###,##0.00")
        txtImporte_total.Text = Format(0, "###,###,##0.00")

        ' Tooltips are shown only when the local configuration value is exactly 1.
        ToolTip1.Active = (oConfiguracionLocal.TOOLTIP = 1)

        ' The service period and payment due date start disabled. txtConcepto_SelectedIndexChanged
        ' re-enables them for concepts other than Productos.
        txtFecha_desde.Enabled = False
        txtFecha_hasta.Enabled = False
        txtFecha_vencimiento_pago.Enabled = False

        ' A nonzero PARAMETRO_REGISTRO means an existing invoice is being shown. Zero means a new
        ' one is being entered.
        If PARAMETRO_REGISTRO <> 0 Then 'CONSULTA

            ' This single open connection serves the header, items, associated vouchers, payments,
            ' cheques and IVA retention reads.
            Using _conexion As New SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER)
                _conexion.Open()

                'VENTAS_FACTURAS
                Dim registro As Integer
                ' The invoice is identified by the company CUIT register, the local number and the
                ' register number together.
                Using cm = New SqlClient.SqlCommand("SELECT * FROM VENTAS_FACTURAS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_LOCAL = @NUMERO_LOCAL AND REGISTRO = @REGISTRO", _conexion)
                    cm.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                    cm.Parameters.AddWithValue("@NUMERO_LOCAL", PARAMETRO_NUMERO_LOCAL)
                    cm.Parameters.AddWithValue("@REGISTRO", PARAMETRO_REGISTRO)

                    Dim dr = cm.ExecuteReader
                    ' Only the first matching row is read, and every header field below comes from
                    ' it.
                    dr.Read()

                    ' The sign comes from the voucher type of this invoice. For example, if
                    ' SELECT_SIGNO returned -1, a stored importe_descuento of -150.00 would
                    ' display as 150.00.
                    signo = oTIPOS_COMPROBANTE.SELECT_SIGNO(dr("tipo_comprobante"))

                    TIPO_CONTROL_ENTREGA = dr("tipo_control_entrega")

                    txtTipo_comprobante.SelectedValue = CShort(dr("tipo_comprobante"))
                    txtTipo_regimen.SelectedValue = dr("tipo_regimen_facturacion")
                    txtFecha.Text = Format(dr("FECHA"), "dd/MM/yyyy")
                    txtNumero1.Text = Format(dr("NUMERO1"), "00000")
                    txtNumero2.Text = Format(dr("NUMERO2"), "00000000")
                    ' A null client number marks a walk-in customer, so the eventual-client option
                    ' is selected instead of the registered one.
                    If dr("NUMERO_CLIENTE") IsNot DBNull.Value Then
                        txtNumero_cliente.Text = dr("NUMERO_CLIENTE").ToString
                        opCliente_registrado.Checked = True
                    Else
                        txtNumero_cliente.Text = ""
                        opClienteEventual.Checked = True
                    End If
                    txtTipo_documento.SelectedValue = dr("TIPO_DOCUMENTO")
                    txtNumero_documento.Text = dr("numero_documento").ToString
                    txtNombre.Text = dr("NOMBRE").ToString
                    txtTipo_condicion_iva.SelectedValue = dr("condicion_iva")
                    txtCalle.Text = dr("calle").ToString
                    txtNumero_casa.Text = dr("numero_casa").ToString
                    txtPiso.Text = dr("piso").ToString
                    txtDpto.Text = dr("dpto").ToString
                    txtLocalidad.Text = dr("localidad").ToString
                    txtCP.Text = dr("cp").ToString
                    txtCodigo_provincia.SelectedValue = dr("codigo_provincia")
                    txtCondicion_venta.SelectedValue = dr("condicion_venta")
                    txtConcepto.SelectedValue = dr("tipo_concepto_fe")
                    ' Null service dates leave the date fields with their existing text.
                    If Not IsDBNull(dr("fecha_desde")) Then
                        txtFecha_desde.Text = Format(dr("fecha_desde"), "dd/MM/yyyy")
                    End If
                    If Not IsDBNull(dr("fecha_hasta")) Then
                        txtFecha_hasta.Text = Format(dr("fecha_hasta"), "dd/MM/yyyy")
                    End If
                    If Not IsDBNull(dr("fecha_vence")) Then
                        txtFecha_vencimiento_pago.Text = Format(dr("fecha_vence"), "dd/MM/yyyy")
                    End If
                    txtDescripcion.Text = dr("descripcion").ToString
                    txtImporte_descuento.Text = Format(signo * CDec(dr("importe_descuento")), "###,###,##0.00")
                    ' Missing warehouse, establishment and cash-register numbers fall back to
                    ' Short.MinValue, but a missing business unit falls back to 0.
                    If dr("NUMERO_ALMACEN") IsNot DBNull.Value Then
                        NUMERO_ALMACEN = dr("NUMERO_ALMACEN")
                    Else
                        NUMERO_ALMACEN = Short.MinValue
                    End If
                    If dr("NUMERO_UNIDAD_NEGOCIO") IsNot DBNull.Value Then
                        NUMERO_UNIDAD_NEGOCIO = dr("NUMERO_UNIDAD_NEGOCIO")
                    Else
                        NUMERO_UNIDAD_NEGOCIO = 0
                    End If
                    If dr("NUMERO_ESTABLECIMIENTO") IsNot DBNull.Value Then
                        NUMERO_ESTABLECIMIENTO = dr("NUMERO_ESTABLECIMIENTO")
                    Else
                        NUMERO_ESTABLECIMIENTO = Short.MinValue
                    End If
                    If dr("NUMERO_CAJA") IsNot DBNull.Value Then
                        NUMERO_CAJA = dr("NUMERO_CAJA")
                    Else
                        NUMERO_CAJA = Short.MinValue
                    End If
                    txtNumero_vendedor.SelectedValue = dr("NUMERO_VENDEDOR")
                    txtTipo_moneda.Text = dr("TIPO_MONEDA").ToString
                    ' The currency symbol is looked up from the stored currency type rather than
                    ' stored on the invoice. The exchange rate is shown with four decimals.
                    txtSigno_moneda.Text = oTIPOS_MONEDA.SELECT_SIGNO(dr("TIPO_MONEDA"))
                    txtCotizacion_moneda.Text = Format(dr("COTIZACION_MONEDA"), "0.0000")

                    ' The reader must be closed before the next command runs on this same
                    ' connection, because a SqlConnection allows only one open reader unless
                    ' multiple active result sets are enabled.
                    dr.Close()
                End Using

                'VENTAS_FACTURAS_ITEMS
                Using da = New SqlClient.SqlDataAdapter("SELECT * FROM VENTAS_FACTURAS_ITEMS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_LOCAL = @NUMERO_LOCAL AND REGISTRO = @REGISTRO", _conexion)
                    da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                    da.SelectCommand.Parameters.AddWithValue("@NUMERO_LOCAL", PARAMETRO_NUMERO_LOCAL)
                    da.SelectCommand.Parameters.AddWithValue("@REGISTRO", PARAMETRO_REGISTRO)
                    da.Fill(dsVENTAS_FACTURAS.VENTAS_FACTURAS_ITEMS)
                    ' Signs are flipped in the typed dataset rows themselves, so any later code
                    ' reading dsVENTAS_FACTURAS sees the adjusted values, not the stored ones.
                    For Each rTABLA As DataSetVENTAS_FACTURAS.VENTAS_FACTURAS_ITEMSRow In dsVENTAS_FACTURAS.VENTAS_FACTURAS_ITEMS.Rows
                        rTABLA.CANTIDAD = signo * rTABLA.CANTIDAD
                        rTABLA.IMPORTE_BONIFICACION = signo * rTABLA.IMPORTE_BONIFICACION
                        rTABLA.IMPORTE_GRAVADO = signo * rTABLA.IMPORTE_GRAVADO
                        rTABLA.IMPORTE_EXENTO = signo * rTABLA.IMPORTE_EXENTO
                        rTABLA.IMPORTE_NO_GRAVADO = signo * rTABLA.IMPORTE_NO_GRAVADO
                        rTABLA.IMPORTE_IVA = signo * rTABLA.IMPORTE_IVA
                        rTABLA.IMPORTE_IMPUESTOS_INTERNOS = signo * rTABLA.IMPORTE_IMPUESTOS_INTERNOS
                        rTABLA.IMPORTE_TOTAL = signo * rTABLA.IMPORTE_TOTAL
                        rTABLA.IMPORTE_PERCEPCION_IVA_NO_CATEGORIZADO = signo * rTABLA.IMPORTE_PERCEPCION_IVA_NO_CATEGORIZADO
                        rTABLA.CANTIDAD_REMITIDO = signo * rTABLA.CANTIDAD_REMITIDO
                    Next
                    ' Each dataset row is copied into the display table dtITEMS. Quantity, price
                    ' and bonus percentage are formatted with FORMATO_CANTIDAD, FORMATO_PRECIO and
                    ' two decimals.
                    For i = 0 To dsVENTAS_FACTURAS.VENTAS_FACTURAS_ITEMS.Rows.Count - 1
                        Dim rTABLA = DirectCast(dsVENTAS_FACTURAS.VENTAS_FACTURAS_ITEMS.Rows(i), DataSetVENTAS_FACTURAS.VENTAS_FACTURAS_ITEMSRow)
                        Dim rITEMS = dtITEMS.NewITEMSRow
                        ' This runs one extra query per item, returning the quantity already
                        ' delivered on delivery notes for this invoice line.
                        Dim cantidad_remitida = oVENTAS_FACTURAS_REMITOS.SELECT_SUM_CANTIDAD(PARAMETRO_NUMERO_LOCAL, PARAMETRO_REGISTRO, rTABLA.RENGLON)
                        rITEMS.RENGLON = rTABLA.RENGLON
                        rITEMS.CODIGO = rTABLA.CODIGO
                        rITEMS.DESCRIPCION = rTABLA.DESCRIPCION
                        rITEMS.TIPO_UNIDAD_MEDIDA = rTABLA.TIPO_UNIDAD_MEDIDA
                        rITEMS.UNIDAD_MEDIDA = rTABLA.UNIDAD_MEDIDA
                        rITEMS.CANTIDAD = Format(rTABLA.CANTIDAD, FORMATO_CANTIDAD)
                        rITEMS.PRECIO = Format(rTABLA.PRECIO, FORMATO_PRECIO)
                        rITEMS.PORCENTAJE_BONIFICACION = Format(rTABLA.PORCENTAJE_BONIFICACION, "###,###,##0.00")
                        rITEMS.IMPORTE_BONIFICACION = rTABLA.IMPORTE_BONIFICACION
                        rITEMS.IMPORTE_TOTAL = rTABLA.IMPORTE_TOTAL
                        ' The pending quantity is the invoice line's remitted quantity minus what
                        ' the delivery notes already cover. For example, 10 with 4 already
                        ' delivered leaves 6.
                        rITEMS.CANTIDAD_REMITIDO = rTABLA.CANTIDAD_REMITIDO - cantidad_remitida
                        rITEMS.NUMERO_LOTE = rTABLA.NUMERO_LOTE
                        rITEMS.TIPO_ITEM_STOCK = rTABLA.TIPO_ITEM_STOCK
                        rITEMS.CODIGO_LISTA_PRECIOS = rTABLA.CODIGO_LISTA_PRECIOS
                        dtITEMS.Rows.Add(rITEMS)
                    Next
                End Using

                'VENTAS_FACTURAS_COMPROBANTES_ASOCIADOS
                Using da = New SqlClient.SqlDataAdapter("SELECT * FROM VENTAS_FACTURAS_COMPROBANTES_ASOCIADOS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_LOCAL = @NUMERO_LOCAL AND REGISTRO = @REGISTRO", _conexion)
                    da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                    da.SelectCommand.Parameters.AddWithValue("@NUMERO_LOCAL", PARAMETRO_NUMERO_LOCAL)
                    da.SelectCommand.Parameters.AddWithValue("@REGISTRO", PARAMETRO_REGISTRO)
                    Dim table As New DataSetVENTAS_FACTURAS.VENTAS_FACTURAS_COMPROBANTES_ASOCIADOSDataTable
                    ' Associated vouchers go straight into the form's dataset. Their count drives
                    ' the caption of the associate button further down.
                    da.Fill(dsVENTAS_FACTURAS.VENTAS_FACTURAS_COMPROBANTES_ASOCIADOS)
                End Using
                'Id
                registro = oASIENTOS_TESORERIA.SELECT_REGISTRO(TiposMovimientosTesoreriaENUM.Ventas, PARAMETRO_NUMERO_LOCAL, PARAMETRO_REGISTRO)
                'DETALLES DE LOS RECIBOS COMO PAGOS
                Using da = New SqlClient.SqlDataAdapter("SELECT *, TIPOS_MEDIO_PAGO.DESCRIPCION AS DESCRIPCION_TIPO_MEDIO_PAGO FROM ASIENTOS_TESORERIA_IMPUTACIONES INNER JOIN TIPOS_MEDIO_PAGO ON TIPOS_MEDIO_PAGO.TIPO = ASIENTOS_TESORERIA_IMPUTACIONES.TIPO_MEDIO_PAGO WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_LOCAL = @NUMERO_LOCAL AND REGISTRO = @REGISTRO", _conexion)
                    da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                    da.SelectCommand.Parameters.AddWithValue("@NUMERO_LOCAL", PARAMETRO_NUMERO_LOCAL)
                    da.SelectCommand.Parameters.AddWithValue("@REGISTRO", registro)
                    da.Fill(dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONES)
                    'Tipos de medio de pago a utilizar: Cta Cte Clientes, Efectivo, Cheques PROPIOS, Cheques de TERCEROS, Tarjetas de Crédito, Retenciones Sufridas, Débitos y Créditos Bancarios
                End Using
                'CHEQUES TERCEROS
                Using da = New SqlClient.SqlDataAdapter("SELECT * FROM ASIENTOS_TESORERIA_CHEQUES_TERCEROS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_LOCAL = @NUMERO_LOCAL AND REGISTRO = @REGISTRO", _conexion)
                    da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                    da.SelectCommand.Parameters.AddWithValue("@NUMERO_LOCAL", PARAMETRO_NUMERO_LOCAL)
                    da.SelectCommand.Parameters.AddWithValue("@REGISTRO", registro)
                    da.Fill(dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_CHEQUES_TERCEROS)
                End Using
                'CHEQUES PROPIOS
                Using da = New SqlClient.SqlDataAdapter("SELECT * FROM ASIENTOS_TESORERIA_CHEQUES_PROPIOS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_LOCAL = @NUMERO_LOCAL AND REGISTRO = @REGISTRO", _conexion)
                    da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                    da.SelectCommand.Parameters.AddWithValue("@NUMERO_LOCAL", PARAMETRO_NUMERO_LOCAL)
                    da.SelectCommand.Parameters.AddWithValue("@REGISTRO", registro)
                    da.Fill(dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_CHEQUES_PROPIOS)
                End Using
                'RETENCIONES SUFRIDAS IVA
                Using cm = New SqlClient.SqlCommand("SELECT * FROM ASIENTOS_TESORERIA_RETENCION_IVA WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_LOCAL = @NUMERO_LOCAL AND REGISTRO = @REGISTRO", _conexion)
                    cm.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                    cm.Parameters.AddWithValue("@NUMERO_LOCAL", PARAMETRO_NUMERO_LOCAL)
                    cm.Parameters.AddWithValue("@REGISTRO", registro)
                    Dim dr = cm.ExecuteReader
                    ' Only the first IVA retention row is used. When there is none, RetencionIVA
                    ' keeps whatever values it already held.
                    If dr.Read Then
                        RetencionIVA.fecha = dr("FECHA")
                        RetencionIVA.codigo_regimen = dr("codigo_regimen")
                        RetencionIVA.numero_certificado = dr("numero_certificado").ToString
                        RetencionIVA.importe = dr("importe")
                    End If
                    dr.Close()
                End Using
                'RETENCIONES SUFRIDAS IIBB
                Using da = New SqlClient.SqlDataAdapter("SELECT * FROM ASIENTOS_TESORERIA_RETENCION_IIBB WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_LOCAL = @NUMERO_LOCAL AND REGISTRO = @REGISTRO", CADENA_CONEXION_SQLSERVER)
                    da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                    da.SelectCommand.Parameters.AddWithValue("@NUMERO_LOCAL", PARAMETRO_NUMERO_LOCAL)
                    da.SelectCommand.Parameters.AddWithValue("@REGISTRO", registro)
                    da.Fill(dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_RETENCION_SUFRIDA_IIBB)
                End Using
            End Using

            ' The registered-client option is selected again whenever a client number was loaded.
            If txtNumero_cliente.Text <> "" Then
                opCliente_registrado.Checked = True
            End If

            ' The button caption shows how many vouchers are associated, e.g. "Asociar
            ' comprobantes (3)". With none, the caption is left unchanged.
            If dsVENTAS_FACTURAS.VENTAS_FACTURAS_COMPROBANTES_ASOCIADOS.Rows.Count > 0 Then
                AsociarComprobantesToolStripButton1.Text = ("Asociar comprobantes (" & dsVENTAS_FACTURAS.VENTAS_FACTURAS_COMPROBANTES_ASOCIADOS.Rows.Count.ToString.Trim & ")")
            End If

            'PARA LA ALTA
            Dim NUMERO_RENGLON_MAXIMO As Short = -1
            For Each rTABLA As DataRow In dtITEMS.Rows
                If CShort(rTABLA.Item("renglon")) > NUMERO_RENGLON_MAXIMO Then
                    NUMERO_RENGLON_MAXIMO = rTABLA.Item("renglon")
                End If
            Next
            renglon = NUMERO_RENGLON_MAXIMO + 1

        Else

            ' On a new invoice, when the selected voucher type is 1001, both number fields are
            ' shown as zero-padded zeros: "00000" and "00000000".
            If CType(txtTipo_comprobante.SelectedValue, Short) = 1001 Then
                txtNumero1.Text = Format(0, "00000")
                txtNumero2.Text = Format(0, "00000000")
            End If

            ' New invoices start line numbering at 0.
            renglon = 0

        End If

        ' Totals are recomputed in both paths, after the items (if any) are in dtITEMS.
        TOTALIZA()

        ' With DialogResult None, clicking Cancel does not close a modal form by itself; closing
        ' is left to the button's own handler.
        cmdCancelar.DialogResult = Windows.Forms.DialogResult.None

        ' The status bar shows the price list code in effect for this form.
        txtCodigoListaPreciosToolStripStatusLabel6.Text = PARAMETRO_CODIGO_LISTA_PRECIOS.ToString

    End Sub
    Private Sub frmMovimientos_ventas_facturas_manual_C_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' F12 is a shortcut for the save button, reusing its click handler with the key event
        ' arguments.
        If e.KeyCode = Keys.F12 Then
            cmdGrabar_Click(sender, e)
        End If
    End Sub

    'txtTipo_condicion_iva
    Private Sub txtTipo_condicion_iva_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtTipo_condicion_iva.KeyPress
        ' Keystroke filtering for every field is delegated to the shared KeyPressed helper, with a
        ' mode chosen per field.
        KeyPressed(e, KeyPressedENUM.Cualquiera)
    End Sub

    'txtNombre
    Private Sub txtNombre_GotFocus(sender As Object, e As EventArgs) Handles txtNombre.GotFocus
        txtNombre.SelectAll()
    End Sub
    Private Sub txtNombre_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtNombre.KeyPress
        ' The name field uses the uppercase mode.
        KeyPressed(e, KeyPressedENUM.Solo_mayusculas)
    End Sub

    'txtNumero_documento
    Private Sub txtNumero_documento_GotFocus(sender As Object, e As EventArgs) Handles txtNumero_documento.GotFocus
        txtNumero_documento.SelectAll()
    End Sub
    Private Sub txtNumero_documento_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtNumero_documento.KeyPress
        KeyPressed(e, KeyPressedENUM.Cualquiera)
    End Sub


    'txtTipo_documento
    Private Sub txtTipo_documento_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtTipo_documento.KeyPress
        KeyPressed(e, KeyPressedENUM.Cualquiera)
    End Sub

    'txtCondicion_venta
    Private Sub txtCondicion_venta_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtCondicion_venta.KeyPress
        KeyPressed(e, KeyPressedENUM.Cualquiera)
    End Sub

    'txtConcepto
    Private Sub txtConcepto_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtConcepto.KeyPress
        KeyPressed(e, KeyPressedENUM.Cualquiera)
    End Sub
    Private Sub txtConcepto_SelectedIndexChanged(sender As Object, e As EventArgs) Handles txtConcepto.SelectedIndexChanged
        ' Changes are ignored while flag_new is set, so selection changes that fire during setup
        ' do not toggle the date fields.
        If Not flag_new Then
            ' Any concept other than Productos enables the service period and due date; Productos
            ' disables them again.
            If DirectCast(txtConcepto.SelectedValue, TiposConceptoFacturaVentaENUM) <> TiposConceptoFacturaVentaENUM.Productos Then
                txtFecha_desde.Enabled = True
                txtFecha_hasta.Enabled = True
                txtFecha_vencimiento_pago.Enabled = True
            Else
                txtFecha_desde.Enabled = False
                txtFecha_hasta.Enabled = False
                txtFecha_vencimiento_pago.Enabled = False
            End If
        End If
    End Sub

    'txtFecha_desde
    Private Sub txtFecha_desde_GotFocus(sender As Object, e As EventArgs) Handles txtFecha_desde.GotFocus
        txtFecha_desde.SelectAll()
    End Sub
    Private Sub txtFecha_hasta_GotFocus(sender As Object, e As EventArgs) Handles txtFecha_hasta.GotFocus
        txtFecha_hasta.SelectAll()
    End Sub
    Private Sub txtFecha_vencimiento_pago_GotFocus(sender As Object, e As EventArgs) Handles txtFecha_vencimiento_pago.GotFocus
        txtFecha_vencimiento_pago.SelectAll()
    End Sub
    Private Sub txtFecha_desde_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtFecha_desde.KeyPress
        ' The date fields accept keystrokes in the numbers-only mode.
        KeyPressed(e, KeyPressedENUM.Solo_numeros)
    End Sub
    Private Sub txtFecha_hasta_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtFecha_hasta.KeyPress
        KeyPressed(e, KeyPressedENUM.Solo_numeros)
    End Sub
    Private Sub txtFecha_vencimiento_pago_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtFecha_vencimiento_pago.KeyPress
        KeyPressed(e, KeyPressedENUM.Solo_numeros)
    End Sub

    'txtDescripcion
    Private Sub txtDescripcion_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtDescripcion.KeyPress
        KeyPressed(e, KeyPressedENUM.Solo_mayusculas)
    End Sub

    'txtCalle
    Private Sub txtCalle_GotFocus(sender As Object, e As EventArgs) Handles txtCalle.GotFocus
        txtCalle.SelectAll()
    End Sub

    'txtLocalidad
    Private Sub txtLocalidad_GotFocus(sender As Object, e As EventArgs) Handles txtLocalidad.GotFocus
        txtLocalidad.SelectAll()
    End Sub
    Private Sub txtLocalidad_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtLocalidad.KeyPress
        KeyPressed(e, KeyPressedENUM.Solo_mayusculas)
    End Sub

    'txtCP
    Private Sub txtCP_GotFocus(sender As Object, e As EventArgs) Handles txtCP.GotFocus
        txtCP.SelectAll()
    End Sub
    Private Sub txtCP_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtCP.KeyPress
        ' The postal code field is restricted to the numbers-only mode.
        KeyPressed(e, KeyPressedENUM.Solo_numeros)
    End Sub

    'txtNumero_cliente
    Private Sub txtNumero_cliente_GotFocus(sender As Object, e As EventArgs) Handles txtNumero_cliente.GotFocus
        txtNumero_cliente.SelectAll()
    End Sub
    Private Sub txtNumero_cliente_KeyDown(sender As Object, e As KeyEventArgs) Handles txtNumero_cliente.KeyDown
        ' F3 in the client number field opens the client search, reusing the search button's click
        ' handler.
        If e.KeyCode = Keys.F3 Then
            cmdBuscarCliente_Click(sender, e)
        End If
    End Sub
    Private Sub txtNumero_cliente_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtNumero_cliente.KeyPress
        ' The client number accepts keystrokes in the numbers-only mode.
        KeyPressed(e, KeyPressedENUM.Solo_numeros)
    End Sub

End Class

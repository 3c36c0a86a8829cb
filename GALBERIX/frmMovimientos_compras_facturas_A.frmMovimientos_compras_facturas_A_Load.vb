' Sets up the purchase-invoice form when it loads. Every amount box starts at zero and the
' accounting date is pre-filled from the company setting. When PARAMETRO_REGISTRO is nonzero, an
' existing invoice is read from SQL Server: its header goes into the controls and form variables,
' and its items, taxes, purchase-order links and reception imputations go into the form's typed
' tables. Stored amounts are multiplied by the voucher type's sign, and then TOTALIZA runs. The
' remaining handlers map keys to buttons, and they reload supplier data whenever the supplier
' number box loses focus, a path the search button reuses.
Imports System.Data
Imports System.Data.SqlClient
Imports Fenix_Datos_GT
Partial Public Class frmMovimientos_compras_facturas_A
    Inherits System.Windows.Forms.Form

    Private Sub frmMovimientos_compras_facturas_A_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Each amount box is reset to zero with this pattern, which groups thousands and keeps two
        ' decimals, so 1234.5 would show as "1,234.50" in the current culture's separators. For an
        ' existing invoice, the later lines overwrite several of these boxes.
        txtImporte_gravado.Text = Format(0, "###,###,##0.00")
        txtImporte_exento.Text = Format(0, "###,###,##0.00")
        txtImporte_no_gravado.Text = Format(0, "###,###,##0.00")
        txtImporte_iva.Text = Format(0, "###,###,##0.00")
        txtImporte_iva_computable.Text = Format(0, "###,###,##0.00")
        txtImporte_percepcion_iva.Text = Format(0, "###,###,##0.00")
        txtImporte_percepcion_nacional.Text = Format(0, "###,###,##0.00")
        txtImporte_percepcion_iibb.Text = Format(0, "###,###,##0.00")
        txtImporte_percepcion_municipal.Text = Format(0, "###,###,##0.00")
        txtImporte_impuestos_internos.Text = Format(0, "###,###,##0.00")
        txtImporte_impuesto_iclygn.Text = Format(0, "###,###,##0.00")
        txtImporte_impuesto_th.Text = Format(0, "###,###,##0.00")
        txtImporte_pago_a_cuenta_iva.Text = Format(0, "###,###,##0.00")
        txtImporte_otros_tributos.Text = Format(0, "###,###,##0.00")
        txtImporte_total.Text = Format(0, "###,###,##0.00")

        ' SELECT_FECHA_CONTABLE is called twice. When it returns text, that text is placed after a
        ' blank two-character slot and a slash. The first two characters are then selected so the
        ' user types the day over them.
        If Fenix_Datos_GT.oTABLA_CUITS.SELECT_FECHA_CONTABLE(REGISTRO_CUIT) <> "" Then
            txtFecha_contable.Text = "  /" & Fenix_Datos_GT.oTABLA_CUITS.SELECT_FECHA_CONTABLE(REGISTRO_CUIT)
            txtFecha_contable.SelectionStart = 0
            txtFecha_contable.SelectionLength = 2
        End If

        ' From here to the matching End If runs only when an existing invoice is opened. A new
        ' invoice keeps the defaults above.
        If PARAMETRO_REGISTRO <> 0 Then 'CARGANDO UNA FACTURA EXISTENTE
            Dim SIGNO As Int32
            Using oCONEXION As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                oCONEXION.Open()

                ' The invoice is located by the company key REGISTRO_CUIT plus its record number,
                ' and the fields below come from the first row read.
                Using COMANDO As New SqlCommand("SELECT * FROM COMPRAS_FACTURAS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND REGISTRO = @REGISTRO", oCONEXION)
                    COMANDO.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                    COMANDO.Parameters.AddWithValue("@REGISTRO", PARAMETRO_REGISTRO)
                    Dim drFACTURA As SqlDataReader = COMANDO.ExecuteReader
                    drFACTURA.Read()
                    ' This value is stored in a form-level variable because the toolbar button
                    ' visibility check after this block reads it.
                    PARAMETRO_TIPO_CONTROL_ENTREGA = CByte(drFACTURA("TIPO_CONTROL_ENTREGA"))
                    txtTipo_comprobante.SelectedValue = CShort(drFACTURA("tipo_comprobante"))
                    txtFecha.Text = Format(drFACTURA("FECHA"), "dd/MM/yyyy")
                    ' This replaces the default accounting date set above with the one saved on
                    ' the invoice.
                    txtFecha_contable.Text = Format(drFACTURA("fecha_contable"), "dd/MM/yyyy")
                    ' The point of sale is padded to five digits and the number to eight, so 12
                    ' shows as "00012" and 345 shows as "00000345".
                    txtNumero1.Text = Format(drFACTURA("NUMERO1"), "00000")
                    txtNumero2.Text = Format(drFACTURA("NUMERO2"), "00000000")

                    ' A null supplier number marks an eventual, unregistered supplier. The radio
                    ' button chosen here decides, further down, whether paid amount and account
                    ' balance are loaded.
                    If drFACTURA("numero_proveedor") IsNot DBNull.Value Then
                        txtNumero_proveedor.Text = drFACTURA("numero_proveedor").ToString
                        opProveedor_registrado.Checked = True
                    Else
                        txtNumero_proveedor.Text = ""
                        opProveedorEventual.Checked = True
                    End If

                    txtTipo_documento.SelectedValue = drFACTURA("TIPO_DOCUMENTO")
                    txtNumero_documento.Text = drFACTURA("numero_documento").ToString
                    txtNombre.Text = drFACTURA("NOMBRE").ToString
                    txtCondicion_iva.SelectedValue = drFACTURA("condicion_iva")
                    txtCodigo_jurisdiccion.SelectedValue = drFACTURA("codigo_jurisdiccion")
                    txtNumero_insciibb.Text = drFACTURA("numero_insciibb").ToString
                    txtCondicion_venta.SelectedValue = drFACTURA("condicion_venta")
                    txtCodigo_regimen_percepcion_iva.Text = drFACTURA("codigo_regimen_percepcion_iva").ToString
                    txtDescripcion.Text = drFACTURA("descripcion").ToString
                    ' A null customs code is shown by selecting the value -32768, the same value
                    ' this form uses for "no warehouse" below.
                    If Not IsDBNull(drFACTURA("codigo_aduana")) Then
                        txtTipo_aduana.SelectedValue = drFACTURA("codigo_aduana")
                    Else
                        txtTipo_aduana.SelectedValue = CShort(-32768)
                    End If
                    txtCodigo_destinacion.Text = drFACTURA("codigo_destinacion").ToString
                    txtNumero_despacho.Text = drFACTURA("numero_despacho").ToString

                    ' The broker data and the commission IVA are kept in form variables rather
                    ' than controls, so other code in the class can use them.
                    DENOMINACION_CORREDOR = drFACTURA("DENOMINACION_CORREDOR").ToString
                    CUIT_CORREDOR = drFACTURA("CUIT_CORREDOR").ToString
                    IMPORTE_IVA_COMISION = CDec(drFACTURA("IMPORTE_IVA_COMISION"))

                    ' SIGNO comes from the voucher type and multiplies every stored amount and
                    ' item quantity below. For example, with SIGNO = -1, a stored perception of
                    ' -150.00 is displayed as "150.00".
                    SIGNO = oTIPOS_COMPROBANTE.SELECT_SIGNO(CShort(drFACTURA("tipo_comprobante")))

                    txtImporte_percepcion_iva.Text = Format(SIGNO * CDec(drFACTURA("importe_percepcion_iva")), "###,###,##0.00")
                    txtImporte_percepcion_nacional.Text = Format(SIGNO * CDec(drFACTURA("importe_percepcion_nacional")), "###,###,##0.00")
                    txtImporte_percepcion_iibb.Text = Format(SIGNO * CDec(drFACTURA("importe_percepcion_iibb")), "###,###,##0.00")
                    txtImporte_percepcion_municipal.Text = Format(SIGNO * CDec(drFACTURA("importe_percepcion_municipal")), "###,###,##0.00")

                    txtImporte_impuestos_internos.Text = Format(SIGNO * CDec(drFACTURA("importe_impuestos_internos")), "###,###,##0.00")
                    txtImporte_impuesto_iclygn.Text = Format(SIGNO * CDec(drFACTURA("IMPORTE_IMPUESTO_ICLYGN")), "###,###,##0.00")
                    txtImporte_impuesto_th.Text = Format(SIGNO * CDec(drFACTURA("IMPORTE_IMPUESTO_TH")), "###,###,##0.00")
                    txtImporte_pago_a_cuenta_iva.Text = Format(SIGNO * CDec(drFACTURA("importe_pago_a_cuenta_iva")), "###,###,##0.00")

                    txtImporte_otros_tributos.Text = Format(SIGNO * CDec(drFACTURA("IMPORTE_OTROS_TRIBUTOS")), "###,###,##0.00")

                    ' A null due date becomes Nothing, which for a Date variable is Date.MinValue.
                    If drFACTURA("FECHA_VENCE") IsNot DBNull.Value Then
                        FECHA_VENCE = CDate(drFACTURA("FECHA_VENCE"))
                    Else
                        FECHA_VENCE = Nothing
                    End If

                    ' The checked state was set a few lines earlier from the supplier number. Only
                    ' a registered supplier gets its signed paid amount and its current-account
                    ' balance, which is queried with Date.MinValue for both dates.
                    If opProveedorEventual.Checked = False Then
                        txtImporte_pagado.Text = Format(SIGNO * CDec(drFACTURA("IMPORTE_PAGADO")), "###,###,##0.00")
                        txtImporte_saldo_ctacte.Text = Format(Fenix_Datos_GT.oTABLA_PROVEEDORES.SELECT_SALDO_CTACTE(CInt(drFACTURA("NUMERO_PROVEEDOR")), Date.MinValue, Date.MinValue), "###,###,##0.00")
                    Else
                        txtImporte_pagado.Text = Format(0, "###,###,##0.00")
                        txtImporte_saldo_ctacte.Text = Format(0, "###,###,##0.00") 'LOS SALDOS DE CTACTE EVENTUAL DEBEN SER 0 PORQUE SON EN EL MOMENTO, A VECES EL PROVEEDOR VTA A UNO O UNO A OTRO
                    End If
                    ' A null warehouse is stored as -32768. The check at the end of the load
                    ' routine turns that value into an empty box.
                    If drFACTURA("NUMERO_ALMACEN") IsNot DBNull.Value Then
                        PARAMETRO_NUMERO_ALMACEN = CShort(drFACTURA("NUMERO_ALMACEN"))
                    Else
                        PARAMETRO_NUMERO_ALMACEN = -32768
                    End If
                    ' The reader must be closed before the adapter below runs a second command on
                    ' the same open connection.
                    drFACTURA.Close()
                End Using

                ' Items are read in line order (RENGLON) and copied one by one into the form's own
                ' ITEMS table.
                Using adItems As New SqlDataAdapter("SELECT * FROM COMPRAS_FACTURAS_ITEMS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND REGISTRO = @REGISTRO ORDER BY RENGLON",
                                                 oCONEXION)
                    adItems.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                    adItems.SelectCommand.Parameters.AddWithValue("@REGISTRO", PARAMETRO_REGISTRO)

                    Dim dsCOMPRAS_FACTURAS As New Fenix_Datos_GT.DataSetCOMPRAS_FACTURAS
                    ' The items are first filled into a temporary dataset of the data library.
                    ' Only the copies made in the loop stay with the form.
                    adItems.Fill(dsCOMPRAS_FACTURAS.COMPRAS_FACTURAS_ITEMS)

                    For IT As Integer = 0 To dsCOMPRAS_FACTURAS.COMPRAS_FACTURAS_ITEMS.Count - 1
                        Dim dRowCOMPRAS_FACTURAS As Fenix_Datos_GT.DataSetCOMPRAS_FACTURAS.COMPRAS_FACTURAS_ITEMSRow = dsCOMPRAS_FACTURAS.COMPRAS_FACTURAS_ITEMS.Item(IT)

                        Dim r_ITEMS As DataSetMovimientos_compras_facturas_A.ITEMSRow = dsMovimientos_compras_facturas_A.ITEMS.NewITEMSRow
                        r_ITEMS.TIPO_CONCEPTO = dRowCOMPRAS_FACTURAS.TIPO_CONCEPTO
                        ' Only the first character of the concept type's description is kept. An
                        ' empty description would make Substring throw.
                        r_ITEMS.DESCRIPCION_TIPO_CONCEPTO = Fenix_Datos_GT.oTIPOS_CONCEPTO_COMPRA.SELECT_DESCRIPCION(dRowCOMPRAS_FACTURAS.TIPO_CONCEPTO).Substring(0, 1)
                        r_ITEMS.CODIGO = dRowCOMPRAS_FACTURAS.CODIGO
                        r_ITEMS.DESCRIPCION = dRowCOMPRAS_FACTURAS.DESCRIPCION
                        r_ITEMS.UNIDAD_MEDIDA = dRowCOMPRAS_FACTURAS.UNIDAD_MEDIDA
                        r_ITEMS.UNIDAD_MEDIDA_COMPRA = dRowCOMPRAS_FACTURAS.UNIDAD_MEDIDA_COMPRA
                        r_ITEMS.COEFICIENTE_UNIDAD_MEDIDA = dRowCOMPRAS_FACTURAS.COEFICIENTE_UNIDAD_MEDIDA
                        r_ITEMS.CODIGO_ITEM_PROVEEDOR = dRowCOMPRAS_FACTURAS.CODIGO_ITEM_PROVEEDOR
                        ' Quantity and all amount columns are multiplied by SIGNO. Price, bonus
                        ' and IVA percentage are copied unchanged.
                        r_ITEMS.CANTIDAD = dRowCOMPRAS_FACTURAS.CANTIDAD * SIGNO
                        r_ITEMS.PRECIO = dRowCOMPRAS_FACTURAS.PRECIO
                        r_ITEMS.IMPORTE_BONIFICACION = dRowCOMPRAS_FACTURAS.IMPORTE_BONIFICACION
                        r_ITEMS.TIPO_PORCENTAJE_IVA = dRowCOMPRAS_FACTURAS.TIPO_PORCENTAJE_IVA
                        r_ITEMS.PORCENTAJE_IVA = dRowCOMPRAS_FACTURAS.PORCENTAJE_IVA
                        r_ITEMS.IMPORTE_GRAVADO = dRowCOMPRAS_FACTURAS.IMPORTE_GRAVADO * SIGNO
                        r_ITEMS.IMPORTE_NO_GRAVADO = dRowCOMPRAS_FACTURAS.IMPORTE_NO_GRAVADO * SIGNO
                        r_ITEMS.IMPORTE_EXENTO = dRowCOMPRAS_FACTURAS.IMPORTE_EXENTO * SIGNO
                        r_ITEMS.IMPORTE_IVA = dRowCOMPRAS_FACTURAS.IMPORTE_IVA * SIGNO
                        r_ITEMS.IMPORTE_IVA_COMPUTABLE = dRowCOMPRAS_FACTURAS.IMPORTE_IVA_COMPUTABLE * SIGNO
                        r_ITEMS.IMPORTE_TOTAL = dRowCOMPRAS_FACTURAS.IMPORTE_TOTAL * SIGNO
                        r_ITEMS.TIPO_IMPUTACION = dRowCOMPRAS_FACTURAS.TIPO_IMPUTACION
                        r_ITEMS.CANTIDAD_ANULADO = dRowCOMPRAS_FACTURAS.CANTIDAD_ANULADO
                        r_ITEMS.CANTIDAD_REMITIDO = dRowCOMPRAS_FACTURAS.CANTIDAD_REMITIDO
                        r_ITEMS.TIPO_ITEM_STOCK = dRowCOMPRAS_FACTURAS.TIPO_ITEM_STOCK
                        r_ITEMS.RENGLON = dRowCOMPRAS_FACTURAS.RENGLON
                        ' Reading a null column through the typed row property would throw, so the
                        ' check comes first. When the column is null, the new row's column stays
                        ' null.
                        If dRowCOMPRAS_FACTURAS.IsREGISTRO_ASIENTOS_COSTOS_CONCEPTOSNull = False Then
                            r_ITEMS.REGISTRO_ASIENTOS_COSTOS_CONCEPTOS = dRowCOMPRAS_FACTURAS.REGISTRO_ASIENTOS_COSTOS_CONCEPTOS
                        End If

                        dsMovimientos_compras_facturas_A.ITEMS.AddITEMSRow(r_ITEMS)
                        ' Because of the ORDER BY, RENGLON ends holding the last, highest line
                        ' number read. If there are no items, it keeps its previous value.
                        RENGLON = r_ITEMS.RENGLON
                    Next

                End Using

            End Using

            ' Each adapter from here on gets a connection string rather than the connection above.
            ' Fill opens and closes its own connection.
            Using ADAPTADOR_IMPUESTOS As New SqlDataAdapter("SELECT * FROM COMPRAS_FACTURAS_IMPUESTOS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND REGISTRO = @REGISTRO",
                                                 CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                ADAPTADOR_IMPUESTOS.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                ADAPTADOR_IMPUESTOS.SelectCommand.Parameters.AddWithValue("@REGISTRO", PARAMETRO_REGISTRO)
                ADAPTADOR_IMPUESTOS.Fill(dsMovimientos_compras_facturas_A.COMPRAS_FACTURAS_IMPUESTOS)
            End Using

            ' Tax amounts receive the same sign flip as the header and items, after the fill.
            For Each fILA As DataSetMovimientos_compras_facturas_A.COMPRAS_FACTURAS_IMPUESTOSRow In dsMovimientos_compras_facturas_A.COMPRAS_FACTURAS_IMPUESTOS
                fILA.IMPORTE = fILA.IMPORTE * SIGNO
            Next

            ' Purchase-order items and orders are loaded as stored, with no sign applied.
            Using ADAPTADOR_RECEPCION_ITEMS As New SqlDataAdapter("SELECT * FROM COMPRAS_FACTURAS_ORDENES_COMPRA_ITEMS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND REGISTRO = @REGISTRO",
                                                 CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                ADAPTADOR_RECEPCION_ITEMS.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                ADAPTADOR_RECEPCION_ITEMS.SelectCommand.Parameters.AddWithValue("@REGISTRO", PARAMETRO_REGISTRO)
                ADAPTADOR_RECEPCION_ITEMS.Fill(dsMovimientos_compras_facturas_A.COMPRAS_FACTURAS_ORDENES_COMPRA_ITEMS)
            End Using
            Using ADAPTADOR_RECEPCION As New SqlDataAdapter("SELECT * FROM COMPRAS_FACTURAS_ORDENES_COMPRA WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND REGISTRO = @REGISTRO",
                                                 CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                ADAPTADOR_RECEPCION.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                ADAPTADOR_RECEPCION.SelectCommand.Parameters.AddWithValue("@REGISTRO", PARAMETRO_REGISTRO)
                ADAPTADOR_RECEPCION.Fill(dsMovimientos_compras_facturas_A.COMPRAS_FACTURAS_ORDENES_COMPRA)
            End Using

            ' Imputations are read into an untyped table and then rebuilt as typed rows in
            ' dtImputaciones_recepcion_A.
            Using ADAPTADOR_IMPUTACIONES_RECEPCION As New SqlDataAdapter("SELECT * FROM COMPRAS_FACTURAS_RECEPCION WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND REGISTRO = @REGISTRO",
                                                 CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                ADAPTADOR_IMPUTACIONES_RECEPCION.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                ADAPTADOR_IMPUTACIONES_RECEPCION.SelectCommand.Parameters.AddWithValue("@REGISTRO", PARAMETRO_REGISTRO)
                Dim dt_IMPUTACIONES As New DataTable
                ADAPTADOR_IMPUTACIONES_RECEPCION.Fill(dt_IMPUTACIONES)
                For FILA As Integer = 0 To dt_IMPUTACIONES.Rows.Count - 1
                    Dim ORDEN_RENGLON As Int16 = CShort(dt_IMPUTACIONES.Rows(FILA)("RENGLON"))
                    Dim REGISTRO_RECEPCION As Integer = CInt(dt_IMPUTACIONES.Rows(FILA)("REGISTRO_RECEPCION"))
                    Dim RENGLON_RECEPCION As Int16 = CShort(dt_IMPUTACIONES.Rows(FILA)("RENGLON_RECEPCION"))
                    Dim CANTIDAD As Decimal = CDec(dt_IMPUTACIONES.Rows(FILA)("CANTIDAD"))
                    ' The price is taken from the already loaded item with the same line number.
                    ' FindByRENGLON returns Nothing when no such item exists, so every imputation
                    ' must refer to one of the items loaded above.
                    Dim PRECIO As Decimal = dsMovimientos_compras_facturas_A.ITEMS.FindByRENGLON(ORDEN_RENGLON).PRECIO
                    Dim i As DataSetMovimientos_compras_facturas_A.IMPUTACIONES_RECEPCIONRow
                    i = dtImputaciones_recepcion_A.NewIMPUTACIONES_RECEPCIONRow
                    i.RENGLON = ORDEN_RENGLON
                    i.REGISTRO_RECEPCION = REGISTRO_RECEPCION
                    i.RENGLON_RECEPCION = RENGLON_RECEPCION
                    i.CANTIDAD = CANTIDAD
                    i.PRECIO = PRECIO
                    dtImputaciones_recepcion_A.AddIMPUTACIONES_RECEPCIONRow(i)
                Next
            End Using

            If txtNumero_proveedor.Text <> "" Then
                opProveedor_registrado.Checked = True
            End If

            ' TOTALIZA runs only after items, taxes and imputations are all in place.
            TOTALIZA()
        End If

        'No se ve más el botón imputar órdenes de compra si se eligió controlar entregas por remito.
        If PARAMETRO_TIPO_CONTROL_ENTREGA = TiposControlEntregaFacturaCompraENUM.Remito_de_proveedor Then
            ' For a new invoice, PARAMETRO_TIPO_CONTROL_ENTREGA is not set by this routine. The
            ' button then follows whatever value the variable already held.
            ImputarOrdenesCompraToolStripButton1.Visible = False
        Else
            ImputarOrdenesCompraToolStripButton1.Visible = True
        End If

        ' With DialogResult set to None, clicking Cancel does not close a modally shown form by
        ' itself. Closing is left to cmdCancelar_Click.
        cmdCancelar.DialogResult = DialogResult.None


        ' AndAlso skips the payment-order count for a new invoice. Once any payment order
        ' references this invoice, the supplier, condition and voucher-type fields are locked.
        If PARAMETRO_REGISTRO <> 0 AndAlso oORDENES_PAGO.SELECT_COUNT_REGISTRO_FACTURA(PARAMETRO_REGISTRO) > 0 Then
            txtCondicion_venta.Enabled = False
            txtNumero_proveedor.Enabled = False
            opProveedor_registrado.Enabled = False
            opProveedorEventual.Enabled = False
            txtNombre.Enabled = False
            txtNumero_documento.Enabled = False
            txtTipo_documento.Enabled = False
            txtTipo_comprobante.Enabled = False
            txtTipo_comprobante_afip.Enabled = False
        End If

        If PARAMETRO_NUMERO_ALMACEN <> -32768 Then
            ' The warehouse number is padded to four digits, so 7 shows as "0007".
            txtNumero_almacen.Text = Format(PARAMETRO_NUMERO_ALMACEN, "0000")
        Else
            txtNumero_almacen.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Without Ctrl, Escape runs cancel and F12 runs save. With Ctrl, Insert runs the supplier
    ''' item-code button. The key event args are passed as the click handlers' EventArgs, and each
    ''' handled key is marked Handled.
    ''' </summary>
    Private Sub frmMovimientos_compras_facturas_A_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        If e.Control = False Then
            Select Case e.KeyCode
                Case Keys.Escape
                    Call cmdCancelar_Click(sender, e)
                    e.Handled = True
                Case Keys.F12
                    Call cmdGrabar_Click(sender, e)
                    e.Handled = True
            End Select
        Else
            Select Case e.KeyCode
                Case Keys.Insert
                    Call CodigoItemProveedorToolStripButton1_Click(sender, e)
                    e.Handled = True
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Key filtering is delegated to the shared KeyPressed helper, with the mode chosen per field.
    ''' </summary>
    Private Sub txtCondicion_iva_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCondicion_iva.KeyPress
        KeyPressed(e, KeyPressedENUM.Listas)
    End Sub

    Private Sub txtNombre_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNombre.GotFocus
        ' Selecting all text on focus lets the next keystroke replace the whole value.
        txtNombre.SelectAll()
    End Sub

    Private Sub txtNombre_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNombre.KeyPress
        KeyPressed(e, KeyPressedENUM.EnterComoTecla_TAB_EnMayusculas)
    End Sub

    Private Sub txtNumero_documento_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNumero_documento.GotFocus
        txtNumero_documento.SelectAll()
    End Sub

    Private Sub txtNumero_documento_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNumero_documento.KeyPress
        KeyPressed(e, KeyPressedENUM.Listas)
    End Sub

    Private Sub txtCondicion_venta_KeyPress1(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCondicion_venta.KeyPress
        KeyPressed(e, KeyPressedENUM.Listas)
    End Sub

    Private Sub txtDescripcion_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDescripcion.KeyPress
        KeyPressed(e, KeyPressedENUM.EnterComoTecla_TAB_EnMayusculas)
    End Sub

    Private Sub txtNumero_proveedor_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNumero_proveedor.GotFocus
        txtNumero_proveedor.SelectAll()
    End Sub

    Private Sub txtNumero_proveedor_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNumero_proveedor.KeyDown
        ' F3 opens the same supplier search as the search button.
        If e.KeyCode = Keys.F3 Then
            cmdBuscarProveedor_Click(sender, e)
        End If
    End Sub

    Private Sub txtNumero_proveedor_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNumero_proveedor.KeyPress
        KeyPressed(e, KeyPressedENUM.SoloNumeros)
    End Sub

    ''' <summary>
    ''' This runs on every focus loss, not only after the number changes. The supplier fields are
    ''' cleared first, so a blank, non-numeric or unknown number leaves them empty, and any manual
    ''' edits to them are discarded.
    ''' </summary>
    Private Sub txtNumero_proveedor_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNumero_proveedor.LostFocus
        Dim nue_Numero_proveedor As Integer

        LimpiarPantalla()

        txtNumero_proveedor.Text = txtNumero_proveedor.Text.Trim

        ' The balance below is refreshed only when the text parses as an integer. Otherwise the
        ' previous balance stays in its box.
        If Integer.TryParse(txtNumero_proveedor.Text, nue_Numero_proveedor) Then

            Using oCONEXION As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                oCONEXION.Open()

                Using COMANDO As New SqlCommand("SELECT * FROM TABLA_PROVEEDORES WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO = @NUMERO", oCONEXION)
                    COMANDO.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                    COMANDO.Parameters.AddWithValue("@NUMERO", nue_Numero_proveedor)
                    Dim dr As SqlDataReader
                    dr = COMANDO.ExecuteReader

                    ' When no supplier row matches, the fields keep the values LimpiarPantalla
                    ' cleared. The jurisdiction combo is filled from the supplier's
                    ' codigo_provincia column.
                    If dr.Read Then
                        txtNombre.Text = dr("NOMBRE").ToString
                        txtTipo_documento.SelectedValue = dr("TIPO_DOCUMENTO")
                        txtNumero_documento.Text = dr("numero_documento").ToString
                        txtCondicion_iva.SelectedValue = dr("condicion_iva")
                        txtCodigo_jurisdiccion.SelectedValue = dr("codigo_provincia")
                        txtNumero_insciibb.Text = dr("numero_insciibb").ToString
                        txtCondicion_venta.SelectedValue = dr("condicion_venta")
                    End If

                    dr.Close()

                End Using

            End Using
            ' The balance is queried through oTABLA_PROVEEDORES after the local connection is
            ' closed, with Date.MinValue for both dates as in the load routine.
            txtImporte_saldo_ctacte.Text = Format(oTABLA_PROVEEDORES.SELECT_SALDO_CTACTE(nue_Numero_proveedor, Date.MinValue, Date.MinValue), "###,###,##0.00")

        End If
    End Sub

    ''' <summary>
    ''' Only the supplier-derived fields are reset. The supplier number, document type, amounts and
    ''' items are left as they are, and SelectedIndex = -1 clears each combo's selection.
    ''' </summary>
    Private Sub LimpiarPantalla()
        txtNumero_documento.Text = ""
        txtNombre.Text = ""
        txtCondicion_iva.SelectedIndex = -1
        txtCondicion_venta.SelectedIndex = -1
        txtCodigo_jurisdiccion.SelectedIndex = -1
        txtNumero_insciibb.Text = ""
    End Sub

    Private Sub cmdBuscarProveedor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBuscarProveedor.Click
        Dim BUSCAR As Int32

        ' Buscar returning 0 is treated as nothing chosen: focus goes back to the number box and
        ' nothing else changes.
        BUSCAR = oBuscar_proveedor.Buscar
        If BUSCAR = 0 Then
            txtNumero_proveedor.Focus()
            Exit Sub
        End If

        txtNumero_proveedor.Text = BUSCAR.ToString
        ' Setting Text does not raise LostFocus, so the handler is called directly to load the
        ' chosen supplier's data and balance.
        Call txtNumero_proveedor_LostFocus(sender, e)
        txtNumero_proveedor.Focus()

        ' The TAB keystroke moves focus out of the number box, which can raise its LostFocus
        ' handler again and reload the same supplier.
        System.Windows.Forms.SendKeys.Send("{TAB}")

    End Sub

End Class

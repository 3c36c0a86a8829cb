' Partial form code for a type B invoice. It loads a saved budget from the central database into
' the form: the header fills the customer fields, the item rows go into the ITEMS table and the
' tax rows go into the invoice tax table, and then the totals are recalculated. A customer-number
' lookup on focus loss clears the customer fields and refills them from the local customer table.
' It can also apply that customer's sale terms and show the account balance. The budget loader
' calls this lookup itself, so the order of steps decides which values win. The remaining handlers
' filter keystrokes, select text on focus, cancel the document and open the customer search.
Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.DataSetRemitos
Imports Fenix_Datos_GT.mVariablesGlobales
Imports Fenix_Datos_GT.mTiposGeneral
Imports System.Drawing.Printing
Imports Fenix_Datos_GT.mDB
Imports Fenix_Mensajes_Pantalla
Imports ZenlaNix

Partial Public Class frmMovimientos_ventas_facturas_B
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the form from the budget identified by REGISTRO_CUIT, local 0 and
    ''' PARAMETRO_REGISTRO_PRESUPUESTO. The header is read first because the lookup it triggers
    ''' clears the customer fields. The sale condition and discount are set after that lookup, so
    ''' the budget's values overwrite whatever the lookup set.
    ''' </summary>
    Private Sub PROCESA_PARAMETRO_REGISTRO_PRESUPUESTO(sender As Object, e As EventArgs)
        'procesa carga del registro del presupuesto de parámetro

        'cliente registrado
        txtNumero_cliente.Enabled = False

        'busca cabecera
        Using cn As New SqlClient.SqlConnection(oDBCentral.CADENA_CONEXION_SQLSERVER_CENTRAL)
            cn.Open()
            Using cm As New SqlClient.SqlCommand("SELECT * FROM VENTAS_PRESUPUESTOS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_LOCAL = @NUMERO_LOCAL AND REGISTRO = @REGISTRO", cn)
                cm.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                cm.Parameters.AddWithValue("@NUMERO_LOCAL", 0)  'local Central
                cm.Parameters.AddWithValue("@REGISTRO", PARAMETRO_REGISTRO_PRESUPUESTO)
                ' Closed once read: the item and tax adapters below run on the same connection.
                Dim dr As SqlClient.SqlDataReader = cm.ExecuteReader
                dr.Read()

                'selecciona cliente registrado
                If Not IsDBNull(dr.Item("NUMERO_CLIENTE")) Then
                    ' Calling the lookup handler directly reuses its field loading. Because
                    ' PARAMETRO_REGISTRO_PRESUPUESTO holds a real record here, the lookup skips
                    ' applying the customer's own sale condition and discount.
                    opCliente_registrado.Checked = True
                    txtNumero_cliente.Text = dr.Item("NUMERO_CLIENTE").ToString()
                    txtNumero_cliente_LostFocus(sender, e)
                Else
                    'Cliente eventual
                    opCliente_eventual.Checked = True
                    ' An eventual customer has no number, so each address and tax field comes from
                    ' the budget row itself, and the price list comes from the parameter.
                    txtNumero_cliente.Text = ""
                    txtNombre.Text = dr.Item("NOMBRE").ToString
                    txtNumero_documento.Text = dr.Item("numero_documento").ToString
                    txtTipo_documento.SelectedValue = dr.Item("TIPO_DOCUMENTO")
                    txtTipo_condicion_iva.SelectedValue = dr.Item("condicion_iva")
                    txtCalle.Text = dr.Item("calle").ToString
                    txtNumero_casa.Text = dr.Item("numero_casa").ToString
                    txtPiso.Text = dr.Item("piso").ToString
                    txtDpto.Text = dr.Item("dpto").ToString
                    txtLocalidad.Text = dr.Item("localidad").ToString
                    txtCodigo_provincia.SelectedValue = dr.Item("codigo_provincia")
                    txtCodigo_lista_precios.SelectedValue = PARAMETRO_CODIGO_LISTA_PRECIOS
                End If

                'selecciona condicion de venta
                txtTipo_condicion_venta.SelectedValue = dr.Item("CONDICION_VENTA")

                'selecciona porcentaje de descuento
                txtPorcentaje_descuento.Text = Format(CDec(dr.Item("PORCENTAJE_DESCUENTO")), "###,###,##0.00")
                dr.Close()

                'carga items
                Using da As New SqlClient.SqlDataAdapter("SELECT * FROM VENTAS_PRESUPUESTOS_ITEMS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_LOCAL = @NUMERO_LOCAL AND REGISTRO = @REGISTRO ORDER BY RENGLON", cn)
                    da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                    da.SelectCommand.Parameters.AddWithValue("@NUMERO_LOCAL", 0)  'local Central
                    da.SelectCommand.Parameters.AddWithValue("@REGISTRO", PARAMETRO_REGISTRO_PRESUPUESTO)

                    Dim dt As New DataTable
                    da.Fill(dt)

                    ' Each budget line is checked against the items table before it is copied, so
                    ' lines whose code is unknown at this point of sale never reach the grid.
                    For Each row As DataRow In dt.Rows

                        'verifica q exista en la tabla items
                        Dim ExisteItem As Boolean = oTABLA_ITEMS_VENTA.EXISTE(row.Item("CODIGO").ToString)
                        If ExisteItem Then

                            'calculo precio final
                            Dim PRECIO_FINAL As Decimal = Redondeo(CALCULA_PRECIO_FINAL(row.Item("PRECIO_NETO"), row.Item("PORCENTAJE_IVA"), row.Item("PORCENTAJE_IMPUESTO_INTERNO"), row.Item("IMPUESTO_INTERNO_FIJO"), row.Item("IMPUESTO_ICLYGN"), row.Item("IMPUESTO_TH")), DECIMALES_PRECIO)

                            ' renglon is a form-level counter. It grows only for accepted items,
                            ' so skipped codes leave no gaps, and numbering continues from
                            ' whatever value the counter already held.
                            renglon = renglon + 1

                            'carga en dataset
                            Dim drItem As DataSetMovimientos_ventas_facturas.ITEMSRow = dsMovimientos_ventas_factura.ITEMS.NewITEMSRow
                            drItem.RENGLON = renglon
                            drItem.CODIGO = row.Item("CODIGO").ToString
                            drItem.DESCRIPCION = row.Item("DESCRIPCION").ToString
                            drItem.TIPO_UNIDAD_MEDIDA = row.Item("TIPO_UNIDAD_MEDIDA")
                            drItem.UNIDAD_MEDIDA = row.Item("UNIDAD_MEDIDA").ToString
                            drItem.TIPO_PORCENTAJE_IVA = row.Item("TIPO_PORCENTAJE_IVA")
                            ' The VAT percentage is looked up again from the current rate table by
                            ' its type code instead of being copied from the budget row, so the
                            ' invoice uses today's rate for that type.
                            drItem.PORCENTAJE_IVA = oTIPOS_PORCENTAJE_IVA.SELECT_PORCENTAJE(drItem.TIPO_PORCENTAJE_IVA)
                            drItem.PORCENTAJE_IMPUESTO_INTERNO = row.Item("PORCENTAJE_IMPUESTO_INTERNO")
                            drItem.IMPUESTO_INTERNO_FIJO = row.Item("IMPUESTO_INTERNO_FIJO")
                            drItem.IMPUESTO_ICLYGN = row.Item("IMPUESTO_ICLYGN")
                            drItem.IMPUESTO_TH = row.Item("IMPUESTO_TH")
                            drItem.CANTIDAD = Format(row.Item("cantidad"), FORMATO_NUMERICO_SIMPLE(DECIMALES_CANTIDAD))
                            drItem.PRECIO_NETO = Format(row.Item("PRECIO_NETO"), FORMATO_NUMERICO_SIMPLE(DECIMALES_PRECIO))
                            drItem.PORCENTAJE_BONIFICACION = Format(row.Item("PORCENTAJE_BONIFICACION"), "###,###,##0.00")
                            drItem.IMPORTE_BONIFICACION_NETO = Format(CDec(row.Item("IMPORTE_BONIFICACION")), "###,###,##0.00")
                            ' Nothing has been delivered or assigned to a lot yet for a new
                            ' invoice, so these start at zero and empty.
                            drItem.CANTIDAD_REMITIDO = 0
                            drItem.NUMERO_LOTE = ""
                            drItem.TIPO_ITEM_STOCK = row.Item("TIPO_ITEM_STOCK").ToString
                            drItem.CODIGO_LISTA_PRECIOS = row.Item("CODIGO_LISTA_PRECIOS")
                            drItem.PRECIO_TABLA_ITEMS = CInt(row.Item("PRECIO_TABLA_ITEMS"))

                            dsMovimientos_ventas_factura.ITEMS.Rows.Add(drItem)
                        ElseIf Not ExisteItem Then
                            ' Answering No stops the whole load at once. Items added so far stay
                            ' in the dataset, while taxes, totals and the closing message are
                            ' skipped. The Using blocks still dispose the adapter and connection.
                            If oMessageBox.MostrarErrorReintentoSiNo("El código de Item " & row.Item("CODIGO").ToString & " no existe en el punto de venta." & vbCrLf & "Desea ignorar y continuar?", "MOVIMIENTOS > VENTAS > FACTURAS B > Procesar parámetro registro de presupuesto.", MessageBoxDefaultButton.Button2) = System.Windows.Forms.DialogResult.No Then
                                Exit Sub
                            End If
                        End If
                    Next
                End Using

                'carga impuestos
                Using da As New SqlClient.SqlDataAdapter("SELECT * FROM VENTAS_PRESUPUESTOS_IMPUESTOS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_LOCAL = @NUMERO_LOCAL AND REGISTRO = @REGISTRO ORDER BY RENGLON", cn)
                    da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                    da.SelectCommand.Parameters.AddWithValue("@NUMERO_LOCAL", 0)  'local Central
                    da.SelectCommand.Parameters.AddWithValue("@REGISTRO", PARAMETRO_REGISTRO_PRESUPUESTO)

                    ' Fill appends the budget's tax rows straight into the invoice's tax table,
                    ' keeping their RENGLON order.
                    da.Fill(Me.dsVENTAS_FACTURAS.VENTAS_FACTURAS_IMPUESTOS)
                End Using
            End Using
        End Using

        'totaliza
        TOTALIZA()

        MessageBox.Show("Se han incluído todos los ítems de la factura seleccionada.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)

    End Sub

    ''' <summary>
    ''' The KeyPress handlers below pass each key to KeyPressed with the character class the field
    ''' accepts, such as digits only or letters and digits.
    ''' </summary>
    Private Sub txtTipo_condicion_iva_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtTipo_condicion_iva.KeyPress
        KeyPressed(e, KeyPressedENUM.Solo_Numeros)
    End Sub

    Private Sub txtNombre_GotFocus(sender As Object, e As System.EventArgs) Handles txtNombre.GotFocus
        txtNombre.SelectAll()
    End Sub

    Private Sub txtNombre_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtNombre.KeyPress
        KeyPressed(e, KeyPressedENUM.Solo_Letras_y_Numeros)
    End Sub

    Private Sub txtNumero_documento_GotFocus(sender As Object, e As System.EventArgs) Handles txtNumero_documento.GotFocus
        txtNumero_documento.SelectAll()
    End Sub

    Private Sub txtNumero_documento_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtNumero_documento.KeyPress
        KeyPressed(e, KeyPressedENUM.Solo_Numeros)
    End Sub

    Private Sub txtTipo_documento_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtTipo_documento.KeyPress
        KeyPressed(e, KeyPressedENUM.Solo_Numeros)
    End Sub

    Private Sub txtCondicion_venta_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtTipo_condicion_venta.KeyPress
        KeyPressed(e, KeyPressedENUM.Solo_Numeros)
    End Sub

    ''' <summary>
    ''' Cancelling only sets CANCELADO and hides the form instead of closing it, so the caller can
    ''' still read the flag and the form's state afterwards.
    ''' </summary>
    Private Sub cmdCancelar_Click(sender As Object, e As System.EventArgs) Handles cmdCancelar.Click
        If MessageBox.Show("Está seguro que desea cancelar el comprobante?", "ATENCION", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.No Then
            Exit Sub
        Else
            CANCELADO = True
            Me.Hide()
        End If
    End Sub

    Private Sub txtLocalidad_GotFocus(sender As Object, e As System.EventArgs) Handles txtLocalidad.GotFocus
        txtLocalidad.SelectAll()
    End Sub

    Private Sub txtLocalidad_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtLocalidad.KeyPress
        KeyPressed(e, KeyPressedENUM.Solo_Letras_y_Numeros)
    End Sub

    Private Sub txtCP_GotFocus(sender As Object, e As System.EventArgs) Handles txtCP.GotFocus
        txtCP.SelectAll()
    End Sub

    Private Sub txtCP_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtCP.KeyPress
        KeyPressed(e, KeyPressedENUM.Solo_numeros_y_letras)
    End Sub

    Private Sub txtNumero_cliente_GotFocus(sender As Object, e As System.EventArgs) Handles txtNumero_cliente.GotFocus
        txtNumero_cliente.SelectAll()
    End Sub

    Private Sub txtNumero_cliente_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtNumero_cliente.KeyDown
        ' F3 in the customer number box opens the same customer search as the search button.
        If e.KeyCode = Keys.F3 Then
            cmdBuscarCliente_Click(sender, e)
        End If
    End Sub

    Private Sub txtNumero_cliente_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtNumero_cliente.KeyPress
        KeyPressed(e, KeyPressedENUM.Solo_numeros_y_letras)
    End Sub

    ''' <summary>
    ''' Rebuilds the customer section from the typed number. The form is cleared first, so an
    ''' invalid or unknown number leaves blank fields. It then loads the customer record, may apply
    ''' the customer's sale terms, recalculates totals, shows the balance and moves focus to the
    ''' first field still missing.
    ''' </summary>
    Private Sub txtNumero_cliente_LostFocus(sender As Object, e As System.EventArgs) Handles txtNumero_cliente.LostFocus

        'limpiar resumen cuenta
        ResumenCuentaToolStripStatusLabel2.Text = ""

        LimpiarPantalla()

        Dim NUMERO_CLIENTE As Integer
        txtNumero_cliente.Text = txtNumero_cliente.Text.Trim

        'si esta marcado cliente registrado y es desconocido sale
        If opCliente_registrado.Checked And Not Integer.TryParse(txtNumero_cliente.Text, NUMERO_CLIENTE) Then Exit Sub

        'si no existe el cliente sale
        If Not oTABLA_CLIENTES.EXISTE(NUMERO_CLIENTE) Then Exit Sub

        ' The customer record is read through the local connection string, unlike the budget,
        ' which comes from the central server.
        Using cn As New SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER)
            cn.Open()
            Using cm As New SqlClient.SqlCommand("SELECT * FROM TABLA_CLIENTES WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO = @NUMERO", cn)
                cm.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                cm.Parameters.AddWithValue("@NUMERO", NUMERO_CLIENTE)
                Dim dr As SqlClient.SqlDataReader = cm.ExecuteReader
                If dr.Read Then
                    txtTipo_documento.SelectedValue = dr.Item("TIPO_DOCUMENTO")
                    txtNumero_documento.Text = dr.Item("numero_documento").ToString
                    txtNombre.Text = dr.Item("NOMBRE").ToString
                    txtTipo_condicion_iva.SelectedValue = dr.Item("condicion_iva")
                    txtCalle.Text = dr.Item("calle").ToString
                    txtNumero_casa.Text = dr.Item("numero_casa").ToString
                    txtPiso.Text = dr.Item("piso").ToString
                    txtDpto.Text = dr.Item("dpto").ToString
                    txtLocalidad.Text = dr.Item("localidad").ToString
                    txtCP.Text = dr.Item("cp").ToString
                    txtCodigo_provincia.SelectedValue = dr.Item("codigo_provincia")
                    txtMail.Text = dr.Item("MAIL").ToString
                    txtTipo_condicion_venta.SelectedValue = dr.Item("CONDICION_VENTA")
                    ' Price-list precedence runs from the customer's own list, to the parameter
                    ' list (Integer.MinValue means none was given), to no selection.
                    If Not IsDBNull(dr.Item("CODIGO_LISTA_PRECIOS")) Then
                        txtCodigo_lista_precios.SelectedValue = dr.Item("CODIGO_LISTA_PRECIOS")
                    ElseIf PARAMETRO_CODIGO_LISTA_PRECIOS <> Integer.MinValue Then
                        txtCodigo_lista_precios.SelectedValue = PARAMETRO_CODIGO_LISTA_PRECIOS
                    Else
                        txtCodigo_lista_precios.SelectedIndex = -1
                    End If
                End If
                dr.Close()
            End Using
        End Using

        'asigna condicion de venta y porcentaje de descuento de la tabla de clientes 
        If oTIPOS_COMPROBANTE.SELECT_SIGNO(PARAMETRO_TIPO_COMPROBANTE) <> -1 And (PARAMETRO_REGISTRO_PEDIDO = 0 Or PARAMETRO_REGISTRO_PEDIDO = Integer.MinValue) And (PARAMETRO_REGISTRO_PRESUPUESTO = 0 Or PARAMETRO_REGISTRO_PRESUPUESTO = Integer.MinValue) Then
            txtTipo_condicion_venta.SelectedValue = oTABLA_CLIENTES.SELECT_CONDICION_VENTA(NUMERO_CLIENTE)
            txtPorcentaje_descuento.Text = Format(oTABLA_CLIENTES.SELECT_PORCENTAJE_DESCUENTO(NUMERO_CLIENTE), "###,###,##0.00")
        End If

        'totaliza
        TOTALIZA()

        'muestra resumen de cuenta
        If oConfiguracionLocalEmpresa.LEER_SALDO_CUENTA_CORRIENTE_EN_CADA_VENTA Then

            Try
                'funcion del saldo de la cuenta, si no hay conexion continua sin error
                If oSERVIDOR_CENTRAL.TratarDeAbrirConexion Then
                    ' CDate(Nothing) passes the minimum Date for both bounds. The currency is
                    ' parsed from txtTipo_moneda as a Byte, and any failure, including the parse,
                    ' falls to the catch.
                    ResumenCuentaToolStripStatusLabel2.Text = Format(oTABLA_CLIENTES.SELECT_CTACTE_SALDO(NUMERO_CLIENTE, CDate(Nothing), CDate(Nothing), True, True, CByte(txtTipo_moneda.Text)), "###,###,##0.00")
                Else
                    ' "########" marks the balance as unavailable because the central server could
                    ' not be reached or the query failed. "XXXXXXXX" below marks that the setting
                    ' to read the balance is turned off.
                    ResumenCuentaToolStripStatusLabel2.Text = "########"
                End If
            Catch ex As Exception
                ResumenCuentaToolStripStatusLabel2.Text = "########"
            End Try
        Else
            ResumenCuentaToolStripStatusLabel2.Text = "XXXXXXXX"
        End If

        'procesa focos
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
        ElseIf Not txtEscaner.Visible Then
            dg.Focus()
        Else
            txtEscaner.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Clears only the customer fields and the balance label, leaving items and totals untouched.
    ''' </summary>
    Private Sub LimpiarPantalla()

        'LIMPIA CONTROLES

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
        ' Province resets to its first entry instead of no selection, guarded so an unfilled list
        ' does not throw.
        If txtCodigo_provincia.Items.Count > 0 Then txtCodigo_provincia.SelectedIndex = 0
        txtMail.Text = ""

        'limpiar resumen cuenta
        ResumenCuentaToolStripStatusLabel2.Text = ""

    End Sub

    Private Sub cmdBuscarCliente_Click(sender As Object, e As EventArgs) Handles cmdBuscarCliente.Click
        ' The search button reuses the customer-registry menu handler, so both paths behave
        ' identically.
        PadrónDeClientesToolStripMenuItem_Click(sender, e)
    End Sub

End Class

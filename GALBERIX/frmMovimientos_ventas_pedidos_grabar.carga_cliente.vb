' Loads, shows and edits the header and item rows of a sales order (VENTAS_PEDIDOS) as part of a
' partial form class. On load it prepares the dynamic tax code and zeroes the total fields. When
' PARAMETRO_REGISTRO is nonzero it reads the stored order and its items into the controls and
' dtITEMS; when it is 0 it starts a new order with a computed expiry date. Leaving the client
' number fills client data from TABLA_CLIENTES, and that handler and the discount field both call
' TOTALIZA(True). Form fields such as renglon, the PARAMETRO_ values and the NUMERO_ sentinels
' carry state from load into the other handlers.
Imports CrystalDecisions.CrystalReports.Engine
Imports Fenix_Facturacion_Electronica
Imports System.Data.SqlClient
Imports Fenix_Datos_GT.DataSetTABLA_CLIENTES
Imports Fenix_Datos_GT
Imports Fenix_Generacion_Factuas_Borrador_GT
Imports Microsoft.VisualBasic.PowerPacks.Printing.Compatibility.VB6
Imports System.Drawing.Printing
Imports Fenix_Seguridad_SQLServer_GT
Imports Fenix_Codigo_Impuestos_Dinamico_GT
Imports Fenix_Mensajes_Pantalla
Imports ZenlaNix


Partial Public Class frmMovimientos_ventas_pedidos_grabar
    Inherits System.Windows.Forms.Form

#Region "DECLARACIONES"
#End Region
#Region "LOAD"
    ''' <summary>
    ''' Runs the tax engine steps in a fixed order: start the compiler, generate the code, compile
    ''' it, then build the tax collection. A failed compile shows the errors, but loading still
    ''' continues.
    ''' </summary>
    Private Sub frmMovimientos_ventas_pedidos_comprobante1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        oImpuestos.IniciaCompilador()
        oImpuestos.GenerarCodigoDinamico()

        ' sbErroresCompilacion holds the compiler messages that are shown to the user when the
        ' compile returns False.
        If oImpuestos.CompilarCodigoDinamico = False Then
            oMessageBox.MostrarError(oImpuestos.sbErroresCompilacion.ToString, "Compilando código dinámico de tabla de impuestos en evento New de formulario para emisión Comprobantes A", "Corregir la tabla de impuestos en Percepciones e impuestos en Parámetros.", Nothing)
        End If
        oImpuestos.IniciarColeccionImpuestos()


        ' The "###,###,##0.00" mask always keeps two decimals and at least one integer digit, so 0
        ' shows as 0.00 and 1234.5 as 1,234.50, using the current culture's separators.
        txtPorcentaje_descuento.Text = Format(0, "###,###,##0.00")
        txtImporte_subtotal.Text = Format(0, "###,###,##0.00")
        txtImporte_iva.Text = Format(0, "###,###,##0.00")
        txtImporte_impuestos_internos.Text = Format(0, "###,###,##0.00")
        txtImporte_otros_impuestos.Text = Format(0, "###,###,##0.00")
        txtImporte_total.Text = Format(0, "###,###,##0.00")
        ' Tooltips are active only when the local configuration value TOOLTIP equals 1.
        ToolTip1.Active = (oConfiguracionLocal.TOOLTIP = 1)
        ' The "00000" mask pads the point of sale to five digits, so 3 shows as 00003.
        PuntoVentaToolStripStatusLabel2.Text = "PUNTO DE VENTA: " & Format(PARAMETRO_PUNTO_VENTA, "00000")


        txtImporte_subtotal.Text = Format(0, "###,###,##0.00")

        txtImporte_descuento.Text = Format(0, "###,###,##0.00")
        txtImporte_iva.Text = Format(0, "###,###,##0.00")
        txtImporte_impuestos_internos.Text = Format(0, "###,###,##0.00")
        txtImporte_otros_impuestos.Text = Format(0, "###,###,##0.00")
        txtImporte_total.Text = Format(0, "###,###,##0.00")
        ToolTip1.Active = (oConfiguracionLocal.TOOLTIP = 1)


        ' A nonzero PARAMETRO_REGISTRO means an existing order is being opened; 0 means a new one.
        If PARAMETRO_REGISTRO <> 0 Then
            ' TRAIGO DATOS
            PanelNumero.Visible = True
            ' Integer.MinValue is the argument passed to CADENA_CONEXION_SQLSERVER here and in the
            ' client lookup below.
            Using SQLConnect As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                SQLConnect.Open()
                ' The header row is found by the full key of company CUIT register, local number
                ' and order register; the item query below uses the same three values.
                Using SQLCommand As New SqlClient.SqlCommand("SELECT * FROM VENTAS_PEDIDOS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_LOCAL = @NUMERO_LOCAL AND REGISTRO = @REGISTRO", SQLConnect)
                    SQLCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                    SQLCommand.Parameters.AddWithValue("@NUMERO_LOCAL", PARAMETRO_NUMERO_LOCAL)
                    SQLCommand.Parameters.AddWithValue("@REGISTRO", PARAMETRO_REGISTRO)
                    Dim SQLDataReader As SqlClient.SqlDataReader
                    SQLDataReader = SQLCommand.ExecuteReader
                    SQLDataReader.Read()
                    txtFecha.Text = Format(SQLDataReader.Item("FECHA"), "dd/MM/yyyy")
                    txtNumero1.Text = Format(SQLDataReader.Item("NUMERO1"), "00000")
                    txtNumero2.Text = Format(SQLDataReader.Item("NUMERO2"), "00000000")
                    ' A NULL client number marks an eventual (unregistered) client; otherwise the
                    ' registered option is selected.
                    If SQLDataReader.Item("NUMERO_CLIENTE") IsNot DBNull.Value Then
                        txtNumero_cliente.Text = SQLDataReader.Item("NUMERO_CLIENTE").ToString
                        opCliente_registrado.Checked = True
                    Else
                        txtNumero_cliente.Text = ""
                        opCliente_eventual.Checked = True
                    End If
                    ' Combo boxes are set through SelectedValue so the stored code picks the
                    ' matching list entry.
                    txtTipo_documento.SelectedValue = SQLDataReader.Item("TIPO_DOCUMENTO")
                    txtNumero_documento.Text = SQLDataReader.Item("numero_documento").ToString
                    txtNombre.Text = SQLDataReader.Item("NOMBRE").ToString
                    txtTipo_condicion_iva.SelectedValue = SQLDataReader.Item("condicion_iva")
                    txtCalle.Text = SQLDataReader.Item("calle").ToString
                    txtNumero_casa.Text = SQLDataReader.Item("numero_casa").ToString
                    txtPiso.Text = SQLDataReader.Item("piso").ToString
                    txtDpto.Text = SQLDataReader.Item("dpto").ToString
                    txtLocalidad.Text = SQLDataReader.Item("localidad").ToString
                    txtCP.Text = SQLDataReader.Item("cp").ToString
                    txtCodigo_provincia.SelectedValue = SQLDataReader.Item("codigo_provincia")
                    txtCondicion_venta.SelectedValue = SQLDataReader.Item("condicion_venta")
                    txtDescripcion.Text = SQLDataReader.Item("descripcion").ToString
                    txtPorcentaje_descuento.Text = Format(SQLDataReader.Item("PORCENTAJE_DESCUENTO"), "0.00")
                    ' importe_descuento goes through CDec before formatting, so the column value
                    ' must convert to Decimal.
                    txtImporte_descuento.Text = Format(CDec(SQLDataReader.Item("importe_descuento")), "###,###,##0.00")
                    txtCodigo_lista_precios.SelectedValue = SQLDataReader.Item("codigo_lista_precios")
                    ' A NULL expiry leaves only the separators of the dd/MM/yyyy layout, so the
                    ' field shows no date.
                    If SQLDataReader.Item("FECHA_VENCIMIENTO") IsNot DBNull.Value Then
                        'It was not null
                        txtFecha_vencimiento.Text = Format(SQLDataReader.Item("FECHA_VENCIMIENTO"), "dd/MM/yyyy")
                    Else
                        'It was null
                        txtFecha_vencimiento.Text = "  /  /"
                    End If

                    ' Missing vendor, device and delivery-local values are stored as the MinValue
                    ' of their type, a sentinel the rest of the form can test in place of DBNull.
                    If SQLDataReader.Item("NUMERO_VENDEDOR") IsNot DBNull.Value Then
                        PARAMETRO_NUMERO_VENDEDOR = SQLDataReader.Item("NUMERO_VENDEDOR")
                    Else
                        PARAMETRO_NUMERO_VENDEDOR = Integer.MinValue
                    End If
                    ' NUMERO_PREVENTA is read only when NUMERO_DISPOSITIVO is present; when the
                    ' device is NULL both fields get their MinValue sentinel.
                    If SQLDataReader.Item("NUMERO_DISPOSITIVO") IsNot DBNull.Value Then
                        NUMERO_DISPOSITIVO = SQLDataReader.Item("NUMERO_DISPOSITIVO")
                        NUMERO_PREVENTA = SQLDataReader.Item("NUMERO_PREVENTA")
                    Else
                        NUMERO_DISPOSITIVO = Integer.MinValue
                        NUMERO_PREVENTA = Long.MinValue
                    End If
                    If SQLDataReader.Item("NUMERO_LOCAL_REPARTO") IsNot DBNull.Value Then
                        NUMERO_LOCAL_REPARTO = SQLDataReader.Item("NUMERO_LOCAL_REPARTO")
                    Else
                        NUMERO_LOCAL_REPARTO = Integer.MinValue
                    End If

                    ' The reader is closed before the adapter runs on the same connection, because
                    ' a connection serves only one open reader at a time by default.
                    SQLDataReader.Close()
                End Using

                Using DataAdapterITEMS As New SqlClient.SqlDataAdapter("SELECT * FROM VENTAS_PEDIDOS_ITEMS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_LOCAL = @NUMERO_LOCAL AND REGISTRO = @REGISTRO", SQLConnect)
                    DataAdapterITEMS.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                    DataAdapterITEMS.SelectCommand.Parameters.AddWithValue("@NUMERO_LOCAL", PARAMETRO_NUMERO_LOCAL)
                    DataAdapterITEMS.SelectCommand.Parameters.AddWithValue("@REGISTRO", PARAMETRO_REGISTRO)
                    ' Items are first filled into a typed table that matches the database, then
                    ' copied row by row into the form's dtITEMS table.
                    Dim dtITEMS_TEMP As New DataSetVENTAS_PEDIDOS.VENTAS_PEDIDOS_ITEMSDataTable


                    DataAdapterITEMS.Fill(dtITEMS_TEMP)
                    For i As Integer = 0 To dtITEMS_TEMP.Rows.Count - 1
                        Dim rowITEMS As DataSetVENTAS_PEDIDOS.VENTAS_PEDIDOS_ITEMSRow = dtITEMS_TEMP.Rows(i)
                        Dim newrowITEMS As DataSetMovimientos_ventas_pedidos.ITEMSRow = dtITEMS.NewITEMSRow
                        Dim PRECIO_FINAL As Decimal
                        ' The final unit price is derived from the net price and every tax
                        ' component (VAT percent, internal tax percent and fixed amount, ICLYGN
                        ' and TH) through CALCULA_PRECIO_FINAL.
                        PRECIO_FINAL = mDB.CALCULA_PRECIO_FINAL(rowITEMS.PRECIO_NETO, rowITEMS.PORCENTAJE_IVA, rowITEMS.PORCENTAJE_IMPUESTO_INTERNO, rowITEMS.IMPUESTO_INTERNO_FIJO, rowITEMS.IMPUESTO_ICLYGN, rowITEMS.IMPUESTO_TH)
                        newrowITEMS.RENGLON = rowITEMS.RENGLON
                        newrowITEMS.CODIGO = rowITEMS.CODIGO
                        newrowITEMS.DESCRIPCION = rowITEMS.DESCRIPCION
                        newrowITEMS.DETALLES = rowITEMS.DETALLES
                        newrowITEMS.TIPO_UNIDAD_MEDIDA = rowITEMS.TIPO_UNIDAD_MEDIDA
                        newrowITEMS.UNIDAD_MEDIDA = rowITEMS.UNIDAD_MEDIDA
                        newrowITEMS.CANTIDAD = rowITEMS.CANTIDAD
                        ' Prices are formatted with the global FORMATO_PRECIO and amounts with the
                        ' two-decimal mask before they are stored in the item row.
                        newrowITEMS.PRECIO_NETO = Format(rowITEMS.PRECIO, mVariablesGlobales.FORMATO_PRECIO)
                        newrowITEMS.PRECIO_FINAL = Format(PRECIO_FINAL, mVariablesGlobales.FORMATO_PRECIO)
                        newrowITEMS.PORCENTAJE_BONIFICACION = Format(rowITEMS.PORCENTAJE_BONIFICACION, "###,###,##0.00")
                        newrowITEMS.TIPO_PORCENTAJE_IVA = rowITEMS.TIPO_PORCENTAJE_IVA
                        newrowITEMS.PORCENTAJE_IVA = rowITEMS.PORCENTAJE_IVA
                        newrowITEMS.IMPORTE_BONIFICACION = Format(rowITEMS.IMPORTE_BONIFICACION, "###,###,##0.00")
                        newrowITEMS.IMPORTE_TOTAL = Format(rowITEMS.IMPORTE_TOTAL, "###,###,##0.00")
                        newrowITEMS.PORCENTAJE_IMPUESTO_INTERNO = rowITEMS.PORCENTAJE_IMPUESTO_INTERNO
                        newrowITEMS.IMPUESTO_INTERNO_FIJO = rowITEMS.IMPUESTO_INTERNO_FIJO
                        newrowITEMS.IMPUESTO_ICLYGN = rowITEMS.IMPUESTO_ICLYGN
                        newrowITEMS.IMPUESTO_TH = rowITEMS.IMPUESTO_TH
                        newrowITEMS.TIPO_ITEM_STOCK = rowITEMS.TIPO_ITEM_STOCK
                        newrowITEMS.CANTIDAD_IMPUTADO = rowITEMS.CANTIDAD_IMPUTADO
                        newrowITEMS.CANTIDAD_ANULADO = rowITEMS.CANTIDAD_ANULADO
                        newrowITEMS.CODIGO_LISTA_PRECIOS = rowITEMS.CODIGO_LISTA_PRECIOS
                        newrowITEMS.PRECIO_TABLA_ITEMS = rowITEMS.PRECIO_TABLA_ITEMS
                        ' The copied row is added to dtITEMS, the table later scanned for the
                        ' highest renglon.
                        dtITEMS.Rows.Add(newrowITEMS)
                    Next
                End Using
            End Using
            If txtNumero_cliente.Text <> "" Then opCliente_registrado.Checked = True

            'calculo renglon
            Dim renglon_temp As Short = -1


            For Each oRowITEMS As DataRow In dtITEMS.Rows
                If CShort(oRowITEMS("renglon")) > renglon_temp Then
                    renglon_temp = CShort(oRowITEMS("renglon"))
                End If

            Next
            renglon = renglon_temp + 1
        Else
            PanelNumero.Visible = False
            renglon = 0
            ' DateSerial rolls an overflowing day into the next month. For example, day 25 of a
            ' 31-day month plus 10 validity days gives day 35, which becomes day 4 of the
            ' following month.
            txtFecha_vencimiento.Text = Format(DateSerial(Date.Today.Year, Date.Today.Month, System.DateTime.Today.Day + oTABLA_CUITS.SELECT_DIAS_VIGENCIA_PRESUPUESTO(mDB.REGISTRO_CUIT)), "dd/MM/yyyy")
        End If
        ' TOTALIZA runs after dtITEMS is filled, so it sees the loaded item rows.
        Call TOTALIZA(False)


        ' With DialogResult None, the cancel button does not close the form on its own, leaving
        ' the confirmation in cmdCancelar_Click to decide.
        cmdCancelar.DialogResult = Windows.Forms.DialogResult.None


    End Sub
#End Region

#Region "KEYDOWN"
    ''' <summary>
    ''' F12 runs the save handler and Escape runs the cancel handler, and both mark the key as
    ''' handled.
    ''' </summary>
    Private Sub frmMovimientos_ventas_pedidos_comprobante1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F12 Then
            Call cmdGrabar_Click(sender, e)
            e.Handled = True
        ElseIf e.KeyCode = Keys.Escape Then
            Call cmdCancelar_Click(sender, e)
            e.Handled = True
        End If
    End Sub
#End Region

#Region "TIPO_CONDICION_IVA"


    ''' <summary>
    ''' KeyPressed filters keystrokes by the mode given; this field uses the two-decimal number
    ''' mode.
    ''' </summary>
    Private Sub txtPorcentaje_descuento_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPorcentaje_descuento.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.NumerosDosDecimales)
    End Sub

    ''' <summary>
    ''' Text that is not a number becomes 0, so "abc" shows 0.00 and "12.5" shows 12.50; totals are
    ''' then recalculated.
    ''' </summary>
    Private Sub txtPorcentaje_descuento_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPorcentaje_descuento.LostFocus
        Dim Dato_NUMERICO As Decimal
        If Decimal.TryParse(txtPorcentaje_descuento.Text, Dato_NUMERICO) = False Then Dato_NUMERICO = 0
        txtPorcentaje_descuento.Text = Format(Dato_NUMERICO, "###,###,##0.00")
        Call TOTALIZA(True)


    End Sub

    Private Sub txtTipo_condicion_iva_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTipo_condicion_iva.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.Numeros)
    End Sub


#End Region

#Region "NOMBRE"

    Private Sub txtNombre_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNombre.GotFocus
        txtNombre.SelectAll()
    End Sub

    Private Sub txtNombre_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNombre.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.CaracteresDocumentos)
    End Sub

#End Region

#Region "NUMERO_DOCUMENTO"
    Private Sub txtNumero_documento_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNumero_documento.GotFocus
        txtNumero_documento.SelectAll()
    End Sub

    Private Sub txtNumero_documento_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNumero_documento.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.Numeros)
    End Sub

#End Region

#Region "TIPO_DOCUMENTO"
    Private Sub txtTipo_documento_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTipo_documento.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.Numeros)
    End Sub

#End Region

#Region "CONDICION_VENTA"
    Private Sub txtCondicion_venta_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCondicion_venta.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.Numeros)
    End Sub

#End Region

#Region "BOTON_CANCELAR"

    ''' <summary>
    ''' A No answer leaves the form unchanged. A Yes answer sets CANCELADO and hides the form
    ''' instead of closing it, so the instance and its fields stay available to the caller.
    ''' </summary>
    Private Sub cmdCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancelar.Click

        If MessageBox.Show("Está seguro que desea cancelar el comprobante?", "ATENCION", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.No Then Exit Sub
        CANCELADO = True

        'Funcioin de cancelar comprobante
        Me.Hide()
    End Sub
#End Region

#Region "CONCEPTO"
    ''' <summary>
    ''' This handler is bound to txtCondicion_venta.KeyPress, so that event also reaches the numeric
    ''' filter here.
    ''' </summary>
    Private Sub txtConcepto_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCondicion_venta.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.Numeros)
    End Sub

#End Region

#Region "LOCALIDAD"
    Private Sub txtLocalidad_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtLocalidad.GotFocus
        txtLocalidad.SelectAll()
    End Sub

    Private Sub txtLocalidad_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtLocalidad.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.CaracteresDocumentos)
    End Sub

#End Region

#Region "cp"
    Private Sub txtCP_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCP.GotFocus
        txtCP.SelectAll()
    End Sub

    Private Sub txtCP_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCP.KeyPress
        ' The postal code accepts numbers and special characters through the
        ' numerosycaracteresespeciales mode.
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.numerosycaracteresespeciales)
    End Sub

#End Region

#Region "CODIGO PROVINCIA"


#End Region


#Region "NUMERO DE CLIENTE"
    Private Sub txtNumero_cliente_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNumero_cliente.GotFocus
        txtNumero_cliente.SelectAll()
    End Sub

    ''' <summary>
    ''' Enter moves focus to the grid dg, and F3 opens the client search the same way
    ''' cmdBuscarCliente does.
    ''' </summary>
    Private Sub txtNumero_cliente_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNumero_cliente.KeyDown
        If e.KeyCode = Keys.Enter Then
            dg.Focus()
        ElseIf e.KeyCode = Keys.F3 Then
            Call cmdBuscarCliente_Click(sender, e)
        End If
    End Sub


    Private Sub txtNumero_cliente_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNumero_cliente.KeyPress
    End Sub

    ''' <summary>
    ''' Validates the client number, fills the client's fields from TABLA_CLIENTES, checks the VAT
    ''' condition, recalculates totals and shows the account balance. Each validation failure writes
    ''' its message to the status label and exits before any database read.
    ''' </summary>
    Private Sub txtNumero_cliente_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNumero_cliente.LostFocus
        Dim Numero_Cliente As Integer
        ErrorDatosToolStripStatusLabel2.Text = ""
        ' VB's And evaluates both sides, so TryParse always runs and fills Numero_Cliente, leaving
        ' 0 when the text is not a number. The "invalid" message appears only for a registered
        ' client.
        If opCliente_registrado.Checked And Integer.TryParse(txtNumero_cliente.Text, Numero_Cliente) = False Then
            ErrorDatosToolStripStatusLabel2.Text = "Número de cliente inválido."
            Exit Sub
        Else
            ' Any client number that reaches this point must exist in oTABLA_CLIENTES, or the
            ' lookup stops here.
            If oTABLA_CLIENTES.EXISTE(Numero_Cliente) = False Then
                ErrorDatosToolStripStatusLabel2.Text = "Número de cliente inexistente."
                Exit Sub
            End If
        End If

        Using SQLConnect As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            SQLConnect.Open()


            Using SQLCommand As New SqlClient.SqlCommand("SELECT * FROM TABLA_CLIENTES WHERE REGISTRO_CUIT = @REGISTRO_CUIT And NUMERO = @NUMERO", SQLConnect)
                SQLCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                SQLCommand.Parameters.AddWithValue("@NUMERO", Numero_Cliente)
                Dim SQLDataReader As SqlClient.SqlDataReader
                SQLDataReader = SQLCommand.ExecuteReader
                If SQLDataReader.Read Then
                    txtTipo_documento.SelectedValue = SQLDataReader.Item("TIPO_DOCUMENTO")
                    txtNumero_documento.Text = SQLDataReader.Item("numero_documento").ToString
                    txtNombre.Text = SQLDataReader.Item("NOMBRE").ToString
                    txtTipo_condicion_iva.SelectedValue = SQLDataReader.Item("condicion_iva")
                    txtCalle.Text = SQLDataReader.Item("calle").ToString
                    txtNumero_casa.Text = SQLDataReader.Item("numero_casa").ToString
                    txtPiso.Text = SQLDataReader.Item("piso").ToString
                    txtDpto.Text = SQLDataReader.Item("dpto").ToString
                    txtLocalidad.Text = SQLDataReader.Item("localidad").ToString
                    txtCP.Text = SQLDataReader.Item("cp").ToString
                    txtCodigo_provincia.SelectedValue = SQLDataReader.Item("codigo_provincia")
                    ' Sale condition, discount and price list are copied only for a new order, so
                    ' an order opened from the database keeps its stored values.
                    If PARAMETRO_REGISTRO = 0 Then
                        txtCondicion_venta.SelectedValue = SQLDataReader.Item("condicion_venta")
                        txtPorcentaje_descuento.Text = Format(SQLDataReader.Item("porcentaje_descuento"), "###,###,##0.00")
                        ' The price list falls back in order: the client's own list, then
                        ' PARAMETRO_CODIGO_LISTA_PRECIOS unless it holds the MinValue sentinel,
                        ' then no selection.
                        If SQLDataReader.Item("codigo_lista_precios") IsNot DBNull.Value Then
                            txtCodigo_lista_precios.SelectedValue = SQLDataReader.Item("codigo_lista_precios")
                        Else
                            If PARAMETRO_CODIGO_LISTA_PRECIOS <> Integer.MinValue Then
                                txtCodigo_lista_precios.SelectedValue = PARAMETRO_CODIGO_LISTA_PRECIOS
                            Else
                                txtCodigo_lista_precios.SelectedIndex = -1
                            End If
                        End If
                    End If

                    ' After the client data is filled, focus goes to the scanner field only if
                    ' that field is visible.
                    If txtEscaner.Visible Then
                        txtEscaner.Focus()
                    End If
                End If
                SQLDataReader.Close()
            End Using
        End Using

        ' A VAT condition code that matches no combo entry leaves SelectedValue as Nothing, which
        ' is reported here as invalid.
        If txtTipo_condicion_iva.SelectedValue Is Nothing Then
            ErrorDatosToolStripStatusLabel2.Text = "Condición IVA inválido."

        Else
            ErrorDatosToolStripStatusLabel2.Text = ""

        End If

        ' Runs for a found client and also when the query returns no row.
        TOTALIZA(True)

        'traigo resumen de cuenta clientes
        ResumenCuentaToolStripStatusLabel2.Text = Format(oTABLA_CLIENTES.SELECT_CTACTE_SALDO(Numero_Cliente, Date.MinValue, Date.MinValue, True, True, CByte(txtTipo_moneda.Text)), "###,###,##0.00")

    End Sub

#End Region

#Region "LIMPIAR DATOS PANTALLA"

    ''' <summary>
    ''' Blanks the client and address fields and clears every combo to no selection, except the
    ''' province combo, which goes to its first entry when it has any.
    ''' </summary>
    Private Sub LimpiarPantalla()

        txtTipo_documento.SelectedIndex = -1
        txtNumero_documento.Text = ""
        txtNombre.Text = ""


        txtTipo_condicion_iva.SelectedIndex = -1

        txtCondicion_venta.SelectedIndex = -1


        txtCalle.Text = ""
        txtNumero_casa.Text = ""
        txtPiso.Text = ""
        txtDpto.Text = ""
        txtLocalidad.Text = ""
        txtCP.Text = ""
        If txtCodigo_provincia.Items.Count > 0 Then txtCodigo_provincia.SelectedIndex = 0

        txtMail.Text = ""

        txtCodigo_lista_precios.SelectedIndex = -1

        ResumenCuentaToolStripStatusLabel2.Text = ""

    End Sub
#End Region


#Region "BOTON BUSCAR CLIENTES"
    Private Sub cmdBuscarCliente_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBuscarCliente.Click

        Call PadrónDeClientesToolStripMenuItem_Click(sender, e)

    End Sub
#End Region

#Region "HABILITACION_CONTROLES"
    ''' <summary>
    ''' Enables or disables the client and address inputs together. The client number and search
    ''' button change only when the eventual option is unchecked; otherwise they keep their current
    ''' state.
    ''' </summary>
    Private Sub HabilitacionControles(ByVal habilitar As Boolean)
        If opCliente_eventual.Checked = False Then
            txtNumero_cliente.Enabled = habilitar
            cmdBuscarCliente.Enabled = habilitar
        End If

        txtNombre.Enabled = habilitar
        txtNumero_documento.Enabled = habilitar
        txtTipo_documento.Enabled = habilitar
        txtTipo_condicion_iva.Enabled = habilitar
        txtCalle.Enabled = habilitar
        txtNumero_casa.Enabled = habilitar
        txtPiso.Enabled = habilitar
        txtDpto.Enabled = habilitar
        txtLocalidad.Enabled = habilitar
        txtCP.Enabled = habilitar
        txtCodigo_provincia.Enabled = habilitar
        txtCondicion_venta.Enabled = habilitar
        cmdCancelar.Enabled = habilitar
        opCliente_registrado.Enabled = habilitar
        opCliente_eventual.Enabled = habilitar

    End Sub
#End Region

#Region "IMPRIMIR EN IMPRESORA DE PREIMPRESO"
    ''' <summary>
    ''' Asks for a printer, and unless the dialog is cancelled prints the order identified by
    ''' PARAMETRO_NUMERO_LOCAL and PARAMETRO_REGISTRO through oMovimientos_ventas_pedidos_imprimir.
    ''' </summary>
    Private Sub Imprimir_impresora_windows_preimpreso(ByVal oFormatoFacturaXML As ClassFormatoComprobanteXML)

        Dim imp As New PrintDialog
        If imp.ShowDialog <> Windows.Forms.DialogResult.Cancel Then

            Dim STRnombredeimpresoratobereport As String

            STRnombredeimpresoratobereport = imp.PrinterSettings.PrinterName

            For Each Impresora As Printer In Printers
                If Impresora.DeviceName = STRnombredeimpresoratobereport Then
                End If
            Next

            Call oMovimientos_ventas_pedidos_imprimir.Imprimir(PARAMETRO_NUMERO_LOCAL, PARAMETRO_REGISTRO)

        End If

    End Sub
#End Region


End Class

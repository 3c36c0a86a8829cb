' A dialog that edits one item line of a type C sales invoice. The caller sets the public
' PARAMETRO_ fields and CANTIDAD_REMITIDO and may fill the text boxes before showing it. Load
' picks the description and, for new lines, looks up the item's unit and price. Edits to quantity,
' price or discount go through TOTALIZA, which writes the parsed values and totals back into the
' public fields. Accept validates and hides the form with CANCELADO False, and Cancel hides it
' with CANCELADO True, so the caller reads the result from the still-existing instance.
Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.mTiposGeneral
Imports ZenlaNix
Imports Fenix_Mensajes_Pantalla

Public Class frmMovimientos_ventas_facturas_items_C
    ''' <summary>
    ''' Starts True so the dialog counts as cancelled unless cmdAceptar_Click reaches its end; only
    ''' that path sets it False.
    ''' </summary>
    Public CANCELADO As Boolean = True
    ''' <summary>
    ''' Lower bound for the quantity on Accept: with 5 already remitted, a quantity of 4 is
    ''' rejected.
    ''' </summary>
    Public CANTIDAD_REMITIDO As Decimal = 0
    ''' <summary>
    ''' When True, Load re-runs the code lookup, replacing description, unit and price with stored
    ''' values; when False the filled-in texts are kept and only totals are recalculated.
    ''' </summary>
    Public PARAMETRO_NUEVO As Boolean = True
    ''' <summary>
    ''' Zero means no client, so the price lookup skips client-specific prices and goes straight to
    ''' the price list.
    ''' </summary>
    Public PARAMETRO_NUMERO_CLIENTE As Integer = 0
    Public PARAMETRO_CODIGO_LISTA_PRECIOS As Integer
    Public PARAMETRO_TIPO_FORMA_EMISION As TiposFormaEmisionFacturaENUM
    Public PARAMETRO_PERFIL_VENTA As Integer
    ''' <summary>
    ''' PRECIO is set by the code lookup and again by TOTALIZA; it and the four fields below hold
    ''' what the caller reads after the dialog hides.
    ''' </summary>
    Public PRECIO As Decimal
    Public CANTIDAD As Decimal
    Public PORCENTAJE_BONIFICACION As Decimal
    Public IMPORTE_BONIFICACION As Decimal
    Public IMPORTE_TOTAL As Decimal
    ''' <summary>
    ''' Set only on Accept: the chosen stock type, or String.Empty when the item has none.
    ''' </summary>
    Public TIPO_ITEM_STOCK As String
    Public Sub New()
        ' Llamada necesaria para el diseñador.
        InitializeComponent()
        ' A new line starts at quantity 1 and price 0, so the total stays zero until a price is
        ' found or typed.
        txtCantidad.Text = Format(1, mVariablesGlobales.FORMATO_CANTIDAD())
        txtPrecio.Text = Format(0, mVariablesGlobales.FORMATO_PRECIO())
        txtPorcentaje_bonificacion.Text = Format(0, "#,###,##0.00")
        txtImporte_bonificacion.Text = Format(0, "#,###,##0.00")
        txtImporte_total.Text = Format(0, "#,###,##0.00")
        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
    End Sub
  
    Private Sub frmMovimientosVentasNuevoComprobante_C_items_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Ticket copies hide the discount panel; any percentage already in the box is still used
        ' by TOTALIZA.
        If PARAMETRO_TIPO_FORMA_EMISION = TiposFormaEmisionFacturaENUM.TIPO_TIQUE_COPIA Then
            PanelBonificacion.Visible = False
        Else
            PanelBonificacion.Visible = True
        End If
        ' Queues a Tab keystroke that is processed after Load returns, moving focus on from the
        ' active control chosen below when a code was supplied.
        If txtCodigo.Text <> "" Then System.Windows.Forms.SendKeys.Send("{TAB}")
        ' On ticket copies with the short-description setting, the ticket description is used, or
        ' else the first 20 characters of the full one.
        If oConfiguracionLocalEmpresa.IMPRIMIR_DESCRIPCION_CORTA = False OrElse PARAMETRO_TIPO_FORMA_EMISION <> TiposFormaEmisionFacturaENUM.TIPO_TIQUE_COPIA Then
            txtDescripcion.Text = oTABLA_ITEMS_VENTA.SELECT_DESCRIPCION(txtCodigo.Text, Nothing)
        Else
            If oTABLA_ITEMS_VENTA.SELECT_DESCRIPCION_TIQUE(txtCodigo.Text) <> "" Then
                txtDescripcion.Text = oTABLA_ITEMS_VENTA.SELECT_DESCRIPCION_TIQUE(txtCodigo.Text)
            Else
                txtDescripcion.Text = Strings.Left(oTABLA_ITEMS_VENTA.SELECT_DESCRIPCION(txtCodigo.Text, Nothing), 20)
            End If
        End If
        ' New lines call the code's LostFocus handler directly to load description, unit and
        ' price; edited lines keep the caller's values and only get their totals recomputed.
        If PARAMETRO_NUEVO = True Then
            txtCodigo_LostFocus(sender, e)
            Me.ActiveControl = txtCodigo
        Else
            TOTALIZA()
            Me.ActiveControl = txtDescripcion
        End If
    End Sub
    ''' <summary>
    ''' Selección código
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub txtCodigo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCodigo.GotFocus
        txtCodigo.SelectAll()
    End Sub
    ''' <summary>
    ''' Buscar precio
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub txtCodigo_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles txtCodigo.KeyDown
        If e.KeyCode = Keys.F3 Then cmdBuscarConcepto_Click(sender, e)
    End Sub
    ''' <summary>
    ''' Teclas válidas
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub txtCodigo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodigo.KeyPress
        KeyPressed(e, KeyPressedENUM.TODO_MAYUSCULA)
    End Sub
    ''' <summary>
    ''' Validar código
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub txtCodigo_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCodigo.LostFocus
        ' Fields are cleared first, so an unknown code leaves a blank description and zero price;
        ' on that exit TOTALIZA is not called and the total box keeps its previous text.
        txtDescripcion.Text = ""
        txtTipo_unidad_medida.Text = ""
        txtUnidad_medida.Text = ""
        txtPrecio.Text = Format(0, mVariablesGlobales.FORMATO_PRECIO())
        If oTABLA_ITEMS_VENTA.EXISTE(txtCodigo.Text) = False Then Exit Sub
        Using MyConnSQLServer As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            MyConnSQLServer.Open()
            ' The lookup is keyed by both the company's REGISTRO_CUIT and the code; only the first
            ' row read is used.
            Using myCommandSELECT As New SqlClient.SqlCommand("SELECT * FROM TABLA_ITEMS_VENTA " & _
             "WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND CODIGO = @CODIGO", MyConnSQLServer)
                myCommandSELECT.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                myCommandSELECT.Parameters.AddWithValue("@CODIGO", txtCodigo.Text)
                Dim MyReader As SqlClient.SqlDataReader = myCommandSELECT.ExecuteReader
                If MyReader.Read Then
                    ' The code box is rewritten with the value as stored in the table.
                    txtCodigo.Text = MyReader.Item("codigo").ToString
                    ' Same description rule as in Load: full description, except on ticket copies
                    ' with the short-description setting, where the ticket description or else the
                    ' first 20 characters apply.
                    If PARAMETRO_TIPO_FORMA_EMISION <> TiposFormaEmisionFacturaENUM.TIPO_TIQUE_COPIA Then
                        txtDescripcion.Text = MyReader.Item("DESCRIPCION").ToString
                    Else
                        If oConfiguracionLocalEmpresa.IMPRIMIR_DESCRIPCION_CORTA = False Then
                            txtDescripcion.Text = MyReader.Item("DESCRIPCION").ToString
                        Else
                            If MyReader.Item("DESCRIPCION_TIQUE").ToString <> "" Then
                                txtDescripcion.Text = MyReader.Item("DESCRIPCION_TIQUE").ToString
                            Else
                                txtDescripcion.Text = Strings.Left(MyReader.Item("DESCRIPCION").ToString, 20)
                            End If

                        End If
                    End If

                    txtTipo_unidad_medida.Text = MyReader.Item("TIPO_UNIDAD_MEDIDA").ToString
                    txtUnidad_medida.Text = MyReader.Item("UNIDAD_MEDIDA").ToString

                    ' Price priority: a client-specific price first, then the price list passed
                    ' through Redondeo with DECIMALES_PRECIO, else zero; the status label tells
                    ' the user which source was used.
                    If PARAMETRO_NUMERO_CLIENTE <> 0 Then
                        If oTABLA_CLIENTES_ITEMS_PRECIOS.EXISTE(PARAMETRO_NUMERO_CLIENTE, txtCodigo.Text) Then
                            PRECIO = oTABLA_CLIENTES_ITEMS_PRECIOS.SELECT_TABLA_CLIENTES_ITEMS_PRECIOS_PRECIO(PARAMETRO_NUMERO_CLIENTE, txtCodigo.Text)
                            EstadoPrecioToolStripStatusLabel1.Text = "El precio se encontró en los precios del cliente"
                        Else
                            If oTABLA_ITEMS_VENTA_PRECIOS.EXISTE(txtCodigo.Text, PARAMETRO_CODIGO_LISTA_PRECIOS) Then
                                PRECIO = Redondeo(oTABLA_ITEMS_VENTA_PRECIOS.SELECT_PRECIO(txtCodigo.Text, PARAMETRO_CODIGO_LISTA_PRECIOS), mVariablesGlobales.DECIMALES_PRECIO)
                                EstadoPrecioToolStripStatusLabel1.Text = "El precio se encontró en la lista de precios"
                            Else
                                PRECIO = 0
                                EstadoPrecioToolStripStatusLabel1.Text = "El precio no fue encontrado"
                            End If
                        End If
                    Else
                        If oTABLA_ITEMS_VENTA_PRECIOS.EXISTE(txtCodigo.Text, PARAMETRO_CODIGO_LISTA_PRECIOS) Then
                            PRECIO = Redondeo(oTABLA_ITEMS_VENTA_PRECIOS.SELECT_PRECIO(txtCodigo.Text, PARAMETRO_CODIGO_LISTA_PRECIOS), mVariablesGlobales.DECIMALES_PRECIO)
                            EstadoPrecioToolStripStatusLabel1.Text = "El precio se encontró en la lista de precios"
                        Else
                            PRECIO = 0
                            EstadoPrecioToolStripStatusLabel1.Text = "El precio no fue encontrado"
                        End If
                    End If

                    ' The price box and totals are refreshed only when the item row was found.
                    txtPrecio.Text = Format(PRECIO, mVariablesGlobales.FORMATO_PRECIO())
                    TOTALIZA()
                Else
                    ' Row not returned even though EXISTE succeeded: fields stay cleared and
                    ' totals untouched.
                    Exit Sub
                End If
            End Using
        End Using
    End Sub
    ''' <summary>
    ''' Seleccionar texto
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub txtCantidad_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCantidad.GotFocus
        txtCantidad.SelectAll()
    End Sub
    ''' <summary>
    ''' Teclas válidas
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub txtCantidad_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCantidad.KeyPress
        KeyPressed(e, KeyPressedENUM.SOLO_NUMEROS)
    End Sub
    ''' <summary>
    ''' Totaliza
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub txtCantidad_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCantidad.LostFocus
        Dim MyNumero As Decimal
        ' Unparsable text is left as typed and totals are not recalculated here; Accept later
        ' rejects it.
        If Decimal.TryParse(txtCantidad.Text, MyNumero) = True Then
            txtCantidad.Text = Format(MyNumero, mVariablesGlobales.FORMATO_CANTIDAD())
            TOTALIZA()
        End If
    End Sub
    ''' <summary>
    ''' Seleccionar texto
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub txtPrecio_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPrecio.GotFocus
        txtPrecio.SelectAll()
    End Sub
    ''' <summary>
    ''' Teclas válidas
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub txtPrecio_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPrecio.KeyPress
        KeyPressed(e, KeyPressedENUM.SOLO_NUMEROS)
    End Sub
    ''' <summary>
    ''' Totaliza
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub txtPrecio_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPrecio.LostFocus
        Dim MyNumero As Decimal
        ' Same rule as quantity, formatted with the configured price format.
        If Decimal.TryParse(txtPrecio.Text, MyNumero) = True Then
            txtPrecio.Text = Format(MyNumero, mVariablesGlobales.FORMATO_PRECIO())
            TOTALIZA()
        End If
    End Sub
    ''' <summary>
    ''' Seleccionar texto
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub txtPorcentaje_bonificacion_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPorcentaje_bonificacion.GotFocus
        txtPorcentaje_bonificacion.SelectAll()
    End Sub
    ''' <summary>
    ''' Teclas válidas
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub txtPorcentaje_bonificacion_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPorcentaje_bonificacion.KeyPress
        KeyPressed(e, KeyPressedENUM.SOLO_NUMEROS)
    End Sub
    ''' <summary>
    ''' Validar bonificación
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub txtPorcentaje_bonificacion_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPorcentaje_bonificacion.LostFocus
        Dim MyNumero As Decimal
        ' No range check here: 100 gives a total of zero, which Accept then rejects.
        If Decimal.TryParse(txtPorcentaje_bonificacion.Text, MyNumero) = True Then
            txtPorcentaje_bonificacion.Text = Format(MyNumero, "0.00")
            TOTALIZA()
        End If
    End Sub
    ''' <summary>
    ''' Boton buscar item
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub cmdBuscarConcepto_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdBuscar_item_venta.Click
        ' The search is filtered by the current price list; an empty return means nothing was
        ' chosen and the code box is left unchanged.
        Dim strReturnValue As String = oBuscar_items_venta_con_precio.Facil(PARAMETRO_CODIGO_LISTA_PRECIOS)
        txtCodigo.Focus()
        If strReturnValue <> "" Then
            txtCodigo.Text = strReturnValue
            ' Called explicitly so the chosen code's description and price load without waiting
            ' for focus to leave the box.
            txtCodigo_LostFocus(sender, e)
        End If
    End Sub
    ''' <summary>
    ''' Aceptar renglón
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub cmdAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAceptar.Click
        ' Checks run in order: code, price, quantity, percentage; each failure focuses the
        ' offending box and leaves the form open with CANCELADO unchanged.
        If oTABLA_ITEMS_VENTA.EXISTE(txtCodigo.Text) = False Then
            MessageBox.Show("Concepto inexistente.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtCodigo.Focus()
            Exit Sub
        End If
        ' MyImporte is only a TryParse target; the parsed values are taken again by TOTALIZA.
        Dim MyImporte As Decimal
        If Decimal.TryParse(txtPrecio.Text, MyImporte) = False Then
            MessageBox.Show("Precio inválido.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtPrecio.Focus()
            Exit Sub
        End If
        If Decimal.TryParse(txtCantidad.Text, MyImporte) = False Then
            MessageBox.Show("Cantidad inválida.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtCantidad.Focus()
            Exit Sub
        End If
        If Decimal.TryParse(txtPorcentaje_bonificacion.Text, MyImporte) = False Then
            MessageBox.Show("Porcentaje de bonificación inválido.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtPorcentaje_bonificacion.Focus()
            Exit Sub
        End If
        ' Safe to Parse here because the quantity passed TryParse above.
        If Decimal.Parse(txtCantidad.Text) < CANTIDAD_REMITIDO Then
            oMessageBox.MostrarError("La cantidad no puede ser inferior a la cantidad remitida " & CANTIDAD_REMITIDO & " (cantidad remitida).", _
                                     "Comando aceptar en dialogo editar ítem en factura tipo C.", "podrá reducir hasta la cantidad indicada o bien desde imputacion de remitos.", Nothing)
            txtCantidad.Focus()
            Exit Sub
        End If
        If CANTIDAD_REMITIDO > Decimal.Parse(txtCantidad.Text) Then
            oMessageBox.MostrarError("No admitido porque existen imputaciones por " & CANTIDAD_REMITIDO.ToString & " superior a la cantidad ingresada.", _
                        "Modificar renglón.", "Incremente la cantidad o elimine imputaciones de remitos a esta factura.", Nothing)
            Exit Sub
        End If
        ' Recomputed so the zero-total check below reflects the current texts.
        TOTALIZA()
        ' Integer.MinValue means no sales profile. For an item whose price-list price is zero, the
        ' typed price may not exceed the profile's maximum: with a maximum of 1000, a price of
        ' 1200 is rejected.
        If PARAMETRO_PERFIL_VENTA <> Integer.MinValue Then
            If oTABLA_ITEMS_VENTA_PRECIOS.SELECT_PRECIO(txtCodigo.Text, PARAMETRO_CODIGO_LISTA_PRECIOS) = 0 Then
                If Decimal.Parse(txtPrecio.Text) > oTABLA_PERFILES_VENTA.SELECT_MAXIMO_MONTO_ARTICULOS_VARIOS(PARAMETRO_PERFIL_VENTA) Then
                    oMessageBox.MostrarError("El monto de la operación supera el máximo admintido para artículos varios.", "Nuevo item de venta en facturación.", _
                                     "Debe agregar un código con precio distinto de cero para el artículo que pretende vender." & vbCrLf & _
                                     "Alternativamente solicite al administrador que cambie el perfil de venta incrementando o eliminando la restricción.", Nothing)
                    Exit Sub
                End If
            End If
        End If
        ' Rejects a zero total, which arises from a zero price, a zero quantity or a 100%
        ' discount.
        If CDec(txtImporte_total.Text) = 0 Then
            oMessageBox.MostrarError("El importe total no puede resultar cero.", "Aceptar Item de venta.", "", Nothing)
            Exit Sub
        End If
        ' Items with stock types require choosing one; an empty choice aborts Accept and keeps the
        ' form open.
        If oTABLA_ITEMS_VENTA_TIPOS_ITEM_STOCK.EXISTE(txtCodigo.Text) Then
            oBuscarTiposItemStock.Buscar(txtCodigo.Text)
            If oBuscarTiposItemStock.TIPO = String.Empty Then
                Exit Sub
            Else
                TIPO_ITEM_STOCK = oBuscarTiposItemStock.TIPO
            End If
        Else
            TIPO_ITEM_STOCK = String.Empty
        End If
        ' Hide rather than Close, so the caller can still read the public fields from this
        ' instance.
        CANCELADO = False
        Me.Hide()
    End Sub
    ''' <summary>
    ''' Cancelar renglón
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub cmdCancelar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCancelar.Click
        CANCELADO = True
        Me.Hide()
    End Sub
    ''' <summary>
    ''' Buscar tipo de unidad de medida
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub cmdBuscarTipoUnidadMedida_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBuscarTipoUnidadMedida.Click
        ' Uses the default instance and disposes it afterwards, so the next access creates a fresh
        ' one.
        With My.Forms.frmBuscar_tipo_unidad_medida
            .ShowDialog()
            If .cancelado = False Then
                txtTipo_unidad_medida.Text = .tipo.ToString
                ' Only a confirmed choice replaces the unit type and its description.
                txtUnidad_medida.Text = oTIPOS_UNIDAD_MEDIDA.SELECT_DESCRIPCION(.tipo)
            End If
            .Dispose()
        End With
    End Sub
    ''' <summary>
    ''' Envia el formulario
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub frmMovimientos_ventas_facturas_items_C_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles MyBase.KeyDown
        ' F12 runs the same validation and outcome as the Accept button.
        If e.KeyCode = Keys.F12 Then cmdAceptar_Click(sender, e)
    End Sub
    ''' <summary>
    ''' Coloca el cursor al final del nombre
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub txtDescripcion_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDescripcion.GotFocus
        ' Places the caret at the end without selecting, so typing appends rather than replacing
        ' the description.
        txtDescripcion.SelectionStart = txtDescripcion.Text.Length
    End Sub
    ''' <summary>
    ''' Controla teclas válidas
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub txtDescripcion_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtDescripcion.KeyDown
        ' Enter is marked handled so it has no effect in the description box.
        If e.KeyCode = Keys.Enter Then e.Handled = True
    End Sub
    ''' <summary>
    ''' Controla teclas válidas
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub txtDescripcion_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDescripcion.KeyPress
        KeyPressed(e, KeyPressedENUM.NOMBRE)
    End Sub
    ''' <summary>
    ''' Totaliza importes
    ''' </summary>
    Private Sub TOTALIZA()
        ' Blanked first, so if any of the three texts fails to parse the total box stays empty;
        ' the discount amount box is not blanked on that path.
        txtImporte_total.Text = ""
        If Decimal.TryParse(txtCantidad.Text, CANTIDAD) = False Then Exit Sub
        If Decimal.TryParse(txtPrecio.Text, PRECIO) = False Then Exit Sub
        If Decimal.TryParse(txtPorcentaje_bonificacion.Text, PORCENTAJE_BONIFICACION) = False Then Exit Sub
        ' Example: price 100, quantity 3, discount 10 gives a total of 100*3*(1-0.10) = 270.00 and
        ' a discount amount of 100*3*10/100 = 30.00, both passed through Redondeo to 2 decimals.
        IMPORTE_TOTAL = Redondeo((PRECIO * CANTIDAD) * (1 - (PORCENTAJE_BONIFICACION / 100)), 2)
        IMPORTE_BONIFICACION = Redondeo((PRECIO * CANTIDAD * PORCENTAJE_BONIFICACION) / 100, 2)
        txtImporte_total.Text = Format(IMPORTE_TOTAL, "#,###,##0.00")
        txtImporte_bonificacion.Text = Format(IMPORTE_BONIFICACION, "#,###,##0.00")
    End Sub

    Private Sub txtDescripcion_TextChanged(sender As Object, e As EventArgs) Handles txtDescripcion.TextChanged
        ' Shows a live counter such as "12 de 50" against the box's MaxLength.
        txtLongitud_descripcion.Text = txtDescripcion.Text.Length & " de " & txtDescripcion.MaxLength
    End Sub
End Class

' Dialog that edits one line item of a sales invoice. Callers set the public PARAMETRO_ fields
' before showing it. Leaving the code box looks the item up in TABLA_ITEMS_VENTA, fills in the
' description, unit, VAT rate and internal taxes, and prices the item from the client's own price
' list or from the general price list. Each quantity, price or discount box reformats itself when
' it loses focus and calls TOTALIZA, which computes price times quantity minus a discount given
' either as a percentage or as a fixed amount. cmdAceptar_Click runs its checks in order and stops
' at the first one that fails; on success it hides the form with CANCELADO False, leaving the
' edited values in the controls.
Imports Fenix_Datos_GT.mTiposGeneral
Imports Fenix_Datos_GT.mVariablesGlobales
Imports System.Data.SqlClient
Imports ZenlaNix.oConfiguracionLocalEmpresa
Imports Fenix_Datos_GT
Imports Fenix_Mensajes_Pantalla

Public Class frmMovimientos_ventas_facturas_items_base
    '
    '   Parámetros de entrada
    '
    Public CANCELADO As Boolean = True
    ''' <summary>
    ''' Output set on accept: the stock type chosen for the item, or String.Empty when the item has
    ''' no stock types.
    ''' </summary>
    Public TIPO_ITEM_STOCK As String
    ''' <summary>
    ''' True opens the dialog for a new line; False means the caller has already filled the boxes
    ''' and the form only recomputes the totals.
    ''' </summary>
    Public PARAMETRO_NUEVO As Boolean = True
    ''' <summary>
    ''' Quantity already covered by delivery notes; accept rejects any quantity below it.
    ''' </summary>
    Public PARAMETRO_CANTIDAD_REMITIDO As Decimal = 0
    ''' <summary>
    ''' Zero means no client, in which case PrecioNetoItemVenta skips every lookup and returns 0.
    ''' </summary>
    Public PARAMETRO_NUMERO_CLIENTE As Integer = 0
    ''' <summary>
    ''' Integer.MinValue acts as "not set": price lookup then reports a missing list, and the
    ''' zero-price check in cmdAceptar_Click still queries it.
    ''' </summary>
    Public PARAMETRO_CODIGO_LISTA_PRECIOS As Integer 'Código de lista de precios que usará el cliente determinado como parámetro anterior. 
    ''' <summary>
    ''' Only Preimpresa changes behaviour here: it allows the short description to be used when
    ''' IMPRIMIR_DESCRIPCION_CORTA is set.
    ''' </summary>
    Public PARAMETRO_TIPO_FORMA_EMISION As Fenix_Datos_GT.mTiposGeneral.TiposFormaEmisionFacturaENUM
    ''' <summary>
    ''' Integer.MinValue disables the maximum-price check for items whose list price is zero.
    ''' </summary>
    Public PARAMETRO_REGISTRO_PERFIL_VENTA As Integer
    ''' <summary>
    ''' Selects which VAT-type helper runs: Inscripto uses the benefit field below, every other
    ''' condition ignores it.
    ''' </summary>
    Public PARAMETRO_TIPO_CONDICION_IVA As Fenix_Datos_GT.mTiposGeneral.TiposCondicionIVAClientesENUM
    ''' <summary>
    ''' Consulted only when the client condition is Inscripto.
    ''' </summary>
    Public PARAMETRO_TIPO_BENEFICIO_DCTO_567_2019 As Fenix_Datos_GT.Module2.TiposBeneficioInscriptosIVADto5672019

    '
    '   Constructor
    '
    Public Sub New()
        ' INICIALIZACION DE COMPONENTES
        Me.InitializeComponent()
        '
        txtCantidad.Text = Format(1, FORMATO_CANTIDAD)
        ' Defaults are quantity 1 and zero for the price, VAT type, discounts and total, so
        ' TOTALIZA can parse every box before an item is loaded.
        txtPrecio_neto.Text = Format(0, FORMATO_PRECIO)
        '
        txtTipo_porcentaje_iva.Text = CByte(0).ToString
        ' Uses a fixed pattern rather than FORMATO_PRECIO; PORCENTAJE_IVA parses this text unless
        ' it holds one of its four keywords.
        txtPorcentaje_iva.Text = Format(0, "###,###,##0.00")
        '
        txtPorcentaje_bonificacion.Text = Format(0, "###,###,##0.00")
        ' With both discount fields at zero, TOTALIZA yields price times quantity.
        txtImporte_bonificacion.Text = Format(0, "###,###,##0.00")
        '
        txtTotal_neto.Text = Format(0, "###,###,##0.00")
        '
        EstadoPrecioToolStripStatusLabel1.Text = ""
    End Sub

    Private Sub frmMovimientosVentasNuevoComprobanteA_items_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' For a new line, running the code lookup clears and refreshes every item field before the
        ' user types anything.
        If PARAMETRO_NUEVO Then
            '
            '   Operación de alta
            '
            Call txtCodigo_LostFocus(sender, e)
            ' Edit mode skips the lookup so the stored description and price are not overwritten,
            ' and focus goes to the description instead.
            Me.ActiveControl = txtCodigo
        Else
            '
            '   Operación de edición
            '
            Call TOTALIZA()
            Me.ActiveControl = txtDescripcion
        End If
        '
    End Sub

    Private Sub frmMovimientos_ventas_facturas_items_A_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' F12 works as a keyboard shortcut for accept and runs exactly the same checks as the
        ' button.
        If e.KeyCode = Keys.F12 Then
            Call cmdAceptar_Click(sender, e)
        End If

    End Sub

    Private Sub txtCodigo_GotFocus(sender As Object, e As EventArgs) Handles txtCodigo.GotFocus
        ' Selecting the whole text lets a new code replace the old one as it is typed.
        txtCodigo.SelectAll()
    End Sub

    Private Sub txtCodigo_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCodigo.KeyDown
        If e.KeyCode = Keys.F3 Then
            ' F3 opens the same item search as the search button.
            Call cmdBuscar_item_venta_Click(sender, e)
        End If
    End Sub

    Private Sub txtCodigo_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCodigo.KeyPress
        Call KeyPressed(e, KeyPressedENUM.CodigoAlfaNum)
    End Sub

    Private Sub txtCodigo_LostFocus(sender As Object, e As EventArgs) Handles txtCodigo.LostFocus
        ' Fields are cleared first, so an unknown code leaves the description, unit and price
        ' empty or zero instead of showing the previous item's data.
        txtDescripcion.Text = ""
        txtTipo_unidad_medida.Text = ""
        txtUnidad_medida.Text = ""
        txtPrecio_neto.Text = Format(0, FORMATO_PRECIO)
        EstadoPrecioToolStripStatusLabel1.Text = ""
        ' The query only runs for codes that exist; the discount and quantity boxes are left as
        ' they are.
        If oTABLA_ITEMS_VENTA.EXISTE(txtCodigo.Text) Then
            '
            Using SC_Sql As New SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER)
                SC_Sql.Open()
                '
                Using SC_CMD As New SqlClient.SqlCommand("SELECT * FROM TABLA_ITEMS_VENTA" & " WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND CODIGO = @CODIGO", SC_Sql)
                    SC_CMD.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                    SC_CMD.Parameters.AddWithValue("@CODIGO", txtCodigo.Text)
                    '
                    Dim SC_DR As SqlClient.SqlDataReader = SC_CMD.ExecuteReader
                    '
                    If SC_DR.Read Then
                        '
                        '   Código del concepto de la venta
                        ' 
                        txtCodigo.Text = SC_DR.Item("codigo").ToString
                        '
                        '   Descripción del concepto de la venta
                        ' 
                        If PARAMETRO_TIPO_FORMA_EMISION <> TiposFormaEmisionFacturaENUM.Preimpresa Then
                            ' Any emission form other than Preimpresa always takes the full
                            ' description.
                            txtDescripcion.Text = SC_DR.Item("DESCRIPCION").ToString
                        Else
                            If IMPRIMIR_DESCRIPCION_CORTA = False Then
                                txtDescripcion.Text = SC_DR.Item("DESCRIPCION").ToString
                            Else
                                ' With short descriptions enabled, the ticket description is
                                ' preferred; if it is empty, the full description is cut to 20
                                ' characters, so a 35-character text keeps only its first 20.
                                If SC_DR.Item("DESCRIPCION_TIQUE").ToString <> "" Then
                                    txtDescripcion.Text = SC_DR.Item("DESCRIPCION_TIQUE").ToString
                                Else
                                    txtDescripcion.Text = Strings.Left(SC_DR.Item("DESCRIPCION").ToString, 20)
                                End If
                            End If
                        End If
                        '
                        '   Código del tipo de unidad de medida
                        '
                        If SC_DR.Item("TIPO_UNIDAD_MEDIDA") IsNot DBNull.Value Then
                            txtTipo_unidad_medida.Text = SC_DR.Item("TIPO_UNIDAD_MEDIDA").ToString
                        Else
                            txtTipo_unidad_medida.Text = ""
                        End If
                        '
                        '   Descripción de la unidad de medida
                        '
                        txtUnidad_medida.Text = SC_DR.Item("UNIDAD_MEDIDA").ToString
                        '
                        '   Determinación del porcentaje de iva y su descripción
                        '
                        If PARAMETRO_TIPO_CONDICION_IVA <> TiposCondicionIVAClientesENUM.Inscripto Then
                            ' Non-Inscripto clients get a VAT type from the code and condition
                            ' alone; Inscripto clients also pass the benefit type.
                            txtTipo_porcentaje_iva.Text = CByte(DeterminarTipoPorcentajeIVADcto567ExeptoInscriptos(PARAMETRO_TIPO_CONDICION_IVA, txtCodigo.Text)).ToString
                        Else
                            txtTipo_porcentaje_iva.Text = CByte(DeterminarTipoPorcentajeIVADcto567Inscriptos(PARAMETRO_TIPO_CONDICION_IVA, PARAMETRO_TIPO_BENEFICIO_DCTO_567_2019, txtCodigo.Text)).ToString
                        End If
                        ' Rate types show their numeric percentage, and the three zero-rate types
                        ' show a keyword that PORCENTAJE_IVA maps to 0. Any other type leaves
                        ' txtPorcentaje_iva unchanged, for example the "0.00" set in the
                        ' constructor.
                        Select Case CByte(txtTipo_porcentaje_iva.Text)
                            Case TiposPorcentajeIvaENUM.Monotributo
                                txtPorcentaje_iva.Text = "MONOTRIBUTO"
                            Case TiposPorcentajeIvaENUM.Exento
                                txtPorcentaje_iva.Text = "EXENTO"
                            Case TiposPorcentajeIvaENUM.NoGravado
                                txtPorcentaje_iva.Text = "NO GRAVADO"
                            Case TiposPorcentajeIvaENUM.Iva5, TiposPorcentajeIvaENUM.Iva10_5, TiposPorcentajeIvaENUM.Iva21, TiposPorcentajeIvaENUM.Iva27
                                txtPorcentaje_iva.Text = oTIPOS_PORCENTAJE_IVA.SELECT_PORCENTAJE(CByte(txtTipo_porcentaje_iva.Text)).ToString
                        End Select
                        ' The description box is filled for every type, including those the Select
                        ' Case skips.
                        txtDescripcion_tipo_porcentaje_iva.Text = oTIPOS_PORCENTAJE_IVA.SELECT_DESCRIPCION(CByte(txtTipo_porcentaje_iva.Text))
                        '
                        '   Impuesto interno en porcentaje
                        '
                        txtPorcentaje_impuesto_interno.Text = SC_DR.Item("PORCENTAJE_IMPUESTO_INTERNO").ToString
                        '
                        '   Impuesto interno fijo
                        '
                        txtImpuesto_interno_fijo.Text = SC_DR.Item("IMPUESTO_INTERNO_FIJO").ToString
                        '
                        '   Impuesto ICL y GN
                        '
                        txtImpuesto_iclygn.Text = SC_DR.Item("IMPUESTO_ICLYGN").ToString
                        txtImpuesto_th.Text = SC_DR.Item("IMPUESTO_TH").ToString
                        '
                        '   Precio neto de la elección
                        '
                        txtPrecio_neto.Text = Format(PrecioNetoItemVenta(), FORMATO_PRECIO)
                        ' Keeps a copy of the looked-up price, because the user may overwrite
                        ' txtPrecio_neto afterwards.
                        txtPrecio_tabla_items.Text = txtPrecio_neto.Text
                        '
                        '   Totalización
                        '
                        Call TOTALIZA()
                    End If
                End Using
            End Using
        End If
    End Sub

    Private Sub txtCantidad_GotFocus(sender As Object, e As EventArgs) Handles txtCantidad.GotFocus
        txtCantidad.SelectAll()
    End Sub

    Private Sub txtCantidad_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCantidad.KeyPress
        ' Input filtering is delegated to the shared KeyPressed helper.
        Call KeyPressed(e, KeyPressedENUM.Entero)
    End Sub

    Private Sub txtCantidad_LostFocus(sender As Object, e As EventArgs) Handles txtCantidad.LostFocus
        ' Reformatting and totalling only happen once a valid item code is loaded; otherwise the
        ' typed text stays as entered.
        Dim cantidad As Decimal
        If oTABLA_ITEMS_VENTA.EXISTE(txtCodigo.Text) Then
            If Decimal.TryParse(txtCantidad.Text, cantidad) Then
                txtCantidad.Text = Format(cantidad, FORMATO_CANTIDAD)
                Call TOTALIZA()
            End If
        End If
    End Sub

    Private Sub txtPrecio_GotFocus(sender As Object, e As EventArgs) Handles txtPrecio_neto.GotFocus
        txtPrecio_neto.SelectAll()
    End Sub

    Private Sub txtPrecio_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtPrecio_neto.KeyPress
        Call KeyPressed(e, KeyPressedENUM.Entero)
    End Sub

    Private Sub txtPrecio_LostFocus(sender As Object, e As EventArgs) Handles txtPrecio_neto.LostFocus
        Dim precio As Decimal
        ' Text that does not parse is left as typed, and the total keeps its previous value until
        ' the entry is corrected.
        If Decimal.TryParse(txtPrecio_neto.Text, precio) Then
            txtPrecio_neto.Text = Format(precio, FORMATO_PRECIO)
            Call TOTALIZA()
        End If
    End Sub

    Private Sub txtPorcentaje_bonificacion_GotFocus(sender As Object, e As EventArgs) Handles txtPorcentaje_bonificacion.GotFocus
        '
        txtPorcentaje_bonificacion.SelectAll()
        '
    End Sub

    Private Sub txtPorcentaje_bonificacion_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtPorcentaje_bonificacion.KeyPress
        '
        Call KeyPressed(e, KeyPressedENUM.Entero)
        '
    End Sub

    Private Sub txtPorcentaje_bonificacion_LostFocus(sender As Object, e As EventArgs) Handles txtPorcentaje_bonificacion.LostFocus
        Dim porcentaje As Decimal
        '
        If Decimal.TryParse(txtPorcentaje_bonificacion.Text, porcentaje) Then
            ' The percentage is reformatted to two decimals; a non-zero value makes TOTALIZA
            ' derive the discount amount from it.
            txtPorcentaje_bonificacion.Text = Format(porcentaje, "0.00")
            Call TOTALIZA()
        End If
        '
    End Sub

    Private Sub txtPorcentaje_bonificacion_TextChanged(sender As Object, e As EventArgs) Handles txtPorcentaje_bonificacion.TextChanged
        '
        If Me.ActiveControl Is txtPorcentaje_bonificacion Then
            txtImporte_bonificacion.Text = Format(0, "###,###,##0.00")
        End If
        '
    End Sub

    Private Sub txtImporte_bonificacion_TextChanged(sender As Object, e As EventArgs) Handles txtImporte_bonificacion.TextChanged
        '
        If Me.ActiveControl Is txtImporte_bonificacion Then
            txtPorcentaje_bonificacion.Text = Format(0, "###,###,##0.00")
        End If
        '
    End Sub

    Private Sub txtImporte_bonificacion_LostFocus(sender As Object, e As EventArgs) Handles txtImporte_bonificacion.LostFocus
        Dim importe_bonificacion As Decimal
        '
        If Decimal.TryParse(txtImporte_bonificacion.Text, importe_bonificacion) Then
            ' Formatted to two decimals, so it parses back unchanged in TOTALIZA and in the
            ' discount functions.
            txtImporte_bonificacion.Text = Format(importe_bonificacion, "0.00")
            Call TOTALIZA()
        End If
        '
    End Sub

    Private Sub cmdBuscar_item_venta_Click(sender As Object, e As EventArgs) Handles cmdBuscar_item_venta.Click
        ' An empty result means the search was closed without choosing an item.
        Dim resultado As String = oBuscar_items_venta_con_precio.Facil(PARAMETRO_CODIGO_LISTA_PRECIOS)
        If resultado <> "" Then
            txtCodigo.Text = resultado
            ' Setting Text in code does not raise LostFocus, so the lookup is called directly.
            Call txtCodigo_LostFocus(sender, e)
            txtCodigo.Focus()
            ' Focusing the code box and sending TAB moves the cursor to the next field; leaving
            ' the box this way raises txtCodigo_LostFocus once more.
            SendKeys.Send("{TAB}")
        End If
    End Sub


    Private Sub cmdAceptar_Click(sender As Object, e As EventArgs) Handles cmdAceptar.Click
        ' Reused only as a parse target for the quantity, price and percentage checks; the later
        ' checks parse the boxes again.
        Dim cantidad As Decimal
        '
        '   Control de existencia del código de la venta
        '
        If Not oTABLA_ITEMS_VENTA.EXISTE(txtCodigo.Text) Then
            MessageBox.Show("Concepto inexistente.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtCodigo.Focus()
            Exit Sub
        End If
        '
        '   Control de las cantidades
        '
        If Not Decimal.TryParse(txtCantidad.Text, cantidad) Then
            oMessageBox.MostrarError("Cantidad inválida", "MOVIMIENTOS > VENTAS > FACTURAS > Items", "", Nothing)
            txtCantidad.Focus()
            Exit Sub
        End If
        '
        '   Control de los precios
        '
        If Not Decimal.TryParse(txtPrecio_neto.Text, cantidad) Then
            MessageBox.Show("Precio inválido.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtPrecio_neto.Focus()
            Exit Sub
        End If
        '
        '   Control de los porcentaje de bonificación
        '
        If Not Decimal.TryParse(txtPorcentaje_bonificacion.Text, cantidad) Then
            MessageBox.Show("Porcentaje de bonificación inválido.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtPorcentaje_bonificacion.Focus()
            Exit Sub
        End If
        '
        '   Control de las cantidades remitidas
        '
        If Decimal.Parse(txtCantidad.Text) < PARAMETRO_CANTIDAD_REMITIDO Then
            oMessageBox.MostrarError("La cantidad no puede ser inferior a " & PARAMETRO_CANTIDAD_REMITIDO & " (cantidad remitida).", "Comando aceptar en dialogo editar ítem en factura tipo A.", "podrá reducir hasta la cantidad indicada o bien desde imputacion de remitos.", Nothing)
            txtCantidad.Focus()
            Exit Sub
        End If
        '
        '   Control de precio cero del artículo varios
        '
        If PARAMETRO_REGISTRO_PERFIL_VENTA <> Integer.MinValue Then
            If oTABLA_ITEMS_VENTA_PRECIOS.SELECT_PRECIO(txtCodigo.Text, PARAMETRO_CODIGO_LISTA_PRECIOS) = 0 Then
                If Decimal.Parse(txtPrecio_neto.Text) > oTABLA_PERFILES_VENTA.SELECT_MAXIMO_MONTO_ARTICULOS_VARIOS(PARAMETRO_REGISTRO_PERFIL_VENTA) Then
                    oMessageBox.MostrarError("El precio supera el máximo admintido para artículos varios.", "Nuevo item de venta en facturación.", "Debe agregar un código con precio distinto de cero para el artículo que pretende vender.", Nothing)
                    Exit Sub
                End If
            End If
        End If
        '
        '   Control de disminución de cantidad con remitos incluidos
        '
        If PARAMETRO_CANTIDAD_REMITIDO > Decimal.Parse(txtCantidad.Text) Then
            oMessageBox.MostrarError("No admitido porque existen imputaciones por " & PARAMETRO_CANTIDAD_REMITIDO.ToString() & " superior a la cantidad ingresada.", "Modificar renglón.", "Incremente la cantidad o elimine imputaciones de remitos a esta factura.", Nothing)
            Exit Sub
        End If
        '
        '   Control del Tipo de Porcentaje de Iva cero
        '
        If oTABLA_CUITS.SELECT_CONDICION_IVA(REGISTRO_CUIT) = TiposCondicionIvaEmpresasENUM.Inscripto Then
            Dim tipo_porcentaje_iva As Byte = Byte.Parse(txtTipo_porcentaje_iva.Text)
            If tipo_porcentaje_iva = TiposPorcentajeIvaENUM.Indeterminado Or tipo_porcentaje_iva = TiposPorcentajeIvaENUM.NoExiste Then
                oMessageBox.MostrarError("El tipo de alícuota IVA no es correcto.", "MOVIMIENTOS > VENTAS > FACTURAS > ITEMS > Grabar", "", Nothing)
                Exit Sub
            End If

        End If
        '
        '   Totalización
        '
        Call TOTALIZA()
        '
        If CDec(txtTotal_neto.Text) = 0 Then
            oMessageBox.MostrarError("El importe total no puede resultar cero.", "Aceptar Item de venta.", "", Nothing)
            Exit Sub
        End If
        '
        '   Determinación del tipo de stock 
        '
        If oTABLA_ITEMS_VENTA_TIPOS_ITEM_STOCK.EXISTE(txtCodigo.Text) Then
            '
            Call oBuscarTiposItemStock.Buscar(txtCodigo.Text)
            '
            If oBuscarTiposItemStock.TIPO <> String.Empty Then
                TIPO_ITEM_STOCK = oBuscarTiposItemStock.TIPO
            Else
                Exit Sub
            End If
        Else
            TIPO_ITEM_STOCK = String.Empty
        End If
        '
        '   Habilitación de salida
        '
        CANCELADO = False
        '
        Me.Hide()
        '
    End Sub

    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        '
        CANCELADO = True
        '
        Me.Hide()
        '
    End Sub

    Private Sub cmdBuscar_unidad_medida_Click(sender As Object, e As EventArgs) Handles cmdBuscar_unidad_medida.Click
        ' Uses the shared My.Forms instance and disposes it afterwards, so the next call gets a
        ' fresh search form.
        With My.Forms.frmBuscar_tipo_unidad_medida
            '
            .ShowDialog()
            '
            If Not .cancelado Then
                '
                txtTipo_unidad_medida.Text = .tipo.ToString
                '
                txtUnidad_medida.Text = oTIPOS_UNIDAD_MEDIDA.SELECT_DESCRIPCION(.tipo)
                '
            End If
            '
            .Dispose()
            '
        End With

    End Sub

    Private Sub txtDescripcion_GotFocus(sender As Object, e As EventArgs) Handles txtDescripcion.GotFocus
        ' Places the cursor at the end instead of selecting the text, so an existing description
        ' is extended rather than replaced.
        txtDescripcion.SelectionStart = txtDescripcion.Text.Length
    End Sub

    Private Sub txtDescripcion_KeyDown(sender As Object, e As KeyEventArgs) Handles txtDescripcion.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Marking Enter as handled stops the key from being processed by the description box.
            e.Handled = True
        End If

    End Sub

    Private Sub txtDescripcion_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtDescripcion.KeyPress
        Call KeyPressed(e, KeyPressedENUM.Libre)
    End Sub

    Private Sub txtDescripcion_TextChanged(sender As Object, e As EventArgs) Handles txtDescripcion.TextChanged
        ' Shows a "used of max" counter; for example, 12 characters with MaxLength 40 reads "12 de
        ' 40".
        txtLongitud_descripcion.Text = txtDescripcion.Text.Length & " de " & txtDescripcion.MaxLength
    End Sub

    Private Sub txtImporte_bonificacion_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtImporte_bonificacion.KeyPress
        '
        Call KeyPressed(e, KeyPressedENUM.Entero)
        '
    End Sub

    ''' <summary>
    ''' Priority is the client's own price for this code, then the general list price, otherwise 0.
    ''' Each branch except the no-client case writes a status message saying which source was used.
    ''' </summary>
    Private Function PrecioNetoItemVenta() As Decimal
        Dim precio As Decimal
        '
        If PARAMETRO_NUMERO_CLIENTE <> 0 Then
            If oTABLA_CLIENTES_ITEMS_PRECIOS.EXISTE(PARAMETRO_NUMERO_CLIENTE, txtCodigo.Text) Then
                precio = oTABLA_CLIENTES_ITEMS_PRECIOS.SELECT_TABLA_CLIENTES_ITEMS_PRECIOS_PRECIO(PARAMETRO_NUMERO_CLIENTE, txtCodigo.Text)
                EstadoPrecioToolStripStatusLabel1.Text = "El precio se encontró en la lista de precios por cliente"
            Else
                ' Integer.MinValue here means no price list was given for the client.
                If PARAMETRO_CODIGO_LISTA_PRECIOS <> Integer.MinValue Then
                    If oTABLA_ITEMS_VENTA_PRECIOS.EXISTE(txtCodigo.Text, PARAMETRO_CODIGO_LISTA_PRECIOS) Then
                        precio = oTABLA_ITEMS_VENTA_PRECIOS.SELECT_PRECIO(txtCodigo.Text, PARAMETRO_CODIGO_LISTA_PRECIOS)
                        EstadoPrecioToolStripStatusLabel1.Text = "El precio se encontró en la lista de precios"
                    Else
                        precio = 0
                        EstadoPrecioToolStripStatusLabel1.Text = "El precio no fue encontrado"
                    End If
                Else
                    precio = 0
                    EstadoPrecioToolStripStatusLabel1.Text = "No estableció el código de lista de precios"
                End If
            End If
        End If
        '
        Return precio
        '
    End Function
    '
    ' Calculo del importe de bonificación final
    '
    Public Function IMPORTE_BONIFICACION_FINAL() As Decimal
        Dim importe_facturar_bonificado As Decimal
        Dim importe_a_convertir_a_neto As Decimal
        '
        If Not Decimal.TryParse(txtImporte_bonificacion.Text, importe_a_convertir_a_neto) Then
            ' Decimal.MinValue signals an unparseable amount instead of throwing.
            Return Decimal.MinValue
        Else
            ' Grosses up the net discount by the VAT and internal-tax rates: an amount of 100 with
            ' 21% VAT and 0% internal tax gives 100 × 1.21 = 121. The internal-tax box must hold a
            ' number.
            importe_facturar_bonificado = importe_a_convertir_a_neto * (1 + (PORCENTAJE_IVA() / 100) + (Decimal.Parse(txtPorcentaje_impuesto_interno.Text) / 100))
        End If
        '
        Return importe_facturar_bonificado
        '
    End Function
    '
    '   Cálculo del importe de bonificación neto
    '
    Public Function IMPORTE_BONIFICACION_NETO() As Decimal
        Dim importe_facturar_bonificado As Decimal
        Dim importe_a_convertir_a_neto As Decimal
        '
        If Not Decimal.TryParse(txtImporte_bonificacion.Text, importe_a_convertir_a_neto) Then
            ' Same sentinel as IMPORTE_BONIFICACION_FINAL; otherwise the typed amount is returned
            ' without any tax applied.
            Return Decimal.MinValue
        Else
            importe_facturar_bonificado = importe_a_convertir_a_neto
        End If
        '
        Return importe_facturar_bonificado
        '
    End Function

    ''' <summary>
    ''' Returns 0 only for these four texts. Any other text in the VAT field is parsed and must be
    ''' numeric.
    ''' </summary>
    Public Function PORCENTAJE_IVA() As Decimal
        '
        Select Case txtPorcentaje_iva.Text
            ' These keywords are what the item lookup writes for zero-rate types.
            Case "INDETERMINADO", "EXENTO", "NO GRAVADO", "MONOTRIBUTO"
                Return 0
            Case Else
                Return Decimal.Parse(txtPorcentaje_iva.Text)
        End Select
        '
    End Function

    Private Sub TOTALIZA()
        Dim precio As Decimal
        Dim cantidad As Decimal
        Dim porcentaje_bonificacion As Decimal
        Dim importe_bonificacion As Decimal
        '
        If Not Decimal.TryParse(txtPrecio_neto.Text, precio) Then
            Exit Sub
        End If
        '
        If Not Decimal.TryParse(txtCantidad.Text, cantidad) Then
            Exit Sub
        End If
        '
        If Not Decimal.TryParse(txtPorcentaje_bonificacion.Text, porcentaje_bonificacion) Then
            Exit Sub
        End If
        '
        If Not Decimal.TryParse(txtImporte_bonificacion.Text, importe_bonificacion) Then
            Exit Sub
        End If
        '
        If porcentaje_bonificacion <> 0 Then
            importe_bonificacion = Redondeo(precio * cantidad * porcentaje_bonificacion / 100, 2)
            txtImporte_bonificacion.Text = Format(importe_bonificacion, "###,###,##0.00")
        Else
            ' With a zero percentage the typed amount is used instead; it was already parsed
            ' above, so this parse succeeds.
            importe_bonificacion = Decimal.Parse(txtImporte_bonificacion.Text)
        End If
        '
        txtTotal_neto.Text = Format(precio * cantidad - importe_bonificacion, "###,###,##0.00")
        '
    End Sub
End Class

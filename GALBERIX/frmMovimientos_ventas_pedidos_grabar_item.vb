' A dialog for entering or editing one sales document line: the item code, description, unit,
' quantity, net and final unit price, VAT rate, internal taxes and a discount given as a
' percentage or an amount. The caller sets the PARAMETRO_ fields and may preset the code and
' description before showing it. Loading a code reads the item row with a SqlDataReader and picks
' its price from the client or price-list tables through PrecioNetoItemVenta. Each LostFocus
' handler reformats its box and calls TOTALIZA to redraw the totals. Accept validates, sets
' CANCELADO and TIPO_ITEM_STOCK and hides the form instead of closing it, so the caller can still
' read the boxes and the public functions.
Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.mTiposGeneral
Imports Fenix_Datos_GT.Module2
Imports Fenix_Datos_GT.CatalogoTiposGeneral
Imports ZenlaNix
Imports ZenlaNix.CatalogoConfiguracionLocal
Imports Fenix_Mensajes_Pantalla

Imports System.Drawing.Printing
Imports System.Data.SqlClient
Public Class frmMovimientos_ventas_pedidos_grabar_item
    ''' <summary>
    ''' Starts True, and only a successful cmdAceptar_Click sets it False, so any other way of
    ''' leaving the dialog reads as cancelled.
    ''' </summary>
    Public CANCELADO As Boolean = True

    ''' <summary>
    ''' Filled only by Accept: it holds the stock type picked through oBuscarTiposItemStock when the
    ''' code has stock types, and String.Empty otherwise.
    ''' </summary>
    Public TIPO_ITEM_STOCK As String

    'PARAMETROS DE LLAMADA
    Public PARAMETRO_NUMERO_CLIENTE As Integer = 0
    ''' <summary>
    ''' Integer.MinValue means no list was set. The value is also passed to the item search and to
    ''' the zero-price check in Accept.
    ''' </summary>
    Public PARAMETRO_CODIGO_LISTA_PRECIOS As Integer

    ''' <summary>
    ''' Only LibrePreimpresoTicketTicketFacturaA changes the description that is loaded; every other
    ''' value takes the full DESCRIPCION.
    ''' </summary>
    Public PARAMETRO_TIPO_FORMA_EMISION As TiposFormaEmisionFacturaENUM
    ''' <summary>
    ''' Integer.MinValue turns off the maximum-amount check that Accept runs for items whose list
    ''' price is zero.
    ''' </summary>
    Public PARAMETRO_REGISTRO_PERFIL_VENTA As Integer

    ''' <summary>
    ''' Inscripto sends the VAT type lookup to the Inscriptos helper, which also takes the benefit
    ''' below; every other condition uses the Exepto helper.
    ''' </summary>
    Public PARAMETRO_TIPO_CONDICION_IVA As TiposCondicionIVAClientesENUM
    Public PARAMETRO_TIPO_BENEFICIO_DCTO_567_2019 As TiposBeneficioInscriptosIVADto5672019


    ''' <summary>
    ''' Accept rejects any quantity below this value.
    ''' </summary>
    Public PARAMETRO_CANTIDAD_IMPUTADO As Decimal
    Public PARAMETRO_CANTIDAD_ANULADO As Decimal

    ''' <summary>
    ''' The code whose data the line shows now.
    ''' </summary>
    Private mCodigoCargado As String


    ''' <summary>
    ''' Sets the neutral starting values: quantity 1 and zero price, rate, discount and totals. This
    ''' runs before the caller fills any box, so Load sees the caller's values on top of these
    ''' defaults.
    ''' </summary>
    Public Sub New()
        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().

        'VALORES POR DEFECTO
        txtCantidad.Text = Format(1, FORMATO_CANTIDAD)
        txtPrecio_neto.Text = Format(0, FORMATO_PRECIO)
        txtTipo_porcentaje_iva.Text = 0
        txtPorcentaje_iva_descripcion.Text = ""
        txtPorcentaje_iva_valor.Text = Format(0, "###,###,##0.00")
        txtPorcentaje_bonificacion.Text = Format(0, "###,###,##0.00")
        txtImporte_bonificacion_neto.Text = Format(0, "###,###,##0.00")
        txtTotal_neto.Text = Format(0, "###,###,##0.00")
        txtTotal_final.Text = Format(0, "###,###,##0.00")
        EstadoPrecioToolStripStatusLabel1.Text = ""
    End Sub

    Private Sub frmMovimientosVentasNuevoComprobanteA_items_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' A preset code with an empty description is loaded in full. A preset code with a
        ' description is only recorded as loaded, so the next LostFocus on the same code keeps the
        ' description, unit and price the caller supplied.
        If txtCodigo.Text <> "" Then

            If txtDescripcion.Text = "" Then
                'MODIFICACION
                txtCodigo_LostFocus(sender, e)
            Else
                mCodigoCargado = txtCodigo.Text
            End If
            txtDescripcion.Focus()
        End If
    End Sub
    Private Sub frmMovimientos_ventas_facturas_items_A_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' F12 runs the same validation path as the Accept button.
        If e.KeyCode = Keys.F12 Then
            cmdAceptar_Click(sender, e)
        End If
    End Sub
    Private Sub txtCodigo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCodigo.GotFocus
        txtCodigo.SelectAll()
    End Sub
    Private Sub txtCodigo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCodigo.KeyDown
        ' F3 opens the item search, which has the same effect as clicking the search button.
        If e.KeyCode = Keys.F3 Then
            cmdBuscar_item_venta_Click(sender, e)
        End If
    End Sub
    Private Sub txtCodigo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodigo.KeyPress
        'SOLO ENTEROS
        KeyPressed(e, KeyPressedENUM.SoloEnteros)
    End Sub
    ''' <summary>
    ''' This runs every time the code box loses focus. A code other than the one loaded reloads
    ''' the item; the same code keeps the line's description, unit and net price. Those three
    ''' fields are blanked first, so an unknown code leaves them empty.
    ''' </summary>
    Private Sub txtCodigo_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCodigo.LostFocus
        ' When the code has not changed, nothing is reloaded, which keeps edits the user made to
        ' the description, unit and price.
        If txtCodigo.Text = mCodigoCargado Then
            Exit Sub
        End If
        ' Recorded before the lookup, so an unknown code is also treated as loaded and is not
        ' searched again until it changes.
        mCodigoCargado = txtCodigo.Text

        txtDescripcion.Text = ""
        txtTipo_unidad_medida.Text = ""
        txtUnidad_medida.Text = ""
        txtPrecio_neto.Text = Format(0, FORMATO_PRECIO)
        EstadoPrecioToolStripStatusLabel1.Text = ""

        ' Only a code that the items table knows reaches the database; otherwise the blanked
        ' fields stay as they are.
        If oTABLA_ITEMS_VENTA.EXISTE(txtCodigo.Text) Then

            ''BUSCO DATOS VIA DR''

            Using dbConection As New System.Data.SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER())
                dbConection.Open()

                ' The code goes in as a parameter and the query is limited to the current
                ' REGISTRO_CUIT. Only the first row read is used.
                Using command As New SqlClient.SqlCommand("SELECT * FROM TABLA_ITEMS_VENTA WHERE REGISTRO_CUIT = " & REGISTRO_CUIT & " AND CODIGO = @CODIGO", dbConection)
                    command.Parameters.AddWithValue("@CODIGO", txtCodigo.Text)
                    Dim DR_ As SqlClient.SqlDataReader
                    DR_ = command.ExecuteReader

                    If DR_.Read Then

                        'CODIGO
                        txtCodigo.Text = DR_("codigo").ToString
                        ' The code box is overwritten with the stored code, so the loaded marker
                        ' is set again to that exact text; otherwise the next LostFocus would see
                        ' a difference and reload.
                        mCodigoCargado = txtCodigo.Text

                        'DESCRIPCION
                        If PARAMETRO_TIPO_FORMA_EMISION <> TiposFormaEmisionFacturaENUM.LibrePreimpresoTicketTicketFacturaA Then
                            txtDescripcion.Text = DR_("DESCRIPCION").ToString
                        Else
                            If oConfiguracionLocalEmpresa.IMPRIMIR_DESCRIPCION_CORTA = False Then
                                txtDescripcion.Text = DR_("DESCRIPCION").ToString
                            Else
                                If DR_("DESCRIPCION_TIQUE").ToString <> "" Then
                                    txtDescripcion.Text = DR_("DESCRIPCION_TIQUE").ToString
                                Else
                                    txtDescripcion.Text = Microsoft.VisualBasic.Left(DR_("DESCRIPCION").ToString, 20)
                                End If

                            End If
                        End If


                        'TIPO_UNIDAD_MEDIDA
                        If DR_("TIPO_UNIDAD_MEDIDA") IsNot DBNull.Value Then
                            txtTipo_unidad_medida.Text = DR_("TIPO_UNIDAD_MEDIDA").ToString
                        Else
                            txtTipo_unidad_medida.Text = ""
                        End If

                        'UNIDAD_MEDIDA
                        txtUnidad_medida.Text = DR_("UNIDAD_MEDIDA").ToString


                        'RANGO_IVA
                        If PARAMETRO_TIPO_CONDICION_IVA <> TiposCondicionIVAClientesENUM.Inscripto Then
                            txtTipo_porcentaje_iva.Text = DeterminarTipoPorcentajeIVADcto567ExeptoInscriptos(PARAMETRO_TIPO_CONDICION_IVA, txtCodigo.Text)
                        Else
                            txtTipo_porcentaje_iva.Text = DeterminarTipoPorcentajeIVADcto567Inscriptos(PARAMETRO_TIPO_CONDICION_IVA, PARAMETRO_TIPO_BENEFICIO_DCTO_567_2019, txtCodigo.Text)

                        End If

                        Select Case CType(txtTipo_porcentaje_iva.Text, TiposPorcentajeIvaENUM)
                            Case TiposPorcentajeIvaENUM.IND
                                txtPorcentaje_iva_descripcion.Text = "INDETERMINADO"
                                txtPorcentaje_iva_valor.Text = 0.ToString
                            Case TiposPorcentajeIvaENUM.Exento
                                txtPorcentaje_iva_descripcion.Text = "EXENTO"
                                txtPorcentaje_iva_valor.Text = 0.ToString
                            Case TiposPorcentajeIvaENUM.NoGravado
                                txtPorcentaje_iva_descripcion.Text = "NO GRAVADO"
                                txtPorcentaje_iva_valor.Text = 0.ToString
                            Case TiposPorcentajeIvaENUM.Cero, TiposPorcentajeIvaENUM.DiezCinco, TiposPorcentajeIvaENUM.VeintiUno, TiposPorcentajeIvaENUM.ClasificablePorcentaje
                                txtPorcentaje_iva_descripcion.Text = oTIPOS_PORCENTAJE_IVA.SELECT_PORCENTAJE(CType(txtTipo_porcentaje_iva.Text, TiposPorcentajeIvaENUM)).ToString
                                txtPorcentaje_iva_valor.Text = oTIPOS_PORCENTAJE_IVA.SELECT_PORCENTAJE(CType(txtTipo_porcentaje_iva.Text, TiposPorcentajeIvaENUM)).ToString
                            Case Else

                        End Select


                        'PORCENTAJE_IMPUESTO_INTERNO

                        txtPorcentaje_impuesto_interno.Text = DR_("PORCENTAJE_IMPUESTO_INTERNO").ToString

                        'IMPUESTO_INTERNO_FIJO

                        txtImpuesto_interno_fijo.Text = DR_("IMPUESTO_INTERNO_FIJO").ToString

                        'IMPUESTO_ICLYGN
                        txtImpuesto_iclygn.Text = DR_("IMPUESTO_ICLYGN").ToString
                        'IMPUESTO_TH
                        txtImpuesto_th.Text = DR_("IMPUESTO_TH").ToString

                        'PRECIO_NETO    
                        txtPrecio_neto.Text = Format(PrecioNetoItemVenta(), FORMATO_PRECIO)
                        ' The final unit price is built from the net price, the rate just shown
                        ' and the item's four tax values. It is the same calculation that
                        ' txtPrecio_neto_LostFocus repeats when the user edits the net price.
                        Dim PRECIO_FINAL_LOCAL As Decimal = CALCULA_PRECIO_FINAL(txtPrecio_neto.Text, PORCENTAJE_IVA, oTABLA_ITEMS_VENTA.SELECT_PORCENTAJE_IMPUESTO_INTERNO(txtCodigo.Text), oTABLA_ITEMS_VENTA.SELECT_IMPUESTO_INTERNO_FIJO(txtCodigo.Text), oTABLA_ITEMS_VENTA.SELECT_IMPUESTO_ICLYGN(txtCodigo.Text), oTABLA_ITEMS_VENTA.SELECT_IMPUESTO_TH(txtCodigo.Text))
                        txtPrecio_final.Text = Format(PRECIO_FINAL_LOCAL, FORMATO_PRECIO)
                        ' Keeps the price looked up from the tables, separate from txtPrecio_neto,
                        ' which the user can edit.
                        txtPrecio_tabla_items.Text = txtPrecio_neto.Text

                        TOTALIZA()
                    End If

                End Using
            End Using
            ''BUSCO DATOS VIA DR''

        End If

    End Sub

    Private Sub txtCantidad_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCantidad.GotFocus
        txtCantidad.SelectAll()
    End Sub
    Private Sub txtCantidad_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCantidad.KeyPress
        'SOLO NUMEROS  DECIMALES
        KeyPressed(e, KeyPressedENUM.NumeroDecimal)
    End Sub
    Private Sub txtCantidad_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCantidad.LostFocus
        ' The quantity is reformatted and totals are recomputed only when the code exists and the
        ' text parses; otherwise the text is left as typed.
        Dim CANTIDAD_ As Decimal
        If oTABLA_ITEMS_VENTA.EXISTE(txtCodigo.Text) Then
            If Decimal.TryParse(txtCantidad.Text, CANTIDAD_) Then
                txtCantidad.Text = Format(CANTIDAD_, FORMATO_CANTIDAD)
                TOTALIZA()
            End If
        End If
    End Sub

    Private Sub txtPrecio_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPrecio_neto.GotFocus
        txtPrecio_neto.SelectAll()
    End Sub
    Private Sub txtPrecio_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPrecio_neto.KeyPress
        'SOLO NUMEROS  DECIMALES
        KeyPressed(e, KeyPressedENUM.NumeroDecimal)
    End Sub
    Private Sub txtPrecio_neto_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPrecio_neto.LostFocus

        ' The final price is cleared first, so an unparsable net price leaves the final price
        ' empty instead of stale.
        txtPrecio_final.Text = ""

        Dim PRECIO_ As Decimal
        If Decimal.TryParse(txtPrecio_neto.Text, PRECIO_) Then
            txtPrecio_neto.Text = Format(PRECIO_, FORMATO_PRECIO)
            If txtCodigo.Text <> "" Then
                If oTABLA_ITEMS_VENTA.EXISTE(txtCodigo.Text) Then
                    Dim PORCENTAJE_IVA_ As Decimal
                    ' A non-numeric rate box is treated as 0% here instead of stopping the
                    ' calculation.
                    If Decimal.TryParse(txtPorcentaje_iva_valor.Text, PORCENTAJE_IVA_) = False Then
                        PORCENTAJE_IVA_ = 0
                    End If

                    Dim PRECIO_FINAL_LOCAL As Decimal = CALCULA_PRECIO_FINAL(PRECIO_, PORCENTAJE_IVA_, oTABLA_ITEMS_VENTA.SELECT_PORCENTAJE_IMPUESTO_INTERNO(txtCodigo.Text), oTABLA_ITEMS_VENTA.SELECT_IMPUESTO_INTERNO_FIJO(txtCodigo.Text), oTABLA_ITEMS_VENTA.SELECT_IMPUESTO_ICLYGN(txtCodigo.Text), oTABLA_ITEMS_VENTA.SELECT_IMPUESTO_TH(txtCodigo.Text))
                    txtPrecio_final.Text = Format(PRECIO_FINAL_LOCAL, FORMATO_PRECIO)

                    TOTALIZA()
                End If
            End If

        End If
    End Sub
    Private Sub txtPrecio_final_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPrecio_final.LostFocus

        ' The mirror of the net price handler: the net price is cleared and then derived back from
        ' the final price with CALCULA_PRECIO_NETO. If the final price does not parse, the net
        ' price stays empty, TOTALIZA stops at its net price check, and Accept reports the price
        ' as invalid.
        txtPrecio_neto.Text = ""

        Dim PRECIO_ As Decimal
        If Decimal.TryParse(txtPrecio_final.Text, PRECIO_) Then
            txtPrecio_final.Text = Format(PRECIO_, FORMATO_PRECIO)
            If txtCodigo.Text <> "" Then
                If oTABLA_ITEMS_VENTA.EXISTE(txtCodigo.Text) Then
                    Dim PORCENTAJE_IVA_ As Decimal
                    If Decimal.TryParse(txtPorcentaje_iva_valor.Text, PORCENTAJE_IVA_) = False Then
                        PORCENTAJE_IVA_ = 0
                    End If

                    Dim PRECIO_NETO_LOCAL As Decimal = CALCULA_PRECIO_NETO(PRECIO_, PORCENTAJE_IVA_, oTABLA_ITEMS_VENTA.SELECT_PORCENTAJE_IMPUESTO_INTERNO(txtCodigo.Text), oTABLA_ITEMS_VENTA.SELECT_IMPUESTO_INTERNO_FIJO(txtCodigo.Text), oTABLA_ITEMS_VENTA.SELECT_IMPUESTO_ICLYGN(txtCodigo.Text), oTABLA_ITEMS_VENTA.SELECT_IMPUESTO_TH(txtCodigo.Text))
                    txtPrecio_neto.Text = Format(PRECIO_NETO_LOCAL, FORMATO_PRECIO)

                    TOTALIZA()
                End If
            End If

        End If
    End Sub
    Private Sub txtPrecio_final_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPrecio_final.GotFocus
        txtPrecio_final.SelectAll()
    End Sub
    Private Sub txtPrecio_final_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPrecio_final.KeyPress
        'SOLO NUMEROS  DECIMALES
        KeyPressed(e, KeyPressedENUM.NumeroDecimal)
    End Sub


    Private Sub txtPorcentaje_bonificacion_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPorcentaje_bonificacion.GotFocus
        txtPorcentaje_bonificacion.SelectAll()
    End Sub
    Private Sub txtPorcentaje_bonificacion_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPorcentaje_bonificacion.KeyPress
        'SOLO NUMEROS  DECIMALES
        KeyPressed(e, KeyPressedENUM.NumeroDecimal)
    End Sub
    Private Sub txtPorcentaje_bonificacion_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPorcentaje_bonificacion.LostFocus
        Dim PORC_BONIF As Decimal
        ' A valid percentage is shown with two decimals and TOTALIZA turns it into a discount
        ' amount.
        If Decimal.TryParse(txtPorcentaje_bonificacion.Text, PORC_BONIF) Then
            txtPorcentaje_bonificacion.Text = Format(PORC_BONIF, "0.00")
            TOTALIZA()
        End If
    End Sub
    Private Sub txtPorcentaje_bonificacion_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPorcentaje_bonificacion.TextChanged
        ' Only edits made while this box has focus zero the discount amount, so percentage and
        ' amount stay mutually exclusive. Values written by code while another control is active
        ' do not wipe the amount.
        If Me.ActiveControl Is txtPorcentaje_bonificacion Then
            txtImporte_bonificacion_neto.Text = Format(0, "###,###,##0.00")
        End If
    End Sub

    Private Sub txtImporte_bonificacion_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtImporte_bonificacion_neto.TextChanged
        ' The same rule the other way: typing an amount zeros the percentage, so TOTALIZA uses the
        ' typed amount.
        If Me.ActiveControl Is txtImporte_bonificacion_neto Then
            txtPorcentaje_bonificacion.Text = Format(0, "###,###,##0.00")
        End If
    End Sub
    Private Sub txtImporte_bonificacion_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtImporte_bonificacion_neto.LostFocus
        Dim IMPORTE_BONIF_NETO As Decimal
        ' The amount is reformatted and applied only when it parses; an invalid amount leaves the
        ' totals unchanged.
        If Decimal.TryParse(txtImporte_bonificacion_neto.Text, IMPORTE_BONIF_NETO) Then
            txtImporte_bonificacion_neto.Text = Format(IMPORTE_BONIF_NETO, "0.00")
            TOTALIZA()
        End If
    End Sub


    Private Sub cmdBuscar_item_venta_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBuscar_item_venta.Click

        ' The search returns an empty string when nothing is chosen, and then nothing changes.
        Dim RESULT As String = oBuscar_items_venta_con_precio.Facil(PARAMETRO_CODIGO_LISTA_PRECIOS)

        If RESULT <> "" Then
            txtCodigo.Text = RESULT
            ' Setting Text does not fire LostFocus, so the lookup is called directly. The focus
            ' and the Tab that follow move on to the next control; the LostFocus this fires finds
            ' the same code and does not reload.
            txtCodigo_LostFocus(sender, e)
            txtCodigo.Focus()
            SendKeys.Send("{TAB}")
        End If
    End Sub

    Private Sub cmdAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAceptar.Click

        ' Each check below shows a message and exits, leaving the dialog open with CANCELADO
        ' unchanged. The checks run in a fixed order: code, quantity, price, percentage, imputed
        ' quantity, then the price limit.
        If oTABLA_ITEMS_VENTA.EXISTE(txtCodigo.Text) = False Then
            MessageBox.Show("Concepto inexistente.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtCodigo.Focus()
            Exit Sub
        End If


        Dim CANTIDAD_ As Decimal
        If Decimal.TryParse(txtCantidad.Text, CANTIDAD_) = False Then

            oMessageBox.MostrarError("Cantidad inválida", "MOVIMIENTOS > VENTAS > FACTURAS > Items", "")
            txtCantidad.Focus()
            Exit Sub
        End If

        Dim PRECIO_ As Decimal
        If Decimal.TryParse(txtPrecio_neto.Text, PRECIO_) = False Then
            MessageBox.Show("Precio inválido.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtPrecio_neto.Focus()
            Exit Sub
        End If


        Dim PORC_BONIF As Decimal
        If Decimal.TryParse(txtPorcentaje_bonificacion.Text, PORC_BONIF) = False Then
            MessageBox.Show("Porcentaje de bonificación inválido.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtPorcentaje_bonificacion.Focus()
            Exit Sub
        End If

        ' For example, with 5 units already imputed, a quantity of 3 is rejected.
        If Decimal.Parse(txtCantidad.Text) < PARAMETRO_CANTIDAD_IMPUTADO Then
            oMessageBox.MostrarError("La cantidad no puede ser inferior a " & PARAMETRO_CANTIDAD_IMPUTADO & " (cantidad remitida).", "Comando aceptar en dialogo editar ítem en factura tipo A.", "podrá reducir hasta la cantidad indicada o bien desde imputacion de remitos.")
            txtCantidad.Focus()
            Exit Sub
        End If


        ' For a known sales profile, an item whose price in the chosen list is zero cannot be sold
        ' above the profile's maximum for miscellaneous items. With a maximum of 1000, a net price
        ' of 1200 is refused.
        If PARAMETRO_REGISTRO_PERFIL_VENTA <> Integer.MinValue Then
            If oTABLA_ITEMS_VENTA_PRECIOS.SELECT_PRECIO(txtCodigo.Text, PARAMETRO_CODIGO_LISTA_PRECIOS) = 0 Then
                If Decimal.Parse(txtPrecio_neto.Text) > oTABLA_PERFILES_VENTA.SELECT_MAXIMO_MONTO_ARTICULOS_VARIOS(PARAMETRO_REGISTRO_PERFIL_VENTA) Then
                    oMessageBox.MostrarError("El precio supera el máximo admintido para artículos varios.", "Nuevo item de venta en facturación.", "Debe agregar un código con precio distinto de cero para el artículo que pretende vender.")
                    Exit Sub
                End If
            End If
        End If

        If PARAMETRO_CANTIDAD_IMPUTADO > Decimal.Parse(txtCantidad.Text) Then
            oMessageBox.MostrarError("No admitido porque existen imputaciones por " & PARAMETRO_CANTIDAD_IMPUTADO.ToString & " superior a la cantidad ingresada.", "Modificar renglón.", "Incremente la cantidad o elimine imputaciones de remitos a esta factura.")
            Exit Sub
        End If

        ' Recomputed here so the zero checks use the current boxes even when F12 was pressed
        ' before the last edited box lost focus.
        TOTALIZA()


        ' A 100% discount makes the line zero. For example, a price of 50, a quantity of 2 and
        ' 100% give a discount of 100 and a net total of 0, which is refused.
        If CDec(txtTotal_neto.Text) = 0 Then
            oMessageBox.MostrarError("El importe total no puede resultar cero.", "Aceptar Item de venta.", "")
            Exit Sub
        End If

        If CDec(txtTotal_final.Text) = 0 Then
            oMessageBox.MostrarError("El importe total no puede resultar cero.", "Aceptar Item de venta.", "")
            Exit Sub
        End If

        ' Codes with stock types need a type chosen in the search. An empty choice leaves the
        ' dialog open without a message.
        If oTABLA_ITEMS_VENTA_TIPOS_ITEM_STOCK.EXISTE(txtCodigo.Text) Then

            oBuscarTiposItemStock.Buscar(txtCodigo.Text)
            If oBuscarTiposItemStock.TIPO = String.Empty Then Exit Sub

            TIPO_ITEM_STOCK = oBuscarTiposItemStock.TIPO

        Else
            TIPO_ITEM_STOCK = String.Empty
        End If

        ' The form is hidden, not closed, so the caller can still read the boxes and call
        ' PRECIO_FINAL and the discount functions.
        CANCELADO = False
        Me.Hide()

    End Sub


    Private Sub cmdCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancelar.Click
        CANCELADO = True
        Me.Hide()
    End Sub

    Private Sub cmdBuscar_unidad_medida_Click(sender As System.Object, e As System.EventArgs) Handles cmdBuscar_unidad_medida.Click
        ' This uses the default instance from My.Forms. Disposing it and clearing the reference
        ' means the next access creates a new instance, and the unit changes only when the search
        ' was not cancelled.
        Dim frmBuscar_tipo_unidad_medida_LOCAL As frmBuscar_tipo_unidad_medida = My.Forms.frmBuscar_tipo_unidad_medida

        frmBuscar_tipo_unidad_medida_LOCAL.ShowDialog()
        If frmBuscar_tipo_unidad_medida_LOCAL.cancelado = False Then
            txtTipo_unidad_medida.Text = frmBuscar_tipo_unidad_medida_LOCAL.tipo.ToString
            txtUnidad_medida.Text = oTIPOS_UNIDAD_MEDIDA.SELECT_DESCRIPCION(frmBuscar_tipo_unidad_medida_LOCAL.tipo)
        End If
        frmBuscar_tipo_unidad_medida_LOCAL.Dispose()
        frmBuscar_tipo_unidad_medida_LOCAL = Nothing

    End Sub


#Region "Metodos/Funciones"

    Private Sub txtDescripcion_GotFocus(sender As Object, e As EventArgs) Handles txtDescripcion.GotFocus
        ' The cursor goes to the end of the description instead of selecting all of it, so typing
        ' adds to the text instead of replacing it.
        txtDescripcion.SelectionStart = txtDescripcion.Text.Length()
    End Sub

    Private Sub txtDescripcion_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtDescripcion.KeyDown
        ' Enter is marked as handled in the description box.
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
        End If
    End Sub

    Private Sub txtDescripcion_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtDescripcion.KeyPress
        KeyPressed(e, KeyPressedENUM.DISPLAY_CARACTERES)
    End Sub

    Private Sub txtDescripcion_TextChanged(sender As Object, e As EventArgs) Handles txtDescripcion.TextChanged
        ' Shows the length against the box's MaxLength; for example, 12 characters with a
        ' MaxLength of 40 show "12 de 40".
        txtLongitud_descripcion.Text = txtDescripcion.Text.Length & " de " & txtDescripcion.MaxLength
    End Sub

    Private Sub txtImporte_bonificacion_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtImporte_bonificacion_neto.KeyPress
        KeyPressed(e, KeyPressedENUM.NumeroDecimal)
    End Sub

    ''' <summary>
    ''' The price comes first from the client's own price, then from the price list when a list is
    ''' set and holds the code, and is otherwise 0 with a status message. When there is no client,
    ''' it returns 0 and the status label keeps what the caller last wrote to it.
    ''' </summary>
    Private Function PrecioNetoItemVenta() As Decimal
        PrecioNetoItemVenta = 0
        If PARAMETRO_NUMERO_CLIENTE <> 0 Then
            If oTABLA_CLIENTES_ITEMS_PRECIOS.EXISTE(PARAMETRO_NUMERO_CLIENTE, txtCodigo.Text) Then
                PrecioNetoItemVenta = oTABLA_CLIENTES_ITEMS_PRECIOS.SELECT_TABLA_CLIENTES_ITEMS_PRECIOS_PRECIO(PARAMETRO_NUMERO_CLIENTE, txtCodigo.Text)

                EstadoPrecioToolStripStatusLabel1.Text = "El precio se encontró en la lista de precios por cliente"
            Else


                If PARAMETRO_CODIGO_LISTA_PRECIOS <> Integer.MinValue Then
                    If oTABLA_ITEMS_VENTA_PRECIOS.EXISTE(txtCodigo.Text, PARAMETRO_CODIGO_LISTA_PRECIOS) Then
                        PrecioNetoItemVenta = oTABLA_ITEMS_VENTA_PRECIOS.SELECT_PRECIO(txtCodigo.Text, PARAMETRO_CODIGO_LISTA_PRECIOS)
                        EstadoPrecioToolStripStatusLabel1.Text = "El precio se encontró en la lista de precios"
                    Else
                        PrecioNetoItemVenta = 0
                        EstadoPrecioToolStripStatusLabel1.Text = "El precio no fue encontrado"
                    End If
                Else
                    PrecioNetoItemVenta = 0
                    EstadoPrecioToolStripStatusLabel1.Text = "No estableció el código de lista de precios"

                End If

            End If

        End If

    End Function

    ''' <summary>
    ''' Converts the net discount to a final amount by adding the VAT and internal tax percentages.
    ''' For example, 100 at 21% VAT and 0% internal tax gives 121. The fixed taxes are not added. It
    ''' returns -1 when the amount box does not parse.
    ''' </summary>
    Public Function IMPORTE_BONIFICACION_FINAL() As Decimal
        Dim IMPORTE_BONIF_NETO As Decimal
        If Decimal.TryParse(txtImporte_bonificacion_neto.Text, IMPORTE_BONIF_NETO) = False Then
            Return -1
        Else
            Return IMPORTE_BONIF_NETO * (1 + (PORCENTAJE_IVA() / 100) + (Decimal.Parse(txtPorcentaje_impuesto_interno.Text) / 100))

        End If

    End Function

    ''' <summary>
    ''' Returns the discount amount as shown, or -1 when the box does not parse.
    ''' </summary>
    Public Function IMPORTE_BONIFICACION_NETO() As Decimal
        Dim IMPORTE_BONIF_NETO As Decimal
        If Decimal.TryParse(txtImporte_bonificacion_neto.Text, IMPORTE_BONIF_NETO) = False Then
            Return -1
        Else
            Return IMPORTE_BONIF_NETO


        End If

    End Function

    ''' <summary>
    ''' Returns 0 when the code is empty or unknown or the net price does not parse. Otherwise it
    ''' uses the same calculation as the price LostFocus handlers, with an unparsable rate counted
    ''' as 0.
    ''' </summary>
    Public Function PRECIO_FINAL() As Decimal
        If txtCodigo.Text = "" Then
            Return 0
        Else
            If oTABLA_ITEMS_VENTA.EXISTE(txtCodigo.Text) = False Then
                Return 0
            Else
                Dim PRECIO_ As Decimal
                If Decimal.TryParse(Me.txtPrecio_neto.Text, PRECIO_) = False Then
                    Return 0
                Else
                    Dim PORCENTAJE_IVA_ As Decimal
                    If Decimal.TryParse(txtPorcentaje_iva_valor.Text, PORCENTAJE_IVA_) = False Then
                        PORCENTAJE_IVA_ = 0
                    End If

                    Return CALCULA_PRECIO_FINAL(PRECIO_, PORCENTAJE_IVA_, oTABLA_ITEMS_VENTA.SELECT_PORCENTAJE_IMPUESTO_INTERNO(txtCodigo.Text), oTABLA_ITEMS_VENTA.SELECT_IMPUESTO_INTERNO_FIJO(txtCodigo.Text), oTABLA_ITEMS_VENTA.SELECT_IMPUESTO_ICLYGN(txtCodigo.Text), oTABLA_ITEMS_VENTA.SELECT_IMPUESTO_TH(txtCodigo.Text))
                End If
            End If

        End If

    End Function
    Public Function PORCENTAJE_IVA() As Decimal

        ' Decimal.Parse raises FormatException on text that is not a number, so callers depend on
        ' the code load having written a number into the rate box.
        Return Decimal.Parse(txtPorcentaje_iva_valor.Text)

    End Function
    ''' <summary>
    ''' Stops without touching the totals when the code is missing or unknown or any of the four
    ''' input boxes does not parse, so the totals can still show earlier values. A nonzero
    ''' percentage wins over a typed amount.
    ''' </summary>
    Private Sub TOTALIZA()

        'ME ASEGURO QUE ESTE INGRESADO Y EXISTA EL CODIGO DE PRODUCTO
        If txtCodigo.Text = "" Then
            Exit Sub
        Else
            If oTABLA_ITEMS_VENTA.EXISTE(txtCodigo.Text) = False Then
                Exit Sub
            End If
        End If


        Dim PRECIO_NETO As Decimal
        If Decimal.TryParse(txtPrecio_neto.Text, PRECIO_NETO) = False Then Exit Sub

        Dim CANTIDAD As Decimal
        If Decimal.TryParse(txtCantidad.Text, CANTIDAD) = False Then Exit Sub

        Dim PORC_BONIF As Decimal
        If Decimal.TryParse(txtPorcentaje_bonificacion.Text, PORC_BONIF) = False Then Exit Sub

        Dim IMPORTE_BONIF_NETO As Decimal
        If Decimal.TryParse(txtImporte_bonificacion_neto.Text, IMPORTE_BONIF_NETO) = False Then Exit Sub


        If PORC_BONIF <> 0 Then

            ' For example, a net price of 10, a quantity of 3 and 15% give 30 × 15 / 100 = 4.50.
            ' The amount box is overwritten with this value, and the net total becomes 25.50.
            IMPORTE_BONIF_NETO = Redondeo(((PRECIO_NETO * CANTIDAD) * PORC_BONIF) / 100, 2)
            txtImporte_bonificacion_neto.Text = Format(IMPORTE_BONIF_NETO, "###,###,##0.00")

        Else

            IMPORTE_BONIF_NETO = Decimal.Parse(txtImporte_bonificacion_neto.Text)

        End If

        txtTotal_neto.Text = Format(((PRECIO_NETO * CANTIDAD) - IMPORTE_BONIF_NETO), "###,###,##0.00")


        ' The final total is the final unit price times the quantity, minus the discount with
        ' taxes added. Continuing the example at 21% VAT with no internal tax percentage, the 4.50
        ' discount becomes 5.445 before it is formatted.
        txtTotal_final.Text = Format(((PRECIO_FINAL() * CANTIDAD) - IMPORTE_BONIFICACION_FINAL), "###,###,##0.00")

        
    End Sub
#End Region

End Class

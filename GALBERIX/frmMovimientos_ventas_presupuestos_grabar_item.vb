' Modal dialog for editing a single sale line: the caller sets the PARAMETRO_ fields (and
' optionally the code box), shows the form, and after it hides itself reads CANCELADO,
' TIPO_ITEM_STOCK and the text boxes. Leaving the code box loads the item from TABLA_ITEMS_VENTA,
' picks the description, works out the VAT type and rate, and looks up a net price, first from the
' client's own prices and then from the price list. Leaving the quantity, net price, final price
' or discount boxes reformats the entry and calls TOTALIZA, which rebuilds the discount and both
' totals from the text boxes. The accept button runs all validations in sequence, refuses zero
' totals, resolves the stock item type and hides the form with CANCELADO set to False.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT.mTiposGeneral
Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.mVariablesGlobales
Imports Fenix_Mensajes_Pantalla

''' <summary>
''' Both accept and cancel hide the form instead of closing it, so the instance and its fields stay
''' readable by the caller after the dialog ends.
''' </summary>
Public Class frmMovimientos_ventas_presupuestos_grabar_item
    ''' <summary>
    ''' Indica si el cliente presionó el botón cancelar
    ''' </summary>
    ''' 
    Public CANCELADO As Boolean = True
    ''' <summary>
    ''' Tipos de item stock
    ''' </summary>
    ''' <remarks></remarks>
    Public TIPO_ITEM_STOCK As String
    ''' <summary>
    ''' Cantidad de items remitidos
    ''' </summary>
    ''' 
    Public PARAMETRO_CANTIDAD_REMITIDO As Decimal = 0

    ''' <summary>
    ''' Paso el número de cliente
    ''' </summary>
    Public PARAMETRO_NUMERO_CLIENTE As Integer = 0
    ''' <summary>
    ''' Used by the item search and by PrecioNetoItemVenta; Integer.MinValue means no list was
    ''' chosen, which gives a zero price and a status message saying so.
    ''' </summary>
    Public PARAMETRO_CODIGO_LISTA_PRECIOS As Integer
    ''' <summary>
    ''' Only the Ticket value changes behaviour: it lets the local company configuration switch the
    ''' description to the short ticket text.
    ''' </summary>
    Public PARAMETRO_TIPO_FORMA_EMISION As TiposFormaEmisionFacturaENUM
    ''' <summary>
    ''' Integer.MinValue skips the accept-time check that caps the net price of items whose list
    ''' price is zero.
    ''' </summary>
    Public PARAMETRO_REGISTRO_PERFIL_VENTA As Integer
    ''' <summary>
    ''' Tipo de condición de iva del cliente
    ''' </summary>
    Public PARAMETRO_TIPO_CONDICION_IVA As TiposCondicionIVAClientesENUM

    ''' <summary>
    ''' Passed only to the VAT type lookup used for Inscripto clients.
    ''' </summary>
    Public PARAMETRO_TIPO_BENEFICIO_DCTO_567_2019 As TiposBeneficioInscriptosIVADto5672019

    ''' <summary>
    ''' Código cuyos datos se muestran actualmente en el renglón.
    ''' </summary>
    Private mCodigoCargado As String

    ''' <summary>
    ''' Quantity starts at 1 and every amount at zero so the TryParse calls in TOTALIZA succeed on
    ''' the first pass; the VAT type is stored as its byte value, the same form later cast back with
    ''' CByte.
    ''' </summary>
    Public Sub New()
        ' Esta llamada es exigida por el diseñador.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
        ' Inicializaciones
        txtCantidad.Text = Format(1, FORMATO_CANTIDAD)
        txtPrecio_neto.Text = Format(0, FORMATO_PRECIO)
        txtTipo_porcentaje_iva.Text = CByte(TiposPorcentajeIvaENUM.Indeterminado).ToString()
        txtPorcentaje_iva_descripcion.Text = ""
        txtPorcentaje_iva_valor.Text = Format(0, "###,###,##0.00")
        txtPorcentaje_bonificacion.Text = Format(0, "###,###,##0.00")
        txtImporte_bonificacion_neto.Text = Format(0, "###,###,##0.00")
        txtTotal_neto.Text = Format(0, "###,###,##0.00")
        txtTotal_final.Text = Format(0, "###,###,##0.00")

        ' Configuraciones
        EstadoPrecioToolStripStatusLabel1.Text = ""
    End Sub

    ''' <summary>
    ''' A preloaded code without description triggers the full lookup; a preloaded code with
    ''' description is only marked as loaded, so the next LostFocus on the code box leaves the
    ''' caller's description and price untouched.
    ''' </summary>
    Private Sub frmMovimientosVentasNuevoComprobanteA_items_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If txtCodigo.Text <> "" Then
            If txtDescripcion.Text = "" Then
                txtCodigo_LostFocus(sender, e)
            Else
                mCodigoCargado = txtCodigo.Text
            End If
            txtDescripcion.Focus()
        End If
    End Sub

    ''' <summary>
    ''' F12 anywhere on the form runs the same validation path as the accept button.
    ''' </summary>
    Private Sub frmMovimientos_ventas_facturas_items_A_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F12 Then
            cmdAceptar_Click(sender, e)
        End If
    End Sub

    Private Sub txtCodigo_GotFocus(sender As Object, e As EventArgs) Handles txtCodigo.GotFocus
        ' Configuraciones
        txtCodigo.SelectAll()
    End Sub

    ''' <summary>
    ''' F3 in the code box opens the item search.
    ''' </summary>
    Private Sub txtCodigo_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCodigo.KeyDown
        If e.KeyCode = Keys.F3 Then
            cmdBuscar_item_venta_Click(sender,
                                       e)
        End If
    End Sub

    Private Sub txtCodigo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodigo.KeyPress
        Module1.KeyPressed(e, KeyPressedENUM.Alfanumerico)
    End Sub

    ''' <summary>
    ''' Comparing with mCodigoCargado keeps manual edits to description and price when focus merely
    ''' passes through the code box; the field is updated before the existence check, so an unknown
    ''' code also counts as loaded and is not reprocessed until the text changes.
    ''' </summary>
    Private Sub txtCodigo_LostFocus(sender As Object, e As EventArgs) Handles txtCodigo.LostFocus
        ' Sin cambio de código se conservan los datos del renglón
        If txtCodigo.Text = mCodigoCargado Then
            Exit Sub
        End If
        mCodigoCargado = txtCodigo.Text

        ' Borra anterior búsqueda
        txtDescripcion.Text = ""
        txtTipo_unidad_medida.Text = ""
        txtUnidad_medida.Text = ""
        txtPrecio_neto.Text = Format(0, FORMATO_PRECIO)
        EstadoPrecioToolStripStatusLabel1.Text = ""

        ' The clearing above happens before this check, so an unknown code leaves a blank line
        ' with a zero net price instead of the previous item's data.
        If Not oTABLA_ITEMS_VENTA.EXISTE(txtCodigo.Text) Then
            Exit Sub
        End If

        Using oConexion As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            oConexion.Open()

            ' Selecciono datos del nuevo concepto
            Using oComando As New SqlCommand("SELECT * " &
                                                    "FROM   TABLA_ITEMS_VENTA " &
                                                    "WHERE  REGISTRO_CUIT = @REGISTRO_CUIT" _
                                                                & " AND CODIGO = @CODIGO",
                                                oConexion)
                ' Both filters go in as parameters, so the typed code never becomes part of the
                ' SQL text.
                oComando.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                oComando.Parameters.AddWithValue("@CODIGO", txtCodigo.Text)
                Dim oRegistro As SqlDataReader = oComando.ExecuteReader
                ' Only the first matching row is used; with no row the cleared fields stay as they
                ' are and TOTALIZA is not run.
                If oRegistro.Read Then
                    ' Proceso registro
                    txtCodigo.Text = oRegistro("codigo").ToString()
                    ' The box is refilled with the stored code and mCodigoCargado follows it, so
                    ' the TAB sent after a search or the next focus change sees no change and
                    ' keeps the loaded data.
                    mCodigoCargado = txtCodigo.Text
                    If PARAMETRO_TIPO_FORMA_EMISION <> TiposFormaEmisionFacturaENUM.Ticket Then
                        ' Habitual
                        txtDescripcion.Text = oRegistro("DESCRIPCION").ToString()
                    Else
                        ' Tiket
                        If Not ZenlaNix.oConfiguracionLocalEmpresa.IMPRIMIR_DESCRIPCION_CORTA Then
                            txtDescripcion.Text = oRegistro("DESCRIPCION").ToString()
                        Else
                            ' Ticket with short descriptions: DESCRIPCION_TIQUE when it is not
                            ' empty, otherwise the first 20 characters of DESCRIPCION, so a
                            ' 35-character description keeps only its first 20.
                            If oRegistro("DESCRIPCION_TIQUE").ToString() <> "" Then
                                txtDescripcion.Text = oRegistro("DESCRIPCION_TIQUE").ToString()
                            Else
                                txtDescripcion.Text = Microsoft.VisualBasic.Left(oRegistro("DESCRIPCION").ToString(), 20)
                            End If
                        End If
                    End If
                    ' Unidad de medida
                    If Not oRegistro("TIPO_UNIDAD_MEDIDA") Is DBNull.Value Then
                        ' TIPO_UNIDAD_MEDIDA may be NULL and then leaves the type box empty;
                        ' UNIDAD_MEDIDA is copied with ToString without that check.
                        txtTipo_unidad_medida.Text = oRegistro("TIPO_UNIDAD_MEDIDA").ToString()
                    Else
                        txtTipo_unidad_medida.Text = ""
                    End If
                    txtUnidad_medida.Text = oRegistro("UNIDAD_MEDIDA").ToString()

                    ' Porcentaje de iva
                    If PARAMETRO_TIPO_CONDICION_IVA <> TiposCondicionIVAClientesENUM.Inscripto Then
                        ' Non-Inscripto conditions use the lookup that takes only condition and
                        ' code; Inscripto clients also pass their benefit type. Either result is
                        ' stored as a byte string so the Select below can cast it back to the
                        ' enum.
                        txtTipo_porcentaje_iva.Text = CByte(mDB.DeterminarTipoPorcentajeIVADcto567ExeptoInscriptos(
                                PARAMETRO_TIPO_CONDICION_IVA, txtCodigo.Text)).ToString()
                    Else
                        ' Inscripto
                        txtTipo_porcentaje_iva.Text = CByte(mDB.DeterminarTipoPorcentajeIVADcto567Inscriptos(
                                PARAMETRO_TIPO_CONDICION_IVA, PARAMETRO_TIPO_BENEFICIO_DCTO_567_2019, txtCodigo.Text)).ToString()
                    End If
                    ' Indeterminado, Exento and NoGravado get a fixed label and a rate of 0; the
                    ' four numeric types take the rate from oTIPOS_PORCENTAJE_IVA as both label
                    ' and value. A value outside these cases would leave the previous label and
                    ' rate, since they are not cleared at the top.
                    Select Case CType(CByte(txtTipo_porcentaje_iva.Text), TiposPorcentajeIvaENUM)
                        Case TiposPorcentajeIvaENUM.Indeterminado
                            txtPorcentaje_iva_descripcion.Text = "INDETERMINADO"
                            txtPorcentaje_iva_valor.Text = 0.ToString()
                        Case TiposPorcentajeIvaENUM.Exento
                            txtPorcentaje_iva_descripcion.Text = "EXENTO"
                            txtPorcentaje_iva_valor.Text = 0.ToString()
                        Case TiposPorcentajeIvaENUM.NoGravado
                            txtPorcentaje_iva_descripcion.Text = "NO GRAVADO"
                            txtPorcentaje_iva_valor.Text = 0.ToString()
                        Case TiposPorcentajeIvaENUM.Cero, TiposPorcentajeIvaENUM.Diez, TiposPorcentajeIvaENUM.Veintiuno, TiposPorcentajeIvaENUM.Veintisiete
                            txtPorcentaje_iva_descripcion.Text =
                                oTIPOS_PORCENTAJE_IVA.SELECT_PORCENTAJE(
                                    CType(CByte(txtTipo_porcentaje_iva.Text), TiposPorcentajeIvaENUM)).ToString()
                            txtPorcentaje_iva_valor.Text =
                                oTIPOS_PORCENTAJE_IVA.SELECT_PORCENTAJE(
                                    CType(CByte(txtTipo_porcentaje_iva.Text), TiposPorcentajeIvaENUM)).ToString()
                    End Select

                    ' Impuesto interno
                    txtPorcentaje_impuesto_interno.Text = oRegistro("PORCENTAJE_IMPUESTO_INTERNO").ToString()
                    ' These tax boxes feed IMPORTE_BONIFICACION_FINAL, which parses the internal
                    ' tax percentage from here with Decimal.Parse.
                    txtImpuesto_interno_fijo.Text = oRegistro("IMPUESTO_INTERNO_FIJO").ToString()

                    ' Agregado 20100620 - Impuestos municipales
                    txtImpuesto_iclygn.Text = oRegistro("IMPUESTO_ICLYGN").ToString()
                    ' Fin Agregado 20100620 - Impuestos municipales

                    txtImpuesto_th.Text = oRegistro("IMPUESTO_TH").ToString()

                    ' Precio
                    txtPrecio_neto.Text = Format(PrecioNetoItemVenta(), FORMATO_PRECIO)

                    ' The final price combines the net price, the rate just placed in the VAT box
                    ' and the item's four tax values read again from TABLA_ITEMS_VENTA by code.
                    txtPrecio_final.Text =
                        Format(
                            mDB.CALCULA_PRECIO_FINAL(Decimal.Parse(txtPrecio_neto.Text()),
                                                     PORCENTAJE_IVA(),
                                                     oTABLA_ITEMS_VENTA.SELECT_PORCENTAJE_IMPUESTO_INTERNO(
                                                         txtCodigo.Text),
                                                     oTABLA_ITEMS_VENTA.SELECT_IMPUESTO_INTERNO_FIJO(
                                                         txtCodigo.Text),
                                                     oTABLA_ITEMS_VENTA.SELECT_IMPUESTO_ICLYGN(
                                                         txtCodigo.Text),
                                                     oTABLA_ITEMS_VENTA.SELECT_IMPUESTO_TH(
                                                         txtCodigo.Text)), FORMATO_PRECIO)

                    ' Se conserva el precio original, a efectos de determinar si el importe se deriva de la tabla de precios.
                    txtPrecio_tabla_items.Text = txtPrecio_neto.Text

                    ' Discount and totals depend on the new price and rates, so they are rebuilt
                    ' once everything above is filled.
                    TOTALIZA()
                End If
            End Using
        End Using
    End Sub

    Private Sub txtCantidad_GotFocus(sender As Object,
                                     e As EventArgs) Handles txtCantidad.GotFocus
        ' Configuraciones
        txtCantidad.SelectAll()
    End Sub

    Private Sub txtCantidad_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCantidad.KeyPress
        Module1.KeyPressed(e, mTiposGeneral.KeyPressedENUM.Decimal2)
    End Sub

    ''' <summary>
    ''' With an unknown item or a quantity that doesn't parse, the text is left as typed and the
    ''' totals keep their last values.
    ''' </summary>
    Private Sub txtCantidad_LostFocus(sender As Object,
                                      e As EventArgs) Handles txtCantidad.LostFocus

        If Not oTABLA_ITEMS_VENTA.EXISTE(txtCodigo.Text) Then
            Exit Sub
        End If

        Dim oCantidad As Decimal
        If Decimal.TryParse(txtCantidad.Text, oCantidad) Then
            txtCantidad.Text = Format(oCantidad, FORMATO_CANTIDAD)
            TOTALIZA()
        End If
    End Sub

    Private Sub txtPrecio_GotFocus(sender As Object,
                                   e As EventArgs) Handles txtPrecio_neto.GotFocus
        ' Configuraciones
        txtPrecio_neto.SelectAll()
    End Sub

    Private Sub txtPrecio_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPrecio_neto.KeyPress
        Module1.KeyPressed(e, mTiposGeneral.KeyPressedENUM.Decimal2)
    End Sub

    ''' <summary>
    ''' Editing the net price derives the final price. The final box is blanked first, so a
    ''' non-numeric entry or an unknown code leaves it empty instead of stale; a VAT rate that
    ''' doesn't parse counts as 0.
    ''' </summary>
    Private Sub txtPrecio_neto_LostFocus(sender As Object,
                                    e As EventArgs) Handles txtPrecio_neto.LostFocus

        txtPrecio_final.Text = ""

        Dim oPrecio As Decimal
        If Decimal.TryParse(txtPrecio_neto.Text, oPrecio) Then
            txtPrecio_neto.Text = Format(oPrecio, FORMATO_PRECIO)
            If txtCodigo.Text <> "" Then
                If oTABLA_ITEMS_VENTA.EXISTE(txtCodigo.Text) Then
                    Dim oPorcentajeIVA As Decimal
                    If Not Decimal.TryParse(txtPorcentaje_iva_valor.Text, oPorcentajeIVA) Then
                        oPorcentajeIVA = 0
                    End If
                    Dim PrecioFinalCalculado As Decimal = mDB.CALCULA_PRECIO_FINAL(oPrecio,
                                                 oPorcentajeIVA,
                                                 oTABLA_ITEMS_VENTA.SELECT_PORCENTAJE_IMPUESTO_INTERNO(txtCodigo.Text),
                                                 oTABLA_ITEMS_VENTA.SELECT_IMPUESTO_INTERNO_FIJO(txtCodigo.Text),
                                                 oTABLA_ITEMS_VENTA.SELECT_IMPUESTO_ICLYGN(txtCodigo.Text),
                                                 Fenix_Datos_GT.oTABLA_ITEMS_VENTA.SELECT_IMPUESTO_TH(txtCodigo.Text))
                    txtPrecio_final.Text = Format(PrecioFinalCalculado, mVariablesGlobales.FORMATO_PRECIO)
                    TOTALIZA()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Reverse of the net price handler: the typed final price goes through CALCULA_PRECIO_NETO to
    ''' rebuild the net price, which TOTALIZA then uses. The net box is blanked first, so invalid
    ''' input leaves it empty and the accept button then stops at the price check.
    ''' </summary>
    Private Sub txtPrecio_final_LostFocus(sender As Object, e As EventArgs) Handles txtPrecio_final.LostFocus

        txtPrecio_neto.Text = ""

        Dim oPrecio As Decimal
        If Decimal.TryParse(txtPrecio_final.Text, oPrecio) Then
            txtPrecio_final.Text = Format(oPrecio, FORMATO_PRECIO)
            If txtCodigo.Text <> "" Then
                If oTABLA_ITEMS_VENTA.EXISTE(txtCodigo.Text) Then
                    Dim oPorcentajeIVA As Decimal
                    If Not Decimal.TryParse(txtPorcentaje_iva_valor.Text, oPorcentajeIVA) Then
                        oPorcentajeIVA = 0
                    End If
                    ' PrecioFinalCalculado here receives the net price derived from the typed
                    ' final price.
                    Dim PrecioFinalCalculado As Decimal = mDB.CALCULA_PRECIO_NETO(oPrecio,
                                                 oPorcentajeIVA,
                                                 oTABLA_ITEMS_VENTA.SELECT_PORCENTAJE_IMPUESTO_INTERNO(txtCodigo.Text),
                                                 oTABLA_ITEMS_VENTA.SELECT_IMPUESTO_INTERNO_FIJO(txtCodigo.Text),
                                                 oTABLA_ITEMS_VENTA.SELECT_IMPUESTO_ICLYGN(txtCodigo.Text),
                                                 Fenix_Datos_GT.oTABLA_ITEMS_VENTA.SELECT_IMPUESTO_TH(txtCodigo.Text))
                    txtPrecio_neto.Text = Format(PrecioFinalCalculado, mVariablesGlobales.FORMATO_PRECIO)
                    TOTALIZA()
                End If
            End If
        End If
    End Sub

    Private Sub txtPrecio_final_GotFocus(sender As Object,
                                   e As EventArgs) Handles txtPrecio_final.GotFocus
        ' Configuraciones
        txtPrecio_final.SelectAll()
    End Sub

    Private Sub txtPrecio_final_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPrecio_final.KeyPress
        Module1.KeyPressed(e, mTiposGeneral.KeyPressedENUM.Decimal2)
    End Sub

    Private Sub txtPorcentaje_bonificacion_GotFocus(sender As Object,
                                                    e As EventArgs) Handles txtPorcentaje_bonificacion.GotFocus
        txtPorcentaje_bonificacion.SelectAll()
    End Sub

    Private Sub txtPorcentaje_bonificacion_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPorcentaje_bonificacion.KeyPress
        Module1.KeyPressed(e, mTiposGeneral.KeyPressedENUM.Decimal2)
    End Sub

    ''' <summary>
    ''' Non-numeric text is left in place without totalizing; the amount box keeps whatever value it
    ''' had.
    ''' </summary>
    Private Sub txtPorcentaje_bonificacion_LostFocus(sender As Object, e As EventArgs) Handles txtPorcentaje_bonificacion.LostFocus

        Dim oPorcentajeBonificacion As Decimal
        If Decimal.TryParse(txtPorcentaje_bonificacion.Text, oPorcentajeBonificacion) Then
            txtPorcentaje_bonificacion.Text = Format(oPorcentajeBonificacion, "0.00")
            TOTALIZA()
        End If
    End Sub

    ''' <summary>
    ''' Percentage and amount are exclusive: typing a percentage zeroes the amount. The
    ''' ActiveControl test keeps TOTALIZA's own write to the amount box from zeroing the percentage
    ''' in the other handler.
    ''' </summary>
    Private Sub txtPorcentaje_bonificacion_TextChanged(sender As Object, e As EventArgs) Handles txtPorcentaje_bonificacion.TextChanged
        If Me.ActiveControl Is txtPorcentaje_bonificacion Then
            txtImporte_bonificacion_neto.Text = Format(0, "###,###,##0.00")
        End If
    End Sub

    ''' <summary>
    ''' Only a user edit of the amount clears the percentage; with the percentage at 0, TOTALIZA
    ''' takes this amount as the net discount as typed.
    ''' </summary>
    Private Sub txtImporte_bonificacion_TextChanged(sender As Object, e As EventArgs) Handles txtImporte_bonificacion_neto.TextChanged
        If Me.ActiveControl Is txtImporte_bonificacion_neto Then
            txtPorcentaje_bonificacion.Text = Format(0, "###,###,##0.00")
        End If
    End Sub

    ''' <summary>
    ''' Reformats to two decimals and totalizes; text that doesn't parse stays as typed.
    ''' </summary>
    Private Sub txtImporte_bonificacion_LostFocus(sender As Object, e As EventArgs) Handles txtImporte_bonificacion_neto.LostFocus
        Dim oImporteBonificacion As Decimal
        If Decimal.TryParse(txtImporte_bonificacion_neto.Text, oImporteBonificacion) Then
            txtImporte_bonificacion_neto.Text = Format(oImporteBonificacion, "0.00")
            TOTALIZA()
        End If
    End Sub

    ''' <summary>
    ''' An empty result from the search leaves the line untouched.
    ''' </summary>
    Private Sub cmdBuscar_item_venta_Click(sender As Object, e As EventArgs) Handles cmdBuscar_item_venta.Click

        ' Realiza la búsqueda
        Dim oCodigo As String = oBuscar_items_venta_con_precio.Facil(PARAMETRO_CODIGO_LISTA_PRECIOS)

        ' Proceso resultado de la búsqueda
        If oCodigo <> "" Then
            txtCodigo.Text = oCodigo
            ' The lookup runs here. The TAB below leaves txtCodigo, and LostFocus then finds the
            ' code already loaded and keeps the line as it is.
            txtCodigo_LostFocus(sender,
                                e)
            txtCodigo.Focus()
            ' Con esto se logra buscar automáticamente.
            SendKeys.Send("{TAB}")
        End If
    End Sub

    ''' <summary>
    ''' Checks run in order, and each failure returns with CANCELADO still True: the item exists;
    ''' quantity, net price and discount percentage parse; quantity is not below the remitted
    ''' amount; the price cap for zero-priced items; non-zero totals; and the stock item type.
    ''' </summary>
    Private Sub cmdAceptar_Click(sender As Object, e As EventArgs) Handles cmdAceptar.Click

        ' Código
        If Not oTABLA_ITEMS_VENTA.EXISTE(txtCodigo.Text) Then
            Const oMensaje As String = "Concepto inexistente."
            MessageBox.Show(oMensaje, "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtCodigo.Focus()
            Exit Sub
        End If

        ' Cantidad
        Dim oCantidad As Decimal
        ' oCantidad then serves only as a TryParse target for the price and percentage checks;
        ' later steps read the boxes again with Decimal.Parse.
        If Not Decimal.TryParse(txtCantidad.Text,
                                oCantidad) Then
            oMessageBox.MostrarError("Cantidad inválida",
                                     "MOVIMIENTOS > VENTAS > FACTURAS > Items", "", Nothing)
            txtCantidad.Focus()
            Exit Sub
        End If

        ' Precio neto
        If Not Decimal.TryParse(txtPrecio_neto.Text,
                                oCantidad) Then
            Const oMensaje As String = "Precio inválido."
            MessageBox.Show(oMensaje, "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtPrecio_neto.Focus()
            Exit Sub
        End If

        ' Porcentaje de bonificación
        If Not Decimal.TryParse(txtPorcentaje_bonificacion.Text,
                                oCantidad) Then
            Const oMensaje As String = "Porcentaje de bonificación inválido."
            MessageBox.Show(oMensaje, "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtPorcentaje_bonificacion.Focus()
            Exit Sub
        End If

        ' Quantity already remitted is a floor: with 5 remitted, 3 is rejected and 5 or more
        ' passes; with the default of 0 only a negative quantity fails.
        If Decimal.Parse(txtCantidad.Text) < PARAMETRO_CANTIDAD_REMITIDO Then
            oMessageBox.MostrarError("La cantidad no puede ser inferior a " _
                                     & CStr(PARAMETRO_CANTIDAD_REMITIDO) & " (cantidad remitida).",
                                     "Comando aceptar en dialogo editar ítem en factura tipo A.",
                                     "podrá reducir hasta la cantidad indicada o bien desde imputacion de remitos.",
                                     Nothing)
            txtCantidad.Focus()
            Exit Sub
        End If

        ' Si genero cliente con precio
        If PARAMETRO_REGISTRO_PERFIL_VENTA <> Integer.MinValue Then

            ' An item whose list price is 0 is treated as a generic article, and its net price may
            ' not exceed the sales profile's maximum: with a maximum of 1000, 1200 is refused and
            ' 1000 accepted. This exit leaves focus where it was.
            If oTABLA_ITEMS_VENTA_PRECIOS.SELECT_PRECIO(txtCodigo.Text,
                                                        PARAMETRO_CODIGO_LISTA_PRECIOS) = 0 AndAlso
                Decimal.Parse(txtPrecio_neto.Text) >
                oTABLA_PERFILES_VENTA.SELECT_MAXIMO_MONTO_ARTICULOS_VARIOS(PARAMETRO_REGISTRO_PERFIL_VENTA) Then
                oMessageBox.MostrarError("El precio supera el máximo admintido para artículos varios.",
                                         "Nuevo item de venta en facturación.",
                                         "Debe agregar un código con precio distinto de cero para el artículo que pretende vender.",
                                         Nothing)
                Exit Sub
            End If
        End If

        If PARAMETRO_CANTIDAD_REMITIDO > Decimal.Parse(txtCantidad.Text) Then
            oMessageBox.MostrarError("No admitido porque existen imputaciones por " _
                                     & PARAMETRO_CANTIDAD_REMITIDO.ToString() & " superior a la cantidad ingresada.",
                                     "Modificar renglón.",
                                     "Incremente la cantidad o elimine imputaciones de remitos a esta factura.",
                                     Nothing)
            Exit Sub
        End If

        ' Totals are recomputed from the current boxes before the zero checks, so they reflect the
        ' last edit even if no LostFocus totalized it.
        TOTALIZA()

        ' Valida
        ' Para evitar confección de movimientos con importe final igual a cero
        If CDec(txtTotal_neto.Text) = 0 Then
            oMessageBox.MostrarError("El importe total no puede resultar cero.",
                                     "Aceptar Item de venta.",
                                     "", Nothing)
            Exit Sub
        End If

        ' Para evitar confección de movimientos con importe final igual a cero
        If CDec(txtTotal_final.Text) = 0 Then
            oMessageBox.MostrarError("El importe total no puede resultar cero.",
                                     "Aceptar Item de venta.",
                                     "", Nothing)
            Exit Sub
        End If

        ' Determino si la operación involucra stock a descontar
        If oTABLA_ITEMS_VENTA_TIPOS_ITEM_STOCK.EXISTE(txtCodigo.Text) Then
            ' Items registered as stock items must resolve to a type through the search; an empty
            ' TIPO aborts the accept and the dialog stays open. Other items get an empty
            ' TIPO_ITEM_STOCK.
            oBuscarTiposItemStock.Buscar(txtCodigo.Text)
            If oBuscarTiposItemStock.TIPO = String.Empty Then Exit Sub
            TIPO_ITEM_STOCK = oBuscarTiposItemStock.TIPO
        Else
            TIPO_ITEM_STOCK = String.Empty
        End If

        ' Aceptado!
        CANCELADO = False
        Me.Hide()

    End Sub


    ''' <summary>
    ''' Sets CANCELADO explicitly, since an earlier accept on the same hidden instance would have
    ''' left it False.
    ''' </summary>
    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        CANCELADO = True
        Me.Hide()
    End Sub

    Private Sub cmdBuscar_unidad_medida_Click(sender As Object, e As EventArgs) Handles cmdBuscar_unidad_medida.Click
        ' The search form is used through its default instance; its cancelado and tipo fields are
        ' read after ShowDialog, and Dispose makes the next use start from a new instance.
        With frmBuscar_tipo_unidad_medida
            .ShowDialog()

            If Not (.cancelado) Then
                txtTipo_unidad_medida.Text = .tipo.ToString()
                txtUnidad_medida.Text = oTIPOS_UNIDAD_MEDIDA.SELECT_DESCRIPCION(.tipo)
            End If
            .Dispose()
        End With
    End Sub

    Private Sub txtDescripcion_GotFocus(sender As Object, e As EventArgs) Handles txtDescripcion.GotFocus
        ' Puts the caret at the end instead of selecting all, so typing extends the loaded
        ' description.
        txtDescripcion.SelectionStart = txtDescripcion.Text.Length
    End Sub

    Private Sub txtDescripcion_KeyDown(sender As Object, e As KeyEventArgs) Handles txtDescripcion.KeyDown
        ' Enter is marked as handled so the description box does not act on it.
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
        End If
    End Sub

    Private Sub txtDescripcion_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtDescripcion.KeyPress
        Module1.KeyPressed(e, mTiposGeneral.KeyPressedENUM.Texto)
    End Sub

    Private Sub txtDescripcion_TextChanged(sender As Object,
                                           e As EventArgs) Handles txtDescripcion.TextChanged
        ' Shows the count as "n de max", for example "12 de 50" for 12 characters with MaxLength
        ' 50.
        txtLongitud_descripcion.Text = txtDescripcion.Text.Length & " de " & txtDescripcion.MaxLength
    End Sub

    Private Sub txtImporte_bonificacion_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtImporte_bonificacion_neto.KeyPress
        Module1.KeyPressed(e, mTiposGeneral.KeyPressedENUM.Decimal2)
    End Sub

#Region "FUNCIONES"

    ''' <summary>
    ''' Price precedence: the client's own price for the code, then the chosen price list, otherwise
    ''' 0, with each branch setting the status label. Example: client 120 has no own price and list
    ''' 3 holds 50, so the result is 50 with the list message. Client 0 returns 0 without a message.
    ''' </summary>
    Private Function PrecioNetoItemVenta() As Decimal
        If PARAMETRO_NUMERO_CLIENTE = 0 Then
            PrecioNetoItemVenta = 0

        Else
            If oTABLA_CLIENTES_ITEMS_PRECIOS.EXISTE(PARAMETRO_NUMERO_CLIENTE,
                                                    txtCodigo.Text) Then

                PrecioNetoItemVenta =
                    oTABLA_CLIENTES_ITEMS_PRECIOS.SELECT_TABLA_CLIENTES_ITEMS_PRECIOS_PRECIO _
                        (PARAMETRO_NUMERO_CLIENTE,
                         txtCodigo.Text)
                EstadoPrecioToolStripStatusLabel1.Text =
                    "El precio se encontró en la lista de precios por cliente"
            Else
                If PARAMETRO_CODIGO_LISTA_PRECIOS <> Integer.MinValue Then
                    If oTABLA_ITEMS_VENTA_PRECIOS.EXISTE(txtCodigo.Text,
                                                          PARAMETRO_CODIGO_LISTA_PRECIOS) Then
                        PrecioNetoItemVenta = _
                            oTABLA_ITEMS_VENTA_PRECIOS.SELECT_PRECIO(txtCodigo.Text,
                                                                     PARAMETRO_CODIGO_LISTA_PRECIOS)
                        EstadoPrecioToolStripStatusLabel1.Text = _
                            "El precio se encontró en la lista de precios"
                    Else
                        PrecioNetoItemVenta = 0
                        EstadoPrecioToolStripStatusLabel1.Text = _
                            "El precio no fue encontrado"
                    End If
                Else
                    PrecioNetoItemVenta = 0
                    EstadoPrecioToolStripStatusLabel1.Text = _
                        "No estableció el código de lista de precios"
                End If
            End If
        End If

    End Function

    ''' <summary>
    ''' Scales the net discount by VAT and internal tax percentages to get the discount on the final
    ''' amount: 100 net with 21% VAT and 8% internal tax gives 100 × 1.29 = 129. Returns
    ''' Decimal.MinValue when the amount box doesn't parse.
    ''' </summary>
    Function IMPORTE_BONIFICACION_FINAL() As Decimal
        Dim oImporteBonificacion As Decimal
        If Not Decimal.TryParse(txtImporte_bonificacion_neto.Text,
                                oImporteBonificacion) Then
            Return Decimal.MinValue
        End If

        IMPORTE_BONIFICACION_FINAL =
            oImporteBonificacion _
            * (1 + PORCENTAJE_IVA() / 100 _
               + Decimal.Parse(txtPorcentaje_impuesto_interno.Text) / 100)

    End Function

    ''' <summary>
    ''' The net discount as typed, or as TOTALIZA wrote it from the percentage; Decimal.MinValue
    ''' when the box doesn't parse.
    ''' </summary>
    Function IMPORTE_BONIFICACION_NETO() As Decimal
        Dim oImporteBonificacion As Decimal
        If Not Decimal.TryParse(txtImporte_bonificacion_neto.Text,
                                oImporteBonificacion) Then
            Return Decimal.MinValue
        End If
        IMPORTE_BONIFICACION_NETO = oImporteBonificacion
    End Function

    ''' <summary>
    ''' Each early exit returns 0, the default of the implicit result: an empty or unknown code, or
    ''' a net price that doesn't parse. A VAT rate that doesn't parse counts as 0 here.
    ''' </summary>
    Function PRECIO_FINAL() As Decimal

        If txtCodigo.Text = "" Then
            Exit Function
        End If

        If Not oTABLA_ITEMS_VENTA.EXISTE(txtCodigo.Text) Then
            Exit Function
        End If

        Dim oPrecioNeto As Decimal
        If Not Decimal.TryParse(txtPrecio_neto.Text,
                                oPrecioNeto) Then
            Exit Function
        End If

        ' Traigo el porcentaje de iva
        Dim oPorcentajeIVA As Decimal
        If Not Decimal.TryParse(txtPorcentaje_iva_valor.Text,
                                oPorcentajeIVA) Then
            oPorcentajeIVA = 0
        End If

        Dim PrecioFinal As Decimal = mDB.CALCULA_PRECIO_FINAL(oPrecioNeto,
                                             oPorcentajeIVA,
                                             oTABLA_ITEMS_VENTA.SELECT_PORCENTAJE_IMPUESTO_INTERNO(txtCodigo.Text),
                                             oTABLA_ITEMS_VENTA.SELECT_IMPUESTO_INTERNO_FIJO(txtCodigo.Text),
                                             oTABLA_ITEMS_VENTA.SELECT_IMPUESTO_ICLYGN(txtCodigo.Text),
                                             Fenix_Datos_GT.oTABLA_ITEMS_VENTA.SELECT_IMPUESTO_TH(txtCodigo.Text))

        Return PrecioFinal

    End Function

    ''' <summary>
    ''' Uses Decimal.Parse directly, relying on New and the code lookup to leave a number in the
    ''' rate box.
    ''' </summary>
    Function PORCENTAJE_IVA() As Decimal
        Return Decimal.Parse(txtPorcentaje_iva_valor.Text)
    End Function

    ''' <summary>
    ''' Recomputes discount and totals from the text boxes, stopping without a message if the code
    ''' is unknown or any input doesn't parse. A non-zero percentage wins and overwrites the amount;
    ''' at 0 the typed amount is used. Example: net 100, quantity 3, 10% gives discount 30.00; if
    ''' PRECIO_FINAL gives 121 at 21% VAT with no internal tax, the final total is 363 − 36.30 =
    ''' 326.70.
    ''' </summary>
    Private Sub TOTALIZA()

        ' Valida datos necesarios
        If txtCodigo.Text = "" Then Exit Sub
        If Not oTABLA_ITEMS_VENTA.EXISTE(txtCodigo.Text) Then Exit Sub

        Dim oPrecioNeto,
            oCantidad,
            oPorcentajeBonificacion,
            mImporteBonificacion As Decimal

        If Not Decimal.TryParse(txtPrecio_neto.Text, oPrecioNeto) Then Exit Sub
        If Not Decimal.TryParse(txtCantidad.Text, oCantidad) Then Exit Sub
        If Not Decimal.TryParse(txtPorcentaje_bonificacion.Text, oPorcentajeBonificacion) Then Exit Sub
        If Not Decimal.TryParse(txtImporte_bonificacion_neto.Text, mImporteBonificacion) Then Exit Sub

        ' Calcula
        If oPorcentajeBonificacion <> 0 Then
            ' Calcula importe de bonificación
            mImporteBonificacion = Redondeo(oPrecioNeto * oCantidad * oPorcentajeBonificacion / 100, 2)
            ' Imprimo resultado
            txtImporte_bonificacion_neto.Text = Format(mImporteBonificacion, "###,###,##0.00")
        Else
            mImporteBonificacion = Decimal.Parse(txtImporte_bonificacion_neto.Text)
        End If

        ' Net total is net price times quantity minus the net discount: 100 × 3 − 30 = 270.00 for
        ' the example above.
        txtTotal_neto.Text = Format((oPrecioNeto * oCantidad) - mImporteBonificacion, "###,###,##0.00")


        ' A partir de revisión 202112193
        ' INDISPENSABLE CUANDO HAY BONIFICACIONES
        txtTotal_final.Text =
            Format((PRECIO_FINAL() * oCantidad) _
                   - IMPORTE_BONIFICACION_FINAL(), "###,###,##0.00")
    End Sub

#End Region

End Class

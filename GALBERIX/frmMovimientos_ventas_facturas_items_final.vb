' Edits one line of a sales invoice in a modal dialog. When a code is entered, it loads the item
' from TABLA_ITEMS_VENTA for the current REGISTRO_CUIT, fills in the description, unit, VAT rate
' type and fixed taxes, and turns a net price from the client or price list into a final price.
' Every LostFocus on quantity, price or discount reruns TOTALIZA, which sets the line total. The
' caller sets the PARAMETRO_ fields before showing the form, then reads CANCELADO, TIPO_ITEM_STOCK
' and the public PRECIO_NETO and IMPORTE_BONIFICACION_NETO after the form hides. The discount
' percentage and the discount amount exclude each other: typing in one zeroes the other.
Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.mDB
Imports Fenix_Datos_GT.mTiposGeneral
Imports Fenix_Datos_GT.mVariablesGlobales
Imports Fenix_Datos_GT.oTABLA_ITEMS_VENTA
Imports Fenix_Datos_GT.Module2
Imports ZenlaNix
Imports Fenix_Mensajes_Pantalla

Public Class frmMovimientos_ventas_facturas_items_final
    ''' <summary>
    ''' Starts True so any exit other than a fully validated Aceptar counts as cancelled; only
    ''' cmdAceptar_Click sets it to False, just before hiding.
    ''' </summary>
    Public CANCELADO As Boolean = True
    ''' <summary>
    ''' Set by Aceptar to the stock type chosen for items that have stock types, or to String.Empty
    ''' for items that have none.
    ''' </summary>
    Public TIPO_ITEM_STOCK As String
    ''' <summary>
    ''' True makes Load look up the item from txtCodigo; False keeps the values already placed in
    ''' the boxes and only recomputes the total.
    ''' </summary>
    Public PARAMETRO_NUEVO As Boolean = True
    ''' <summary>
    ''' Quantity already imputed from delivery notes; Aceptar rejects a quantity whose size falls
    ''' below it, with the comparison flipped for negative quantities.
    ''' </summary>
    Public PARAMETRO_CANTIDAD_REMITIDO As Decimal = 0
    ''' <summary>
    ''' Zero means no client, and PrecioNetoItemVenta then returns 0 without consulting any price
    ''' table.
    ''' </summary>
    Public PARAMETRO_NUMERO_CLIENTE As Integer = 0
    ''' <summary>
    ''' Integer.MinValue means no list is set; PrecioNetoItemVenta then returns 0 and reports it in
    ''' the status bar.
    ''' </summary>
    Public PARAMETRO_CODIGO_LISTA_PRECIOS As Integer
    Public PARAMETRO_TIPO_FORMA_EMISION As Fenix_Datos_GT.mTiposGeneral.TiposFormaEmisionFacturaENUM
    ''' <summary>
    ''' Integer.MinValue skips the maximum price check for zero-priced items in Aceptar.
    ''' </summary>
    Public PARAMETRO_REGISTRO_PERFIL_VENTA As Integer
    Public PARAMETRO_TIPO_CONDICION_IVA As Fenix_Datos_GT.mTiposGeneral.TiposCondicionIVAClientesENUM
    ''' <summary>
    ''' Used only when the client condition is Inscripto, to pick the VAT rate type.
    ''' </summary>
    Public PARAMETRO_TIPO_BENEFICIO_DCTO_567_2019 As Fenix_Datos_GT.Module2.TiposBeneficioInscriptosIVADto5672019

    ''' <summary>
    ''' With letter "E", VAT types 1 to 4 are replaced by type 5 when the item loads.
    ''' </summary>
    Public PARAMETRO_LETRA As String = "B"

    Public Sub New()

        InitializeComponent()

        ' Starting values: quantity 1, all amounts zero and VAT type 0. All of them parse as
        ' numbers, so TOTALIZA's TryParse chain can run on a blank line.
        txtCantidad.Text = Format(1, FORMATO_CANTIDAD)
        txtPrecio_final.Text = Format(0, FORMATO_PRECIO)
        txtTipo_porcentaje_iva.Text = CByte(0).ToString
        txtPorcentaje_iva.Text = Format(0, "###,###,##0.00")
        txtPorcentaje_bonificacion.Text = Format(0, "###,###,##0.00")
        txtImporte_bonificacion.Text = Format(0, "###,###,##0.00")
        txtImporte_total.Text = Format(0, "###,###,##0.00")

        ' PrecioNetoItemVenta later writes here where the price came from.
        EstadoPrecioToolStripStatusLabel1.Text = ""

    End Sub

    Private Sub frmMovimientos_ventas_facturas_items_B_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        ' F12 anywhere on the form runs the same validation as the Aceptar button.
        If e.KeyCode = Keys.F12 Then

            cmdAceptar_Click(sender, e)

        End If

    End Sub

    Private Sub frmMovimientosVentasNuevoComprobanteB_items_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load

        If PARAMETRO_NUEVO Then
            ' Calls the code's LostFocus handler directly so that a code set by the caller loads
            ' its item data before the user touches the form.
            txtCodigo_LostFocus(sender, e)
            Me.ActiveControl = txtCodigo
        Else
            ' Editing an existing line keeps the stored price, taxes and discount, and only
            ' recalculates the total.
            TOTALIZA()
            Me.ActiveControl = txtDescripcion
        End If

    End Sub

    Private Sub txtCodigo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCodigo.GotFocus

        txtCodigo.SelectAll()

    End Sub

    Private Sub txtCodigo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCodigo.KeyDown

        '**********************************************************************************************
        If e.KeyCode = Keys.F3 Then cmdBuscarConcepto_Click(sender, e)
        '**********************************************************************************************

    End Sub

    Private Sub txtCodigo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodigo.KeyPress

        KeyPressed(e, 2)

    End Sub

    Private Sub txtCodigo_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCodigo.LostFocus

        ' When EXISTE rejects the text, nothing is queried and all other fields keep their current
        ' values.
        If EXISTE(txtCodigo.Text) Then

            Using cn As New SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))

                cn.Open()

                Using cm As New SqlClient.SqlCommand("SELECT * FROM TABLA_ITEMS_VENTA" &
                                                 " WHERE REGISTRO_CUIT = @REGISTRO_CUIT" &
                                                 " AND CODIGO = @CODIGO", cn)

                    ' The lookup is scoped to the current company (REGISTRO_CUIT) as well as the
                    ' code, so equal codes belonging to other companies are not matched.
                    cm.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                    cm.Parameters.AddWithValue("@CODIGO", txtCodigo.Text)

                    Dim dr As SqlClient.SqlDataReader = cm.ExecuteReader

                    ' Only the first matching row is used. If no row matches, the fields and the
                    ' total are left unchanged.
                    If dr.Read Then
                        ' The code box is overwritten with the value as stored in the table.
                        txtCodigo.Text = dr("codigo").ToString
                        ' Ticket invoices set up for short descriptions use DESCRIPCION_TIQUE, or
                        ' the first 20 characters of DESCRIPCION when that is empty. Every other
                        ' case uses the full DESCRIPCION.
                        If PARAMETRO_TIPO_FORMA_EMISION = TiposFormaEmisionFacturaENUM.FacturaTiquet Then
                            If oConfiguracionLocalEmpresa.IMPRIMIR_DESCRIPCION_CORTA = True Then
                                If dr("DESCRIPCION_TIQUE").ToString <> "" Then
                                    txtDescripcion.Text = dr("DESCRIPCION_TIQUE").ToString
                                Else
                                    txtDescripcion.Text = Microsoft.VisualBasic.Left(dr("DESCRIPCION").ToString, 20)
                                End If
                            Else
                                txtDescripcion.Text = dr("DESCRIPCION").ToString
                            End If
                        Else
                            txtDescripcion.Text = dr("DESCRIPCION").ToString
                        End If
                        ' A null unit type in the row becomes an empty box instead of the text of
                        ' DBNull.
                        If dr("TIPO_UNIDAD_MEDIDA") Is DBNull.Value = False Then
                            txtTipo_unidad_medida.Text = dr("TIPO_UNIDAD_MEDIDA").ToString
                        Else
                            txtTipo_unidad_medida.Text = ""
                        End If
                        txtUnidad_medida.Text = dr("UNIDAD_MEDIDA").ToString

                        ' The helper that picks the VAT rate type depends on the client's
                        ' condition. Only the Inscripto variant also receives the benefit type
                        ' from PARAMETRO_TIPO_BENEFICIO_DCTO_567_2019.
                        If PARAMETRO_TIPO_CONDICION_IVA <> TiposCondicionIVAClientesENUM.Inscripto Then
                            txtTipo_porcentaje_iva.Text = CByte(DeterminarTipoPorcentajeIVADcto567ExeptoInscriptos(PARAMETRO_TIPO_CONDICION_IVA, txtCodigo.Text)).ToString
                        Else
                            txtTipo_porcentaje_iva.Text = CByte(DeterminarTipoPorcentajeIVADcto567Inscriptos(PARAMETRO_TIPO_CONDICION_IVA, PARAMETRO_TIPO_BENEFICIO_DCTO_567_2019, txtCodigo.Text)).ToString
                        End If

                        If PARAMETRO_LETRA = "E" Then
                            ' For letter "E", types 1, 2, 3 and 4 become 5. Any other type, such
                            ' as 0 or 99, is kept.
                            If CByte(txtTipo_porcentaje_iva.Text) = 4 Or CByte(txtTipo_porcentaje_iva.Text) = 2 Or CByte(txtTipo_porcentaje_iva.Text) = 1 Or CByte(txtTipo_porcentaje_iva.Text) = 3 Then
                                txtTipo_porcentaje_iva.Text = CByte(5).ToString
                            End If
                        End If

                        ' The percentage and description are read after any remapping, so they
                        ' always match the type shown in txtTipo_porcentaje_iva.
                        txtPorcentaje_iva.Text = oTIPOS_PORCENTAJE_IVA.SELECT_PORCENTAJE(CByte(txtTipo_porcentaje_iva.Text)).ToString
                        txtDescripcion_tipo_porcentaje_iva.Text = oTIPOS_PORCENTAJE_IVA.SELECT_DESCRIPCION(CByte(txtTipo_porcentaje_iva.Text))
                        ' The tax boxes must be filled before PRECIO_FINAL runs, because it parses
                        ' them with Decimal.Parse.
                        txtPorcentaje_impuesto_interno.Text = dr("PORCENTAJE_IMPUESTO_INTERNO").ToString
                        txtImpuesto_interno_fijo.Text = dr("IMPUESTO_INTERNO_FIJO").ToString
                        txtImpuesto_iclygn.Text = dr("IMPUESTO_ICLYGN").ToString
                        txtImpuesto_th.Text = dr("IMPUESTO_TH").ToString
                        ' PRECIO_FINAL runs the price lookup once, and the next line runs it again
                        ' to show the raw net price unformatted. Both calls set the status label.
                        txtPrecio_final.Text = Format(PRECIO_FINAL(), FORMATO_PRECIO)
                        txtPrecio_tabla_items.Text = PrecioNetoItemVenta().ToString

                        TOTALIZA()
                    End If

                End Using

            End Using

        End If

    End Sub

    Private Sub txtCantidad_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCantidad.GotFocus

        txtCantidad.SelectAll()

    End Sub

    Private Sub txtCantidad_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCantidad.KeyPress

        KeyPressed(e, 1)

    End Sub

    Private Sub txtCantidad_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCantidad.LostFocus

        Dim valor As Decimal
        ' Text that does not parse is left as typed and the total is not recomputed; Aceptar
        ' reports it later.
        If Decimal.TryParse(txtCantidad.Text, valor) = True Then
            txtCantidad.Text = Format(valor, FORMATO_CANTIDAD)
            TOTALIZA()
        End If

    End Sub

    Private Sub txtPrecio_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPrecio_final.GotFocus

        txtPrecio_final.SelectAll()

    End Sub

    Private Sub txtPrecio_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPrecio_final.KeyPress

        KeyPressed(e, 1)

    End Sub

    Private Sub txtPrecio_final_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPrecio_final.LostFocus

        Dim valor As Decimal
        If Decimal.TryParse(txtPrecio_final.Text, valor) = True Then
            ' The price is rounded to DECIMALES_PRECIO places before display, so TOTALIZA works
            ' with exactly the value the user sees.
            txtPrecio_final.Text = Format(Redondeo(valor, DECIMALES_PRECIO), FORMATO_PRECIO)
            TOTALIZA()
        End If

    End Sub

    Private Sub txtPorcentaje_bonificacion_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPorcentaje_bonificacion.GotFocus

        txtPorcentaje_bonificacion.SelectAll()

    End Sub

    Private Sub txtPorcentaje_bonificacion_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPorcentaje_bonificacion.KeyPress

        KeyPressed(e, 1)

    End Sub

    Private Sub txtPorcentaje_bonificacion_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPorcentaje_bonificacion.LostFocus

        Dim valor As Decimal
        If Decimal.TryParse(txtPorcentaje_bonificacion.Text, valor) = True Then
            ' Two decimals are enough here because this is a percentage, not a price.
            txtPorcentaje_bonificacion.Text = Format(valor, "0.00")
            TOTALIZA()
        End If

    End Sub

    Private Sub cmdBuscarConcepto_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdBuscar_item_venta.Click

        ' The search returns the chosen code, or an empty string when nothing is picked, in which
        ' case focus simply returns to the code box.
        Dim re As String = oBuscar_items_venta_con_precio.Facil(PARAMETRO_CODIGO_LISTA_PRECIOS)
        txtCodigo.Focus()
        If re <> "" Then
            txtCodigo.Text = re
            ' Reuses the LostFocus handler to load the picked item. The TAB sent afterwards moves
            ' focus on from the code box.
            txtCodigo_LostFocus(sender, e)
            txtCodigo.Focus()
            SendKeys.Send("{TAB}")
        End If

    End Sub

    Private Sub cmdAceptar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdAceptar.Click

        Dim valor As Decimal
        Dim bvalor As Byte

        ' Each check below shows a message, moves focus to the field at fault where there is one,
        ' and leaves CANCELADO True with the form still open.
        If Not EXISTE(txtCodigo.Text) Then
            MessageBox.Show("Concepto inexistente.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtCodigo.Focus()
            Exit Sub
        End If
        If Decimal.TryParse(txtPrecio_final.Text, valor) = False Then
            MessageBox.Show("Precio inválido.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtPrecio_final.Focus()
            Exit Sub
        End If

        If Decimal.TryParse(txtCantidad.Text, valor) = False Then
            MessageBox.Show("Cantidad inválida.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtCantidad.Focus()
            Exit Sub
        End If
        If Decimal.TryParse(txtPorcentaje_bonificacion.Text, valor) = False Then
            MessageBox.Show("Porcentaje de bonificación inválido.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtPorcentaje_bonificacion.Focus()
            Exit Sub
        End If
        ' Type 99 blocks saving for any company, before the company's VAT condition is checked.
        If Byte.Parse(txtTipo_porcentaje_iva.Text) = 99 Then
            MessageBox.Show("Debe configurar el porcentaje de IVA. El valor actual es Monotributista.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        ' Example: with 5 units already imputed, a quantity of 3 is rejected. For negative
        ' quantities the test flips, so with -5 imputed, a quantity of -3 is rejected.
        If Decimal.Parse(txtCantidad.Text) >= 0 Then
            If PARAMETRO_CANTIDAD_REMITIDO > Decimal.Parse(txtCantidad.Text) Then
                oMessageBox.MostrarError("No admitido porque existen imputaciones por " & PARAMETRO_CANTIDAD_REMITIDO.ToString & " superior a la cantidad ingresada.", "Modificar renglón.", "Incremente la cantidad o elimine imputaciones de remitos a esta factura.", Nothing)
                Exit Sub
            End If
        Else
            If PARAMETRO_CANTIDAD_REMITIDO < Decimal.Parse(txtCantidad.Text) Then
                oMessageBox.MostrarError("No admitido porque existen imputaciones por " & PARAMETRO_CANTIDAD_REMITIDO.ToString & " superior a la cantidad ingresada.", "Modificar renglón.", "Incremente la cantidad o elimine imputaciones de remitos a esta factura.", Nothing)
                Exit Sub
            End If
        End If


        ' A company registered for VAT cannot save a line with type 0 or 99.
        If oTABLA_CUITS.SELECT_CONDICION_IVA(REGISTRO_CUIT) = TiposCondicionIvaEmpresasENUM.Inscripta Then
            bvalor = Byte.Parse(txtTipo_porcentaje_iva.Text)
            If bvalor = 0 Or bvalor = 99 Then
                oMessageBox.MostrarError("El tipo de alícuota IVA no es correcto.", "MOVIMIENTOS > VENTAS > FACTURAS > ITEMS > Grabar", "", Nothing)
                Exit Sub
            End If
        End If

        ' Recomputed before the checks below read txtImporte_total.
        TOTALIZA()

        'VERIFICA QUE EL PRECIO DEL ITEM MICRO, NORMAL NO SUPERE EL DE ARTICULOS VARIOS
        If PARAMETRO_REGISTRO_PERFIL_VENTA <> Integer.MinValue Then
            ' An item with price 0 in the selected list takes a typed price. That price may not
            ' exceed the sale profile's maximum: with a maximum of 5000, a price of 6000 is
            ' refused.
            If oTABLA_ITEMS_VENTA_PRECIOS.SELECT_PRECIO(txtCodigo.Text, PARAMETRO_CODIGO_LISTA_PRECIOS) = 0 Then
                If Decimal.Parse(txtPrecio_final.Text) > oTABLA_PERFILES_VENTA.SELECT_MAXIMO_MONTO_ARTICULOS_VARIOS(PARAMETRO_REGISTRO_PERFIL_VENTA) Then
                    oMessageBox.MostrarError("El precio supera el máximo admintido para artículos varios.", "Nuevo item de venta en facturación.", "Debe agregar un código con precio distinto de cero para el artículo que pretende vender.", Nothing)
                    Exit Sub
                End If
            End If
        End If

        If CType(txtImporte_total.Text, Decimal) = 0 Then
            ' A zero total needs explicit confirmation; the default button is No.
            If MessageBox.Show("El importe total resultó cero." & vbCrLf & vbCrLf &
                               "Ignorar y continuar?", "ATENCION", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = DialogResult.No Then
                Exit Sub
            End If
        End If

        ' Items that have stock types need one picked in the search dialog. Leaving the pick empty
        ' aborts the save and keeps the form open.
        If oTABLA_ITEMS_VENTA_TIPOS_ITEM_STOCK.EXISTE(txtCodigo.Text) = True Then
            oBuscarTiposItemStock.Buscar(txtCodigo.Text)
            If oBuscarTiposItemStock.TIPO = String.Empty Then Exit Sub
            TIPO_ITEM_STOCK = oBuscarTiposItemStock.TIPO
        Else
            TIPO_ITEM_STOCK = String.Empty
        End If

        CANCELADO = False

        ' Hide instead of Close keeps the instance alive, so the caller can still read CANCELADO,
        ' TIPO_ITEM_STOCK and the public functions.
        Hide()

    End Sub

    Private Sub cmdCancelar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCancelar.Click

        CANCELADO = True
        Hide()

    End Sub

    Private Sub cmdBuscarTipoUnidadMedida_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdBuscarTipoUnidadMedida.Click

        ' The default instance is shown modally, its result is copied only if it was not
        ' cancelled, and it is disposed in every case.
        With frmBuscar_tipo_unidad_medida
            .ShowDialog()
            If .cancelado = False Then
                txtTipo_unidad_medida.Text = .tipo.ToString
                txtUnidad_medida.Text = oTIPOS_UNIDAD_MEDIDA.SELECT_DESCRIPCION(.tipo)
            End If
            .Dispose()
        End With

    End Sub

    Private Sub txtDescripcion_GotFocus(sender As Object, e As EventArgs) Handles txtDescripcion.GotFocus
        ' Puts the caret at the end instead of selecting all the text, so the user can append to
        ' the loaded description.
        txtDescripcion.SelectionStart = txtDescripcion.Text.Length
    End Sub

    Private Sub txtDescripcion_KeyDown(sender As Object, e As KeyEventArgs) Handles txtDescripcion.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
        End If
    End Sub

    Private Sub txtDescripcion_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDescripcion.KeyPress

        KeyPressed(e, 3)

    End Sub

    Private Sub txtCodigo_actividad_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)

        KeyPressed(e, 0)

    End Sub

    Private Sub txtDescripcion_TextChanged(sender As Object, e As EventArgs) Handles txtDescripcion.TextChanged
        ' Shows a live "length of MaxLength" counter while the description is typed.
        txtLongitud_descripcion.Text = txtDescripcion.Text.Length & " de " & txtDescripcion.MaxLength
    End Sub

    Private Sub txtPorcentaje_bonificacion_TextChanged(sender As Object, e As EventArgs) Handles txtPorcentaje_bonificacion.TextChanged
        ' The ActiveControl test makes only the user's typing clear the amount. A percentage
        ' written by code while focus is elsewhere leaves the amount alone.
        If Me.ActiveControl Is txtPorcentaje_bonificacion Then
            txtImporte_bonificacion.Text = Format(0, "###,###,##0.00")
        End If
    End Sub

    Private Sub txtImporte_bonificacion_TextChanged(sender As Object, e As EventArgs) Handles txtImporte_bonificacion.TextChanged
        ' Typing an amount zeroes the percentage, so TOTALIZA takes the amount as entered instead
        ' of recalculating it.
        If Me.ActiveControl Is txtImporte_bonificacion Then
            txtPorcentaje_bonificacion.Text = Format(0, "0.00")
        End If
    End Sub

    Private Sub txtImporte_bonificacion_GotFocus(sender As Object, e As EventArgs) Handles txtImporte_bonificacion.GotFocus
        txtImporte_bonificacion.SelectAll()
    End Sub

    Private Sub txtImporte_bonificacion_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtImporte_bonificacion.KeyPress
        KeyPressed(e, 1)
    End Sub

    Private Sub txtImporte_bonificacion_LostFocus(sender As Object, e As EventArgs) Handles txtImporte_bonificacion.LostFocus
        Dim valor As Decimal
        If Decimal.TryParse(txtImporte_bonificacion.Text, valor) = True Then
            txtImporte_bonificacion.Text = Format(valor, "0.00")
            TOTALIZA()
        End If
    End Sub

    ''' <summary>
    ''' Looks for the net price in this order: the client's own price, then the selected price list,
    ''' otherwise 0. With no client set it returns 0 and does not touch the status label.
    ''' </summary>
    Private Function PrecioNetoItemVenta() As Decimal

        Dim pv_transaccion_neto As Decimal

        If PARAMETRO_NUMERO_CLIENTE <> 0 Then
            If oTABLA_CLIENTES_ITEMS_PRECIOS.EXISTE(PARAMETRO_NUMERO_CLIENTE, txtCodigo.Text) = True Then
                pv_transaccion_neto = oTABLA_CLIENTES_ITEMS_PRECIOS.SELECT_TABLA_CLIENTES_ITEMS_PRECIOS_PRECIO(PARAMETRO_NUMERO_CLIENTE, txtCodigo.Text)
                EstadoPrecioToolStripStatusLabel1.Text = "El precio se encontró en la lista de precios por cliente"
            Else
                If PARAMETRO_CODIGO_LISTA_PRECIOS = Integer.MinValue Then
                    ' Nothing assigned to a Decimal is 0, so this branch returns zero.
                    pv_transaccion_neto = Nothing
                    EstadoPrecioToolStripStatusLabel1.Text = "No estableció el código de lista de precios"
                    Return pv_transaccion_neto
                End If
                If oTABLA_ITEMS_VENTA_PRECIOS.EXISTE(txtCodigo.Text, PARAMETRO_CODIGO_LISTA_PRECIOS) = True Then
                    pv_transaccion_neto = oTABLA_ITEMS_VENTA_PRECIOS.SELECT_PRECIO(txtCodigo.Text, PARAMETRO_CODIGO_LISTA_PRECIOS)
                    EstadoPrecioToolStripStatusLabel1.Text = "El precio se encontró en la lista de precios"
                Else
                    pv_transaccion_neto = 0
                    EstadoPrecioToolStripStatusLabel1.Text = "El precio no fue encontrado"
                End If
            End If
        End If

        Return pv_transaccion_neto

    End Function

    ''' <summary>
    ''' Removes VAT and the internal tax percentage from the discount amount. With 121 at 21% VAT
    ''' and 0% internal tax, the result is 121 / 1.21 = 100. It returns Decimal.MinValue when the
    ''' amount box does not parse.
    ''' </summary>
    Public Function IMPORTE_BONIFICACION_NETO() As Decimal

        Dim PRECIO_NETO_ARTICULO_BONIFICADO As Decimal
        Dim valor As Decimal

        If Decimal.TryParse(txtImporte_bonificacion.Text, valor) = False Then
            Return Decimal.MinValue
        End If

        PRECIO_NETO_ARTICULO_BONIFICADO = valor / (1 + (Decimal.Parse(txtPorcentaje_iva.Text) / 100) +
                                                   (Decimal.Parse(txtPorcentaje_impuesto_interno.Text) / 100))

        Return PRECIO_NETO_ARTICULO_BONIFICADO

    End Function

    ''' <summary>
    ''' Builds the final price from the looked-up net price and the tax boxes. Any box that does not
    ''' parse throws, because Decimal.Parse is used.
    ''' </summary>
    Private Function PRECIO_FINAL() As Decimal

        Dim PORCENTAJE_IMP_INT As Decimal = Decimal.Parse(txtPorcentaje_impuesto_interno.Text)
        Dim IMP_INT_FIJO As Decimal = Decimal.Parse(txtImpuesto_interno_fijo.Text)
        Dim IMP_ICLGYN As Decimal = Decimal.Parse(txtImpuesto_iclygn.Text)
        Dim IMP_TH As Decimal = Decimal.Parse(txtImpuesto_th.Text)
        Dim PORCENTAJE_IVA As Decimal = Decimal.Parse(txtPorcentaje_iva.Text)

        Return CALCULA_PRECIO_FINAL(PrecioNetoItemVenta(), PORCENTAJE_IVA, PORCENTAJE_IMP_INT, IMP_INT_FIJO, IMP_ICLGYN, IMP_TH)

    End Function

    ''' <summary>
    ''' Works the other way from PRECIO_FINAL: it recovers the net price from the final price shown,
    ''' so a price the user typed is turned back into a net value.
    ''' </summary>
    Public Function PRECIO_NETO() As Decimal

        Dim PRECIO_FINAL As Decimal = Decimal.Parse(txtPrecio_final.Text)
        Dim PORCENTAJE_IMP_INT As Decimal = Decimal.Parse(txtPorcentaje_impuesto_interno.Text)
        Dim IMP_INT_FIJO As Decimal = Decimal.Parse(txtImpuesto_interno_fijo.Text)
        Dim IMP_ICLGYN As Decimal = Decimal.Parse(txtImpuesto_iclygn.Text)
        Dim IMP_TH As Decimal = Decimal.Parse(txtImpuesto_th.Text)
        Dim PORCENTAJE_IVA As Decimal = Decimal.Parse(txtPorcentaje_iva.Text)

        Return CALCULA_PRECIO_NETO(PRECIO_FINAL, PORCENTAJE_IVA, PORCENTAJE_IMP_INT, IMP_INT_FIJO, IMP_ICLGYN, IMP_TH)

    End Function

    ''' <summary>
    ''' The total is price × quantity − discount. If any of the four inputs fails to parse, the
    ''' total box is left unchanged.
    ''' </summary>
    Private Sub TOTALIZA()

        Dim PRECIO_FINAL As Decimal
        Dim CANTIDAD As Decimal
        Dim PORCENTAJE_BONIFICACION As Decimal
        Dim IMPORTE_BONIFICACION As Decimal
        ' PORCENTAJE_IMP_INT here holds the fixed internal tax from txtImpuesto_interno_fijo,
        ' which is subtracted from the price before the discount percentage is applied.
        Dim PORCENTAJE_IMP_INT As Decimal = Decimal.Parse(txtImpuesto_interno_fijo.Text)
        Dim IMP_ICLGYN As Decimal = Decimal.Parse(txtImpuesto_iclygn.Text)
        Dim IMP_TH As Decimal = Decimal.Parse(txtImpuesto_th.Text)


        If Decimal.TryParse(txtPrecio_final.Text, PRECIO_FINAL) Then
            If Decimal.TryParse(txtCantidad.Text, CANTIDAD) Then
                If Decimal.TryParse(txtPorcentaje_bonificacion.Text, PORCENTAJE_BONIFICACION) Then
                    If Decimal.TryParse(txtImporte_bonificacion.Text, IMPORTE_BONIFICACION) Then

                        ' Example: price 121, fixed taxes 0, quantity 2 and 10% give a discount of
                        ' 24.20 and a total of 242 − 24.20 = 217.80. A zero percentage keeps the
                        ' typed amount instead.
                        If PORCENTAJE_BONIFICACION <> 0 Then
                            IMPORTE_BONIFICACION = Redondeo(((PRECIO_FINAL - PORCENTAJE_IMP_INT - IMP_ICLGYN - IMP_TH) * CANTIDAD * PORCENTAJE_BONIFICACION) / 100, 2)
                            txtImporte_bonificacion.Text = Format(IMPORTE_BONIFICACION, "###,###,##0.00")
                        Else
                            IMPORTE_BONIFICACION = Decimal.Parse(txtImporte_bonificacion.Text)
                        End If
                        txtImporte_total.Text = Format(PRECIO_FINAL * CANTIDAD - IMPORTE_BONIFICACION, "###,###,##0.00")

                    End If
                End If
            End If
        End If

    End Sub

End Class

' Adds weighed-product lines to the point-of-sale ticket from scanned barcodes, and reverses the
' last ticket line. A scanned code is cut into a PLU segment and a value segment; the PLU resolves
' to an internal item code, and the item row is read from TABLA_ITEMS_VENTA. The company's
' weighed-code data type and the item's barcode type then decide whether the value is read as an
' amount, a quantity or a weight. Each path yields a final unit price and a quantity, which pass
' through the limit checks and optional instant fiscal printing before ADD_ITEM and TOTALIZA. Both
' routines share the RENGLON counter, which is incremented before every ADD_ITEM, and both move
' the binding source bs onto the new row.
Imports Fenix_Mensajes_Pantalla
Imports Fenix_Mensajes_Pantalla.oMessageBox
Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.mDB
Imports Fenix_Datos_GT.oTABLA_CONSTANTES
Imports Fenix_Datos_GT.mTiposGeneral

Imports Fenix_Datos_GT.mVariablesGlobales
Imports Fenix_Datos_GT.oTABLA_CUITS
Imports ZenlaNix.oConfiguracionLocalEmpresa
Imports Fenix_Codigo_Impuestos_Dinamico_GT
Imports Fenix_Datos_GT.oTABLA_SUCURSALES_CONFIGURACION_LOCAL

Imports System.Data.SqlClient
Imports GALBERIX.oPV_Movimientos_punto_venta_impresion_fiscal

Partial Public Class frmPV_Movimientos_punto_de_venta
    Inherits System.Windows.Forms.Form

#Region "Pesables"

    Private Sub ParseEscanerAddItemPesable(ByVal codigo_escanner As String)
        Dim CODIGO_PLU As String = ""
        Dim CODIGO As String = ""
        Dim DESCRIPCION_TIQUE As String = ""
        Dim UNIDAD_MEDIDA As String

        Dim PRECIO As Decimal
        Dim TIPO_PORCENTAJE_IVA As TiposPorcentajeIvaENUM
        Dim PORCENTAJE_IVA As Decimal
        Dim PORCENTAJE_IMPUESTO_INTERNO As Decimal
        Dim IMPUESTO_INTERNO_FIJO As Decimal
        Dim IMPUESTO_ICLYGN As Decimal
        Dim IMPUESTO_TH As Decimal

        Dim PORCENTAJE_BONIFICACION As Decimal
        Dim CODIGO_LISTA_PRECIOS As Integer
        Dim PRECIO_MANUAL As Decimal
        Dim CANTIDAD As Decimal

        Dim BULTO As Boolean

        Dim TIPO_CODIGO_BARRA As TiposCodigoBarraENUM

        ' These parses throw if the text boxes are not numeric. The quantity read here only
        ' matters as the scale-price lookup quantity in the last branch; every other branch
        ' overwrites CANTIDAD.
        PORCENTAJE_BONIFICACION = Decimal.Parse(Me.txtPorcentaje_bonificacion.Text)
        CODIGO_LISTA_PRECIOS = Integer.Parse(Me.txtCodigo_lista_precios.Text)
        CANTIDAD = Decimal.Parse(Me.txtCantidad.Text)

        'Verifico que cumpla con la cantidad de digitos
        If codigo_escanner.Length < 12 Then
            ' Codes shorter than 12 characters stop here, before any Substring slicing is
            ' attempted.
            oMessageBox.MostrarError("Código pesable de longitud menor a 13.", "PUNTO DE VENTA > TIQUE CONSUMIDOR FINAL", "", Nothing)
            Exit Sub
        End If

        ' The code is laid out as prefix, then LONGITUD_PLU_BARRAS_PESABLES characters of PLU,
        ' then LONGITUD_IMPORTE_BARRAS_PESABLES characters of value. For example, with a
        ' 2-character prefix and a 5-character PLU, the PLU is characters 2 to 6 and the value
        ' starts at index 7.
        Dim longitud_prefijo As Integer = PREFIJO_CODIGO_BARRA_PESABLES.Length

        ' Round-tripping through Integer.Parse drops leading zeros, so "00123" becomes "123"
        ' before the barcode lookup, and an all-zero segment becomes "0". A non-numeric segment
        ' throws.
        CODIGO_PLU = Integer.Parse(codigo_escanner.Substring(longitud_prefijo, LONGITUD_PLU_BARRAS_PESABLES)).ToString.Trim


        ' The value stays a string here and is only parsed after the item row is read, so a
        ' malformed value is reported after the database lookups.
        Dim VALOR_IMPORTE As String = codigo_escanner.Substring(longitud_prefijo + LONGITUD_PLU_BARRAS_PESABLES, LONGITUD_IMPORTE_BARRAS_PESABLES)

        ' A PLU of zero carries no item, so the department search dialog chooses one instead; an
        ' empty CODIGO from that dialog means the user cancelled.
        If Integer.Parse(CODIGO_PLU) <> 0 Then
            'Busco el codigo por el codigo de barras en la tabla de codigos de barra
            If Not oTABLA_ITEMS_VENTA.EXISTE_CODIGO_BARRAS(TiposCodigoBarraENUM.EAN13_codigo_pesable, CODIGO_PLU) Then
                oMessageBox.MostrarError("Código de PLU " & CODIGO_PLU & " incorrecto.", "PUNTO DE VENTA > VENTAS CONSUMIDOR FINAL > Codigo pesable", "", Nothing)
                Exit Sub
            End If
            'obtengo el codigo interno a partir de la tabla de codigos de barras
            CODIGO = oTABLA_ITEMS_VENTA.SELECT_CODIGO_POR_CODIGO_BARRAS(TiposCodigoBarraENUM.EAN13_codigo_pesable, CODIGO_PLU)
        Else
            ' cuando es el codigo interno llamo al form de busqueda
            oBuscar_items_venta_sin_precio.BuscarDepartamento()
            If oBuscar_items_venta_sin_precio.CODIGO = "" Then
                Exit Sub
            End If
            'codigo
            CODIGO = oBuscar_items_venta_sin_precio.CODIGO
        End If

        'leo el producto
        Dim table As New DataTable
        ' The query is parameterized by company register and item code, and only the first
        ' returned row is used below.
        Using conn As New SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            conn.Open()
            Using adapter As New Data.SqlClient.SqlDataAdapter("SELECT * FROM TABLA_ITEMS_VENTA WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND CODIGO = @CODIGO", conn)
                adapter.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                adapter.SelectCommand.Parameters.AddWithValue("@CODIGO", CODIGO)
                adapter.Fill(table)
                If table.Rows.Count = 0 Then
                    MessageBox.Show("Código de producto pesable inexistente.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If
            End Using
        End Using
        Dim row As DataRow = table.Rows(0)
        ' When the ticket description is empty, the first 20 characters of the full description
        ' are used instead.
        If Not row("DESCRIPCION_TIQUE").ToString() = "" Then
            DESCRIPCION_TIQUE = row("DESCRIPCION_TIQUE").ToString()
        Else
            DESCRIPCION_TIQUE = Microsoft.VisualBasic.Left(row("DESCRIPCION").ToString(), 20)
        End If

        UNIDAD_MEDIDA = row("UNIDAD_MEDIDA").ToString

        ' Two IVA rates are kept. PORCENTAJE_IVA is the rate applied to this sale, chosen from the
        ' customer's IVA condition and the item. The rate computed a few lines below is the item's
        ' own stored rate, which the amount branches use to convert the scanned amount from one
        ' rate to the other.
        Dim TIPO_PORCENTAJE_A_APLICAR As TiposPorcentajeIvaENUM = DeterminarTipoPorcentajeIVADcto567ExeptoInscriptos(Me.TIPO_CONDICION_IVA, CODIGO)

        PORCENTAJE_IVA = oTIPOS_PORCENTAJE_IVA.SELECT_PORCENTAJE(TIPO_PORCENTAJE_A_APLICAR)

        TIPO_PORCENTAJE_IVA = CByte(row("TIPO_PORCENTAJE_IVA"))
        'Se van a usar estas variables para calcular el precio neto
        Dim porcentaje_iva_a_calcular_precio_neto As Decimal = oTIPOS_PORCENTAJE_IVA.SELECT_PORCENTAJE(TIPO_PORCENTAJE_IVA)

        PORCENTAJE_IMPUESTO_INTERNO = row("PORCENTAJE_IMPUESTO_INTERNO")

        IMPUESTO_INTERNO_FIJO = row("IMPUESTO_INTERNO_FIJO")

        IMPUESTO_ICLYGN = row("IMPUESTO_ICLYGN")
        IMPUESTO_TH = row("IMPUESTO_TH")
        BULTO = row("BULTO")

        TIPO_CODIGO_BARRA = row("TIPO_CODIGO_BARRA")

        Dim VALOR_IMPORTE_TOTAL As Decimal

        If Not Decimal.TryParse(VALOR_IMPORTE, VALOR_IMPORTE_TOTAL) = True Then
            oMessageBox.MostrarError("El código no tenía el formato correcto.", "PUNTO DE VENTA > MOVIMIENOTS > Parse datos del escaner", "", Nothing)
            Exit Sub
        End If

        ' Data type 1 with a weighed-code item treats the value segment as a sale amount, as the
        ' trailing remark says, and derives the quantity from it.
        If oTABLA_CUITS.SELECT_TIPO_DATO_CODIGO_PESABLES(mDB.REGISTRO_CUIT) = 1 And TIPO_CODIGO_BARRA = TiposCodigoBarraENUM.EAN13_codigo_pesable Then 'VALOR IMPORTE TOTAL

            Dim Importe_neto As Decimal

            ' The scanned value is scaled by the configured decimals, stripped of the item's IVA
            ' and re-grossed with the applied IVA. For example, value 01210 with 2 decimals gives
            ' 12.10; with an item rate of 21 and an applied rate of 10.5, 12.10 / 1.21 * 1.105 =
            ' 11.05. When the two rates are equal the amount is unchanged.
            Importe_neto = (VALOR_IMPORTE_TOTAL / CDec(10 ^ (oTABLA_CUITS.SELECT_DECIMALES_CODIGOS_PESABLES(mDB.REGISTRO_CUIT)))) / (1 + (porcentaje_iva_a_calcular_precio_neto / 100)) * (1 + (PORCENTAJE_IVA / 100))

            If Importe_neto <= Decimal.Zero Then
                MessageBox.Show("El importe total de venta del pesable arrojo cero o negativo.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
            ' With a list price, the discounted final unit price is computed and the quantity
            ' becomes amount / price. For example, a final price of 20.00 with 10% discount gives
            ' 18.00, and 11.05 / 18.00 is about 0.6139 before rounding to DECIMALES_CANTIDAD.
            PRECIO = oTABLA_ITEMS_VENTA_PRECIOS.SELECT_PRECIO(CODIGO, Integer.Parse(Me.txtCodigo_lista_precios.Text))
            If PRECIO <> Decimal.Zero Then
                PRECIO_MANUAL = (Redondeo(CALCULA_PRECIO_FINAL(PRECIO,
                                                              PORCENTAJE_IVA,
                                                              PORCENTAJE_IMPUESTO_INTERNO,
                                                              IMPUESTO_INTERNO_FIJO,
                                                              IMPUESTO_ICLYGN,
                                                              IMPUESTO_TH), 2) * (1 - (PORCENTAJE_BONIFICACION / 100)))
                CANTIDAD = Redondeo(Importe_neto / PRECIO_MANUAL, DECIMALES_CANTIDAD)
            Else

                ' Without a list price, the whole amount becomes the unit price with quantity 1,
                ' and the net price is back-calculated from it.
                PRECIO = Redondeo(CALCULA_PRECIO_NETO(Importe_neto,
                                                     PORCENTAJE_IVA,
                                                     PORCENTAJE_IMPUESTO_INTERNO,
                                                     IMPUESTO_INTERNO_FIJO,
                                                     IMPUESTO_ICLYGN,
                                                     IMPUESTO_TH), 2)

                PRECIO_MANUAL = Importe_neto

                CANTIDAD = 1.0
            End If

            ' This check and the next keep zero-price or zero-quantity lines off the ticket; a
            ' tiny amount over a large price can round CANTIDAD to zero.
            If PRECIO_MANUAL = Decimal.Zero Then
                oMessageBox.MostrarError("No fue posible incluir el código debido a que el precio resultó cero.", "MOVIMIENTOS > PUNTO DE VENTA > Código de barras pesables.", "", Nothing)
                Exit Sub
            End If

            If CANTIDAD = Decimal.Zero Then
                MessageBox.Show("La cantidad no puede ser cero.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

        ElseIf oTABLA_CUITS.SELECT_TIPO_DATO_CODIGO_PESABLES(mDB.REGISTRO_CUIT) = 1 And TIPO_CODIGO_BARRA = TiposCodigoBarraENUM.EAN13_codigo_interno Then 'VALOR_IMPORTE_TOTAL
            'en este caso tomamos el perteneciente al item
            PRECIO = oTABLA_ITEMS_VENTA_PRECIOS.SELECT_PRECIO(CODIGO, Integer.Parse(Me.txtCodigo_lista_precios.Text))
            ' This branch makes the same amount-to-quantity computation for items whose barcode
            ' type is the internal code; here the list price is read before the amount check
            ' rather than after it.
            Dim Importe_neto As Decimal
            Importe_neto = (VALOR_IMPORTE_TOTAL / CDec(10 ^ (oTABLA_CUITS.SELECT_DECIMALES_CODIGOS_PESABLES(mDB.REGISTRO_CUIT)))) / (1 + (porcentaje_iva_a_calcular_precio_neto / 100)) * (1 + (PORCENTAJE_IVA / 100))

            If Importe_neto <= Decimal.Zero Then
                MessageBox.Show("El importe total de venta del pesable arrojo cero o negativo.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            If PRECIO <> Decimal.Zero Then
                PRECIO_MANUAL = (Redondeo(CALCULA_PRECIO_FINAL(PRECIO,
                                                              PORCENTAJE_IVA,
                                                              PORCENTAJE_IMPUESTO_INTERNO,
                                                              IMPUESTO_INTERNO_FIJO,
                                                              IMPUESTO_ICLYGN,
                                                              IMPUESTO_TH), 2) * (1 - (PORCENTAJE_BONIFICACION / 100)))
                CANTIDAD = Redondeo(Importe_neto / PRECIO_MANUAL, DECIMALES_CANTIDAD)
            Else

                PRECIO = Redondeo(CALCULA_PRECIO_NETO(Importe_neto,
                                                      PORCENTAJE_IVA,
                                                      PORCENTAJE_IMPUESTO_INTERNO,
                                                      IMPUESTO_INTERNO_FIJO,
                                                      IMPUESTO_ICLYGN,
                                                      IMPUESTO_TH), 2)
                PRECIO_MANUAL = Importe_neto
                CANTIDAD = 1.0
            End If

            If PRECIO_MANUAL = Decimal.Zero Then
                oMessageBox.MostrarError("No fue posible incluir el código debido a que el precio resultó cero.", "MOVIMIENTOS > PUNTO DE VENTA > Código de barras pesables.", "", Nothing)
                Exit Sub
            End If

            If CANTIDAD = Decimal.Zero Then
                MessageBox.Show("La cantidad no puede ser cero.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
        ElseIf oTABLA_CUITS.SELECT_TIPO_DATO_CODIGO_PESABLES(mDB.REGISTRO_CUIT) = 2 And TIPO_CODIGO_BARRA = TiposCodigoBarraENUM.EAN13_codigo_interno Then
            ' Data type 2 with an internal-code item uses the value segment directly as the
            ' quantity, with no decimal scaling, and that quantity selects the price scale. When
            ' the scale gives zero, the plain list price is used instead.
            CANTIDAD = VALOR_IMPORTE_TOTAL
            PRECIO = oTABLA_ITEMS_VENTA_PRECIOS_ESCALAS.SELECT_PRECIO(CODIGO, Integer.Parse(Me.txtCodigo_lista_precios.Text), CANTIDAD)
            If PRECIO = Decimal.Zero Then 'si el precio vino en cero intento sacar el precio unitario del item
                PRECIO = oTABLA_ITEMS_VENTA_PRECIOS.SELECT_PRECIO(CODIGO, Integer.Parse(Me.txtCodigo_lista_precios.Text))
            End If
            ' The final price is rounded to 2 decimals before the discount factor is applied. For
            ' example, 20.00 with 10% gives 18.00.
            PRECIO_MANUAL = (Redondeo(CALCULA_PRECIO_FINAL(PRECIO,
                                                          PORCENTAJE_IVA,
                                                          PORCENTAJE_IMPUESTO_INTERNO,
                                                          IMPUESTO_INTERNO_FIJO,
                                                          IMPUESTO_ICLYGN,
                                                          IMPUESTO_TH), 2) * (1 - (PORCENTAJE_BONIFICACION / 100)))
            If PRECIO_MANUAL = Decimal.Zero Then
                oMessageBox.MostrarError("No fue posible incluir el código debido a que el precio resultó cero.", "MOVIMIENTOS > PUNTO DE VENTA > Código de barras pesables.", "", Nothing)
                Exit Sub
            End If
            If CANTIDAD = Decimal.Zero Then
                MessageBox.Show("La cantidad no puede ser cero.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
        Else
            'con el precio final hago una regla de 3 para sacar la cantidad, que me de 100 g
            PRECIO = oTABLA_ITEMS_VENTA_PRECIOS_ESCALAS.SELECT_PRECIO(CODIGO, Integer.Parse(Me.txtCodigo_lista_precios.Text), CANTIDAD)
            If PRECIO = Decimal.Zero Then 'si el precio vino en cero intento sacar el precio unitario del item
                PRECIO = oTABLA_ITEMS_VENTA_PRECIOS.SELECT_PRECIO(CODIGO, Integer.Parse(Me.txtCodigo_lista_precios.Text))
            End If
            'y la cantidad puesta y obtengo el precio final
            If Me.txtPrecio.Text = "AUTOMATICO" Then
                ' The literal "AUTOMATICO" in the price box means the price comes from the list;
                ' any other text is taken as a typed final unit price and must parse as a decimal.
                PRECIO_MANUAL = (Redondeo(CALCULA_PRECIO_FINAL(PRECIO,
                                                              PORCENTAJE_IVA,
                                                              PORCENTAJE_IMPUESTO_INTERNO,
                                                              IMPUESTO_INTERNO_FIJO,
                                                              IMPUESTO_ICLYGN,
                                                              IMPUESTO_TH), 2) * (1 - (PORCENTAJE_BONIFICACION / 100)))
            Else
                PRECIO_MANUAL = Decimal.Parse(Me.txtPrecio.Text)
            End If

            If PRECIO_MANUAL = Decimal.Zero Then
                oMessageBox.MostrarError("No fue posible incluir el código debido a que el precio resultó cero.", "MOVIMIENTOS > PUNTO DE VENTA > Código de barras pesables.", "", Nothing)
                Exit Sub
            End If

            ' In this branch the value segment is a weight, so a zero reading is rejected before
            ' the division below.
            If VALOR_IMPORTE_TOTAL = Decimal.Zero Then
                MessageBox.Show("El peso arrojo cero.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
            ' The net price is back-calculated from the chosen final price, so a typed price also
            ' yields a consistent net value.
            PRECIO = Redondeo(CALCULA_PRECIO_NETO(PRECIO_MANUAL,
                                                     PORCENTAJE_IVA,
                                                     PORCENTAJE_IMPUESTO_INTERNO,
                                                     IMPUESTO_INTERNO_FIJO,
                                                     IMPUESTO_ICLYGN,
                                                     IMPUESTO_TH), 2)

            ' The weight is divided by a fixed 1000 rather than by the configured decimals, so a
            ' value of 1250 becomes a quantity of 1.25.
            CANTIDAD = VALOR_IMPORTE_TOTAL / 1000
        End If

        'Tomo el precio final y calculo que bonificacion le corresponde
        'y lo divido por 100 para descomponerlo en la bonificacion
        Dim PRECIO_BONIFICACION As Decimal = Redondeo((((((PRECIO_MANUAL - IMPUESTO_INTERNO_FIJO) - IMPUESTO_ICLYGN) - IMPUESTO_TH) * PORCENTAJE_BONIFICACION) / 100), 2)

        'Punto 6 de la hpja
        'Se realiza este control para mayor precision
        Dim IMPORTE_BONIFICACION As Decimal = Redondeo(PRECIO_BONIFICACION * CANTIDAD, 2)
        ' Fixed taxes are removed before the discount percentage is taken, and each amount is
        ' rounded to 2 decimals. For example, a price of 18.00 with no fixed taxes, 10% and
        ' quantity 0.5 gives a per-unit discount of 1.80, a discount amount of 0.90, 9.00 before
        ' discount and 8.10 after.
        Dim IMPORTE_TOTAL_SIN_BONIFICACION As Decimal = Redondeo(PRECIO_MANUAL * CANTIDAD, 2)
        Dim IMPORTE_TOTAL_CON_BONIFICACION As Decimal = IMPORTE_TOTAL_SIN_BONIFICACION - IMPORTE_BONIFICACION

        Dim TIPO_ITEM_STOCK As String
        'Si es un item de stock
        If oTABLA_ITEMS_VENTA_TIPOS_ITEM_STOCK.EXISTE(CODIGO) Then
            'Si es un tipo de item en stock busco el tipo del item 
            oBuscarTiposItemStock.Buscar(CODIGO)
            ' An empty TIPO means the stock-type chooser was cancelled, so the item is not added.
            If oBuscarTiposItemStock.TIPO = String.Empty Then
                Exit Sub
            Else
                TIPO_ITEM_STOCK = oBuscarTiposItemStock.TIPO
            End If

        Else
            ' Items without stock types carry an empty string into ADD_ITEM and into the printing
            ' calls.
            TIPO_ITEM_STOCK = String.Empty
        End If

        ' The first item opens the fiscal document when the point of sale is closed; if that
        ' fails, nothing further runs.
        If ESTADO_PUNTO_VENTA = TiposEstadoPuntoVentaENUM.Fiscal_cerrado Then
            If Not ABRIR_COMPROBANTE() Then
                Exit Sub
            End If
        End If

        'VERIFICACION DE IMPORTE PROHIBIDO
        If (Decimal.Parse(Me.txtImporte_total.Text) + ((IMPORTE_TOTAL_CON_BONIFICACION))) >= SELECT_IMPORTE_PROHIBIDO_PUNTO_VENTA_MINORISTA() Then
            ' The prohibited amount is a hard stop with no override; it compares the displayed
            ' running total plus this line's discounted total.
            oMessageBox.MostrarError(String.Concat("El importe TOTAL alcanza o supera el importe prohibido de $ ", Format(SELECT_IMPORTE_PROHIBIDO_PUNTO_VENTA_MINORISTA(), "###,###,##0.00"), " parametrizado para tiques consumidor final en punto de venta."), "MOVIMIENTOS > VENTAS > TIQUES", "", Nothing)
            Exit Sub
        End If

        'si el importe total del tique mas el que se quiere ingresar es mayor al parametrizado, pregunta, si no dice que no
        If Me.PASAR_IMPORTE_MAXIMO_EFECTIVO = False And Me.NUMERO_DOCUMENTO = "" And (Decimal.Parse(Me.txtImporte_total.Text) + IMPORTE_TOTAL_CON_BONIFICACION) >= SELECT_IMPORTE_MAXIMO_EFECTIVO() Then

            ' The question is asked only when no customer document is set and the flag is still
            ' False. Answering yes sets the flag, which skips this question for later items while
            ' it stays True.
            If oMessageBox.MostrarPregunta(String.Concat("El importe TOTAL superará el importe máximo de $ ", Format(SELECT_IMPORTE_MAXIMO_EFECTIVO(), "###,###,##0.00"), " para ventas en efectivo sin identificar cliente." & vbCrLf & vbCrLf & "Ignorar y continuar?"), "MOVIMIENTOS > VENTAS > TIQUES", MessageBoxDefaultButton.Button2, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
                Exit Sub
            End If
            PASAR_IMPORTE_MAXIMO_EFECTIVO = True

        End If

        'si el importe total del tique mas el que se quiere ingresar es mayor al parametrizado, pregunta, si no dice que no
        If Me.PASAR_IMPORTE_MAXIMO_TARJETA = False And Me.NUMERO_DOCUMENTO = "" And (Decimal.Parse(Me.txtImporte_total.Text) + IMPORTE_TOTAL_CON_BONIFICACION) >= SELECT_IMPORTE_MAXIMO_TARJETA() Then

            ' This card limit check follows the same pattern and is independent of the cash check,
            ' so both questions can appear for one item.
            If oMessageBox.MostrarPregunta(String.Concat("El importe TOTAL superará el importe máximo de $ ", Format(SELECT_IMPORTE_MAXIMO_TARJETA(), "###,###,##0.00"), " para ventas con tarjeta sin identificar cliente." & vbCrLf & vbCrLf & "Ignorar y continuar?"), "MOVIMIENTOS > VENTAS > TIQUES", MessageBoxDefaultButton.Button2, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
                Exit Sub
            End If
            PASAR_IMPORTE_MAXIMO_TARJETA = True

        End If

        ' Unlike the checks above, this one adds CANTIDAD * PRECIO_MANUAL, which is unrounded and
        ' not reduced by the discount, and it applies whether or not a customer document is set.
        If PASAR_IMPORTES_LIMITES = False And (Decimal.Parse(Me.txtImporte_total.Text) + (CANTIDAD * PRECIO_MANUAL)) >= SELECT_IMPORTE_MAXIMO_TIQUE() Then

            'Se informa por mensaje y se pregunta que hacer
            If oMessageBox.MostrarPregunta(String.Concat("El importe TOTAL alcanza o supera el límite de $ ", Format(SELECT_IMPORTE_MAXIMO_TIQUE(), "###,###,##0.00"), " parametrizado para ventas tique." & vbCrLf & vbCrLf & "Ignorar y continuar ?"), "MOVIMIENTOS > VENTAS > TIQUES", MessageBoxDefaultButton.Button2, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
                Exit Sub
            End If
            PASAR_IMPORTES_LIMITES = True

        End If

        '---- IMPRESION INSTANTANEA----
        'FACTURA (A11 no se controla porque el control se hace antes de ingresar a la grilla)
        If IMPRESION_COMPROBANTE_FISCAL_INSTANTANEA = True AndAlso (TIPO_COMPROBANTE = TiposComprobanteENUM.Fiscal_39_clic_factura_tique Or TIPO_COMPROBANTE = TiposComprobanteENUM.Fiscal_28_e_ticket_factura_B Or TIPO_COMPROBANTE = TiposComprobanteENUM.Fiscal_31_ticket_factura_M) Then
            ' Si es clic factura con posterior impresion de tique
            If TIPO_COMPROBANTE = TiposComprobanteENUM.Fiscal_39_clic_factura_tique Then

                ' With instant printing, the line goes to the fiscal printer before it reaches the
                ' grid. Controls stay disabled during the call, and a failed print re-enables them
                ' and leaves the item out of the ticket.
                Me.Cursor = Cursors.WaitCursor
                DeshabilitarControles()

                If Not IMPRIMIR_RENGLON_TIQUE(DESCRIPCION_TIQUE, CANTIDAD, PRECIO_MANUAL, PRECIO_BONIFICACION, TIPO_PORCENTAJE_A_APLICAR, PORCENTAJE_IVA, PORCENTAJE_IMPUESTO_INTERNO, IMPUESTO_INTERNO_FIJO, IMPUESTO_ICLYGN, IMPUESTO_TH, CODIGO, TIPO_ITEM_STOCK) Then
                    HabilitarControles()
                    Me.Cursor = Cursors.Default
                    Exit Sub
                End If

                HabilitarControles()
                Me.Cursor = Cursors.Default
            ElseIf TIPO_COMPROBANTE = TiposComprobanteENUM.Fiscal_28_e_ticket_factura_B Or TIPO_COMPROBANTE = TiposComprobanteENUM.Fiscal_31_ticket_factura_M Then
                'Si es ticket factura, es en punto de venta
                Me.Cursor = Cursors.WaitCursor
                DeshabilitarControles()

                ' Ticket-invoice B and M comprobantes use the factura B printing routine with the
                ' same arguments as the clic factura path.
                If Not IMPRIMIR_RENGLON_TIQUE_FACTURA_B(DESCRIPCION_TIQUE, CANTIDAD, PRECIO_MANUAL, PRECIO_BONIFICACION, TIPO_PORCENTAJE_A_APLICAR, PORCENTAJE_IVA, PORCENTAJE_IMPUESTO_INTERNO, IMPUESTO_INTERNO_FIJO, IMPUESTO_ICLYGN, IMPUESTO_TH, CODIGO, TIPO_ITEM_STOCK) Then
                    HabilitarControles()
                    Me.Cursor = Cursors.Default
                    Exit Sub
                End If

                HabilitarControles()
                Me.Cursor = Cursors.Default
            End If
        End If

        ' RENGLON is incremented before use so that each line gets a new number, which bs.Find
        ' then uses to place the cursor on the new row.
        RENGLON += 1
        oPV_Movimientos_punto_de_venta.ADD_ITEM(RENGLON, CODIGO, DESCRIPCION_TIQUE, UNIDAD_MEDIDA, CANTIDAD, PRECIO_MANUAL, PORCENTAJE_BONIFICACION, IMPORTE_BONIFICACION, TIPO_PORCENTAJE_A_APLICAR, IMPORTE_TOTAL_CON_BONIFICACION, PORCENTAJE_IMPUESTO_INTERNO, IMPUESTO_INTERNO_FIJO, IMPUESTO_ICLYGN, IMPUESTO_TH, PARAMETRO_TIPO_ACTIVIDAD, CODIGO_LISTA_PRECIOS, TIPO_ITEM_STOCK)
        bs.Position = bs.Find("RENGLON", RENGLON)

        Me.txtDescripcion.Text = row("DESCRIPCION").ToString

        ' The item image file is named after the item's barcode plus ".jpg" and is only shown when
        ' a barcode exists.
        If Not table.Rows(0)("CODIGO_BARRAS").ToString = "" Then
            MostrarImagenItem(table.Rows(0)("CODIGO_BARRAS").ToString & ".jpg")
        End If

        Me.txtEscaner.Focus()

        ' TOTALIZA runs after ADD_ITEM so the totals include the line just added.
        TOTALIZA()

    End Sub

#End Region

#Region "DEVOLUCIONES"
    ''' <summary>
    ''' Reverses the last row in dsTIQUE.ITEMS, which may itself be an earlier return, by appending
    ''' a mirror row. The mirror has negated quantity, discount total and total, but keeps the same
    ''' price, percentages and taxes. Nothing happens when the ticket has no items.
    ''' </summary>
    Private Sub DEVOLUCION_ULTIMO_ITEM_IF()
        If Not oPV_Movimientos_punto_de_venta.dsTIQUE.ITEMS.Count = 0 Then

            Dim ELEMENTO As DataSetMovimientos_puntos_venta_tique.ITEMSRow
            ELEMENTO = oPV_Movimientos_punto_de_venta.dsTIQUE.ITEMS(oPV_Movimientos_punto_de_venta.dsTIQUE.ITEMS.Count - 1)

            Dim CODIGO As String = ELEMENTO("CODIGO").ToString
            Dim DESCRIPCION As String = ELEMENTO("DESCRIPCION").ToString
            Dim UNIDAD_MEDIDA As String = ELEMENTO("UNIDAD_MEDIDA").ToString

            Dim CANTIDAD As Decimal = -CDec(ELEMENTO("CANTIDAD"))
            Dim PRECIO As Decimal = ELEMENTO("PRECIO")
            Dim PORCENTAJE_BONIFICACION As Decimal = ELEMENTO("PORCENTAJE_BONIFICACION")
            ' This is the per-unit discount sent to the fiscal printer; for example, a price of
            ' 20.00 at 10% gives 2.00. The row instead stores the negated stored discount total.
            Dim IMPORTE_BONIFICACION As Decimal = Redondeo((PRECIO * PORCENTAJE_BONIFICACION) / 100, 2)

            Dim IMPORTE_BONIFICACION_TOTAL As Decimal = -CDec(ELEMENTO("IMPORTE_BONIFICACION"))

            Dim TIPO_PORCENTAJE_IVA As TiposPorcentajeIvaENUM = CByte(ELEMENTO("TIPO_PORCENTAJE_IVA"))
            Dim PORCENTAJE_IMPUESTO_INTERNO As Decimal = ELEMENTO("PORCENTAJE_IMPUESTO_INTERNO")
            Dim IMPUESTO_INTERNO_FIJO As Decimal = ELEMENTO("IMPUESTO_INTERNO_FIJO")
            Dim IMPUESTO_ICLYGN As Decimal = ELEMENTO("IMPUESTO_ICLYGN")
            Dim IMPUESTO_TH As Decimal = ELEMENTO("IMPUESTO_TH")
            Dim BULTO As Boolean = ELEMENTO("BULTO")
            Dim IMPORTE_TOTAL As Decimal = -CDec(ELEMENTO("IMPORTE_TOTAL"))
            Dim TIPO_ITEM_STOCK As String = ELEMENTO("TIPO_ITEM_STOCK").ToString

            'Imprimir instantaneamente
            'Realiza la devolucion del ultimo item ingresado en facturas nofiscales homologadas y facturas B
            If IMPRESION_COMPROBANTE_FISCAL_INSTANTANEA = False OrElse Me.TIPO_COMPROBANTE = TiposComprobanteENUM.Fiscal_amarillo_tique_01_en_B OrElse oPV_Movimientos_punto_venta_impresion_fiscal.DEVOLUCION_ULTIMO_ITEM(DESCRIPCION, Math.Abs(CANTIDAD), PRECIO, IMPORTE_BONIFICACION, TIPO_PORCENTAJE_IVA, PORCENTAJE_IMPUESTO_INTERNO, IMPUESTO_INTERNO_FIJO, IMPUESTO_ICLYGN, IMPUESTO_TH, CODIGO) Then
                ' The short-circuit means the fiscal return is printed only when instant printing
                ' is on and the comprobante is not Fiscal_amarillo_tique_01_en_B. The printer gets
                ' the absolute quantity, and if it reports failure no mirror row is added.
                Me.txtDescripcion.Text = DESCRIPCION

                RENGLON += 1

                ' The price-list code is taken from the current text box, not from the reversed
                ' row.
                oPV_Movimientos_punto_de_venta.ADD_ITEM(RENGLON, CODIGO, DESCRIPCION, UNIDAD_MEDIDA, CANTIDAD, PRECIO, PORCENTAJE_BONIFICACION, IMPORTE_BONIFICACION_TOTAL, TIPO_PORCENTAJE_IVA, IMPORTE_TOTAL, PORCENTAJE_IMPUESTO_INTERNO, IMPUESTO_INTERNO_FIJO, IMPUESTO_ICLYGN, IMPUESTO_TH, PARAMETRO_TIPO_ACTIVIDAD, Integer.Parse(Me.txtCodigo_lista_precios.Text), TIPO_ITEM_STOCK)
                bs.Position = bs.Find("RENGLON", RENGLON)

                TOTALIZA()

                ' The item variables are reset only after a successful return, once totals are
                ' recomputed.
                ResetVariablesItem()

            End If


        End If

    End Sub

#End Region

End Class

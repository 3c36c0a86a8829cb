' Turns text typed or scanned into txtEscaner into item rows of the sales order. A leading
' asterisk sets the pending quantity, a leading apostrophe gives an item code, and anything else
' is read as a barcode; 13-character codes starting with PREFIJO_CODIGO_BARRA_PESABLES are treated
' as weighable-product labels. ParseEscaner sends each case to ParseEscanerCodigoNormal or
' ParseEscanerCodigoPesables, which price the item from the selected list with an IVA type chosen
' from the client's condition and pass the result to ADD_ITEM, which appends a row to dtITEMS and
' recalculates totals. The quantity carries over between scans in
' CantidadEscaner2ToolStripStatusLabel: the normal path reads it, while the asterisk case and each
' weighable label write it. Context-menu handlers fill the client fields from a new client, a
' client search or the AFIP registry service.
Imports Fenix_Datos_GT
Imports Fenix_Mensajes_Pantalla
Partial Public Class frmMovimientos_ventas_pedidos_grabar
    Inherits System.Windows.Forms.Form

#Region "Variablas globales"
#End Region

#Region "Codigo escaner"
    Private Sub ParseEscaner()
        ' Trims the box in place, so every later length and substring check works on the trimmed
        ' text; an empty or blank entry ends here and the box is left as it is.
        txtEscaner.Text = txtEscaner.Text.Trim
        If txtEscaner.Text.Length = 0 Then Exit Sub

        'CASO 1
        'Es un cambio de cantidad.
        '- Lectura del codigo y actualizacion de la cantidad en el lbl de cantidad.
        '- Vaciado de la caja de texto.
        'P.ej.: *4000 -->  se establece la cantidad 4
        If txtEscaner.Text.Substring(0, 1) = "*" Then
            Dim expected_cantidad As Decimal
            ' Everything after the asterisk goes through
            ' ReemplazoPuntoDecimalConSeparadorDecimalWindows before TryParse. If parsing fails,
            ' the label keeps its previous quantity, but the box is still cleared below.
            If Decimal.TryParse(ReemplazoPuntoDecimalConSeparadorDecimalWindows(txtEscaner.Text.Substring(1, txtEscaner.Text.Length - 1)), expected_cantidad) Then
                ' The quantity is rounded to DECIMALES_CANTIDAD and stored as formatted text,
                ' because ParseEscanerCodigoNormal later reads it back with Decimal.Parse.
                CantidadEscaner2ToolStripStatusLabel.Text = Format(Redondeo(expected_cantidad, mVariablesGlobales.DECIMALES_CANTIDAD), mVariablesGlobales.FORMATO_CANTIDAD)
            End If

            txtEscaner.Text = ""
            Exit Sub
        End If

        'CASO 2
        'Código.
        If txtEscaner.Text.Substring(0, 1) = "'" Then
            ' The price-list check comes first, so even a lone apostrophe reports a missing list
            ' and clears the box.
            If txtCodigo_lista_precios.SelectedValue Is Nothing Then
                MessageBox.Show("Debe indicar la lista de precios.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtCodigo_lista_precios.Focus()
                txtEscaner.Text = ""
                Exit Sub
            End If

            ' A lone apostrophe with a list selected exits without clearing, so the box keeps the
            ' apostrophe for the user to complete.
            If txtEscaner.Text.Length = 1 Then Exit Sub
            Dim codigo_escanner As String = txtEscaner.Text.Substring(1, txtEscaner.Text.Length - 1)

            ' The Boolean result is not inspected: whether the item was added or refused, the box
            ' is cleared next.
            ParseEscanerCodigoNormal(codigo_escanner)

            txtEscaner.Text = ""

            Exit Sub
        End If

        'CASO 3
        'Pueden ser códigos numericos o de autoservicio con codigo numerico y hay que buscar la descripcion.
        'sin prefijo y sin imponer longitud máxima
        If txtEscaner.Text.Trim.Length = 0 Then
            Exit Sub
        End If

        'Busco el codigo

        Dim tmp_codigo_es_etiqueta_pesables As Boolean
        ' Only exactly 13 characters can be a weighable label. For example, a 13-character scan
        ' whose first characters equal PREFIJO_CODIGO_BARRA_PESABLES goes to
        ' ParseEscanerCodigoPesables, while a 12- or 14-character scan, or a 13-character one with
        ' another start, is looked up as a product barcode.
        If txtEscaner.Text.Length = 13 Then
            If txtEscaner.Text.Substring(0, PREFIJO_CODIGO_BARRA_PESABLES.Length) = PREFIJO_CODIGO_BARRA_PESABLES Then
                tmp_codigo_es_etiqueta_pesables = True
            Else
                tmp_codigo_es_etiqueta_pesables = False
            End If
        Else
            tmp_codigo_es_etiqueta_pesables = False
        End If

        If Not tmp_codigo_es_etiqueta_pesables Then
            'Tomo el codigo directamente.
            Dim codigo_normal As String = oTABLA_ITEMS_VENTA.SELECT_CODIGO_POR_CODIGO_BARRAS(mTiposGeneral.TiposCodigoBarraENUM.BARRAS_PRODUCTOS, txtEscaner.Text)
            ' An empty string from SELECT_CODIGO_POR_CODIGO_BARRAS means no product barcode
            ' matched, so nothing is loaded and the box is cleared.
            If codigo_normal = "" Then
                oMessageBox.MostrarError("Código de barras inexistente.", "MOVIMIENTOS > PEDIDOS DE VENTA > Escaner", "", Nothing)
                txtEscaner.Text = ""
                Exit Sub
            End If

            'Cargo el item.
            ParseEscanerCodigoNormal(codigo_normal)
        Else
            ' The full 13-character text is passed on, because the PLU and amount offsets in
            ' ParseEscanerCodigoPesables count from the start of the prefix.
            ParseEscanerCodigoPesables(txtEscaner.Text)
        End If

        txtEscaner.Text = ""
    End Sub

    'Buscar en el form principal el metodo Private Sub ParseEscanerCodigoNormal()
    Private Function ParseEscanerCodigoNormal(ByVal escaner As String) As Boolean
        ' Adds one item by code or barcode, priced from the selected list and using the quantity
        ' currently shown in CantidadEscaner2ToolStripStatusLabel. It returns False, without
        ' adding a row, when a control is missing, the code is unknown or the stock-type selection
        ' is left empty.
        Dim PRECIO_NETO As Decimal
        Dim PORCENTAJE_IMPUESTO_INTERNO, PORCENTAJE_IMPUESTO_INTERNO_FIJO, PORCENTAJE_ICLYGN, PORCENTAJE_IMPUESTO_TH As Decimal
        Dim PRECIO_FINAL As Decimal
        Dim TIPO_PORCENTAJE_IVA As mTiposGeneral.TiposPorcentajeIvaENUM
        Dim PORCENTAJE_IVA As Decimal
        Dim DESCRIPCION As String
        Dim cantidad As Decimal
        '9/jun/2011.
        Dim TIPO_ITEM_STOCK As String

        'Controles
        If txtCodigo_lista_precios.SelectedValue Is Nothing Then
            oMessageBox.MostrarError("Código de lista de precios inválido.", "MOVIMIENTOS > VENTAS > FACTURA B > Escaner", "", Nothing)
            txtCodigo_lista_precios.Focus()
            Return False
        End If
        'Verifico que este ingresada la condicion frente al IVA del cliente.
        If txtTipo_condicion_iva.SelectedValue Is Nothing Then
            oMessageBox.MostrarError("No ha seleccionado la condicón frente al IVA.", "MOVIMIENTOS > VENTAS > FACTURA B > Escaner", "", Nothing)
            txtTipo_condicion_iva.Focus()
            Return False
        End If

        '*******************************************
        Dim tmp_escaner As String
        ' A 13-character argument is translated through the product barcode table; any other
        ' length is taken as the item code itself and only checked with EXISTE below.
        If escaner.Length = 13 Then
            'Pregunto si el codigo de barras existe.
            tmp_escaner = oTABLA_ITEMS_VENTA.SELECT_CODIGO_POR_CODIGO_BARRAS(TiposCodigoBarraENUM.BARRAS_PRODUCTOS, escaner)
        Else
            tmp_escaner = escaner
        End If
        If tmp_escaner = "" Then
            MessageBox.Show("Código de barra inexistente.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        Else
            If Not oTABLA_ITEMS_VENTA.EXISTE(tmp_escaner) Then
                oMessageBox.MostrarError("Código inexistente.", "MOVIMIENTOS > FACTURAS", "", Nothing)
                Return False
            End If
        End If

        '*********************************************************************************************
        'En estos controles de renglon.

        'DESCRIPCION
        DESCRIPCION = ""
        Dim tabla_items_venta As New DataTable
        ' The query is parameterized and limited to the current REGISTRO_CUIT. The adapter opens
        ' and closes its own connection during Fill, and Using disposes it afterwards.
        Using adaptador As New SqlClient.SqlDataAdapter("SELECT * FROM TABLA_ITEMS_VENTA WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND CODIGO = @CODIGO", CADENA_CONEXION_SQLSERVER())
            adaptador.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
            adaptador.SelectCommand.Parameters.AddWithValue("@CODIGO", tmp_escaner)
            adaptador.Fill(tabla_items_venta)
        End Using
        ' The first row is read without counting rows, so the code relies on the EXISTE check
        ' above having confirmed the item.
        Dim items_venta_renglon As DataRow = tabla_items_venta.Rows(0)
        DESCRIPCION = items_venta_renglon.Item("DESCRIPCION").ToString

        '2/oct/2013
        If oTABLA_ITEMS_VENTA_TIPOS_ITEM_STOCK.EXISTE(tmp_escaner) Then
            ' For items with stock types, the user picks one in a dialog; an empty TIPO means no
            ' choice, and the item is not added.
            oBuscarTiposItemStock.Buscar(tmp_escaner)
            If oBuscarTiposItemStock.TIPO = String.Empty Then Return False
            TIPO_ITEM_STOCK = oBuscarTiposItemStock.TIPO
        Else
            TIPO_ITEM_STOCK = String.Empty
        End If
        'FIN 2/oct/2013

        '***************************
        'LISTAS DE PRECIOS DISCRIMINADAS
        PRECIO_NETO = oTABLA_ITEMS_VENTA_PRECIOS.SELECT_PRECIO(tmp_escaner, txtCodigo_lista_precios.SelectedValue)

        'Verifico que sea responsable inscripto para determinar el porcentaje de iva.
        If CByte(txtTipo_condicion_iva.SelectedValue) <> mTiposGeneral.TiposCondicionIVAClientesENUM.RESPONSABLE_INSCRIPTO Then
            '30/jul/2015
            TIPO_PORCENTAJE_IVA = mDB.DeterminarTipoPorcentajeIVADcto567ExeptoInscriptos(CByte(txtTipo_condicion_iva.SelectedValue), tmp_escaner)
        Else
            '30/jul/2015
            TIPO_PORCENTAJE_IVA = mDB.DeterminarTipoPorcentajeIVADcto567Inscriptos(CByte(txtTipo_condicion_iva.SelectedValue), TIPO_BENEFICIO_INSCRIPTOS_DCTO_567_2019, tmp_escaner)
        End If

        'El IVA es el del codigo, pues los impuestos discriminados viajan en un renglon diferente para las facturas
        PORCENTAJE_IVA = oTIPOS_PORCENTAJE_IVA.SELECT_PORCENTAJE(TIPO_PORCENTAJE_IVA)

        'Impuestos internos.
        PORCENTAJE_IMPUESTO_INTERNO = CDec(items_venta_renglon.Item("PORCENTAJE_IMPUESTO_INTERNO"))
        ' These row values are assigned straight from Object to Decimal by implicit conversion.
        PORCENTAJE_IMPUESTO_INTERNO_FIJO = items_venta_renglon.Item("IMPUESTO_INTERNO_FIJO")
        PORCENTAJE_ICLYGN = items_venta_renglon.Item("IMPUESTO_ICLYGN")
        PORCENTAJE_IMPUESTO_TH = items_venta_renglon.Item("IMPUESTO_TH")

        '*********************
        'El precio venta final.
        PRECIO_FINAL = CALCULA_PRECIO_FINAL(PRECIO_NETO, PORCENTAJE_IVA, _
            PORCENTAJE_IMPUESTO_INTERNO, PORCENTAJE_IMPUESTO_INTERNO_FIJO, PORCENTAJE_ICLYGN, PORCENTAJE_IMPUESTO_TH)

        ' A zero list price only raises a warning; the row is still added with zero net and final
        ' price.
        If PRECIO_NETO = 0 Then
            oMessageBox.MostrarExclamacion("El precio no está establecido.", "MOVIMIENTOS > VENTAS > FACTURACION > FACTURA A")
        End If


        'SI LO AGREGO AL COTROL DE RENGLONES.
        cantidad = Decimal.Parse(CantidadEscaner2ToolStripStatusLabel.Text)
        ' Quantity comes from the status label, so it is whatever the last asterisk entry or
        ' weighable label left there. The line total is net price times quantity rounded to 2
        ' decimals: 12.50 × 3 gives 37.50. The last argument queries the list price again as the
        ' row's table price.
        ADD_ITEM(tmp_escaner, DESCRIPCION, items_venta_renglon.Item("TIPO_UNIDAD_MEDIDA"), items_venta_renglon.Item("UNIDAD_MEDIDA").ToString, Decimal.Parse(CantidadEscaner2ToolStripStatusLabel.Text), PRECIO_NETO, PRECIO_FINAL, TIPO_PORCENTAJE_IVA, Redondeo(PRECIO_NETO * cantidad, 2), PORCENTAJE_IMPUESTO_INTERNO, PORCENTAJE_IMPUESTO_INTERNO_FIJO, PORCENTAJE_ICLYGN, PORCENTAJE_IMPUESTO_TH, TIPO_ITEM_STOCK, txtCodigo_lista_precios.SelectedValue, oTABLA_ITEMS_VENTA_PRECIOS.SELECT_PRECIO(tmp_escaner, txtCodigo_lista_precios.SelectedValue))

        Return True
    End Function

    'Buscar en el form principal el metodo Private Sub ParseEscanerCodigoPesables()
    Private Function ParseEscanerCodigoPesables(ByVal codigo_escanner As String) As Boolean
        ' Adds one item from a weighable label whose digits after the prefix hold a PLU and then a
        ' price or weight. PLU zero opens a department item search for an arbitrary amount. It
        ' returns False on missing controls, an unknown PLU, a cancelled search or stock choice,
        ' unparsable digits, or a zero or negative result, and it writes the derived quantity back
        ' to the status label.
        Dim codigo_item As String = ""
        Dim descripcion As String = ""
        Dim PRECIO_NETO As Decimal
        Dim tipo_porcentaje_iva As mTiposGeneral.TiposPorcentajeIvaENUM
        Dim porcentaje_iva As Decimal
        Dim porcentaje_iva_item As Decimal
        Dim porcentaje_impuesto_interno As Decimal
        Dim impuesto_interno_fijo As Decimal
        Dim iclygn As Decimal
        Dim TH As Decimal
        Dim tipo_codigo_barra As mTiposGeneral.TiposCodigoBarraENUM
        Dim PRECIO_FINAL, importe_bonificacion As Decimal
        Dim PORCENTAJE_BONIFICACION As Decimal
        Dim TIPO_ITEM_STOCK As String

        'CONTROLES.
        If txtCodigo_lista_precios.SelectedValue Is Nothing Then
            oMessageBox.MostrarError("Código de lista de precios inválido.", "MOVIMIENTOS > VENTAS > FACTURA B > Escaner", "", Nothing)
            txtCodigo_lista_precios.Focus()
            Return False
        End If
        If txtTipo_condicion_iva.SelectedValue Is Nothing Then
            oMessageBox.MostrarError("No ha seleccionado la condicón frente al IVA.", "MOVIMIENTOS > VENTAS > FACTURA B > Escaner", "", Nothing)
            txtTipo_condicion_iva.Focus()
            Return False
        End If

        ' The caller only sends 13-character labels. The layout is prefix, then PLU of
        ' LONGITUD_PLU_BARRAS_PESABLES digits, then LONGITUD_IMPORTE_BARRAS_PESABLES digits of
        ' amount. The amount offset below starts right after the PLU.
        If codigo_escanner.Length < 12 Then
            MessageBox.Show("Código de pesables incorrecto.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End If

        '1/dic/2016
        Dim codigo_de_plu As String = Integer.Parse(codigo_escanner.Substring(PREFIJO_CODIGO_BARRA_PESABLES.Length, LONGITUD_PLU_BARRAS_PESABLES)).ToString.Trim
        '
        Dim importe As String = codigo_escanner.Substring((PREFIJO_CODIGO_BARRA_PESABLES.Length + LONGITUD_PLU_BARRAS_PESABLES), LONGITUD_IMPORTE_BARRAS_PESABLES)

        'Si el código es cero, estamos trabajando con descuentos y recargos.
        If Integer.Parse(codigo_de_plu) <> 0 Then
            ' The existence check runs first so that an unknown PLU gives its own message instead
            ' of an empty item code.
            If Not oTABLA_ITEMS_VENTA.EXISTE_CODIGO_BARRAS(TiposCodigoBarraENUM.BARRAS_PESABLES, codigo_de_plu) Then
                MessageBox.Show("Código de PLU incorrecto.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If
            codigo_item = oTABLA_ITEMS_VENTA.SELECT_CODIGO_POR_CODIGO_BARRAS(mTiposGeneral.TiposCodigoBarraENUM.BARRAS_PESABLES, codigo_de_plu)
        Else

            'No hay código.
            'Entonces ingresaron un importe de descuento o recargo
            'Buscar codigo de item.
            oBuscar_items_venta_sin_precio.BuscarDepartamento()
            ' An empty CODIGO means the search was closed without a choice.
            If oBuscar_items_venta_sin_precio.CODIGO = "" Then
                Return False
            End If
            codigo_item = oBuscar_items_venta_sin_precio.CODIGO

        End If

        'DESCRIPCION.
        Dim tabla As DataTable = oTABLA_ITEMS_VENTA.SELECT_DATATABLE(codigo_item)
        Dim fila As DataRow = tabla.Rows(0)
        descripcion = fila.Item("DESCRIPCION").ToString
        ' The net price comes from the selected list; zero means no list price and switches the
        ' price branch below to back-calculation.
        PRECIO_NETO = oTABLA_ITEMS_VENTA_PRECIOS.SELECT_PRECIO(codigo_item, txtCodigo_lista_precios.SelectedValue)
        'op_tipo_porcentaje_iva
        If CByte(txtTipo_condicion_iva.SelectedValue) <> mTiposGeneral.TiposCondicionIVAClientesENUM.RESPONSABLE_INSCRIPTO Then
            tipo_porcentaje_iva = mDB.DeterminarTipoPorcentajeIVADcto567ExeptoInscriptos(CByte(txtTipo_condicion_iva.SelectedValue), codigo_item)
        Else
            tipo_porcentaje_iva = mDB.DeterminarTipoPorcentajeIVADcto567Inscriptos(CByte(txtTipo_condicion_iva.SelectedValue), TIPO_BENEFICIO_INSCRIPTOS_DCTO_567_2019, codigo_item)
        End If
        'op_tipo_porcentaje_iva
        porcentaje_iva = oTIPOS_PORCENTAJE_IVA.SELECT_PORCENTAJE(tipo_porcentaje_iva)

        'Impuestos internos.
        porcentaje_iva_item = oTIPOS_PORCENTAJE_IVA.SELECT_PORCENTAJE(CByte(fila.Item("TIPO_PORCENTAJE_IVA")))
        porcentaje_impuesto_interno = CDec(fila.Item("PORCENTAJE_IMPUESTO_INTERNO"))
        '1/dec/2025
        impuesto_interno_fijo = fila.Item("IMPUESTO_INTERNO_FIJO")
        iclygn = fila.Item("IMPUESTO_ICLYGN")
        TH = fila.Item("IMPUESTO_TH")

        ' The item's own barcode type is read so that a weighable label pointing at a
        ' product-barcode item is always read as a price, whatever the company setting.
        tipo_codigo_barra = CByte(fila.Item("TIPO_CODIGO_BARRA"))

        'CALCULO DEL IMPORTE TOTAL.
        Dim dato_importe_total As Decimal
        Dim dato_cantidad As Decimal
        Dim importe_int As Decimal

        '18/ago/2016 tambien al tipo_mercadería.
        '
        Dim ENTERO_BARRAS_PESABLES As String = importe.Substring(0, LONGITUD_IMPORTE_BARRAS_PESABLES - 2)
        Dim DECIMALES_BARRAS_PESABLES As String = importe.Substring(LONGITUD_IMPORTE_BARRAS_PESABLES - 2, 2)

        Dim VALOR_CODIGO_BARRAS_PESABLES As String = ENTERO_BARRAS_PESABLES & DECIMALES_BARRAS_PESABLES

        If Not Decimal.TryParse(VALOR_CODIGO_BARRAS_PESABLES, importe_int) Then
            oMessageBox.MostrarError("El código no tenía el formato correcto.", "PUNTO DE VENTA > MOVIMIENOTS > Parse datos del escaner", "", Nothing)
            Return False
        End If
        'TOMO PRECIO COMO TOTAL QUEDE PRECIO UNITARIO y calculo la unidad.
        If oTABLA_CUITS.SELECT_TIPO_DATO_CODIGO_PESABLES(mDB.REGISTRO_CUIT) = mTiposGeneral.TiposCodigoPesablesENUM.PRECIO Or tipo_codigo_barra = TiposCodigoBarraENUM.BARRAS_PRODUCTOS Then
            ' Example: digits 12345 give 123.45; with item IVA 21 and client IVA 10.5 this is
            ' 123.45 / 1.21 × 1.105 ≈ 112.74, and with both rates equal the amount stays 123.45.
            dato_importe_total = ((importe_int / 100) / (1 + (porcentaje_iva_item / 100))) * (1 + (porcentaje_iva / 100))
            If dato_importe_total <= 0 Then
                MessageBox.Show("El importe total de venta del pesable arrojo cero o negativo.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If
            'VERIFICO SI HAY QUE CALCULAR EL PRECIO
            If PRECIO_NETO <> 0 Then
                PRECIO_FINAL = Redondeo(mDB.CALCULA_PRECIO_FINAL(PRECIO_NETO, porcentaje_iva, porcentaje_impuesto_interno, impuesto_interno_fijo, iclygn, TH), 2) * (1 - (PORCENTAJE_BONIFICACION / 100))
                ' Quantity is total divided by unit final price: 112.74 / 50.00 gives 2.2548
                ' before rounding to DECIMALES_CANTIDAD.
                dato_cantidad = Redondeo(dato_importe_total / PRECIO_FINAL, mVariablesGlobales.DECIMALES_CANTIDAD)
            Else
                ' With no list price, the label total becomes the unit price for one unit, and the
                ' net price is worked back from it with the same tax values.
                PRECIO_NETO = Redondeo(mDB.CALCULA_PRECIO_NETO(dato_importe_total, porcentaje_iva, porcentaje_impuesto_interno, impuesto_interno_fijo, iclygn, TH), 2)
                PRECIO_FINAL = dato_importe_total
                dato_cantidad = 1
            End If
            If PRECIO_FINAL = 0 Then
                oMessageBox.MostrarError("No fue posible incluir el código debido a que el precio resultó cero.", "MOVIMIENTOS > PUNTO DE VENTA > Código de barras pesables.", "", Nothing)
                Return False
            End If
            If dato_cantidad = 0 Then
                MessageBox.Show("La cantidad no puede ser cero.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If
        Else
            'TOMO CANTIDAD DEL CODIGO, EL PRECIO ESTA DEFINIDO EN LA LISTA DE PRECIOS.
            PRECIO_FINAL = Redondeo(mDB.CALCULA_PRECIO_FINAL(PRECIO_NETO, porcentaje_iva, porcentaje_impuesto_interno, impuesto_interno_fijo, iclygn, TH), 2) * (1 - (PORCENTAJE_BONIFICACION / 100))
            '1/dic/2012
            If PRECIO_FINAL = 0 Then
                oMessageBox.MostrarError("No fue posible incluir el código debido a que el precio resultó cero.", "MOVIMIENTOS > PUNTO DE VENTA > Código de barras pesables.", "", Nothing)
                Return False
            End If
            '
            If importe_int = 0 Then
                MessageBox.Show("El peso arrojo cero.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If

            ' The weight digits carry three implied decimals: 1250 becomes a quantity of 1.25.
            dato_cantidad = importe_int / 1000

        End If

        importe_bonificacion = Redondeo(Redondeo(((PRECIO_FINAL - impuesto_interno_fijo - iclygn - TH) * PORCENTAJE_BONIFICACION) / 100, 2) * dato_cantidad, 2)
        Dim renglon_bonificacion As Decimal = Redondeo(PRECIO_FINAL * dato_cantidad, 2) - importe_bonificacion
        '24/02/2012.
        '


        'Verifico si tiene stock. 4/may/2011.
        If oTABLA_ITEMS_VENTA_TIPOS_ITEM_STOCK.EXISTE(codigo_item) Then
            'Selecciono el tipo de stock.
            oBuscarTiposItemStock.Buscar(codigo_item)
            If oBuscarTiposItemStock.TIPO = String.Empty Then
                Return False
            End If

            TIPO_ITEM_STOCK = oBuscarTiposItemStock.TIPO
        Else
            TIPO_ITEM_STOCK = String.Empty
        End If
        'FIN VERIFICA SI TIENE STOCK. 4/may/2011.


        '****************************************************************************************************************
        CantidadEscaner2ToolStripStatusLabel.Text = Format(dato_cantidad, mVariablesGlobales.FORMATO_CANTIDAD)
        txtDescripcion.Text = descripcion

        ' The last argument is read again from the list, so the row's table price stays the list
        ' price even when PRECIO_NETO was back-calculated above.
        ADD_ITEM(codigo_item, descripcion, fila.Item("TIPO_UNIDAD_MEDIDA"), fila.Item("UNIDAD_MEDIDA").ToString, dato_cantidad, PRECIO_NETO, PRECIO_FINAL, tipo_porcentaje_iva, Redondeo(PRECIO_NETO * dato_cantidad, 2), porcentaje_impuesto_interno, impuesto_interno_fijo, iclygn, TH, TIPO_ITEM_STOCK, txtCodigo_lista_precios.SelectedValue, oTABLA_ITEMS_VENTA_PRECIOS.SELECT_PRECIO(codigo_item, txtCodigo_lista_precios.SelectedValue))

        TOTALIZA(True)

        Return True
    End Function


#End Region

    ''' <summary>
    ''' Builds a dtITEMS row from values already priced by the scanner paths, moves the binding
    ''' source to it and recalculates totals. The renglon field is incremented first, so each call
    ''' numbers its row one higher than the previous call.
    ''' </summary>
    Private Sub ADD_ITEM(ByVal codigo As String, ByVal descripcion As String, ByVal tipo_unidad_medida As Short, ByVal unidad_medida As String, ByVal cantidad As Decimal, ByVal precio_neto As Decimal, ByVal precio_final As Decimal, ByVal tipo_porcentaje_iva As mTiposGeneral.TiposPorcentajeIvaENUM, ByVal importe_total As Decimal, ByVal porcentaje_impuesto_interno As Decimal, ByVal impuesto_interno_fijo As Decimal, ByVal importe_impuesto_iclygn As Decimal, ByVal importe_impuesto_th As Decimal, ByVal tipo_item_stock As String, ByVal codigo_lista_precios As Integer, ByVal precio_tabla_items As Decimal)
        'Codigo
        renglon += 1
        Dim renglonADD As DataSetMovimientos_ventas_pedidos.ITEMSRow = dtITEMS.NewITEMSRow
        renglonADD.RENGLON = renglon
        renglonADD.CODIGO = codigo

        'Descripcion
        renglonADD.DESCRIPCION = descripcion

        'Tipo_unidad_medida
        renglonADD.TIPO_UNIDAD_MEDIDA = tipo_unidad_medida

        'Unidad_medida
        renglonADD.UNIDAD_MEDIDA = oTIPOS_UNIDAD_MEDIDA.SELECT_DESCRIPCION(tipo_unidad_medida)

        'Cantidad
        renglonADD.CANTIDAD = Format(cantidad, mVariablesGlobales.FORMATO_CANTIDAD).ToString

        'Precio_neto
        renglonADD.PRECIO_NETO = Format(precio_neto, mVariablesGlobales.FORMATO_PRECIO)

        'Precio_final
        renglonADD.PRECIO_FINAL = Format(precio_final, mVariablesGlobales.FORMATO_PRECIO)

        'Porcentaje_bonificacion
        renglonADD.PORCENTAJE_BONIFICACION = Format(0, "###,###,##0.00")

        'Importe_bonificacion
        renglonADD.IMPORTE_BONIFICACION = Format(0, "###,###,##0.00")

        'Tipo_porcentaje_iva
        renglonADD.TIPO_PORCENTAJE_IVA = tipo_porcentaje_iva

        'Porcentaje_iva
        renglonADD.PORCENTAJE_IVA = oTIPOS_PORCENTAJE_IVA.SELECT_PORCENTAJE(tipo_porcentaje_iva)

        'Importe_total
        renglonADD.IMPORTE_TOTAL = Format(importe_total, "###,###,##0.00")

        'Porcentaje impuesto interno:
        renglonADD.PORCENTAJE_IMPUESTO_INTERNO = porcentaje_impuesto_interno
        renglonADD.IMPUESTO_INTERNO_FIJO = impuesto_interno_fijo
        renglonADD.IMPUESTO_ICLYGN = importe_impuesto_iclygn
        renglonADD.IMPUESTO_TH = importe_impuesto_th

        'Tipo_item_stock
        renglonADD.TIPO_ITEM_STOCK = tipo_item_stock

        'CAntidad_imputado
        renglonADD.CANTIDAD_IMPUTADO = 0

        'Cantidad anulado
        renglonADD.CANTIDAD_ANULADO = 0

        renglonADD.CODIGO_LISTA_PRECIOS = codigo_lista_precios

        renglonADD.PRECIO_TABLA_ITEMS = precio_tabla_items

        'AGREGO EL RENGLON.
        dtITEMS.AddITEMSRow(renglonADD)

        'Si todo salio bien, coloco el foco en el BindngSource antes de crear un nuevo renglon.
        bsITEMS.Position = bsITEMS.Find("RENGLON", renglon)

        TOTALIZA(True)
    End Sub

#Region "Menu contextual."
    Private Sub AgregarClienteToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AgregarClienteToolStripMenuItem.Click
        ' Uses the form's default instance. Disposing it after the dialog means the next use of
        ' the menu starts with a fresh form.
        Dim formulario As frmArchivos_clientes_grabar = frmArchivos_clientes_grabar
        formulario.ShowDialog()

        If Not formulario.CANCELADO Then
            opCliente_registrado.Checked = True
            txtNumero_cliente.Text = formulario.txtNumero.Text
            ' Calling the LostFocus handler directly loads the chosen client's data through the
            ' same path as typing the number and leaving the field.
            txtNumero_cliente_LostFocus(sender, e)
            dg.Focus()
        End If

        formulario.Dispose()
        formulario = Nothing
    End Sub

    'FORMULARIO DE BUSQUEDA DE CLIENTES ONLINE
    Private Sub PadrónDeClientesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PadrónDeClientesToolStripMenuItem.Click
        Dim resultado_busqueda As Integer = oBuscar_cliente.Buscar()
        ' A result of zero means no client was chosen, and the fields are left unchanged.
        If resultado_busqueda <> 0 Then
            opCliente_registrado.Checked = True
            txtNumero_cliente.Text = resultado_busqueda.ToString
            txtNumero_cliente_LostFocus(sender, e)
        End If
    End Sub

    'FORMULARIO DE BUSQUEDA DE CLIENTES ONLINE
    Private Sub DesdeServidorAFIPToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DesdeServidorAFIPToolStripMenuItem.Click
        Dim formulario As frmBuscar_WS_PadronA5 = frmBuscar_WS_PadronA5
        formulario.ShowDialog()
        If Not formulario.CANCELADO Then
            ' A client taken from the AFIP registry is entered as an occasional client, with CUIT
            ' as the document type and the registry id as the number.
            opCliente_eventual.Checked = True
            Dim persona As FE.WSPadronA5.personaReturn = formulario.PERSONA5
            ' Left cuts each registry value to at most the shown number of characters and leaves
            ' shorter values unchanged.
            txtNombre.Text = Microsoft.VisualBasic.Strings.Left(persona.datosGenerales.nombre, 40)
            txtNumero_documento.Text = persona.datosGenerales.idPersona.ToString
            txtTipo_documento.SelectedValue = TiposDocumentoENUM.CUIT

            Dim domicilio As FE.WSPadronA5.domicilio = persona.datosGenerales.domicilioFiscal
            txtCalle.Text = Microsoft.VisualBasic.Strings.Left(domicilio.direccion, 20)
            txtLocalidad.Text = Microsoft.VisualBasic.Strings.Left(domicilio.localidad, 40)
            txtCP.Text = domicilio.codPostal
            ' The registry's province id is mapped to this system's province code before it is
            ' selected.
            txtCodigo_provincia.SelectedValue = oTIPOS_PROVINCIA.SELECT_CODIGO(domicilio.idProvincia)
        End If

        formulario.Dispose()
        formulario = Nothing
    End Sub
#End Region

    ''' <summary>
    ''' Returns one more than the highest RENGLON in the invoice tax rows: rows numbered 1, 3 and 2
    ''' give 4, and an empty table gives 1.
    ''' </summary>
    Private Function CaluclaRenglonImpuestos() As Int16
        Dim renglon As Short = 0
        For Each d As DataSetMovimientos_ventas_facturas_impuestos.VENTAS_FACTURAS_IMPUESTOSRow In dsMovimientos_ventas_facturas_impuestos.VENTAS_FACTURAS_IMPUESTOS
            If renglon < d.RENGLON Then renglon = d.RENGLON
        Next
        Return renglon + 1
    End Function
End Class

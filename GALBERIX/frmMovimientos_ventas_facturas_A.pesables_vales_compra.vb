' Turns a scanned weighable-item barcode into an invoice line, appends rows to the form's ITEMS
' table, and writes the used amounts of purchase vouchers to the central SQL Server.
' ParseEscanerCodigoPesables checks the price list and VAT condition, cuts the PLU and amount
' fields out of the barcode, resolves the item, works out quantity and price, then hands them to
' ADD_ITEM. ADD_ITEM increments the form-level renglon counter, so row numbers follow the order of
' calls. ActualizarImporteUsadoValesCompra applies every voucher row in one transaction and
' retries until it succeeds or the user declines. signo_comprobante reads the sign of the current
' voucher type.
Imports System.Data.SqlClient
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports Fenix_Datos_GT.mTiposGeneral
Imports Fenix_Datos_GT.mVariablesGlobales
Imports Fenix_Datos_GT.mDB
Imports Fenix_Datos_GT.mLocales
Imports ZenlaNix
Imports Fenix_Datos_GT.oDBCentral
Imports Fenix_Datos_GT
Imports Fenix_Generador_Listados.Global_Sylania
Imports Fenix_Mensajes_Pantalla.oMessageBox
Imports EvriRex.mDriverIF
Imports Global_Sylania.cadenas_caracteres

Partial Public Class frmMovimientos_ventas_facturas_A
    Inherits System.Windows.Forms.Form

    '----------------------------------------------------------------------------------------------

    Private Function ParseEscanerCodigoPesables(codigo_escanner As String) As Boolean

        Dim codigo_plu As String
        Dim codigo_central As String
        Dim descripcion As String
        Dim precio_neto As Decimal
        Dim tipo_porcentaje_iva As mTiposGeneral.TiposPorcentajeIvaENUM
        Dim porcentaje_iva_venta As Decimal = 0
        Dim porcentaje_bonificacion As Decimal = 0

        Dim porcentaje_iva As Decimal
        Dim porcentaje_impuesto_interno As Decimal
        Dim impuesto_interno_fijo As Decimal

        Dim impuesto_iclygn As Decimal
        Dim impuesto_th As Decimal
        Dim precio_final As Decimal
        Dim tipo_codigo_barra As TiposCodigoBarraENUM
        Dim cantidad As Decimal

        Dim tipo_item_stock As String

        codigo_plu = ""
        codigo_central = ""
        descripcion = ""

        ' Both the price list and the customer's VAT condition are read further down, so either
        ' one missing stops the scan and puts focus on the empty control.
        If txtCodigo_lista_precios.SelectedValue Is Nothing Then

            MostrarError("Código de lista de precios inválido.", "MOVIMIENTOS > VENTAS > FACTURA B > Escaner", "", Nothing)
            txtCodigo_lista_precios.Focus()

            Return False

        ElseIf txtTipo_condicion_iva.SelectedValue Is Nothing Then

            MostrarError("No ha seleccionado la condicón frente al IVA.", "MOVIMIENTOS > VENTAS > FACTURA B > Escaner", "", Nothing)
            txtTipo_condicion_iva.Focus()

            Return False

        Else

            ' Codes shorter than 12 characters are rejected before the Substring calls below slice
            ' fixed-width fields out of them.
            If codigo_escanner.Length < 12 Then

                MessageBox.Show("Código de pesables incorrecto.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False

            End If

            ' The PLU field starts right after the prefix. Integer.Parse drops leading zeros, so a
            ' field "00123" becomes "123" before the lookup.
            codigo_plu = Integer.Parse(codigo_escanner.Substring(PREFIJO_CODIGO_BARRA_PESABLES.Length, LONGITUD_PLU_BARRAS_PESABLES)).ToString.Trim

            ' The amount or weight field comes right after the PLU field and is read as digits
            ' without a decimal point.
            Dim peso_str As String = codigo_escanner.Substring(PREFIJO_CODIGO_BARRA_PESABLES.Length + LONGITUD_PLU_BARRAS_PESABLES, LONGITUD_IMPORTE_BARRAS_PESABLES)

            ' A PLU of zero carries no item. The user then picks one in the search dialog, and an
            ' empty CODIGO means no item was chosen, so the scan is abandoned.
            If Integer.Parse(codigo_plu) <> 0 Then

                If Not oTABLA_ITEMS_VENTA.EXISTE_CODIGO_BARRAS(TiposCodigoBarraENUM.PLU, codigo_plu) Then

                    MostrarError("Código de PLU incorrecto.", "MOVIMIENTOS > VENTAS > FACTURACION > FACTURAS A > Codigo pesable", "", Nothing)
                    Return False

                End If

                codigo_central = oTABLA_ITEMS_VENTA.SELECT_CODIGO_POR_CODIGO_BARRAS(TiposCodigoBarraENUM.PLU, codigo_plu)

            Else

                oBuscar_items_venta_sin_precio.BuscarDepartamento()
                If oBuscar_items_venta_sin_precio.CODIGO = "" Then
                    Return False
                End If

                codigo_central = oBuscar_items_venta_sin_precio.CODIGO

            End If

            ' Takes the first row of the item's data, which supplies the description, tax fields,
            ' barcode type and unit of measure.
            Dim dr As DataRow = oTABLA_ITEMS_VENTA.SELECT_DATATABLE(codigo_central).Rows(0)

            descripcion = dr("DESCRIPCION").ToString

            ' A list price of zero later sends a price-encoded barcode down the branch that
            ' derives the price from the scanned amount.
            precio_neto = oTABLA_ITEMS_VENTA_PRECIOS.SELECT_PRECIO(codigo_central, CInt(txtCodigo_lista_precios.SelectedValue))

            ' The sale VAT type depends on the customer's VAT condition and on the item.
            ' porcentaje_iva below is the item's own rate, used to remove the VAT already
            ' contained in a scanned amount.
            tipo_porcentaje_iva = mDB.DeterminarTipoPorcentajeIVADcto567ExeptoInscriptos(CType(CByte(txtTipo_condicion_iva.SelectedValue), mTiposGeneral.TiposCondicionIVAClientesENUM), codigo_central)
            porcentaje_iva_venta = oTIPOS_PORCENTAJE_IVA.SELECT_PORCENTAJE(tipo_porcentaje_iva)

            porcentaje_iva = oTIPOS_PORCENTAJE_IVA.SELECT_PORCENTAJE(CType(CByte(dr("TIPO_PORCENTAJE_IVA")), TiposPorcentajeIvaENUM))

            porcentaje_impuesto_interno = CDec(dr("PORCENTAJE_IMPUESTO_INTERNO"))
            impuesto_interno_fijo = CDec(dr("IMPUESTO_INTERNO_FIJO"))
            impuesto_iclygn = CDec(dr("IMPUESTO_ICLYGN"))
            impuesto_th = CDec(dr("IMPUESTO_TH"))
            tipo_codigo_barra = CType(CByte(dr("TIPO_CODIGO_BARRA")), TiposCodigoBarraENUM)

            Dim total_pesable As Decimal

            ' Joining the two substrings rebuilds peso_str unchanged, so total_pesable is the
            ' field's plain integer value. For example, "01250" gives 1250, which is later divided
            ' by 100 or 1000.
            If Not Decimal.TryParse(peso_str.Substring(0, LONGITUD_IMPORTE_BARRAS_PESABLES - 2) & peso_str.Substring(LONGITUD_IMPORTE_BARRAS_PESABLES - 2, 2), total_pesable) Then

                MostrarError("El código no tenía el formato correcto.", "PUNTO DE VENTA > MOVIMIENOTS > Parse datos del escaner", "", Nothing)
                Return False

            End If

            ' The field holds an amount when the CUIT setting returns 1 or the item's barcode type
            ' is PRECIO. Otherwise it holds a weight.
            If oTABLA_CUITS.SELECT_TIPO_DATO_CODIGO_PESABLES(mDB.REGISTRO_CUIT) = 1 Or tipo_codigo_barra = TiposCodigoBarraENUM.PRECIO Then

                ' Re-expresses the amount at the sale VAT rate. For example, 1250 gives 12.50,
                ' divided by 1.21 gives 10.3306, and multiplied by 1.105 gives 11.4153.
                Dim importe_sin_iva As Decimal = ((total_pesable / 100) / (1 + porcentaje_iva / 100)) * (1 + porcentaje_iva_venta / 100)

                If importe_sin_iva <= 0 Then
                    MessageBox.Show("El importe total de venta del pesable arrojo cero o negativo.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Return False
                End If

                If precio_neto <> 0 Then

                    ' porcentaje_bonificacion stays 0 in this method, so the multiplier is 1.
                    ' Quantity is the amount divided by the unit price: 11.4153 / 5.00 gives 2.283
                    ' after rounding to DECIMALES_CANTIDAD.
                    precio_final = Redondeo(CALCULA_PRECIO_FINAL(precio_neto, porcentaje_iva_venta, porcentaje_impuesto_interno, impuesto_interno_fijo, impuesto_iclygn, impuesto_th), 2) * (1 - porcentaje_bonificacion / 100)

                    If precio_final <> 0 Then cantidad = Redondeo(importe_sin_iva / precio_final, DECIMALES_CANTIDAD)

                Else

                    ' With no list price, the whole amount becomes the price of a single unit, and
                    ' a net price is worked back from it through the same taxes.
                    precio_neto = Redondeo(CALCULA_PRECIO_NETO(importe_sin_iva, porcentaje_iva_venta, porcentaje_impuesto_interno, impuesto_interno_fijo, impuesto_iclygn, impuesto_th), 2)
                    precio_final = importe_sin_iva
                    cantidad = 1

                End If

                If precio_final = 0 Then
                    MostrarError("No fue posible incluir el código debido a que el precio resultó cero.", "MOVIMIENTOS > PUNTO DE VENTA > Código de barras pesables.", "", Nothing)
                    Return False
                End If

            Else

                ' In the weight branch the price always comes from the list, and the field's value
                ' is taken in thousandths: 1250 gives a quantity of 1.25.
                precio_final = Redondeo(CALCULA_PRECIO_FINAL(precio_neto, porcentaje_iva_venta, porcentaje_impuesto_interno, impuesto_interno_fijo, impuesto_iclygn, impuesto_th), 2) * (1 - porcentaje_bonificacion / 100)

                If precio_final = 0 Then
                    MostrarError("No fue posible incluir el código debido a que el precio resultó cero.", "MOVIMIENTOS > PUNTO DE VENTA > Código de barras pesables.", "", Nothing)
                    Return False
                End If

                If total_pesable = 0 Then
                    MessageBox.Show("El peso arrojo cero.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Return False
                End If

                cantidad = total_pesable / 1000

            End If

            If cantidad = 0 Then
                MessageBox.Show("La cantidad no puede ser cero.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If

            Dim importe_bonificacion_neto As Decimal = Redondeo(Redondeo((precio_final - impuesto_interno_fijo - impuesto_iclygn - impuesto_th) * porcentaje_bonificacion / 100, 2) * cantidad, 2)
            Dim importe_bon_precio_neto As Decimal = Redondeo(precio_final * cantidad, 2) - importe_bonificacion_neto

            ' Items with stock types need the user to choose one. An empty TIPO means none was
            ' chosen, and the line is not added.
            If oTABLA_ITEMS_VENTA_TIPOS_ITEM_STOCK.EXISTE(codigo_central) Then

                oBuscarTiposItemStock.Buscar(codigo_central)
                If oBuscarTiposItemStock.TIPO = String.Empty Then
                    Return False
                End If

                tipo_item_stock = oBuscarTiposItemStock.TIPO

            Else
                tipo_item_stock = String.Empty
            End If


            txtDescripcion.Text = descripcion

            ' The line total is the net price times the quantity, rounded to 2 decimals. The last
            ' argument reads the list price again, which differs from precio_neto when that price
            ' was worked back from the scanned amount.
            Call ADD_ITEM(codigo_central, descripcion, CShort(dr("TIPO_UNIDAD_MEDIDA")), dr("UNIDAD_MEDIDA").ToString, cantidad, precio_neto, tipo_porcentaje_iva, Redondeo(precio_neto * cantidad, 2), porcentaje_impuesto_interno, impuesto_interno_fijo, impuesto_iclygn, impuesto_th, "", tipo_item_stock, CType(txtCodigo_lista_precios.SelectedValue, Integer), oTABLA_ITEMS_VENTA_PRECIOS.SELECT_PRECIO(codigo_central, CInt(txtCodigo_lista_precios.SelectedValue)))
            Call TOTALIZA()

            Return True

        End If

    End Function

    Private Sub ADD_ITEM(codigo As String, descripcion As String, tipo_unidad_medida As Short, unidad_medida As String, cantidad As Decimal, precio_neto As Decimal, tipo_porcentaje_iva As TiposPorcentajeIvaENUM, importe_total As Decimal, porcentaje_impuesto_interno As Decimal, impuesto_interno_fijo As Decimal, importe_impuesto_iclygn As Decimal, importe_impuesto_th As Decimal, numero_lote As String, tipo_item_stock As String, codigo_lista_precios As Integer, precio_tabla_items As Decimal)

        ' renglon is shared by the form and increases before each new row. Its new value numbers
        ' the row and is used at the end to move the binding source onto it.
        renglon += CShort(1)
        Dim rs As DataSetMovimientos_ventas_facturas.ITEMSRow

        rs = dsMovimientos_ventas_factura.ITEMS.NewITEMSRow

        rs.RENGLON = renglon
        rs.CODIGO = codigo
        rs.DESCRIPCION = descripcion
        rs.TIPO_UNIDAD_MEDIDA = tipo_unidad_medida
        rs.UNIDAD_MEDIDA = unidad_medida
        ' Quantity, prices and amounts are stored as formatted strings. Discount fields always
        ' start at zero.
        rs.CANTIDAD = Format(cantidad, FORMATO_NUMERICO_SIMPLE(DECIMALES_CANTIDAD)).ToString
        rs.PRECIO_NETO = Format(precio_neto, FORMATO_NUMERICO_SIMPLE(DECIMALES_PRECIO))
        rs.PORCENTAJE_BONIFICACION = Format(0, "###,###,##0.00")
        rs.IMPORTE_BONIFICACION_NETO = Format(0, "###,###,##0.00")
        rs.TIPO_PORCENTAJE_IVA = CByte(tipo_porcentaje_iva)
        ' The stored percentage is looked up from the VAT type, so a row never carries a rate that
        ' differs from its type.
        rs.PORCENTAJE_IVA = oTIPOS_PORCENTAJE_IVA.SELECT_PORCENTAJE(tipo_porcentaje_iva)
        rs.IMPORTE_TOTAL_NETO = Format(importe_total, "###,###,##0.00")
        rs.PORCENTAJE_IMPUESTO_INTERNO = porcentaje_impuesto_interno
        rs.IMPUESTO_INTERNO_FIJO = impuesto_interno_fijo
        rs.IMPUESTO_ICLYGN = importe_impuesto_iclygn
        rs.IMPUESTO_TH = importe_impuesto_th
        rs.CANTIDAD_REMITIDO = 0
        rs.NUMERO_LOTE = numero_lote
        rs.TIPO_ITEM_STOCK = tipo_item_stock
        rs.CODIGO_LISTA_PRECIOS = codigo_lista_precios
        rs.PRECIO_TABLA_ITEMS = precio_tabla_items

        dsMovimientos_ventas_factura.ITEMS.AddITEMSRow(rs)
        bsITEMS.Position = bsITEMS.Find("RENGLON", renglon)

        Call TOTALIZA()

    End Sub


    '----------------------------------------------------------------------------------------------
    'Rutina que actualiza el importe usado de un vale de compra en base de datos.
    '----------------------------------------------------------------------------------------------

    Private Sub ActualizarImporteUsadoValesCompra()

        Dim resultado As Boolean
        Dim con As SqlConnection = Nothing
        Dim tran As SqlTransaction

        ' Each pass opens a new connection and repeats every update. The loop ends on success, or
        ' when the user answers No to the retry prompt.
        Do

            Try

                con = New SqlConnection(oDBCentral.CADENA_CONEXION_SQLSERVER_CENTRAL)
                con.Open()
                ' All voucher updates share this transaction. If any of them throws before Commit,
                ' none are committed, because disposing the connection rolls back the open
                ' transaction.
                tran = con.BeginTransaction

                ' Each treasury voucher row adds its IMPORTE to the used amount of the voucher
                ' named by REGISTRO_VALE_COMPRA.
                For Each r In dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_VALES_COMPRA

                    oVALES_COMPRA.UPDATE_IMPORTE_USADO(tran, r.REGISTRO_VALE_COMPRA, r.IMPORTE)

                Next

                tran.Commit()
                con.Close()

                ' The log entry is written only after Commit and names the invoice by both of its
                ' numbers, zero-padded to 5 and 8 digits.
                Call GrabarArchivoLog("Log de control", "Los importes usado de vales de compra de la factura " + NUMERO1.ToString("00000") + " - " + NUMERO2.ToString("00000000") + " han sido actualizados.", "MOVIMIENTOS > VENTAS > Factura A > GrabarFacturaControladorFiscal", DialogResult.OK)

                resultado = True

            Catch ex As Exception

                ' The failed connection is released here so the next attempt starts with a fresh
                ' one.
                If con IsNot Nothing Then con.Dispose()
                resultado = False
                If MostrarErrorReintentoSiNo("ERROR CRITICO: Falló la operación de actualizar Vales de Compra en Servidor Central." & vbCrLf & _
                                             "No será posible emitir contravale. Tome nota del tique/factura de venta y comuníquelo a administración de inmediato." & vbCrLf & vbCrLf & _
                                             "Excepción: " & ex.Message, _
                                             "PUNTO DE VENTA > TIQUES > GRABAR > Grabando baja de tique de compra.", _
                                             MessageBoxDefaultButton.Button1) = DialogResult.No Then
                    Exit Do
                End If

            End Try

        Loop Until resultado

    End Sub

    ''' <summary>
    ''' The sign is looked up for the voucher type given by PARAMETRO_TIPO_COMPROBANTE.
    ''' </summary>
    Private Function signo_comprobante() As Integer

        Return oTIPOS_COMPROBANTE.SELECT_SIGNO(PARAMETRO_TIPO_COMPROBANTE)

    End Function

End Class

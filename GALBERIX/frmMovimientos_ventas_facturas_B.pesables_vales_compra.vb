' Handles weighable-item barcodes on the type B invoice form. ParseEscanerCodigoPesables splits a
' scanned code into a PLU field and an amount field, then resolves the item, its list price and
' its tax rates. It derives a price and a quantity and hands them to ADD_ITEM, which appends a
' numbered row to the ITEMS table and re-totals. The context-menu handlers forward to the matching
' toolbar handlers. ActualizarImporteUsadoValesCompra writes the used amount of each purchase
' voucher in dsASIENTOS_TESORERIA to the central server in one transaction, retrying until it
' commits or the user chooses to close the application.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT.Module2
Imports Fenix_Seguridad_SQLServer_GT
Imports ValleVo.modPrinter
Imports AlsaTro.ArchivoAdjuntoStructMail
Imports FendeZa
Imports Fenix_Mensajes_Pantalla

Partial Public Class frmMovimientos_ventas_facturas_B
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True only when a line was added. A failed check or a cancelled picker returns False
    ''' without touching the ITEMS table; a picker cancel shows no message. Requires both the
    ''' price-list and IVA-condition combos to hold a selection.
    ''' </summary>
    Private Function ParseEscanerCodigoPesables(ByVal codigo_escanner As String) As Boolean

        Dim PRECIO_FINAL As Decimal
        Dim imp_bonificacion_neto As Decimal
        Dim PLU As String = ""
        Dim CODIGO As String = ""
        Dim DESCRIPCION As String = ""
        Dim PRECIO_TABLA As Decimal
        Dim TIPO_PORCENTAJE_IVA As Fenix_Datos_GT.mTiposGeneral.TiposPorcentajeIvaENUM
        Dim PORCENTAJE_IVA As Decimal
        Dim PORCENTAJE_IMPUESTO_INTERNO As Decimal
        Dim IMPUESTO_INTERNO_FIJO As Decimal
        Dim IMPUESTO_ICLYGN As Decimal
        Dim IMPUESTO_TH As Decimal
        Dim TIPO_UNIDAD_MEDIDA As Short
        Dim DESCRIPCION_UNIDAD_MEDIDA As String
        ' Assigning Nothing to a Decimal gives 0, so the bonus tax percentage starts at zero.
        Dim PORCENTAJE_IMPUESTO_BONIFICADO_PRESET As Decimal = Nothing
        Dim TIPO_ITEM_STOCK As String
        Dim IMPORTE_UNITARIO As Decimal
        Dim IMPORTE As Decimal
        Dim IMPORTE_BONIFICADO_NETO As Decimal
        Dim IMPORTE_IMPUESTO_INTERNO_TOTAL As Decimal
        Dim IMPORTE_NETO_MAS_BONIFICACION_NETO As Decimal
        Dim CANTIDAD As Decimal
        ' A zero preset discount leaves the multiplier (1 - 0/100) at 1 in the price formulas
        ' below.
        Dim PORCENTAJE_DESCUENTOS_PRESET As Decimal = 0

        If (txtCodigo_lista_precios.SelectedValue Is Nothing) Then

            oMessageBox.MostrarError("Código de lista de precios inválido.", "MOVIMIENTOS > VENTAS > FACTURA B > Escaner", "", Nothing)
            txtCodigo_lista_precios.Focus()
            Return False

        ElseIf (txtTipo_condicion_iva.SelectedValue Is Nothing) Then

            oMessageBox.MostrarError("No ha seleccionado la condicón frente al IVA.", "MOVIMIENTOS > VENTAS > FACTURA B > Escaner", "", Nothing)
            txtTipo_condicion_iva.Focus()
            Return False

        Else

            'verificar que la longitud del codigo escaneado cuple el requisito minimo (12 posiciones)
            If (codigo_escanner.Length < 12) Then
                MessageBox.Show("Código de pesables incorrecto.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If

            ' Parsing drops leading zeros, so "00123" is looked up as "123". A non-numeric
            ' PLU is rejected here.
            Dim PLU_NUMERO As Integer
            ' The scanned code is read as a prefix, then a PLU field of
            ' LONGITUD_PLU_BARRAS_PESABLES characters, then an amount field of
            ' LONGITUD_IMPORTE_BARRAS_PESABLES characters.
            If Not Integer.TryParse(codigo_escanner.Substring(PREFIJO_CODIGO_BARRA_PESABLES.Length, LONGITUD_PLU_BARRAS_PESABLES), PLU_NUMERO) Then
                oMessageBox.MostrarError("Código de PLU incorrecto.", "MOVIMIENTOS > VENTAS > FACTURACION > FACTURAS A > Codigo pesable", "", Nothing)
                Return False
            End If
            ' PLU now holds the digits without leading zeros, which is the form used to query the
            ' barcode table.
            PLU = PLU_NUMERO.ToString.Trim

            ' The amount field comes right after the PLU. Whether it is a price or a weight is
            ' decided later by the CUIT setting and the item's barcode type.
            Dim IMPORTE_STR As String = codigo_escanner.Substring(PREFIJO_CODIGO_BARRA_PESABLES.Length + LONGITUD_PLU_BARRAS_PESABLES, LONGITUD_IMPORTE_BARRAS_PESABLES)

            ' A PLU of zero means the label names no item, so the user picks one through the
            ' department search. Cancelling that search leaves CODIGO empty and aborts without a
            ' message.
            If Integer.Parse(PLU) <> 0 Then

                If Not Fenix_Datos_GT.oTABLA_ITEMS_VENTA.EXISTE_CODIGO_BARRAS(Fenix_Datos_GT.mTiposGeneral.TiposCodigoBarraENUM.PLU, PLU) Then

                    oMessageBox.MostrarError("Código de PLU incorrecto.", "MOVIMIENTOS > VENTAS > FACTURACION > FACTURAS A > Codigo pesable", "", Nothing)
                    Return False

                Else

                    CODIGO = Fenix_Datos_GT.oTABLA_ITEMS_VENTA.SELECT_CODIGO_POR_CODIGO_BARRAS(Fenix_Datos_GT.mTiposGeneral.TiposCodigoBarraENUM.PLU, PLU)

                End If

            Else

                oBuscar_items_venta_sin_precio.BuscarDepartamento()

                If oBuscar_items_venta_sin_precio.CODIGO = "" Then

                    Return False

                Else

                    CODIGO = oBuscar_items_venta_sin_precio.CODIGO

                End If

            End If

            Dim TIPO_CODIGO_BARRA As Fenix_Datos_GT.mTiposGeneral.TiposCodigoBarraENUM
            ' Rows(0) expects the resolved code to have an item row; both paths above take the
            ' code from existing data.
            Dim datarow_dtITEMS As DataRow = Fenix_Datos_GT.oTABLA_ITEMS_VENTA.SELECT_DATATABLE(CODIGO).Rows(0)
            DESCRIPCION = datarow_dtITEMS("DESCRIPCION").ToString

            ' This is the price for the selected list. In the price-embedded branch, a zero here
            ' makes the label amount stand for the whole line.
            PRECIO_TABLA = Fenix_Datos_GT.oTABLA_ITEMS_VENTA_PRECIOS.SELECT_PRECIO(CODIGO, txtCodigo_lista_precios.SelectedValue)

            ' The IVA rate applied to the sale depends on the customer's condition. Registered
            ' taxpayers go through the routine that also takes TIPO_BENEFICIO_DCTO_567_2019; all
            ' others go through the other routine. Either can return a rate that differs from the
            ' item's own rate.
            If CType(txtTipo_condicion_iva.SelectedValue, Fenix_Datos_GT.mTiposGeneral.TiposCondicionIVAClientesENUM) <> Fenix_Datos_GT.mTiposGeneral.TiposCondicionIVAClientesENUM.RESPONSABLE_INSCRIPTO Then
                TIPO_PORCENTAJE_IVA = Fenix_Datos_GT.mDB.DeterminarTipoPorcentajeIVADcto567ExeptoInscriptos(txtTipo_condicion_iva.SelectedValue, CODIGO)
            Else
                TIPO_PORCENTAJE_IVA = Fenix_Datos_GT.mDB.DeterminarTipoPorcentajeIVADcto567Inscriptos(txtTipo_condicion_iva.SelectedValue, TIPO_BENEFICIO_DCTO_567_2019, CODIGO)
            End If

            PORCENTAJE_IVA = Fenix_Datos_GT.oTIPOS_PORCENTAJE_IVA.SELECT_PORCENTAJE(TIPO_PORCENTAJE_IVA)

            ' The item's own rate is kept separately. A label amount that includes IVA was printed
            ' at this rate, so it is stripped out before the sale rate is applied.
            Dim TIPO_PORCENTAJE_IVA_ORIGINAL As Fenix_Datos_GT.mTiposGeneral.TiposPorcentajeIvaENUM = CType(datarow_dtITEMS("TIPO_PORCENTAJE_IVA"), Fenix_Datos_GT.mTiposGeneral.TiposPorcentajeIvaENUM)
            Dim PORCENTAJE_IVA_ORIGINAL As Decimal = Fenix_Datos_GT.oTIPOS_PORCENTAJE_IVA.SELECT_PORCENTAJE(TIPO_PORCENTAJE_IVA_ORIGINAL)

            PORCENTAJE_IMPUESTO_INTERNO = datarow_dtITEMS.Item("PORCENTAJE_IMPUESTO_INTERNO")
            IMPUESTO_INTERNO_FIJO = datarow_dtITEMS.Item("IMPUESTO_INTERNO_FIJO")
            IMPUESTO_ICLYGN = datarow_dtITEMS.Item("IMPUESTO_ICLYGN")
            IMPUESTO_TH = datarow_dtITEMS.Item("IMPUESTO_TH")

            TIPO_ITEM_STOCK = ""

            TIPO_CODIGO_BARRA = CType(datarow_dtITEMS.Item("TIPO_CODIGO_BARRA"), Fenix_Datos_GT.mTiposGeneral.TiposCodigoBarraENUM)

            'tomo el importe final para calcular el peso SIN EL PRECIO NETO
            Dim importe_final As Decimal

            ' The two substrings rejoin into the whole amount field, so importe_final holds its
            ' digits as a whole number: "01210" gives 1210. The decimal point is placed later by
            ' dividing by 100 (amount) or 1000 (weight). Non-numeric text aborts here.
            If Not Decimal.TryParse(IMPORTE_STR.Substring(0, LONGITUD_IMPORTE_BARRAS_PESABLES - 2) + IMPORTE_STR.Substring(LONGITUD_IMPORTE_BARRAS_PESABLES - 2, 2), importe_final) Then
                oMessageBox.MostrarError("El código no tenía el formato correcto.", "PUNTO DE VENTA > MOVIMIENOTS > Parse datos del escaner", "", Nothing)
                Return False
            End If

            ' Price-embedded mode applies when the CUIT setting says the label amount already
            ' includes IVA, or when the item's barcode type is PESABLE_POR_PRECIO. Otherwise the
            ' field is read as a weight.
            If Fenix_Datos_GT.oTABLA_CUITS.SELECT_TIPO_DATO_CODIGO_PESABLES(Fenix_Datos_GT.mDB.REGISTRO_CUIT) = Fenix_Datos_GT.mTiposGeneral.TiposTipoDatoCodigoPesablesENUM.IMPORTE_TOTAL_DE_VENTA_YA_CONTIENE_LOS_IVAS Or TIPO_CODIGO_BARRA = Fenix_Datos_GT.mTiposGeneral.TiposCodigoBarraENUM.PESABLE_POR_PRECIO Then

                ' Example: importe_final 1210 gives 12.10. With an original rate of 21 and a sale
                ' rate of 10.5, 12.10 / 1.21 = 10.00, and 10.00 × 1.105 = 11.05.
                Dim importe_venta As Decimal = ((CDec(importe_final / 100)) / (1 + (PORCENTAJE_IVA_ORIGINAL / 100))) * (1 + (PORCENTAJE_IVA / 100))

                If importe_venta <= 0 Then

                    MessageBox.Show("El importe total de venta del pesable arrojo cero o negativo.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Return False

                End If

                If PRECIO_TABLA <> 0 Then

                    PRECIO_FINAL = Redondeo(Fenix_Datos_GT.mDB.CALCULA_PRECIO_FINAL(PRECIO_TABLA, PORCENTAJE_IVA, PORCENTAJE_IMPUESTO_INTERNO, IMPUESTO_INTERNO_FIJO, IMPUESTO_ICLYGN, IMPUESTO_TH), 2) * (1 - (PORCENTAJE_DESCUENTOS_PRESET / 100))

                    ' With a list price, the quantity is worked back from the amount. For example,
                    ' 11.05 at a final unit price of 22.10 gives 0.5, rounded to
                    ' DECIMALES_CANTIDAD places. Very small amounts can round to zero, which the
                    ' quantity check below catches.
                    CANTIDAD = Redondeo(importe_venta / PRECIO_FINAL, Fenix_Datos_GT.mVariablesGlobales.DECIMALES_CANTIDAD)

                Else

                    ' Without a list price, the label amount becomes one unit at that final price.
                    ' The net price is derived from it, and ADD_ITEM receives that as precio_neto.
                    PRECIO_TABLA = Redondeo(Fenix_Datos_GT.mDB.CALCULA_PRECIO_NETO(importe_venta, PORCENTAJE_IVA, PORCENTAJE_IMPUESTO_INTERNO, IMPUESTO_INTERNO_FIJO, IMPUESTO_ICLYGN, IMPUESTO_TH), 2)
                    PRECIO_FINAL = Redondeo(importe_venta, 2)
                    CANTIDAD = 1

                End If

            Else

                ' In weight mode, the price comes from the list and the amount field holds the
                ' weight.
                PRECIO_FINAL = Redondeo(Fenix_Datos_GT.mDB.CALCULA_PRECIO_FINAL(PRECIO_TABLA, PORCENTAJE_IVA, PORCENTAJE_IMPUESTO_INTERNO, IMPUESTO_INTERNO_FIJO, IMPUESTO_ICLYGN, IMPUESTO_TH), 2) * (1 - (PORCENTAJE_DESCUENTOS_PRESET / 100))
                If PRECIO_FINAL = 0 Then
                    oMessageBox.MostrarError("No fue posible incluir el código debido a que el precio resultó cero.", "MOVIMIENTOS > PUNTO DE VENTA > Código de barras pesables.", "", Nothing)
                    Return False
                End If

                If importe_final = 0 Then
                    MessageBox.Show("El peso arrojo cero.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Return False
                End If

                ' The field is read in thousandths, so 1250 gives a quantity of 1.25.
                CANTIDAD = importe_final / 1000

            End If

            'ESTA PARTE ES COMUN A CUALQUIERA DE LAS DOS FORMAS DE USAR CODIGO DE PESABLES

            If PRECIO_FINAL = 0 Then

                ' These checks apply after either mode.
                oMessageBox.MostrarError("No fue posible incluir el código debido a que el precio resultó cero.", "MOVIMIENTOS > PUNTO DE VENTA > Código de barras pesables.", "", Nothing)
                Return False

            ElseIf CANTIDAD = 0 Then

                ' In price-embedded mode, a quantity that rounded down to zero ends up here.
                MessageBox.Show("La cantidad no puede ser cero.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False

            Else

                Dim PORCENTAJE_IMPUESTO_BONIFICADO As Decimal = PORCENTAJE_IMPUESTO_BONIFICADO_PRESET
                ' The bonus tax is taken on the final price less the fixed, ICLYGN and TH amounts,
                ' rounded per unit and then multiplied by the quantity. With the preset at zero
                ' the result is 0, so IMPORTE_BONIFICADO equals the rounded line total.
                Dim IMPORTE_IMPUESTO_BONIFICADO As Decimal = Redondeo(Redondeo((PRECIO_FINAL - IMPUESTO_INTERNO_FIJO - IMPUESTO_ICLYGN - IMPUESTO_TH) * PORCENTAJE_IMPUESTO_BONIFICADO / 100, 2) * CANTIDAD, 2)

                Dim IMPORTE_BONIFICADO As Decimal = Redondeo(Redondeo(PRECIO_FINAL * CANTIDAD, 2) - IMPORTE_IMPUESTO_BONIFICADO, 2)

                'Buscar el tipo de stock del item

                If Fenix_Datos_GT.oTABLA_ITEMS_VENTA_TIPOS_ITEM_STOCK.EXISTE(CODIGO) Then

                    ' Items that have stock types make the user choose one. An empty choice
                    ' cancels the scan and nothing is added.
                    oBuscarTiposItemStock.Buscar(CODIGO)

                    If oBuscarTiposItemStock.TIPO = String.Empty Then

                        Return False

                    End If

                    TIPO_ITEM_STOCK = oBuscarTiposItemStock.TIPO

                Else

                    TIPO_ITEM_STOCK = String.Empty

                End If

                ' Shows the scanned quantity with DECIMALES_CANTIDAD places and the item
                ' description as feedback.
                CantidadEscaner2ToolStripStatusLabel.Text = Format(CANTIDAD, Fenix_Datos_GT.mDB.FORMATO_NUMERICO_SIMPLE(Fenix_Datos_GT.mVariablesGlobales.DECIMALES_CANTIDAD))
                txtDescripcion.Text = DESCRIPCION
                Dim DEBE_HABER As String = ""

                ' Passes PRECIO_TABLA as the net price, a bonus of zero, and PRECIO_FINAL ×
                ' CANTIDAD rounded to 2 as the line total. The empty DEBE_HABER fills the lot
                ' slot. The last argument reads the list price again, so it keeps the stored price
                ' even when PRECIO_TABLA was replaced above.
                ADD_ITEM(CODIGO, DESCRIPCION, datarow_dtITEMS("TIPO_UNIDAD_MEDIDA"), datarow_dtITEMS("UNIDAD_MEDIDA").ToString, CANTIDAD, PRECIO_TABLA, PRECIO_FINAL, TIPO_PORCENTAJE_IVA, PORCENTAJE_DESCUENTOS_PRESET, 0, Redondeo(PRECIO_FINAL * CANTIDAD, 2), PORCENTAJE_IMPUESTO_INTERNO, IMPUESTO_INTERNO_FIJO, IMPUESTO_ICLYGN, IMPUESTO_TH, DEBE_HABER, TIPO_ITEM_STOCK, txtCodigo_lista_precios.SelectedValue, Fenix_Datos_GT.oTABLA_ITEMS_VENTA_PRECIOS.SELECT_PRECIO(CODIGO, txtCodigo_lista_precios.SelectedValue))

                TOTALIZA()

                Return True

            End If

        End If

    End Function

    ''' <summary>
    ''' Appends one line to the ITEMS table, formatting quantities and prices with the configured
    ''' decimals. Callers pass amounts already worked out; the IVA percentage and the net bonus are
    ''' the only values this method derives.
    ''' </summary>
    Private Sub ADD_ITEM(ByVal codigo As String,
                        ByVal descripcion As String,
                        ByVal tipo_unidad_medida As Short,
                        ByVal descripcion_unidad_medida As String,
                        ByVal cantidad As Decimal,
                        ByVal precio_neto As Decimal,
                        ByVal precio_final As Decimal,
                        ByVal tipo_porcentaje_iva As Fenix_Datos_GT.mTiposGeneral.TiposPorcentajeIvaENUM,
                        ByVal porcentaje_bonificacion As Decimal,
                        ByVal importe_bonificacion As Decimal,
                        ByVal importe_total As Decimal,
                        ByVal porcentaje_impuesto_interno As Decimal,
                        ByVal impuesto_interno_fijo As Decimal,
                        ByVal importe_impuesto_iclygn As Decimal,
                        ByVal importe_impuesto_th As Decimal,
                        ByVal numero_lote As String,
                        ByVal tipo_item_stock As String,
                        ByVal codigo_lista_precios As Integer,
                        ByVal precio_tabla_items As Decimal)

        ' renglon is a form-level counter. Each call takes the next number, and the binding source
        ' finds the new row by it, so the numbers must stay unique.
        renglon += 1

        Dim reg As DataSetMovimientos_ventas_facturas.ITEMSRow
        reg = dsMovimientos_ventas_factura.ITEMS.NewITEMSRow
        reg.RENGLON = renglon
        reg.CODIGO = codigo
        reg.DESCRIPCION = descripcion
        reg.TIPO_UNIDAD_MEDIDA = tipo_unidad_medida
        reg.UNIDAD_MEDIDA = descripcion_unidad_medida
        reg.CANTIDAD = Format(cantidad, Fenix_Datos_GT.mDB.FORMATO_NUMERICO_SIMPLE(Fenix_Datos_GT.mVariablesGlobales.DECIMALES_CANTIDAD))
        reg.PRECIO_FINAL = Format(precio_final, Fenix_Datos_GT.mDB.FORMATO_NUMERICO_SIMPLE(Fenix_Datos_GT.mVariablesGlobales.DECIMALES_PRECIO))
        reg.PRECIO_NETO = Format(precio_neto, Fenix_Datos_GT.mDB.FORMATO_NUMERICO_SIMPLE(Fenix_Datos_GT.mVariablesGlobales.DECIMALES_PRECIO))
        reg.TIPO_PORCENTAJE_IVA = tipo_porcentaje_iva
        ' The percentage is looked up from the type rather than taken from the caller, so the
        ' row's rate and its type come from the same table.
        reg.PORCENTAJE_IVA = Fenix_Datos_GT.oTIPOS_PORCENTAJE_IVA.SELECT_PORCENTAJE(tipo_porcentaje_iva)
        reg.PORCENTAJE_BONIFICACION = Format(porcentaje_bonificacion, "###,###,##0.00")
        reg.IMPORTE_BONIFICACION_FINAL = Format(importe_bonificacion, "###,###,##0.00")
        ' Strips IVA and the internal-tax percentage together from the final bonus. For example,
        ' 12.10 with 21% IVA and no internal tax gives 12.10 / 1.21 = 10.00.
        reg.IMPORTE_BONIFICACION_NETO = Format(importe_bonificacion / (1 + (reg.PORCENTAJE_IVA / 100) + (porcentaje_impuesto_interno / 100)), "###,###,##0.00")
        reg.IMPORTE_TOTAL_FINAL = Format(importe_total, "###,###,##0.00")
        ' New lines start with nothing remitted.
        reg.CANTIDAD_REMITIDO = 0
        reg.PORCENTAJE_IMPUESTO_INTERNO = porcentaje_impuesto_interno
        reg.IMPUESTO_INTERNO_FIJO = impuesto_interno_fijo
        reg.IMPUESTO_ICLYGN = importe_impuesto_iclygn
        reg.IMPUESTO_TH = importe_impuesto_th
        reg.NUMERO_LOTE = numero_lote
        reg.TIPO_ITEM_STOCK = tipo_item_stock
        reg.CODIGO_LISTA_PRECIOS = codigo_lista_precios
        reg.PRECIO_TABLA_ITEMS = precio_tabla_items
        dsMovimientos_ventas_factura.ITEMS.Rows.Add(reg)
        ' Moves the grid selection to the new line by its RENGLON.
        bsITEMS.Position = bsITEMS.Find("RENGLON", renglon)

        TOTALIZA()

    End Sub

    ''' <summary>
    ''' The context-menu entries forward to the matching toolbar handlers with the same sender and
    ''' arguments, so both routes share one behavior.
    ''' </summary>
    Private Sub BorrarToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BorrarToolStripMenuItem.Click

        QuitarToolStripButton_Click(sender, e)

    End Sub

    Private Sub AgregarToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AgregarToolStripMenuItem.Click

        BuscarItemVentaToolStripButton1_Click(sender, e)

    End Sub

    Private Sub ModificarImporteToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ModificarToolStripMenuItem.Click

        ModificarToolStripButton_Click(sender, e)

    End Sub

    ''' <summary>
    ''' Records on the central server how much of each voucher in dsASIENTOS_TESORERIA was used.
    ''' Each attempt runs every update in one transaction. The loop repeats the whole batch until it
    ''' commits, and only the user answering No ends it, by ending the application.
    ''' </summary>
    Private Sub ActualizarImporteUsadoValesCompra()

        Dim REGISTRO_VALE_COMPRA As Integer
        Dim IMPORTE_VALE_COMPRA As Decimal

        Dim ENCONTRO_VALE As Boolean

        ' This is the loop's exit flag. It is set True only after the commit and the log entry.
        Dim SERVER_VALES_CONECTADO As Boolean = False

        Dim sqlcon As SqlConnection
        Dim sqltran As SqlTransaction

        Do

            Try

                sqlcon = New SqlConnection(Fenix_Datos_GT.oDBCentral.CADENA_CONEXION_SQLSERVER_CENTRAL)

                sqlcon.Open()

                ' Sharing one transaction makes the voucher updates of an attempt all-or-nothing.
                sqltran = sqlcon.BeginTransaction

                ' Each row's IMPORTE is written as the used amount for its REGISTRO_VALE_COMPRA.
                For Each REGISTRO As Fenix_Datos_GT.DataSetASIENTOS_TESORERIA.ASIENTOS_TESORERIA_VALES_COMPRARow In dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_VALES_COMPRA

                    REGISTRO_VALE_COMPRA = REGISTRO.REGISTRO_VALE_COMPRA
                    IMPORTE_VALE_COMPRA = REGISTRO.IMPORTE

                    Fenix_Datos_GT.oVALES_COMPRA.UPDATE_IMPORTE_USADO(sqltran, REGISTRO_VALE_COMPRA, IMPORTE_VALE_COMPRA)

                Next

                sqltran.Commit()

                sqlcon.Close()

                ' The invoice number is logged as NUMERO1 in five digits and NUMERO2 in eight, so
                ' 1 and 42 give "00001 - 00000042".
                oMessageBox.GrabarArchivoLog("Log de control",
                                                    "Los importes usado de vales de compra de la factura " &
                                                    NUMERO1.ToString("00000") & " - " & NUMERO2.ToString("00000000") &
                                                    " han sido actualizados.",
                                                    "MOVIMIENTOS > VENTAS > Factura A > GrabarFacturaControladorFiscal",
                                                    Windows.Forms.DialogResult.OK)

                SERVER_VALES_CONECTADO = True

            Catch ex As Exception

                SERVER_VALES_CONECTADO = False

                ' If the failure came before Commit, disposing the connection leaves that
                ' attempt's updates uncommitted, and the retry runs the full batch on a new
                ' connection.
                If sqlcon IsNot Nothing Then sqlcon.Dispose()

                ' Yes loops back to retry. No reaches End, which stops the whole application at
                ' once without running further form code.
                If oMessageBox.MostrarErrorReintentoSiNo("ERROR CRITICO: Falló la operación de actualizar Vales de Compra en Servidor Central." & vbCrLf & "No será posible emitir contravale. Tome nota del tique/factura de venta y comuníquelo a administración de inmediato." & vbCrLf & vbCrLf & "Excepción: " & ex.Message,
                                                       "PUNTO DE VENTA > TIQUES > GRABAR > Grabando baja de tique de compra.",
                                                       MessageBoxDefaultButton.Button1) = Windows.Forms.DialogResult.No Then

                    End

                End If

            End Try

        Loop Until SERVER_VALES_CONECTADO = True

    End Sub
End Class

' Recomputes a sales quote's line amounts, tax rows and totals from the editable item grid and
' shows them on the form. Small event handlers for currency, dates, client type and the tax dialog
' sit alongside it. TOTALIZA reads dtITEMS and rebuilds
' dsVENTAS_PRESUPUESTOS.VENTAS_PRESUPUESTOS_ITEMS from it. It then has
' oMovimientos_ventas_facturas_impuestos_calculo rebuild the tax rows, sums both into the
' form-level SUMA_* fields and writes them to the text boxes. The tax dialog handler works on that
' same tax dataset and then forces TOTALIZA(True), because an unforced call returns early when no
' grid row has changed.
Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.DataSetVENTAS_PRESUPUESTOS
Imports ZenlaNix
Imports Fenix_Mensajes_Pantalla
Imports GALBERIX.DataSetMovimientos_ventas_presupuesto
Imports GALBERIX.DataSetMovimientos_ventas_facturas_impuestos

Partial Public Class frmMovimientos_ventas_presupuestos_grabar
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True when the totals are current or were recomputed. Returns False when the IVA
    ''' condition is missing, the discount or client number is invalid, the tax calculation fails or
    ''' the rounding check trips. A False return can come after the items table has been rebuilt and
    ''' the old liquid-tax rows removed, while the totals text boxes and client controls keep their
    ''' previous values.
    ''' </summary>
    Private Function TOTALIZA(ByVal ForzarRecalculo As Boolean) As Boolean

        If Not ForzarRecalculo Then

            'Si son iguales es porque no hubieron cambios y no llamó a totalizar
            Dim oDtr As DataRow, bCambios As Boolean = False
            For Each oDtr In dtITEMS.Rows
                If oDtr.RowState <> DataRowState.Unchanged Then bCambios = True : Exit For
            Next

            ' The method calls AcceptChanges on dtITEMS, so after a recalculation every row is
            ' Unchanged and later unforced calls return here until the grid is edited again.
            If Not bCambios Then
                Return True
            End If

        End If

        'Si no tiene condicion de iva
        If txtTipo_condicion_iva.SelectedValue Is Nothing Then Return False

        'Si el porcentaje de descuento no es valido
        Dim PorcDescuentoNumerico As Decimal
        ' A discount that does not parse as Decimal stops the recalculation; a valid value is a
        ' percentage applied to every row below.
        If Not Decimal.TryParse(txtPorcentaje_descuento.Text, PorcDescuentoNumerico) Then
            Return False
        End If

        'Actualizo el Dataset y el DataTable
        dtITEMS.AcceptChanges()

        'Borro la Primer Linea, que suele quedar vacia
        For Each oRow As ITEMSRow In dtITEMS.Select("RENGLON = 0")
            ' Select returns an array, so removing rows while looping over it does not disturb the
            ' enumeration of dtITEMS.
            dtITEMS.Rows.Remove(oRow)
        Next

        dtITEMS.AcceptChanges()

        'Calculo los Importes Totales Individuales
        For Each oRow As ITEMSRow In dtITEMS
            Dim varCantidad As Decimal = Decimal.Parse(oRow.CANTIDAD)
            Dim varPrecioNeto As Decimal = Decimal.Parse(oRow.PRECIO_NETO)
            Dim varImporteBonificacion As Decimal = Decimal.Parse(oRow.IMPORTE_BONIFICACION)

            ' Stores the line total as two-decimal text. For example, CANTIDAD 3, PRECIO_NETO
            ' 10.50 and IMPORTE_BONIFICACION 1.50 give 3 × 10.50 − 1.50 = "30.00". The next loop
            ' re-parses this text, so every later sum uses the two-decimal value.
            oRow.IMPORTE_TOTAL = Format(varCantidad * varPrecioNeto - varImporteBonificacion, "###,###,##0.00")

        Next

        'Totales
        SUMA_IMPORTE_GRAVADO = 0
        SUMA_IMPORTE_EXENTO = 0
        SUMA_IMPORTE_NO_GRAVADO = 0

        ' The destination items table is emptied and rebuilt from dtITEMS on every pass, so
        ' removed grid lines disappear and none are duplicated.
        dsVENTAS_PRESUPUESTOS.VENTAS_PRESUPUESTOS_ITEMS.Clear()

        For Ix = 0 To dtITEMS.Rows.Count - 1

            Dim oRowLFI2 As ITEMSRow = dtITEMS.Rows(Ix)

            Dim oRowP As Fenix_Datos_GT.DataSetVENTAS_PRESUPUESTOS.VENTAS_PRESUPUESTOS_ITEMSRow = dsVENTAS_PRESUPUESTOS.VENTAS_PRESUPUESTOS_ITEMS.NewVENTAS_PRESUPUESTOS_ITEMSRow

            Dim varCantidad As Decimal = Decimal.Parse(oRowLFI2.CANTIDAD)
            Dim varPrecioNeto As Decimal = Decimal.Parse(oRowLFI2.PRECIO_NETO)
            Dim varImporteTotal As Decimal = Decimal.Parse(oRowLFI2.IMPORTE_TOTAL)
            Dim varPorcentajeBonificacion As Decimal = Decimal.Parse(oRowLFI2.PORCENTAJE_BONIFICACION)
            Dim varImporteBonificacion As Decimal = Decimal.Parse(oRowLFI2.IMPORTE_BONIFICACION)

            oRowP.RENGLON = oRowLFI2.RENGLON
            oRowP.CODIGO = oRowLFI2.CODIGO
            oRowP.DESCRIPCION = oRowLFI2.DESCRIPCION
            oRowP.TIPO_UNIDAD_MEDIDA = oRowLFI2.TIPO_UNIDAD_MEDIDA
            oRowP.UNIDAD_MEDIDA = oRowLFI2.UNIDAD_MEDIDA
            oRowP.CANTIDAD = Decimal.Parse(oRowLFI2.CANTIDAD)
            oRowP.PRECIO = Decimal.Parse(oRowLFI2.PRECIO_NETO)
            oRowP.PRECIO_NETO = Decimal.Parse(oRowLFI2.PRECIO_NETO)
            oRowP.PORCENTAJE_BONIFICACION = Decimal.Parse(oRowLFI2.PORCENTAJE_BONIFICACION)
            oRowP.TIPO_PORCENTAJE_IVA = oRowLFI2.TIPO_PORCENTAJE_IVA
            oRowP.PORCENTAJE_IVA = oRowLFI2.PORCENTAJE_IVA
            oRowP.PORCENTAJE_IMPUESTO_INTERNO = oRowLFI2.PORCENTAJE_IMPUESTO_INTERNO
            oRowP.IMPUESTO_INTERNO_FIJO = oRowLFI2.IMPUESTO_INTERNO_FIJO
            oRowP.IMPUESTO_ICLYGN = oRowLFI2.IMPUESTO_ICLYGN
            oRowP.IMPUESTO_TH = oRowLFI2.IMPUESTO_TH
            oRowP.IMPORTE_IMPUESTO_ICLYGN = oRowP.CANTIDAD * oRowP.IMPUESTO_ICLYGN
            oRowP.IMPORTE_IMPUESTO_TH = oRowP.CANTIDAD * oRowP.IMPUESTO_TH
            oRowP.IMPORTE_BONIFICACION = Decimal.Parse(oRowLFI2.IMPORTE_BONIFICACION)

            oRowP.IMPORTE_TOTAL = Redondeo(varImporteTotal, 2)

            ' Discount is the quote-wide percentage of the line total: 30.00 at 10% gives 3.00.
            oRowP.IMPORTE_DESCUENTO = varImporteTotal * PorcDescuentoNumerico / 100

            ' The IVA base spreads the bonus per unit, then applies the quote discount and the
            ' row's rate: (10.50 − 1.50/3) × 3 = 30.00, × (1 − 10/100) = 27.00, × 21/100 = 5.67.
            ' It is not rounded per row; only the summed IVA is rounded later.
            oRowP.IMPORTE_IVA = ((oRowP.PRECIO_NETO - (oRowP.IMPORTE_BONIFICACION / oRowP.CANTIDAD)) * oRowP.CANTIDAD) _
             * (1 - PorcDescuentoNumerico / 100) * oRowP.PORCENTAJE_IVA / 100

            oRowP.IMPORTE_IMPUESTOS_INTERNOS = CalculaImporteImpuestosInternos(oRowP.CANTIDAD, oRowP.PRECIO_NETO, oRowP.IMPORTE_BONIFICACION, oRowP.IMPORTE_DESCUENTO, oRowP.PORCENTAJE_IMPUESTO_INTERNO, oRowP.IMPUESTO_INTERNO_FIJO)

            ' This is the same discounted net as the IVA base without the rate (27.00 in the
            ' example). It fills exactly one of the row's gravado, exento or no-gravado columns.
            Dim SubTotalNeto As Decimal = (oRowP.PRECIO_NETO - (oRowP.IMPORTE_BONIFICACION / oRowP.CANTIDAD)) * oRowP.CANTIDAD * (1 - PorcDescuentoNumerico / 100)

            ' The per-row columns receive the discounted net, but the bucket sums add the
            ' undiscounted line total, which is what Subtotal_Neto is built from; the quote
            ' discount is subtracted later as a whole. A type matching no case leaves the row's
            ' three columns unset and adds to no bucket.
            Select Case oRowLFI2.TIPO_PORCENTAJE_IVA

                Case TiposPorcentajeIvaENUM.Tasa_Inscripto_21, _
                 TiposPorcentajeIvaENUM.Tasa_Inscripto_27, _
                TiposPorcentajeIvaENUM.Tasa_Inscripto_105, _
                 TiposPorcentajeIvaENUM.Tasa_Inscripto_0

                    oRowP.IMPORTE_GRAVADO = Redondeo(SubTotalNeto, 2)
                    oRowP.IMPORTE_EXENTO = 0
                    oRowP.IMPORTE_NO_GRAVADO = 0
                    SUMA_IMPORTE_GRAVADO = SUMA_IMPORTE_GRAVADO + varImporteTotal

                Case TiposPorcentajeIvaENUM.Tasa_Inscripto_Exento
                    oRowP.IMPORTE_GRAVADO = 0
                    oRowP.IMPORTE_EXENTO = Redondeo(SubTotalNeto, 2)
                    oRowP.IMPORTE_NO_GRAVADO = 0
                    SUMA_IMPORTE_EXENTO = SUMA_IMPORTE_EXENTO + varImporteTotal

                Case TiposPorcentajeIvaENUM.Tasa_Inscripto_No_gravado
                    oRowP.IMPORTE_GRAVADO = 0
                    oRowP.IMPORTE_EXENTO = 0
                    oRowP.IMPORTE_NO_GRAVADO = Redondeo(SubTotalNeto, 2)
                    SUMA_IMPORTE_NO_GRAVADO = SUMA_IMPORTE_NO_GRAVADO + varImporteTotal

                ' No_discrimina fills the row's gravado column but adds its total to the
                ' no-gravado bucket.
                Case TiposPorcentajeIvaENUM.No_discrimina
                    oRowP.IMPORTE_GRAVADO = Redondeo(SubTotalNeto, 2)
                    oRowP.IMPORTE_EXENTO = 0
                    oRowP.IMPORTE_NO_GRAVADO = 0
                    SUMA_IMPORTE_NO_GRAVADO = SUMA_IMPORTE_NO_GRAVADO + varImporteTotal

            End Select

            ' The activity code is looked up by item code for the company's configured activity
            ' type.
            oRowP.CODIGO_ACTIVIDAD = oTABLA_ITEMS_VENTA.SELECT_CODIGO_ACTIVIDAD((oRowLFI2.CODIGO), oConfiguracionLocalEmpresa.TIPO_ACTIVIDAD)
            oRowP.TIPO_ITEM_STOCK = oRowLFI2.TIPO_ITEM_STOCK

            oRowP.CODIGO_LISTA_PRECIOS = oRowLFI2.CODIGO_LISTA_PRECIOS
            oRowP.PRECIO_TABLA_ITEMS = oRowLFI2.PRECIO_TABLA_ITEMS

            dsVENTAS_PRESUPUESTOS.VENTAS_PRESUPUESTOS_ITEMS.AddVENTAS_PRESUPUESTOS_ITEMSRow(oRowP)

        Next

        'Seteo las filas de la tabla temporal Impuestos
        'Impuestos Liquidos
        Dim oRows11() As DataRow = oMovimientos_ventas_facturas_impuestos_calculo.dsMovimientos_ventas_facturas_impuestos.VENTAS_FACTURAS_IMPUESTOS.Select("TIPO_DETERMINACION = " & TiposDeterminacionImpuestos.Impuestos_liquidos)
        ' Earlier liquid-tax rows are dropped so that the single combined internal-taxes row added
        ' below is not duplicated across recalculations.
        For Ix As Integer = 0 To oRows11.Count - 1
            oMovimientos_ventas_facturas_impuestos_calculo.dsMovimientos_ventas_facturas_impuestos.VENTAS_FACTURAS_IMPUESTOS.Rows.Remove(oRows11(Ix))
        Next

        'Verificamos que no hayan referencias NULAS a tablas 
        Dim Numero_Cliente As Integer

        ' An empty client box passes Integer.MinValue to the tax calculation in place of a client
        ' number. A non-empty box must parse and exist in oTABLA_CLIENTES, or the method returns
        ' False.
        If txtNumero_cliente.Text <> "" Then

            If Not Integer.TryParse(txtNumero_cliente.Text, Numero_Cliente) Then Return False

            If Not oTABLA_CLIENTES.EXISTE(Numero_Cliente) Then Return False


        Else

            Numero_Cliente = Integer.MinValue

        End If

        ' Fills the tax dataset from the rebuilt items table, using the client, point of sale, IVA
        ' condition and discount percentage. It must run after the items loop and after the old
        ' liquid-tax rows are removed.
        If Not oMovimientos_ventas_facturas_impuestos_calculo.VENTAS_IMPUESTOS_TABLA_IMPUESTOS_VENTAS(Numero_Cliente, PARAMETRO_PUNTO_VENTA, txtTipo_condicion_iva.SelectedValue, 1, PorcDescuentoNumerico, dsVENTAS_PRESUPUESTOS.VENTAS_PRESUPUESTOS_ITEMS) Then Return False

        'Suma de Imp Int x producto y Por Ley
        Dim Suma_importe_total_imp_int As Decimal = 0
        Dim Suma_importe_total_imp_int_iclygn As Decimal = 0
        Dim Suma_importe_total_imp_int_th As Decimal = 0

        For Each varRow As VENTAS_PRESUPUESTOS_ITEMSRow In dsVENTAS_PRESUPUESTOS.VENTAS_PRESUPUESTOS_ITEMS

            Suma_importe_total_imp_int = Suma_importe_total_imp_int + varRow.IMPORTE_IMPUESTOS_INTERNOS
            Suma_importe_total_imp_int_iclygn = Suma_importe_total_imp_int_iclygn + varRow.IMPORTE_IMPUESTO_ICLYGN
            Suma_importe_total_imp_int_th = Suma_importe_total_imp_int_th + varRow.IMPORTE_IMPUESTO_TH

        Next

        'Importes totales en tabla Temporal
        If Suma_importe_total_imp_int + Suma_importe_total_imp_int_iclygn + Suma_importe_total_imp_int_th <> 0 Then

            ' One combined liquid-tax row is added only when the internal, ICLYGN and TH amounts
            ' total non-zero, and its IMPORTE is their rounded sum. RENGLON is the table's row
            ' count plus one, taken before the row is added.
            Dim Row As DataSetMovimientos_ventas_facturas_impuestos.VENTAS_FACTURAS_IMPUESTOSRow = oMovimientos_ventas_facturas_impuestos_calculo.dsMovimientos_ventas_facturas_impuestos.VENTAS_FACTURAS_IMPUESTOS.NewVENTAS_FACTURAS_IMPUESTOSRow

            Row.RENGLON = oMovimientos_ventas_facturas_impuestos_calculo.dsMovimientos_ventas_facturas_impuestos.VENTAS_FACTURAS_IMPUESTOS.Count + 1
            Row.TIPO_DETERMINACION = TiposDeterminacionImpuestos.Impuestos_liquidos
            Row.CODIGO = DBNull.Value
            Row.DESCRIPCION = CONST_DESCRIPCION_IMPUESTOS_INTERNOS
            Row.CODIGO_REGIMEN = ""
            Row.TIPO_IMPUESTO = oTIPOS_IMPUESTO.SELECT_TIPO_TRIBUTO_AFIP(Fenix_Datos_GT.TiposImpuestosENUM.Impuestos_internos)
            Row.TIPO_JURISDICCION_IIBB = DBNull.Value
            Row.JURISDICCION_MUNICIPAL = ""
            Row.PORCENTAJE_IVA = Single.MinValue
            Row.BASE_IMPONIBLE = 0
            Row.ALICUOTA = 0
            Row.IMPORTE = Redondeo(Suma_importe_total_imp_int + Suma_importe_total_imp_int_iclygn + Suma_importe_total_imp_int_th, 2)
            Row.BORRADO = False
            Row.MODIFICADO = False

            oMovimientos_ventas_facturas_impuestos_calculo.dsMovimientos_ventas_facturas_impuestos.VENTAS_FACTURAS_IMPUESTOS.AddVENTAS_FACTURAS_IMPUESTOSRow(Row)

        End If

        SUMA_IMPORTE_SUBTOTAL_CON_REDONDEO = 0
        SUMA_IMPORTE_IVA = 0
        SUMA_IMPORTE_DESCUENTO = 0
        SUMA_IMPORTE_IMPUESTOS_INTERNOS = 0
        ' The ICLYGN and TH sums are reset and summed again from the same rows, giving the same
        ' values as the loop above.
        Suma_importe_total_imp_int_iclygn = 0
        Suma_importe_total_imp_int_th = 0

        For Each oRow As VENTAS_PRESUPUESTOS_ITEMSRow In dsVENTAS_PRESUPUESTOS.VENTAS_PRESUPUESTOS_ITEMS

            ' Sums the per-row rounded totals, which the rounding check compares with the
            ' bucket-based Subtotal_Neto.
            SUMA_IMPORTE_SUBTOTAL_CON_REDONDEO = SUMA_IMPORTE_SUBTOTAL_CON_REDONDEO + oRow.IMPORTE_TOTAL
            SUMA_IMPORTE_IVA = SUMA_IMPORTE_IVA + oRow.IMPORTE_IVA
            SUMA_IMPORTE_DESCUENTO = SUMA_IMPORTE_DESCUENTO + oRow.IMPORTE_DESCUENTO
            SUMA_IMPORTE_IMPUESTOS_INTERNOS = SUMA_IMPORTE_IMPUESTOS_INTERNOS + oRow.IMPORTE_IMPUESTOS_INTERNOS

            Suma_importe_total_imp_int_iclygn = Suma_importe_total_imp_int_iclygn + oRow.IMPORTE_IMPUESTO_ICLYGN
            Suma_importe_total_imp_int_th = Suma_importe_total_imp_int_th + oRow.IMPORTE_IMPUESTO_TH

        Next

        ' IVA is rounded once on the sum rather than on each row.
        SUMA_IMPORTE_IVA = Redondeo(SUMA_IMPORTE_IVA, 2)

        'Controles de Impuestos  
        SUMA_IMPORTE_PERCEPCION_IVA = 0
        SUMA_IMPORTE_PERCEPCION_IIBB = 0
        SUMA_IMPORTE_PERCEPCION_MUNICIPAL = 0

        ' Only non-deleted tax rows count, and only three TIPO_IMPUESTO values feed the perception
        ' totals; rows of any other type do not enter these sums.
        For Each varRow As DataSetMovimientos_ventas_facturas_impuestos.VENTAS_FACTURAS_IMPUESTOSRow In oMovimientos_ventas_facturas_impuestos_calculo.dsMovimientos_ventas_facturas_impuestos.VENTAS_FACTURAS_IMPUESTOS

            If Not varRow.BORRADO Then

                Select Case varRow.TIPO_IMPUESTO

                    Case TiposImpuestosENUM.Percepcion_iva
                        SUMA_IMPORTE_PERCEPCION_IVA = SUMA_IMPORTE_PERCEPCION_IVA + varRow.IMPORTE

                    Case TiposImpuestosENUM.Percepcion_iibb_locaes
                        SUMA_IMPORTE_PERCEPCION_IIBB = SUMA_IMPORTE_PERCEPCION_IIBB + varRow.IMPORTE

                    Case TiposImpuestosENUM.Impuestos_municipal
                        SUMA_IMPORTE_PERCEPCION_MUNICIPAL = SUMA_IMPORTE_PERCEPCION_MUNICIPAL + varRow.IMPORTE


                End Select

            End If

        Next

        ' The net subtotal is the sum of the three rounded buckets, that is, of the undiscounted
        ' line totals.
        Dim Subtotal_Neto As Decimal = _
            (Redondeo(SUMA_IMPORTE_GRAVADO, 2) _
                + Redondeo(SUMA_IMPORTE_EXENTO, 2) _
                + Redondeo(SUMA_IMPORTE_NO_GRAVADO, 2))

        ' Total = net − discount + IVA + internal taxes + ICLYGN + TH + perceptions. With only the
        ' example line and no other taxes, that is 30.00 − 3.00 + 5.67 = 32.67.
        SUMA_IMPORTE_TOTAL = _
            (Subtotal_Neto - SUMA_IMPORTE_DESCUENTO) _
            + SUMA_IMPORTE_IVA _
            + SUMA_IMPORTE_IMPUESTOS_INTERNOS _
            + Suma_importe_total_imp_int_iclygn _
            + Suma_importe_total_imp_int_th _
            + SUMA_IMPORTE_PERCEPCION_IVA _
            + SUMA_IMPORTE_PERCEPCION_IIBB _
            + SUMA_IMPORTE_PERCEPCION_MUNICIPAL

        ' The rounded buckets are compared against the sum of the rounded row totals. Only a
        ' difference above 1 is checked; it shows the error and TOTALIZA returns False.
        REDONDEO_CONTABLE = Subtotal_Neto - SUMA_IMPORTE_SUBTOTAL_CON_REDONDEO

        ' For instance, buckets totalling 100.00 against row totals of 98.50 give 1.50, so the
        ' method stops here before any text box is updated.
        If REDONDEO_CONTABLE > 1 Then
            '                             1234567890123456789012345678901234567890123456789012345678900
            oMessageBox.MostrarError("Error en el control REDONDEO_CONTABLE = IMPORTE_DEBE - IMPORTE_HABER de TOTALIZA. COMUNIQUESE CON EL SOPORTE TECNICO.", "MOVIMIENTOS > PRESUPUESTOS", "", Nothing)
            Return False

        End If

        txtImporte_subtotal.Text = Format(Subtotal_Neto, "###,###,##0.00")
        txtImporte_descuento.Text = Format(SUMA_IMPORTE_DESCUENTO, "###,###,##0.00")
        txtImporte_iva.Text = Format(SUMA_IMPORTE_IVA, "###,###,##0.00")
        txtImporte_impuestos_internos.Text = Format(SUMA_IMPORTE_IMPUESTOS_INTERNOS, "###,###,##0.00")
        txtImporte_impuesto_iclygn.Text = Format(Suma_importe_total_imp_int_iclygn, "###,###,##0.00")
        txtImporte_impuesto_th.Text = Format(Suma_importe_total_imp_int_th, "###,###,##0.00")
        ' "Other taxes" shows the three perception sums combined.
        txtImporte_otros_impuestos.Text = Format(SUMA_IMPORTE_PERCEPCION_IVA + SUMA_IMPORTE_PERCEPCION_IIBB + SUMA_IMPORTE_PERCEPCION_MUNICIPAL, "###,###,##0.00")
        txtImporte_total.Text = Format(SUMA_IMPORTE_TOTAL, "###,###,##0.00")

        ' Resets the status-bar quantity to 1 in FORMATO_CANTIDAD.
        Me.CantidadEscaner2ToolStripStatusLabel.Text = Format(1, FORMATO_CANTIDAD)

        ' The quote's tax table is cleared and refilled with every non-deleted calculated tax row,
        ' so after each recalculation it holds the same rows as the calculation dataset.
        dsVENTAS_PRESUPUESTOS.VENTAS_PRESUPUESTOS_IMPUESTOS.Clear()

        For Each varRowI As VENTAS_FACTURAS_IMPUESTOSRow In oMovimientos_ventas_facturas_impuestos_calculo.dsMovimientos_ventas_facturas_impuestos.VENTAS_FACTURAS_IMPUESTOS

            If Not varRowI.BORRADO Then

                dsVENTAS_PRESUPUESTOS.VENTAS_PRESUPUESTOS_IMPUESTOS.ImportRow(varRowI)

            End If

        Next

        ' With any item present, the client number, search, new-client and client-type controls
        ' are disabled. Only an empty grid re-enables them, and only on a pass that reaches this
        ' point.
        If dtITEMS.Count > 0 Then

            txtNumero_cliente.Enabled = False
            cmdBuscarCliente.Enabled = False
            cmdNuevo_cliente.Enabled = False

            opCliente_registrado.Enabled = False
            opCliente_eventual.Enabled = False

        Else

            txtNumero_cliente.Enabled = True
            cmdBuscarCliente.Enabled = True
            cmdNuevo_cliente.Enabled = True

            opCliente_registrado.Enabled = True
            opCliente_eventual.Enabled = True

        End If

        Return True

    End Function
    Private Sub txtNombre_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNombre.SelectedIndexChanged

        'Si es el Primer Combo Seteo PROVEEDOR EVENTUAL
        If txtNombre.SelectedIndex = 0 Then
            ' Choosing the first name entry sets the IVA condition to Consumidor_final and the
            ' document type to No_definido.
            txtTipo_condicion_iva.SelectedValue = CInt(Fenix_Datos_GT.TiposCondicionIVAClientesENUM.Consumidor_final)
            txtTipo_documento.SelectedValue = Fenix_Datos_GT.TiposDocumentoENUM.No_definido 'Consumidor Final
        End If

    End Sub
    Private Sub dg_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles dg.GotFocus

        ' Focus is shown by switching the grid border to flat single; LostFocus restores the 3D
        ' border.
        dg.BorderStyle = BorderStyle.FixedSingle

    End Sub
    Private Sub dg_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles dg.LostFocus
        dg.BorderStyle = BorderStyle.Fixed3D
    End Sub
    Private Sub BeneficioDto5672019ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BeneficioDto5672019ToolStripMenuItem.Click

        Dim Rta As Fenix_Datos_GT.Module2.TiposBeneficioInscriptosIVADto5672019 = oBuscar_tipo_beneficio_dcto_567_2019.Buscar(TIPO_BENEFICIO_INSCRIPTOS_DCTO_567_2019)

        ' Only a result other than Desconocido is taken. The value stored is the finder's
        ' TIPO_BENEFICIO_DCTO_5672019 property, not Rta itself.
        If Rta <> Fenix_Datos_GT.Module2.TiposBeneficioInscriptosIVADto5672019.Desconocido Then

            TIPO_BENEFICIO_INSCRIPTOS_DCTO_567_2019 = oBuscar_tipo_beneficio_dcto_567_2019.TIPO_BENEFICIO_DCTO_5672019

        End If

    End Sub
    Private Sub TipoMonedaPesosToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TipoMonedaPesosToolStripMenuItem.Click

        ' Peso is stored as type code 1 with a fixed rate of 1.0000.
        txtTipo_moneda.Text = CByte(1).ToString
        txtDescripcion_moneda.Text = Fenix_Datos_GT.oTIPOS_MONEDA.SELECT_SIGNO(Fenix_Datos_GT.TiposMoneda.Peso)
        txtCotizacion_moneda.Text = Format(1, "0.0000")

    End Sub
    Private Sub TipoMonedaDolaresDOLToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TipoMonedaDolaresDOLToolStripMenuItem.Click

        txtTipo_moneda.Text = CByte(2).ToString
        txtDescripcion_moneda.Text = Fenix_Datos_GT.oTIPOS_MONEDA.SELECT_SIGNO(Fenix_Datos_GT.TiposMoneda.Dolar)
        ' The dollar rate comes from SELECT_COTIZACION as plain ToString text, not in the
        ' four-decimal format used for pesos.
        txtCotizacion_moneda.Text = Fenix_Datos_GT.oTIPOS_MONEDA.SELECT_COTIZACION(Fenix_Datos_GT.TiposMoneda.Dolar).ToString

    End Sub
    Private Sub ImpuestosToolStripButton1_Click(sender As Object, e As EventArgs) Handles ImpuestosToolStripButton1.Click

        Dim Formulario As frmMovimientos_ventas_facturas_dialogo_impuestos = My.Forms.frmMovimientos_ventas_facturas_dialogo_impuestos

        ' The dialog receives the calculation's tax dataset. Unless it is cancelled,
        ' TOTALIZA(True) recomputes, since an unforced call returns early when only taxes changed.
        Formulario.PARAMETRO_DATASET_VENTAS_FACTURAS_IMPUESTOS = oMovimientos_ventas_facturas_impuestos_calculo.dsMovimientos_ventas_facturas_impuestos
        Formulario.PARAMETRO_TOOLSTRIP_VISIBLE = True

        Formulario.ShowDialog()

        If Not Formulario.CANCELADO Then

            TOTALIZA(True)

        End If

        Formulario.Dispose()

    End Sub
    Private Sub dtpFecha_CloseUp(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpFecha.CloseUp

        txtFecha.Text = Format(dtpFecha.Value, "dd/MM/yyyy")

        txtFecha.Focus()
        ' The picked date is written as dd/MM/yyyy text, and a TAB keystroke sent from the text
        ' box moves focus to the next control.
        SendKeys.Send("{TAB}")

    End Sub
    ''' <summary>
    ''' Unlike the CloseUp handler, this runs on every value change, so each change rewrites the
    ''' text and sends another TAB.
    ''' </summary>
    Private Sub dpFecha_vigencia_ValueChanged(sender As Object, e As EventArgs) Handles dpFecha_vigencia.ValueChanged

        txtFecha_vigencia.Text = Format(dpFecha_vigencia.Value, "dd/MM/yyyy")

        txtFecha_vigencia.Focus()
        SendKeys.Send("{TAB}")

    End Sub
    Private Sub dg_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg.CellContentClick

    End Sub



End Class

' Recalculates a sales invoice's totals on this form and offers toolbar and menu actions that feed
' or change that calculation. TOTALIZA first removes item rows numbered 0. It then passes the
' editable items and the tax dataset to oMovimientos_ventas_facturas_totaliza.TOTALIZA_AB, and
' reads the item and tax rows of dsVENTAS_FACTURAS back into the form-level SUMA_IMPORTE_* fields.
' It checks that debit and credit balance, then writes formatted totals to the text boxes. The
' taxes dialog and the price-difference action both change data and then call TOTALIZA again,
' while the currency menu items only set the currency type, sign and rate text boxes.
Imports System.Math
Imports System.Data.SqlClient

Imports Fenix_Datos_GT
Imports ZenlaNix
Imports Fenix_Mensajes_Pantalla

Imports DataTable_ITEMS = GALBERIX.DataSetMovimientos_ventas_facturas.ITEMSDataTable
Imports DataRow_ITEMS = GALBERIX.DataSetMovimientos_ventas_facturas.ITEMSRow

Imports DataTable_IMPUESTOS = GALBERIX.DataSetMovimientos_ventas_facturas_impuestos.IMPUESTOSDataTable
Imports DataRow_IMPUESTOS = GALBERIX.DataSetMovimientos_ventas_facturas_impuestos.IMPUESTOSRow

Imports DataTable_ITEMS_PARA_NOTA_CREDITO = GALBERIX.DataSetMovimientos_ventas_facturas_establece_items_para_nota_credito.ITEMS_PARA_NOTA_CREDITODataTable
Imports DataRow_ITEMS_PARA_NOTA_CREDITO = GALBERIX.DataSetMovimientos_ventas_facturas_establece_items_para_nota_credito.ITEMS_PARA_NOTA_CREDITORow

Imports DataRow_PERCEPCION_IVA_CLIENTES = GALBERIX.DataSetPERCEPCION_IVA_CLIENTES.PERCEPCION_IVA_CLIENTESRow

Partial Public Class frmMovimientos_ventas_facturas_A
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Totaliza la factura en memoria.
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function TOTALIZA() As Boolean
        ' An empty condition-IVA combo ends the calculation at once, before any row is purged or
        ' any total is touched, so the previous totals stay on screen.
        If txtTipo_condicion_iva.SelectedValue Is Nothing Then Return False 'refrescar combo -02/2013
        ' The discount text must parse as a decimal because CDec converts it further down; invalid
        ' text ends here.
        If Decimal.TryParse(txtPorcentaje_descuento.Text, New Decimal) = False Then Return False

        Dim NUMERO_CLIENTE As Integer

        ' Empty client text stands for no client and is passed on as Integer.MinValue; a typed
        ' number must parse and exist in the client table, or the calculation stops.
        If txtNumero_cliente.Text <> "" Then
            If Integer.TryParse(txtNumero_cliente.Text, NUMERO_CLIENTE) = False Then Return False
            If oTABLA_CLIENTES.EXISTE(NUMERO_CLIENTE) = False Then Return False
        Else
            NUMERO_CLIENTE = Integer.MinValue
        End If

        'PURGAS
        dsMovimientos_ventas_factura.ITEMS.AcceptChanges()
        ' Rows with RENGLON 0 are dropped before totalizing. Select returns an array, so removing
        ' rows inside this loop does not change the sequence being iterated.
        For Each DELETE_ITEM As DataSetMovimientos_ventas_facturas.ITEMSRow In dsMovimientos_ventas_factura.ITEMS.Select("RENGLON = 0")
            dsMovimientos_ventas_factura.ITEMS.RemoveITEMSRow(DELETE_ITEM)
        Next
        dsMovimientos_ventas_factura.ITEMS.AcceptChanges()

        ' The discount given is the form's percentage minus PORCENTAJE_RECARGO_CTACTE, e.g. 10 - 3
        ' = 7. A False result returns before the sums are reset, leaving the last totals
        ' unchanged. All sums below are read from dsVENTAS_FACTURAS after this call.
        If Not oMovimientos_ventas_facturas_totaliza.TOTALIZA_AB( _
                        dsVENTAS_FACTURAS,
                        dsMovimientos_ventas_factura,
                        oMovimientos_ventas_facturas_impuestos_calculo.dsMovimientos_ventas_facturas_impuestos,
                        PARAMETRO_TIPO_COMPROBANTE,
                        signo_comprobante,
                        NUMERO_CLIENTE,
                        PARAMETRO_PUNTO_VENTA,
                        txtTipo_condicion_iva.SelectedValue,
                        PARAMETRO_TIPO_ACTIVIDAD,
                        CDec(txtPorcentaje_descuento.Text) - PORCENTAJE_RECARGO_CTACTE) Then Return False

        ' The sums are zeroed on every call so that repeated recalculations start fresh instead of
        ' adding onto the previous run.
        SUMA_IMPORTE_SUBTOTAL = 0
        SUMA_IMPORTE_DESCUENTO = 0

        SUMA_IMPORTE_GRAVADO = 0
        SUMA_IMPORTE_EXENTO = 0
        SUMA_IMPORTE_NO_GRAVADO = 0
        SUMA_IMPORTE_IVA = 0
        SUMA_IMPORTE_IMPUESTOS_INTERNOS = 0
        SUMA_IMPORTE_IMPUESTO_ICLYGN = 0
        SUMA_IMPORTE_IMPUESTO_TH = 0

        For Each ITEM As DataSetVENTAS_FACTURAS.VENTAS_FACTURAS_ITEMSRow In dsVENTAS_FACTURAS.VENTAS_FACTURAS_ITEMS
            SUMA_IMPORTE_SUBTOTAL += ITEM.IMPORTE_TOTAL
            SUMA_IMPORTE_DESCUENTO += ITEM.IMPORTE_DESCUENTO

            SUMA_IMPORTE_GRAVADO += ITEM.IMPORTE_GRAVADO
            SUMA_IMPORTE_EXENTO += ITEM.IMPORTE_EXENTO
            SUMA_IMPORTE_NO_GRAVADO += ITEM.IMPORTE_NO_GRAVADO
            SUMA_IMPORTE_IVA += ITEM.IMPORTE_IVA
            SUMA_IMPORTE_IMPUESTOS_INTERNOS += ITEM.IMPORTE_IMPUESTOS_INTERNOS
            SUMA_IMPORTE_IMPUESTO_ICLYGN += ITEM.IMPORTE_IMPUESTO_ICLYGN
            SUMA_IMPORTE_IMPUESTO_TH += ITEM.IMPORTE_IMPUESTO_TH
        Next

        ' IVA is rounded once on the summed value rather than per item, so per-item fractions can
        ' add up before rounding.
        SUMA_IMPORTE_IVA = Redondeo(SUMA_IMPORTE_IVA, 2)

        SUMA_IMPORTE_PERCEPCION_IVA = 0
        SUMA_IMPORTE_PERCEPCION_IIBB = 0
        SUMA_IMPORTE_PERCEPCION_MUNICIPAL = 0
        SUMA_IMPORTE_TASA_FORESTAL = 0
        SUMA_IMPORTE_OTROS_TRIBUTOS = 0

        ' Tax rows go into five buckets by TIPO_IMPUESTO. LUZ_ALUMBRADO_PUBLICO rows match a case
        ' that adds nothing, and unlisted types match no case, so neither reaches the total.
        For Each ITEM As DataSetVENTAS_FACTURAS.VENTAS_FACTURAS_IMPUESTOSRow In dsVENTAS_FACTURAS.VENTAS_FACTURAS_IMPUESTOS
            Select Case ITEM.TIPO_IMPUESTO
                Case mTiposGeneral.TiposImpuestosENUM.PERCEPCION_IVA
                    SUMA_IMPORTE_PERCEPCION_IVA += ITEM.IMPORTE

                Case mTiposGeneral.TiposImpuestosENUM.PERCEPCION_IIBB
                    SUMA_IMPORTE_PERCEPCION_IIBB += ITEM.IMPORTE

                Case mTiposGeneral.TiposImpuestosENUM.PERCEPCION_MUNICIPALES
                    SUMA_IMPORTE_PERCEPCION_MUNICIPAL += ITEM.IMPORTE

                Case mTiposGeneral.TiposImpuestosENUM.TASA_FORESTAL
                    SUMA_IMPORTE_TASA_FORESTAL += ITEM.IMPORTE

                Case mTiposGeneral.TiposImpuestosENUM.OTROS_TRIBUTOS
                    SUMA_IMPORTE_OTROS_TRIBUTOS += ITEM.IMPORTE

                Case mTiposGeneral.TiposImpuestosENUM.LUZ_ALUMBRADO_PUBLICO

            End Select
        Next

        ''el importe total de la factura es la suma de todos los importes
        SUMA_IMPORTE_TOTAL = Redondeo(SUMA_IMPORTE_SUBTOTAL, 2) - Redondeo(SUMA_IMPORTE_DESCUENTO, 2) + Redondeo(SUMA_IMPORTE_IVA, 2) + Redondeo(SUMA_IMPORTE_IMPUESTOS_INTERNOS, 2) + Redondeo(SUMA_IMPORTE_IMPUESTO_ICLYGN, 2) + Redondeo(SUMA_IMPORTE_IMPUESTO_TH, 2) + Redondeo(SUMA_IMPORTE_PERCEPCION_IVA, 2) + Redondeo(SUMA_IMPORTE_PERCEPCION_IIBB, 2) + Redondeo(SUMA_IMPORTE_PERCEPCION_MUNICIPAL, 2) + Redondeo(SUMA_IMPORTE_TASA_FORESTAL, 2) + Redondeo(SUMA_IMPORTE_OTROS_TRIBUTOS, 2)

        ' The debit side is the invoice total. The credit side is the gravado, exento and no
        ' gravado bases plus the same rounded taxes. Because the taxes appear on both sides, the
        ' check reduces to subtotal minus discount minus the three bases, e.g. 100.00 - 10.00 -
        ' 90.00 = 0.
        Dim IMPORTE_DEBE As Decimal = Redondeo(SUMA_IMPORTE_TOTAL, 2)
        Dim IMPORTE_HABER As Decimal = Redondeo(SUMA_IMPORTE_GRAVADO, 2) + Redondeo(SUMA_IMPORTE_EXENTO, 2) + Redondeo(SUMA_IMPORTE_NO_GRAVADO, 2) + Redondeo(SUMA_IMPORTE_IVA, 2) + Redondeo(SUMA_IMPORTE_IMPUESTOS_INTERNOS, 2) + Redondeo(SUMA_IMPORTE_IMPUESTO_ICLYGN, 2) + Redondeo(SUMA_IMPORTE_IMPUESTO_TH, 2) + Redondeo(SUMA_IMPORTE_PERCEPCION_IVA, 2) + Redondeo(SUMA_IMPORTE_PERCEPCION_IIBB, 2) + Redondeo(SUMA_IMPORTE_PERCEPCION_MUNICIPAL, 2) + Redondeo(SUMA_IMPORTE_TASA_FORESTAL, 2) + Redondeo(SUMA_IMPORTE_OTROS_TRIBUTOS, 2)

        ' The difference is kept in REDONDEO_CONTABLE. With subtotal 100.00, discount 10.00 and
        ' bases adding to 88.50, it is 1.50 and stops the calculation; 0.40 passes. Only a
        ' positive excess is tested, so a negative difference passes whatever its size.
        REDONDEO_CONTABLE = IMPORTE_DEBE - IMPORTE_HABER
        ' A difference above 1 shows the error and TOTALIZA returns False, leaving the totals
        ' as they were, as its other early returns do; the form stays open.
        If REDONDEO_CONTABLE > 1 Then
            oMessageBox.MostrarError("Error en el control REDONDEO_CONTABLE = IMPORTE_DEBE - IMPORTE_HABER de TOTALIZA. COMUNIQUESE CON EL SOPORTE TECNICO.", "MOVIMIENTOS > FACTURACION")
            Return False
        End If

        ' Subtotal and total are formatted without Redondeo, while the other boxes round first;
        ' the two-decimal format still shows every value to cents.
        txtImporte_subtotal.Text = Format(SUMA_IMPORTE_SUBTOTAL, "###,###,##0.00")
        txtImporte_descuento.Text = Format(Redondeo(SUMA_IMPORTE_DESCUENTO, 2), "###,###,##0.00")

        txtImporte_iva.Text = Format(Redondeo(SUMA_IMPORTE_IVA, 2), "###,###,##0.00")
        txtImporte_impuestos_internos.Text = Format(Redondeo(SUMA_IMPORTE_IMPUESTOS_INTERNOS, 2), "###,###,##0.00")
        txtImporte_impuesto_iclygn.Text = Format(Redondeo(SUMA_IMPORTE_IMPUESTO_ICLYGN, 2), "###,###,##0.00")
        txtImporte_impuesto_th.Text = Format(Redondeo(SUMA_IMPORTE_IMPUESTO_TH, 2), "###,###,##0.00")
        ' The five tax-row buckets (IVA, IIBB and municipal perceptions, forestry rate, other
        ' tributes) are shown together as one rounded figure.
        txtImporte_otros_impuestos.Text = Format(Redondeo(SUMA_IMPORTE_PERCEPCION_IVA + SUMA_IMPORTE_PERCEPCION_IIBB + SUMA_IMPORTE_PERCEPCION_MUNICIPAL + SUMA_IMPORTE_TASA_FORESTAL + SUMA_IMPORTE_OTROS_TRIBUTOS, 2), "###,###,##0.00")

        txtImporte_total.Text = Format(SUMA_IMPORTE_TOTAL, "###,###,##0.00")

        ' After each calculation the scanner quantity label goes back to 1, formatted with the
        ' configured number of quantity decimals.
        CantidadEscaner2ToolStripStatusLabel.Text = Format(1, mDB.FORMATO_NUMERICO_SIMPLE(mVariablesGlobales.DECIMALES_CANTIDAD))

        ' While any item row exists, the client, client-type options and discount controls stay
        ' locked. They unlock only when a later call finds the item table empty.
        If dsMovimientos_ventas_factura.ITEMS.Count > 0 Then
            txtNumero_cliente.Enabled = False
            cmdBuscarCliente.Enabled = False
            cmdNuevo_cliente.Enabled = False
            opCliente_registrado.Enabled = False
            opCliente_eventual.Enabled = False
            txtPorcentaje_descuento.Enabled = False
        Else
            txtNumero_cliente.Enabled = True
            cmdBuscarCliente.Enabled = True
            cmdNuevo_cliente.Enabled = True
            opCliente_registrado.Enabled = True
            opCliente_eventual.Enabled = True
            txtPorcentaje_descuento.Enabled = True
        End If

        Return True
    End Function


    ''' <summary>
    ''' The dialog receives the same tax dataset instance that TOTALIZA passes to TOTALIZA_AB, so
    ''' its edits are included in the next calculation. Whether it shows its toolbar depends on the
    ''' sales profile allowing tax changes. Totals are recalculated only when the dialog is not
    ''' cancelled, and TOTALIZA's result is not checked here.
    ''' </summary>
    Private Sub ImpuestosToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImpuestosToolStripButton1.Click
        With frmMovimientos_ventas_facturas_dialogo_impuestos
            .PARAMETRO_DATASET_VENTAS_FACTURAS_IMPUESTOS = oMovimientos_ventas_facturas_impuestos_calculo.dsMovimientos_ventas_facturas_impuestos
            .PARAMETRO_TOOLSTRIP_VISIBLE = oTABLA_PERFILES_VENTA.get_ADMITIR_MODIFICAR_IMPUESTOS(PARAMETRO_REGISTRO_PERFIL_VENTAS)
            .ShowDialog()
            If Not .CANCELADO Then
                TOTALIZA()
            End If
            .Dispose()
        End With
    End Sub


    ''' <summary>
    ''' 12/09/2019
    '''  - SDV__2015-2820_20170829_-_Factura_B_para_jubilados__e_inscriptos_fuera_del_padron.docx
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub BeneficioDto5672019ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BeneficioDto5672019ToolStripMenuItem.Click
        ' The current benefit type is passed in to the search, and the field is replaced only when
        ' the search reports a selection.
        If oBuscar_tipo_beneficio_dcto_567_2019.Buscar(TIPO_BENEFICIO_DCTO_567_2019) Then
            TIPO_BENEFICIO_DCTO_567_2019 = oBuscar_tipo_beneficio_dcto_567_2019.TIPO_BENEFICIO_DCTO_5672019
        End If
    End Sub

    Private Sub txtNumero_cliente_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNumero_cliente.KeyPress
        ' Keystrokes are limited to integer entry, which matches the Integer.TryParse done on this
        ' text in TOTALIZA.
        Call KeyPressed(e, mTiposGeneral.KeyPressedENUM.NUMERICO_ENTERO)
    End Sub

    Private Sub TipoMonedaExtranjeraToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TipoMonedaExtranjeraToolStripMenuItem.Click
        ' The enum is tested as a Boolean, so a value of zero counts as no currency chosen and
        ' nothing changes.
        Dim TIPO_MONEDA_EXTANJERO As mTiposGeneral.TiposMonedaENUM = oBuscar_tipos_moneda.Buscar(True, Nothing)
        If TIPO_MONEDA_EXTANJERO Then
            Dim COTIZACION_EXTRANJERA As Decimal = 1
            ' The prompt offers the stored rate with four decimals as the default. An empty reply,
            ' which is also what InputBox returns when cancelled, leaves the currency as it was.
            Dim RESPUESTA As String = Format(oTIPOS_MONEDA.SELECT_COTIZACION(TIPO_MONEDA_EXTANJERO), "0.0000")
            RESPUESTA = InputBox("Ingrese la cotización por " & vbNewLine & oTIPOS_MONEDA.SELECT_DESCRIPCION(TIPO_MONEDA_EXTANJERO), DefaultResponse:=RESPUESTA)
            If RESPUESTA <> "" Then
                If Decimal.TryParse(RESPUESTA, COTIZACION_EXTRANJERA) = False Then
                    oMessageBox.MostrarError("Importe inválido.", "MOVIMIENTOS > VENTAS > FACTURACION > Moneda")
                    Exit Sub
                Else
                    ' A rate dated before today is stale; answering No keeps the current currency,
                    ' and any other answer applies the typed rate anyway.
                    If oTIPOS_MONEDA.SELECT_FECHA_COTIZACION(TIPO_MONEDA_EXTANJERO) < Date.Today Then
                        Dim RESULTADO_PREGUNTA As System.Windows.Forms.DialogResult = oMessageBox.MostrarPregunta("La cotización es obsoleta." & vbNewLine & vbNewLine & "Ignoara y continuar?", "MOVIMIENTOS > VENTAS > FACTURACION", MessageBoxDefaultButton.Button2)
                        If RESULTADO_PREGUNTA = System.Windows.Forms.DialogResult.No Then
                            Exit Sub
                        End If
                    End If

                    ' Only the currency text boxes change here; no recalculation is triggered.
                    txtTipo_moneda.Text = TIPO_MONEDA_EXTANJERO
                    txtSigno_moneda.Text = oTIPOS_MONEDA.SELECT_SIGNO(TIPO_MONEDA_EXTANJERO)
                    txtCotizacion_moneda.Text = Format(COTIZACION_EXTRANJERA, "0.0000")

                End If
            End If
        End If
    End Sub

    Private Sub MonedaLocalToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MonedaLocalToolStripMenuItem.Click
        ' Local currency is written as its byte code, with a fixed rate of 1.0000.
        txtTipo_moneda.Text = CByte(mVariablesGlobales.MONEDA_LOCAL).ToString
        txtSigno_moneda.Text = oTIPOS_MONEDA.SELECT_SIGNO(mVariablesGlobales.MONEDA_LOCAL)
        txtCotizacion_moneda.Text = Format(1, "0.0000")
    End Sub

    Private Sub txtTipo_condicion_venta_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTipo_condicion_venta.SelectedIndexChanged
        Dim TIPO_COMPROBANTE As mTiposGeneral.TipoCondicionVentaGeneralENUM = txtTipo_condicion_venta.SelectedIndex
    End Sub


    ''' <summary>
    ''' Builds extra invoice lines from price differences on invoices the user picks for the entered
    ''' client. A client number must parse first, or the action ends with a message.
    ''' </summary>
    Private Sub ImputarFacturaConDiferenciasToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImputarFacturaConDiferenciasToolStripButton1.Click
        Dim cancelado As Boolean = True
        Dim ds_comprobantes_seleccionados_original As New DataSetMovimientos_ventas_facturas_calculo_diferencia_precios()

        Dim NUMERO_CLIENTE_SELECCION As Integer
        If Integer.TryParse(txtNumero_cliente.Text, NUMERO_CLIENTE_SELECCION) = False Then
            oMessageBox.MostrarError("Número de cliente inválido.", "MOVIMIENTOS > VENTAS > FACTURAS > Factura por cambios de precio.")
            Exit Sub
        End If

        With frmMovimientos_ventas_facturas_calcular_diferencia_precios_seleccionar_facturas
            ' This action needs a client number entered first; otherwise it ends with a
            ' message.
            .PARAMETRO_NUMERO_CLIENTE = NUMERO_CLIENTE_SELECCION
            .ShowDialog()
            cancelado = .CANCELADO
            If Not .CANCELADO Then
                ' Only invoices checked in the dialog are copied, keeping just NUMERO_LOCAL and
                ' REGISTRO, as the input for the difference calculation.
                For I As Integer = 0 To .FACTURAS.FACTURAS.Count - 1
                    If .FACTURAS.FACTURAS(I).CHECKED = True Then
                        Dim NEW_RECORD As DataSetMovimientos_ventas_facturas_calculo_diferencia_precios.FACTURASRow
                        NEW_RECORD = ds_comprobantes_seleccionados_original.FACTURAS.NewFACTURASRow()
                        NEW_RECORD.NUMERO_LOCAL = .FACTURAS.FACTURAS(I).NUMERO_LOCAL
                        NEW_RECORD.REGISTRO = .FACTURAS.FACTURAS(I).REGISTRO
                        ds_comprobantes_seleccionados_original.FACTURAS.AddFACTURASRow(NEW_RECORD)
                    End If
                Next
            End If
            .Dispose()
        End With

        If Not cancelado Then

            ' The differences are netted before the zero test. For example, +5.00 and -5.00 total
            ' 0, so nothing is added even though each single difference is nonzero.
            Dim datasetImportes As DataSetMovimientos_ventas_facturas_calculo_diferencia_precios = _
            oMovimientos_ventas_facturas_calcular_diferencia_precios_seleccionar_facturas_buscar.CalcularDiferencia(ds_comprobantes_seleccionados_original)

            Dim totalDiferencia As Decimal = 0
            For I As Integer = 0 To datasetImportes.IMPORTES_DIFERENCIA.Count - 1
                totalDiferencia += datasetImportes.IMPORTES_DIFERENCIA(I).IMPORTE_DIFERENCIA
            Next

            If totalDiferencia = 0 Then
                oMessageBox.MostrarError("No se encontraron diferencias por cambio de precios.", "MOVIMIENTOS > VENTAS > FACTURAS > Factura por cambios de precio.")
                Exit Sub
            End If


            ' The client text was already checked with TryParse at the start of this handler, so
            ' Parse gets the same validated value.
            Dim NUMERO_CLIENTE As Integer = Integer.Parse(txtNumero_cliente.Text)
            ' The user picks one sales item from the current price list to carry every difference
            ' line; an empty code ends the action silently.
            Dim CODIGO_ITEM As String = oBuscar_items_venta_con_precio.Facil(txtCodigo_lista_precios.SelectedValue)
            If CODIGO_ITEM <> "" Then
                Dim CANTIDAD_ITEMS As Integer = 0

                For I As Integer = 0 To datasetImportes.IMPORTES_DIFERENCIA.Count - 1
                    With datasetImportes.IMPORTES_DIFERENCIA(I)
                        If .IMPORTE_DIFERENCIA <> 0 Then

                            CANTIDAD_ITEMS += 1

                            ' renglon is a form-level counter increased before each use, so every
                            ' new row gets a number beyond the last one used.
                            renglon += 1
                            Dim ITEM As DataSetMovimientos_ventas_facturas.ITEMSRow = dsMovimientos_ventas_factura.ITEMS.NewITEMSRow()

                            ITEM.RENGLON = renglon
                            ITEM.CODIGO = CODIGO_ITEM
                            ITEM.DESCRIPCION = oTABLA_ITEMS_VENTA.SELECT_DESCRIPCION(CODIGO_ITEM, Nothing)
                            ITEM.TIPO_PORCENTAJE_IVA = .TIPO_PORCENTAJE_IVA
                            ITEM.PORCENTAJE_IVA = oTIPOS_PORCENTAJE_IVA.SELECT_PORCENTAJE(.TIPO_PORCENTAJE_IVA)
                            ITEM.TIPO_UNIDAD_MEDIDA = oTABLA_ITEMS_VENTA.SELECT_TIPO_UNIDAD_MEDIDA(CODIGO_ITEM)
                            ITEM.UNIDAD_MEDIDA = oTABLA_ITEMS_VENTA.SELECT_UNIDAD_MEDIDA(CODIGO_ITEM, Nothing)
                            ITEM.PORCENTAJE_IMPUESTO_INTERNO = 0
                            ITEM.IMPUESTO_INTERNO_FIJO = 0
                            ITEM.IMPUESTO_ICLYGN = 0
                            ITEM.IMPUESTO_TH = 0
                            ' Quantity 1 with the difference as net price makes each line's amount
                            ' equal to its difference. The IVA rate follows the difference's own
                            ' IVA type, and internal and fixed taxes are zero.
                            ITEM.CANTIDAD = "1"
                            ITEM.PRECIO_NETO = Format(.IMPORTE_DIFERENCIA, mVariablesGlobales.FORMATO_PRECIO)
                            ITEM.PORCENTAJE_BONIFICACION = Format(0, mVariablesGlobales.FORMATO_PRECIO)
                            ITEM.IMPORTE_BONIFICACION_NETO = Format(0, mVariablesGlobales.FORMATO_PRECIO)
                            ITEM.CANTIDAD_REMITIDO = 0
                            ITEM.NUMERO_LOTE = ""
                            ITEM.TIPO_ITEM_STOCK = ""
                            ITEM.CODIGO_LISTA_PRECIOS = 0
                            ITEM.PRECIO_TABLA_ITEMS = 0
                            dsMovimientos_ventas_factura.ITEMS.AddITEMSRow(ITEM)
                        End If
                    End With
                Next


                If CANTIDAD_ITEMS = 0 Then
                    oMessageBox.MostrarInformacion("No se encontraron diferencias de precio.", "MOVIMIENTOS > VENTAS > COMPROBANTES > Facturación por diferencias de precio.")
                    Exit Sub
                End If

                ' The grid is moved to the last line added, and then the whole invoice is
                ' recalculated with the new lines included.
                bsITEMS.Position = bsITEMS.Find("RENGLON", renglon)
                Call TOTALIZA()
                oMessageBox.MostrarInformacion("Se establecio el importe a cobrar por diferencia de precios.", "MOVIMIENTOS > VENTAS > COMPROBANTES > Facturación por diferencias de precio.")
            End If
        End If
    End Sub


    Private Sub dg_CellContentClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg.CellContentClick

    End Sub


End Class

' Event handlers of the purchase-voucher form that bring purchase-order lines and goods-receipt
' lines into the voucher's ITEMS table, and keep the voucher-type combo and its AFIP code box in
' step. The order path checks the supplier and loads the orders already linked to the voucher. It
' then passes one dataset, oDataSet_Parametro, through two dialogs (order choice, then code and
' price choice) and rebuilds the ITEMS lines and link tables from it. The receipt path preloads a
' dialog with the current receipt imputations, and on acceptance Procesar_imputaciones_recepcion
' replaces every receipt-imputed line. Both paths number new lines from the shared RENGLON counter
' and end by calling TOTALIZA so totals match the changed items.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.mTiposGeneral
Imports Fenix_Mensajes_Pantalla

Partial Public Class frmMovimientos_compras_facturas_CB
    Inherits System.Windows.Forms.Form

    Private Sub ImputarOrdenesCompraToolStripButton1_Click(sender As System.Object, e As System.EventArgs) Handles ImputarOrdenesCompraToolStripButton1.Click

        ' With delivery control by goods receipt, items may only enter through the receipt path,
        ' so the order path stops here before anything is read or changed.
        If PARAMETRO_TIPO_CONTROL_ENTREGA = TiposControlEntregaFacturaCompraENUM.RECEPCION_COMPRAS Then
            oMessageBox.MostrarError("No puede ingresar Items imputando pedidos porque el tipo de control de entrega es por Recepción de compra.", "MOVIMIENTOS > COMPRAS > Comprobantes de compra", "Ingrese todos los Items por Imputación de recepción.")
            Exit Sub
        End If

        If opProveedor_registrado.Checked = False Then
            oMessageBox.MostrarError("Esta operación requiere un proveedor registrado.", "MOVIMIENTOS > COMPRAS > COMPROBANTES B/C  > Imputar Ordenes de compra")
            Exit Sub
        End If

        Dim numero_proveedor As Integer
        If Integer.TryParse(txtNumero_proveedor.Text, numero_proveedor) = False Then
            oMessageBox.MostrarError("Número de proveedor inválido.", "MOVIMIENTOS > COMPRAS > COMPROBANTES B/C > Imputar Ordenes de compra")
            Exit Sub
        End If

        ' The existence check comes after parsing because EXISTE takes the parsed number; any
        ' failure exits before a dialog opens or a table changes.
        If oTABLA_PROVEEDORES.EXISTE(numero_proveedor) = False Then
            oMessageBox.MostrarError("Número de proveedor inexistente.", "MOVIMIENTOS > COMPRAS > COMPROBANTES B/C  > Imputar Ordenes de compra")
            Exit Sub
        End If
        ' This dataset carries data into the first dialog, is replaced by what each dialog
        ' returns, and is the only source for the final rebuild of ITEMS and the link tables.
        Dim oDataSet_Parametro As New DataSetMovimientos_compras_facturas_ordenes_compra

        Dim oRowComprasFacturas As DataSetMovimientos_compras_facturas_CB.COMPRAS_FACTURAS_ORDENES_COMPRARow
        ' Each order already linked to the voucher is re-read from the database so the dialog
        ' opens with it preselected. Voided orders (ANULADO = 0 filter) simply drop out. With no
        ' linked orders the dialog opens empty. Fill appends on every pass, so ORDENES_COMPRA
        ' collects all of them.
        For Each oRowComprasFacturas In dsMovimientos_compras_facturas_CB.COMPRAS_FACTURAS_ORDENES_COMPRA

            Dim SQL As String = "SELECT * FROM COMPRAS_ORDENES_COMPRA WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND REGISTRO = @REGISTRO  AND ANULADO = 0"

            Using cm As New SqlDataAdapter(SQL, mDB.CADENA_CONEXION_SQLSERVER)
                cm.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                cm.SelectCommand.Parameters.AddWithValue("@REGISTRO", oRowComprasFacturas.REGISTRO_ORDEN_COMPRA)
                cm.Fill(oDataSet_Parametro.ORDENES_COMPRA)
            End Using

        Next

        ' The first dialog gets the voucher registro, the supplier and the preselected orders.
        ' Only on acceptance does its returned dataset replace oDataSet_Parametro, and on cancel
        ' the method leaves the voucher untouched.
        With frmMovimientos_compras_facturas_ordenes_compra1

            .PARAMETRO_REGISTRO = PARAMETRO_REGISTRO
            .NUMERO_PROVEEDOR = numero_proveedor
            .PARAMETRO_DATASET_ORDENES_COMPRA = oDataSet_Parametro

            .ShowDialog()

            Dim bCancelado As Boolean
            If .CANCELADO = False Then
                bCancelado = False
                oDataSet_Parametro = .DATASET_MOVIMIENTOS_COMPRAS_FACTURAS_ORDENES_COMPRA
            Else
                bCancelado = True
            End If

            ' Dispose runs on both branches and after the returned dataset has been read, so the
            ' dialog's values must be taken before this call.
            .Dispose()

            If bCancelado = True Then Exit Sub

        End With

        ' For every order the user kept, only item lines with CANTIDAD > 0 are read, so zero or
        ' negative order lines never reach the voucher.
        For Each oRow As DataSetMovimientos_compras_facturas_ordenes_compra.ORDENES_COMPRARow In oDataSet_Parametro.ORDENES_COMPRA

            Using cmOrden_items As New SqlDataAdapter("SELECT * FROM COMPRAS_ORDENES_COMPRA_ITEMS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND REGISTRO = @REGISTRO AND CANTIDAD > 0", mDB.CADENA_CONEXION_SQLSERVER)
                cmOrden_items.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                cmOrden_items.SelectCommand.Parameters.AddWithValue("@REGISTRO", oRow.REGISTRO)

                Dim oDataTableOC_Items As New DataTable
                cmOrden_items.Fill(oDataTableOC_Items)

                For Each oCMR As DataRow In oDataTableOC_Items.Rows

                    ' RESUMEN_ORDENES_COMPRA_ITEMS is looked up by CODIGO, so lines with the same
                    ' code from one or several orders collapse into one summary row. For example,
                    ' 3 units in order 10 and 2 in order 12 give one row with CANTIDAD 5.
                    Dim oResumen As DataSetMovimientos_compras_facturas_ordenes_compra.RESUMEN_ORDENES_COMPRA_ITEMSRow = oDataSet_Parametro.RESUMEN_ORDENES_COMPRA_ITEMS.FindByCODIGO(oCMR("CODIGO").ToString)

                    If oResumen Is Nothing Then

                        oResumen = oDataSet_Parametro.RESUMEN_ORDENES_COMPRA_ITEMS.NewRESUMEN_ORDENES_COMPRA_ITEMSRow
                        oResumen.CODIGO = oCMR("CODIGO").ToString
                        ' The description comes from the expense-concept table, matching the
                        ' CONCEPTO_GASTO type the final voucher line receives.
                        oResumen.DESCRIPCION = oTABLA_CONCEPTOS_GASTOS.SELECT_DESCRIPCION(oCMR("CODIGO").ToString)
                        oResumen.CANTIDAD = 0
                        oResumen.PRECIO = 0
                        oResumen.OBSERVACIONES = ""
                        oResumen.CHECKED = False
                        oDataSet_Parametro.RESUMEN_ORDENES_COMPRA_ITEMS.AddRESUMEN_ORDENES_COMPRA_ITEMSRow(oResumen)

                    End If

                    oResumen.CANTIDAD = oResumen.CANTIDAD + CDec(oCMR("CANTIDAD"))


                    ' Each source order line is also kept on its own, with its order registro and
                    ' renglon. This lets the rebuild below link the summed voucher line back to
                    ' every order line that fed it.
                    Dim oOrdenesCompraItemsRow As DataSetMovimientos_compras_facturas_ordenes_compra.COMPRAS_FACTURAS_ORDENES_COMPRA_ITEMSRow = oDataSet_Parametro.COMPRAS_FACTURAS_ORDENES_COMPRA_ITEMS.NewCOMPRAS_FACTURAS_ORDENES_COMPRA_ITEMSRow

                    oOrdenesCompraItemsRow.CODIGO = oResumen.CODIGO
                    oOrdenesCompraItemsRow.REGISTRO_ORDEN_COMPRA = CInt(oCMR("REGISTRO"))
                    oOrdenesCompraItemsRow.RENGLON_ORDEN_COMPRA = CShort(oCMR("RENGLON"))
                    oOrdenesCompraItemsRow.CANTIDAD = CDec(oCMR("CANTIDAD"))

                    oDataSet_Parametro.COMPRAS_FACTURAS_ORDENES_COMPRA_ITEMS.AddCOMPRAS_FACTURAS_ORDENES_COMPRA_ITEMSRow(oOrdenesCompraItemsRow)

                Next

            End Using

        Next

        ' Summary rows whose code already has an order-imputed voucher line start checked, with
        ' the price already on that line. TOTAL is then price times summed quantity, e.g. 12.50 ×
        ' 5 = 62.50. Other codes stay unchecked with price 0.
        For Each oRow As DataSetMovimientos_compras_facturas_ordenes_compra.RESUMEN_ORDENES_COMPRA_ITEMSRow In oDataSet_Parametro.RESUMEN_ORDENES_COMPRA_ITEMS

            ' Matching on both code and TIPO_IMPUTACION keeps receipt-imputed lines with the same
            ' code out of this lookup, so the two paths never share a voucher line.
            Dim oRowItemValor() As DataSetMovimientos_compras_facturas_CB.ITEMSRow = dsMovimientos_compras_facturas_CB.ITEMS.Select("CODIGO = '" & oRow("CODIGO").ToString & "' AND TIPO_IMPUTACION = " & TIPO_IMPUTACIONES.ORDEN_COMPRA)
            If oRowItemValor.Count > 0 Then

                oRow.CHECKED = True
                oRow.PRECIO = oRowItemValor(0).PRECIO
                oRow.TOTAL = oRow.PRECIO * oRow.CANTIDAD

            End If

        Next

        ' The second dialog lets the user check codes and set prices on the summary. Cancel again
        ' exits before any voucher table is changed.
        With frmMovimientos_compras_facturas_ordenes_compra2

            .PARAMETRO_DATASET_MOVIMIENTOS_COMPRAS_FACTURAS_ORDENES_COMPRA = oDataSet_Parametro

            .ShowDialog()

            Dim bCancelado As Boolean
            If .CANCELADO = False Then
                oDataSet_Parametro = .DATASET_MOVIMIENTOS_COMPRAS_FACTURAS_ORDENES_COMPRA
                bCancelado = False
            Else
                bCancelado = True
            End If

            .Dispose()

            If bCancelado = True Then Exit Sub

        End With

        ' The order-line links are cleared and rebuilt only from checked codes. A voucher line
        ' whose code is left unchecked stays in ITEMS but ends up with no order links.
        dsMovimientos_compras_facturas_CB.COMPRAS_FACTURAS_ORDENES_COMPRA_ITEMS.Clear()

        For Each oRowParametroItems As DataSetMovimientos_compras_facturas_ordenes_compra.RESUMEN_ORDENES_COMPRA_ITEMSRow In oDataSet_Parametro.RESUMEN_ORDENES_COMPRA_ITEMS

            If oRowParametroItems.CHECKED Then

                Dim oRowItemValor() As DataRow = dsMovimientos_compras_facturas_CB.ITEMS.Select("CODIGO = '" & oRowParametroItems.CODIGO & "' AND TIPO_IMPUTACION = " & TIPO_IMPUTACIONES.ORDEN_COMPRA)
                Dim oRow As DataSetMovimientos_compras_facturas_CB.ITEMSRow

                ' A new line takes the next value of the form's RENGLON counter, while an existing
                ' line keeps its number. The link rows added below rely on that number to point to
                ' the right line.
                If oRowItemValor.Count = 0 Then
                    RENGLON += 1S
                    oRow = dsMovimientos_compras_facturas_CB.ITEMS.NewITEMSRow
                    oRow.RENGLON = RENGLON
                    dsMovimientos_compras_facturas_CB.ITEMS.Rows.Add(oRow)
                Else
                    oRow = oRowItemValor(0)
                End If

                oRow.TIPO_CONCEPTO = mTiposGeneral.TiposConceptosCompraENUM.CONCEPTO_GASTO
                ' Substring(0, 1) keeps only the first character of the concept-type description,
                ' and it throws if that description is empty.
                oRow.DESCRIPCION_TIPO_CONCEPTO = oTIPOS_CONCEPTO_COMPRA.SELECT_DESCRIPCION(mTiposGeneral.TiposConceptosCompraENUM.CONCEPTO_GASTO).Substring(0, 1)

                oRow.CODIGO = oRowParametroItems.CODIGO
                oRow.DESCRIPCION = oRowParametroItems.DESCRIPCION

                oRow.UNIDAD_MEDIDA_COMPRA = oTABLA_CONCEPTOS_GASTOS.SELECT_UNIDAD_MEDIDA(oRowParametroItems.CODIGO)
                ' Expense-concept lines get a fixed coefficient of 1, whereas the receipt path
                ' reads the coefficient from the item table.
                oRow.COEFICIENTE_UNIDAD_MEDIDA = 1
                oRow.CODIGO_ITEM_PROVEEDOR = ""

                oRow.CANTIDAD = oRowParametroItems.CANTIDAD
                oRow.PRECIO = oRowParametroItems.PRECIO
                ' Only this path passes the amount through Redondeo with 2 decimals; the receipt
                ' path stores price times quantity unrounded.
                oRow.IMPORTE_TOTAL = Redondeo(oRowParametroItems.PRECIO * oRowParametroItems.CANTIDAD, 2)
                oRow.TIPO_IMPUTACION = TIPO_IMPUTACIONES.ORDEN_COMPRA


                'Recuperar las Ordenes de compra y sus valores para éste código de ítem.
                Dim oRowsOrdenesCompra() As DataSetMovimientos_compras_facturas_ordenes_compra.COMPRAS_FACTURAS_ORDENES_COMPRA_ITEMSRow = oDataSet_Parametro.COMPRAS_FACTURAS_ORDENES_COMPRA_ITEMS.Select("CODIGO = '" & oRowParametroItems.CODIGO & "'")

                ' One link row is written per source order line, tied to the voucher line's
                ' RENGLON and keeping that order line's own quantity.
                For Each orowOrdenesCompra As DataSetMovimientos_compras_facturas_ordenes_compra.COMPRAS_FACTURAS_ORDENES_COMPRA_ITEMSRow In oRowsOrdenesCompra

                    Dim oRowComprasFacturasOrdenesCompraImportacion As DataSetMovimientos_compras_facturas_CB.COMPRAS_FACTURAS_ORDENES_COMPRA_ITEMSRow = dsMovimientos_compras_facturas_CB.COMPRAS_FACTURAS_ORDENES_COMPRA_ITEMS.NewCOMPRAS_FACTURAS_ORDENES_COMPRA_ITEMSRow
                    oRowComprasFacturasOrdenesCompraImportacion.RENGLON = oRow.RENGLON
                    oRowComprasFacturasOrdenesCompraImportacion.REGISTRO_ORDEN_COMPRA = orowOrdenesCompra.REGISTRO_ORDEN_COMPRA
                    oRowComprasFacturasOrdenesCompraImportacion.RENGLON_ORDEN_COMPRA = orowOrdenesCompra.RENGLON_ORDEN_COMPRA
                    oRowComprasFacturasOrdenesCompraImportacion.CANTIDAD = orowOrdenesCompra.CANTIDAD
                    dsMovimientos_compras_facturas_CB.COMPRAS_FACTURAS_ORDENES_COMPRA_ITEMS.AddCOMPRAS_FACTURAS_ORDENES_COMPRA_ITEMSRow(oRowComprasFacturasOrdenesCompraImportacion)

                Next

            End If

        Next

        ' The order header links are rebuilt from every order chosen in the first dialog,
        ' including orders none of whose codes were checked in the second.
        dsMovimientos_compras_facturas_CB.COMPRAS_FACTURAS_ORDENES_COMPRA.Clear()
        For Each oRow As DataSetMovimientos_compras_facturas_ordenes_compra.ORDENES_COMPRARow In oDataSet_Parametro.ORDENES_COMPRA

            Dim oRowComprasFacturasOrdenesCompra As DataSetMovimientos_compras_facturas_CB.COMPRAS_FACTURAS_ORDENES_COMPRARow = dsMovimientos_compras_facturas_CB.COMPRAS_FACTURAS_ORDENES_COMPRA.NewCOMPRAS_FACTURAS_ORDENES_COMPRARow
            oRowComprasFacturasOrdenesCompra.REGISTRO_ORDEN_COMPRA = oRow.REGISTRO
            dsMovimientos_compras_facturas_CB.COMPRAS_FACTURAS_ORDENES_COMPRA.AddCOMPRAS_FACTURAS_ORDENES_COMPRARow(oRowComprasFacturasOrdenesCompra)

        Next

        ' Totals are recomputed once, after ITEMS and both link tables are final.
        TOTALIZA()

    End Sub

    Private Sub txtImporte_otros_tributos_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtImporte_otros_tributos.GotFocus
        txtImporte_otros_tributos.SelectAll()
    End Sub

    ''' <summary>
    ''' KeyPressed with NUMERICo filters the typed characters before they reach the text box.
    ''' </summary>
    Private Sub txtImporte_otros_tributos_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtImporte_otros_tributos.KeyPress
        Call KeyPressed(e, KeyPressedENUM.NUMERICo)
    End Sub

    ''' <summary>
    ''' Text that parses as Decimal is rewritten with group separators and two decimals, for example
    ''' 1234.5 becomes 1,234.50 under a culture using comma and dot, and totals are recomputed. Text
    ''' that does not parse is left as typed, and TOTALIZA is not called.
    ''' </summary>
    Private Sub txtImporte_otros_tributos_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtImporte_otros_tributos.LostFocus
        Dim auxImporte_otros_tributos As Decimal
        If Decimal.TryParse(txtImporte_otros_tributos.Text, auxImporte_otros_tributos) = True Then
            txtImporte_otros_tributos.Text = Format(auxImporte_otros_tributos, "###,###,##0.00")
            TOTALIZA()
        End If
    End Sub

    ''' <summary>
    ''' Same supplier checks as the order path, but with no delivery-control check, so receipts can
    ''' be imputed under either control type.
    ''' </summary>
    Private Sub ImputarRecepcionToolStripButton1_Click(sender As Object, e As EventArgs) Handles ImputarRecepcionToolStripButton1.Click

        If opProveedor_registrado.Checked = False Then
            oMessageBox.MostrarError("Esta operación requiere un proveedor registrado.", "MOVIMIENTOS > COMPRAS > COMPROBANTES B/C  > Imputar Recepción")
            Exit Sub
        End If

        Dim numero_proveedor As Integer
        If Integer.TryParse(txtNumero_proveedor.Text, numero_proveedor) = False Then
            oMessageBox.MostrarError("Número de proveedor inválido.", "MOVIMIENTOS > COMPRAS > COMPROBANTES B/C > Imputar Recepción")
            Exit Sub
        End If

        If oTABLA_PROVEEDORES.EXISTE(numero_proveedor) = False Then
            oMessageBox.MostrarError("Número de proveedor inexistente.", "MOVIMIENTOS > COMPRAS > COMPROBANTES B/C  > Imputar Recepción")
            Exit Sub
        End If

        ' The dialog is preloaded with every receipt line already imputed to this voucher. Receipt
        ' date, numbers and letter are looked up per receipt, and code, description and unit per
        ' receipt line. Quantity and price come from the stored imputation, so earlier choices
        ' reappear.
        With frmMovimientos_compras_facturas_dialogo_imputar_recepcion

            .PARAMETRO_REGISTRO_COMPROBANTE_COMPRA = PARAMETRO_REGISTRO
            .PARAMETRO_NUMERO_PROVEEDOR = numero_proveedor

            For Each oRow As DataSetMovimientos_compras_facturas_CB.IMPUTACIONES_RECEPCIONRow In dtImputaciones_recepcion_CB

                Dim oRowImputacionesRecepcion As DataSetMovimientos_compras_facturas_imputar_recepcion.IMPUTACIONES_RECEPCIONRow = .PARAMETRO_DATASET_IMPUTACIONES_RECEPCION.IMPUTACIONES_RECEPCION.NewIMPUTACIONES_RECEPCIONRow

                oRowImputacionesRecepcion.REGISTRO_RECEPCION = oRow.REGISTRO_RECEPCION
                oRowImputacionesRecepcion.RENGLON_RECEPCION = oRow.RENGLON_RECEPCION
                oRowImputacionesRecepcion.FECHA_RECEPCION = oCOMPRAS_RECEPCION.SELECT_FECHA_RECEPCION(oRow.REGISTRO_RECEPCION)
                oRowImputacionesRecepcion.NUMERO1 = oCOMPRAS_RECEPCION.SELECT_NUMERO1(oRow.REGISTRO_RECEPCION)
                oRowImputacionesRecepcion.LETRA = oCOMPRAS_RECEPCION.SELECT_LETRA(oRow.REGISTRO_RECEPCION)
                oRowImputacionesRecepcion.NUMERO2 = oCOMPRAS_RECEPCION.SELECT_NUMERO2(oRow.REGISTRO_RECEPCION)
                oRowImputacionesRecepcion.CODIGO = oCOMPRAS_RECEPCION_ITEMS.SELECT_CODIGO(oRow.REGISTRO_RECEPCION, oRow.RENGLON_RECEPCION)
                oRowImputacionesRecepcion.DESCRIPCION = oCOMPRAS_RECEPCION_ITEMS.SELECT_DESCRIPCION(oRow.REGISTRO_RECEPCION, oRow.RENGLON_RECEPCION)
                oRowImputacionesRecepcion.UNIDAD_MEDIDA_COMPRA = oCOMPRAS_RECEPCION_ITEMS.SELECT_UNIDAD_MEDIDA_COMPRA(oRow.REGISTRO_RECEPCION, oRow.RENGLON_RECEPCION)
                oRowImputacionesRecepcion.CANTIDAD = oRow.CANTIDAD
                oRowImputacionesRecepcion.PRECIO = oRow.PRECIO

                .PARAMETRO_DATASET_IMPUTACIONES_RECEPCION.IMPUTACIONES_RECEPCION.AddIMPUTACIONES_RECEPCIONRow(oRowImputacionesRecepcion)
            Next

            .ShowDialog()

            ' Processing runs before Dispose because it reads the dialog's own
            ' IMPUTACIONES_RECEPCION table. On cancel nothing on the voucher changes.
            If .cancelado = False Then Procesar_imputaciones_recepcion(.PARAMETRO_DATASET_IMPUTACIONES_RECEPCION.IMPUTACIONES_RECEPCION)

            .Dispose()

        End With

    End Sub

    ''' <summary>
    ''' Replaces all receipt-based content. The receipt links are cleared and every receipt-imputed
    ''' line is deleted, while order-imputed lines stay. Each line received from the dialog is then
    ''' merged into ITEMS by code and gets its own link row.
    ''' </summary>
    Private Sub Procesar_imputaciones_recepcion(ByVal dtImputaciones_recepcion As DataSetMovimientos_compras_facturas_imputar_recepcion.IMPUTACIONES_RECEPCIONDataTable)

        dtImputaciones_recepcion_CB.Rows.Clear()

        For Each oRow As DataSetMovimientos_compras_facturas_CB.ITEMSRow In dsMovimientos_compras_facturas_CB.ITEMS
            If oRow.TIPO_IMPUTACION = TIPO_IMPUTACIONES.RECEPCION Then
                oRow.Delete()
            End If
        Next

        ' AcceptChanges drops the deleted rows from ITEMS, and it also marks every remaining ITEMS
        ' row as Unchanged. Any later step that relies on RowState therefore sees no pending edits
        ' from before this point.
        dsMovimientos_compras_facturas_CB.ITEMS.AcceptChanges()

        For Each oRow As DataSetMovimientos_compras_facturas_imputar_recepcion.IMPUTACIONES_RECEPCIONRow In dtImputaciones_recepcion

            Dim oRowItems As DataSetMovimientos_compras_facturas_CB.ITEMSRow = Nothing
            Dim renglon_item As Short
            ' Several receipt lines with the same code are merged into one invoice line. Price
            ' comes from the first of them, and CANTIDAD is summed below, starting from 0 on
            ' a new line.
            Dim aRows() As DataRow = dsMovimientos_compras_facturas_CB.ITEMS.Select("CODIGO = '" & oRow.CODIGO & "'" & "AND TIPO_IMPUTACION = " & TIPO_IMPUTACIONES.RECEPCION)

            ' An existing receipt line with this code is reused, and its RENGLON is kept for the
            ' link row added below.
            If aRows.Length > 0 Then
                oRowItems = aRows(0)
                renglon_item = oRowItems.RENGLON
            Else
                ' A new line starts at CANTIDAD 0, so the addition below gives it exactly this
                ' receipt line's quantity. The IMPORTE_TOTAL set here is overwritten after that
                ' addition.
                RENGLON += 1S
                oRowItems = dsMovimientos_compras_facturas_CB.ITEMS.NewITEMSRow
                oRowItems.RENGLON = RENGLON
                oRowItems.TIPO_IMPUTACION = TIPO_IMPUTACIONES.RECEPCION
                oRowItems.TIPO_CONCEPTO = mTiposGeneral.TiposConceptosCompraENUM.MERCADERIA
                oRowItems.DESCRIPCION_TIPO_CONCEPTO = oTIPOS_CONCEPTO_COMPRA.SELECT_DESCRIPCION(mTiposGeneral.TiposConceptosCompraENUM.MERCADERIA).Substring(0, 1)
                oRowItems.CODIGO = oRow.CODIGO
                ' Description, units and coefficient come from the sales-item table, matching the
                ' MERCADERIA concept type.
                oRowItems.DESCRIPCION = oTABLA_ITEMS_VENTA.SELECT_DESCRIPCION(oRow.CODIGO)
                oRowItems.UNIDAD_MEDIDA = oTABLA_ITEMS_VENTA.SELECT_UNIDAD_MEDIDA(oRow.CODIGO)
                oRowItems.UNIDAD_MEDIDA_COMPRA = oTABLA_ITEMS_VENTA.SELECT_UNIDAD_MEDIDA_COMPRA(oRow.CODIGO)
                oRowItems.COEFICIENTE_UNIDAD_MEDIDA = oTABLA_ITEMS_VENTA.SELECT_COEFICIENTE_UNIDAD_MEDIDA(oRow.CODIGO)
                oRowItems.CODIGO_ITEM_PROVEEDOR = ""
                oRowItems.CANTIDAD = 0
                oRowItems.PRECIO = oRow.PRECIO
                oRowItems.IMPORTE_TOTAL = oRow.PRECIO * oRow.CANTIDAD
                dsMovimientos_compras_facturas_CB.ITEMS.AddITEMSRow(oRowItems)
                renglon_item = RENGLON
            End If

            oRowItems.CANTIDAD = oRowItems.CANTIDAD + oRow.CANTIDAD
            ' The amount is recomputed after each merged receipt line from the line's single
            ' price. For example, price 8 with receipt quantities 2 and 3 gives 5 × 8 = 40.
            oRowItems.IMPORTE_TOTAL = oRowItems.PRECIO * oRowItems.CANTIDAD
            ' Each receipt line keeps its own quantity and price in the link table, even when the
            ' merged voucher line uses the price of the first one.
            Dim oRowImputacionesRecepcion As DataSetMovimientos_compras_facturas_CB.IMPUTACIONES_RECEPCIONRow = dtImputaciones_recepcion_CB.NewIMPUTACIONES_RECEPCIONRow
            oRowImputacionesRecepcion.RENGLON = renglon_item
            oRowImputacionesRecepcion.REGISTRO_RECEPCION = oRow.REGISTRO_RECEPCION
            oRowImputacionesRecepcion.RENGLON_RECEPCION = oRow.RENGLON_RECEPCION
            oRowImputacionesRecepcion.CANTIDAD = oRow.CANTIDAD
            oRowImputacionesRecepcion.PRECIO = oRow.PRECIO
            dtImputaciones_recepcion_CB.AddIMPUTACIONES_RECEPCIONRow(oRowImputacionesRecepcion)

        Next

        TOTALIZA()

        MessageBox.Show("Se han incluído todos los ítems de los remitos seleccionados." & vbCrLf & vbCrLf & "Al grabar este registro, todos los remitos incluídos serán marcados como facturados.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
        ' The TAB keystroke moves focus on to the next control once the message box closes.
        SendKeys.Send("{TAB}")

    End Sub


    ''' <summary>
    ''' Buscar returns True only when a type was chosen. Setting SelectedValue then fires
    ''' SelectedIndexChanged, which refreshes the AFIP code box.
    ''' </summary>
    Private Sub cmdBuscarTipoComprobante_Click(sender As Object, e As EventArgs) Handles cmdBuscarTipoComprobante.Click
        If oBuscarTiposComprobante.Buscar() Then
            txtTipo_comprobante.SelectedValue = oBuscarTiposComprobante.TIPO
            txtTipo_comprobante.Focus()
        End If
    End Sub

    Private Sub txtTipo_comprobante_afip_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtTipo_comprobante_afip.KeyPress
        Call KeyPressed(e, KeyPressedENUM.ENTERO)
    End Sub

    ''' <summary>
    ''' Maps a typed AFIP code to an internal voucher type. SELECT_TIPO returns Short.MinValue when
    ''' none matches, and the combo is then cleared. Empty or non-numeric text leaves the combo
    ''' unchanged.
    ''' </summary>
    Private Sub txtTipo_comprobante_afip_LostFocus(sender As Object, e As EventArgs) Handles txtTipo_comprobante_afip.LostFocus
        txtTipo_comprobante_afip.Text = txtTipo_comprobante_afip.Text.Trim

        Dim auxTiposComprobante As Short

        If txtTipo_comprobante_afip.Text <> "" AndAlso Short.TryParse(txtTipo_comprobante_afip.Text, auxTiposComprobante) Then

            If Fenix_Datos_GT.oTIPOS_COMPROBANTE.SELECT_TIPO(auxTiposComprobante) = Short.MinValue Then
                txtTipo_comprobante.SelectedIndex = -1
                Exit Sub
            End If
            ' Setting SelectedValue fires SelectedIndexChanged, which writes the AFIP code back
            ' into this box from the chosen type.
            txtTipo_comprobante.SelectedValue = Fenix_Datos_GT.oTIPOS_COMPROBANTE.SELECT_TIPO(auxTiposComprobante)

        End If

    End Sub

    ''' <summary>
    ''' Reverse mapping from the combo to the AFIP box. A cleared combo, or a type with no AFIP code
    ''' (SELECT_TIPO_AFIP returns Short.MinValue), empties the box.
    ''' </summary>
    Private Sub txtTipo_comprobante_SelectedIndexChanged(sender As Object, e As EventArgs) Handles txtTipo_comprobante.SelectedIndexChanged

        If txtTipo_comprobante.SelectedValue Is Nothing Then
            txtTipo_comprobante_afip.Text = ""
            Exit Sub
        End If

        ' SELECT_TIPO_AFIP is called twice, once to test for Short.MinValue and once to fill the
        ' text.
        If Not Fenix_Datos_GT.oTIPOS_COMPROBANTE.SELECT_TIPO_AFIP(CShort(txtTipo_comprobante.SelectedValue)) = Short.MinValue Then
            txtTipo_comprobante_afip.Text = Fenix_Datos_GT.oTIPOS_COMPROBANTE.SELECT_TIPO_AFIP(CShort(txtTipo_comprobante.SelectedValue)).ToString
            Exit Sub
        End If

        txtTipo_comprobante_afip.Text = ""

    End Sub

End Class

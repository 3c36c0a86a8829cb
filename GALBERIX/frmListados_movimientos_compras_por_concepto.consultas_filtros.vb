' Builds the SQL that feeds this form's purchase listings and handles its filter, selection and
' export toolbar commands. Two functions return the base queries, one for purchase lines of sales
' items and one for expense concepts; the Excel routines wrap them as a derived table T and group
' or filter that. The filter dialogs store WHERE fragments in SQL_WHERE_COMPRAS_FACTURAS and
' SQL_WHERE_ITEMS_VENTA, and the queries read them each time they are built. A filter chosen
' before an export therefore applies to it, and choosing no filter keeps the initial
' CONST_FILTRO_NULO value.
Imports Fenix_Datos_GT.mSylaniaNumero
Imports Fenix_Datos_GT.mSQL_SERVER

Imports Fenix_Datos_GT.mDB
Imports Fenix_Datos_GT.mVariablesGlobales
Imports Fenix_Datos_GT.mMensajes
Imports Fenix_Datos_GT.mArchivosINI
Imports Fenix_Datos_GT.mExcel
Imports Fenix_Datos_GT.mPrecios
Imports Fenix_Datos_GT.mCopias_de_seguridad
Imports Fenix_Datos_GT.mSylaniaFecha
Imports Fenix_Datos_GT.mFiltros

Partial Public Class frmListados_movimientos_compras_por_concepto
    Inherits System.Windows.Forms.Form

#Region "DECLARACION DE VARIABLES"
#End Region

    ''' <summary>
    ''' Returns purchase lines with TIPO_CONCEPTO = 1 from vouchers with TIPO_INTERNO = 1 that are
    ''' not voided. Accounting dates must fall within the form's range. Both stored filters are
    ''' appended with AND, so each must be a complete boolean condition on these tables.
    ''' </summary>
    Private Function CONSULTA_SQL_TIPO_ITEM_VENTA() As String
        ' Left joins keep a line even when its item, family, supplier or warehouse row is missing;
        ' in that case CODIGO_FAMILIA comes back NULL. IMPORTE_NETO adds the taxed, untaxed and
        ' exempt parts, so 100 + 20 + 5 gives 125, and IMPORTE_TOTAL adds IVA 21 for 146. Under
        ' SQL rules, a NULL part makes the whole sum NULL. For type 1001, the flag becomes a
        ' literal: True yields "1 = 1", which admits type 1001 vouchers, and False yields "0 = 1",
        ' which keeps only other types. Both dates are cast to DATE, so each bound includes the
        ' whole day. DateTime.Parse throws if either text box does not hold a date.
        Return "SELECT 
          COMPRAS_FACTURAS.REGISTRO_CUIT,
          COMPRAS_FACTURAS.REGISTRO,
          COMPRAS_FACTURAS.FECHA,
          COMPRAS_FACTURAS.FECHA_CONTABLE,
          COMPRAS_FACTURAS.TIPO_COMPROBANTE,
          COMPRAS_FACTURAS.NUMERO1,
          COMPRAS_FACTURAS.NUMERO2,
          ISNULL(COMPRAS_FACTURAS.NUMERO_PROVEEDOR, 0) As NUMERO_PROVEEDOR, 
          ISNULL(TABLA_PROVEEDORES.NOMBRE, ' NO REGISTRADO') AS NOMBRE_PROVEEDOR, 
          COMPRAS_FACTURAS.NOMBRE, 
          COMPRAS_FACTURAS.CONDICION_IVA,
          COMPRAS_FACTURAS.CONDICION_VENTA,
          COMPRAS_FACTURAS.DESCRIPCION As DESCRIPCION_FACTURA, 
          ISNULL(COMPRAS_FACTURAS.NUMERO_ALMACEN, 0) AS NUMERO_ALMACEN, 
          ISNULL(TABLA_ALMACENES.DESCRIPCION, 'ENTREGA CON REMITO') AS DESCRIPCION_ALMACEN, 
          TIPOS_DOCUMENTO.DESCRIPCION AS DESCRIPCION_TIPO_DOCUMENTO, 
          TIPOS_COMPROBANTE.DESCRIPCION_CORTA AS DESCRIPCION_CORTA_TIPO_COMPROBANTE,
          COMPRAS_FACTURAS_ITEMS.TIPO_CONCEPTO,
          COMPRAS_FACTURAS_ITEMS.CODIGO,
          COMPRAS_FACTURAS_ITEMS.DESCRIPCION,
          TABLA_ITEMS_VENTA.UNIDAD_MEDIDA,
          TABLA_ITEMS_VENTA.UNIDAD_MEDIDA_COMPRA, 
          COMPRAS_FACTURAS_ITEMS.CANTIDAD,
          COMPRAS_FACTURAS_ITEMS.COEFICIENTE_UNIDAD_MEDIDA,
          COMPRAS_FACTURAS_ITEMS.PRECIO,
          COMPRAS_FACTURAS_ITEMS.IMPORTE_GRAVADO + COMPRAS_FACTURAS_ITEMS.IMPORTE_NO_GRAVADO + COMPRAS_FACTURAS_ITEMS.IMPORTE_EXENTO AS IMPORTE_NETO, 
          COMPRAS_FACTURAS_ITEMS.IMPORTE_IVA AS IMPORTE_IVA,
          COMPRAS_FACTURAS_ITEMS.IMPORTE_GRAVADO + COMPRAS_FACTURAS_ITEMS.IMPORTE_NO_GRAVADO + COMPRAS_FACTURAS_ITEMS.IMPORTE_EXENTO + COMPRAS_FACTURAS_ITEMS.IMPORTE_IVA AS IMPORTE_TOTAL, 
          TABLA_ITEMS_VENTA.CODIGO_FAMILIA,
          TABLA_ITEMS_VENTA.UNIDAD_MEDIDA As UNIDAD_MEDIDA_ITEMS, 
          TABLA_ITEMS_VENTA.DESCRIPCION AS DESCRIPCION_ITEM,
          TABLA_CONCEPTOS_GASTOS.DESCRIPCION AS DESCRIPCION_CONCEPTO_GASTO,
          TABLA_FAMILIAS_ITEMS.DESCRIPCION As DESCRIPCION_FAMILIA, 
          TABLA_PUNTOS_VENTA.OBSERVACIONES AS OBSERVACIONES_PUNTO_VENTA 
          FROM COMPRAS_FACTURAS_ITEMS 
          INNER JOIN COMPRAS_FACTURAS ON COMPRAS_FACTURAS.REGISTRO_CUIT = COMPRAS_FACTURAS_ITEMS.REGISTRO_CUIT AND COMPRAS_FACTURAS.REGISTRO = COMPRAS_FACTURAS_ITEMS.REGISTRO
          LEFT JOIN TABLA_ITEMS_VENTA ON TABLA_ITEMS_VENTA.REGISTRO_CUIT = COMPRAS_FACTURAS_ITEMS.REGISTRO_CUIT AND TABLA_ITEMS_VENTA.CODIGO = COMPRAS_FACTURAS_ITEMS.CODIGO
          LEFT JOIN TABLA_CONCEPTOS_GASTOS ON TABLA_CONCEPTOS_GASTOS.REGISTRO_CUIT = COMPRAS_FACTURAS_ITEMS.REGISTRO_CUIT AND TABLA_CONCEPTOS_GASTOS.CODIGO = COMPRAS_FACTURAS_ITEMS.CODIGO
          LEFT JOIN TABLA_PROVEEDORES ON TABLA_PROVEEDORES.REGISTRO_CUIT = COMPRAS_FACTURAS.REGISTRO_CUIT AND TABLA_PROVEEDORES.NUMERO = COMPRAS_FACTURAS.NUMERO_PROVEEDOR
          LEFT JOIN TIPOS_COMPROBANTE ON TIPOS_COMPROBANTE.TIPO = COMPRAS_FACTURAS.TIPO_COMPROBANTE 
          LEFT JOIN TIPOS_DOCUMENTO ON TIPOS_DOCUMENTO.TIPO = COMPRAS_FACTURAS.TIPO_DOCUMENTO 
          LEFT JOIN TABLA_FAMILIAS_ITEMS ON TABLA_FAMILIAS_ITEMS.REGISTRO_CUIT = TABLA_ITEMS_VENTA.REGISTRO_CUIT AND TABLA_FAMILIAS_ITEMS.CODIGO = TABLA_ITEMS_VENTA.CODIGO_FAMILIA 
          LEFT JOIN TABLA_PUNTOS_VENTA ON TABLA_PUNTOS_VENTA.REGISTRO_CUIT = COMPRAS_FACTURAS.REGISTRO_CUIT AND TABLA_PUNTOS_VENTA.NUMERO = COMPRAS_FACTURAS.NUMERO1 
          LEFT JOIN TABLA_ALMACENES ON TABLA_ALMACENES.REGISTRO_CUIT = COMPRAS_FACTURAS.REGISTRO_CUIT AND TABLA_ALMACENES.NUMERO = COMPRAS_FACTURAS.NUMERO_ALMACEN 
          WHERE
          COMPRAS_FACTURAS.TIPO_INTERNO = " & 1 & " AND
          COMPRAS_FACTURAS.REGISTRO_CUIT = " & REGISTRO_CUIT & " AND 
          COMPRAS_FACTURAS_ITEMS.TIPO_CONCEPTO = " & 1 & " AND 
          (
          COMPRAS_FACTURAS.TIPO_COMPROBANTE <> " & 1001 & " OR " &
          IIf(PUBLIC_FLAG_COMPROBANTES_1001, 1, 0).ToString & " = 1
          ) AND 
          COMPRAS_FACTURAS.ANULADO = 0 AND
          CAST(COMPRAS_FACTURAS.FECHA_CONTABLE AS DATE) >= '" & Format(DateTime.Parse(txtFecha_desde.Text), "yyyyMMdd") & "' AND 
          CAST(COMPRAS_FACTURAS.FECHA_CONTABLE AS DATE) <= '" & Format(DateTime.Parse(txtFecha_hasta.Text), "yyyyMMdd") & "' AND " &
          SQL_WHERE_COMPRAS_FACTURAS & " AND " & SQL_WHERE_ITEMS_VENTA
    End Function

    ''' <summary>
    ''' Same shape as the item query, but for lines with TIPO_CONCEPTO = 2, described from
    ''' TABLA_CONCEPTOS_GASTOS, with no item or family columns. Only the voucher filter is appended,
    ''' so the sales item filter has no effect here.
    ''' </summary>
    Private Function CONSULTA_SQL_TIPO_CONCEPTO_GASTO() As String
        ' When PUBLIC_FLAG_TIPO_INTERNO_2 is True the clause becomes "... OR 1 = 1", so vouchers
        ' of any TIPO_INTERNO pass, not only 1. The unit column is aliased UNIDAD_MEDIDA_COMPRA so
        ' it matches the name the item query uses.
        Return "SELECT 
          COMPRAS_FACTURAS.REGISTRO_CUIT,
          COMPRAS_FACTURAS.REGISTRO,
          COMPRAS_FACTURAS.FECHA,
          COMPRAS_FACTURAS.FECHA_CONTABLE,
          COMPRAS_FACTURAS.TIPO_COMPROBANTE,
          COMPRAS_FACTURAS.NUMERO1,
          COMPRAS_FACTURAS.NUMERO2,
          ISNULL(COMPRAS_FACTURAS.NUMERO_PROVEEDOR, 0) As NUMERO_PROVEEDOR, 
          ISNULL(TABLA_PROVEEDORES.NOMBRE, ' NO REGISTRADO') AS NOMBRE_PROVEEDOR, 
          COMPRAS_FACTURAS.NOMBRE, 
          COMPRAS_FACTURAS.CONDICION_IVA,
          COMPRAS_FACTURAS.CONDICION_VENTA,
          COMPRAS_FACTURAS.DESCRIPCION AS DESCRIPCION_FACTURA, 
          ISNULL(COMPRAS_FACTURAS.NUMERO_ALMACEN, 0) AS NUMERO_ALMACEN, 
          ISNULL(TABLA_ALMACENES.DESCRIPCION, 'ENTREGA CON REMITO') AS DESCRIPCION_ALMACEN, 
          TIPOS_DOCUMENTO.DESCRIPCION AS DESCRIPCION_TIPO_DOCUMENTO, 
          TIPOS_COMPROBANTE.DESCRIPCION_CORTA AS DESCRIPCION_CORTA_TIPO_COMPROBANTE,
          COMPRAS_FACTURAS_ITEMS.TIPO_CONCEPTO,
          COMPRAS_FACTURAS_ITEMS.CODIGO,
          COMPRAS_FACTURAS_ITEMS.DESCRIPCION,
          TABLA_CONCEPTOS_GASTOS.DESCRIPCION AS DESCRIPCION_CONCEPTO, 
          TABLA_CONCEPTOS_GASTOS.UNIDAD_MEDIDA AS UNIDAD_MEDIDA_COMPRA,
          COMPRAS_FACTURAS_ITEMS.CANTIDAD,
          COMPRAS_FACTURAS_ITEMS.COEFICIENTE_UNIDAD_MEDIDA,
          COMPRAS_FACTURAS_ITEMS.PRECIO,
          COMPRAS_FACTURAS_ITEMS.IMPORTE_GRAVADO + COMPRAS_FACTURAS_ITEMS.IMPORTE_NO_GRAVADO + COMPRAS_FACTURAS_ITEMS.IMPORTE_EXENTO AS IMPORTE_NETO, 
          COMPRAS_FACTURAS_ITEMS.IMPORTE_IVA AS IMPORTE_IVA,
          COMPRAS_FACTURAS_ITEMS.IMPORTE_GRAVADO + COMPRAS_FACTURAS_ITEMS.IMPORTE_NO_GRAVADO + COMPRAS_FACTURAS_ITEMS.IMPORTE_EXENTO + COMPRAS_FACTURAS_ITEMS.IMPORTE_IVA AS IMPORTE_TOTAL, 
          TABLA_PUNTOS_VENTA.OBSERVACIONES AS OBSERVACIONES_PUNTO_VENTA 
          FROM COMPRAS_FACTURAS_ITEMS 
          INNER JOIN COMPRAS_FACTURAS ON COMPRAS_FACTURAS.REGISTRO_CUIT = COMPRAS_FACTURAS_ITEMS.REGISTRO_CUIT AND COMPRAS_FACTURAS.REGISTRO = COMPRAS_FACTURAS_ITEMS.REGISTRO
          LEFT JOIN TABLA_CONCEPTOS_GASTOS ON TABLA_CONCEPTOS_GASTOS.REGISTRO_CUIT = COMPRAS_FACTURAS_ITEMS.REGISTRO_CUIT AND TABLA_CONCEPTOS_GASTOS.CODIGO = COMPRAS_FACTURAS_ITEMS.CODIGO
          LEFT JOIN TABLA_PROVEEDORES ON TABLA_PROVEEDORES.REGISTRO_CUIT = COMPRAS_FACTURAS.REGISTRO_CUIT AND TABLA_PROVEEDORES.NUMERO = COMPRAS_FACTURAS.NUMERO_PROVEEDOR
          LEFT JOIN TIPOS_COMPROBANTE ON TIPOS_COMPROBANTE.TIPO = COMPRAS_FACTURAS.TIPO_COMPROBANTE 
          LEFT JOIN TIPOS_DOCUMENTO ON TIPOS_DOCUMENTO.TIPO = COMPRAS_FACTURAS.TIPO_DOCUMENTO 
          LEFT JOIN TABLA_PUNTOS_VENTA ON TABLA_PUNTOS_VENTA.REGISTRO_CUIT = COMPRAS_FACTURAS.REGISTRO_CUIT AND TABLA_PUNTOS_VENTA.NUMERO = COMPRAS_FACTURAS.NUMERO1 
          LEFT JOIN TABLA_ALMACENES ON TABLA_ALMACENES.REGISTRO_CUIT = COMPRAS_FACTURAS.REGISTRO_CUIT AND TABLA_ALMACENES.NUMERO = COMPRAS_FACTURAS.NUMERO_ALMACEN 
          WHERE
          (
          COMPRAS_FACTURAS.TIPO_INTERNO = " & 1 & " OR " & IIf(PUBLIC_FLAG_TIPO_INTERNO_2, 1, 0).ToString & " = 1 
          ) AND 
          COMPRAS_FACTURAS.REGISTRO_CUIT = " & REGISTRO_CUIT & " AND 
          COMPRAS_FACTURAS_ITEMS.TIPO_CONCEPTO = " & 2 & " AND 
          (
          COMPRAS_FACTURAS.TIPO_COMPROBANTE <> " & 1001 & " OR " &
          IIf(PUBLIC_FLAG_COMPROBANTES_1001, 1, 0).ToString & " = 1
          ) AND 
          COMPRAS_FACTURAS.ANULADO = 0 AND
          CAST(COMPRAS_FACTURAS.FECHA_CONTABLE AS DATE) >= '" & Format(DateTime.Parse(txtFecha_desde.Text), "yyyyMMdd") & "' AND 
          CAST(COMPRAS_FACTURAS.FECHA_CONTABLE AS DATE) <= '" & Format(DateTime.Parse(txtFecha_hasta.Text), "yyyyMMdd") & "' AND " &
          SQL_WHERE_COMPRAS_FACTURAS

    End Function


#Region "SUBRUTINAS"

    ''' <summary>
    ''' Opens the voucher search dialog and keeps its WHERE fragment for later queries.
    ''' </summary>
    Private Sub ComprobantesDeCompraToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles ComprobantesDeCompraToolStripMenuItem.Click

        With frmBuscar_compras_factura1
            ' The dialog gets this form's range and cannot change it, so its filter is built over
            ' the same dates the listing uses.
            .txtFecha_desde.Text = txtFecha_desde.Text
            .txtFecha_hasta.Text = txtFecha_hasta.Text

            .txtFecha_desde.Enabled = False
            .txtFecha_hasta.Enabled = False

            .ShowDialog()

            ' On cancel the previously stored filter stays in force.
            If Not .CANCELADO Then
                SQL_WHERE_COMPRAS_FACTURAS = .SQL_WHERE
            End If

            ' The fragment is copied out before Dispose, so nothing read from the dialog is needed
            ' afterwards.
            .Dispose()
        End With

    End Sub

    ''' <summary>
    ''' Opens the sales item search dialog and keeps its WHERE fragment, which only the item query
    ''' appends.
    ''' </summary>
    Private Sub ItemsDeVentaToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles ItemsDeVentaToolStripMenuItem.Click
        With frmBuscar_items_venta_sin_precio1
            ' The dialog opens showing active items only.
            .chkActivos.Checked = True
            .chkInactivos.Checked = False

            ' Both flags are set before ShowDialog so the dialog can read them while it is open.
            .PARAMETRO_ITEMS_VENTA = True
            .PARAMETRO_ITEMS_MATERIA_PRIMA = True

            .ShowDialog()

            If Not .CANCELADO Then
                SQL_WHERE_ITEMS_VENTA = .SQL_WHERE
            End If

            .Dispose()
        End With
    End Sub

    ''' <summary>
    ''' Checks every row of the list view on the visible grouping tab. The cases match literal tab
    ''' names, so renaming a tab page makes its case stop matching without any error.
    ''' </summary>
    Private Sub SeleccionarTodoToolStripButton_Click(sender As Object, e As EventArgs) Handles SeleccionarTodoToolStripButton.Click
        Select Case TabControl1.SelectedTab.Name

            Case "TabPageItemsVenta"
                Select Case TabControl2.SelectedTab.Name
                    ' This tab and the concepts tab have no checkable list handled here, so the
                    ' button does nothing on them.
                    Case "TabPageItemsVentaNoagrupado"

                    Case "TabPageItemsVentaPorFamilia"

                        For Each ITEM As ListViewItem In lvItemsFamilia.Items
                            ITEM.Checked = True
                        Next

                    Case "TabPageItemsVentaPorProveedor"

                        For Each ITEM As ListViewItem In lvItemsPorProveedores.Items
                            ITEM.Checked = True
                        Next

                    Case "TabPageItemsVentaPorMes"

                        For Each ITEM As ListViewItem In lvItemsPorMes.Items
                            ITEM.Checked = True
                        Next

                End Select

            Case "TabPageConceptosGasto"

        End Select
    End Sub

    ''' <summary>
    ''' Mirror of the select-all handler that unchecks rows instead, using the same literal tab
    ''' names.
    ''' </summary>
    Private Sub DeseleccionarTodoToolStripButton_Click(sender As Object, e As EventArgs) Handles DeseleccionarTodoToolStripButton.Click
        Select Case TabControl1.SelectedTab.Name

            Case "TabPageItemsVenta"
                Select Case TabControl2.SelectedTab.Name
                    Case "TabPageItemsVentaNoagrupado"

                    Case "TabPageItemsVentaPorFamilia"

                        ' Unchecking families here means the family export later finds no checked
                        ' items for them.
                        For Each ITEM As ListViewItem In lvItemsFamilia.Items
                            ITEM.Checked = False
                        Next

                    Case "TabPageItemsVentaPorProveedor"

                        For Each ITEM As ListViewItem In lvItemsPorProveedores.Items
                            ITEM.Checked = False
                        Next

                    Case "TabPageItemsVentaPorMes"

                        For Each ITEM As ListViewItem In lvItemsPorMes.Items
                            ITEM.Checked = False
                        Next

                End Select

            Case "TabPageConceptosGasto"

        End Select
    End Sub


    ''' <summary>
    ''' Sends the export to the routine for the visible tab. Unlike the selection buttons, these
    ''' cases compare against the tab pages' own Name values, so they follow any rename. Each
    ''' routine asks for its own file name.
    ''' </summary>
    Private Sub ExcelToolStripButton_Click(sender As Object, e As EventArgs) Handles ExcelToolStripButton.Click
        Select Case TabControl1.SelectedTab.Name

            Case TabPageItemsVenta.Name
                Select Case TabControl2.SelectedTab.Name
                    Case TabPageItemsVentaNoagrupado.Name
                        ' Gives one sheet per item in the range and ignores the list view checks.
                        ExcelItemsVentaNoAgrupado()
                    Case TabPageItemsVentaPorFamilia.Name
                        ' Only the families checked in lvItemsFamilia are exported.
                        ExcelItemsVentaPorFamilia()
                    Case TabPageItemsVentaPorProveedor.Name
                        ExcelItemsVentaPorProveedor()
                    Case TabPageItemsVentaPorMes.Name

                End Select

            Case TabPageConceptosGasto.Name
                ExcelConceptosGastos()

        End Select

    End Sub

#End Region

End Class

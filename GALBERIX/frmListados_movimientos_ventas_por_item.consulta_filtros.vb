' Builds the SQL query behind the per-item sales listing and manages the filters it depends on.
' SQL_VISTA returns one row per sold item line, restricted to the current REGISTRO_CUIT, the date
' range in the two text boxes, and two WHERE fragments. Those fragments, SQL_WHERE_VENTAS_FACTURAS
' and SQL_WHERE_ITEMS_VENTA, are replaced only when the matching search dialog closes without
' being cancelled. The toolbar buttons check or uncheck every entry in the list view of the active
' tab.
Imports Fenix_Datos_GT.mVariablesGlobales
Imports Fenix_Datos_GT.mDB
Imports ZenlaNix.mConfig_local

Partial Public Class frmListados_movimientos_ventas_por_item
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' SQL_WHERE_VENTAS_FACTURAS and SQL_WHERE_ITEMS_VENTA are joined to the query with AND. Each
    ''' must therefore already hold a complete SQL condition before this is called. Date.Parse
    ''' throws if either date text box does not hold a parseable date.
    ''' </summary>
    Private Function SQL_VISTA() As String

        ' MES pads the month to two digits: month 3 gives '00' + '3' = '003', and RIGHT 2 keeps
        ' '03'. The INNER JOIN drops item lines with no matching invoice header on the three-part
        ' key. The LEFT JOINs keep lines whose lookups are missing, with ISNULL filling in 0 or '
        ' NO REGISTRADO'. IMPORTE_TOTAL is IMPORTE_NETO plus IVA and the three other taxes:
        ' gravado 100, exento 20, IVA 21 and taxes 5 give a net of 120 and a total of 146. A NULL
        ' in any added column makes that sum NULL. Type 1001 is excluded unless
        ' PUBLIC_FLAG_COMPROBANTES_1001 turns the OR into 1 = 1. Dates are sent as yyyyMMdd text.
        Return "SELECT 
          VENTAS_FACTURAS.REGISTRO_CUIT,
          VENTAS_FACTURAS.NUMERO_LOCAL,
          VENTAS_FACTURAS.REGISTRO,
          VENTAS_FACTURAS.FECHA,
          LTRIM(STR(YEAR(VENTAS_FACTURAS.FECHA))) + '/' + RIGHT('00' + LTRIM(STR(MONTH(VENTAS_FACTURAS.FECHA))), 2) AS MES, 
          VENTAS_FACTURAS.TIPO_COMPROBANTE,
          VENTAS_FACTURAS.NUMERO1,
          VENTAS_FACTURAS.NUMERO2,
          ISNULL(VENTAS_FACTURAS.NUMERO_CLIENTE, 0) As NUMERO_CLIENTE, 
          ISNULL(TABLA_CLIENTES.NOMBRE, ' NO REGISTRADO') AS NOMBRE, 
          VENTAS_FACTURAS.CONDICION_IVA,
          VENTAS_FACTURAS.CONDICION_VENTA,
          VENTAS_FACTURAS.DESCRIPCION As DESCRIPCION_FACTURA, 
          VENTAS_FACTURAS.NUMERO_UNIDAD_NEGOCIO,
          VENTAS_FACTURAS.NUMERO_ESTABLECIMIENTO,
          ISNULL(VENTAS_FACTURAS.NUMERO_ALMACEN, 0) AS NUMERO_ALMACEN,
          TIPOS_DOCUMENTO.DESCRIPCION As DESCRIPCION_TIPO_DOCUMENTO, 
          TIPOS_COMPROBANTE.DESCRIPCION_CORTA AS DESCRIPCION_CORTA_TIPO_COMPROBANTE,
          TABLA_UNIDADES_NEGOCIO.DESCRIPCION AS DESCRIPCION_UNIDAD_NEGOCIO, 
          TABLA_ESTABLECIMIENTOS.DESCRIPCION AS DESCRIPCION_ESTABLECIMIENTO,
          TABLA_ALMACENES.DESCRIPCION AS DESCRIPCION_ALMACEN,
          VENTAS_FACTURAS_ITEMS.CODIGO,
          VENTAS_FACTURAS_ITEMS.DESCRIPCION,
          TABLA_ITEMS_VENTA.UNIDAD_MEDIDA,
          VENTAS_FACTURAS_ITEMS.CANTIDAD,
          VENTAS_FACTURAS_ITEMS.PRECIO_NETO,
          VENTAS_FACTURAS_ITEMS.PORCENTAJE_BONIFICACION,
          VENTAS_FACTURAS_ITEMS.IMPORTE_GRAVADO + VENTAS_FACTURAS_ITEMS.IMPORTE_NO_GRAVADO + VENTAS_FACTURAS_ITEMS.IMPORTE_EXENTO AS IMPORTE_NETO, 
          VENTAS_FACTURAS_ITEMS.TIPO_PORCENTAJE_IVA,
          TIPOS_PORCENTAJE_IVA.DESCRIPCION AS DESCRIPCION_TIPO_PORCENTAJE_IVA,
          VENTAS_FACTURAS_ITEMS.IMPORTE_IVA AS IMPORTE_IVA,
          VENTAS_FACTURAS_ITEMS.IMPORTE_IMPUESTOS_INTERNOS + VENTAS_FACTURAS_ITEMS.IMPORTE_IMPUESTO_ICLYGN + VENTAS_FACTURAS_ITEMS.IMPORTE_IMPUESTO_TH AS IMPORTE_IMPUESTOS, 
          VENTAS_FACTURAS_ITEMS.IMPORTE_GRAVADO +VENTAS_FACTURAS_ITEMS.IMPORTE_NO_GRAVADO + VENTAS_FACTURAS_ITEMS.IMPORTE_EXENTO + VENTAS_FACTURAS_ITEMS.IMPORTE_IVA + VENTAS_FACTURAS_ITEMS.IMPORTE_IMPUESTOS_INTERNOS + VENTAS_FACTURAS_ITEMS.IMPORTE_IMPUESTO_ICLYGN + VENTAS_FACTURAS_ITEMS.IMPORTE_IMPUESTO_TH AS IMPORTE_TOTAL, 
          TABLA_ITEMS_VENTA.CODIGO_FAMILIA,
          TABLA_ITEMS_VENTA.UNIDAD_MEDIDA AS UNIDAD_MEDIDA_ITEMS, 
          TABLA_ITEMS_VENTA.DESCRIPCION AS DESCRIPCION_ITEM_VENTA,
          TABLA_FAMILIAS_ITEMS.DESCRIPCION AS DESCRIPCION_FAMILIA, 
          TABLA_PUNTOS_VENTA.OBSERVACIONES AS OBSERVACIONES_PUNTO_VENTA 
          FROM VENTAS_FACTURAS_ITEMS 
          INNER JOIN VENTAS_FACTURAS ON VENTAS_FACTURAS.REGISTRO_CUIT = VENTAS_FACTURAS_ITEMS.REGISTRO_CUIT AND VENTAS_FACTURAS.NUMERO_LOCAL = VENTAS_FACTURAS_ITEMS.NUMERO_LOCAL AND VENTAS_FACTURAS.REGISTRO = VENTAS_FACTURAS_ITEMS.REGISTRO
          LEFT JOIN TABLA_ITEMS_VENTA ON TABLA_ITEMS_VENTA.REGISTRO_CUIT = VENTAS_FACTURAS_ITEMS.REGISTRO_CUIT AND TABLA_ITEMS_VENTA.CODIGO = VENTAS_FACTURAS_ITEMS.CODIGO
          LEFT JOIN TABLA_CLIENTES ON TABLA_CLIENTES.REGISTRO_CUIT = VENTAS_FACTURAS.REGISTRO_CUIT AND TABLA_CLIENTES.NUMERO = VENTAS_FACTURAS.NUMERO_CLIENTE
          LEFT JOIN TIPOS_COMPROBANTE ON TIPOS_COMPROBANTE.TIPO = VENTAS_FACTURAS.TIPO_COMPROBANTE 
          LEFT JOIN TIPOS_DOCUMENTO ON TIPOS_DOCUMENTO.TIPO = VENTAS_FACTURAS.TIPO_DOCUMENTO 
          LEFT JOIN TABLA_ALMACENES ON TABLA_ALMACENES.REGISTRO_CUIT = VENTAS_FACTURAS.REGISTRO_CUIT AND TABLA_ALMACENES.NUMERO = VENTAS_FACTURAS.NUMERO_ALMACEN 
          LEFT JOIN TABLA_UNIDADES_NEGOCIO ON TABLA_UNIDADES_NEGOCIO.REGISTRO_CUIT = VENTAS_FACTURAS.REGISTRO_CUIT AND TABLA_UNIDADES_NEGOCIO.NUMERO = VENTAS_FACTURAS.NUMERO_UNIDAD_NEGOCIO 
          LEFT JOIN TABLA_ESTABLECIMIENTOS ON TABLA_ESTABLECIMIENTOS.NUMERO = VENTAS_FACTURAS.NUMERO_ESTABLECIMIENTO 
          LEFT JOIN TABLA_FAMILIAS_ITEMS ON TABLA_FAMILIAS_ITEMS.REGISTRO_CUIT = TABLA_ITEMS_VENTA.REGISTRO_CUIT AND TABLA_FAMILIAS_ITEMS.CODIGO = TABLA_ITEMS_VENTA.CODIGO_FAMILIA 
          LEFT JOIN TIPOS_PORCENTAJE_IVA ON TIPOS_PORCENTAJE_IVA.TIPO = VENTAS_FACTURAS_ITEMS.TIPO_PORCENTAJE_IVA 
          LEFT JOIN TABLA_PUNTOS_VENTA ON TABLA_PUNTOS_VENTA.REGISTRO_CUIT = VENTAS_FACTURAS.REGISTRO_CUIT AND TABLA_PUNTOS_VENTA.NUMERO = VENTAS_FACTURAS.NUMERO1 
          WHERE
          VENTAS_FACTURAS.TIPO_INTERNO = " & CByte(1) & " AND
          VENTAS_FACTURAS.REGISTRO_CUIT = " & REGISTRO_CUIT & " AND 
          (VENTAS_FACTURAS.TIPO_COMPROBANTE <> 1001 OR " & IIf(PUBLIC_FLAG_COMPROBANTES_1001, 1, 0).ToString & " = 1) AND 
          VENTAS_FACTURAS.ANULADO = 0 AND
          VENTAS_FACTURAS.FECHA >= '" & Format(Date.Parse(txtFecha_desde.Text), "yyyyMMdd") & "' AND 
          VENTAS_FACTURAS.FECHA <= '" & Format(Date.Parse(txtFecha_hasta.Text), "yyyyMMdd") & "' AND " & SQL_WHERE_VENTAS_FACTURAS & " AND " & SQL_WHERE_ITEMS_VENTA

    End Function
    ''' <summary>
    ''' Acts only on the list view tied to the selected tab. Any other tab leaves every list
    ''' unchanged.
    ''' </summary>
    Private Sub SeleccionarTodoToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SeleccionarTodoToolStripButton.Click
        Dim TABPAGE_SELECCIONADO As String = tc.TabPages(tc.SelectedIndex).Name

        ' The first four tabs are matched by literal name strings, so renaming one of those tab
        ' pages in the designer silently disables its branch. The last tab is matched through its
        ' control's Name.
        If TABPAGE_SELECCIONADO = "TabPageFamilia" Then
            Dim ITEM As ListViewItem
            For Each ITEM In lvFamilia.Items
                ITEM.Checked = True
            Next
        ElseIf TABPAGE_SELECCIONADO = "TabPagePorCliente" Then
            Dim ITEM As ListViewItem
            For Each ITEM In lvClientes.Items
                ITEM.Checked = True
            Next
        ElseIf TABPAGE_SELECCIONADO = "TabPageUnidadNegocio" Then
            Dim ITEM As ListViewItem
            For Each ITEM In lvUnidadNegocios.Items
                ITEM.Checked = True
            Next
        ElseIf TABPAGE_SELECCIONADO = "TabPageEstablecimiento" Then
            Dim ITEM As ListViewItem
            For Each ITEM In lvEstablecimientos.Items
                ITEM.Checked = True
            Next
        ElseIf TABPAGE_SELECCIONADO = TabPageTipoComprobante.Name Then
            Dim ITEM As ListViewItem
            For Each ITEM In lvTipoComprobante.Items
                ITEM.Checked = True
            Next

        End If


    End Sub

    ''' <summary>
    ''' Mirrors the select-all handler tab by tab, but clears every check box in the active tab's
    ''' list view.
    ''' </summary>
    Private Sub DeseleccionarTodoToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeseleccionarTodoToolStripButton.Click
        Dim TABPAGE_SELECCIONADO As String = tc.TabPages(tc.SelectedIndex).Name

        If TABPAGE_SELECCIONADO = "TabPageFamilia" Then
            Dim ITEM As ListViewItem
            For Each ITEM In lvFamilia.Items
                ITEM.Checked = False
            Next
        ElseIf TABPAGE_SELECCIONADO = "TabPagePorCliente" Then
            Dim ITEM As ListViewItem
            For Each ITEM In lvClientes.Items
                ITEM.Checked = False
            Next

        ElseIf TABPAGE_SELECCIONADO = "TabPageUnidadNegocio" Then
            Dim ITEM As ListViewItem
            For Each ITEM In lvUnidadNegocios.Items
                ITEM.Checked = False
            Next

        ElseIf TABPAGE_SELECCIONADO = "TabPageEstablecimiento" Then
            Dim ITEM As ListViewItem
            For Each ITEM In lvEstablecimientos.Items
                ITEM.Checked = False
            Next

        ElseIf TABPAGE_SELECCIONADO = TabPageTipoComprobante.Name Then
            Dim ITEM As ListViewItem
            For Each ITEM In lvTipoComprobante.Items
                ITEM.Checked = False
            Next

        End If
    End Sub

    ''' <summary>
    ''' Sets up the item search to start with active items only, with both PARAMETRO flags on, then
    ''' shows it modally.
    ''' </summary>
    Private Sub ItemsDeVentaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ItemsDeVentaToolStripMenuItem.Click
        With frmBuscar_items_venta_sin_precio1
            .chkActivos.Checked = True
            .chkInactivos.Checked = False

            .PARAMETRO_ITEMS_VENTA = True
            .PARAMETRO_ITEMS_MATERIA_PRIMA = True

            .ShowDialog()
            ' On cancel, the previous item filter stays in SQL_WHERE_ITEMS_VENTA, so an earlier
            ' selection keeps applying to SQL_VISTA.
            If .CANCELADO = False Then
                SQL_WHERE_ITEMS_VENTA = .SQL_WHERE
            End If
            ' The dialog is disposed after every use, whether or not it was cancelled.
            .Dispose()
        End With
    End Sub

    ''' <summary>
    ''' Passes this form's date range to the invoice search and locks it there. The fragment it
    ''' returns is then built for the same range that SQL_VISTA applies.
    ''' </summary>
    Private Sub ComprobantesDeVentaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComprobantesDeVentaToolStripMenuItem.Click
        With frmBuscar_ventas_factura1

            .txtFecha_desde.Text = txtFecha_desde.Text
            .txtFecha_hasta.Text = txtFecha_hasta.Text
            .txtFecha_desde.Enabled = False
            .txtFecha_hasta.Enabled = False

            .ShowDialog()
            ' Only a confirmed search replaces SQL_WHERE_VENTAS_FACTURAS. Cancelling keeps
            ' whatever invoice filter was set before.
            If .CANCELADO = False Then
                SQL_WHERE_VENTAS_FACTURAS = .SQL_WHERE
            End If
            .Dispose()
        End With
    End Sub

    ''' <summary>
    ''' Changing dtpHasta runs no code here. The upper date in the query is read from
    ''' txtFecha_hasta.
    ''' </summary>
    Private Sub dtpHasta_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpHasta.ValueChanged
    End Sub
End Class

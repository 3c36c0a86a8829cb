' Produces a stock-movement report for one item code between two dates, shown on screen or
' printed, either ungrouped or broken down by supplier, lot, warehouse or item stock type. The
' code box and the two date boxes feed VISTA_SQL, which returns the base query text for that code.
' POBLAR wraps that query to fill the checkable list on the selected tab, and the Imprimir methods
' wrap it again to compute opening, period and closing figures per checked group and to load the
' detailed movement list. The lists reload whenever the code, either date or the selected tab
' changes. Both toolbar buttons validate the code and dates before anything runs, because the
' later steps parse the date text without checking it.
Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.mDB
Imports Fenix_Datos_GT.mCONSTANTES
Imports Fenix_Datos_GT.mTiposGeneral
Imports Fenix_Mensajes_Pantalla

''' <summary>
''' Stock movement listing for one item code over a date range. It can be ungrouped or grouped by
''' warehouse, supplier, lot or stock type. Each grouping tab holds a checkable list filled by
''' POBLAR for the current code and dates.
''' </summary>
Public Class frmListados_movimientos_stock_por_codigo

    ''' <summary>
    ''' Joins each movement line in ASIENTOS_STOCK_ITEMS to its header in ASIENTOS_STOCK on both
    ''' REGISTRO_CUIT and REGISTRO, so every line picks up the header's date, voucher number, name
    ''' and description next to its own receipt, issue and detail columns. The alias NUMERO
    ''' COMPROBANTE contains a space, so any outer query has to bracket it to refer to it.
    ''' </summary>
    Private SQL_SELECT_ASIENTOS_STOCK_ITEMS As String = "SELECT ASIENTOS_STOCK.FECHA, ASIENTOS_STOCK.NUMERO_COMPROBANTE AS [NUMERO COMPROBANTE], ASIENTOS_STOCK.NOMBRE, ASIENTOS_STOCK_ITEMS.CANTIDAD_INGRESO, ASIENTOS_STOCK_ITEMS.CANTIDAD_EGRESO, ASIENTOS_STOCK.DESCRIPCION, ASIENTOS_STOCK_ITEMS.DETALLE " & _
                                                        "FROM ASIENTOS_STOCK_ITEMS " & _
                                                        "INNER JOIN ASIENTOS_STOCK ON ASIENTOS_STOCK.REGISTRO_CUIT = ASIENTOS_STOCK_ITEMS.REGISTRO_CUIT AND ASIENTOS_STOCK.REGISTRO = ASIENTOS_STOCK_ITEMS.REGISTRO"

    Private SQL_WHERE As String = CONST_FILTRO_NULO
    Private dtEncabezadoXLSX As DataTable

    ''' <summary>
    ''' In the MDI interface the child goes to the parent's origin, optionally maximized. Otherwise
    ''' it takes the fixed window size and opens 110 px below the menu form.
    ''' </summary>
    Private Sub frmListados_movimientos_stock_mayorizado_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' In MDI mode the position is relative to the parent's client area, so 0,0 is its top-left
        ' corner. The fixed size is not applied in this branch, so the window keeps whatever size
        ' it already has unless it is maximized.
        If ZenlaNix.oConfiguracionLocal.INTERFAZ_MDI = True Then
            Me.Top = 0
            Me.Left = 0
            If ZenlaNix.oConfiguracionLocal.FORMS_MAXIMIZED = True Then
                Me.WindowState = FormWindowState.Maximized
            End If
        Else
            Me.Height = _HEIGHT_VENTANA
            Me.Width = _WIDTH_VENTANA
            Me.Top = frmMenu.Top + 110
            Me.Left = frmMenu.Left
        End If
    End Sub

    ''' <summary>
    ''' Screen output. The checks run in a fixed order: code, then start date, then end date. Each
    ''' failure shows a message and stops before any query text is built, because VISTA_SQL and the
    ''' Date.Parse calls below assume both dates already parse. Only after all three pass does the
    ''' handler pick the display form for the selected tab.
    ''' </summary>
    Private Sub PantallaToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PantallaToolStripButton.Click

        ' The empty check comes first so EXISTE is never asked about an empty code.
        If txtCodigo.Text = "" Then
            oMessageBox.MostrarError("Indique el código.", "LISTADOS > MOVIMIENTOS > STOCK POR ITEM")
            txtCodigo.Focus()
            Return
        ElseIf oTABLA_ITEMS_VENTA.EXISTE(txtCodigo.Text) = False Then
            oMessageBox.MostrarError("Código inexistente.", "LISTADOS > MOVIMIENTOS > STOCK POR ITEM")
            txtCodigo.Focus()
            Return
        End If

        Dim fecha_desde As Date
        ' TryParse uses the current culture. The masked box and the pickers write day first, so
        ' the culture must read dd/MM/yyyy for these dates to parse as intended.
        If Date.TryParse(txtFecha_desde.Text, fecha_desde) = False Then
            MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtFecha_desde.Focus()
            Return
        End If

        Dim fecha_hasta As Date
        ' Nothing compares the two dates, so an end date earlier than the start date passes this
        ' check and reaches the period filters built from them.
        If Date.TryParse(txtFecha_hasta.Text, fecha_hasta) = False Then
            MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return
        End If

        ' Dispatch is on the TabIndex of each page, not on its position in the TabControl. The
        ' five pages carry distinct TabIndex values, and they must stay distinct or the first
        ' matching Case would take another page's branch.
        With Me.tc.SelectedTab
            Select Case .TabIndex
                Case Me.TabPageNoAgrupado.TabIndex

                    ' The form is used through its default instance. After Dispose, the next
                    ' access creates a new one, so each run starts with fresh parameters.
                    With frmListados_movimientos_stock_por_codigo_pantalla
                        ' VISTA_SQL is evaluated at this moment, so the query text embeds the code
                        ' that is in the box at the time of the click, together with the company
                        ' and the not-annulled filter.
                        .PARAMETRO_VISTA_SQL = VISTA_SQL()
                        ' The same text already passed TryParse above, so Date.Parse cannot throw
                        ' here.
                        .PARAMETRO_FECHA_DESDE = Date.Parse(txtFecha_desde.Text)
                        .PARAMETRO_FECHA_HASTA = Date.Parse(txtFecha_hasta.Text)
                        .ShowDialog()
                        .Dispose()
                    End With

                Case Me.TabPageProveedores.TabIndex

                    ' Grouping by supplier only makes sense for items whose stock is tracked by
                    ' supplier. Otherwise the screen is not opened.
                    If oTABLA_ITEMS_VENTA.SELECT_STOCK_POR_PROVEEDOR(txtCodigo.Text) = False Then
                        oMessageBox.MostrarError("Stock no controlado por proveedor.", "LISTADOS > MOVIMIENTOS > STOCK POR CODIGO")
                        Return
                    End If

                    ' The display form receives a reference to lvProveedores itself, not a copy.
                    ' It therefore sees the rows POBLAR loaded and the check marks exactly as the
                    ' user left them.
                    With frmListados_movimientos_stock_por_codigo_pantalla_proveedor
                        .PARAMETRO_LISTA = Me.lvProveedores
                        .PARAMETRO_VISTA_SQL = VISTA_SQL()
                        .PARAMETRO_FECHA_DESDE = Date.Parse(txtFecha_desde.Text)
                        .PARAMETRO_FECHA_HASTA = Date.Parse(txtFecha_hasta.Text)
                        .ShowDialog()
                        .Dispose()
                    End With

                Case Me.TabPageLotes.TabIndex

                    ' This is the same guard as in the supplier branch. An item whose stock is not
                    ' tracked by lot stops here with a message, instead of opening a screen over a
                    ' list that POBLAR left empty.
                    If oTABLA_ITEMS_VENTA.SELECT_STOCK_POR_LOTE(txtCodigo.Text) = False Then
                        oMessageBox.MostrarError("Stock no controlado por lote.", "LISTADOS > MOVIMIENTOS > STOCK POR CODIGO")
                        Return
                    End If

                    With frmListados_movimientos_stock_por_codigo_pantalla_lote
                        .PARAMETRO_LISTA = Me.lvLotes
                        .PARAMETRO_VISTA_SQL = VISTA_SQL()
                        .PARAMETRO_FECHA_DESDE = Date.Parse(txtFecha_desde.Text)
                        .PARAMETRO_FECHA_HASTA = Date.Parse(txtFecha_hasta.Text)
                        .ShowDialog()
                        .Dispose()
                    End With

                Case Me.TabPageAlmacenes.TabIndex
                    ' Warehouses get no tracking check, so this screen opens even when lvAlmacenes
                    ' holds no rows or none of them are checked.
                    With frmListados_movimientos_stock_por_codigo_pantalla_almacen
                        .PARAMETRO_LISTA = Me.lvAlmacenes
                        .PARAMETRO_VISTA_SQL = VISTA_SQL()
                        .PARAMETRO_FECHA_DESDE = Date.Parse(txtFecha_desde.Text)
                        .PARAMETRO_FECHA_HASTA = Date.Parse(txtFecha_hasta.Text)
                        .ShowDialog()
                        .Dispose()
                    End With

                Case Me.TabPageTipoItemStock.TabIndex
                    ' Only this grouping refuses to run with nothing checked.
                    If Me.lvTiposItemStock.CheckedItems.Count = 0 Then
                        oMessageBox.MostrarError("No hay items seleccionados.", "LISTADOS > MOVIMIENTOS > STOCK > POR CODIGO > Imprimir")
                        Return
                    End If

                    With frmListados_movimientos_stock_por_codigo_pantalla_tipo_items_stock
                        ' The type list is passed by reference like the others. The check above
                        ' guarantees that at least one checked row reaches the form.
                        .PARAMETRO_LISTA = Me.lvTiposItemStock
                        .PARAMETRO_VISTA_SQL = VISTA_SQL()
                        .PARAMETRO_FECHA_DESDE = Date.Parse(txtFecha_desde.Text)
                        .PARAMETRO_FECHA_HASTA = Date.Parse(txtFecha_hasta.Text)
                        .ShowDialog()
                        .Dispose()
                    End With

            End Select
        End With
    End Sub

    ''' <summary>
    ''' Both date boxes go through the shared KeyPressed helper in its FECHAS mode, so they accept
    ''' the same keystrokes.
    ''' </summary>
    Private Sub txtFecha_desde_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFecha_desde.KeyPress
        KeyPressed(e, KeyPressedENUM.FECHAS)
    End Sub

    Private Sub txtFecha_hasta_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFecha_hasta.KeyPress
        KeyPressed(e, KeyPressedENUM.FECHAS)
    End Sub

    ''' <summary>
    ''' Same checks as the screen button, then builds a printable report for the selected grouping.
    ''' </summary>
    Private Sub ImpresoraToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImpresoraToolStripButton.Click

        If txtCodigo.Text = "" Then
            oMessageBox.MostrarError("Indique el código.", "LISTADOS > MOVIMIENTOS > STOCK POR ITEM")
            txtCodigo.Focus()
            Return
        ElseIf oTABLA_ITEMS_VENTA.EXISTE(txtCodigo.Text) = False Then
            oMessageBox.MostrarError("Código inexistente.", "LISTADOS > MOVIMIENTOS > STOCK POR ITEM")
            txtCodigo.Focus()
            Return
        End If

        Dim fecha_desde As Date
        ' Both handlers repeat these checks because every Imprimir method parses the date text
        ' again with Date.Parse and CDate. Those calls throw on text that TryParse would reject.
        If Date.TryParse(txtFecha_desde.Text, fecha_desde) = False Then
            MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtFecha_desde.Focus()
            Return
        End If

        Dim fecha_hasta As Date
        ' As on the screen path, no ordering between the dates is enforced. With the end date
        ' before the start date, each FECHA >= desde AND FECHA <= hasta filter matches no rows,
        ' while the opening-stock queries still count everything before the start date.
        If Date.TryParse(txtFecha_hasta.Text, fecha_hasta) = False Then
            MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return
        End If

        ' Dispatch uses the same TabIndex matching as the screen button. The supplier and lot
        ' branches here call the report methods without the stock-tracking checks. For such items
        ' POBLAR leaves the list empty, so the per-group loop runs zero times and only the
        ' movement detail is filled.
        With Me.tc.SelectedTab
            Select Case .TabIndex
                Case Me.TabPageNoAgrupado.TabIndex
                    Imprimir()

                Case Me.TabPageProveedores.TabIndex
                    Imprimir_por_proveedor()

                Case Me.TabPageLotes.TabIndex
                    Imprimir_por_lotes()

                Case Me.TabPageAlmacenes.TabIndex
                    Imprimir_por_almacen()

                Case Me.TabPageTipoItemStock.TabIndex
                    ' As on the screen path, only the type grouping is stopped when nothing is
                    ' checked. Any other grouping with no checked rows still builds a report, with
                    ' no group rows and the full movement list of the range.
                    If Me.lvTiposItemStock.CheckedItems.Count = 0 Then
                        oMessageBox.MostrarError("No hay items seleccionados.", "LISTADOS > MOVIMIENTOS > STOCK > POR CODIGO > Imprimir")
                        Return
                    End If

                    Imprimir_por_tipos_item_stock()

            End Select
        End With
    End Sub

    ''' <summary>
    ''' Builds one STOCK_ALMACENES row per checked warehouse, plus the period's movement rows.
    ''' Feeds a detailed report and a summary report shown together in a two-viewer form.
    ''' </summary>
    Private Sub Imprimir_por_almacen()
        ' A new typed DataSet is created on each call, so every report starts with empty tables
        ' and no rows from an earlier run carry into the next one.
        Dim ods As New DataSetListados_movimientos_stock_por_codigo
        Dim fecha_desde As Date = Date.Parse(txtFecha_desde.Text)
        Dim fecha_hasta As Date = Date.Parse(txtFecha_hasta.Text)

        Me.Cursor = Cursors.WaitCursor

        ' Each warehouse costs two database round trips: opening stock, then period receipts and
        ' issues.
        For n As Integer = 0 To Me.lvAlmacenes.CheckedItems.Count - 1
            Dim dt_stock_items_1 As New DataTable
            Dim dt_stock_items_2 As New DataTable
            ' Rows come from POBLAR's warehouse list, where SubItems(1) is the warehouse number
            ' and SubItems(2) its description.
            Dim lvi_almancen As ListViewItem = Me.lvAlmacenes.CheckedItems.Item(n)
            Dim sql As String

            ' The view text is wrapped as a derived table named ASIENTOS_STOCK_ITEMS, so the outer
            ' WHERE uses the view's column names unqualified. Opening stock counts every movement
            ' strictly before the start date. For example, earlier receipts of 50 and issues of 20
            ' give 30.
            sql = "SELECT ISNULL(SUM(CANTIDAD_INGRESO), 0) - ISNULL(SUM(CANTIDAD_EGRESO), 0) AS STOCK_INICIAL " & _
                  "FROM (" & VISTA_SQL() & ") AS ASIENTOS_STOCK_ITEMS " & _
                  "WHERE FECHA < @FECHA_DESDE AND NUMERO_ALMACEN = @NUMERO_ALMACEN"

            Using da As New SqlClient.SqlDataAdapter(sql, CADENA_CONEXION_SQLSERVER)
                da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                da.SelectCommand.Parameters.AddWithValue("@FECHA_DESDE", fecha_desde)
                ' POBLAR's warehouse query keeps a group whose NUMERO_ALMACEN is null, and
                ' ToString turns that into an empty text. For such a row, Integer.Parse throws a
                ' FormatException before any report is built.
                da.SelectCommand.Parameters.AddWithValue("@NUMERO_ALMACEN", Integer.Parse(lvi_almancen.SubItems(1).Text))
                da.Fill(dt_stock_items_1)
            End Using

            ' Both period bounds are inclusive, matching the detail query below. For example,
            ' receipts of 10 and issues of 4 inside the range come back here as one row holding 10
            ' and 4.
            Dim sql1 = "SELECT ISNULL(SUM(CANTIDAD_INGRESO), 0) As CANTIDAD_INGRESO, ISNULL(SUM(CANTIDAD_EGRESO), 0) As CANTIDAD_EGRESO " & _
                       "FROM (" & VISTA_SQL() & ") AS ASIENTOS_STOCK_ITEMS " & _
                       "WHERE FECHA >= @FECHA_DESDE AND FECHA <= @FECHA_HASTA AND NUMERO_ALMACEN = @NUMERO_ALMACEN"

            Using da As New SqlClient.SqlDataAdapter(sql1, CADENA_CONEXION_SQLSERVER)
                da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                da.SelectCommand.Parameters.AddWithValue("@FECHA_DESDE", fecha_desde)
                da.SelectCommand.Parameters.AddWithValue("@FECHA_HASTA", fecha_hasta)
                da.SelectCommand.Parameters.AddWithValue("@NUMERO_ALMACEN", Integer.Parse(lvi_almancen.SubItems(1).Text))
                da.Fill(dt_stock_items_2)
            End Using

            ' NewSTOCK_ALMACENESRow only creates a detached row with the table's schema. The row
            ' joins the table when AddSTOCK_ALMACENESRow runs at the end of the With block. The
            ' unit of measure is looked up once per checked warehouse, although the code is the
            ' same for all of them.
            Dim dr_almacen As DataSetListados_movimientos_stock_por_codigo.STOCK_ALMACENESRow = ods.STOCK_ALMACENES.NewSTOCK_ALMACENESRow
            With dr_almacen
                .NUMERO = Integer.Parse(lvi_almancen.SubItems(1).Text)
                .DESCRIPCION = lvi_almancen.SubItems(2).Text
                .UNIDAD_MEDIDA = oTABLA_ITEMS_VENTA.SELECT_UNIDAD_MEDIDA(txtCodigo.Text)
                ' The conversion to Decimal holds because the ISNULL in the query keeps this cell
                ' from ever being DBNull.
                .STOCK_INICIAL = CType(dt_stock_items_1.Rows(0).Item("STOCK_INICIAL"), Decimal)

                .CANTIDAD_INGRESO = CType(dt_stock_items_2.Rows(0).Item("CANTIDAD_INGRESO"), Decimal)
                .CANTIDAD_EGRESO = CType(dt_stock_items_2.Rows(0).Item("CANTIDAD_EGRESO"), Decimal)

                ' The closing stock is recomputed from the raw cells rather than from the
                ' properties just set, and the numbers are the same. With the figures above, 30 +
                ' 10 - 4 gives 36.
                .STOCK_FINAL = CType(dt_stock_items_1.Rows(0).Item("STOCK_INICIAL"), Decimal) + CType(dt_stock_items_2.Rows(0).Item("CANTIDAD_INGRESO"), Decimal) - CType(dt_stock_items_2.Rows(0).Item("CANTIDAD_EGRESO"), Decimal)
                ods.STOCK_ALMACENES.AddSTOCK_ALMACENESRow(dr_almacen)
            End With

        Next

        ' Fetches the full movement list of the period, ordered by date and then by F_ALTA so
        ' movements on the same day keep a stable order. It feeds the detail subreport.
        Dim sql2 = "SELECT * " & _
                   "FROM (" & VISTA_SQL() & ") AS VISTA " & _
                   "WHERE FECHA >= @FECHA_DESDE AND FECHA <= @FECHA_HASTA " & _
                   "ORDER BY FECHA, F_ALTA"

        ' This query has no warehouse filter, so the detail table holds every movement of the code
        ' in the range, including those in warehouses the user unchecked. Only @FECHA_DESDE and
        ' @FECHA_HASTA appear in its text, so only those two parameters are added.
        Using da As New SqlClient.SqlDataAdapter(sql2, CADENA_CONEXION_SQLSERVER)
            da.SelectCommand.Parameters.AddWithValue("@FECHA_DESDE", fecha_desde)
            da.SelectCommand.Parameters.AddWithValue("@FECHA_HASTA", fecha_hasta)
            da.Fill(ods.ASIENTOS_STOCK_ITEMS)
        End Using

        Dim crd_listados_movimientos_stock_por_codigo_almacenes As New crListados_movimientos_stock_por_codigo_almacenes

        ' Table and subreport names must match the ones defined in the Crystal report, or the
        ' lookup fails.
        crd_listados_movimientos_stock_por_codigo_almacenes.Database.Tables("STOCK_ALMACENES").SetDataSource(ods.STOCK_ALMACENES)

        crd_listados_movimientos_stock_por_codigo_almacenes.Subreports("ASIENTOS_STOCK_ITEMS").Database.Tables("ASIENTOS_STOCK_ITEMS").SetDataSource(ods.ASIENTOS_STOCK_ITEMS)

        ' This runs after both the main table and the subreport table have a data source, so the
        ' check covers the tables this method has just bound.
        crd_listados_movimientos_stock_por_codigo_almacenes.VerifyDatabase()
        ' Parameter names must match the report's parameter fields. Each one the report defines
        ' has to be set before it is viewed.
        crd_listados_movimientos_stock_por_codigo_almacenes.SetParameterValue("NOMBRE_EMPRESA", oTABLA_CUITS.SELECT_NOMBRE(REGISTRO_CUIT))
        crd_listados_movimientos_stock_por_codigo_almacenes.SetParameterValue("CUIT_EMPRESA", oTABLA_CUITS.SELECT_CUIT(REGISTRO_CUIT))
        crd_listados_movimientos_stock_por_codigo_almacenes.SetParameterValue("DIRECCION_EMPRESA", oTABLA_CUITS.SELECT_DIRECCION_EMPRESA(REGISTRO_CUIT))

        crd_listados_movimientos_stock_por_codigo_almacenes.SetParameterValue("CODIGO", txtCodigo.Text)
        crd_listados_movimientos_stock_por_codigo_almacenes.SetParameterValue("DESCRIPCION", txtDescripcion.Text)
        crd_listados_movimientos_stock_por_codigo_almacenes.SetParameterValue("UNIDAD_MEDIDA", oTABLA_ITEMS_VENTA.SELECT_UNIDAD_MEDIDA(txtCodigo.Text))
        ' CDate converts with the current culture, as TryParse did, so these parameters carry the
        ' same dates the queries used.
        crd_listados_movimientos_stock_por_codigo_almacenes.SetParameterValue("FECHA_DESDE", CDate(txtFecha_desde.Text))
        crd_listados_movimientos_stock_por_codigo_almacenes.SetParameterValue("FECHA_HASTA", CDate(txtFecha_hasta.Text))
        ' Application.ProductName is read from the product attribute of the running assembly, so
        ' the report receives the application's own name.
        crd_listados_movimientos_stock_por_codigo_almacenes.SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)

        ' The summary report binds only STOCK_ALMACENES and has no subreport, so it carries the
        ' per-warehouse totals without the movement lines.
        Dim crd_listados_movimientos_stock_por_codigo_almacenes_resumido As New crListados_movimientos_stock_por_codigo_almacenes_resumido

        crd_listados_movimientos_stock_por_codigo_almacenes_resumido.Database.Tables("STOCK_ALMACENES").SetDataSource(ods.STOCK_ALMACENES)

        crd_listados_movimientos_stock_por_codigo_almacenes_resumido.VerifyDatabase()
        crd_listados_movimientos_stock_por_codigo_almacenes_resumido.SetParameterValue("CUIT_EMPRESA", oTABLA_CUITS.SELECT_CUIT(REGISTRO_CUIT))
        crd_listados_movimientos_stock_por_codigo_almacenes_resumido.SetParameterValue("NOMBRE_EMPRESA", oTABLA_CUITS.SELECT_NOMBRE(REGISTRO_CUIT))
        crd_listados_movimientos_stock_por_codigo_almacenes_resumido.SetParameterValue("DIRECCION_EMPRESA", oTABLA_CUITS.SELECT_DIRECCION_EMPRESA(REGISTRO_CUIT))

        crd_listados_movimientos_stock_por_codigo_almacenes_resumido.SetParameterValue("CODIGO", txtCodigo.Text)
        crd_listados_movimientos_stock_por_codigo_almacenes_resumido.SetParameterValue("DESCRIPCION", txtDescripcion.Text)
        crd_listados_movimientos_stock_por_codigo_almacenes_resumido.SetParameterValue("UNIDAD_MEDIDA", oTABLA_ITEMS_VENTA.SELECT_UNIDAD_MEDIDA(txtCodigo.Text))
        crd_listados_movimientos_stock_por_codigo_almacenes_resumido.SetParameterValue("FECHA_DESDE", CDate(txtFecha_desde.Text))
        crd_listados_movimientos_stock_por_codigo_almacenes_resumido.SetParameterValue("FECHA_HASTA", CDate(txtFecha_hasta.Text))
        crd_listados_movimientos_stock_por_codigo_almacenes_resumido.SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)

        ' crv1 shows the detailed report and crv2 the summary. Both are bound to the same
        ' STOCK_ALMACENES rows.
        frmReportesViewerConResumen.crv1.ReportSource = crd_listados_movimientos_stock_por_codigo_almacenes
        frmReportesViewerConResumen.crv2.ReportSource = crd_listados_movimientos_stock_por_codigo_almacenes_resumido
        frmReportesViewerConResumen.Text = Me.Text

        ' The viewer is a default-instance form. Disposing it after the modal call means the next
        ' report gets a new viewer.
        frmReportesViewerConResumen.ShowDialog()
        frmReportesViewerConResumen.Dispose()
        ' The reports are closed and disposed only after the viewer form is disposed, because
        ' until then the viewer still references them as its ReportSource.
        crd_listados_movimientos_stock_por_codigo_almacenes.Close()
        crd_listados_movimientos_stock_por_codigo_almacenes.Dispose()
        crd_listados_movimientos_stock_por_codigo_almacenes_resumido.Close()
        crd_listados_movimientos_stock_por_codigo_almacenes_resumido.Dispose()

        ' This form keeps the wait cursor while the modal viewer is open. The cursor returns to
        ' the default only once the viewer and both reports have been released.
        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Same scheme as Imprimir_por_almacen, but only over checked stock types, filtered on
    ''' TIPO_ITEM_STOCK as text.
    ''' </summary>
    Private Sub Imprimir_por_tipos_item_stock()
        Dim ods As New DataSetListados_movimientos_stock_por_codigo
        Dim fecha_desde As Date = Date.Parse(txtFecha_desde.Text)
        Dim fecha_hasta As Date = Date.Parse(txtFecha_hasta.Text)

        Me.Cursor = Cursors.WaitCursor

        ' Iterates CheckedItems, so unchecked types are left out of both the rows and the totals.
        For n As Integer = 0 To Me.lvTiposItemStock.CheckedItems.Count - 1
            Dim dt_stock_items_1 As New DataTable
            Dim dt_stock_items_2 As New DataTable
            ' SubItems(1) holds the type text that POBLAR read from
            ' TABLA_ITEMS_VENTA_TIPOS_ITEM_STOCK for this company and code.
            Dim lvi_item_stock As ListViewItem = Me.lvTiposItemStock.CheckedItems.Item(n)
            Dim sql As String

            ' The filter compares TIPO_ITEM_STOCK with the type as text, with no Integer.Parse, so
            ' any text in the list, including an empty one, reaches the query unchanged. A type
            ' with no movements before the start date gets an opening stock of 0.
            sql = "SELECT ISNULL(SUM(CANTIDAD_INGRESO), 0) - ISNULL(SUM(CANTIDAD_EGRESO), 0) AS STOCK_INICIAL " & _
                  "FROM (" & VISTA_SQL() & ") AS ASIENTOS_STOCK_ITEMS " & _
                  "WHERE FECHA < @FECHA_DESDE AND TIPO_ITEM_STOCK = @TIPO_ITEM_STOCK"

            Using da As New SqlClient.SqlDataAdapter(sql, CADENA_CONEXION_SQLSERVER)
                da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                da.SelectCommand.Parameters.AddWithValue("@FECHA_DESDE", fecha_desde)
                da.SelectCommand.Parameters.AddWithValue("@TIPO_ITEM_STOCK", lvi_item_stock.SubItems(1).Text)
                da.Fill(dt_stock_items_1)
            End Using

            ' Types are listed from the item's type table regardless of dates. A checked type with
            ' no movements in the range therefore still gets a row, with receipts and issues of 0.
            Dim sql1 = "SELECT ISNULL(SUM(CANTIDAD_INGRESO), 0) As CANTIDAD_INGRESO, ISNULL(SUM(CANTIDAD_EGRESO), 0) As CANTIDAD_EGRESO " & _
                       "FROM (" & VISTA_SQL() & ") AS ASIENTOS_STOCK_ITEMS " & _
                       "WHERE FECHA >= @FECHA_DESDE AND FECHA <= @FECHA_HASTA AND TIPO_ITEM_STOCK = @TIPO_ITEM_STOCK"

            Using da As New SqlClient.SqlDataAdapter(sql1, CADENA_CONEXION_SQLSERVER)
                da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                da.SelectCommand.Parameters.AddWithValue("@FECHA_DESDE", fecha_desde)
                da.SelectCommand.Parameters.AddWithValue("@FECHA_HASTA", fecha_hasta)
                da.SelectCommand.Parameters.AddWithValue("@TIPO_ITEM_STOCK", lvi_item_stock.SubItems(1).Text)
                da.Fill(dt_stock_items_2)
            End Using

            Dim dr_tipo As DataSetListados_movimientos_stock_por_codigo.STOCK_TIPOS_ITEM_STOCKRow = ods.STOCK_TIPOS_ITEM_STOCK.NewSTOCK_TIPOS_ITEM_STOCKRow
            With dr_tipo
                ' TIPO keeps the list text, so the report shows each type exactly as it is stored
                ' in the type table.
                .TIPO = lvi_item_stock.SubItems(1).Text
                .UNIDAD_MEDIDA = oTABLA_ITEMS_VENTA.SELECT_UNIDAD_MEDIDA(txtCodigo.Text)
                .STOCK_INICIAL = CType(dt_stock_items_1.Rows(0).Item("STOCK_INICIAL"), Decimal)

                .CANTIDAD_INGRESO = CType(dt_stock_items_2.Rows(0).Item("CANTIDAD_INGRESO"), Decimal)
                .CANTIDAD_EGRESO = CType(dt_stock_items_2.Rows(0).Item("CANTIDAD_EGRESO"), Decimal)

                ' Closing = opening + receipts - issues. For example, opening 0, receipts 12 and
                ' issues 5 give a closing stock of 7.
                .STOCK_FINAL = CType(dt_stock_items_1.Rows(0).Item("STOCK_INICIAL"), Decimal) + CType(dt_stock_items_2.Rows(0).Item("CANTIDAD_INGRESO"), Decimal) - CType(dt_stock_items_2.Rows(0).Item("CANTIDAD_EGRESO"), Decimal)
                ods.STOCK_TIPOS_ITEM_STOCK.AddSTOCK_TIPOS_ITEM_STOCKRow(dr_tipo)
            End With

        Next

        ' This is the same detail query as in the other grouped reports. It returns all movements
        ' of the code in the range and is not limited to the checked types.
        Dim sql2 = "SELECT * " & _
                   "FROM (" & VISTA_SQL() & ") AS VISTA " & _
                   "WHERE FECHA >= @FECHA_DESDE AND FECHA <= @FECHA_HASTA " & _
                   "ORDER BY FECHA, F_ALTA"

        Using da As New SqlClient.SqlDataAdapter(sql2, CADENA_CONEXION_SQLSERVER)
            da.SelectCommand.Parameters.AddWithValue("@FECHA_DESDE", fecha_desde)
            da.SelectCommand.Parameters.AddWithValue("@FECHA_HASTA", fecha_hasta)
            da.Fill(ods.ASIENTOS_STOCK_ITEMS)
        End Using

        Dim crd_listados_movimientos_stock_por_codigo_tipo_item_stock As New crListados_movimientos_stock_por_codigo_tipo_item_stock

        ' This is the main table of the detailed report. Its movement lines go into the subreport
        ' named ASIENTOS_STOCK_ITEMS, as in the warehouse report.
        crd_listados_movimientos_stock_por_codigo_tipo_item_stock.Database.Tables("STOCK_TIPOS_ITEM_STOCK").SetDataSource(ods.STOCK_TIPOS_ITEM_STOCK)

        crd_listados_movimientos_stock_por_codigo_tipo_item_stock.Subreports("ASIENTOS_STOCK_ITEMS").Database.Tables("ASIENTOS_STOCK_ITEMS").SetDataSource(ods.ASIENTOS_STOCK_ITEMS)

        crd_listados_movimientos_stock_por_codigo_tipo_item_stock.VerifyDatabase()
        crd_listados_movimientos_stock_por_codigo_tipo_item_stock.SetParameterValue("NOMBRE_EMPRESA", oTABLA_CUITS.SELECT_NOMBRE(REGISTRO_CUIT))
        crd_listados_movimientos_stock_por_codigo_tipo_item_stock.SetParameterValue("CUIT_EMPRESA", oTABLA_CUITS.SELECT_CUIT(REGISTRO_CUIT))
        crd_listados_movimientos_stock_por_codigo_tipo_item_stock.SetParameterValue("DIRECCION_EMPRESA", oTABLA_CUITS.SELECT_DIRECCION_EMPRESA(REGISTRO_CUIT))

        crd_listados_movimientos_stock_por_codigo_tipo_item_stock.SetParameterValue("CODIGO", txtCodigo.Text)
        crd_listados_movimientos_stock_por_codigo_tipo_item_stock.SetParameterValue("DESCRIPCION", txtDescripcion.Text)
        crd_listados_movimientos_stock_por_codigo_tipo_item_stock.SetParameterValue("UNIDAD_MEDIDA", oTABLA_ITEMS_VENTA.SELECT_UNIDAD_MEDIDA(txtCodigo.Text))
        crd_listados_movimientos_stock_por_codigo_tipo_item_stock.SetParameterValue("FECHA_DESDE", CDate(txtFecha_desde.Text))
        crd_listados_movimientos_stock_por_codigo_tipo_item_stock.SetParameterValue("FECHA_HASTA", CDate(txtFecha_hasta.Text))
        crd_listados_movimientos_stock_por_codigo_tipo_item_stock.SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)

        Dim crd_listados_movimientos_stock_por_codigo_tipo_item_stock_resumido As New crListados_movimientos_stock_por_codigo_tipo_item_stock_resumido

        ' Unlike the warehouse summary, this one binds the movement table as well as the type
        ' totals, and it binds them directly on the main report rather than through a subreport.
        crd_listados_movimientos_stock_por_codigo_tipo_item_stock_resumido.Database.Tables("STOCK_TIPOS_ITEM_STOCK").SetDataSource(ods.STOCK_TIPOS_ITEM_STOCK)
        crd_listados_movimientos_stock_por_codigo_tipo_item_stock_resumido.Database.Tables("ASIENTOS_STOCK_ITEMS").SetDataSource(ods.ASIENTOS_STOCK_ITEMS)

        crd_listados_movimientos_stock_por_codigo_tipo_item_stock_resumido.VerifyDatabase()
        crd_listados_movimientos_stock_por_codigo_tipo_item_stock_resumido.SetParameterValue("CUIT_EMPRESA", oTABLA_CUITS.SELECT_CUIT(REGISTRO_CUIT))
        crd_listados_movimientos_stock_por_codigo_tipo_item_stock_resumido.SetParameterValue("NOMBRE_EMPRESA", oTABLA_CUITS.SELECT_NOMBRE(REGISTRO_CUIT))
        crd_listados_movimientos_stock_por_codigo_tipo_item_stock_resumido.SetParameterValue("DIRECCION_EMPRESA", oTABLA_CUITS.SELECT_DIRECCION_EMPRESA(REGISTRO_CUIT))

        crd_listados_movimientos_stock_por_codigo_tipo_item_stock_resumido.SetParameterValue("CODIGO", txtCodigo.Text)
        crd_listados_movimientos_stock_por_codigo_tipo_item_stock_resumido.SetParameterValue("DESCRIPCION", txtDescripcion.Text)
        crd_listados_movimientos_stock_por_codigo_tipo_item_stock_resumido.SetParameterValue("UNIDAD_MEDIDA", oTABLA_ITEMS_VENTA.SELECT_UNIDAD_MEDIDA(txtCodigo.Text))
        crd_listados_movimientos_stock_por_codigo_tipo_item_stock_resumido.SetParameterValue("FECHA_DESDE", CDate(txtFecha_desde.Text))
        crd_listados_movimientos_stock_por_codigo_tipo_item_stock_resumido.SetParameterValue("FECHA_HASTA", CDate(txtFecha_hasta.Text))
        crd_listados_movimientos_stock_por_codigo_tipo_item_stock_resumido.SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)

        frmReportesViewerConResumen.crv1.ReportSource = crd_listados_movimientos_stock_por_codigo_tipo_item_stock
        frmReportesViewerConResumen.crv2.ReportSource = crd_listados_movimientos_stock_por_codigo_tipo_item_stock_resumido
        frmReportesViewerConResumen.Text = Me.Text

        frmReportesViewerConResumen.ShowDialog()
        frmReportesViewerConResumen.Dispose()
        crd_listados_movimientos_stock_por_codigo_tipo_item_stock.Close()
        crd_listados_movimientos_stock_por_codigo_tipo_item_stock.Dispose()
        crd_listados_movimientos_stock_por_codigo_tipo_item_stock_resumido.Close()
        crd_listados_movimientos_stock_por_codigo_tipo_item_stock_resumido.Dispose()

        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Same scheme as Imprimir_por_almacen, one STOCK_PROVEEDORES row per checked supplier.
    ''' </summary>
    Private Sub Imprimir_por_proveedor()
        Dim ods As New DataSetListados_movimientos_stock_por_codigo
        Dim fecha_desde As Date = Date.Parse(txtFecha_desde.Text)
        Dim fecha_hasta As Date = Date.Parse(txtFecha_hasta.Text)

        Me.Cursor = Cursors.WaitCursor

        For n As Integer = 0 To Me.lvProveedores.CheckedItems.Count - 1
            Dim dt_stock_items_1 As New DataTable
            Dim dt_stock_items_2 As New DataTable
            ' SubItems(1) is the supplier number and SubItems(2) the name, in the order POBLAR
            ' wrote them.
            Dim lvi_proveedor As ListViewItem = Me.lvProveedores.CheckedItems.Item(n)
            Dim sql As String

            ' Opening stock per supplier is every movement strictly before the start date, net of
            ' issues. The period query below uses >= on the same date, so each movement falls in
            ' exactly one of the two. ISNULL makes both queries return a single row even with no
            ' movements, so Rows(0) always exists.
            sql = "SELECT ISNULL(SUM(CANTIDAD_INGRESO), 0) - ISNULL(SUM(CANTIDAD_EGRESO), 0) AS STOCK_INICIAL " & _
                  "FROM (" & VISTA_SQL() & ") AS ASIENTOS_STOCK_ITEMS " & _
                  "WHERE FECHA < @FECHA_DESDE AND NUMERO_PROVEEDOR = @NUMERO_PROVEEDOR"

            Using da As New SqlClient.SqlDataAdapter(sql, CADENA_CONEXION_SQLSERVER)
                da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                da.SelectCommand.Parameters.AddWithValue("@FECHA_DESDE", fecha_desde)
                da.SelectCommand.Parameters.AddWithValue("@NUMERO_PROVEEDOR", Integer.Parse(lvi_proveedor.SubItems(1).Text))
                da.Fill(dt_stock_items_1)
            End Using

            ' Both sums come back in one row and are read below by column name, so the aliases
            ' CANTIDAD_INGRESO and CANTIDAD_EGRESO must stay as written.
            Dim sql1 = "SELECT ISNULL(SUM(CANTIDAD_INGRESO), 0) As CANTIDAD_INGRESO, ISNULL(SUM(CANTIDAD_EGRESO), 0) As CANTIDAD_EGRESO " & _
                       "FROM (" & VISTA_SQL() & ") AS ASIENTOS_STOCK_ITEMS " & _
                       "WHERE FECHA >= @FECHA_DESDE AND FECHA <= @FECHA_HASTA AND NUMERO_PROVEEDOR = @NUMERO_PROVEEDOR"

            Using da As New SqlClient.SqlDataAdapter(sql1, CADENA_CONEXION_SQLSERVER)
                da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                da.SelectCommand.Parameters.AddWithValue("@FECHA_DESDE", fecha_desde)
                da.SelectCommand.Parameters.AddWithValue("@FECHA_HASTA", fecha_hasta)
                da.SelectCommand.Parameters.AddWithValue("@NUMERO_PROVEEDOR", Integer.Parse(lvi_proveedor.SubItems(1).Text))
                da.Fill(dt_stock_items_2)
            End Using

            Dim dr_proveedor As DataSetListados_movimientos_stock_por_codigo.STOCK_PROVEEDORESRow = ods.STOCK_PROVEEDORES.NewSTOCK_PROVEEDORESRow
            With dr_proveedor
                ' NOMBRE is the name text as POBLAR grouped it, while the queries filter on the
                ' number alone. One number stored under two names therefore gives two rows with
                ' identical totals.
                .NUMERO = Integer.Parse(lvi_proveedor.SubItems(1).Text)
                .NOMBRE = lvi_proveedor.SubItems(2).Text
                .UNIDAD_MEDIDA = oTABLA_ITEMS_VENTA.SELECT_UNIDAD_MEDIDA(txtCodigo.Text)
                .STOCK_INICIAL = CType(dt_stock_items_1.Rows(0).Item("STOCK_INICIAL"), Decimal)

                .CANTIDAD_INGRESO = CType(dt_stock_items_2.Rows(0).Item("CANTIDAD_INGRESO"), Decimal)
                .CANTIDAD_EGRESO = CType(dt_stock_items_2.Rows(0).Item("CANTIDAD_EGRESO"), Decimal)

                ' Closing = opening + receipts - issues. For example, opening 100, receipts 30 and
                ' issues 45 give a closing stock of 85.
                .STOCK_FINAL = CType(dt_stock_items_1.Rows(0).Item("STOCK_INICIAL"), Decimal) + CType(dt_stock_items_2.Rows(0).Item("CANTIDAD_INGRESO"), Decimal) - CType(dt_stock_items_2.Rows(0).Item("CANTIDAD_EGRESO"), Decimal)
                ods.STOCK_PROVEEDORES.AddSTOCK_PROVEEDORESRow(dr_proveedor)
            End With

        Next

        ' This is the same detail query as in the other grouped reports. It is not filtered by the
        ' checked suppliers, so the detail covers every supplier's movements in the range.
        Dim sql2 = "SELECT * " & _
                   "FROM (" & VISTA_SQL() & ") AS VISTA " & _
                   "WHERE FECHA >= @FECHA_DESDE AND FECHA <= @FECHA_HASTA " & _
                   "ORDER BY FECHA, F_ALTA"

        Using da As New SqlClient.SqlDataAdapter(sql2, CADENA_CONEXION_SQLSERVER)
            da.SelectCommand.Parameters.AddWithValue("@FECHA_DESDE", fecha_desde)
            da.SelectCommand.Parameters.AddWithValue("@FECHA_HASTA", fecha_hasta)
            da.Fill(ods.ASIENTOS_STOCK_ITEMS)
        End Using

        ' This report binds the movement table on its own Database.Tables, not through a
        ' Subreports lookup as the warehouse and type reports do. The table name must therefore
        ' exist in this report's main definition.
        Dim crd_listados_movimientos_stock_por_codigo_proveedoes As New crListados_movimientos_stock_por_codigo_proveedoes

        crd_listados_movimientos_stock_por_codigo_proveedoes.Database.Tables("STOCK_PROVEEDORES").SetDataSource(ods.STOCK_PROVEEDORES)

        crd_listados_movimientos_stock_por_codigo_proveedoes.Database.Tables("ASIENTOS_STOCK_ITEMS").SetDataSource(ods.ASIENTOS_STOCK_ITEMS)

        crd_listados_movimientos_stock_por_codigo_proveedoes.VerifyDatabase()
        crd_listados_movimientos_stock_por_codigo_proveedoes.SetParameterValue("NOMBRE_EMPRESA", oTABLA_CUITS.SELECT_NOMBRE(REGISTRO_CUIT))
        crd_listados_movimientos_stock_por_codigo_proveedoes.SetParameterValue("CUIT_EMPRESA", oTABLA_CUITS.SELECT_CUIT(REGISTRO_CUIT))
        crd_listados_movimientos_stock_por_codigo_proveedoes.SetParameterValue("DIRECCION_EMPRESA", oTABLA_CUITS.SELECT_DIRECCION_EMPRESA(REGISTRO_CUIT))

        crd_listados_movimientos_stock_por_codigo_proveedoes.SetParameterValue("CODIGO", txtCodigo.Text)
        crd_listados_movimientos_stock_por_codigo_proveedoes.SetParameterValue("DESCRIPCION", txtDescripcion.Text)
        crd_listados_movimientos_stock_por_codigo_proveedoes.SetParameterValue("UNIDAD_MEDIDA", oTABLA_ITEMS_VENTA.SELECT_UNIDAD_MEDIDA(txtCodigo.Text))
        crd_listados_movimientos_stock_por_codigo_proveedoes.SetParameterValue("FECHA_DESDE", CDate(txtFecha_desde.Text))
        crd_listados_movimientos_stock_por_codigo_proveedoes.SetParameterValue("FECHA_HASTA", CDate(txtFecha_hasta.Text))
        crd_listados_movimientos_stock_por_codigo_proveedoes.SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)

        ' Like the detailed one, the supplier summary takes both the supplier totals and the full
        ' movement table.
        Dim crd_listados_movimientos_stock_por_codigo_proveedoes_resumido As New crListados_movimientos_stock_por_codigo_proveedoes_resumido

        crd_listados_movimientos_stock_por_codigo_proveedoes_resumido.Database.Tables("STOCK_PROVEEDORES").SetDataSource(ods.STOCK_PROVEEDORES)
        crd_listados_movimientos_stock_por_codigo_proveedoes_resumido.Database.Tables("ASIENTOS_STOCK_ITEMS").SetDataSource(ods.ASIENTOS_STOCK_ITEMS)

        crd_listados_movimientos_stock_por_codigo_proveedoes_resumido.VerifyDatabase()
        crd_listados_movimientos_stock_por_codigo_proveedoes_resumido.SetParameterValue("CUIT_EMPRESA", oTABLA_CUITS.SELECT_CUIT(REGISTRO_CUIT))
        crd_listados_movimientos_stock_por_codigo_proveedoes_resumido.SetParameterValue("NOMBRE_EMPRESA", oTABLA_CUITS.SELECT_NOMBRE(REGISTRO_CUIT))
        crd_listados_movimientos_stock_por_codigo_proveedoes_resumido.SetParameterValue("DIRECCION_EMPRESA", oTABLA_CUITS.SELECT_DIRECCION_EMPRESA(REGISTRO_CUIT))

        crd_listados_movimientos_stock_por_codigo_proveedoes_resumido.SetParameterValue("CODIGO", txtCodigo.Text)
        crd_listados_movimientos_stock_por_codigo_proveedoes_resumido.SetParameterValue("DESCRIPCION", txtDescripcion.Text)
        crd_listados_movimientos_stock_por_codigo_proveedoes_resumido.SetParameterValue("UNIDAD_MEDIDA", oTABLA_ITEMS_VENTA.SELECT_UNIDAD_MEDIDA(txtCodigo.Text))
        crd_listados_movimientos_stock_por_codigo_proveedoes_resumido.SetParameterValue("FECHA_DESDE", CDate(txtFecha_desde.Text))
        crd_listados_movimientos_stock_por_codigo_proveedoes_resumido.SetParameterValue("FECHA_HASTA", CDate(txtFecha_hasta.Text))
        crd_listados_movimientos_stock_por_codigo_proveedoes_resumido.SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)

        frmReportesViewerConResumen.crv1.ReportSource = crd_listados_movimientos_stock_por_codigo_proveedoes
        frmReportesViewerConResumen.crv2.ReportSource = crd_listados_movimientos_stock_por_codigo_proveedoes_resumido
        frmReportesViewerConResumen.Text = Me.Text

        frmReportesViewerConResumen.ShowDialog()
        frmReportesViewerConResumen.Dispose()
        crd_listados_movimientos_stock_por_codigo_proveedoes.Close()
        crd_listados_movimientos_stock_por_codigo_proveedoes.Dispose()
        crd_listados_movimientos_stock_por_codigo_proveedoes_resumido.Close()
        crd_listados_movimientos_stock_por_codigo_proveedoes_resumido.Dispose()

        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Ungrouped report. The movement rows go to the report as data. The opening stock goes in as a
    ''' single parameter, computed by CALCULAR_STOCK_INICIAL up to the start date.
    ''' </summary>
    Private Sub Imprimir()
        ' Ungrouped printing needs no list and no loop. It runs one detail query and uses a
        ' separately computed opening stock.
        Dim ods As New DataSetListados_movimientos_stock_por_codigo
        Dim fecha_desde As Date = Date.Parse(txtFecha_desde.Text)
        Dim fecha_hasta As Date = Date.Parse(txtFecha_hasta.Text)

        Me.Cursor = Cursors.WaitCursor

        ' The movement rows are the only data table here. The report gets no per-group table, so
        ' every movement of the code in the range appears in a single sequence.
        Dim sql2 = "SELECT * " & _
                   "FROM (" & VISTA_SQL() & ") AS VISTA " & _
                   "WHERE FECHA >= @FECHA_DESDE AND FECHA <= @FECHA_HASTA " & _
                   "ORDER BY FECHA, F_ALTA"

        Using da As New SqlClient.SqlDataAdapter(sql2, CADENA_CONEXION_SQLSERVER)
            da.SelectCommand.Parameters.AddWithValue("@FECHA_DESDE", fecha_desde)
            da.SelectCommand.Parameters.AddWithValue("@FECHA_HASTA", fecha_hasta)
            da.Fill(ods.ASIENTOS_STOCK_ITEMS)
        End Using

        ' The opening stock is not summed from ASIENTOS_STOCK_ITEMS here. It comes from the item
        ' table helper for this code and start date.
        Dim stock_inicial As Decimal = oTABLA_ITEMS_VENTA.CALCULAR_STOCK_INICIAL(txtCodigo.Text, fecha_desde)

        Dim crd_listados_movimientos_stock_por_codigo As New crListados_movimientos_stock_por_codigo

        crd_listados_movimientos_stock_por_codigo.Database.Tables("ASIENTOS_STOCK_ITEMS").SetDataSource(ods.ASIENTOS_STOCK_ITEMS)

        crd_listados_movimientos_stock_por_codigo.VerifyDatabase()
        crd_listados_movimientos_stock_por_codigo.SetParameterValue("NOMBRE_EMPRESA", oTABLA_CUITS.SELECT_NOMBRE(REGISTRO_CUIT))
        crd_listados_movimientos_stock_por_codigo.SetParameterValue("CUIT_EMPRESA", oTABLA_CUITS.SELECT_CUIT(REGISTRO_CUIT))
        crd_listados_movimientos_stock_por_codigo.SetParameterValue("DIRECCION_EMPRESA", oTABLA_CUITS.SELECT_DIRECCION_EMPRESA(REGISTRO_CUIT))

        crd_listados_movimientos_stock_por_codigo.SetParameterValue("CODIGO", txtCodigo.Text)
        crd_listados_movimientos_stock_por_codigo.SetParameterValue("DESCRIPCION", txtDescripcion.Text)
        crd_listados_movimientos_stock_por_codigo.SetParameterValue("UNIDAD_MEDIDA", oTABLA_ITEMS_VENTA.SELECT_UNIDAD_MEDIDA(txtCodigo.Text))
        ' The opening stock reaches the report only as this parameter. The data rows hold just the
        ' movements inside the range.
        crd_listados_movimientos_stock_por_codigo.SetParameterValue("STOCK_INICIAL", stock_inicial)
        crd_listados_movimientos_stock_por_codigo.SetParameterValue("FECHA_DESDE", CDate(txtFecha_desde.Text))
        crd_listados_movimientos_stock_por_codigo.SetParameterValue("FECHA_HASTA", CDate(txtFecha_hasta.Text))
        crd_listados_movimientos_stock_por_codigo.SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)

        ' Ungrouped output uses the single-viewer form, not the one with a summary pane.
        frmReportesViewer.crv.ReportSource = crd_listados_movimientos_stock_por_codigo
        frmReportesViewer.Text = Me.Text
        frmReportesViewer.ShowDialog()
        frmReportesViewer.Dispose()
        crd_listados_movimientos_stock_por_codigo.Close()
        crd_listados_movimientos_stock_por_codigo.Dispose()

        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Same scheme as Imprimir_por_almacen, one STOCK_LOTES row per checked lot. The lot number
    ''' is parsed as an integer for the queries but stored as text in the row.
    ''' </summary>
    Private Sub Imprimir_por_lotes()
        Dim ods As New DataSetListados_movimientos_stock_por_codigo
        Dim fecha_desde As Date = Date.Parse(txtFecha_desde.Text)
        Dim fecha_hasta As Date = Date.Parse(txtFecha_hasta.Text)

        Me.Cursor = Cursors.WaitCursor

        For n As Integer = 0 To Me.lvLotes.CheckedItems.Count - 1
            Dim dt_stock_items_1 As New DataTable
            Dim dt_stock_items_2 As New DataTable
            ' SubItems(1) holds the lot number text. Lot rows have no second sub-item, unlike
            ' supplier and warehouse rows.
            Dim lvi_lote As ListViewItem = Me.lvLotes.CheckedItems.Item(n)
            Dim sql As String

            sql = "SELECT ISNULL(SUM(CANTIDAD_INGRESO), 0) - ISNULL(SUM(CANTIDAD_EGRESO), 0) AS STOCK_INICIAL " & _
                  "FROM (" & VISTA_SQL() & ") AS ASIENTOS_STOCK_ITEMS " & _
                  "WHERE FECHA < @FECHA_DESDE AND NUMERO_LOTE = @NUMERO_LOTE"

            Using da As New SqlClient.SqlDataAdapter(sql, CADENA_CONEXION_SQLSERVER)
                da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                da.SelectCommand.Parameters.AddWithValue("@FECHA_DESDE", fecha_desde)
                ' POBLAR only drops null or empty lot numbers, so a lot text that is not a whole
                ' number makes Integer.Parse throw a FormatException here, before any report is
                ' built.
                da.SelectCommand.Parameters.AddWithValue("@NUMERO_LOTE", Integer.Parse(lvi_lote.SubItems(1).Text))
                da.Fill(dt_stock_items_1)
            End Using

            Dim sql1 = "SELECT ISNULL(SUM(CANTIDAD_INGRESO), 0) As CANTIDAD_INGRESO, ISNULL(SUM(CANTIDAD_EGRESO), 0) As CANTIDAD_EGRESO " & _
                       "FROM (" & VISTA_SQL() & ") AS ASIENTOS_STOCK_ITEMS " & _
                       "WHERE FECHA >= @FECHA_DESDE AND FECHA <= @FECHA_HASTA AND NUMERO_LOTE = @NUMERO_LOTE"

            Using da As New SqlClient.SqlDataAdapter(sql1, CADENA_CONEXION_SQLSERVER)
                da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                da.SelectCommand.Parameters.AddWithValue("@FECHA_DESDE", fecha_desde)
                da.SelectCommand.Parameters.AddWithValue("@FECHA_HASTA", fecha_hasta)
                da.SelectCommand.Parameters.AddWithValue("@NUMERO_LOTE", Integer.Parse(lvi_lote.SubItems(1).Text))
                da.Fill(dt_stock_items_2)
            End Using

            Dim dr_lote As DataSetListados_movimientos_stock_por_codigo.STOCK_LOTESRow = ods.STOCK_LOTES.NewSTOCK_LOTESRow
            With dr_lote
                .NUMERO_LOTE = lvi_lote.SubItems(1).Text
                .UNIDAD_MEDIDA = oTABLA_ITEMS_VENTA.SELECT_UNIDAD_MEDIDA(txtCodigo.Text)
                .STOCK_INICIAL = CType(dt_stock_items_1.Rows(0).Item("STOCK_INICIAL"), Decimal)

                .CANTIDAD_INGRESO = CType(dt_stock_items_2.Rows(0).Item("CANTIDAD_INGRESO"), Decimal)
                .CANTIDAD_EGRESO = CType(dt_stock_items_2.Rows(0).Item("CANTIDAD_EGRESO"), Decimal)

                ' Closing = opening + receipts - issues. For example, opening 20, receipts 0 and
                ' issues 20 give a closing stock of 0.
                .STOCK_FINAL = CType(dt_stock_items_1.Rows(0).Item("STOCK_INICIAL"), Decimal) + CType(dt_stock_items_2.Rows(0).Item("CANTIDAD_INGRESO"), Decimal) - CType(dt_stock_items_2.Rows(0).Item("CANTIDAD_EGRESO"), Decimal)
                ods.STOCK_LOTES.AddSTOCK_LOTESRow(dr_lote)
            End With

        Next

        Dim sql2 = "SELECT * " & _
                   "FROM (" & VISTA_SQL() & ") AS VISTA " & _
                   "WHERE FECHA >= @FECHA_DESDE AND FECHA <= @FECHA_HASTA " & _
                   "ORDER BY FECHA, F_ALTA"

        Using da As New SqlClient.SqlDataAdapter(sql2, CADENA_CONEXION_SQLSERVER)
            da.SelectCommand.Parameters.AddWithValue("@FECHA_DESDE", fecha_desde)
            da.SelectCommand.Parameters.AddWithValue("@FECHA_HASTA", fecha_hasta)
            da.Fill(ods.ASIENTOS_STOCK_ITEMS)
        End Using

        ' Like the supplier report, the lots report binds the movement table directly on its main
        ' report and not through a subreport.
        Dim crd_listados_movimientos_stock_por_codigo_lotes As New crListados_movimientos_stock_por_codigo_lotes

        crd_listados_movimientos_stock_por_codigo_lotes.Database.Tables("STOCK_LOTES").SetDataSource(ods.STOCK_LOTES)

        crd_listados_movimientos_stock_por_codigo_lotes.Database.Tables("ASIENTOS_STOCK_ITEMS").SetDataSource(ods.ASIENTOS_STOCK_ITEMS)

        crd_listados_movimientos_stock_por_codigo_lotes.VerifyDatabase()
        crd_listados_movimientos_stock_por_codigo_lotes.SetParameterValue("NOMBRE_EMPRESA", oTABLA_CUITS.SELECT_NOMBRE(REGISTRO_CUIT))
        crd_listados_movimientos_stock_por_codigo_lotes.SetParameterValue("CUIT_EMPRESA", oTABLA_CUITS.SELECT_CUIT(REGISTRO_CUIT))
        crd_listados_movimientos_stock_por_codigo_lotes.SetParameterValue("DIRECCION_EMPRESA", oTABLA_CUITS.SELECT_DIRECCION_EMPRESA(REGISTRO_CUIT))

        crd_listados_movimientos_stock_por_codigo_lotes.SetParameterValue("CODIGO", txtCodigo.Text)
        crd_listados_movimientos_stock_por_codigo_lotes.SetParameterValue("DESCRIPCION", txtDescripcion.Text)
        crd_listados_movimientos_stock_por_codigo_lotes.SetParameterValue("UNIDAD_MEDIDA", oTABLA_ITEMS_VENTA.SELECT_UNIDAD_MEDIDA(txtCodigo.Text))
        crd_listados_movimientos_stock_por_codigo_lotes.SetParameterValue("FECHA_DESDE", CDate(txtFecha_desde.Text))
        crd_listados_movimientos_stock_por_codigo_lotes.SetParameterValue("FECHA_HASTA", CDate(txtFecha_hasta.Text))
        crd_listados_movimientos_stock_por_codigo_lotes.SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)

        Dim crd_listados_movimientos_stock_por_codigo_lotes_resumido As New crListados_movimientos_stock_por_codigo_lotes_resumido

        crd_listados_movimientos_stock_por_codigo_lotes_resumido.Database.Tables("STOCK_LOTES").SetDataSource(ods.STOCK_LOTES)
        crd_listados_movimientos_stock_por_codigo_lotes_resumido.Database.Tables("ASIENTOS_STOCK_ITEMS").SetDataSource(ods.ASIENTOS_STOCK_ITEMS)

        crd_listados_movimientos_stock_por_codigo_lotes_resumido.VerifyDatabase()
        crd_listados_movimientos_stock_por_codigo_lotes_resumido.SetParameterValue("CUIT_EMPRESA", oTABLA_CUITS.SELECT_CUIT(REGISTRO_CUIT))
        crd_listados_movimientos_stock_por_codigo_lotes_resumido.SetParameterValue("NOMBRE_EMPRESA", oTABLA_CUITS.SELECT_NOMBRE(REGISTRO_CUIT))
        crd_listados_movimientos_stock_por_codigo_lotes_resumido.SetParameterValue("DIRECCION_EMPRESA", oTABLA_CUITS.SELECT_DIRECCION_EMPRESA(REGISTRO_CUIT))

        crd_listados_movimientos_stock_por_codigo_lotes_resumido.SetParameterValue("CODIGO", txtCodigo.Text)
        crd_listados_movimientos_stock_por_codigo_lotes_resumido.SetParameterValue("DESCRIPCION", txtDescripcion.Text)
        crd_listados_movimientos_stock_por_codigo_lotes_resumido.SetParameterValue("UNIDAD_MEDIDA", oTABLA_ITEMS_VENTA.SELECT_UNIDAD_MEDIDA(txtCodigo.Text))
        crd_listados_movimientos_stock_por_codigo_lotes_resumido.SetParameterValue("FECHA_DESDE", CDate(txtFecha_desde.Text))
        crd_listados_movimientos_stock_por_codigo_lotes_resumido.SetParameterValue("FECHA_HASTA", CDate(txtFecha_hasta.Text))
        crd_listados_movimientos_stock_por_codigo_lotes_resumido.SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)

        frmReportesViewerConResumen.crv1.ReportSource = crd_listados_movimientos_stock_por_codigo_lotes
        frmReportesViewerConResumen.crv2.ReportSource = crd_listados_movimientos_stock_por_codigo_lotes_resumido
        frmReportesViewerConResumen.Text = Me.Text

        frmReportesViewerConResumen.ShowDialog()
        frmReportesViewerConResumen.Dispose()
        crd_listados_movimientos_stock_por_codigo_lotes.Close()
        crd_listados_movimientos_stock_por_codigo_lotes.Dispose()
        crd_listados_movimientos_stock_por_codigo_lotes_resumido.Close()
        crd_listados_movimientos_stock_por_codigo_lotes_resumido.Dispose()

        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' The picker is only 19 px wide and sits over the right edge of the masked box, acting as its
    ''' drop-down button. It writes dd/MM/yyyy to fit the 00/00/0000 mask.
    ''' </summary>
    Private Sub dtpDesde_CloseUp(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpDesde.CloseUp
        txtFecha_desde.Text = Format(dtpDesde.Value, "dd/MM/yyyy")
        ' Focus goes back to the text box, so leaving it later fires LostFocus and reloads the
        ' lists for the new date.
        txtFecha_desde.Focus()
    End Sub

    Private Sub dtpHasta_CloseUp(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpHasta.CloseUp
        ' This works the same way as the start picker. The end date is written in the mask's
        ' format, and focus returns to its box so the list reloads when the box is left.
        txtFecha_hasta.Text = Format(dtpHasta.Value, "dd/MM/yyyy")
        txtFecha_hasta.Focus()
    End Sub

    Private Sub cmdBuscarCodigoItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBuscarCodigoItem.Click
        ' An empty result means the search was closed without choosing an item.
        Dim codigo As String = oBuscar_items_venta_sin_precio.Facil(True, True, True, True, True, True, True, True, False, Nothing)
        ' When the search returns an empty code, nothing changes, so the previous code,
        ' description and lists stay as they were.
        If codigo <> "" Then
            ' The Tab keystroke moves focus off the code box. This fires its LostFocus, which
            ' loads the description and the list for the selected tab.
            txtCodigo.Text = codigo : txtCodigo.Focus() : SendKeys.Send("{TAB}")
        End If
    End Sub

    Private Sub txtCodigo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCodigo.GotFocus
        ' Selecting the whole text on focus lets a newly typed code replace the old one instead of
        ' being inserted into it.
        txtCodigo.SelectAll()
    End Sub

    Private Sub txtCodigo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodigo.KeyPress
        ' Restricts typing to upper case, digits and hyphen, the form item codes are stored in.
        KeyPressed(e, KeyPressedENUM.MAYUSCULAS_Y_NUMEROS_GUION)
    End Sub

    ''' <summary>
    ''' Nothing is cleared when the code is empty or unknown. The description and lists keep the
    ''' values loaded for the last valid code.
    ''' </summary>
    Private Sub txtCodigo_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCodigo.LostFocus

        ' EXISTE is only called for a non-empty code. The description and lists are loaded only
        ' for codes that exist.
        If txtCodigo.Text <> "" AndAlso oTABLA_ITEMS_VENTA.EXISTE(txtCodigo.Text) Then
            txtDescripcion.Text = oTABLA_ITEMS_VENTA.SELECT_DESCRIPCION(txtCodigo.Text)

            Dim fecha_desde As Date
            Dim fecha_hasta As Date

            ' POBLAR needs both dates valid, because VISTA_SQL parses them without checking.
            If Date.TryParse(txtFecha_desde.Text, fecha_desde) = True AndAlso Date.TryParse(txtFecha_hasta.Text, fecha_hasta) = True Then
                ' POBLAR repeats the existence and date checks itself, because it is also called
                ' from the date boxes and the tab control, where this guard does not run.
                POBLAR()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Refills only the list on the selected tab. The supplier, lot and warehouse lists are cleared
    ''' first, so a list holds data only if its tab was the last one populated. Nothing is loaded
    ''' unless the code exists and both dates parse.
    ''' </summary>
    Private Sub POBLAR()
        ' The clearing happens before any check, so these three lists end up empty for an unknown
        ' code as well as for a bad date. The type list is only cleared in its own branch.
        lvProveedores.Items.Clear()
        lvLotes.Items.Clear()
        lvAlmacenes.Items.Clear()

        Dim fecha_desde As Date
        Dim fecha_hasta As Date

        ' AndAlso stops at the first failing test, so EXISTE is never called with an empty code.
        ' TryParse fills fecha_desde and fecha_hasta, which the date literals below use, only
        ' after the code has been found.
        If txtCodigo.Text <> "" AndAlso
           oTABLA_ITEMS_VENTA.EXISTE(txtCodigo.Text) AndAlso
           Date.TryParse(txtFecha_desde.Text, fecha_desde) = True AndAlso
           Date.TryParse(txtFecha_hasta.Text, fecha_hasta) = True Then

            With Me.tc.SelectedTab
                ' No branch handles TabPageNoAgrupado. Selecting the ungrouped tab therefore loads
                ' nothing, and only the clearing above takes effect.
                Select Case .TabIndex
                    Case Me.TabPageProveedores.TabIndex
                        With Me.lvProveedores
                            .Items.Clear()
                        End With

                        ' An item that does not track stock by supplier keeps an empty list. The
                        ' tab caption is changed to say so. The Return leaves the whole method.
                        If oTABLA_ITEMS_VENTA.SELECT_STOCK_POR_PROVEEDOR(txtCodigo.Text) = False Then
                            ' The caption is set back to Proveedores the next time POBLAR runs on
                            ' this tab for an item that tracks stock by supplier. It therefore
                            ' reflects the last code checked here.
                            Me.TabPageProveedores.Text = "*** Sin stock por proveedor ***"
                            Return
                        Else
                            Me.TabPageProveedores.Text = "Proveedores"
                        End If

                        Dim dt_proveedores As New DataTable
                        Dim sql As String

                        ' The null filter keeps every supplier row numeric, so the Integer.Parse
                        ' on SubItems(1) in Imprimir_por_proveedor gets a number.
                        sql = "SELECT NUMERO_PROVEEDOR, NOMBRE_PROVEEDOR " & _
                              "FROM (" & VISTA_SQL() & ") SQL " & _
                              "WHERE NOT NUMERO_PROVEEDOR IS NULL AND FECHA >='" & Format(fecha_desde, "yyyyMMdd") & "' AND FECHA <='" & Format(fecha_hasta, "yyyyMMdd") & "' " & _
                              "GROUP BY NUMERO_PROVEEDOR, NOMBRE_PROVEEDOR"

                        Using da As New SqlClient.SqlDataAdapter(sql, CADENA_CONEXION_SQLSERVER)
                            da.Fill(dt_proveedores)
                        End Using

                        ' Column 0 of each row is left empty for the check box. SubItems(1) holds
                        ' the number and SubItems(2) the name. The Imprimir_ methods read these
                        ' indexes, so the column order must not change.
                        For n As Integer = 0 To dt_proveedores.Rows.Count - 1
                            Dim dr_proveedor As DataRow = dt_proveedores.Rows(n)

                            With Me.lvProveedores
                                Dim lvi_proveedor As ListViewItem
                                lvi_proveedor = .Items.Add("")
                                lvi_proveedor.SubItems.Add(dr_proveedor.Item("NUMERO_PROVEEDOR").ToString)
                                lvi_proveedor.SubItems.Add(dr_proveedor.Item("NOMBRE_PROVEEDOR").ToString)
                                ' Rows start checked, so the report covers everything found unless
                                ' the user unchecks some.
                                lvi_proveedor.Checked = True
                            End With

                        Next

                    Case Me.TabPageLotes.TabIndex
                        With Me.lvLotes
                            .Items.Clear()
                        End With

                        ' Lots get the same tracking test and caption change as suppliers. The
                        ' Return again skips the query, so lvLotes stays empty.
                        If oTABLA_ITEMS_VENTA.SELECT_STOCK_POR_LOTE(txtCodigo.Text) = False Then
                            Me.TabPageLotes.Text = "*** Sin stock por lote ***"
                            Return
                        Else
                            Me.TabPageLotes.Text = "Lotes"
                        End If

                        Dim dt_lotes As New DataTable
                        Dim sql As String

                        ' ISNULL(NUMERO_LOTE, '') <> '' drops both null and empty lot numbers, so
                        ' every row in the list has some text in SubItems(1).
                        sql = "SELECT NUMERO_LOTE " & _
                              "FROM (" & VISTA_SQL() & ") ASIENTOS_STOCK_ITEMS " & _
                              "WHERE ISNULL(NUMERO_LOTE, '') <> '' AND FECHA >='" & Format(fecha_desde, "yyyyMMdd") & "' AND FECHA <='" & Format(fecha_hasta, "yyyyMMdd") & "' " & _
                              "GROUP BY NUMERO_LOTE"

                        Using da As New SqlClient.SqlDataAdapter(sql, CADENA_CONEXION_SQLSERVER)
                            da.Fill(dt_lotes)
                        End Using

                        For n As Integer = 0 To dt_lotes.Rows.Count - 1
                            Dim dr_lote As DataRow = dt_lotes.Rows(n)

                            With Me.lvLotes
                                Dim lvi_lote As ListViewItem
                                lvi_lote = .Items.Add("")
                                ' Only the lot number is added, so each lot row has a single
                                ' sub-item after the blank check-box column.
                                lvi_lote.SubItems.Add(dr_lote.Item("NUMERO_LOTE").ToString)
                                lvi_lote.Checked = True
                            End With

                        Next

                    Case Me.TabPageAlmacenes.TabIndex
                        With Me.lvAlmacenes
                            .Items.Clear()
                        End With

                        Dim dt As New DataTable
                        Dim sql As String

                        ' Unlike the supplier query, this one has no null filter. Movements
                        ' without a warehouse therefore appear as one row with an empty number and
                        ' description.
                        sql = "SELECT NUMERO_ALMACEN, DESCRIPCION_ALMACEN " & _
                              "FROM (" & VISTA_SQL() & ") SQL " & _
                              "WHERE FECHA >='" & Format(fecha_desde, "yyyyMMdd") & "' AND FECHA <='" & Format(fecha_hasta, "yyyyMMdd") & "' " & _
                              "GROUP BY NUMERO_ALMACEN, DESCRIPCION_ALMACEN"

                        Using da As New SqlClient.SqlDataAdapter(sql, CADENA_CONEXION_SQLSERVER)
                            da.Fill(dt)
                        End Using

                        For n As Integer = 0 To dt.Rows.Count - 1
                            Dim dr As DataRow = dt.Rows(n)

                            With Me.lvAlmacenes
                                Dim lvi_almacen As ListViewItem
                                lvi_almacen = .Items.Add("")
                                lvi_almacen.SubItems.Add(dr.Item("NUMERO_ALMACEN").ToString)
                                lvi_almacen.SubItems.Add(dr.Item("DESCRIPCION_ALMACEN").ToString)
                                lvi_almacen.Checked = True
                            End With

                        Next

                    Case Me.TabPageTipoItemStock.TabIndex
                        With Me.lvTiposItemStock
                            .Items.Clear()
                        End With

                        Dim dt_item_stock As New DataTable
                        Dim sql As String

                        ' Item stock types come from the item's own type table for this company
                        ' and code. They do not depend on the date range.
                        sql = "
               SELECT 
               TIPO 
               FROM TABLA_ITEMS_VENTA_TIPOS_ITEM_STOCK 
               WHERE 
               REGISTRO_CUIT = @REGISTRO_CUIT AND 
               CODIGO = @CODIGO
               "

                        Using da As New SqlClient.SqlDataAdapter(sql, CADENA_CONEXION_SQLSERVER)
                            ' Unlike the three list queries above, this one passes the company and
                            ' code as parameters rather than writing them into the text.
                            da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                            da.SelectCommand.Parameters.AddWithValue("@CODIGO", txtCodigo.Text)
                            da.Fill(dt_item_stock)
                        End Using

                        ' Every type starts checked, so printing by type covers all of them unless
                        ' the user unchecks some. The print path refuses only when none are
                        ' checked.
                        For n As Integer = 0 To dt_item_stock.Rows.Count - 1
                            Dim dr As DataRow = dt_item_stock.Rows(n)

                            With Me.lvTiposItemStock
                                Dim lvi_almacen As ListViewItem
                                lvi_almacen = .Items.Add("")
                                lvi_almacen.SubItems.Add(dr.Item("TIPO").ToString)
                                lvi_almacen.Checked = True
                            End With

                        Next

                End Select
            End With
        End If

    End Sub

    ''' <summary>
    ''' Switching tabs reloads the newly selected list, because POBLAR fills only the selected tab.
    ''' </summary>
    Private Sub tc_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tc.SelectedIndexChanged
        POBLAR()
    End Sub

    ''' <summary>
    ''' KeyPreview is on, so the form sees Escape before the focused control does.
    ''' </summary>
    Private Sub frmListados_movimientos_stock_por_codigo_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        Select Case e.KeyCode
            Case Keys.Escape
                ' Escape runs the same handler as the exit button and passes the key event's
                ' sender and arguments through. That handler uses neither and only closes the
                ' form.
                SalirToolStripButton_Click(sender, e)
        End Select
    End Sub

    ''' <summary>
    ''' Returns the base query for the chosen code: movements of the current company, not annulled,
    ''' for this item code. Its text already ends in a WHERE clause, so every caller wraps it as a
    ''' derived table and filters outside it. Quotes in the code are doubled so the code stays one
    ''' literal.
    ''' </summary>
    Private Function VISTA_SQL() As String
        ' Date.Parse throws on text that is not a valid date, so this is only called after both
        ' date boxes have passed TryParse.
        Dim fecha_desde As Date = Date.Parse(txtFecha_desde.Text)
        Dim fecha_hasta As Date = Date.Parse(txtFecha_hasta.Text)

        ' The code is embedded as a quoted literal with each single quote doubled, so a code typed
        ' as AB'1 becomes 'AB''1' and the quote stays inside the literal. Callers append their own
        ' date and group conditions outside the derived table, never inside this text.
        Return oASIENTOS_STOCK_ITEMS.SQL & _
               " WHERE ASIENTOS_STOCK.REGISTRO_CUIT = " & REGISTRO_CUIT & " AND ASIENTOS_STOCK.ANULADO = 0" & _
               " AND ASIENTOS_STOCK_ITEMS.CODIGO = '" & txtCodigo.Text.Replace("'", "''") & "'"
    End Function

    Private Sub SalirToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalirToolStripButton.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Changing either date reloads the selected list, because the lists only hold groups with
    ''' movements in the range. With an invalid date POBLAR just clears the lists.
    ''' </summary>
    Private Sub txtFecha_desde_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFecha_desde.LostFocus
        POBLAR()
    End Sub

    Private Sub txtFecha_hasta_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFecha_hasta.LostFocus
        POBLAR()
    End Sub

End Class

' Lists stock movements for a date range, either on screen or as a pair of Crystal reports, one
' detailed and one summary, for all items together or split by warehouse. The selected tab decides
' which path runs. The screen button passes the dates, the stock-minimum flag, the item code and,
' per warehouse, the checked warehouses to a viewer form. The print button builds one SQL query
' that returns opening stock, inflows and outflows per item, fills a typed dataset, works out
' final stock on the client and binds both reports. Leaving either date box reloads the warehouse
' checklist and keeps earlier unchecks. Both buttons check the dates before the print methods
' parse them again.
Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.mTiposGeneral
Imports ZenlaNix

Public Class frmListados_movimientos_stock
    ''' <summary>
    ''' Joins movement lines to their headers on REGISTRO_CUIT and REGISTRO only, and aliases
    ''' NUMERO_COMPROBANTE to a name with a space. The print queries below also join on
    ''' NUMERO_LOCAL.
    ''' </summary>
    Dim SQL_SELECT_ASIENTOS_STOCK_ITEMS As String = "SELECT ASIENTOS_STOCK.FECHA, ASIENTOS_STOCK.NUMERO_COMPROBANTE AS [NUMERO COMPROBANTE], ASIENTOS_STOCK.NOMBRE, ASIENTOS_STOCK_ITEMS.CANTIDAD_INGRESO, ASIENTOS_STOCK_ITEMS.CANTIDAD_EGRESO, ASIENTOS_STOCK.DESCRIPCION, ASIENTOS_STOCK_ITEMS.DETALLE " & _
                    "FROM ASIENTOS_STOCK_ITEMS INNER JOIN ASIENTOS_STOCK ON ASIENTOS_STOCK.REGISTRO_CUIT = ASIENTOS_STOCK_ITEMS.REGISTRO_CUIT AND ASIENTOS_STOCK.REGISTRO = ASIENTOS_STOCK_ITEMS.REGISTRO"
    ''' <summary>
    ''' The print methods each declare a local SQL_WHERE with the same name, so their queries use
    ''' that local and not this field.
    ''' </summary>
    Dim SQL_WHERE As String = mCONSTANTES.CONST_FILTRO_NULO
    ''' <summary>
    ''' Column layout for a spreadsheet export, one row per output column: source field, caption,
    ''' alignment, whether the column is totalled, and number format. Only the constructor fills it.
    ''' </summary>
    Dim dtEncabezadoXLSX As DataTable
    Public Sub New()
        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
        dtEncabezadoXLSX = New DataTable
        dtEncabezadoXLSX.Columns.Add("CAMPO", GetType(String))
        dtEncabezadoXLSX.Columns.Add("LEYENDA", GetType(String))
        dtEncabezadoXLSX.Columns.Add("ALINEADO", GetType(String))
        dtEncabezadoXLSX.Columns.Add("TOTALIZA", GetType(Boolean))
        dtEncabezadoXLSX.Columns.Add("FORMATO", GetType(String))

        Dim rowEn As DataRow
        ' Rows are indexed with lowercase names such as "campo". DataRow lookup by name falls back
        ' to a case-insensitive match, so these reach the uppercase columns added above.
        rowEn = dtEncabezadoXLSX.NewRow
        rowEn("campo") = "FECHA"
        rowEn("leyenda") = "FECHA"
        rowEn("alineado") = "IZQUIERDA"
        rowEn("totaliza") = False
        ' FORMATO is never set on this row, so it stays DBNull, while the other rows with no
        ' format store an empty string.
        dtEncabezadoXLSX.Rows.Add(rowEn)

        rowEn = dtEncabezadoXLSX.NewRow
        rowEn("campo") = "DESCRIPCION_TIPO_MOVIMIENTO"
        rowEn("leyenda") = "TIPO DE MOVIMIENTO"
        rowEn("alineado") = "IZQUIERDA"
        rowEn("totaliza") = False
        rowEn("formato") = ""
        dtEncabezadoXLSX.Rows.Add(rowEn)

        rowEn = dtEncabezadoXLSX.NewRow
        rowEn("campo") = "NOMBRE_COMPROBANTE"
        rowEn("leyenda") = "TIPO DE COMPROBANTE"
        rowEn("alineado") = "IZQUIERDA"
        rowEn("totaliza") = False
        rowEn("formato") = ""
        dtEncabezadoXLSX.Rows.Add(rowEn)

        rowEn = dtEncabezadoXLSX.NewRow
        rowEn("campo") = "COMPROBANTE_LETRA"
        rowEn("leyenda") = "LETRA"
        rowEn("alineado") = "IZQUIERDA"
        rowEn("totaliza") = False
        rowEn("formato") = ""
        dtEncabezadoXLSX.Rows.Add(rowEn)

        rowEn = dtEncabezadoXLSX.NewRow
        rowEn("campo") = "COMPROBANTE_NUMERO1"
        rowEn("leyenda") = "PUNTO VENTA"
        rowEn("alineado") = "IZQUIERDA"
        rowEn("totaliza") = False
        ' A zero-padded five-digit pattern, so point of sale 12 is written as 00012.
        rowEn("formato") = "00000"
        dtEncabezadoXLSX.Rows.Add(rowEn)

        rowEn = dtEncabezadoXLSX.NewRow
        rowEn("campo") = "COMPROBANTE_NUMERO2"
        rowEn("leyenda") = "NUMERO"
        rowEn("alineado") = "IZQUIERDA"
        rowEn("totaliza") = False
        ' Pads to eight digits, so number 345 is written as 00000345.
        rowEn("formato") = "00000000"
        dtEncabezadoXLSX.Rows.Add(rowEn)

        rowEn = dtEncabezadoXLSX.NewRow
        rowEn("campo") = "NOMBRE"
        rowEn("leyenda") = "NOMBRE"
        rowEn("alineado") = "IZQUIERDA"
        rowEn("totaliza") = False
        rowEn("formato") = ""
        dtEncabezadoXLSX.Rows.Add(rowEn)

        rowEn = dtEncabezadoXLSX.NewRow
        rowEn("campo") = "CANTIDAD_INGRESO"
        rowEn("leyenda") = "DEBE"
        rowEn("totaliza") = True
        rowEn("alineado") = "DERECHA"
        rowEn("totaliza") = True
        ' The three sections cover positive, negative and zero values. The zero section is a
        ' single space, so zero quantities show blank; 1234.5 shows as 1,234.50 and -3 as -3.00.
        rowEn("formato") = "###,###,##0.00;-###,###,##0.00; "
        dtEncabezadoXLSX.Rows.Add(rowEn)

        rowEn = dtEncabezadoXLSX.NewRow
        rowEn("campo") = "CANTIDAD_EGRESO"
        ' Outflows are captioned HABER, just as inflows above are captioned DEBE.
        rowEn("leyenda") = "HABER"
        rowEn("totaliza") = True
        rowEn("alineado") = "DERECHA"
        rowEn("totaliza") = True
        rowEn("formato") = "###,###,##0.00;-###,###,##0.00; "
        dtEncabezadoXLSX.Rows.Add(rowEn)

        rowEn = dtEncabezadoXLSX.NewRow
        rowEn("campo") = "DESCRIPCION"
        rowEn("leyenda") = "DESCRIPCION DEL COMPROBANTE"
        rowEn("alineado") = "IZQUIERDA"
        rowEn("totaliza") = False
        rowEn("formato") = ""
        dtEncabezadoXLSX.Rows.Add(rowEn)
    End Sub

    Private Sub frmListados_movimientos_stock_mayorizado_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' In MDI mode the form is pinned to the top-left corner and optionally maximized.
        ' Otherwise it takes the fixed window size and sits 110 pixels below the menu form's top,
        ' aligned with its left edge.
        If oConfiguracionLocal.INTERFAZ_MDI Then
            Me.Top = 0
            Me.Left = 0
            If oConfiguracionLocal.FORMS_MAXIMIZED Then
                Me.WindowState = FormWindowState.Maximized
            End If
        Else
            Me.Height = mCONSTANTES._HEIGHT_VENTANA
            Me.Width = mCONSTANTES._WIDTH_VENTANA
            Me.Top = frmMenu.Top + 110
            Me.Left = frmMenu.Left
        End If
    End Sub

    Private Sub cmdSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSalir.Click
        Me.Close()
    End Sub

    Private Sub SalirToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalirToolStripButton.Click
        ' Routes the toolbar exit through the button handler so both exits close the form the same
        ' way.
        cmdSalir_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Rebuilds the warehouse checklist for the current CUIT, keeping each warehouse's checked
    ''' state across reloads. The list is cleared before the dates are checked, so an unparseable
    ''' date in either box leaves it empty.
    ''' </summary>
    Private Sub CargarListViews()

        ' Records which warehouses are unchecked, keyed by warehouse number in subitem 1, before
        ' the items are thrown away.
        Dim almacenesSinMarcar As New System.Collections.Generic.List(Of String)
        For Each oItem As ListViewItem In lvAlmacenes.Items
            If Not oItem.Checked Then almacenesSinMarcar.Add(oItem.SubItems(1).Text)
        Next

        lvAlmacenes.Items.Clear()

        Dim fecha_desde As DateTime
        Dim fecha_hasta As DateTime
        Dim sSQL As String
        Dim oDT As DataTable

        If DateTime.TryParse(txtFecha_desde.Text, fecha_desde) AndAlso _
            DateTime.TryParse(txtFecha_hasta.Text, fecha_hasta) Then

            Using oCON As SqlClient.SqlConnection = New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                'Recuperar almacenes 
                sSQL = oTABLA_ALMACENES.SQL & " WHERE REGISTRO_CUIT = @REGISTRO_CUIT"
                ' REGISTRO_CUIT goes in as a parameter. Fill opens and closes the connection on
                ' its own.
                Using oDA As SqlClient.SqlDataAdapter = New SqlClient.SqlDataAdapter(sSQL, oCON)
                    oDA.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                    oDT = New DataTable
                    oDA.Fill(oDT)

                    For Each oDR As DataRow In oDT.Rows
                        ' The empty main text holds only the checkbox. Subitem 1 is the warehouse
                        ' number and subitem 2 its description, and the other methods read them by
                        ' these positions.
                        Dim oLI As ListViewItem = lvAlmacenes.Items.Add("")
                        oLI.SubItems.Add(oDR.Item("NUMERO").ToString)
                        oLI.SubItems.Add(oDR.Item("DESCRIPCION").ToString)
                        ' Every warehouse starts checked; a reload on leaving a date box keeps
                        ' unchecked the warehouses that were unchecked before.
                        oLI.Checked = Not almacenesSinMarcar.Contains(oDR.Item("NUMERO").ToString)
                    Next
                End Using
            End Using
        End If

    End Sub


    ''' <summary>
    ''' Checks both dates, then opens the screen viewer that matches the selected tab, passing
    ''' values as properties on the form's default instance.
    ''' </summary>
    Private Sub PantallaToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PantallaToolStripButton.Click

        Dim _fecha_desde As DateTime
        Dim _fecha_hasta As DateTime
        If DateTime.TryParse(txtFecha_desde.Text, _fecha_desde) = False Then
            MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Stop)
            Exit Sub
        End If
        If DateTime.TryParse(txtFecha_hasta.Text, _fecha_hasta) = False Then
            MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Stop)
            Exit Sub
        End If

        ' Dispatch is by the tab page's Name string with no Case Else. A tab whose name matches
        ' neither case makes the button do nothing.
        Dim strNombreTab As String = tc.SelectedTab.Name

        Select Case strNombreTab
            Case "TabPagePorAlmacen"
                'ALMACEN

                With frmListados_movimientos_stock_pantalla_por_almacen

                    ' A fresh table on every run means warehouses checked on a previous run do not
                    ' carry over into this one.
                    .TABLA_ALMACENES = New DataSetListados_movimientos_stock_faltantes_por_almacen.TABLA_ALMACENESDataTable
                    For Each oLI As ListViewItem In lvAlmacenes.CheckedItems

                        Dim oDR As DataSetListados_movimientos_stock_faltantes_por_almacen.TABLA_ALMACENESRow = _
                           .TABLA_ALMACENES.NewTABLA_ALMACENESRow


                        ' Short.Parse throws if a warehouse number is outside -32768 to 32767 or
                        ' is not numeric.
                        oDR.NUMERO = Short.Parse(oLI.SubItems(1).Text)
                        oDR.DESCRIPCION = oLI.SubItems(2).Text
                        .TABLA_ALMACENES.AddTABLA_ALMACENESRow(oDR)

                    Next

                    .PARAMETRO_FECHA_DESDE = _fecha_desde
                    .PARAMETRO_FECHA_HASTA = _fecha_hasta
                    .PARAMETRO_FLAG_STOCK_MINIMO = chkFlagStockMinimo.Checked
                    .PARAMETRO_CODIGO = txtCodigo.Text

                    ' ShowDialog blocks until the viewer closes. Disposing it afterwards makes the
                    ' next use of the default instance build a new form.
                    .ShowDialog()
                    .Dispose()

                End With
            Case "TabPageNoAgrupado"
                'SIN AGRUPAR
                With frmListados_movimientos_stock_pantalla
                    .PARAMETRO_FECHA_DESDE = _fecha_desde
                    .PARAMETRO_FECHA_HASTA = _fecha_hasta
                    .PARAMETRO_FLAG_STOCK_MINIMO = chkFlagStockMinimo.Checked
                    .PARAMETRO_CODIGO = txtCodigo.Text
                    .ShowDialog()
                    .Dispose()
                End With
        End Select

    End Sub

    ''' <summary>
    ''' Only the per-warehouse tab has a list to check, so on any other tab the button has no
    ''' effect.
    ''' </summary>
    Private Sub SeleccionarTodoToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SeleccionarTodoToolStripButton.Click
        Dim strNombreTab As String = tc.SelectedTab.Name

        Select Case strNombreTab
            Case "TabPagePorAlmacen"
                For Each li As ListViewItem In lvAlmacenes.Items
                    li.Checked = True
                Next
            Case Else

        End Select

    End Sub

    ''' <summary>
    ''' Mirrors select-all. Unchecked warehouses are left out of both the screen and the printed
    ''' reports.
    ''' </summary>
    Private Sub DeseleccionarTodoToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeseleccionarTodoToolStripButton.Click
        Dim strNombreTab As String = tc.SelectedTab.Name

        Select Case strNombreTab
            Case "TabPagePorAlmacen"
                For Each li As ListViewItem In lvAlmacenes.Items
                    li.Checked = False
                Next
            Case Else

        End Select
    End Sub

    ''' <summary>
    ''' Keystrokes in both date boxes go through the shared KeyPressed helper in its day/month/year
    ''' mode.
    ''' </summary>
    Private Sub txtFecha_desde_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFecha_desde.KeyPress
        KeyPressed(e, KeyPressedENUM.VB_FECHA_DDMMYYYY)
    End Sub
    Private Sub txtFecha_hasta_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFecha_hasta.KeyPress
        KeyPressed(e, KeyPressedENUM.VB_FECHA_DDMMYYYY)
    End Sub

    ''' <summary>
    ''' Both dates are validated here with TryParse so the print methods can call DateTime.Parse and
    ''' CDate on the same text without failing.
    ''' </summary>
    Private Sub ImpresoraToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImpresoraToolStripButton.Click
        Dim _fecha_desde As DateTime
        Dim _fecha_hasta As DateTime
        If DateTime.TryParse(txtFecha_desde.Text, _fecha_desde) = False Then
            MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Stop)
            Exit Sub
        End If
        If DateTime.TryParse(txtFecha_hasta.Text, _fecha_hasta) = False Then
            MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Stop)
            Exit Sub
        End If

        Dim strNombreTab As String = tc.SelectedTab.Name
        Select Case strNombreTab
            Case "TabPagePorAlmacen"
                'ALMACEN
                Imprimir_por_almacen()
            Case "TabPageNoAgrupado"
                'SIN AGRUPAR
                Imprimir_sin_agrupar()
        End Select

    End Sub

    ''' <summary>
    ''' Prints the combined list: one row per item of the current CUIT, totalled over every
    ''' warehouse. Stock figures come from non-annulled movement lines joined to their headers on
    ''' CUIT, local number and record. Minimum and maximum stock are summed across the item's
    ''' warehouse rows.
    ''' </summary>
    Private Sub Imprimir_sin_agrupar()

        Dim fecha_desde As DateTime = DateTime.Parse(txtFecha_desde.Text)
        Dim fecha_hasta As DateTime = DateTime.Parse(txtFecha_hasta.Text)

        Me.Cursor = Cursors.WaitCursor

        Dim oDS As New DataSetListados_movimientos_stock_faltantes
        Dim sSQL_items_venta As String
        ' Only items with at least one row in TABLA_ITEMS_VENTA_ALMACENES are kept. Items never
        ' assigned to a warehouse never appear.
        sSQL_items_venta = "SELECT * " & _
                    "FROM TABLA_ITEMS_VENTA " & _
                    "WHERE REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & " AND EXISTS (SELECT * FROM TABLA_ITEMS_VENTA_ALMACENES WHERE REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & " AND CODIGO = TABLA_ITEMS_VENTA.CODIGO)"

        Dim sSQL As String
        Dim SQL_WHERE As String
        ' With no code, "1 = 1" keeps the trailing AND valid and lets every item through. With a
        ' code, the value travels as the @CODIGO parameter added below.
        If txtCodigo.Text <> "" Then
            SQL_WHERE = "SQL_TABLA_ITEMS.CODIGO = @CODIGO"
        Else
            SQL_WHERE = "1 = 1"
        End If
        ' STOCK_INICIAL sums ingress minus egress strictly before the start date. The two period
        ' columns cover the start through the end date inclusive. Dates are embedded as yyyyMMdd
        ' literals, which SQL Server reads the same way under any language setting. ISNULL turns
        ' an item with no matching lines into 0 instead of NULL.
        sSQL = "SELECT SQL_TABLA_ITEMS.*, " & _
            "ISNULL((SELECT SUM(CANTIDAD_INGRESO - CANTIDAD_EGRESO) FROM ASIENTOS_STOCK_ITEMS INNER JOIN ASIENTOS_STOCK ON ASIENTOS_STOCK.REGISTRO_CUIT = ASIENTOS_STOCK_ITEMS.REGISTRO_CUIT AND ASIENTOS_STOCK.NUMERO_LOCAL = ASIENTOS_STOCK_ITEMS.NUMERO_LOCAL AND ASIENTOS_STOCK.REGISTRO = ASIENTOS_STOCK_ITEMS.REGISTRO WHERE ASIENTOS_STOCK_ITEMS.REGISTRO_CUIT = SQL_TABLA_ITEMS.REGISTRO_CUIT AND ASIENTOS_STOCK.ANULADO = 0 AND ASIENTOS_STOCK_ITEMS.CODIGO = SQL_TABLA_ITEMS.CODIGO AND ASIENTOS_STOCK.FECHA < '" & Format(fecha_desde, "yyyyMMdd") & "' ), 0) AS STOCK_INICIAL, " & _
            "ISNULL((SELECT SUM(CANTIDAD_INGRESO) FROM ASIENTOS_STOCK_ITEMS INNER JOIN ASIENTOS_STOCK ON ASIENTOS_STOCK.REGISTRO_CUIT = ASIENTOS_STOCK_ITEMS.REGISTRO_CUIT AND ASIENTOS_STOCK.NUMERO_LOCAL = ASIENTOS_STOCK_ITEMS.NUMERO_LOCAL AND ASIENTOS_STOCK.REGISTRO = ASIENTOS_STOCK_ITEMS.REGISTRO WHERE ASIENTOS_STOCK_ITEMS.REGISTRO_CUIT = SQL_TABLA_ITEMS.REGISTRO_CUIT AND ASIENTOS_STOCK.ANULADO = 0 AND ASIENTOS_STOCK_ITEMS.CODIGO = SQL_TABLA_ITEMS.CODIGO AND ASIENTOS_STOCK.FECHA >= '" & Format(fecha_desde, "yyyyMMdd") & "' AND ASIENTOS_STOCK.FECHA <= '" & Format(fecha_hasta, "yyyyMMdd") & "' ), 0) AS CANTIDAD_INGRESO, " & _
            "ISNULL((SELECT SUM(CANTIDAD_EGRESO) FROM ASIENTOS_STOCK_ITEMS INNER JOIN ASIENTOS_STOCK ON ASIENTOS_STOCK.REGISTRO_CUIT = ASIENTOS_STOCK_ITEMS.REGISTRO_CUIT AND ASIENTOS_STOCK.NUMERO_LOCAL = ASIENTOS_STOCK_ITEMS.NUMERO_LOCAL AND ASIENTOS_STOCK.REGISTRO = ASIENTOS_STOCK_ITEMS.REGISTRO WHERE ASIENTOS_STOCK_ITEMS.REGISTRO_CUIT = SQL_TABLA_ITEMS.REGISTRO_CUIT AND ASIENTOS_STOCK.ANULADO = 0 AND ASIENTOS_STOCK_ITEMS.CODIGO = SQL_TABLA_ITEMS.CODIGO AND ASIENTOS_STOCK.FECHA >= '" & Format(fecha_desde, "yyyyMMdd") & "' AND ASIENTOS_STOCK.FECHA <= '" & Format(fecha_hasta, "yyyyMMdd") & "' ), 0) AS CANTIDAD_EGRESO, " & _
            "ISNULL((SELECT SUM(STOCK_MINIMO) FROM TABLA_ITEMS_VENTA_ALMACENES WHERE TABLA_ITEMS_VENTA_ALMACENES.REGISTRO_CUIT = SQL_TABLA_ITEMS.REGISTRO_CUIT AND TABLA_ITEMS_VENTA_ALMACENES.CODIGO = SQL_TABLA_ITEMS.CODIGO), 0) AS STOCK_MINIMO, " & _
            "ISNULL((SELECT SUM(STOCK_MAXIMO) FROM TABLA_ITEMS_VENTA_ALMACENES WHERE TABLA_ITEMS_VENTA_ALMACENES.REGISTRO_CUIT = SQL_TABLA_ITEMS.REGISTRO_CUIT AND TABLA_ITEMS_VENTA_ALMACENES.CODIGO = SQL_TABLA_ITEMS.CODIGO), 0) AS STOCK_MAXIMO " & _
            "FROM (" & sSQL_items_venta & ") AS SQL_TABLA_ITEMS " & _
            "WHERE REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & " AND " & SQL_WHERE
        'PRIMERO LEVANTAR DATOS
        Using oDA As New SqlClient.SqlDataAdapter(sSQL, mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            If txtCodigo.Text <> "" Then
                oDA.SelectCommand.Parameters.AddWithValue("@CODIGO", txtCodigo.Text)
            End If
            ' The parameter is added only when the SQL text refers to it. Adding it with an empty
            ' code would leave an unused parameter, and omitting it while the text refers to it
            ' would fail.
            oDA.Fill(oDS.TABLA_ITEMS_VENTA)

            ' Final stock is derived on the client rather than in SQL. For example, opening 10,
            ' ingress 5 and egress 3 give 12.
            For Each oDR As DataSetListados_movimientos_stock_faltantes.TABLA_ITEMS_VENTARow In oDS.TABLA_ITEMS_VENTA
                'Calcular flotante
                oDR.STOCK_FINAL = oDR.STOCK_INICIAL + oDR.CANTIDAD_INGRESO - oDR.CANTIDAD_EGRESO
            Next
        End Using

        Dim oRP_detallado As New crListados_movimientos_stock_faltantes_sin_agrupar_detallado
        ' The report and its ASIENTOS_STOCK_ITEMS subreport each get the server connection and
        ' logon, and both have their TABLA_ITEMS_VENTA table pointed at the dataset just filled.
        oRP_detallado.DataSourceConnections.Item(0).SetConnection(mDB.SERVIDOR_SET_CONECTION_CRYSTAL, mDB.NOMBRE_BASE_DATOS, mDB.INTEGRATED_SECURITY)
        oRP_detallado.DataSourceConnections.Item(0).SetLogon(mDB.LOGIN_NAME_SQLSERVER, mDB.PASSWORD_SQLSERVER)
        oRP_detallado.Database.Tables("TABLA_ITEMS_VENTA").SetDataSource(oDS.TABLA_ITEMS_VENTA)
        oRP_detallado.Subreports("ASIENTOS_STOCK_ITEMS").DataSourceConnections.Item(0).SetConnection(mDB.SERVIDOR_SET_CONECTION_CRYSTAL, mDB.NOMBRE_BASE_DATOS, mDB.INTEGRATED_SECURITY)
        oRP_detallado.Subreports("ASIENTOS_STOCK_ITEMS").DataSourceConnections.Item(0).SetLogon(mDB.LOGIN_NAME_SQLSERVER, mDB.PASSWORD_SQLSERVER)
        oRP_detallado.Subreports("ASIENTOS_STOCK_ITEMS").Database.Tables("TABLA_ITEMS_VENTA").SetDataSource(oDS.TABLA_ITEMS_VENTA)

        ' VerifyDatabase runs after every data source is assigned, so the report checks its tables
        ' against the bound data before parameters are set.
        oRP_detallado.VerifyDatabase()

        ' Company name, CUIT and address are each looked up by the current REGISTRO_CUIT.
        oRP_detallado.SetParameterValue("NOMBRE_EMPRESA", oTABLA_CUITS.SELECT_NOMBRE(mDB.REGISTRO_CUIT))
        oRP_detallado.SetParameterValue("CUIT_EMPRESA", oTABLA_CUITS.SELECT_CUIT(mDB.REGISTRO_CUIT))
        oRP_detallado.SetParameterValue("DIRECCION_EMPRESA", oTABLA_CUITS.SELECT_DIRECCION_EMPRESA(mDB.REGISTRO_CUIT))
        ' The report shows the dates parsed again from the text boxes, the same text that fed the
        ' query.
        oRP_detallado.SetParameterValue("FECHA_DESDE", CDate(txtFecha_desde.Text))
        oRP_detallado.SetParameterValue("FECHA_HASTA", CDate(txtFecha_hasta.Text))
        oRP_detallado.SetParameterValue("FLAG_STOCK_MINIMO", chkFlagStockMinimo.Checked)
        oRP_detallado.SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)

        ' The summary report binds only the items table and has no subreport to configure.
        Dim oRP_resumido As New crListados_movimientos_stock_faltantes_sin_agrupar_resumido

        oRP_resumido.DataSourceConnections.Item(0).SetConnection(mDB.SERVIDOR_SET_CONECTION_CRYSTAL, mDB.NOMBRE_BASE_DATOS, mDB.INTEGRATED_SECURITY)
        oRP_resumido.DataSourceConnections.Item(0).SetLogon(mDB.LOGIN_NAME_SQLSERVER, mDB.PASSWORD_SQLSERVER)
        oRP_resumido.Database.Tables("TABLA_ITEMS_VENTA").SetDataSource(oDS.TABLA_ITEMS_VENTA)

        oRP_resumido.VerifyDatabase()

        oRP_resumido.SetParameterValue("NOMBRE_EMPRESA", oTABLA_CUITS.SELECT_NOMBRE(mDB.REGISTRO_CUIT))
        oRP_resumido.SetParameterValue("CUIT_EMPRESA", oTABLA_CUITS.SELECT_CUIT(mDB.REGISTRO_CUIT))
        oRP_resumido.SetParameterValue("DIRECCION_EMPRESA", oTABLA_CUITS.SELECT_DIRECCION_EMPRESA(mDB.REGISTRO_CUIT))
        oRP_resumido.SetParameterValue("FECHA_DESDE", CDate(txtFecha_desde.Text))
        oRP_resumido.SetParameterValue("FECHA_HASTA", CDate(txtFecha_hasta.Text))
        oRP_resumido.SetParameterValue("FLAG_STOCK_MINIMO", chkFlagStockMinimo.Checked)
        oRP_resumido.SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)

        ' The detailed report goes in the first viewer and the summary in the second, both shown
        ' in one dialog.
        With frmReportesViewerConResumen
            .crv1.ReportSource = oRP_detallado
            .crv2.ReportSource = oRP_resumido
            .Text = Me.Text
            .ShowDialog()
            .Dispose()
            ' The reports are closed and disposed only after the modal viewer returns, because the
            ' viewer uses them until then.
            oRP_detallado.Close()
            oRP_detallado.Dispose()
            oRP_resumido.Close()
            oRP_resumido.Dispose()
        End With
        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Prints the list per warehouse. The query returns one row for each pair of qualifying item
    ''' and warehouse of the current CUIT, with stock figures limited to that warehouse. The checked
    ''' warehouses reach the reports only through TABLA_ALMACENES.
    ''' </summary>
    Private Sub Imprimir_por_almacen()

        Dim fecha_desde As DateTime = DateTime.Parse(txtFecha_desde.Text)
        Dim fecha_hasta As DateTime = DateTime.Parse(txtFecha_hasta.Text)

        Me.Cursor = Cursors.WaitCursor

        Dim oDS As New DataSetListados_movimientos_stock_faltantes_por_almacen

        ' Copies the checked warehouses into the dataset with the same subitem positions and Short
        ' range as the screen path.
        For Each oLI As ListViewItem In lvAlmacenes.CheckedItems

            Dim oDR As DataSetListados_movimientos_stock_faltantes_por_almacen.TABLA_ALMACENESRow = _
                oDS.TABLA_ALMACENES.NewTABLA_ALMACENESRow

            oDR.NUMERO = Short.Parse(oLI.SubItems(1).Text)
            oDR.DESCRIPCION = oLI.SubItems(2).Text
            oDS.TABLA_ALMACENES.AddTABLA_ALMACENESRow(oDR)

        Next

        Dim sSQL As String
        Dim SQL_WHERE As String

        Dim sSQL_items_venta As String
        ' This is the same item filter as the combined list: only items present in
        ' TABLA_ITEMS_VENTA_ALMACENES.
        sSQL_items_venta = "SELECT * " & _
                    "FROM TABLA_ITEMS_VENTA " & _
                    "WHERE REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & " AND EXISTS (SELECT * FROM TABLA_ITEMS_VENTA_ALMACENES WHERE REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & " AND CODIGO = TABLA_ITEMS_VENTA.CODIGO)"

        If txtCodigo.Text <> "" Then
            SQL_WHERE = "SQL_TABLA_ITEMS.CODIGO = @CODIGO"
        Else
            SQL_WHERE = "1 = 1"
        End If

        ' The comma join crosses items with every warehouse of the CUIT; for example, 3 items and
        ' 2 warehouses give 6 rows. Minimum and maximum come from the single matching
        ' item-warehouse row with no SUM, so a second row for the same pair makes SQL Server
        ' reject the subquery. A missing row yields 0. Movement sums also filter on
        ' ASIENTOS_STOCK_ITEMS.NUMERO_ALMACEN.
        sSQL = "SELECT SQL_TABLA_ITEMS.*, TABLA_ALMACENES.NUMERO AS NUMERO_ALMACEN, " & _
            "ISNULL((SELECT STOCK_MINIMO FROM TABLA_ITEMS_VENTA_ALMACENES WHERE TABLA_ITEMS_VENTA_ALMACENES.REGISTRO_CUIT = SQL_TABLA_ITEMS.REGISTRO_CUIT AND TABLA_ITEMS_VENTA_ALMACENES.CODIGO = SQL_TABLA_ITEMS.CODIGO AND TABLA_ITEMS_VENTA_ALMACENES.NUMERO_ALMACEN = TABLA_ALMACENES.NUMERO), 0) AS STOCK_MINIMO, " & _
            "ISNULL((SELECT STOCK_MAXIMO FROM TABLA_ITEMS_VENTA_ALMACENES WHERE TABLA_ITEMS_VENTA_ALMACENES.REGISTRO_CUIT = SQL_TABLA_ITEMS.REGISTRO_CUIT AND TABLA_ITEMS_VENTA_ALMACENES.CODIGO = SQL_TABLA_ITEMS.CODIGO AND TABLA_ITEMS_VENTA_ALMACENES.NUMERO_ALMACEN = TABLA_ALMACENES.NUMERO), 0) AS STOCK_MAXIMO, " & _
            "ISNULL((SELECT SUM(CANTIDAD_INGRESO - CANTIDAD_EGRESO) FROM ASIENTOS_STOCK_ITEMS INNER JOIN ASIENTOS_STOCK ON ASIENTOS_STOCK.REGISTRO_CUIT = ASIENTOS_STOCK_ITEMS.REGISTRO_CUIT AND ASIENTOS_STOCK.NUMERO_LOCAL = ASIENTOS_STOCK_ITEMS.NUMERO_LOCAL AND ASIENTOS_STOCK.REGISTRO = ASIENTOS_STOCK_ITEMS.REGISTRO WHERE ASIENTOS_STOCK_ITEMS.REGISTRO_CUIT = SQL_TABLA_ITEMS.REGISTRO_CUIT AND ASIENTOS_STOCK.ANULADO = 0 AND ASIENTOS_STOCK_ITEMS.CODIGO = SQL_TABLA_ITEMS.CODIGO AND ASIENTOS_STOCK_ITEMS.NUMERO_ALMACEN = TABLA_ALMACENES.NUMERO AND ASIENTOS_STOCK.FECHA < '" & Format(fecha_desde, "yyyyMMdd") & "' ), 0) AS STOCK_INICIAL, " & _
            "ISNULL((SELECT SUM(CANTIDAD_INGRESO) FROM ASIENTOS_STOCK_ITEMS INNER JOIN ASIENTOS_STOCK ON ASIENTOS_STOCK.REGISTRO_CUIT = ASIENTOS_STOCK_ITEMS.REGISTRO_CUIT AND ASIENTOS_STOCK.NUMERO_LOCAL = ASIENTOS_STOCK_ITEMS.NUMERO_LOCAL AND ASIENTOS_STOCK.REGISTRO = ASIENTOS_STOCK_ITEMS.REGISTRO WHERE ASIENTOS_STOCK_ITEMS.REGISTRO_CUIT = SQL_TABLA_ITEMS.REGISTRO_CUIT AND ASIENTOS_STOCK.ANULADO = 0 AND ASIENTOS_STOCK_ITEMS.CODIGO = SQL_TABLA_ITEMS.CODIGO AND ASIENTOS_STOCK_ITEMS.NUMERO_ALMACEN = TABLA_ALMACENES.NUMERO AND ASIENTOS_STOCK.FECHA >= '" & Format(fecha_desde, "yyyyMMdd") & "' AND ASIENTOS_STOCK.FECHA <= '" & Format(fecha_hasta, "yyyyMMdd") & "' ), 0) AS CANTIDAD_INGRESO, " & _
            "ISNULL((SELECT SUM(CANTIDAD_EGRESO) FROM ASIENTOS_STOCK_ITEMS INNER JOIN ASIENTOS_STOCK ON ASIENTOS_STOCK.REGISTRO_CUIT = ASIENTOS_STOCK_ITEMS.REGISTRO_CUIT AND ASIENTOS_STOCK.NUMERO_LOCAL = ASIENTOS_STOCK_ITEMS.NUMERO_LOCAL AND ASIENTOS_STOCK.REGISTRO = ASIENTOS_STOCK_ITEMS.REGISTRO WHERE ASIENTOS_STOCK_ITEMS.REGISTRO_CUIT = SQL_TABLA_ITEMS.REGISTRO_CUIT AND ASIENTOS_STOCK.ANULADO = 0 AND ASIENTOS_STOCK_ITEMS.CODIGO = SQL_TABLA_ITEMS.CODIGO AND ASIENTOS_STOCK_ITEMS.NUMERO_ALMACEN = TABLA_ALMACENES.NUMERO AND ASIENTOS_STOCK.FECHA >= '" & Format(fecha_desde, "yyyyMMdd") & "' AND ASIENTOS_STOCK.FECHA <= '" & Format(fecha_hasta, "yyyyMMdd") & "' ), 0) AS CANTIDAD_EGRESO " & _
            "FROM (" & sSQL_items_venta & ") AS SQL_TABLA_ITEMS, TABLA_ALMACENES " & _
            "WHERE SQL_TABLA_ITEMS.REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & " AND TABLA_ALMACENES.REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & " AND " & SQL_WHERE
        'PRIMERO LEVANTAR DATOS
        Using oDA As New SqlClient.SqlDataAdapter(sSQL, mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            ' The @CODIGO parameter follows the same rule as the combined list: it is present
            ' exactly when the WHERE text uses it.
            If txtCodigo.Text <> "" Then
                oDA.SelectCommand.Parameters.AddWithValue("@CODIGO", txtCodigo.Text)
            End If
            oDA.Fill(oDS.TABLA_ITEMS_VENTA)

            ' Each row is one item in one warehouse, so STOCK_FINAL is that warehouse's closing
            ' quantity.
            For Each oDR As DataSetListados_movimientos_stock_faltantes_por_almacen.TABLA_ITEMS_VENTARow In oDS.TABLA_ITEMS_VENTA
                'Calcular flotante
                oDR.STOCK_FINAL = oDR.STOCK_INICIAL + oDR.CANTIDAD_INGRESO - oDR.CANTIDAD_EGRESO
            Next
        End Using


        Dim oRP_detallado As New crListados_movimientos_stock_faltantes_por_almacen_detallado


        oRP_detallado.DataSourceConnections.Item(0).SetConnection(mDB.SERVIDOR_SET_CONECTION_CRYSTAL, mDB.NOMBRE_BASE_DATOS, mDB.INTEGRATED_SECURITY)
        oRP_detallado.DataSourceConnections.Item(0).SetLogon(mDB.LOGIN_NAME_SQLSERVER, mDB.PASSWORD_SQLSERVER)
        ' The warehouse table and the items table are both bound so the report can use the checked
        ' warehouses alongside the item rows.
        oRP_detallado.Database.Tables("TABLA_ALMACENES").SetDataSource(oDS.TABLA_ALMACENES)
        oRP_detallado.Database.Tables("TABLA_ITEMS_VENTA").SetDataSource(oDS.TABLA_ITEMS_VENTA)

        ' The subreport is reached by position 0 rather than by name, so it has to stay the first
        ' subreport in the report.
        oRP_detallado.Subreports(0).DataSourceConnections.Item(0).SetConnection(mDB.SERVIDOR_SET_CONECTION_CRYSTAL, mDB.NOMBRE_BASE_DATOS, mDB.INTEGRATED_SECURITY)
        oRP_detallado.Subreports(0).DataSourceConnections.Item(0).SetLogon(mDB.LOGIN_NAME_SQLSERVER, mDB.PASSWORD_SQLSERVER)
        oRP_detallado.Subreports(0).Database.Tables("TABLA_ALMACENES").SetDataSource(oDS.TABLA_ALMACENES)
        oRP_detallado.Subreports(0).Database.Tables("TABLA_ITEMS_VENTA").SetDataSource(oDS.TABLA_ITEMS_VENTA)

        oRP_detallado.VerifyDatabase()
        ' The subreport is verified separately, after the main report, since it has its own data
        ' sources.
        oRP_detallado.Subreports(0).VerifyDatabase()

        oRP_detallado.SetParameterValue("NOMBRE_EMPRESA", oTABLA_CUITS.SELECT_NOMBRE(mDB.REGISTRO_CUIT))
        oRP_detallado.SetParameterValue("CUIT_EMPRESA", oTABLA_CUITS.SELECT_CUIT(mDB.REGISTRO_CUIT))
        oRP_detallado.SetParameterValue("DIRECCION_EMPRESA", oTABLA_CUITS.SELECT_DIRECCION_EMPRESA(mDB.REGISTRO_CUIT))
        oRP_detallado.SetParameterValue("FECHA_DESDE", CDate(txtFecha_desde.Text))
        oRP_detallado.SetParameterValue("FECHA_HASTA", CDate(txtFecha_hasta.Text))
        oRP_detallado.SetParameterValue("FLAG_STOCK_MINIMO", chkFlagStockMinimo.Checked)
        oRP_detallado.SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)

        Dim oRP_resumido As New crListados_movimientos_stock_faltantes_por_almacen_resumido

        oRP_resumido.DataSourceConnections.Item(0).SetConnection(mDB.SERVIDOR_SET_CONECTION_CRYSTAL, mDB.NOMBRE_BASE_DATOS, mDB.INTEGRATED_SECURITY)
        oRP_resumido.DataSourceConnections.Item(0).SetLogon(mDB.LOGIN_NAME_SQLSERVER, mDB.PASSWORD_SQLSERVER)
        oRP_resumido.Database.Tables("TABLA_ALMACENES").SetDataSource(oDS.TABLA_ALMACENES)
        oRP_resumido.Database.Tables("TABLA_ITEMS_VENTA").SetDataSource(oDS.TABLA_ITEMS_VENTA)

        oRP_resumido.VerifyDatabase()

        ' Parameters are set by name, so the different order here from the detailed report has no
        ' effect.
        oRP_resumido.SetParameterValue("CUIT_EMPRESA", oTABLA_CUITS.SELECT_CUIT(mDB.REGISTRO_CUIT))
        oRP_resumido.SetParameterValue("NOMBRE_EMPRESA", oTABLA_CUITS.SELECT_NOMBRE(mDB.REGISTRO_CUIT))
        oRP_resumido.SetParameterValue("DIRECCION_EMPRESA", oTABLA_CUITS.SELECT_DIRECCION_EMPRESA(mDB.REGISTRO_CUIT))
        oRP_resumido.SetParameterValue("FECHA_DESDE", CDate(txtFecha_desde.Text))
        oRP_resumido.SetParameterValue("FECHA_HASTA", CDate(txtFecha_hasta.Text))
        oRP_resumido.SetParameterValue("FLAG_STOCK_MINIMO", chkFlagStockMinimo.Checked)
        oRP_resumido.SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)

        ' This uses the same two-pane viewer and disposal order as the combined list.
        With frmReportesViewerConResumen
            .crv1.ReportSource = oRP_detallado
            .crv2.ReportSource = oRP_resumido
            .Text = Me.Text
            .ShowDialog()
            .Dispose()
            oRP_detallado.Close()
            oRP_detallado.Dispose()
            oRP_resumido.Close()
            oRP_resumido.Dispose()
        End With

        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Copies the picked date into the text box as dd/MM/yyyy and focuses it. When focus later
    ''' leaves the box, its LostFocus handler reloads the warehouse list.
    ''' </summary>
    Private Sub dtpDesde_CloseUp(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpDesde.CloseUp
        txtFecha_desde.Text = Format(Me.dtpDesde.Value, "dd/MM/yyyy")
        txtFecha_desde.Focus()
    End Sub

    Private Sub dtpHasta_CloseUp(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpHasta.CloseUp
        txtFecha_hasta.Text = Format(Me.dtpHasta.Value, "dd/MM/yyyy")
        txtFecha_hasta.Focus()
    End Sub

    ''' <summary>
    ''' Any exit from either date box triggers a full reload of the warehouse list from the
    ''' database.
    ''' </summary>
    Private Sub txtFecha_desde_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFecha_desde.LostFocus
        CargarListViews()
    End Sub

    Private Sub txtFecha_hasta_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFecha_hasta.LostFocus
        CargarListViews()
    End Sub

    ''' <summary>
    ''' Opens the item search. A non-empty result is put in the code box, then a Tab is sent so
    ''' focus leaves the box and txtCodigo_LostFocus fills in the description.
    ''' </summary>
    Private Sub cmdBuscarCodigoItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBuscarCodigoItem.Click

        Dim strCodigo As String = oBuscar_items_venta_sin_precio.Facil(True, True, True, True, True, True, True, True, False, Nothing)

        If strCodigo <> "" Then
            txtCodigo.Text = strCodigo
            txtCodigo.Focus()
            SendKeys.Send("{TAB}")
        End If

    End Sub

    ''' <summary>
    ''' Selecting all on focus lets a new code replace the old one as it is typed.
    ''' </summary>
    Private Sub txtCodigo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCodigo.GotFocus
        txtCodigo.SelectAll()
    End Sub

    ''' <summary>
    ''' The code box takes keystrokes through the same helper in its COMPLETO mode.
    ''' </summary>
    Private Sub txtCodigo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodigo.KeyPress
        KeyPressed(e, KeyPressedENUM.COMPLETO)
    End Sub

    ''' <summary>
    ''' The code is trimmed before use, so the queries and the lookup never see surrounding spaces.
    ''' An empty code skips the lookup and leaves the description unchanged.
    ''' </summary>
    Private Sub txtCodigo_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCodigo.LostFocus
        txtCodigo.Text = txtCodigo.Text.Trim()
        If txtCodigo.Text <> "" Then
            txtDescripcion.Text = oTABLA_ITEMS_VENTA.SELECT_DESCRIPCION(txtCodigo.Text, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Re-enables code entry and clears both boxes so a code chosen under one item kind does not
    ''' carry over.
    ''' </summary>
    Private Sub oItemVenta_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        txtCodigo.Enabled = True
        cmdBuscarCodigoItem.Enabled = True
        txtCodigo.Text = ""
        txtDescripcion.Text = ""
    End Sub

    ''' <summary>
    ''' Does the same reset as the handler above, for the other item kind.
    ''' </summary>
    Private Sub oMateriaPrima_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        txtCodigo.Enabled = True
        cmdBuscarCodigoItem.Enabled = True
        txtCodigo.Text = ""
        txtDescripcion.Text = ""
    End Sub

    ''' <summary>
    ''' The flag is read only when a screen or report is launched, so nothing needs to happen on
    ''' change.
    ''' </summary>
    Private Sub chkFlagStockMinimo_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkFlagStockMinimo.CheckedChanged

    End Sub

    ''' <summary>
    ''' The tab choice matters only through tc.SelectedTab.Name, which is read when a button is
    ''' pressed.
    ''' </summary>
    Private Sub TabPageNoAgrupado_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabPageNoAgrupado.Click

    End Sub
End Class

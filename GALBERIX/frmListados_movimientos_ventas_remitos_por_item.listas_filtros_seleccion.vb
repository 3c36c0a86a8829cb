' Fills the filter lists on each tab with the distinct recipients, families, sellers, recipient
' types, establishments and warehouses found in the delivery-note item lines for the entered
' dates. It also holds the select-all and deselect-all buttons and the two search dialogs that set
' the header and item filters. SUBCONSULTA_SQL builds the base query that every list here and
' every listing routine wraps in its own SELECT. Both dates must parse, and SQL_WHERE_REMITOS and
' SQL_WHERE_ITEMS must hold usable conditions, before any list is filled, because all of them are
' written straight into that query's WHERE clause.
Imports System.Data.SqlClient

Imports Fenix_Datos_GT.mDB
Imports Fenix_Seguridad_SQLServer_GT.SEGURIDAD_GT
Imports Fenix_Hardware_Finger_Print.HARDWARE_FINGER_PRINT_GT

Partial Public Class frmListados_movimientos_ventas_remitos_por_item
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Refills only the list on the selected tab, so the other lists keep their old rows until
    ''' their tab is selected and a refill runs again. If either date does not parse, nothing is
    ''' queried and every list stays as it was.
    ''' </summary>
    Private Sub PoblarListView()

        Dim FECHA_DESDE As Date

        Dim FECHA_HASTA As Date

        If Date.TryParse(txtFecha_desde.Text, FECHA_DESDE) Then
            If Date.TryParse(txtFecha_hasta.Text, FECHA_HASTA) Then

                ' Dispatch is by TabPage.Name. The ungrouped tab has no list, so it falls through
                ' with no query.
                Select Case tc.TabPages(tc.SelectedIndex).Name
                    Case "TabPageNoAgrupado"

                    Case "TabPageCliente"

                        ' Clearing first makes each refill a full replacement, so any entry the
                        ' user had unchecked comes back checked.
                        lvClientes.Items.Clear()

                        Dim tabla As New DataSetListados_movimientos_ventas_remitos_por_item.TABLA_CLIENTESDataTable

                        Dim SQL As String

                        ' The outer ISNULL on the number changes nothing, because the subquery
                        ' already turns a missing customer into 0. NOMBRE_CLIENTE is NULL only for
                        ' type 1 rows with no matching customer, and those rows get the ' NO
                        ' REGISTRADO' label. Grouping by type and number keeps the same number
                        ' under two recipient types as two separate rows.
                        SQL = "SELECT TIPO_DESTINATARIO, DESCRIPCION_TIPO_DESTINATARIO, ISNULL(NUMERO_CLIENTE, 0) AS NUMERO, ISNULL(NOMBRE_CLIENTE, ' NO REGISTRADO') AS NOMBRE " & _
                            "FROM (" & SUBCONSULTA_SQL() & ") AS VENTAS_REMITOS " & _
                            "GROUP BY TIPO_DESTINATARIO, DESCRIPCION_TIPO_DESTINATARIO, NUMERO_CLIENTE, NOMBRE_CLIENTE " & _
                            "ORDER BY TIPO_DESTINATARIO, NOMBRE"

                        Using consulta As New SqlClient.SqlDataAdapter(SQL, CADENA_CONEXION_SQLSERVER(Integer.MinValue))

                            consulta.Fill(tabla)

                        End Using

                        ' Column layout is blank, number, name, type, type description.
                        ' ImpresoraPorCliente reads the type from column 3 and the number from
                        ' column 1, so this order must not change.
                        For Fila As Integer = 0 To tabla.Rows.Count - 1 Step 1
                            Dim ROW As DataSetListados_movimientos_ventas_remitos_por_item.TABLA_CLIENTESRow

                            ROW = tabla.Item(Fila)

                            Dim Item As ListViewItem = lvClientes.Items.Add("")

                            Item.SubItems.Add(ROW.NUMERO.ToString())

                            Item.SubItems.Add(ROW.NOMBRE)

                            Item.SubItems.Add(ROW.TIPO_DESTINATARIO.ToString())

                            Item.SubItems.Add(ROW.DESCRIPCION_TIPO_DESTINATARIO.ToString())

                            Item.Checked = True

                        Next

                    Case "TabPageFamilia"

                        lvFamilias.Items.Clear()

                        Dim tabla As New DataTable

                        Dim SQL As String

                        ' Items with no family still appear, because the lookups are LEFT JOINs.
                        ' They group into one row whose code and description print empty, since
                        ' DBNull.ToString returns an empty string.
                        SQL = "SELECT CODIGO_FAMILIA, DESCRIPCION_FAMILIA " & _
                            "FROM (" & SUBCONSULTA_SQL() & ") AS VENTA_REMITOS_ITEMS " & _
                            "GROUP BY CODIGO_FAMILIA, DESCRIPCION_FAMILIA " & _
                            "ORDER BY CODIGO_FAMILIA"

                        Using consulta As New SqlClient.SqlDataAdapter(SQL, CADENA_CONEXION_SQLSERVER(Integer.MinValue))

                            consulta.Fill(tabla)

                        End Using

                        ' Column 1 holds the family code and column 2 the description, with the
                        ' blank first column left for the checkbox.
                        For Each fila As DataRow In tabla.Rows
                            Dim Item As ListViewItem = lvFamilias.Items.Add("")

                            Item.SubItems.Add(fila("CODIGO_FAMILIA").ToString())

                            Item.SubItems.Add(fila("DESCRIPCION_FAMILIA").ToString())

                            Item.Checked = True
                        Next

                    Case "TabPageVendedor"

                        lvVendedores.Items.Clear()

                        Dim tabla As New DataTable

                        Dim SQL As String

                        ' Delivery notes with no seller collapse into a single row with an empty
                        ' number and name.
                        SQL = "SELECT NUMERO_VENDEDOR, NOMBRE_VENDEDOR " & _
                            "FROM (" & SUBCONSULTA_SQL() & ") AS T " & _
                            "GROUP BY NUMERO_VENDEDOR, NOMBRE_VENDEDOR " & _
                            "ORDER BY NOMBRE_VENDEDOR"

                        Using consulta As New SqlClient.SqlDataAdapter(SQL, CADENA_CONEXION_SQLSERVER(Integer.MinValue))

                            consulta.Fill(tabla)

                        End Using

                        For Each fila As DataRow In tabla.Rows
                            Dim Item As ListViewItem = lvVendedores.Items.Add("")

                            Item.SubItems.Add(fila("NUMERO_VENDEDOR").ToString())

                            Item.SubItems.Add(fila("NOMBRE_VENDEDOR").ToString())

                            Item.Checked = True
                        Next

                    Case "TabPageTiposDestinatario"

                        lvTiposDestinatario.Items.Clear()

                        Dim tabla As New DataTable

                        Dim SQL As String

                        ' The aliases TIPO and DESCRIPCION are the names read below. Column 1 gets
                        ' the type, which ImpresoraTiposDestinatario sends as its filter value.
                        SQL = "SELECT TIPO_DESTINATARIO AS TIPO, DESCRIPCION_TIPO_DESTINATARIO AS DESCRIPCION " & _
                            "FROM (" & SUBCONSULTA_SQL() & ") AS T " & _
                            "GROUP BY TIPO_DESTINATARIO, DESCRIPCION_TIPO_DESTINATARIO " & _
                            "ORDER BY TIPO_DESTINATARIO"

                        Using consulta As New SqlClient.SqlDataAdapter(SQL, CADENA_CONEXION_SQLSERVER(Integer.MinValue))

                            consulta.Fill(tabla)

                        End Using

                        For Each fila As DataRow In tabla.Rows
                            Dim Item As ListViewItem = lvTiposDestinatario.Items.Add("")

                            Item.SubItems.Add(fila("TIPO").ToString())

                            Item.SubItems.Add(fila("DESCRIPCION").ToString())

                            Item.Checked = True
                        Next

                    Case "TabPageEstablecimiento"

                        lvEstablecimiento.Items.Clear()

                        Dim tabla As New DataTable

                        Dim SQL As String

                        ' Column 1 receives the establishment number, which
                        ' ImpresoraEstablecimiento sends as @NUMERO_ESTABLECIMIENTO.
                        SQL = "SELECT NUMERO_ESTABLECIMIENTO AS NUMERO, DESCRIPCION_ESTABLECIMIENTO AS DESCRIPCION " & _
                            "FROM (" & SUBCONSULTA_SQL() & ") AS T " & _
                            "GROUP BY NUMERO_ESTABLECIMIENTO, DESCRIPCION_ESTABLECIMIENTO " & _
                            "ORDER BY NUMERO_ESTABLECIMIENTO"

                        Using consulta As New SqlClient.SqlDataAdapter(SQL, CADENA_CONEXION_SQLSERVER(Integer.MinValue))

                            consulta.Fill(tabla)

                        End Using

                        For Each fila As DataRow In tabla.Rows
                            Dim Item As ListViewItem = lvEstablecimiento.Items.Add("")

                            Item.SubItems.Add(fila("NUMERO").ToString())

                            Item.SubItems.Add(fila("DESCRIPCION").ToString())

                            Item.Checked = True
                        Next

                    Case "TabPageAlmacen"

                        lvAlmacen.Items.Clear()

                        Dim tabla As New DataTable

                        Dim SQL As String

                        ' Column 1 receives the warehouse number, which ImpresoraAlmacen sends as
                        ' @NUMERO_ALMACEN.
                        SQL = "SELECT NUMERO_ALMACEN AS NUMERO, DESCRIPCION_ALMACEN AS DESCRIPCION " & _
                            "FROM (" & SUBCONSULTA_SQL() & ") AS T " & _
                            "GROUP BY NUMERO_ALMACEN, DESCRIPCION_ALMACEN " & _
                            "ORDER BY NUMERO_ALMACEN"

                        Using consulta As New SqlClient.SqlDataAdapter(SQL, CADENA_CONEXION_SQLSERVER(Integer.MinValue))

                            consulta.Fill(tabla)

                        End Using

                        For Each fila As DataRow In tabla.Rows
                            Dim Item As ListViewItem = lvAlmacen.Items.Add("")

                            Item.SubItems.Add(fila("NUMERO").ToString())
                            Item.SubItems.Add(fila("DESCRIPCION").ToString())

                            Item.Checked = True
                        Next

                End Select

            End If

        End If

    End Sub

    ''' <summary>
    ''' LostFocus fires whether or not the text changed, so each time the field is left the query
    ''' runs again and all entries are re-checked.
    ''' </summary>
    Private Sub txtFecha_hasta_LostFocus(sender As System.Object, e As System.EventArgs) Handles txtFecha_hasta.LostFocus
        PoblarListView()
    End Sub

    Private Sub txtFecha_desde_LostFocus(sender As System.Object, e As System.EventArgs) Handles txtFecha_desde.LostFocus
        PoblarListView()
    End Sub

    ''' <summary>
    ''' Sends the current dates to the header search dialog. When it is accepted, the dates and the
    ''' header condition come back and the selected list is rebuilt with them.
    ''' </summary>
    Private Sub BuscarParámetrosDeEncabezadoToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles BuscarParámetrosDeEncabezadoToolStripMenuItem.Click
        If True Then
            With frmBuscar_ventas_remitos1

                .txtFecha_desde.Text = txtFecha_desde.Text

                .txtFecha_hasta.Text = txtFecha_hasta.Text

                .ShowDialog()

                If Not .CANCELADO Then

                    ' This is the empty text of the date mask. A blank date in the dialog
                    ' therefore leaves this form's date unchanged instead of clearing it.
                    If Not .txtFecha_desde.Text = "  /  /" Then
                        txtFecha_desde.Text = .txtFecha_desde.Text
                    End If

                    If Not .txtFecha_hasta.Text = "  /  /" Then
                        txtFecha_hasta.Text = .txtFecha_hasta.Text
                    End If


                    ' From here on, every list refill and every listing uses this fragment,
                    ' because SUBCONSULTA_SQL adds it with AND and no further checks.
                    SQL_WHERE_REMITOS = .SQL_WHERE

                    PoblarListView()

                End If

                .Dispose()

            End With
        End If
    End Sub

    ''' <summary>
    ''' Opens the item search preset to active sale items only. On accept it stores only the item
    ''' condition and does not refill any list, so the lists show the new filter only at their next
    ''' refill.
    ''' </summary>
    Private Sub BuscarParámetrosDeDetalleToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles BuscarParámetrosDeDetalleToolStripMenuItem.Click
        If True Then
            With frmBuscar_items_venta_sin_precio1

                .chkActivos.Checked = True

                .chkInactivos.Checked = False

                .PARAMETRO_ITEMS_VENTA = True

                .PARAMETRO_ITEMS_MATERIA_PRIMA = False

                .ShowDialog()

                If Not .CANCELADO Then
                    SQL_WHERE_ITEMS = .SQL_WHERE
                End If

                .Dispose()

            End With
        End If
    End Sub

    ''' <summary>
    ''' Covers the customer, family, seller and recipient-type tabs. On any other tab, including
    ''' establishment and warehouse, the button changes nothing.
    ''' </summary>
    Private Sub SeleccionarTodoToolStripButton_Click(sender As System.Object, e As System.EventArgs) Handles SeleccionarTodoToolStripButton.Click
        Select Case tc.TabPages(tc.SelectedIndex).Name
            Case "TabPageCliente"
                For Each Item As ListViewItem In lvClientes.Items
                    Item.Checked = True
                Next
            Case "TabPageFamilia"
                For Each Item As ListViewItem In lvFamilias.Items
                    Item.Checked = True
                Next
            Case "TabPageVendedor"
                For Each Item As ListViewItem In lvVendedores.Items
                    Item.Checked = True
                Next
            Case "TabPageTiposDestinatario"
                For Each Item As ListViewItem In lvTiposDestinatario.Items
                    Item.Checked = True
                Next
        End Select
    End Sub

    ''' <summary>
    ''' Mirrors the select-all button for the same four tabs, and likewise does nothing on the
    ''' others.
    ''' </summary>
    Private Sub DeseleccionarTodoToolStripButton_Click(sender As System.Object, e As System.EventArgs) Handles DeseleccionarTodoToolStripButton.Click
        Select Case tc.TabPages(tc.SelectedIndex).Name
            Case "TabPageCliente"
                For Each Item As ListViewItem In lvClientes.Items
                    Item.Checked = False
                Next
            Case "TabPageFamilia"
                For Each Item As ListViewItem In lvFamilias.Items
                    Item.Checked = False
                Next
            Case "TabPageVendedor"
                For Each Item As ListViewItem In lvVendedores.Items
                    Item.Checked = False
                Next
            Case "TabPageTiposDestinatario"
                For Each Item As ListViewItem In lvTiposDestinatario.Items
                    Item.Checked = False
                Next
        End Select
    End Sub

    ''' <summary>
    ''' Returns one row per delivery-note item line. The INNER JOIN drops item lines that have no
    ''' header, and the LEFT JOINs keep a row with NULL lookup columns when a family, seller,
    ''' customer, document type, warehouse or establishment is missing. Callers wrap the text as a
    ''' derived table and filter or group it by the column aliases, so renaming an alias breaks
    ''' them.
    ''' </summary>
    Private Function SUBCONSULTA_SQL() As String

        Dim SQL As String

        ' Both name columns depend on the recipient type. NOMBRE_CLIENTE gives the customer name
        ' for 1, the warehouse for 2, 'CONSUMO' for 3 and '' otherwise. NOMBRE gives 'CLIENTE
        ' EVENTUAL' for type 1 with no customer number and 'CONSUMO INTERNO' for any type other
        ' than 1 or 2. The dates are parsed with the current culture and written as yyyyMMdd
        ' literals. Date.Parse throws on an incomplete mask, so only callers that have already
        ' checked the dates are protected. Both ends of the range are inclusive, voided notes are
        ' excluded, and the two WHERE fragments follow with AND, so each must be a complete
        ' condition.
        SQL = "SELECT VENTAS_REMITOS.REGISTRO_CUIT, VENTAS_REMITOS.NUMERO_LOCAL, VENTAS_REMITOS.REGISTRO, VENTAS_REMITOS.TIPO_DESTINATARIO, TIPOS_DESTINATARIO_REMITO.DESCRIPCION AS DESCRIPCION_TIPO_DESTINATARIO, VENTAS_REMITOS.FECHA, VENTAS_REMITOS.LETRA, VENTAS_REMITOS.NUMERO1, VENTAS_REMITOS.NUMERO2, " & _
            "ISNULL(VENTAS_REMITOS.NUMERO_CLIENTE, 0) AS NUMERO_CLIENTE, " & _
            "CASE " & _
            "WHEN VENTAS_REMITOS.TIPO_DESTINATARIO = 1 THEN TABLA_CLIENTES.NOMBRE " & _
            "WHEN VENTAS_REMITOS.TIPO_DESTINATARIO = 2 THEN TABLA_ALMACENES.DESCRIPCION " & _
            "WHEN TIPO_DESTINATARIO = 3 THEN 'CONSUMO' " & _
            "ELSE '' " & _
            "END AS NOMBRE_CLIENTE, " & _
            "VENTAS_REMITOS.TIPO_DOCUMENTO, TIPOS_DOCUMENTO.DESCRIPCION AS DESCRIPCION_TIPO_DOCUMENTO, " & _
            "VENTAS_REMITOS.NUMERO_DOCUMENTO, " & _
            "CASE WHEN TIPO_DESTINATARIO = 1 THEN (CASE WHEN NOT VENTAS_REMITOS.NUMERO_CLIENTE IS NULL THEN TABLA_CLIENTES.NOMBRE ELSE 'CLIENTE EVENTUAL' END) WHEN TIPO_DESTINATARIO = 2 THEN TABLA_ALMACENES.DESCRIPCION ELSE 'CONSUMO INTERNO' END AS NOMBRE, " & _
            "VENTAS_REMITOS.DESCRIPCION AS DESCRIPCION_REMITO, " & _
            "VENTAS_REMITOS.NUMERO_VENDEDOR, " & _
            "VENTAS_REMITOS_ITEMS.CODIGO, " & _
            "VENTAS_REMITOS_ITEMS.DESCRIPCION, " & _
            "VENTAS_REMITOS_ITEMS.UNIDAD_MEDIDA, " & _
            "VENTAS_REMITOS_ITEMS.CANTIDAD, " & _
            "TABLA_FAMILIAS_ITEMS.DESCRIPCION AS DESCRIPCION_FAMILIA, " & _
            "TABLA_ITEMS_VENTA.UNIDAD_MEDIDA AS UNIDAD_MEDIDA_ITEM_VENTA, " & _
            "TABLA_ITEMS_VENTA.CODIGO_FAMILIA, " & _
            "TABLA_ITEMS_VENTA.DESCRIPCION AS DESCRIPCION_ITEM_VENTA, " & _
            "TABLA_VENDEDORES.NOMBRE AS NOMBRE_VENDEDOR, " & _
            "VENTAS_REMITOS.NUMERO_ESTABLECIMIENTO, " & _
            "TABLA_ESTABLECIMIENTOS.DESCRIPCION AS DESCRIPCION_ESTABLECIMIENTO, " & _
            "VENTAS_REMITOS.NUMERO_ALMACEN, " & _
            "TABLA_ALMACENES.DESCRIPCION AS DESCRIPCION_ALMACEN " & _
            "FROM VENTAS_REMITOS_ITEMS " & _
            "INNER JOIN VENTAS_REMITOS ON VENTAS_REMITOS.REGISTRO_CUIT = VENTAS_REMITOS_ITEMS.REGISTRO_CUIT AND VENTAS_REMITOS.NUMERO_LOCAL = VENTAS_REMITOS_ITEMS.NUMERO_LOCAL AND VENTAS_REMITOS.REGISTRO = VENTAS_REMITOS_ITEMS.REGISTRO " & _
            "LEFT JOIN TABLA_ITEMS_VENTA ON TABLA_ITEMS_VENTA.REGISTRO_CUIT = VENTAS_REMITOS_ITEMS.REGISTRO_CUIT AND TABLA_ITEMS_VENTA.CODIGO = VENTAS_REMITOS_ITEMS.CODIGO " & _
            "LEFT JOIN TIPOS_DESTINATARIO_REMITO ON TIPOS_DESTINATARIO_REMITO.TIPO = VENTAS_REMITOS.TIPO_DESTINATARIO " & _
            "LEFT JOIN TABLA_FAMILIAS_ITEMS ON TABLA_FAMILIAS_ITEMS.REGISTRO_CUIT = TABLA_ITEMS_VENTA.REGISTRO_CUIT AND TABLA_FAMILIAS_ITEMS.CODIGO = TABLA_ITEMS_VENTA.CODIGO_FAMILIA " & _
            "LEFT JOIN TABLA_VENDEDORES ON TABLA_VENDEDORES.REGISTRO_CUIT = VENTAS_REMITOS.REGISTRO_CUIT AND TABLA_VENDEDORES.NUMERO = VENTAS_REMITOS.NUMERO_VENDEDOR " & _
            "LEFT JOIN TABLA_CLIENTES ON TABLA_CLIENTES.REGISTRO_CUIT = VENTAS_REMITOS.REGISTRO_CUIT AND TABLA_CLIENTES.NUMERO = VENTAS_REMITOS.NUMERO_CLIENTE " & _
            "LEFT JOIN TIPOS_DOCUMENTO ON TIPOS_DOCUMENTO.TIPO = VENTAS_REMITOS.TIPO_DOCUMENTO " & _
            "LEFT JOIN TABLA_ALMACENES ON TABLA_ALMACENES.REGISTRO_CUIT = VENTAS_REMITOS.REGISTRO_CUIT AND TABLA_ALMACENES.NUMERO = VENTAS_REMITOS.NUMERO_ALMACEN " & _
            "LEFT JOIN TABLA_ESTABLECIMIENTOS ON TABLA_ESTABLECIMIENTOS.NUMERO = VENTAS_REMITOS.NUMERO_ESTABLECIMIENTO " & _
            "WHERE VENTAS_REMITOS.REGISTRO_CUIT = " & REGISTRO_CUIT & " AND VENTAS_REMITOS.ANULADO = 0 AND VENTAS_REMITOS.FECHA >= '" & Format(Date.Parse(txtFecha_desde.Text), "yyyyMMdd") & "' AND VENTAS_REMITOS.FECHA <= '" & Format(Date.Parse(txtFecha_hasta.Text), "yyyyMMdd") & "' AND " & SQL_WHERE_REMITOS & " AND " & SQL_WHERE_ITEMS

        ' The caller owns the text and appends its own WHERE and GROUP BY after the closing
        ' parenthesis it adds.
        Return SQL

    End Function

End Class

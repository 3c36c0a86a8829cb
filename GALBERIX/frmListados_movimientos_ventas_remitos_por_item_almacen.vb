' Builds a three-level drill-down over the rows returned by the subquery in
' PARAMETRO_SUBCONSULTA_SQL: warehouses, then item totals per warehouse, then the individual
' movements of one item. Load fills TABLA_ALMACEN for the warehouses checked in lv, and entering a
' row in dg1 reloads TABLA_ITEMS_VENTA for that warehouse. Entering a row in dg2 then queries that
' item's movements into dg3. The caller must assign lv and PARAMETRO_SUBCONSULTA_SQL before the
' form loads, because every query wraps that subquery.
Imports Fenix_Datos_GT

Public Class frmListados_movimientos_ventas_remitos_por_item_almacen

    Public PARAMETRO_SUBCONSULTA_SQL As String
    Public lv As ListView
    Public ds As New DataSetListados_movimientos_ventas_remitos_por_item
    Private numero_almacen_actual As String

    Sub New()

        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.


        Dim estilo_centrado As New DataGridViewCellStyle
        ' The quantity column in dg2 is right-aligned and uses the application-wide quantity
        ' format.
        estilo_centrado.Alignment = DataGridViewContentAlignment.MiddleRight
        estilo_centrado.Format = mVariablesGlobales.FORMATO_CANTIDAD
        dgc2Cantidad.DefaultCellStyle = estilo_centrado

    End Sub

    Private Sub frmListadosMovimientosVentasFacturasItems_pantalla_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim SQL As String

        ' Each checked item runs its own query, taking the warehouse number from its second
        ' subitem and appending any match to TABLA_ALMACEN. With nothing checked, the table and
        ' dg1 stay empty.
        For Each itm As ListViewItem In lv.CheckedItems

            SQL = "SELECT NUMERO_ALMACEN AS NUMERO, DESCRIPCION_ALMACEN AS DESCRIPCION " & _
                  "FROM (" & PARAMETRO_SUBCONSULTA_SQL & ") AS VENTAS_REMITOS " & _
                  "WHERE  NUMERO_ALMACEN = @NUMERO_ALMACEN " & _
                  "GROUP BY NUMERO_ALMACEN, DESCRIPCION_ALMACEN"

            Using da As New SqlClient.SqlDataAdapter(SQL, mDB.CADENA_CONEXION_SQLSERVER)
                da.SelectCommand.Parameters.AddWithValue("@NUMERO_ALMACEN", itm.SubItems.Item(1).Text)
                da.Fill(ds.TABLA_ALMACEN)
            End Using
        Next

        Dim bs As New BindingSource

        bs.DataSource = ds.TABLA_ALMACEN
        ' Sorting the binding source puts the warehouses in order no matter which order they were
        ' checked in.
        bs.Sort = "NUMERO"

        dg1.AutoGenerateColumns = False
        dg1.DataSource = bs

    End Sub

    Private Sub dg1_RowEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg1.RowEnter

        ' RowEnter can fire for an index outside the grid's rows, so both checks guard the lookup.
        ' When either fails, the items grid is emptied instead.
        If dg1.Rows.Count > 0 Then
            If e.RowIndex < dg1.Rows.Count Then
                Using cn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER)
                    Dim SQL As String = "SELECT CODIGO, DESCRIPCION_ITEM_VENTA AS DESCRIPCION, UNIDAD_MEDIDA_ITEM_VENTA AS UNIDAD_MEDIDA, SUM(CANTIDAD) AS SUM_CANTIDAD FROM (" & PARAMETRO_SUBCONSULTA_SQL & ") AS SQL WHERE NUMERO_ALMACEN = @NUMERO_ALMACEN GROUP BY CODIGO, DESCRIPCION_ITEM_VENTA, UNIDAD_MEDIDA_ITEM_VENTA ORDER BY DESCRIPCION_ITEM_VENTA"
                    Using da As New SqlClient.SqlDataAdapter(SQL, cn)
                        ' The warehouse is kept in a field so that dg2_RowEnter filters movements
                        ' by the same warehouse as the items list.
                        numero_almacen_actual = dg1.Rows(e.RowIndex).Cells("dgc1Numero").Value.ToString
                        da.SelectCommand.Parameters.AddWithValue("@NUMERO_ALMACEN", numero_almacen_actual)
                        ' Fill appends rows, so clearing first stops items from the previously
                        ' selected warehouse from remaining.
                        ds.TABLA_ITEMS_VENTA.Clear()
                        da.Fill(ds.TABLA_ITEMS_VENTA)
                        dg2.AutoGenerateColumns = False
                        dg2.DataSource = ds.TABLA_ITEMS_VENTA
                    End Using
                End Using
            Else
                ds.TABLA_ITEMS_VENTA.Clear()
                dg2.AutoGenerateColumns = False
                dg2.DataSource = Nothing
            End If
        Else
            ds.TABLA_ITEMS_VENTA.Clear()
            dg2.AutoGenerateColumns = False
            dg2.DataSource = Nothing
        End If

    End Sub

    Private Sub dg2_RowEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg2.RowEnter

        Dim SQL As String

        ' numero_almacen_actual stays Nothing until a dg1 row has been entered, so no movement
        ' query runs before that.
        If numero_almacen_actual IsNot Nothing Then
            If dg2.Rows.Count > 0 Then
                If e.RowIndex < dg2.Rows.Count Then
                    Using cn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER)
                        SQL = "SELECT * FROM (" & PARAMETRO_SUBCONSULTA_SQL & ") AS T WHERE NUMERO_ALMACEN = @NUMERO_ALMACEN AND CODIGO = @CODIGO ORDER BY FECHA, NUMERO1, LETRA, NUMERO2"
                        Using da As New SqlClient.SqlDataAdapter(SQL, cn)
                            ' The warehouse is the one last entered in dg1, since dg1.CurrentRow may not have moved yet.
                            da.SelectCommand.Parameters.AddWithValue("@NUMERO_ALMACEN", numero_almacen_actual)
                            da.SelectCommand.Parameters.AddWithValue("@CODIGO", dg2.Rows(e.RowIndex).Cells("dgc2Codigo").Value.ToString)
                            ' A fresh table on each row entry means dg3 shows only the current
                            ' item's movements.
                            Dim dt As New DataTable
                            da.Fill(dt)
                            dg3.AutoGenerateColumns = False
                            dg3.DataSource = dt
                        End Using
                    End Using
                Else
                    dg3.AutoGenerateColumns = False
                    dg3.DataSource = Nothing

                End If
            Else
                dg3.AutoGenerateColumns = False
                dg3.DataSource = Nothing
            End If
        Else
            dg3.AutoGenerateColumns = False
            dg3.DataSource = Nothing
        End If

        ' The count is refreshed after every branch, so it always matches what dg3 holds.
        RegistrosToolStripStatusLabel2.Text = dg3.Rows.Count & " REGISTROS"

    End Sub

    Private Sub cmdSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSalir.Click

        Me.Close()

    End Sub
End Class

' Shows a three-level drill-down over the sales delivery-note rows returned by a caller-supplied
' subquery: establishments, then each establishment's items with summed quantity, then the
' documents for one item. The caller must set PARAMETRO_SUBCONSULTA_SQL and lv before the form
' loads, because Load reads both. Load fills dg1, entering a dg1 row refills dg2, and entering a
' dg2 row refills dg3. The establishment picked in dg1 is kept in numero_establecimiento_actual so
' the dg2 handler can filter by it.
Imports System.Drawing.Printing
Imports System.Data.SqlClient

Imports GALBERIX.Generales
Imports GALBERIX.GeneradorListados

Imports Fenix_Datos_GT.mDB
Imports Fenix_Datos_GT.mVariablesGlobales

Public Class frmListados_movimientos_ventas_remitos_por_item_establecimiento

    ''' <summary>
    ''' This text is pasted as a derived table into every query here, so it must yield
    ''' NUMERO_ESTABLECIMIENTO, DESCRIPCION_ESTABLECIMIENTO, CODIGO, DESCRIPCION_ITEM_VENTA,
    ''' UNIDAD_MEDIDA_ITEM_VENTA, CANTIDAD, FECHA, NUMERO1, LETRA and NUMERO2.
    ''' </summary>
    Public PARAMETRO_SUBCONSULTA_SQL As String
    ''' <summary>
    ''' Only its checked items are read, and each one's SubItems(1) text is taken as an
    ''' establishment number.
    ''' </summary>
    Public lv As ListView
    Public ds As New DataSetListados_movimientos_ventas_remitos_por_item
    ''' <summary>
    ''' Stays Nothing until dg1 enters a row, so dg2_RowEnter can tell whether any establishment has
    ''' been chosen yet.
    ''' </summary>
    Private numero_establecimiento_actual As String

    Sub New()
        ' Llamada necesaria para el diseñador.
        InitializeComponent()
        'CODIGO 
        Dim DataGridViewCellStyle As New DataGridViewCellStyle
        DataGridViewCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        ' Quantities in dg2 are right-aligned using the shared quantity format.
        DataGridViewCellStyle.Format = FORMATO_CANTIDAD()
        dgc2Cantidad.DefaultCellStyle = DataGridViewCellStyle
    End Sub

    Private Sub frmListadosMovimientosVentasFacturasItems_pantalla_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Runs one query per checked establishment, each appending to the same table; a checked
        ' number with no rows in the subquery adds nothing.
        For Each li As ListViewItem In lv.CheckedItems
            Dim SQL As String
            SQL = "SELECT NUMERO_ESTABLECIMIENTO AS NUMERO, DESCRIPCION_ESTABLECIMIENTO AS DESCRIPCION FROM (" + PARAMETRO_SUBCONSULTA_SQL + ") AS VENTAS_REMITOS" + " WHERE  NUMERO_ESTABLECIMIENTO = @NUMERO_ESTABLECIMIENTO" + " GROUP BY NUMERO_ESTABLECIMIENTO, DESCRIPCION_ESTABLECIMIENTO"
            Using da As New SqlDataAdapter(SQL, CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                da.SelectCommand.Parameters.AddWithValue("@NUMERO_ESTABLECIMIENTO", li.SubItems(1).Text)
                da.Fill(ds.TABLA_ESTABLECIMIENTOS)
            End Using
        Next


        Dim bs1 As New BindingSource
        bs1.DataSource = ds.TABLA_ESTABLECIMIENTOS
        ' Sorting happens in the binding source, because the per-establishment queries arrive in
        ' check order rather than number order.
        bs1.Sort = "NUMERO"
        dg1.AutoGenerateColumns = False
        dg1.DataSource = bs1
    End Sub

    Private Sub dg1_RowEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg1.RowEnter
        ' An empty grid or a row index past the end both clear the item table and unbind dg2, so
        ' stale items never stay visible.
        If dg1.Rows.Count > 0 Then
            If e.RowIndex < dg1.Rows.Count Then
                Using CNx As New SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                    Dim SQL As String
                    SQL = "SELECT CODIGO, DESCRIPCION_ITEM_VENTA AS DESCRIPCION, UNIDAD_MEDIDA_ITEM_VENTA AS UNIDAD_MEDIDA, SUM(CANTIDAD) AS SUM_CANTIDAD" + _
                    " FROM (" + PARAMETRO_SUBCONSULTA_SQL + ") AS SQL WHERE NUMERO_ESTABLECIMIENTO = @NUMERO_ESTABLECIMIENTO" + _
                    " GROUP BY CODIGO, DESCRIPCION_ITEM_VENTA, UNIDAD_MEDIDA_ITEM_VENTA" + _
                    " ORDER BY DESCRIPCION_ITEM_VENTA"
                    Using da As New SqlDataAdapter(SQL, CNx)
                        ' The branch is kept for dg2_RowEnter, since dg1.CurrentRow may not have moved yet.
                        numero_establecimiento_actual = dg1.Rows(e.RowIndex).Cells("dgc1Numero").Value.ToString
                        da.SelectCommand.Parameters.AddWithValue("@NUMERO_ESTABLECIMIENTO", numero_establecimiento_actual)
                        ' Fill appends rows, so without this clear the items of the previously
                        ' selected establishment would be mixed in.
                        ds.TABLA_ITEMS_VENTA.Clear()
                        da.Fill(ds.TABLA_ITEMS_VENTA)
                        dg2.AutoGenerateColumns = False
                        ' The establishment number is stored before this rebinding, so a dg2
                        ' RowEnter raised by it filters by the new establishment.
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
        'no pongo elseif xq si ejecuto el rowenter de la primera grilla las 2 columnas va a estar en nothing 
        'al estar nothing el elseif qdaria como un true
        'entonces simplemente evaluo con el numero_establecimiento_actual si es nothing o no
        If numero_establecimiento_actual Is Nothing = False Then
            If dg2.Rows.Count > 0 Then
                If e.RowIndex < dg2.Rows.Count Then
                    Using CNx As New SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                        Dim SQL As String
                        ' A new table is created on every row entry, so dg3 never accumulates
                        ' documents from an earlier item.
                        Dim tabla_comprobantes As New DataTable
                        SQL = "SELECT * FROM (" + PARAMETRO_SUBCONSULTA_SQL + ") AS T" + " WHERE NUMERO_ESTABLECIMIENTO = @NUMERO_ESTABLECIMIENTO AND CODIGO = @CODIGO" + _
                        " ORDER BY FECHA, NUMERO1, LETRA, NUMERO2"
                        Using da As New SqlDataAdapter(SQL, CNx)
                            da.SelectCommand.Parameters.AddWithValue("@NUMERO_ESTABLECIMIENTO", numero_establecimiento_actual)
                            ' The item code comes from the entered dg2 row, while the
                            ' establishment comes from the stored field.
                            da.SelectCommand.Parameters.AddWithValue("@CODIGO", dg2.Rows(e.RowIndex).Cells("dgc2Codigo").Value.ToString)
                            da.Fill(tabla_comprobantes)
                            dg3.AutoGenerateColumns = False
                            dg3.DataSource = tabla_comprobantes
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
        ' The count is refreshed after every branch, so an unbound dg3 shows 0 REGISTROS.
        RegistrosToolStripStatusLabel2.Text = dg3.Rows.Count & " REGISTROS"
    End Sub

    Private Sub cmdSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSalir.Click
        Me.Close()
    End Sub

End Class

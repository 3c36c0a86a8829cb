' Shows a three-level drill-down over sales rows that the caller supplies as an SQL subquery. On
' load, the seller grid gets the sellers checked in the caller's ListView. Entering a seller row
' fills the item totals grid for that seller. Entering an item row then lists that seller's
' individual rows for the item code. The caller must set PARAMETRO_SUBCONSULTA_SQL and lv before
' the form loads, because Load reads both.
Imports Fenix_Datos_GT.mDB
Imports Fenix_Datos_GT.mVariablesGlobales
Imports System.Data.SqlClient

Public Class frmListados_movimientos_ventas_remitos_por_vendedor

    ''' <summary>
    ''' Holds the seller and item tables that back dg1 and dg2; the detail grid uses its own table
    ''' instead.
    ''' </summary>
    Public ds As New DataSetListados_movimientos_ventas_remitos_por_item
    ''' <summary>
    ''' Set each time a seller row is entered; while it is Nothing, dg2_RowEnter does nothing.
    ''' </summary>
    Private numero_vendedor_actual As String

    Public Sub New()
        ' Llamada necesaria para el Diseñador de Windows Forms.
        InitializeComponent()

        ' Right-aligns the quantity column and formats it with FORMATO_CANTIDAD.
        Dim DataGridViewCellStyle23 As New DataGridViewCellStyle()

        DataGridViewCellStyle23.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle23.Format = FORMATO_CANTIDAD()

        dgc2Cantidad.DefaultCellStyle = DataGridViewCellStyle23
    End Sub

    ''' <summary>
    ''' Wrapped verbatim as a derived table in all three queries, so it must expose NUMERO_VENDEDOR,
    ''' NOMBRE_VENDEDOR, CODIGO, CANTIDAD, FECHA, NUMERO1, LETRA and NUMERO2, plus the description
    ''' and unit columns.
    ''' </summary>
    Public PARAMETRO_SUBCONSULTA_SQL As String

    Public lv As ListView

    Private Sub frmListadosMovimientosVentasFacturasItems_pantalla_Load(sender As Object, e As EventArgs) Handles Me.Load

        ' Runs one query per checked item, taking the seller number from its second subitem. Each
        ' Fill appends to TABLA_VENDEDORES, and a seller with no rows in the subquery adds
        ' nothing.
        For Each ITEM As ListViewItem In lv.CheckedItems

            Dim SQL_VENDEDORES As String
            SQL_VENDEDORES = "SELECT NUMERO_VENDEDOR AS NUMERO, NOMBRE_VENDEDOR AS NOMBRE FROM (" & PARAMETRO_SUBCONSULTA_SQL & ") AS VENTAS_REMITOS WHERE  NUMERO_VENDEDOR = @NUMERO_VENDEDOR GROUP BY NUMERO_VENDEDOR, NOMBRE_VENDEDOR"

            Using DA_CLIENTE As New SqlDataAdapter(SQL_VENDEDORES, CADENA_CONEXION_SQLSERVER(Integer.MinValue))

                DA_CLIENTE.SelectCommand.Parameters.AddWithValue("@NUMERO_VENDEDOR", ITEM.SubItems(1).Text)
                DA_CLIENTE.Fill(ds.TABLA_VENDEDORES)

            End Using
        Next

        Dim bs_VENDEDORES As New BindingSource
        bs_VENDEDORES.DataSource = ds.TABLA_VENDEDORES
        ' The name sort is applied here, so the order the sellers were filled in does not matter.
        bs_VENDEDORES.Sort = "NOMBRE"

        dg1.AutoGenerateColumns = False
        dg1.DataSource = bs_VENDEDORES


    End Sub

    Private Sub dg1_RowEnter(sender As Object, e As DataGridViewCellEventArgs) Handles dg1.RowEnter

        ' Fill appends, so the previous seller's items are cleared first to keep them from piling
        ' up.
        ds.TABLA_ITEMS_VENTA.Clear()

        If dg1.Rows.Count > 0 Then

            If e.RowIndex < dg1.Rows.Count Then
                Using CN As New SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))

                    Dim SQL_ITEMS_VENTA As String

                    SQL_ITEMS_VENTA = "SELECT " & _
                "CODIGO, " & _
                "DESCRIPCION_ITEM_VENTA AS DESCRIPCION, " & _
                "UNIDAD_MEDIDA_ITEM_VENTA AS UNIDAD_MEDIDA, " & _
                "SUM(CANTIDAD) AS SUM_CANTIDAD " & _
                "FROM (" & PARAMETRO_SUBCONSULTA_SQL & ") AS SQL " & _
                "WHERE NUMERO_VENDEDOR = @NUMERO_VENDEDOR " & _
                "GROUP BY CODIGO, DESCRIPCION_ITEM_VENTA, UNIDAD_MEDIDA_ITEM_VENTA " & _
                "ORDER BY DESCRIPCION_ITEM_VENTA"

                    Using DA As New SqlDataAdapter(SQL_ITEMS_VENTA, CN)
                        ' Saved so that the item-level query uses the seller last entered.
                        numero_vendedor_actual = dg1.Rows(e.RowIndex).Cells("dgc1Numero").Value.ToString
                        DA.SelectCommand.Parameters.AddWithValue("@NUMERO_VENDEDOR", numero_vendedor_actual)
                        DA.Fill(ds.TABLA_ITEMS_VENTA)

                        dg2.AutoGenerateColumns = False
                        dg2.DataSource = ds.TABLA_ITEMS_VENTA
                    End Using
                End Using
            End If
        End If

    End Sub

    Private Sub dg2_RowEnter(sender As Object, e As DataGridViewCellEventArgs) Handles dg2.RowEnter

        If numero_vendedor_actual IsNot Nothing Then
            If dg2.Rows.Count > 0 Then
                If e.RowIndex < dg2.Rows.Count Then
                    Using CN As New SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                        Dim SQL3 As String
                        ' SELECT * returns every subquery column; AutoGenerateColumns is off, so
                        ' only dg3's designed columns whose DataPropertyName matches are shown.
                        SQL3 = "SELECT * FROM (" & PARAMETRO_SUBCONSULTA_SQL & ") AS T " & _
                            "WHERE NUMERO_VENDEDOR = @NUMERO_VENDEDOR " & _
                            "AND CODIGO = @CODIGO " & _
                            "ORDER BY FECHA, NUMERO1, LETRA, NUMERO2"

                        Using DA As New SqlDataAdapter(SQL3, CN)

                            ' The seller is the one last entered in dg1, since dg1.CurrentRow may not have moved yet.
                            DA.SelectCommand.Parameters.AddWithValue("@NUMERO_VENDEDOR", numero_vendedor_actual)
                            DA.SelectCommand.Parameters.AddWithValue("@CODIGO", dg2.Rows(e.RowIndex).Cells("dgc2Codigo").Value.ToString)

                            ' A new table on each entry replaces the previous detail rows, so
                            ' nothing needs clearing.
                            Dim dt As New DataTable
                            DA.Fill(dt)
                            dg3.AutoGenerateColumns = False
                            dg3.DataSource = dt

                            ' Shows how many detail rows the chosen item has.
                            RegistrosToolStripStatusLabel2.Text = dt.Rows.Count & " REGISTROS"
                        End Using
                    End Using
                Else
                    ' An out-of-range row or an empty item grid leaves the detail grid empty.
                    dg3.AutoGenerateColumns = False
                    dg3.DataSource = Nothing
                End If
            Else
                dg3.AutoGenerateColumns = False
                dg3.DataSource = Nothing
            End If
        End If


    End Sub

    Private Sub cmdSalir_Click(sender As Object, e As EventArgs) Handles cmdSalir.Click
        ' Closing the form ends the view; ds is not cleared here.
        Me.Close()
    End Sub

End Class

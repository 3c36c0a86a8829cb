''' <summary>
''' Shows a three-level drill-down of weighbridge tickets for the purchase records listed in ds: one
''' row per purchase invoice with its supplier data and net weight, then the per-cuadrillero
''' subtotals of the selected invoice, then the individual tickets. Every query wraps the
''' caller-supplied SQL_TIQUES_BASCULA text as a derived table, so the caller must set that field,
''' ds and PARAMETRO_CODIGO_MATERIA_PRIMA before the form loads. Load fills dg1. Entering a dg1 row
''' fills dg2, and entering a dg2 row fills dg3. dg1 and dg2 each end with a TOTAL row, and entering
''' that row clears the next grid instead of querying.
''' </summary>
Public Class frmListados_movimientos_compras_tiques_por_liquidacion_por_cuadrillero_pantalla
    Public SQL_TIQUES_BASCULA As String
    Public PARAMETRO_CODIGO_MATERIA_PRIMA As String

    Public ds As DataSetListados_movimientos_tiques_por_liquidacion_y_cuadrillero

    Private Sub frmListados_movimientos_compras_cuadrillero_por_proveedores_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim dt As New DataTable
        Dim sentencia As String

        ' One query runs per REGISTRO. Fill appends to the same dt each time, and the result
        ' carries no key, so a REGISTRO listed twice produces its invoice rows twice and counts
        ' them twice in the total.
        For Each REGISTRO As DataSetListados_movimientos_tiques_por_liquidacion_y_cuadrillero.TABLA_REGISTROSRow In ds.TABLA_REGISTROS
            ' Grouping by every selected column collapses the many ticket rows of an invoice into
            ' one header row per distinct combination of these values.
            sentencia = "SELECT REGISTRO_COMPRAS_FACTURAS, FECHA_COMPRAS_FACTURAS, NUMERO1_COMPRAS_FACTURAS, LETRA_COMPRAS_FACTURAS, NUMERO2_COMPRAS_FACTURAS, NUMERO_PROVEEDOR, NUMERO_DOCUMENTO_TABLA_PROVEEDORES, NOMBRE_PROVEEDOR, DESCRIPCION_TIPOS_DOCUMENTO_PROVEEDORES, DESCRIPCION_TIPOS_CONDICION_IVA_PROVEEDORES, DESCRIPCION_COMPRAS_FACTURAS FROM (" & SQL_TIQUES_BASCULA & ") AS TIQUES_BASCULA WHERE REGISTRO_COMPRAS_FACTURAS = @REGISTRO_FILTRO GROUP BY  REGISTRO_COMPRAS_FACTURAS, FECHA_COMPRAS_FACTURAS, NUMERO1_COMPRAS_FACTURAS, LETRA_COMPRAS_FACTURAS, NUMERO2_COMPRAS_FACTURAS, NUMERO_PROVEEDOR, NUMERO_DOCUMENTO_TABLA_PROVEEDORES, NOMBRE_PROVEEDOR, DESCRIPCION_TIPOS_DOCUMENTO_PROVEEDORES, DESCRIPCION_TIPOS_CONDICION_IVA_PROVEEDORES, DESCRIPCION_COMPRAS_FACTURAS"
            Using da As New SqlClient.SqlDataAdapter(sentencia, Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                da.SelectCommand.Parameters.AddWithValue("@REGISTRO_FILTRO", REGISTRO.REGISTRO)
                da.Fill(dt)
            End Using
        Next

        ' These two columns do not come from the query. They are added after all fills and set row
        ' by row below.
        dt.Columns.Add("UNIDAD_MEDIDA", GetType(String))
        dt.Columns.Add("PESO_NETO2", GetType(Decimal))

        For Each ROW As DataRow In dt.Rows
            ' Every row gets the same unit, because the lookup depends only on
            ' PARAMETRO_CODIGO_MATERIA_PRIMA.
            ROW("UNIDAD_MEDIDA") = Fenix_Datos_GT.oTABLA_ITEMS_VENTA.SELECT_UNIDAD_MEDIDA(PARAMETRO_CODIGO_MATERIA_PRIMA, Nothing)
            ' A separate connection and a SUM query run for each invoice row. This gives the
            ' invoice's total net weight across all its tickets.
            Using cn As New SqlClient.SqlConnection(Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                cn.Open()
                Dim comando As String = "SELECT SUM(PESO_NETO2) FROM (" & SQL_TIQUES_BASCULA & ") AS TIQUES_FACTURAS WHERE REGISTRO_COMPRAS_FACTURAS = @REGISTRO_FILTRO"
                Using cmd As New SqlClient.SqlCommand(comando, cn)
                    cmd.Parameters.AddWithValue("@REGISTRO_FILTRO", ROW("REGISTRO_COMPRAS_FACTURAS"))
                    Dim dr As SqlClient.SqlDataReader = cmd.ExecuteReader
                    If dr.Read Then
                        ROW("PESO_NETO2") = dr(0)
                    Else
                        ROW("PESO_NETO2") = 0
                    End If
                    dr.Close()
                End Using
            End Using
        Next

        'SUMA LOS TOTALES
        '---------------------------------------------------------------------------------------------
        Dim TOTAL_PESO_NETO2 As Decimal
        ' For example, invoice weights of 100 and 250 give a TOTAL_PESO_NETO2 of 350.
        For i As Integer = 0 To dt.Rows.Count - 1
            TOTAL_PESO_NETO2 += dt.Rows(i).Item("PESO_NETO2")
        Next

        ' The total row is added last, with only the name and weight set. The grid styling below
        ' and the RowEnter checks rely on it being the final row.
        Dim ROW_TOTALES As DataRow = dt.NewRow
        ROW_TOTALES("NOMBRE_PROVEEDOR") = "TOTAL"
        ROW_TOTALES("PESO_NETO2") = TOTAL_PESO_NETO2
        dt.Rows.Add(ROW_TOTALES)
        '---------------------------------------------------------------------------------------------

        dg1.AutoGenerateColumns = False
        dg1.DataSource = dt
        For Each DGC As DataGridViewColumn In dg1.Columns
            DGC.SortMode = DataGridViewColumnSortMode.NotSortable
        Next
        ' Rows.Count - 1 addresses the TOTAL row appended above.
        dg1.Rows(dg1.Rows.Count - 1).DefaultCellStyle.BackColor = Fenix_Datos_GT.mCONSTANTES.CONST_COLOR_BACKCOLOR_TOTAL
        dg1.Rows(dg1.Rows.Count - 1).DefaultCellStyle.ForeColor = Fenix_Datos_GT.mCONSTANTES.CONST_COLOR_FORECOLOR_TOTAL
        ' If ds had no records, row 0 is the TOTAL row itself, and dg1_RowEnter then clears dg2
        ' because the grid holds only one row.
        dg1.CurrentCell = dg1.Rows(0).Cells(0)
    End Sub

    Private Sub frmListados_movimientos_compras_cuadrillero_por_proveedores_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub

    Private Sub dg1_RowEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg1.RowEnter
        Dim dt As New DataTable
        Dim sentencia As String

        ' A count of 1 means the grid holds only the TOTAL row, so there is no invoice to expand.
        If dg1.Rows.Count > 1 Then
            ' The last index is the TOTAL row. For example, with 3 invoices plus the total,
            ' entering index 3 clears dg2.
            If e.RowIndex < dg1.Rows.Count - 1 Then
                ' Tickets are summed per cuadrillero within the chosen invoice and ordered by
                ' name, then number. This is the level shown in dg2.
                sentencia = "SELECT TIQUES_BASCULA.REGISTRO_COMPRAS_FACTURAS, TIQUES_BASCULA.NUMERO_CUADRILLERO, TIQUES_BASCULA.NOMBRE_CUADRILLERO2, TIQUES_BASCULA.NUMERO_DOCUMENTO_TABLA_CUADRILLEROS, TIQUES_BASCULA.UNIDAD_MEDIDA_MATERIA_PRIMA, SUM(TIQUES_BASCULA.PESO_NETO2) AS PESO_NETO2 FROM (" & SQL_TIQUES_BASCULA & ") AS TIQUES_BASCULA WHERE REGISTRO_COMPRAS_FACTURAS = @REGISTRO_FILTRO GROUP BY TIQUES_BASCULA.REGISTRO_COMPRAS_FACTURAS, TIQUES_BASCULA.NUMERO_CUADRILLERO, TIQUES_BASCULA.NOMBRE_CUADRILLERO2, TIQUES_BASCULA.NUMERO_DOCUMENTO_TABLA_CUADRILLEROS, TIQUES_BASCULA.UNIDAD_MEDIDA_MATERIA_PRIMA ORDER BY TIQUES_BASCULA.NOMBRE_CUADRILLERO2, TIQUES_BASCULA.NUMERO_CUADRILLERO"
                Using da As New SqlClient.SqlDataAdapter(sentencia, Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                    ' The filter value is read from the grid cell of the entered row, not from dt.
                    da.SelectCommand.Parameters.AddWithValue("@REGISTRO_FILTRO", dg1.Rows(e.RowIndex).Cells("dgc1Registro").Value)
                    da.Fill(dt)
                End Using

                'SUMA LOS TOTALES
                '---------------------------------------------------------------------------------------------
                Dim TOTAL_PESO_NETO2 As Decimal
                For i As Integer = 0 To dt.Rows.Count - 1
                    TOTAL_PESO_NETO2 += dt.Rows(i).Item("PESO_NETO2")
                Next

                ' As in Load, the total row is appended after summing, so it sits last for the
                ' styling and the dg2_RowEnter checks.
                Dim ROW_TOTALES As DataRow = dt.NewRow
                ROW_TOTALES("NOMBRE_CUADRILLERO2") = "TOTAL"
                ROW_TOTALES("PESO_NETO2") = TOTAL_PESO_NETO2
                dt.Rows.Add(ROW_TOTALES)
                '---------------------------------------------------------------------------------------------

                dg2.AutoGenerateColumns = False
                dg2.DataSource = dt
                dg2.Rows(dg2.Rows.Count - 1).DefaultCellStyle.BackColor = Fenix_Datos_GT.mCONSTANTES.CONST_COLOR_BACKCOLOR_TOTAL
                dg2.Rows(dg2.Rows.Count - 1).DefaultCellStyle.ForeColor = Fenix_Datos_GT.mCONSTANTES.CONST_COLOR_FORECOLOR_TOTAL
                For Each DGC As DataGridViewColumn In dg2.Columns
                    DGC.SortMode = DataGridViewColumnSortMode.NotSortable
                Next
                ' Making the first dg2 row current lets its tickets load into dg3 through
                ' dg2_RowEnter.
                dg2.CurrentCell = dg2.Rows(0).Cells(1)
            Else
                dg2.AutoGenerateColumns = False
                dg2.DataSource = Nothing
            End If
        Else
            dg2.AutoGenerateColumns = False
            dg2.DataSource = Nothing
        End If
    End Sub

    Private Sub dg2_RowEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg2.RowEnter
        If dg2.Rows.Count > 1 Then
            ' Entering dg2's TOTAL row, which has no invoice or cuadrillero values, clears dg3
            ' instead of querying.
            If e.RowIndex < dg2.Rows.Count - 1 Then
                Dim dt As New DataTable
                Dim sentencia As String

                ' Both filters come from the entered dg2 row, so dg3 lists every ticket of one
                ' cuadrillero on one invoice.
                sentencia = "SELECT * FROM (" & SQL_TIQUES_BASCULA & ") AS TIQUES_BASCULA WHERE TIQUES_BASCULA.REGISTRO_COMPRAS_FACTURAS = @REGISTRO_FILTRO AND TIQUES_BASCULA.NUMERO_CUADRILLERO = @CUADRILLERO_FILTRO"
                Using da As New SqlClient.SqlDataAdapter(sentencia, Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                    da.SelectCommand.Parameters.AddWithValue("@REGISTRO_FILTRO", dg2.Rows(e.RowIndex).Cells("dgc2Registro_compra_factura").Value)
                    da.SelectCommand.Parameters.AddWithValue("@CUADRILLERO_FILTRO", dg2.Rows(e.RowIndex).Cells("dgc2Numero_cuadrillero").Value)
                    da.Fill(dt)
                    Dim bs As New BindingSource
                    bs.DataSource = dt
                    ' The sort is applied in memory by the BindingSource. FECHA, NUMERO_BASCULA
                    ' and NUMERO_TIQUE must be present in the SQL_TIQUES_BASCULA result, otherwise
                    ' setting Sort throws.
                    bs.Sort = "FECHA, NUMERO_BASCULA, NUMERO_TIQUE"
                    dg3.AutoGenerateColumns = False
                    dg3.DataSource = bs
                End Using
            Else
                dg3.AutoGenerateColumns = False
                dg3.DataSource = Nothing
            End If
        Else
            dg3.AutoGenerateColumns = False
            dg3.DataSource = Nothing
        End If
    End Sub

End Class

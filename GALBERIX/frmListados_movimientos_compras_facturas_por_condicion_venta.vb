' Summarises purchase invoices by sale-condition code and lists the invoices of whichever code is
' selected. On load, one aggregate query per code in dtChecked runs over the caller's subquery
' PARAMETRO_SUBCONSULTASQL, giving one summary row per code in dg1 plus a final TOTAL row.
' Entering a dg1 row re-queries the same subquery for that code's detail rows and shows them in
' dg2. The caller must set PARAMETRO_SUBCONSULTASQL and dtChecked before the form loads.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT.mCONSTANTES
Imports Fenix_Datos_GT.mDB

Public Class frmListados_movimientos_compras_facturas_por_condicion_venta

    ''' <summary>
    ''' Spliced verbatim inside FROM ( ... ) in both queries, so it must be a complete SELECT
    ''' exposing CONDICION_VENTA, the IMPORTE_* columns and the columns named in the detail ORDER
    ''' BY.
    ''' </summary>
    Public PARAMETRO_SUBCONSULTASQL As String
    Public dtChecked As DataSetListados_movimientos_compras_facturas_por_condicion_venta.TIPOS_CONDICION_VENTADataTable
    Public PARAMETRO_FECHA_CONTABLE_DESDE As Date
    Public PARAMETRO_FECHA_CONTABLE_HASTA As Date

    Private dtDATAGRID1 As New DataSetListados_movimientos_compras_facturas_por_condicion_venta.DATAGRID1DataTable
    ''' <summary>
    ''' Untyped table whose columns come from the first Fill; it is reused for every row change and
    ''' only its rows are cleared.
    ''' </summary>
    Private dtDATAGRID2 As New DataTable

    Private Sub frmListadosMovimientosMovimientoValores_pantalla_pantalla_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        'DATAGRID 1
        dg1.AutoGenerateColumns = False
        dg1.DataSource = dtChecked

        For Each drC As DataSetListados_movimientos_compras_facturas_por_condicion_venta.TIPOS_CONDICION_VENTARow In dtChecked.Rows
            Dim dtTMP_QUERY As New DataTable
            Dim drTMP_QUERY As DataRow
            Using cnSQLSERVER As New SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                Dim QUERY_SQLSERVER As String
                ' An aggregate without GROUP BY always returns exactly one row, so Rows(0) below
                ' exists, and ISNULL turns the NULL sums of a code with no invoices into 0.
                QUERY_SQLSERVER = "SELECT COUNT(*) AS CANTIDAD_REGISTROS, ISNULL(SUM(IMPORTE_GRAVADO), 0) AS SUM_GRAVADO, ISNULL(SUM(IMPORTE_IVA), 0) AS SUM_IVA, ISNULL(SUM(IMPORTE_EXENTO), 0) AS SUM_EXENTO, ISNULL(SUM(IMPORTE_NO_GRAVADO), 0) AS SUM_NO_GRAVADO, ISNULL(SUM(IMPORTE_PERCEPCION_IVA), 0) AS SUM_PERCEPCION_IVA, ISNULL(SUM(IMPORTE_PERCEPCION_IIBB), 0) AS SUM_PERCEPCION_IIBB, ISNULL(SUM(IMPORTE_PERCEPCION_MUNICIPAL), 0) AS SUM_PERCEPCION_MUNICIPAL, ISNULL(SUM(IMPORTE_PERCEPCION_NACIONAL), 0) AS SUM_PERCEPCION_NACIONAL, ISNULL(SUM(IMPORTE_IMPUESTOS_INTERNOS), 0) AS SUM_IMPUESTO_INTERNO, ISNULL(SUM(IMPORTE_PAGO_A_CUENTA_IVA), 0) AS SUM_PAGO_A_CUENTA_IVA, ISNULL(SUM(IMPORTE_OTROS_TRIBUTOS), 0) AS SUM_OTROS_TRIBUTOS, ISNULL(SUM(IMPORTE_TOTAL), 0) AS SUM_TOTAL FROM (" & PARAMETRO_SUBCONSULTASQL & ") AS COMPRAS_FACTURAS WHERE CONDICION_VENTA = @CONDICION_VENTA"
                Using daTMP_QUERY As New SqlDataAdapter(QUERY_SQLSERVER, cnSQLSERVER)
                    ' The code goes in as a parameter; only the subquery text is concatenated.
                    daTMP_QUERY.SelectCommand.Parameters.AddWithValue("@CONDICION_VENTA", drC.TIPO)
                    daTMP_QUERY.Fill(dtTMP_QUERY)
                    drTMP_QUERY = dtTMP_QUERY.Rows(0)
                End Using
            End Using
            Dim drDATAGRID1 As DataSetListados_movimientos_compras_facturas_por_condicion_venta.DATAGRID1Row
            drDATAGRID1 = dtDATAGRID1.NewDATAGRID1Row
            drDATAGRID1.TIPO = drC.TIPO
            drDATAGRID1.DESCRIPCION = drC.DESCRIPCION
            drDATAGRID1.SUM_GRAVADO = drTMP_QUERY.Item("SUM_GRAVADO")
            drDATAGRID1.SUM_IVA = drTMP_QUERY.Item("SUM_IVA")
            drDATAGRID1.SUM_EXENTO = drTMP_QUERY.Item("SUM_EXENTO")
            drDATAGRID1.SUM_NO_GRAVADO = drTMP_QUERY.Item("SUM_NO_GRAVADO")
            drDATAGRID1.SUM_PERCEPCION_IVA = drTMP_QUERY.Item("SUM_PERCEPCION_IVA")
            drDATAGRID1.SUM_PERCEPCION_IIBB = drTMP_QUERY.Item("SUM_PERCEPCION_IIBB")
            drDATAGRID1.SUM_PERCEPCION_MUNICIPAL = drTMP_QUERY.Item("SUM_PERCEPCION_MUNICIPAL")
            drDATAGRID1.SUM_PERCEPCION_NACIONAL = drTMP_QUERY.Item("SUM_PERCEPCION_NACIONAL")
            drDATAGRID1.SUM_IMPUESTO_INTERNO = drTMP_QUERY.Item("SUM_IMPUESTO_INTERNO")
            drDATAGRID1.SUM_PAGO_A_CUENTA_IVA = drTMP_QUERY.Item("SUM_PAGO_A_CUENTA_IVA")
            drDATAGRID1.SUM_OTROS_TRIBUTOS = drTMP_QUERY.Item("SUM_OTROS_TRIBUTOS")
            drDATAGRID1.SUM_TOTAL = drTMP_QUERY.Item("SUM_TOTAL")
            dtDATAGRID1.Rows.Add(drDATAGRID1)
        Next

        ' TIPO is left unset on this row, which is why dg1_RowEnter never queries it.
        Dim drDATAGRID1_TOTALES As DataSetListados_movimientos_compras_facturas_por_condicion_venta.DATAGRID1Row
        drDATAGRID1_TOTALES = dtDATAGRID1.NewDATAGRID1Row
        drDATAGRID1_TOTALES.DESCRIPCION = "TOTAL"
        ' Zeroes every column from index 2 on so the CDec additions below never meet DBNull; the
        ' loops assume each of these columns is a decimal sum.
        For I = 2 To dtDATAGRID1.Columns.Count - 1 Step 1
            drDATAGRID1_TOTALES.Item(I) = 0
        Next
        ' The totals row is added only after this loop, so it is not summed into itself; for
        ' SUM_TOTAL values 100 and 50 it ends with 150.
        For Each drC As DataSetListados_movimientos_compras_facturas_por_condicion_venta.DATAGRID1Row In dtDATAGRID1.Rows
            For I = 2 To dtDATAGRID1.Columns.Count - 1 Step 1
                drDATAGRID1_TOTALES.Item(I) = CDec(drDATAGRID1_TOTALES.Item(I)) + CDec(drC.Item(I))
            Next
        Next
        dtDATAGRID1.Rows.Add(drDATAGRID1_TOTALES)

        'DATAGRID_1
        dg1.AutoGenerateColumns = False
        dg1.DataSource = dtDATAGRID1
        For Each C As DataGridViewColumn In dg1.Columns
            C.SortMode = DataGridViewColumnSortMode.NotSortable
        Next

        ' The TOTAL row was added last, so the last grid row gets the total colours.
        dg1.Rows(dg1.Rows.Count - 1).DefaultCellStyle.BackColor = CONST_COLOR_BACKCOLOR_TOTAL
        dg1.Rows(dg1.Rows.Count - 1).DefaultCellStyle.ForeColor = CONST_COLOR_FORECOLOR_TOTAL

        ' Selects the first row, so dg2 shows the first code's detail once dg1_RowEnter fires for
        ' it.
        dg1.CurrentCell = dg1.Rows(0).Cells(0)

    End Sub


    Private Sub cmdSalir_Click(sender As Object, e As EventArgs) Handles cmdSalir.Click
        Me.Close()
    End Sub

    Private Sub dg1_RowEnter(sender As Object, e As DataGridViewCellEventArgs) Handles dg1.RowEnter

        'DATAGRID_2
        If dg1.Rows.Count > 1 Then
            ' The last row is TOTAL; with 3 codes, row indexes 0 to 2 load detail and index 3
            ' clears dg2.
            If e.RowIndex < dg1.Rows.Count - 1 Then
                Using cnSQLSERVER As New SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                    cnSQLSERVER.Open()
                    Dim QUERY_DATAGRID2 As String
                    QUERY_DATAGRID2 = "SELECT * FROM (" & PARAMETRO_SUBCONSULTASQL & ") AS COMPRAS_FACTURAS WHERE COMPRAS_FACTURAS.CONDICION_VENTA = @CONDICION_VENTA ORDER BY COMPRAS_FACTURAS.FECHA_CONTABLE, COMPRAS_FACTURAS.NOMBRE, COMPRAS_FACTURAS.TIPO_COMPROBANTE, COMPRAS_FACTURAS.NUMERO1, COMPRAS_FACTURAS.NUMERO2"
                    Using daDATAGRID2 As New SqlDataAdapter(QUERY_DATAGRID2, cnSQLSERVER)
                        daDATAGRID2.SelectCommand.Parameters.AddWithValue("@CONDICION_VENTA", dg1.Rows(e.RowIndex).Cells("dgc1Tipo").Value)
                        ' Clears old rows so the previous code's detail does not pile up; the
                        ' columns from the first Fill stay.
                        dtDATAGRID2.Rows.Clear()
                        daDATAGRID2.Fill(dtDATAGRID2)
                        dg2.AutoGenerateColumns = False
                        dg2.DataSource = dtDATAGRID2
                    End Using
                End Using
            Else
                dtDATAGRID2.Rows.Clear()
                dg2.AutoGenerateColumns = False
                dg2.DataSource = Nothing
            End If
        Else
            ' Reached when dg1 holds only the TOTAL row, as with an empty dtChecked; dg2 stays
            ' bound to the now empty table.
            dtDATAGRID2.Rows.Clear()
            dg2.AutoGenerateColumns = False
            dg2.DataSource = dtDATAGRID2
        End If

    End Sub

End Class

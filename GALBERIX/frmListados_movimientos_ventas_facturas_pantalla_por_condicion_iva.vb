' Shows, for each checked tax condition in a caller-supplied list, sums of sales amounts from a
' caller-supplied subquery, adds a TOTAL row, and fills a detail grid with the individual
' documents of whichever summary row the user enters. The caller must set lv and
' PARAMETRO_SQL_SUBCONSULTA before the form loads, since Load reads both and RowEnter reuses the
' subquery. Entering a row triggers the detail query, and the status bar then shows the detail row
' count.
Imports System.Data.SqlClient

Public Class frmListados_movimientos_ventas_facturas_pantalla_por_condicion_iva
    Public lv As ListView
    ''' <summary>
    ''' Embedded as a derived table in both queries, so it must expose CONDICION_IVA, ANULADO and
    ''' every amount column referenced.
    ''' </summary>
    Public PARAMETRO_SQL_SUBCONSULTA As String
    Private ds As DataSetListados_movimientos_ventas_facturas_registros_facturas = New DataSetListados_movimientos_ventas_facturas_registros_facturas()
    Private Sub frmListados_movimientos_ventas_facturas_pantalla_por_condicion_iva_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        For Each lvwItem As ListViewItem In lv.CheckedItems
            ' One query per checked item; voided rows (ANULADO not 0) add zero, ISNULL turns an
            ' empty sum into 0, and the GROUP BY yields at most one row per condition.
            Dim PARAMETRO_SQL As String = "SELECT CONDICION_IVA AS TIPO, DESCRIPCION_CONDICION_IVA AS DESCRIPCION, ISNULL(SUM(CASE WHEN ANULADO = 0 THEN IMPORTE_GRAVADO ELSE 0 END), 0) AS SUM_GRAVADO, ISNULL(SUM(CASE WHEN ANULADO = 0 THEN IMPORTE_EXENTO ELSE 0 END), 0) AS SUM_EXENTO, ISNULL(SUM(CASE WHEN ANULADO = 0 THEN IMPORTE_IVA ELSE 0 END), 0) AS SUM_IVA, ISNULL(SUM(CASE WHEN ANULADO = 0 THEN IMPORTE_NO_GRAVADO ELSE 0 END), 0) AS SUM_NO_GRAVADO, ISNULL(SUM(CASE WHEN ANULADO = 0 THEN IMPORTE_PERCEPCION_IVA ELSE 0 END), 0) AS SUM_PERCEPCION_IVA, ISNULL(SUM(CASE WHEN ANULADO = 0 THEN IMPORTE_PERCEPCION_IIBB ELSE 0 END), 0) AS SUM_PERCEPCION_IIBB, ISNULL(SUM(CASE WHEN ANULADO = 0 THEN IMPORTE_PERCEPCION_MUNICIPAL ELSE 0 END), 0) AS SUM_PERCEPCION_MUNICIPAL, ISNULL(SUM(CASE WHEN ANULADO = 0 THEN IMPORTE_IMPUESTOS_INTERNOS ELSE 0 END), 0) AS SUM_IMPUESTO_INTERNO, ISNULL(SUM(CASE WHEN ANULADO = 0 THEN IMPORTE_IMPUESTO_ICLYGN ELSE 0 END), 0) AS SUM_IMPUESTO_ICLYGN, ISNULL(SUM(CASE WHEN ANULADO = 0 THEN IMPORTE_IMPUESTO_TH ELSE 0 END), 0) AS SUM_IMPUESTO_TH, ISNULL(SUM(CASE WHEN ANULADO = 0 THEN IMPORTE_PERCEPCION_IVA_NO_CATEGORIZADO ELSE 0 END), 0) AS SUM_PERCEPCION_IVA_NO_CATEGORIZADO, ISNULL(SUM(CASE WHEN ANULADO = 0 THEN IMPORTE_TASA_FORESTAL ELSE 0 END), 0) AS SUM_TASA_FORESTAL, ISNULL(SUM(CASE WHEN ANULADO = 0 THEN IMPORTE_TOTAL ELSE 0 END), 0) AS SUM_TOTAL FROM (" & PARAMETRO_SQL_SUBCONSULTA & ") AS SQL WHERE CONDICION_IVA = @CONDICION_IVA GROUP BY CONDICION_IVA, DESCRIPCION_CONDICION_IVA"
            Using da As SqlDataAdapter = New SqlDataAdapter(PARAMETRO_SQL, Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                da.SelectCommand.Parameters.AddWithValue("@CONDICION_IVA", lvwItem.SubItems(1).Text)
                ' Each Fill appends to the same table, so the summary accumulates one row per
                ' checked condition.
                da.Fill(ds.TABLA_CONDICION_IVA)
            End Using
        Next
        Dim dr As DataSetListados_movimientos_ventas_facturas_registros_facturas.TABLA_CONDICION_IVARow
        dr = ds.TABLA_CONDICION_IVA.NewTABLA_CONDICION_IVARow
        dr.DESCRIPCION = "TOTAL"
        ' Columns from index 2 on are treated as the numeric sums (0 and 1 are TIPO and
        ' DESCRIPCION); zeroing them first lets the CDec additions start from a value.
        For i As Integer = 2 To ds.TABLA_CONDICION_IVA.Columns.Count - 1 Step +1
            dr.Item(i) = 0
        Next
        ' dr is not yet in the table, so the TOTAL row never sums itself; rows with SUM_TOTAL 100
        ' and 50 give TOTAL 150.
        For Each ROW1 As DataSetListados_movimientos_ventas_facturas_registros_facturas.TABLA_CONDICION_IVARow In ds.TABLA_CONDICION_IVA
            For i As Integer = 2 To ds.TABLA_CONDICION_IVA.Columns.Count - 1 Step +1
                dr.Item(i) = CDec(dr.Item(i)) + CDec(ROW1.Item(i))
            Next
        Next
        ds.TABLA_CONDICION_IVA.AddTABLA_CONDICION_IVARow(dr)

        dg1.AutoGenerateColumns = False
        dg1.DataSource = ds.TABLA_CONDICION_IVA
        For Each Columna As DataGridViewColumn In dg1.Columns
            Columna.SortMode = DataGridViewColumnSortMode.NotSortable
        Next
        ' The TOTAL row was appended last, so the last grid row gets the total colors.
        dg1.Rows(dg1.Rows.Count - 1).DefaultCellStyle.BackColor = Fenix_Datos_GT.mCONSTANTES.CONST_COLOR_BACKCOLOR_TOTAL
        dg1.Rows(dg1.Rows.Count - 1).DefaultCellStyle.ForeColor = Fenix_Datos_GT.mCONSTANTES.CONST_COLOR_FORECOLOR_TOTAL

        ' Rows(0) exists even with no conditions, because the TOTAL row is always added.
        dg1.CurrentCell = dg1.Rows(0).Cells(0)

    End Sub

    Private Sub cmdSalir_Click(sender As Object, e As EventArgs) Handles cmdSalir.Click
        Me.Close()
    End Sub

    Private Sub dg1_RowEnter(sender As Object, e As DataGridViewCellEventArgs) Handles dg1.RowEnter
        ' With a single row only TOTAL is present, so there is nothing to drill into and the
        ' detail is cleared.
        If dg1.Rows.Count > 1 Then
            ' The last row is TOTAL, which has no condition code to filter on.
            If e.RowIndex < dg1.Rows.Count - 1 Then
                Using CON As SqlConnection = New SqlConnection(Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                    CON.Open()
                    ' Excludes comprobante type 1001 and orders by date, then the number and type
                    ' fields.
                    Dim PARAMETRO_SQL As String = "SELECT * FROM (" & PARAMETRO_SQL_SUBCONSULTA & ") AS VENTAS_FACTURAS WHERE VENTAS_FACTURAS.TIPO_COMPROBANTE <> " & CStr(1001) & " AND VENTAS_FACTURAS.CONDICION_IVA = @CONDICION_IVA ORDER BY VENTAS_FACTURAS.FECHA, VENTAS_FACTURAS.NUMERO1, VENTAS_FACTURAS.TIPO_COMPROBANTE, VENTAS_FACTURAS.NUMERO2"
                    Using da As SqlDataAdapter = New SqlDataAdapter(PARAMETRO_SQL, CON)
                        ' The condition code comes from the entered row's dgc1Tipo cell.
                        da.SelectCommand.Parameters.AddWithValue("@CONDICION_IVA", dg1.Rows(e.RowIndex).Cells("dgc1Tipo").Value.ToString)
                        Dim dt As DataTable = New DataTable
                        da.Fill(dt)
                        dg2.AutoGenerateColumns = False
                        dg2.DataSource = dt
                    End Using
                End Using
            Else
                dg2.AutoGenerateColumns = False
                dg2.DataSource = Nothing
            End If
        Else
            dg2.AutoGenerateColumns = False
            dg2.DataSource = Nothing
        End If

        ' Runs after every branch so the label matches the detail grid whether it was filled or
        ' cleared.
        Totaliza()
    End Sub


    Private Sub Totaliza()
        RegistrosToolStripStatusLabel2.Text = "REGISTROS: " & dg2.Rows.Count.ToString
    End Sub

End Class

' Builds a month-by-month summary of purchase invoices and a detail list for the month the user
' selects. On load, each month key in dtMeses is sent as a parameter to an aggregate query over
' the caller's subquery. The sums are copied into a DTGRID1 row, and a TOTAL row adding up every
' numeric column is appended before binding dg1. Entering a month row in dg1 fills dg2 with that
' month's invoices, while the TOTAL row clears dg2. PARAMETRO_SUBCONSULTASQL and dtMeses must be
' set before the form loads, because Load reads them at once.
Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.mCONSTANTES

Public Class frmListados_movimientos_compras_facturas_por_mes

    ''' <summary>
    ''' Inserted as text into a derived table, so it must expose FECHA_CONTABLE, every IMPORTE_*
    ''' column, NOMBRE, NUMERO1 and NUMERO2.
    ''' </summary>
    Public PARAMETRO_SUBCONSULTASQL As String
    ''' <summary>
    ''' Each MES value must match the key the queries build: four-digit year, slash, two-digit
    ''' month.
    ''' </summary>
    Public dtMeses As DataSetListados_movimientos_compras_facturas_por_mes.MESDataTable
    Public PARAMETRO_FECHA_CONTABLE_DESDE As Date
    Public PARAMETRO_FECHA_CONTABLE_HASTA As Date

    ''' <summary>
    ''' Column 0 is MES and every later column is a numeric sum, which the TOTAL loop relies on when
    ''' it starts at index 1.
    ''' </summary>
    Dim dtDATAGRID1 As New DataSetListados_movimientos_compras_facturas_por_mes.DTGRID1DataTable
    ''' <summary>
    ''' Untyped and reused on every row change; its columns come from the subquery on the first
    ''' Fill.
    ''' </summary>
    Dim dtDATAGRID2 As New DataTable


    Private Sub frmListadosMovimientosMovimientoValores_pantalla_pantalla_Load(sender As Object, e As EventArgs) Handles Me.Load

        dg1.AutoGenerateColumns = False
        ' Temporary binding, replaced by dtDATAGRID1 once the sums are built.
        dg1.DataSource = dtMeses

        Dim drDATAGRID1 As DataSetListados_movimientos_compras_facturas_por_mes.DTGRID1Row = dtDATAGRID1.NewDTGRID1Row

        For Each drMES As DataSetListados_movimientos_compras_facturas_por_mes.MESRow In dtMeses.Rows

            Dim dt As New DataTable
            Dim dr As DataRow

            Using cn As SqlClient.SqlConnection = New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER())
                Dim SELECTSQL As String = ""
                ' STR pads the number, so LTRIM strips it, and RIGHT('00'+'3',2) turns month 3
                ' into '03'. COUNT(*) without GROUP BY always returns one row, so Rows(0) exists.
                ' ISNULL gives 0 for empty months, so the typed decimal assignments below don't
                ' get DBNull.
                SELECTSQL = "SELECT COUNT(*) AS CANTIDAD_REGISTROS, " +
                "ISNULL(SUM(IMPORTE_GRAVADO), 0) AS SUM_GRAVADO, " +
                "ISNULL(SUM(IMPORTE_IVA), 0) AS SUM_IVA, " +
                "ISNULL(SUM(IMPORTE_EXENTO), 0) AS SUM_EXENTO, " +
                "ISNULL(SUM(IMPORTE_NO_GRAVADO), 0) AS SUM_NO_GRAVADO, " +
                "ISNULL(SUM(IMPORTE_PERCEPCION_IVA), 0) AS SUM_PERCEPCION_IVA, " +
                "ISNULL(SUM(IMPORTE_PERCEPCION_IIBB), 0) AS SUM_PERCEPCION_IIBB, " +
                "ISNULL(SUM(IMPORTE_PERCEPCION_MUNICIPAL), 0) AS SUM_PERCEPCION_MUNICIPAL, " +
                "ISNULL(SUM(IMPORTE_PERCEPCION_NACIONAL), 0) AS SUM_PERCEPCION_NACIONAL, " +
                "ISNULL(SUM(IMPORTE_IMPUESTOS_INTERNOS), 0) AS SUM_IMPUESTO_INTERNO, " +
                "ISNULL(SUM(IMPORTE_PAGO_A_CUENTA_IVA), 0) AS SUM_PAGO_A_CUENTA_IVA, " +
                "ISNULL(SUM(IMPORTE_OTROS_TRIBUTOS), 0) AS SUM_OTROS_TRIBUTOS, " +
                "ISNULL(SUM(IMPORTE_TOTAL), 0) AS SUM_TOTAL FROM (" + PARAMETRO_SUBCONSULTASQL + ") AS COMPRAS_FACTURAS " +
                "WHERE LTRIM(STR(YEAR(COMPRAS_FACTURAS.FECHA_CONTABLE))) + '/' + RIGHT('00' + LTRIM(STR(MONTH(COMPRAS_FACTURAS.FECHA_CONTABLE))), 2) = @MES"

                Using da As SqlClient.SqlDataAdapter = New SqlClient.SqlDataAdapter(SELECTSQL, cn)
                    da.SelectCommand.Parameters.AddWithValue("@MES", drMES.MES)
                    da.Fill(dt)
                    dr = dt.Rows(0)
                End Using
            End Using

            drDATAGRID1 = dtDATAGRID1.NewDTGRID1Row
            drDATAGRID1.MES = drMES.MES
            drDATAGRID1.SUM_GRAVADO = dr.Item("SUM_GRAVADO")
            drDATAGRID1.SUM_IVA = dr.Item("SUM_IVA")
            drDATAGRID1.SUM_EXENTO = dr.Item("SUM_EXENTO")
            drDATAGRID1.SUM_NO_GRAVADO = dr.Item("SUM_NO_GRAVADO")
            drDATAGRID1.SUM_PERCEPCION_IVA = dr.Item("SUM_PERCEPCION_IVA")
            drDATAGRID1.SUM_PERCEPCION_IIBB = dr.Item("SUM_PERCEPCION_IIBB")
            drDATAGRID1.SUM_PERCEPCION_MUNICIPAL = dr.Item("SUM_PERCEPCION_MUNICIPAL")
            drDATAGRID1.SUM_PERCEPCION_NACIONAL = dr.Item("SUM_PERCEPCION_NACIONAL")
            drDATAGRID1.SUM_IMPUESTO_INTERNO = dr.Item("SUM_IMPUESTO_INTERNO")
            drDATAGRID1.SUM_PAGO_A_CUENTA_IVA = dr.Item("SUM_PAGO_A_CUENTA_IVA")
            drDATAGRID1.SUM_OTROS_TRIBUTOS = dr.Item("SUM_OTROS_TRIBUTOS")
            drDATAGRID1.SUM_TOTAL = dr.Item("SUM_TOTAL")
            dtDATAGRID1.AddDTGRID1Row(drDATAGRID1)
        Next

        ' TOTAL starts at zero and is added to the table only after the loop, so it never counts
        ' itself. For example, SUM_IVA values of 10 and 5 give 15.
        drDATAGRID1 = dtDATAGRID1.NewDTGRID1Row
        drDATAGRID1.MES = "TOTAL"
        For i As Integer = 1 To dtDATAGRID1.Columns.Count - 1
            drDATAGRID1.Item(i) = 0
        Next

        For Each dr As DataSetListados_movimientos_compras_facturas_por_mes.DTGRID1Row In dtDATAGRID1
            For i As Integer = 1 To dtDATAGRID1.Columns.Count - 1
                drDATAGRID1.Item(i) = CDec(drDATAGRID1.Item(i)) + CDec(dr.Item(i))
            Next
        Next

        dtDATAGRID1.Rows.Add(drDATAGRID1)

        'Muestra al dg1.
        dg1.AutoGenerateColumns = False
        dg1.DataSource = dtDATAGRID1

        ' With sorting off, TOTAL stays the last row, which the colouring and the RowEnter check
        ' depend on.
        For Each dgc As DataGridViewColumn In dg1.Columns
            dgc.SortMode = DataGridViewColumnSortMode.NotSortable
        Next

        'Color de fila TOTAL.
        dg1.Rows(dg1.Rows.Count - 1).DefaultCellStyle.BackColor = CONST_COLOR_BACKCOLOR_TOTAL
        dg1.Rows(dg1.Rows.Count - 1).DefaultCellStyle.ForeColor = CONST_COLOR_FORECOLOR_TOTAL

        ' Moving to row 0 raises RowEnter, so dg2 opens showing the first month's invoices.
        dg1.CurrentCell = dg1.Rows(0).Cells(0)

    End Sub

    Private Sub cmdSalir_Click(sender As Object, e As EventArgs) Handles cmdSalir.Click
        Me.Close()
    End Sub

    Private Sub dg1_RowEnter(sender As Object, e As DataGridViewCellEventArgs) Handles dg1.RowEnter

        ' More than one row means at least one month row exists besides TOTAL.
        If dg1.Rows.Count > 1 Then

            ' The last index is the TOTAL row, which has no month key to filter by.
            If e.RowIndex < dg1.Rows.Count - 1 Then

                Dim SELECTSQL As String = "SELECT * FROM (" + PARAMETRO_SUBCONSULTASQL + ") AS COMPRAS_FACTURAS" +
                " WHERE LTRIM(STR(YEAR(COMPRAS_FACTURAS.FECHA_CONTABLE))) + '/' + RIGHT('00' + LTRIM(STR(MONTH(COMPRAS_FACTURAS.FECHA_CONTABLE))), 2) = @MES" +
                " ORDER BY COMPRAS_FACTURAS.FECHA_CONTABLE," +
                " COMPRAS_FACTURAS.NOMBRE," +
                " COMPRAS_FACTURAS.NUMERO1, COMPRAS_FACTURAS.NUMERO2"

                Using da As New SqlClient.SqlDataAdapter(SELECTSQL, mDB.CADENA_CONEXION_SQLSERVER())
                    ' Passes the grid's MES text as the parameter, so it matches the same key
                    ' format used in the aggregate query.
                    da.SelectCommand.Parameters.AddWithValue("@MES", dg1.Rows(e.RowIndex).Cells("dgc1Mes").Value.ToString)

                    ' Fill appends rows, so clearing first stops the previous month's invoices
                    ' from building up.
                    dtDATAGRID2.Rows.Clear()
                    da.Fill(dtDATAGRID2)

                    dg2.AutoGenerateColumns = False
                    dg2.DataSource = dtDATAGRID2

                End Using
            Else

                dtDATAGRID2.Rows.Clear()

                dg2.AutoGenerateColumns = False
                ' Unbinds dg2 so nothing appears for TOTAL; it is bound again the next time a
                ' month row is entered.
                dg2.DataSource = Nothing

                Exit Sub

            End If
        Else
            'Asigna el DataSource.
            dtDATAGRID2.Rows.Clear()
            ' With only the TOTAL row present, dg2 stays bound to the emptied table.
            dg2.AutoGenerateColumns = False
            dg2.DataSource = dtDATAGRID2
        End If

    End Sub

End Class

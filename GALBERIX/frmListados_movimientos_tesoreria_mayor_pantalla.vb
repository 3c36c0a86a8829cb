' Builds an on-screen treasury ledger summary. For each account in the caller's table it queries
' the balance before the start date and the debit and credit sums inside the date range, then
' fills the typed CUENTAS table with one row per account plus a final TOTAL row, shown in dg1.
' Entering an account row loads that account's entries for the same range and filter into dg2.
' TotalizaCuenta then writes a running balance on each entry and fills the footer boxes. The
' caller must set the account table, both dates and SQL_WHERE before Load runs, because RowEnter
' reuses the dates and the filter.
#Region "Imports"

Imports Fenix_Datos_GT.mDB
Imports Fenix_Datos_GT.mCONSTANTES

#End Region

Public Class frmListados_movimientos_tesoreria_mayor_pantalla

#Region "Variables"

    ''' <summary>
    ''' Load reads the CODIGO and DESCRIPCION columns from each row of this table.
    ''' </summary>
    Public PARAMETRO_DATATABLE_CUENTAS As DataTable
    Public dtChecked As DataSetListados_movimientos_tesoreria_mayores.CUENTASDataTable
    ''' <summary>
    ''' Appended verbatim after a trailing AND in both queries, so it must hold a complete SQL
    ''' condition.
    ''' </summary>
    Public SQL_WHERE As String = CONST_FILTRO_NULO
    ''' <summary>
    ''' Both range queries cast FECHA to DATE, so the range includes the whole of both end days; the
    ''' opening-balance query takes entries before this date.
    ''' </summary>
    Public PARAMETRO_FECHA_DESDE As Date
    Public PARAMETRO_FECHA_HASTA As Date
    ''' <summary>
    ''' Holds one row per account followed by the TOTAL row; dg1 is bound to it, and RowEnter treats
    ''' the last grid row as the total.
    ''' </summary>
    Dim dtCUENTAS As New DataSetListados_movimientos_tesoreria_mayores.CUENTASDataTable
    ''' <summary>
    ''' Replaced on every RowEnter and read by TotalizaCuenta, so it always holds the entries of the
    ''' account last entered.
    ''' </summary>
    Dim dtRegistros As New DataTable

#End Region


    Private Sub frmListadosMovimientosMovimientoValores_pantalla_pantalla_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' One connection serves the queries for every account.
        Using cnLocal As New SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))

            cnLocal.Open()

            For Each dr As DataRow In PARAMETRO_DATATABLE_CUENTAS.Rows

                ' Net debit minus credit of all non-voided entries dated before FECHA_DESDE;
                ' unlike the range query, this one does not apply SQL_WHERE.
                Dim strSqlSaldoInicial As String = "SELECT ISNULL(SUM(IMPORTE_DEBE - IMPORTE_HABER), 0) FROM ASIENTOS_TESORERIA_IMPUTACIONES " &
                                                   "INNER JOIN ASIENTOS_TESORERIA ON ASIENTOS_TESORERIA.REGISTRO_CUIT = ASIENTOS_TESORERIA_IMPUTACIONES.REGISTRO_CUIT AND ASIENTOS_TESORERIA.NUMERO_LOCAL = ASIENTOS_TESORERIA_IMPUTACIONES.NUMERO_LOCAL AND ASIENTOS_TESORERIA.REGISTRO = ASIENTOS_TESORERIA_IMPUTACIONES.REGISTRO " &
                                                   "WHERE ASIENTOS_TESORERIA.REGISTRO_CUIT = @REGISTRO_CUIT And ASIENTOS_TESORERIA.ANULADO = 0 And ASIENTOS_TESORERIA_IMPUTACIONES.CODIGO_CUENTA = @CODIGO_CUENTA And ASIENTOS_TESORERIA.FECHA < @FECHA_DESDE"

                ' The opening balance is a scalar subquery sharing the same parameters, so one
                ' result row carries all three figures.
                Dim strSQL As String =
                                    "SELECT " &
                                    "(" & strSqlSaldoInicial & ") AS SUM_SALDO_INICIAL, " &
                                    "ISNULL(SUM(IMPORTE_DEBE), 0) AS SUM_DEBE, " &
                                    "ISNULL(SUM(IMPORTE_HABER), 0) AS SUM_HABER " &
                                    "FROM ASIENTOS_TESORERIA_IMPUTACIONES " &
                                    "INNER JOIN ASIENTOS_TESORERIA ON ASIENTOS_TESORERIA.REGISTRO_CUIT = ASIENTOS_TESORERIA_IMPUTACIONES.REGISTRO_CUIT AND ASIENTOS_TESORERIA.NUMERO_LOCAL = ASIENTOS_TESORERIA_IMPUTACIONES.NUMERO_LOCAL AND ASIENTOS_TESORERIA.REGISTRO = ASIENTOS_TESORERIA_IMPUTACIONES.REGISTRO " &
                                    "INNER JOIN TABLA_CUENTAS_TESORERIA ON TABLA_CUENTAS_TESORERIA.REGISTRO_CUIT = ASIENTOS_TESORERIA_IMPUTACIONES.REGISTRO_CUIT AND TABLA_CUENTAS_TESORERIA.CODIGO = ASIENTOS_TESORERIA_IMPUTACIONES.CODIGO_CUENTA " &
                                    "WHERE ASIENTOS_TESORERIA_IMPUTACIONES.REGISTRO_CUIT = @REGISTRO_CUIT AND " &
                                    "ASIENTOS_TESORERIA.ANULADO = 0 AND " &
                                    "CAST(ASIENTOS_TESORERIA.FECHA AS DATE) >= @FECHA_DESDE AND " &
                                    "CAST(ASIENTOS_TESORERIA.FECHA AS DATE) <= @FECHA_HASTA AND " &
                                    "ASIENTOS_TESORERIA_IMPUTACIONES.CODIGO_CUENTA = @CODIGO_CUENTA AND " &
                                    SQL_WHERE

                Using daLocal1 As New SqlClient.SqlDataAdapter(strSQL, cnLocal)

                    daLocal1.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                    daLocal1.SelectCommand.Parameters.AddWithValue("@CODIGO_CUENTA", dr("CODIGO"))
                    ' Both dates are sent as yyyyMMdd strings, which SQL Server converts when
                    ' comparing with dates.
                    daLocal1.SelectCommand.Parameters.AddWithValue("@FECHA_DESDE", PARAMETRO_FECHA_DESDE.ToString("yyyyMMdd"))
                    daLocal1.SelectCommand.Parameters.AddWithValue("@FECHA_HASTA", Format(PARAMETRO_FECHA_HASTA, "yyyyMMdd"))

                    Dim dt As New DataTable

                    daLocal1.Fill(dt)

                    ' An aggregate without GROUP BY returns exactly one row even when nothing
                    ' matches, so Rows(0) exists, and ISNULL turns empty sums into zero.
                    Dim newRowLocal As DataRow = dt.Rows(0)

                    Dim DEBE As Decimal = If(newRowLocal("SUM_DEBE") IsNot DBNull.Value, CDec(newRowLocal("SUM_DEBE")), 0)
                    Dim HABER As Decimal = If(newRowLocal("SUM_HABER") IsNot DBNull.Value, CDec(newRowLocal("SUM_HABER")), 0)
                    Dim SALDO_INICIAL As Decimal = If(newRowLocal("SUM_SALDO_INICIAL") IsNot DBNull.Value, CDec(newRowLocal("SUM_SALDO_INICIAL")), 0)

                    Dim newRow As DataSetListados_movimientos_tesoreria_mayores.CUENTASRow = dtCUENTAS.NewCUENTASRow

                    newRow.CODIGO = dr("CODIGO")
                    newRow.DESCRIPCION = dr("DESCRIPCION").ToString
                    newRow.IMPORTE_DEBE = DEBE
                    newRow.IMPORTE_HABER = HABER
                    newRow.IMPORTE_SALDO_INICIAL = SALDO_INICIAL
                    ' Closing balance, e.g. opening 100, debit 50, credit 30 gives 100 + 50 - 30 =
                    ' 120.
                    newRow.IMPORTE_SALDO = SALDO_INICIAL + DEBE - HABER

                    dtCUENTAS.AddCUENTASRow(newRow)

                End Using

            Next

        End Using

        ' The TOTAL row leaves CODIGO unset and is added only after the loop.
        Dim newRow1 As DataSetListados_movimientos_tesoreria_mayores.CUENTASRow = dtCUENTAS.NewCUENTASRow

        newRow1.DESCRIPCION = "TOTAL"
        newRow1.IMPORTE_DEBE = 0
        newRow1.IMPORTE_HABER = 0
        newRow1.IMPORTE_SALDO = 0
        newRow1.IMPORTE_SALDO_INICIAL = 0

        ' Summed before newRow1 is added to the table, so the total is not counted into itself.
        For Each Row As DataSetListados_movimientos_tesoreria_mayores.CUENTASRow In dtCUENTAS

            newRow1.IMPORTE_SALDO_INICIAL += Row.IMPORTE_SALDO_INICIAL
            newRow1.IMPORTE_DEBE += Row.IMPORTE_DEBE
            newRow1.IMPORTE_HABER += Row.IMPORTE_HABER
            newRow1.IMPORTE_SALDO += Row.IMPORTE_SALDO

        Next

        dtCUENTAS.AddCUENTASRow(newRow1)

        dg1.AutoGenerateColumns = False
        dg1.DataSource = dtCUENTAS

        For Each colLocal As DataGridViewColumn In dg1.Columns
            colLocal.SortMode = DataGridViewColumnSortMode.NotSortable
        Next

        ' The last grid row is the TOTAL row, because it was added last.
        dg1.Rows(dg1.Rows.Count - 1).DefaultCellStyle.BackColor = CONST_COLOR_BACKCOLOR_TOTAL
        dg1.Rows(dg1.Rows.Count - 1).DefaultCellStyle.ForeColor = CONST_COLOR_FORECOLOR_TOTAL

        ' Selecting the first cell enters the first row, so RowEnter loads its entries; with no
        ' accounts, that row is TOTAL.
        dg1.CurrentCell = dg1.Rows(0).Cells(0)

    End Sub

    Private Sub dg1_RowEnter(sender As Object, e As DataGridViewCellEventArgs) Handles dg1.RowEnter

        ' A fresh table on each entry prevents a second SALDO_ACUMULADO column from being added to
        ' the previous table.
        dtRegistros = New DataTable

        ' More than one row means at least one account plus TOTAL; otherwise an empty table is
        ' bound and the totals show zero.
        If dg1.Rows.Count > 1 Then

            ' The TOTAL row has no entries of its own, so for it dg2 is cleared and the totals are
            ' reset.
            If e.RowIndex < (dg1.Rows.Count - 1) Then

                Using cnLocal As New SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))

                    cnLocal.Open()

                    Dim strSQL As String =
                        "SELECT  
        ASIENTOS_TESORERIA_IMPUTACIONES.*,  
        ASIENTOS_TESORERIA.DESCRIPCION,  
        ASIENTOS_TESORERIA.FECHA,  
        ASIENTOS_TESORERIA.COMPROBANTE_TIPO,  
        ASIENTOS_TESORERIA.COMPROBANTE_LETRA,  
        ASIENTOS_TESORERIA.COMPROBANTE_NUMERO1,  
        ASIENTOS_TESORERIA.COMPROBANTE_NUMERO2,  
        ASIENTOS_TESORERIA.NOMBRE,  
        TIPOS_MOVIMIENTO_TESORERIA.DESCRIPCION AS DESCRIPCION_TIPO_MOVIMIENTO,
        TIPOS_MEDIO_PAGO.DESCRIPCION AS DESCRIPCION_TIPO_MEDIO_PAGO
        FROM  
        ASIENTOS_TESORERIA_IMPUTACIONES  
        INNER JOIN ASIENTOS_TESORERIA ON ASIENTOS_TESORERIA.REGISTRO_CUIT = ASIENTOS_TESORERIA_IMPUTACIONES.REGISTRO_CUIT AND ASIENTOS_TESORERIA.NUMERO_LOCAL = ASIENTOS_TESORERIA_IMPUTACIONES.NUMERO_LOCAL AND ASIENTOS_TESORERIA.REGISTRO = ASIENTOS_TESORERIA_IMPUTACIONES.REGISTRO  
        LEFT JOIN TABLA_CUENTAS_TESORERIA ON TABLA_CUENTAS_TESORERIA.REGISTRO_CUIT = ASIENTOS_TESORERIA_IMPUTACIONES.REGISTRO_CUIT AND TABLA_CUENTAS_TESORERIA.CODIGO = ASIENTOS_TESORERIA_IMPUTACIONES.CODIGO_CUENTA  
        LEFT JOIN TIPOS_MOVIMIENTO_TESORERIA ON TIPOS_MOVIMIENTO_TESORERIA.TIPO = ASIENTOS_TESORERIA.TIPO_MOVIMIENTO
        LEFT JOIN TIPOS_MEDIO_PAGO ON TIPOS_MEDIO_PAGO.TIPO = ASIENTOS_TESORERIA_IMPUTACIONES.TIPO_MEDIO_PAGO WHERE ASIENTOS_TESORERIA_IMPUTACIONES.REGISTRO_CUIT = @REGISTRO_CUIT AND " &
                    "ASIENTOS_TESORERIA.ANULADO = 0 AND " &
                    "ASIENTOS_TESORERIA_IMPUTACIONES.CODIGO_CUENTA = @CODIGO_CUENTA AND " &
                    "CAST(ASIENTOS_TESORERIA.FECHA AS DATE) >= @FECHA_DESDE AND " &
                    "CAST(ASIENTOS_TESORERIA.FECHA AS DATE) <= @FECHA_HASTA AND " &
                    SQL_WHERE & " " &
                    "ORDER BY " &
                    "ASIENTOS_TESORERIA.FECHA, " &
                    "ASIENTOS_TESORERIA.REGISTRO"

                    Using daLocal1 As New SqlClient.SqlDataAdapter(strSQL, cnLocal)

                        daLocal1.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                        ' The account code comes from the entered dg1 row rather than from
                        ' PARAMETRO_DATATABLE_CUENTAS.
                        daLocal1.SelectCommand.Parameters.AddWithValue("@CODIGO_CUENTA", dg1.Rows(e.RowIndex).Cells("dgc1Codigo").Value.ToString)
                        daLocal1.SelectCommand.Parameters.AddWithValue("@FECHA_DESDE", Format(PARAMETRO_FECHA_DESDE, "yyyyMMdd"))
                        daLocal1.SelectCommand.Parameters.AddWithValue("@FECHA_HASTA", Format(PARAMETRO_FECHA_HASTA, "yyyyMMdd"))

                        daLocal1.Fill(dtRegistros)

                        ' Added empty after Fill; TotalizaCuenta fills it row by row.
                        dtRegistros.Columns.Add("SALDO_ACUMULADO", GetType(Decimal))

                        dg2.AutoGenerateColumns = False
                        dg2.DataSource = dtRegistros

                        ' The rows are ordered by date and then by REGISTRO, so the running
                        ' balance follows that order.
                        TotalizaCuenta(e.RowIndex)

                    End Using

                End Using

            Else

                dg2.AutoGenerateColumns = False
                dg2.DataSource = Nothing

                TotalizaCuenta(-1)

            End If

        Else

            dg2.AutoGenerateColumns = False
            dg2.DataSource = dtRegistros

            TotalizaCuenta(-1)

        End If

    End Sub

    ''' <summary>
    ''' A rowIndex of -1 means no account is selected, so the opening balance is zero and only
    ''' dtRegistros is summed.
    ''' </summary>
    Private Sub TotalizaCuenta(rowIndex As Integer)

        Dim totalDebe_local As Decimal = 0
        Dim totalHaber_local As Decimal = 0
        Dim saldoInicial_local As Decimal = 0

        If rowIndex > -1 Then
            ' The opening balance is read back from the dg1 cell of the entered account, as
            ' computed in Load.
            saldoInicial_local = CDec(dg1.Rows(rowIndex).Cells("dgc1Saldo_inicial").Value)
        Else
            saldoInicial_local = 0
        End If

        Me.Cursor = Cursors.WaitCursor

        For I As Integer = 0 To dtRegistros.Rows.Count - 1

            Dim dr As DataRow = dtRegistros.Rows(I)

            totalDebe_local += CDec(dr("importe_debe"))
            totalHaber_local += CDec(dr("importe_haber"))

            ' Running balance, e.g. opening 100, an entry with debit 20 gives 120, then an entry
            ' with credit 50 gives 70.
            dtRegistros.AsEnumerable.ElementAtOrDefault(I).Item("SALDO_ACUMULADO") = saldoInicial_local + totalDebe_local - totalHaber_local

        Next

        Me.Cursor = Cursors.Default

        txtSaldo_inicial.Text = Format(saldoInicial_local, "#,###,##0.00")
        txtTotal_debe.Text = Format(totalDebe_local, "#,###,##0.00")
        txtTotal_haber.Text = Format(totalHaber_local, "#,###,##0.00")
        ' When entries exist, this matches the SALDO_ACUMULADO of the last row.
        txtTotal_saldo.Text = Format(saldoInicial_local + totalDebe_local - totalHaber_local, "#,###,##0.00")

    End Sub

#Region "Eventos botones"

    ''' <summary>
    ''' Closing the form discards both tables; nothing is written back to the database.
    ''' </summary>
    Private Sub cmdSalir_Click(sender As Object, e As EventArgs) Handles cmdSalir.Click
        Me.Close()
    End Sub

#End Region

End Class

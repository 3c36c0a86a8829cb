' Builds a treasury ledger report for a chosen set of account codes over a date range. LeerDataSet
' queries SQL Server once per account and fills the shared dataset with a totals row per account
' plus that account's individual entry lines, while adding up the opening balances in a shared
' field. ReporteDetallado and ReporteResumido bind that dataset to Crystal Reports documents and
' set their header parameters. Each public entry point calls LeerDataSet first, because the
' builders read only the shared state it leaves, and then shows the result in a modal viewer form.
Imports Fenix_Datos_GT.mDB
Imports Fenix_Datos_GT.oTABLA_CUENTAS_TESORERIA
Imports Fenix_Datos_GT.oTABLA_CUITS

Public Class oListados_movimientos_tesoreria_mayor

    ''' <summary>
    ''' Recreated by every LeerDataSet call, so the report builders must run after it and see only
    ''' the most recent load.
    ''' </summary>
    Private Shared ds As DataSetListados_movimientos_tesoreria_mayores

    ''' <summary>
    ''' Running sum over the selected accounts of (opening debit minus opening credit). For example,
    ''' accounts with 500/200 and 100/300 give 300 + (-200) = 100.
    ''' </summary>
    Private Shared SALDO_INICIAL_TOTAL As Decimal = 0

#Region "Propiedades Publicas"

    ''' <summary>
    ''' Loads the data once and feeds both reports from the same dataset, with the detailed report
    ''' in the first viewer and the summary in the second.
    ''' </summary>
    Public Shared Sub Mostrar(
     ByVal fecha_desde As Date,
     ByVal fecha_hasta As Date,
     ByVal aCuentas() As Short
    )

        LeerDataSet(fecha_desde,
                    fecha_hasta,
                    aCuentas)

        Dim rptDetallado As crListados_movimientos_tesoreria_mayores_detallado
        rptDetallado = ReporteDetallado(fecha_desde,
                                        fecha_hasta)

        Dim rptResumido As crListados_movimientos_tesoreria_mayores_resumido
        rptResumido = ReporteResumido(fecha_desde,
                                      fecha_hasta)

        frmReportesViewerConResumen.crv1.ReportSource = rptDetallado
        frmReportesViewerConResumen.crv2.ReportSource = rptResumido
        frmReportesViewerConResumen.Text = "MAYOR DE TESORERIA"
        frmReportesViewerConResumen.ShowDialog()

    End Sub

    ''' <summary>
    ''' Detailed report only; it still does the full load, including the per-account totals that the
    ''' detailed report also binds.
    ''' </summary>
    Public Shared Sub MostrarDetallado(
     ByVal fecha_desde As Date,
     ByVal fecha_hasta As Date,
     ByVal aCuentas() As Short
    )

        LeerDataSet(fecha_desde,
                    fecha_hasta,
                    aCuentas)

        Dim rpt As crListados_movimientos_tesoreria_mayores_detallado
        rpt = ReporteDetallado(fecha_desde,
                               fecha_hasta)

        frmReportesViewer.crv.ReportSource = rpt
        frmReportesViewer.Text = "MAYOR DE TESORERIA"
        frmReportesViewer.ShowDialog()
        ' The form is disposed once the modal dialog returns.
        frmReportesViewer.Dispose()

    End Sub

    ''' <summary>
    ''' Summary report only; it binds just CUENTAS, but LeerDataSet still loads the entry lines as
    ''' well.
    ''' </summary>
    Public Shared Sub MostrarResumido(
     ByVal fecha_desde As Date,
     ByVal fecha_hasta As Date,
     ByVal aCuentas() As Short
    )

        LeerDataSet(fecha_desde,
                    fecha_hasta,
                    aCuentas)

        Dim rpt As crListados_movimientos_tesoreria_mayores_resumido
        rpt = ReporteResumido(fecha_desde,
                              fecha_hasta)

        frmReportesViewer.crv.ReportSource = rpt
        frmReportesViewer.Text = "MAYOR DE TESORERIA"
        frmReportesViewer.ShowDialog()
        frmReportesViewer.Dispose()

    End Sub

#End Region

#Region "Propiedades Privadas"

    Private Shared Sub LeerDataSet(
     ByVal fecha_desde As Date,
     ByVal fecha_hasta As Date,
     ByVal aCuentas() As Short
    )

        ' Reset first so the total reflects only this call's accounts.
        SALDO_INICIAL_TOTAL = 0

        ' A new dataset discards the rows of any earlier report instead of appending to them.
        ds = New DataSetListados_movimientos_tesoreria_mayores

        ' This connection stays open for the whole loop and serves the detail query; the totals
        ' adapter below opens its own connection from the connection string.
        Using cn As New SqlClient.SqlConnection(Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))

            cn.Open()

            ' Accounts are processed in the given order. An empty array yields no rows and a zero
            ' total, and a repeated code adds its totals row, its lines and its opening balance
            ' twice.
            For i As Integer = 0 To aCuentas.Count - 1

                Dim rowCUENTAS As DataSetListados_movimientos_tesoreria_mayores.CUENTASRow = ds.CUENTAS.NewCUENTASRow()

                ' Subquery for debits dated before fecha_desde, excluding annulled entries. SUM
                ' over no rows gives NULL, which the outer ISNULL turns into 0.
                Dim sqlSaldoInicialImporteDebe As String
                sqlSaldoInicialImporteDebe = "SELECT SUM(IMPORTE_DEBE) " &
                                             "FROM ASIENTOS_TESORERIA_IMPUTACIONES " &
                                             "INNER JOIN ASIENTOS_TESORERIA ON ASIENTOS_TESORERIA.REGISTRO_CUIT = ASIENTOS_TESORERIA_IMPUTACIONES.REGISTRO_CUIT AND ASIENTOS_TESORERIA.NUMERO_LOCAL = ASIENTOS_TESORERIA_IMPUTACIONES.NUMERO_LOCAL AND ASIENTOS_TESORERIA.REGISTRO = ASIENTOS_TESORERIA_IMPUTACIONES.REGISTRO " &
                                             "WHERE ASIENTOS_TESORERIA.REGISTRO_CUIT = @REGISTRO_CUIT AND ASIENTOS_TESORERIA.ANULADO = 0 AND ASIENTOS_TESORERIA_IMPUTACIONES.CODIGO_CUENTA = @CODIGO_CUENTA AND ASIENTOS_TESORERIA.FECHA < @FECHA_DESDE"

                Dim sqlSaldoInicialImporteHaber As String
                sqlSaldoInicialImporteHaber = "SELECT SUM(IMPORTE_HABER) " &
                                              "FROM ASIENTOS_TESORERIA_IMPUTACIONES " &
                                              "INNER JOIN ASIENTOS_TESORERIA ON ASIENTOS_TESORERIA.REGISTRO_CUIT = ASIENTOS_TESORERIA_IMPUTACIONES.REGISTRO_CUIT AND ASIENTOS_TESORERIA.NUMERO_LOCAL = ASIENTOS_TESORERIA_IMPUTACIONES.NUMERO_LOCAL AND ASIENTOS_TESORERIA.REGISTRO = ASIENTOS_TESORERIA_IMPUTACIONES.REGISTRO " &
                                              "WHERE ASIENTOS_TESORERIA.REGISTRO_CUIT = @REGISTRO_CUIT AND ASIENTOS_TESORERIA.ANULADO = 0 AND ASIENTOS_TESORERIA_IMPUTACIONES.CODIGO_CUENTA = @CODIGO_CUENTA AND ASIENTOS_TESORERIA.FECHA < @FECHA_DESDE"

                Dim sqlImportes As String
                ' An aggregate with no GROUP BY always returns exactly one row, so Rows(0) below
                ' exists even when the account had no movement. The lower bound compares the full
                ' FECHA, but the upper bound casts it to DATE, so an entry at 15:30 on the
                ' fecha_hasta day still falls inside the range.
                sqlImportes = "SELECT ISNULL(SUM(IMPORTE_DEBE), 0) AS IMPORTE_DEBE, " &
                              "ISNULL(SUM(IMPORTE_HABER), 0) AS IMPORTE_HABER, " &
                              "ISNULL(SUM(IMPORTE_DEBE - IMPORTE_HABER), 0) AS IMPORTE_SALDO, " &
                              "ISNULL((" & sqlSaldoInicialImporteDebe & "), 0) AS IMPORTE_DEBE_INICIAL, " &
                              "ISNULL((" & sqlSaldoInicialImporteHaber & "), 0) AS IMPORTE_HABER_INICIAL " &
                              "FROM ASIENTOS_TESORERIA_IMPUTACIONES " &
                              "INNER JOIN ASIENTOS_TESORERIA ON ASIENTOS_TESORERIA.REGISTRO_CUIT = ASIENTOS_TESORERIA_IMPUTACIONES.REGISTRO_CUIT AND ASIENTOS_TESORERIA.NUMERO_LOCAL = ASIENTOS_TESORERIA_IMPUTACIONES.NUMERO_LOCAL AND ASIENTOS_TESORERIA.REGISTRO = ASIENTOS_TESORERIA_IMPUTACIONES.REGISTRO " &
                              "WHERE ASIENTOS_TESORERIA_IMPUTACIONES.REGISTRO_CUIT = @REGISTRO_CUIT AND ASIENTOS_TESORERIA.ANULADO = 0 AND ASIENTOS_TESORERIA.FECHA >= @FECHA_DESDE AND CAST(ASIENTOS_TESORERIA.FECHA AS DATE) <= @FECHA_HASTA AND ASIENTOS_TESORERIA_IMPUTACIONES.CODIGO_CUENTA = @CODIGO_CUENTA"

                ' The adapter opens and closes its own connection here. The subqueries reuse the
                ' same four parameters as the outer query.
                Using da As New SqlClient.SqlDataAdapter(sqlImportes, Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))

                    da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", Fenix_Datos_GT.mDB.REGISTRO_CUIT)
                    da.SelectCommand.Parameters.AddWithValue("@FECHA_DESDE", fecha_desde)
                    da.SelectCommand.Parameters.AddWithValue("@FECHA_HASTA", fecha_hasta)
                    da.SelectCommand.Parameters.AddWithValue("@CODIGO_CUENTA", aCuentas(i))

                    Dim dt As New DataTable

                    da.Fill(dt)

                    rowCUENTAS.CODIGO = aCuentas(i)
                    ' The description comes from a separate lookup for each account.
                    rowCUENTAS.DESCRIPCION = Fenix_Datos_GT.oTABLA_CUENTAS_TESORERIA.SELECT_DESCRIPCION(aCuentas(i))
                    rowCUENTAS.IMPORTE_DEBE = CDec(dt.Rows(0)("IMPORTE_DEBE"))
                    rowCUENTAS.IMPORTE_HABER = CDec(dt.Rows(0)("IMPORTE_HABER"))
                    rowCUENTAS.IMPORTE_SALDO = CDec(dt.Rows(0)("IMPORTE_SALDO"))
                    rowCUENTAS.IMPORTE_DEBE_INICIAL = CDec(dt.Rows(0)("IMPORTE_DEBE_INICIAL"))
                    rowCUENTAS.IMPORTE_HABER_INICIAL = CDec(dt.Rows(0)("IMPORTE_HABER_INICIAL"))
                    ' Opening balance is debit minus credit before the range, so 1,000 debit and
                    ' 400 credit give 600.
                    rowCUENTAS.IMPORTE_SALDO_INICIAL = rowCUENTAS.IMPORTE_DEBE_INICIAL - rowCUENTAS.IMPORTE_HABER_INICIAL

                    ds.CUENTAS.AddCUENTASRow(rowCUENTAS)

                    ' The same per-account difference goes into the grand total that is later
                    ' passed to the detailed report.
                    SALDO_INICIAL_TOTAL = SALDO_INICIAL_TOTAL + rowCUENTAS.IMPORTE_DEBE_INICIAL - rowCUENTAS.IMPORTE_HABER_INICIAL

                End Using

                Dim sql As String
                ' Line-level query with the same filters as the totals. Null voucher numbers come
                ' back as 0 through the CASE expressions.
                sql = "SELECT ASIENTOS_TESORERIA.FECHA, " &
                      "ASIENTOS_TESORERIA.COMPROBANTE_TIPO, " &
                      "ASIENTOS_TESORERIA.COMPROBANTE_LETRA, " &
                      "CASE WHEN NOT ASIENTOS_TESORERIA.COMPROBANTE_NUMERO1 IS NULL THEN ASIENTOS_TESORERIA.COMPROBANTE_NUMERO1 ELSE 0 END AS COMPROBANTE_NUMERO1, " &
                      "CASE WHEN NOT ASIENTOS_TESORERIA.COMPROBANTE_NUMERO2 IS NULL THEN ASIENTOS_TESORERIA.COMPROBANTE_NUMERO2 ELSE 0 END AS COMPROBANTE_NUMERO2, " &
                      "ASIENTOS_TESORERIA_IMPUTACIONES.CODIGO_CUENTA, " &
                      "ASIENTOS_TESORERIA.NOMBRE, " &
                      "ASIENTOS_TESORERIA_IMPUTACIONES.REGISTRO_CUIT, " &
                      "ASIENTOS_TESORERIA_IMPUTACIONES.REGISTRO, " &
                      "ASIENTOS_TESORERIA_IMPUTACIONES.RENGLON, " &
                      "ASIENTOS_TESORERIA_IMPUTACIONES.IMPORTE_DEBE, " &
                      "ASIENTOS_TESORERIA_IMPUTACIONES.IMPORTE_HABER, " &
                      "ASIENTOS_TESORERIA_IMPUTACIONES.DETALLE " &
                      "FROM ASIENTOS_TESORERIA_IMPUTACIONES " &
                      "INNER JOIN ASIENTOS_TESORERIA ON ASIENTOS_TESORERIA.REGISTRO_CUIT = ASIENTOS_TESORERIA_IMPUTACIONES.REGISTRO_CUIT AND ASIENTOS_TESORERIA.NUMERO_LOCAL = ASIENTOS_TESORERIA_IMPUTACIONES.NUMERO_LOCAL AND ASIENTOS_TESORERIA.REGISTRO = ASIENTOS_TESORERIA_IMPUTACIONES.REGISTRO " &
                      "WHERE ASIENTOS_TESORERIA_IMPUTACIONES.REGISTRO_CUIT = @REGISTRO_CUIT AND ASIENTOS_TESORERIA.ANULADO = 0 AND ASIENTOS_TESORERIA.FECHA >= @FECHA_DESDE AND CAST(ASIENTOS_TESORERIA.FECHA AS DATE) <= @FECHA_HASTA AND ASIENTOS_TESORERIA_IMPUTACIONES.CODIGO_CUENTA = @CODIGO_CUENTA"

                ' Uses the already open cn, so Fill leaves it open for the next account. Each
                ' iteration appends to the one table, so all accounts' lines share it and are told
                ' apart by CODIGO_CUENTA.
                Using da As New SqlClient.SqlDataAdapter(sql, cn)

                    da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", Fenix_Datos_GT.mDB.REGISTRO_CUIT)
                    da.SelectCommand.Parameters.AddWithValue("@FECHA_DESDE", fecha_desde)
                    da.SelectCommand.Parameters.AddWithValue("@FECHA_HASTA", fecha_hasta)
                    da.SelectCommand.Parameters.AddWithValue("@CODIGO_CUENTA", aCuentas(i))

                    da.Fill(ds.REGISTROS_ASIENTOS_TESORERIA_IMPUTACIONES)

                End Using

            Next

        End Using

    End Sub

    ''' <summary>
    ''' Builds the summary document from CUENTAS alone, so it takes no opening-balance total.
    ''' </summary>
    Private Shared Function ReporteResumido(
     ByVal fecha_desde As Date,
     ByVal fecha_hasta As Date
    ) As crListados_movimientos_tesoreria_mayores_resumido

        Dim rpt As New crListados_movimientos_tesoreria_mayores_resumido

        ' Login data for the report's first data source connection is set before the in-memory
        ' table replaces its data.
        rpt.DataSourceConnections(0).SetConnection(
            Fenix_Datos_GT.mDB.SERVIDOR_SET_CONECTION_CRYSTAL,
            Fenix_Datos_GT.mDB.NOMBRE_BASE_DATOS,
            Fenix_Datos_GT.mDB.INTEGRATED_SECURITY
        )

        rpt.DataSourceConnections(0).SetLogon(
            Fenix_Datos_GT.mDB.LOGIN_NAME_SQLSERVER,
            Fenix_Datos_GT.mDB.PASSWORD_SQLSERVER
        )

        ' Points the report's CUENTAS table at the dataset loaded by LeerDataSet, so an earlier
        ' LeerDataSet call is required.
        rpt.Database.Tables("CUENTAS").SetDataSource(ds.CUENTAS)

        ' Checked after binding and before parameters are set.
        rpt.VerifyDatabase()

        ' Company name and CUIT are looked up from the current REGISTRO_CUIT, the same value that
        ' filtered the queries.
        rpt.SetParameterValue("NOMBRE_EMPRESA", Fenix_Datos_GT.oTABLA_CUITS.SELECT_NOMBRE(Fenix_Datos_GT.mDB.REGISTRO_CUIT))
        rpt.SetParameterValue("CUIT_EMPRESA", Fenix_Datos_GT.oTABLA_CUITS.SELECT_CUIT(Fenix_Datos_GT.mDB.REGISTRO_CUIT))
        rpt.SetParameterValue("FECHA_DESDE", fecha_desde)
        rpt.SetParameterValue("FECHA_HASTA", fecha_hasta)
        rpt.SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)

        Return rpt

    End Function

    ''' <summary>
    ''' Builds the detailed document from both tables, with the lines grouped against their account
    ''' rows inside the report.
    ''' </summary>
    Private Shared Function ReporteDetallado(
     ByVal fecha_desde As Date,
     ByVal fecha_hasta As Date
    ) As crListados_movimientos_tesoreria_mayores_detallado

        Dim rpt As New crListados_movimientos_tesoreria_mayores_detallado

        rpt.DataSourceConnections(0).SetConnection(
            Fenix_Datos_GT.mDB.SERVIDOR_SET_CONECTION_CRYSTAL,
            Fenix_Datos_GT.mDB.NOMBRE_BASE_DATOS,
            Fenix_Datos_GT.mDB.INTEGRATED_SECURITY
        )

        rpt.DataSourceConnections(0).SetLogon(
            Fenix_Datos_GT.mDB.LOGIN_NAME_SQLSERVER,
            Fenix_Datos_GT.mDB.PASSWORD_SQLSERVER
        )

        rpt.Database.Tables("CUENTAS").SetDataSource(ds.CUENTAS)
        ' This table holds every selected account's lines from all loop iterations.
        rpt.Database.Tables("REGISTROS_ASIENTOS_TESORERIA_IMPUTACIONES").SetDataSource(ds.REGISTROS_ASIENTOS_TESORERIA_IMPUTACIONES)

        rpt.VerifyDatabase()

        rpt.SetParameterValue("NOMBRE_EMPRESA", Fenix_Datos_GT.oTABLA_CUITS.SELECT_NOMBRE(Fenix_Datos_GT.mDB.REGISTRO_CUIT))
        rpt.SetParameterValue("CUIT_EMPRESA", Fenix_Datos_GT.oTABLA_CUITS.SELECT_CUIT(Fenix_Datos_GT.mDB.REGISTRO_CUIT))
        rpt.SetParameterValue("FECHA_DESDE", fecha_desde)
        rpt.SetParameterValue("FECHA_HASTA", fecha_hasta)
        ' Supplies the combined opening balance for all accounts, which the per-account rows do
        ' not carry as a single figure.
        rpt.SetParameterValue("SALDO_INICIAL_TOTAL", SALDO_INICIAL_TOTAL)
        rpt.SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)

        Return rpt

    End Function


#End Region


End Class

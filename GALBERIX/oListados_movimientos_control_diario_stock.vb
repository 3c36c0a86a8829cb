' Builds the SQL and the Crystal Reports objects for a stock-movement control listing of one
' warehouse over an inclusive date range, for the company in mDB.REGISTRO_CUIT. SQL returns one
' row per sale item that has a movement line with ANULADO = 0 in that warehouse and range, with
' opening stock, period ins and outs, and minimum and maximum stock. SQL_ASIENTOS_STOCK_ITEMS
' supplies the per-line movement query, which SQL uses only as its EXISTS filter. crDetallado and
' crResumido run no query: they bind a dataset the caller has already filled, point the report
' connections at mDB's server, verify, then set header parameters.
Imports CrystalDecisions.CrystalReports.Engine
Imports Fenix_Datos_GT

Public Class oListados_movimientos_control_diario_stock

    ''' <summary>
    ''' Returns one row per movement line in the warehouse and date range, with CANTIDAD signed as
    ''' ingreso minus egreso (ingreso 5, egreso 2 gives 3). Family, warehouse and movement-type
    ''' descriptions come through LEFT JOINs, so a line whose lookup row is missing is kept with
    ''' NULL descriptions; headers with ANULADO other than 0 are excluded.
    ''' </summary>
    Private Shared Function SQL_ASIENTOS_STOCK_ITEMS(numero_almacen As Integer, fecha_desde As Date, fecha_hasta As Date) As String

        Dim strSQL_NUMERO_VENDEDOR As String
        Dim strSQL_NOMBRE_VENDEDOR As String

        ' The vendor number depends on the movement type: types 1 and 6 read it from
        ' VENTAS_FACTURAS and type 3 from VENTAS_REMITOS, matched on company, local and
        ' REGISTRO_MOVIMIENTO. Any other type falls through the CASE, which has no ELSE, and
        ' yields NULL. CByte(n) concatenates as its digit, so the text reads TIPO_MOVIMIENTO = 1.
        strSQL_NUMERO_VENDEDOR = "SELECT CASE WHEN TIPO_MOVIMIENTO = " & CByte(1) & " THEN 
         (
         SELECT NUMERO_VENDEDOR 
         FROM VENTAS_FACTURAS AS VENTAS_FACTURAS 
         WHERE REGISTRO_CUIT = ASIENTOS_STOCK.REGISTRO_CUIT AND NUMERO_LOCAL = ASIENTOS_STOCK.NUMERO_LOCAL AND REGISTRO = REGISTRO_MOVIMIENTO
         ) WHEN TIPO_MOVIMIENTO = " & CByte(6) & " THEN 
         (
         SELECT NUMERO_VENDEDOR 
         FROM VENTAS_FACTURAS AS VENTAS_FACTURAS 
         WHERE REGISTRO_CUIT = ASIENTOS_STOCK.REGISTRO_CUIT AND NUMERO_LOCAL = ASIENTOS_STOCK.NUMERO_LOCAL AND REGISTRO = REGISTRO_MOVIMIENTO
         ) WHEN TIPO_MOVIMIENTO = " & CByte(3) & " THEN (
         SELECT NUMERO_VENDEDOR 
         FROM VENTAS_REMITOS 
         WHERE REGISTRO_CUIT = ASIENTOS_STOCK.REGISTRO_CUIT AND NUMERO_LOCAL = ASIENTOS_STOCK.NUMERO_LOCAL AND REGISTRO = REGISTRO_MOVIMIENTO
         ) END"

        ' Nests the whole vendor-number CASE as the lookup key, so when that CASE yields NULL the
        ' comparison matches no vendor and the name is NULL too.
        strSQL_NOMBRE_VENDEDOR = "SELECT NOMBRE FROM TABLA_VENDEDORES WHERE REGISTRO_CUIT = ASIENTOS_STOCK.REGISTRO_CUIT AND NUMERO = (" & strSQL_NUMERO_VENDEDOR & ")"

        ' Both dates are written as yyyyMMdd literals and both bounds are inclusive, the same
        ' range SQL uses for its period sums; the warehouse and company numbers are concatenated
        ' as plain numbers.
        Return "SELECT ASIENTOS_STOCK.REGISTRO_CUIT, ASIENTOS_STOCK.NUMERO_LOCAL, ASIENTOS_STOCK.REGISTRO, " &
                "ASIENTOS_STOCK_ITEMS.CODIGO, ASIENTOS_STOCK_ITEMS.DESCRIPCION, ASIENTOS_STOCK_ITEMS.PRECIO_COMPRA, " &
                "ASIENTOS_STOCK_ITEMS.FECHA_PRECIO_COMPRA, ASIENTOS_STOCK_ITEMS.CANTIDAD_INGRESO - ASIENTOS_STOCK_ITEMS.CANTIDAD_EGRESO AS CANTIDAD, " &
                "TABLA_ITEMS_VENTA.CODIGO_FAMILIA, TABLA_FAMILIAS_ITEMS.DESCRIPCION AS DESCRIPCION_FAMILIA, " &
                "ASIENTOS_STOCK_ITEMS.UNIDAD_MEDIDA, ASIENTOS_STOCK_ITEMS.NUMERO_ALMACEN, TABLA_ALMACENES.DESCRIPCION AS DESCRIPCION_ALMACEN, " &
                "ASIENTOS_STOCK.FECHA, ASIENTOS_STOCK.NOMBRE_COMPROBANTE, ASIENTOS_STOCK.COMPROBANTE_LETRA, ASIENTOS_STOCK.COMPROBANTE_NUMERO1, " &
                "ASIENTOS_STOCK.COMPROBANTE_NUMERO2, ASIENTOS_STOCK.NUMERO_CLIENTE, ASIENTOS_STOCK.NOMBRE, ASIENTOS_STOCK.DESCRIPCION AS DESCRIPCION_REMITO, " &
                "ASIENTOS_STOCK.F_ALTA, TIPOS_MOVIMIENTO_STOCK.DESCRIPCION AS DESCRIPCION_TIPO_MOVIMIENTO, " &
                "(" & strSQL_NUMERO_VENDEDOR & ") AS NUMERO_VENDEDOR, (" & strSQL_NOMBRE_VENDEDOR & ") AS NOMBRE_VENDEDOR " &
            "FROM ASIENTOS_STOCK_ITEMS " &
            "INNER JOIN ASIENTOS_STOCK ON ASIENTOS_STOCK.REGISTRO_CUIT = ASIENTOS_STOCK_ITEMS.REGISTRO_CUIT AND ASIENTOS_STOCK.NUMERO_LOCAL = ASIENTOS_STOCK_ITEMS.NUMERO_LOCAL AND ASIENTOS_STOCK.REGISTRO = ASIENTOS_STOCK_ITEMS.REGISTRO " &
            "LEFT JOIN TABLA_ITEMS_VENTA ON TABLA_ITEMS_VENTA.REGISTRO_CUIT = ASIENTOS_STOCK_ITEMS.REGISTRO_CUIT AND TABLA_ITEMS_VENTA.CODIGO = ASIENTOS_STOCK_ITEMS.CODIGO " &
            "LEFT JOIN TABLA_FAMILIAS_ITEMS ON TABLA_FAMILIAS_ITEMS.REGISTRO_CUIT = TABLA_ITEMS_VENTA.REGISTRO_CUIT AND TABLA_FAMILIAS_ITEMS.CODIGO = TABLA_ITEMS_VENTA.CODIGO_FAMILIA " &
            "LEFT JOIN TABLA_ALMACENES ON ASIENTOS_STOCK_ITEMS.REGISTRO_CUIT = TABLA_ALMACENES.REGISTRO_CUIT AND ASIENTOS_STOCK_ITEMS.NUMERO_ALMACEN = TABLA_ALMACENES.NUMERO " &
            "LEFT JOIN TIPOS_MOVIMIENTO_STOCK ON TIPOS_MOVIMIENTO_STOCK.TIPO = ASIENTOS_STOCK.TIPO_MOVIMIENTO " &
            "WHERE ASIENTOS_STOCK.REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & " AND ASIENTOS_STOCK.ANULADO = 0 AND ASIENTOS_STOCK_ITEMS.NUMERO_ALMACEN = " & numero_almacen & " AND ASIENTOS_STOCK.FECHA >= '" & Format(fecha_desde, "yyyyMMdd") & "' AND ASIENTOS_STOCK.FECHA <= '" & Format(fecha_hasta, "yyyyMMdd") & "'"
    End Function

    ''' <summary>
    ''' Lists the company's items and adds five computed columns. STOCK_INICIAL sums ingreso minus
    ''' egreso strictly before fecha_desde. CANTIDAD_INGRESO and CANTIDAD_EGRESO sum from
    ''' fecha_desde through fecha_hasta. STOCK_MINIMO and STOCK_MAXIMO sum the item's settings for
    ''' that warehouse. ISNULL turns an empty sum into 0. Example: lines +10 and -3 before the
    ''' range, plus 5 in and 2 out inside it, give 7, 5 and 2. The EXISTS filter drops items with no
    ''' line in the range, even when their opening stock is not zero.
    ''' </summary>
    Public Shared Function SQL(numero_almacen As Integer, fecha_desde As Date, fecha_hasta As Date) As String
        Return "SELECT TABLA_ITEMS_VENTA.*, ISNULL((SELECT SUM(CANTIDAD_INGRESO - CANTIDAD_EGRESO) FROM ASIENTOS_STOCK_ITEMS INNER JOIN ASIENTOS_STOCK ON ASIENTOS_STOCK.REGISTRO_CUIT = ASIENTOS_STOCK_ITEMS.REGISTRO_CUIT AND ASIENTOS_STOCK.NUMERO_LOCAL = ASIENTOS_STOCK_ITEMS.NUMERO_LOCAL AND ASIENTOS_STOCK.REGISTRO = ASIENTOS_STOCK_ITEMS.REGISTRO WHERE ASIENTOS_STOCK_ITEMS.REGISTRO_CUIT = TABLA_ITEMS_VENTA.REGISTRO_CUIT AND ASIENTOS_STOCK.ANULADO = 0 AND ASIENTOS_STOCK_ITEMS.NUMERO_ALMACEN = " & numero_almacen & " AND ASIENTOS_STOCK_ITEMS.CODIGO = TABLA_ITEMS_VENTA.CODIGO AND ASIENTOS_STOCK.FECHA < '" & Format(fecha_desde, "yyyyMMdd") & "' ), 0) AS STOCK_INICIAL, " &
                        "ISNULL((SELECT SUM(CANTIDAD_INGRESO) FROM ASIENTOS_STOCK_ITEMS INNER JOIN ASIENTOS_STOCK ON ASIENTOS_STOCK.REGISTRO_CUIT = ASIENTOS_STOCK_ITEMS.REGISTRO_CUIT AND ASIENTOS_STOCK.NUMERO_LOCAL = ASIENTOS_STOCK_ITEMS.NUMERO_LOCAL AND ASIENTOS_STOCK.REGISTRO = ASIENTOS_STOCK_ITEMS.REGISTRO WHERE ASIENTOS_STOCK_ITEMS.REGISTRO_CUIT = TABLA_ITEMS_VENTA.REGISTRO_CUIT AND ASIENTOS_STOCK.ANULADO = 0 AND ASIENTOS_STOCK_ITEMS.NUMERO_ALMACEN = " & numero_almacen & " AND ASIENTOS_STOCK_ITEMS.CODIGO = TABLA_ITEMS_VENTA.CODIGO AND ASIENTOS_STOCK.FECHA >= '" & Format(fecha_desde, "yyyyMMdd") & "' AND ASIENTOS_STOCK.FECHA <= '" & Format(fecha_hasta, "yyyyMMdd") & "' ), 0) AS CANTIDAD_INGRESO, " &
                        "ISNULL((SELECT SUM(CANTIDAD_EGRESO) FROM ASIENTOS_STOCK_ITEMS INNER JOIN ASIENTOS_STOCK ON ASIENTOS_STOCK.REGISTRO_CUIT = ASIENTOS_STOCK_ITEMS.REGISTRO_CUIT AND ASIENTOS_STOCK.NUMERO_LOCAL = ASIENTOS_STOCK_ITEMS.NUMERO_LOCAL AND ASIENTOS_STOCK.REGISTRO = ASIENTOS_STOCK_ITEMS.REGISTRO WHERE ASIENTOS_STOCK_ITEMS.REGISTRO_CUIT = TABLA_ITEMS_VENTA.REGISTRO_CUIT AND ASIENTOS_STOCK.ANULADO = 0 AND ASIENTOS_STOCK_ITEMS.NUMERO_ALMACEN = " & numero_almacen & " AND ASIENTOS_STOCK_ITEMS.CODIGO = TABLA_ITEMS_VENTA.CODIGO AND ASIENTOS_STOCK.FECHA >= '" & Format(fecha_desde, "yyyyMMdd") & "' AND ASIENTOS_STOCK.FECHA <= '" & Format(fecha_hasta, "yyyyMMdd") & "' ), 0) AS CANTIDAD_EGRESO, " &
                        "ISNULL((SELECT SUM(STOCK_MINIMO) FROM TABLA_ITEMS_VENTA_ALMACENES WHERE TABLA_ITEMS_VENTA_ALMACENES.REGISTRO_CUIT = TABLA_ITEMS_VENTA.REGISTRO_CUIT AND TABLA_ITEMS_VENTA_ALMACENES.CODIGO = TABLA_ITEMS_VENTA.CODIGO AND TABLA_ITEMS_VENTA_ALMACENES.NUMERO_ALMACEN = " & numero_almacen & " ), 0) AS STOCK_MINIMO, " &
                        "ISNULL((SELECT SUM(STOCK_MAXIMO) FROM TABLA_ITEMS_VENTA_ALMACENES WHERE TABLA_ITEMS_VENTA_ALMACENES.REGISTRO_CUIT = TABLA_ITEMS_VENTA.REGISTRO_CUIT AND TABLA_ITEMS_VENTA_ALMACENES.CODIGO = TABLA_ITEMS_VENTA.CODIGO AND TABLA_ITEMS_VENTA_ALMACENES.NUMERO_ALMACEN = " & numero_almacen & " ), 0) AS STOCK_MAXIMO " &
                "FROM TABLA_ITEMS_VENTA WHERE REGISTRO_CUIT = " & mDB.REGISTRO_CUIT &
                " AND EXISTS (SELECT * FROM (" & SQL_ASIENTOS_STOCK_ITEMS(numero_almacen, fecha_desde, fecha_hasta) & ") AS SQL_ASIENTOS_STOCK_ITEMS WHERE SQL_ASIENTOS_STOCK_ITEMS.CODIGO = TABLA_ITEMS_VENTA.CODIGO)"
    End Function

    ''' <summary>
    ''' Builds the detailed report, whose ASIENTOS_STOCK_ITEMS subreport is bound to the same
    ''' TABLA_ITEMS_VENTA table as the main report. numero_almacen is a Short here, while SQL takes
    ''' an Integer. ds must already hold the rows loaded for the same warehouse and dates, since
    ''' this method only forwards them.
    ''' </summary>
    Public Shared Function crDetallado(numero_almacen As Short,
                                       fecha_desde As Date,
                                       fecha_hasta As Date,
                                       ds As DataSetListados_movimientos_control_diario_stock) As crListados_movimientos_control_diario_stock_detallado

        Dim rpt As New crListados_movimientos_control_diario_stock_detallado

        ' Connection and logon are set on the first data source connection before binding. The
        ' main report and the subreport each hold their own connection, so both are set.
        rpt.DataSourceConnections.Item(0).SetConnection(mDB.SERVIDOR_SET_CONECTION_CRYSTAL, mDB.NOMBRE_BASE_DATOS, mDB.INTEGRATED_SECURITY)
        rpt.DataSourceConnections.Item(0).SetLogon(mDB.LOGIN_NAME_SQLSERVER, mDB.PASSWORD_SQLSERVER)
        rpt.Database.Tables("TABLA_ITEMS_VENTA").SetDataSource(ds.TABLA_ITEMS_VENTA)

        rpt.Subreports("ASIENTOS_STOCK_ITEMS").DataSourceConnections.Item(0).SetConnection(mDB.SERVIDOR_SET_CONECTION_CRYSTAL, mDB.NOMBRE_BASE_DATOS, mDB.INTEGRATED_SECURITY)
        rpt.Subreports("ASIENTOS_STOCK_ITEMS").DataSourceConnections.Item(0).SetLogon(mDB.LOGIN_NAME_SQLSERVER, mDB.PASSWORD_SQLSERVER)
        rpt.Subreports("ASIENTOS_STOCK_ITEMS").Database.Tables("TABLA_ITEMS_VENTA").SetDataSource(ds.TABLA_ITEMS_VENTA)

        ' Called only once every table, including the subreport's, has its data source.
        rpt.VerifyDatabase()

        ' Company name, CUIT and address are read by the same company number that filters the SQL,
        ' so the header matches the listed rows.
        rpt.SetParameterValue("NOMBRE_EMPRESA", oTABLA_CUITS.SELECT_NOMBRE(mDB.REGISTRO_CUIT))
        rpt.SetParameterValue("CUIT_EMPRESA", oTABLA_CUITS.SELECT_CUIT(mDB.REGISTRO_CUIT))
        rpt.SetParameterValue("DIRECCION_EMPRESA", oTABLA_CUITS.SELECT_DIRECCION_EMPRESA(mDB.REGISTRO_CUIT))
        rpt.SetParameterValue("FECHA_DESDE", fecha_desde)
        rpt.SetParameterValue("FECHA_HASTA", fecha_hasta)


        ' Only the detailed report receives the raw warehouse number; crResumido sets just
        ' ALMACEN.
        rpt.SetParameterValue("NUMERO_ALMACEN", numero_almacen)
        ' ALMACEN is the number's text immediately followed by the warehouse description, with
        ' nothing between them.
        rpt.SetParameterValue("ALMACEN", numero_almacen.ToString & oTABLA_ALMACENES.SELECT_DESCRIPCION(numero_almacen))

        ' NOMBRE_SOFTWARE takes the product name of the running application.
        rpt.SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)

        Return rpt

    End Function

    ''' <summary>
    ''' Same setup as crDetallado for the summary report, without the subreport binding and the
    ''' NUMERO_ALMACEN parameter.
    ''' </summary>
    Public Shared Function crResumido(numero_almacen As Short,
                                       fecha_desde As Date,
                                       fecha_hasta As Date,
                                       ds As DataSetListados_movimientos_control_diario_stock) As crListados_movimientos_control_diario_stock_resumido

        Dim rpt As New crListados_movimientos_control_diario_stock_resumido

        rpt.DataSourceConnections.Item(0).SetConnection(mDB.SERVIDOR_SET_CONECTION_CRYSTAL, mDB.NOMBRE_BASE_DATOS, mDB.INTEGRATED_SECURITY)
        rpt.DataSourceConnections.Item(0).SetLogon(mDB.LOGIN_NAME_SQLSERVER, mDB.PASSWORD_SQLSERVER)
        rpt.Database.Tables("TABLA_ITEMS_VENTA").SetDataSource(ds.TABLA_ITEMS_VENTA)

        rpt.VerifyDatabase()

        rpt.SetParameterValue("NOMBRE_EMPRESA", oTABLA_CUITS.SELECT_NOMBRE(mDB.REGISTRO_CUIT))
        rpt.SetParameterValue("CUIT_EMPRESA", oTABLA_CUITS.SELECT_CUIT(mDB.REGISTRO_CUIT))
        rpt.SetParameterValue("DIRECCION_EMPRESA", oTABLA_CUITS.SELECT_DIRECCION_EMPRESA(mDB.REGISTRO_CUIT))
        rpt.SetParameterValue("FECHA_DESDE", fecha_desde)
        rpt.SetParameterValue("FECHA_HASTA", fecha_hasta)


        rpt.SetParameterValue("ALMACEN", numero_almacen.ToString & oTABLA_ALMACENES.SELECT_DESCRIPCION(numero_almacen))

        rpt.SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)

        Return rpt

    End Function


End Class

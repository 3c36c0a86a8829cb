' Builds the monthly sales VAT book and wraps it in Crystal Reports documents. Two dataset
' builders query SQL Server over the invoice query from oVENTAS_FACTURAS. Correlated subqueries
' over the item query from oVENTAS_FACTURAS_ITEMS add per-rate taxable and VAT totals to each row.
' One builder lists every invoice, and the other groups consumer-final invoices into ranges. The
' detailed report builders call one of these, bind its LIBRO_IVA table, point the report
' connection at the configured database and set the month, letterhead and page parameters. The
' summary builders bind no table and pass REGISTRO_CUIT, year and month as parameters, and small
' helpers build matching export file names.
Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.mDB
Imports Fenix_Datos_GT.mTiposGeneral
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

''' <summary>
''' Holds only Shared functions and keeps no state of its own. Every query reads REGISTRO_CUIT and
''' the connection settings, which are not passed in, so those must already hold the wanted values
''' before any call.
''' </summary>
Public Class oLIBRO_IVA_VENTAS

    ''' <summary>
    ''' Returns a dataset whose LIBRO_IVA table holds the month's invoices to customers who are not
    ''' consumer final, followed by grouped lines for consumer-final invoices. periodo must carry
    ''' the month in characters 0-1 and the year in characters 3-6; a string shorter than seven
    ''' characters makes Substring throw. The seven subquery strings below are used by both outer
    ''' queries, which is why both name their source LIBRO_IVA.
    ''' </summary>
    Public Shared Function CREAR_DATASET_LIBRO_IVA_VENTAS_RESUMEN_VENTAS_CF(periodo As String) As DataSetListados_movimientos_ventas_libroIVA
        ' Typed dataset that both Fill calls load into; it is the value returned.
        Dim DataSetListados_movimientos_ventas_libroIVA As New DataSetListados_movimientos_ventas_libroIVA

        Dim SQLITEMS_IMPORTE_SUSTOTAL As String
        ' Correlated subquery feeding MONTO_GRAVADO_0: sums IMPORTE_GRAVADO of the outer invoice's
        ' items whose rate is IVA_TIPO.EXENTO. Items match the header on REGISTRO_CUIT,
        ' NUMERO_LOCAL and REGISTRO. LIBRO_IVA.ANULADO = 0 makes it sum nothing for an annulled
        ' invoice, so SUM yields NULL and the outer ISNULL turns that into 0. The alias LIBRO_IVA
        ' only resolves once this text is embedded in an outer query whose source is named
        ' LIBRO_IVA.
        SQLITEMS_IMPORTE_SUSTOTAL = "SELECT 
            SUM(
            CASE WHEN 
            TIPO_PORCENTAJE_IVA = " & IVA_TIPO.EXENTO & " THEN 
            IMPORTE_GRAVADO ELSE 0 END
            ) 
         FROM (" & oVENTAS_FACTURAS_ITEMS.SQL(TiposConversionMonetariaENUM.DOLARES_COMO_DOLARES, True, True) & ") AS VENTAS_FACTURAS_ITEMS
         WHERE 
         LIBRO_IVA.ANULADO = 0 AND 
         VENTAS_FACTURAS_ITEMS.REGISTRO_CUIT = LIBRO_IVA.REGISTRO_CUIT AND
         VENTAS_FACTURAS_ITEMS.NUMERO_LOCAL = LIBRO_IVA.NUMERO_LOCAL AND 
         VENTAS_FACTURAS_ITEMS.REGISTRO = LIBRO_IVA.REGISTRO"

        Dim SQLITEMS_IMPORTE As String
        ' Same pattern for items of rate IVA_TIPO.VEINTI_UNO, feeding MONTO_GRAVADO_21. Example:
        ' an invoice with a VEINTI_UNO item of IMPORTE_GRAVADO 100 and a DIEZ_COMA_CINCO item of
        ' 50 gets 100 here, 50 in MONTO_GRAVADO_105 and 0 in the EXENTO and VEINTI_SIETE columns.
        SQLITEMS_IMPORTE = "SELECT 
            SUM(
            CASE WHEN 
            TIPO_PORCENTAJE_IVA = " & IVA_TIPO.VEINTI_UNO & " THEN 
            IMPORTE_GRAVADO ELSE 0 END
            ) 
         FROM (" & oVENTAS_FACTURAS_ITEMS.SQL(TiposConversionMonetariaENUM.DOLARES_COMO_DOLARES, True, True) & ") AS VENTAS_FACTURAS_ITEMS
         WHERE 
         LIBRO_IVA.ANULADO = 0 AND
         VENTAS_FACTURAS_ITEMS.REGISTRO_CUIT = LIBRO_IVA.REGISTRO_CUIT AND
         VENTAS_FACTURAS_ITEMS.NUMERO_LOCAL = LIBRO_IVA.NUMERO_LOCAL AND 
         VENTAS_FACTURAS_ITEMS.REGISTRO = LIBRO_IVA.REGISTRO"

        Dim SQLITEMS_IMPORTE_DIEZ_COMA_CINCO As String
        ' Sums IMPORTE_GRAVADO for items of rate IVA_TIPO.DIEZ_COMA_CINCO, feeding
        ' MONTO_GRAVADO_105.
        SQLITEMS_IMPORTE_DIEZ_COMA_CINCO = "SELECT 
            SUM(
            CASE WHEN 
            TIPO_PORCENTAJE_IVA = " & IVA_TIPO.DIEZ_COMA_CINCO & " THEN 
            IMPORTE_GRAVADO ELSE 0 END
            ) 
         FROM (" & oVENTAS_FACTURAS_ITEMS.SQL(TiposConversionMonetariaENUM.DOLARES_COMO_DOLARES, True, True) & ") AS VENTAS_FACTURAS_ITEMS
         WHERE 
         LIBRO_IVA.ANULADO = 0 AND
         VENTAS_FACTURAS_ITEMS.REGISTRO_CUIT = LIBRO_IVA.REGISTRO_CUIT AND
         VENTAS_FACTURAS_ITEMS.NUMERO_LOCAL = LIBRO_IVA.NUMERO_LOCAL AND 
         VENTAS_FACTURAS_ITEMS.REGISTRO = LIBRO_IVA.REGISTRO"

        Dim SQLITEMS_IMPORTE_VEINTISIETE As String
        ' Sums IMPORTE_GRAVADO for items of rate IVA_TIPO.VEINTI_SIETE, feeding MONTO_GRAVADO_27.
        SQLITEMS_IMPORTE_VEINTISIETE = "SELECT 
            SUM(
            CASE WHEN 
            TIPO_PORCENTAJE_IVA = " & IVA_TIPO.VEINTI_SIETE & " THEN 
            IMPORTE_GRAVADO ELSE 0 END
            ) 
         FROM (" & oVENTAS_FACTURAS_ITEMS.SQL(TiposConversionMonetariaENUM.DOLARES_COMO_DOLARES, True, True) & ") AS VENTAS_FACTURAS_ITEMS
         WHERE 
         LIBRO_IVA.ANULADO = 0 AND
         VENTAS_FACTURAS_ITEMS.REGISTRO_CUIT = LIBRO_IVA.REGISTRO_CUIT AND
         VENTAS_FACTURAS_ITEMS.NUMERO_LOCAL = LIBRO_IVA.NUMERO_LOCAL AND 
         VENTAS_FACTURAS_ITEMS.REGISTRO = LIBRO_IVA.REGISTRO"

        Dim SQLITEMS_IMPORTE_IVA As String
        ' Sums IMPORTE_IVA rather than IMPORTE_GRAVADO for VEINTI_UNO items, feeding MONTO_IVA_21.
        ' Continuing the example, item VAT of 21 and 5.25 puts 21 here and 5.25 in MONTO_IVA_105.
        ' There is no VAT subquery for the EXENTO rate.
        SQLITEMS_IMPORTE_IVA = "SELECT 
            SUM(
            CASE WHEN 
            TIPO_PORCENTAJE_IVA = " & IVA_TIPO.VEINTI_UNO & " THEN 
            IMPORTE_IVA ELSE 0 END
            ) 
         FROM (" & oVENTAS_FACTURAS_ITEMS.SQL(TiposConversionMonetariaENUM.DOLARES_COMO_DOLARES, True, True) & ") AS VENTAS_FACTURAS_ITEMS
         WHERE 
         LIBRO_IVA.ANULADO = 0 AND 
         VENTAS_FACTURAS_ITEMS.REGISTRO_CUIT = LIBRO_IVA.REGISTRO_CUIT AND
         VENTAS_FACTURAS_ITEMS.NUMERO_LOCAL = LIBRO_IVA.NUMERO_LOCAL AND 
         VENTAS_FACTURAS_ITEMS.REGISTRO = LIBRO_IVA.REGISTRO"

        Dim SQLITEMS_IMPORTE_IVA_DIEZ_COMA_CINCO As String
        ' IMPORTE_IVA of DIEZ_COMA_CINCO items, feeding MONTO_IVA_105.
        SQLITEMS_IMPORTE_IVA_DIEZ_COMA_CINCO = "SELECT 
            SUM(
            CASE WHEN 
            TIPO_PORCENTAJE_IVA = " & IVA_TIPO.DIEZ_COMA_CINCO & " THEN 
            IMPORTE_IVA ELSE 0 END
            ) 
         FROM (" & oVENTAS_FACTURAS_ITEMS.SQL(TiposConversionMonetariaENUM.DOLARES_COMO_DOLARES, True, True) & ") AS VENTAS_FACTURAS_ITEMS
         WHERE 
         LIBRO_IVA.ANULADO = 0 AND 
         VENTAS_FACTURAS_ITEMS.REGISTRO_CUIT = LIBRO_IVA.REGISTRO_CUIT AND
         VENTAS_FACTURAS_ITEMS.NUMERO_LOCAL = LIBRO_IVA.NUMERO_LOCAL AND 
         VENTAS_FACTURAS_ITEMS.REGISTRO = LIBRO_IVA.REGISTRO"

        Dim SQLITEMS_IMPORTE_IVA_VEINTISIETE As String
        ' IMPORTE_IVA of VEINTI_SIETE items, feeding MONTO_IVA_27.
        SQLITEMS_IMPORTE_IVA_VEINTISIETE = "SELECT 
            SUM(
            CASE WHEN 
            TIPO_PORCENTAJE_IVA = " & IVA_TIPO.VEINTI_SIETE & " THEN 
            IMPORTE_IVA ELSE 0 END
            ) 
         FROM (" & oVENTAS_FACTURAS_ITEMS.SQL(TiposConversionMonetariaENUM.DOLARES_COMO_DOLARES, True, True) & ") AS VENTAS_FACTURAS_ITEMS
         WHERE 
         LIBRO_IVA.ANULADO = 0 AND 
         VENTAS_FACTURAS_ITEMS.REGISTRO_CUIT = LIBRO_IVA.REGISTRO_CUIT AND
         VENTAS_FACTURAS_ITEMS.NUMERO_LOCAL = LIBRO_IVA.NUMERO_LOCAL AND 
         VENTAS_FACTURAS_ITEMS.REGISTRO = LIBRO_IVA.REGISTRO"


        Dim SQLSTRING_VENTAS As String
        ' One row per invoice header from the oVENTAS_FACTURAS query, aliased LIBRO_IVA so the
        ' subqueries bind to it. Rows with TIPO_COMPROBANTE NOTA_CREDITO or NOTA_DEBITO and rows
        ' with TIPO_DOCUMENTO CONSUMIDOR_FINAL are left out, and only the current REGISTRO_CUIT
        ' and the @ANIO/@MES month are kept. Annulled invoices are not filtered here: they keep
        ' their header MONTO_* values, but their seven per-rate columns come out 0. REGISTRO_CUIT
        ' is concatenated into the text, not parameterised.
        SQLSTRING_VENTAS = "" _
        & "SELECT " _
        & "REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO, ANULADO, TIPO_COMPROBANTE, DESCRIPCION_CORTA_TIPO_COMPROBANTE, " & _
        "NUMERO1, NUMERO2, NUMERO2_HASTA, FECHA, NOMBRE, CONDICION_IVA, DESCRIPCION_CORTA_CONDICION_IVA, DESCRIPCION_TIPO_DOCUMENTO, " & _
        "NUMERO_DOCUMENTO, " _
        & "ISNULL((" & SQLITEMS_IMPORTE_SUSTOTAL & "), 0) AS MONTO_GRAVADO_0, " _
        & "ISNULL((" & SQLITEMS_IMPORTE & "), 0) AS MONTO_GRAVADO_21, " _
        & "ISNULL((" & SQLITEMS_IMPORTE_DIEZ_COMA_CINCO & "), 0) AS MONTO_GRAVADO_105, " _
        & "ISNULL((" & SQLITEMS_IMPORTE_VEINTISIETE & "), 0) AS MONTO_GRAVADO_27, " _
        & "ISNULL((" & SQLITEMS_IMPORTE_IVA & "), 0) AS MONTO_IVA_21, " _
        & "ISNULL((" & SQLITEMS_IMPORTE_IVA_DIEZ_COMA_CINCO & "), 0) AS MONTO_IVA_105, " _
        & "ISNULL((" & SQLITEMS_IMPORTE_IVA_VEINTISIETE & "), 0) AS MONTO_IVA_27, " _
        & "MONTO_GRAVADO, MONTO_EXENTO, MONTO_NO_GRAVADO, MONTO_IVA, MONTO_PERCEPCION_IVA_NO_CATEGORIZADO, MONTO_PERCEPCION_IVA, MONTO_PERCEPCION_IIBB, " _
        & "MONTO_PERCEPCION_MUNICIPAL, MONTO_IMPUESTOS_INTERNOS, MONTO_IMPUESTO_ICLYGN, MONTO_IMPUESTO_TH, " _
        & "MONTO_TASA_FORESTAL, MONTO_OTROS_TRIBUTOS, MONTO_TOTAL " _
        & "FROM (" & oVENTAS_FACTURAS.SQL(TiposConversionMonetariaENUM.DOLARES_COMO_DOLARES) & " ) AS LIBRO_IVA " _
        & "WHERE TIPO_COMPROBANTE <> " & Fenix_Datos_GT.TIPO_COMPROBANTE.NOTA_CREDITO & " " _
        & "AND TIPO_COMPROBANTE <> " & Fenix_Datos_GT.TIPO_COMPROBANTE.NOTA_DEBITO & " " _
        & "AND TIPO_DOCUMENTO <> " & Fenix_Datos_GT.TIPO_DOCUMENTO.CONSUMIDOR_FINAL & " " _
        & "AND REGISTRO_CUIT = " & REGISTRO_CUIT & " " _
        & "AND YEAR(FECHA)= @ANIO " _
        & "AND MONTH(FECHA) = @MES " _
        & "ORDER BY FECHA, NUMERO1, TIPO_COMPROBANTE, NUMERO2"

        ' The adapter opens and closes its own connection during Fill, and Using disposes it
        ' afterwards.
        Using VENTAS_DataAdapter As New SqlClient.SqlDataAdapter(SQLSTRING_VENTAS, CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            ' Characters 3 to 6 of periodo are the year and characters 0 to 1 the month. Both are
            ' passed as strings, and SQL Server converts them implicitly to compare with the
            ' integer YEAR(FECHA) and MONTH(FECHA).
            VENTAS_DataAdapter.SelectCommand.Parameters.AddWithValue("@ANIO", periodo.Substring(3, 4))
            VENTAS_DataAdapter.SelectCommand.Parameters.AddWithValue("@MES", periodo.Substring(0, 2))
            ' Loads the non-consumer-final rows first, already sorted by FECHA, NUMERO1,
            ' TIPO_COMPROBANTE and NUMERO2.
            VENTAS_DataAdapter.Fill(DataSetListados_movimientos_ventas_libroIVA.LIBRO_IVA)
        End Using

        Dim SQLSTRING_VENTAS_SUBSTRING1 As String
        ' Inner query for the consumer-final block: same columns and subqueries, but only
        ' TIPO_DOCUMENTO = CONSUMIDOR_FINAL and only ANULADO = 0. Annulled consumer-final invoices
        ' therefore drop out instead of showing zero amounts. REGISTRO is output as the constant 0
        ' so it cannot split groups in the outer GROUP BY. The subqueries still use the real
        ' REGISTRO because they read LIBRO_IVA.REGISTRO from the source, not this select list.
        ' There is no ORDER BY because SQL Server rejects one in a derived table without TOP.
        SQLSTRING_VENTAS_SUBSTRING1 = "" _
        & "SELECT " _
        & "REGISTRO_CUIT, 0 AS REGISTRO, ANULADO, NUMERO_LOCAL, TIPO_COMPROBANTE, NUMERO1, DESCRIPCION_CORTA_TIPO_COMPROBANTE, FECHA, NOMBRE, CONDICION_IVA, DESCRIPCION_CORTA_CONDICION_IVA, TIPO_DOCUMENTO, DESCRIPCION_TIPO_DOCUMENTO, NUMERO_DOCUMENTO, " _
        & "NUMERO2, NUMERO2_HASTA, " _
        & "ISNULL((" & SQLITEMS_IMPORTE_SUSTOTAL & "), 0) AS MONTO_GRAVADO_0, " _
        & "ISNULL((" & SQLITEMS_IMPORTE & "), 0) AS MONTO_GRAVADO_21, " _
        & "ISNULL((" & SQLITEMS_IMPORTE_DIEZ_COMA_CINCO & "), 0) AS MONTO_GRAVADO_105, " _
        & "ISNULL((" & SQLITEMS_IMPORTE_VEINTISIETE & "), 0) AS MONTO_GRAVADO_27, " _
        & "ISNULL((" & SQLITEMS_IMPORTE_IVA & "), 0) AS MONTO_IVA_21, " _
        & "ISNULL((" & SQLITEMS_IMPORTE_IVA_DIEZ_COMA_CINCO & "), 0) AS MONTO_IVA_105, " _
        & "ISNULL((" & SQLITEMS_IMPORTE_IVA_VEINTISIETE & "), 0) AS MONTO_IVA_27, " _
        & "MONTO_GRAVADO, MONTO_EXENTO, MONTO_NO_GRAVADO, MONTO_IVA, MONTO_PERCEPCION_IVA_NO_CATEGORIZADO, MONTO_PERCEPCION_IVA, MONTO_PERCEPCION_IIBB, " _
        & "MONTO_PERCEPCION_MUNICIPAL, MONTO_IMPUESTOS_INTERNOS, MONTO_IMPUESTO_ICLYGN, MONTO_IMPUESTO_TH, " _
        & "MONTO_TASA_FORESTAL, MONTO_OTROS_TRIBUTOS, MONTO_TOTAL " _
        & "FROM (" & oVENTAS_FACTURAS.SQL(TiposConversionMonetariaENUM.DOLARES_COMO_DOLARES) & " ) AS LIBRO_IVA " _
        & "WHERE ANULADO = 0 " _
        & "AND TIPO_COMPROBANTE <> " & Fenix_Datos_GT.TIPO_COMPROBANTE.NOTA_CREDITO & " " _
        & "AND TIPO_COMPROBANTE <> " & Fenix_Datos_GT.TIPO_COMPROBANTE.NOTA_DEBITO & " " _
        & "AND TIPO_DOCUMENTO = " & Fenix_Datos_GT.TIPO_DOCUMENTO.CONSUMIDOR_FINAL & " " _
        & "AND REGISTRO_CUIT = " & REGISTRO_CUIT & " " _
        & "AND YEAR(FECHA)= @ANIO " _
        & "AND MONTH(FECHA) = @MES"

        Dim SQLSTRING_VENTASt As String
        ' Collapses consumer-final invoices that share every grouped column (date, local, type,
        ' NUMERO1, name, document and the rest) into one line. NUMERO2 becomes the lowest NUMERO2
        ' and NUMERO2_HASTA the highest NUMERO2_HASTA, and every amount is summed. Example:
        ' NUMERO2 101, 102 and 103, each with NUMERO2_HASTA equal to NUMERO2, and MONTO_TOTAL 10,
        ' 20 and 30 become one row from 101 to 103 with MONTO_TOTAL 60. Different NOMBRE or
        ' NUMERO_DOCUMENTO values keep lines apart.
        SQLSTRING_VENTASt = "" _
        & "SELECT " _
        & "REGISTRO_CUIT, " _
        & "REGISTRO, " _
        & "ANULADO, " _
        & "NUMERO_LOCAL, " _
        & "TIPO_COMPROBANTE, " _
        & "NUMERO1, " _
        & "DESCRIPCION_CORTA_TIPO_COMPROBANTE, " _
        & "FECHA, " _
        & "NOMBRE, " _
        & "CONDICION_IVA, " _
        & "DESCRIPCION_CORTA_CONDICION_IVA, " _
        & "DESCRIPCION_TIPO_DOCUMENTO, " _
        & "NUMERO_DOCUMENTO, " _
        & "MIN(NUMERO2) AS NUMERO2, " _
        & "MAX(NUMERO2_HASTA) AS NUMERO2_HASTA, " _
        & "SUM(MONTO_GRAVADO_0) AS MONTO_GRAVADO_0, " _
        & "SUM(MONTO_GRAVADO_21) AS MONTO_GRAVADO_21, " _
        & "SUM(MONTO_GRAVADO_105) AS MONTO_GRAVADO_105, " _
        & "SUM(MONTO_GRAVADO_27) AS MONTO_GRAVADO_27, " _
        & "SUM(MONTO_IVA_21) AS MONTO_IVA_21, " _
        & "SUM(MONTO_IVA_105) AS MONTO_IVA_105, " _
        & "SUM(MONTO_IVA_27) AS MONTO_IVA_27, " _
        & "SUM(MONTO_GRAVADO) AS MONTO_GRAVADO, " _
        & "SUM(MONTO_EXENTO) AS MONTO_EXENTO, " _
        & "SUM(MONTO_NO_GRAVADO) AS MONTO_NO_GRAVADO, " _
        & "SUM(MONTO_IVA) AS MONTO_IVA, " _
        & "SUM(MONTO_PERCEPCION_IVA_NO_CATEGORIZADO) AS MONTO_PERCEPCION_IVA_NO_CATEGORIZADO, " _
        & "SUM(MONTO_PERCEPCION_IVA) AS MONTO_PERCEPCION_IVA, " _
        & "SUM(MONTO_PERCEPCION_IIBB) AS MONTO_PERCEPCION_IIBB, " _
        & "SUM(MONTO_PERCEPCION_MUNICIPAL) AS MONTO_PERCEPCION_MUNICIPAL, " _
        & "SUM(MONTO_IMPUESTOS_INTERNOS) AS MONTO_IMPUESTOS_INTERNOS, " _
        & "SUM(MONTO_IMPUESTO_ICLYGN) AS MONTO_IMPUESTO_ICLYGN, " _
        & "SUM(MONTO_IMPUESTO_TH) AS MONTO_IMPUESTO_TH, " _
        & "SUM(MONTO_TASA_FORESTAL) AS MONTO_TASA_FORESTAL, " _
        & "SUM(MONTO_OTROS_TRIBUTOS) AS MONTO_OTROS_TRIBUTOS, " _
        & "SUM(MONTO_TOTAL) AS MONTO_TOTAL " _
        & "FROM (" & SQLSTRING_VENTAS_SUBSTRING1 & " ) AS SQL23 " _
        & "GROUP BY REGISTRO_CUIT, REGISTRO, ANULADO, NUMERO_LOCAL, TIPO_COMPROBANTE, NUMERO1, DESCRIPCION_CORTA_TIPO_COMPROBANTE, FECHA, NOMBRE, CONDICION_IVA, DESCRIPCION_CORTA_CONDICION_IVA, DESCRIPCION_TIPO_DOCUMENTO, NUMERO_DOCUMENTO"

        ' Needs its own @ANIO and @MES because the month filter sits in the nested query text
        ' embedded here. The same names and the same Substring positions reach it.
        Using DataAdapter As SqlClient.SqlDataAdapter = New SqlClient.SqlDataAdapter(SQLSTRING_VENTASt, CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            DataAdapter.SelectCommand.Parameters.AddWithValue("@ANIO", periodo.Substring(3, 4))
            DataAdapter.SelectCommand.Parameters.AddWithValue("@MES", periodo.Substring(0, 2))
            ' Adds the grouped consumer-final lines to the same LIBRO_IVA table after the rows
            ' loaded above. This query has no ORDER BY, so order inside this block is whatever the
            ' server returns.
            DataAdapter.Fill(DataSetListados_movimientos_ventas_libroIVA.LIBRO_IVA)
        End Using

        Return DataSetListados_movimientos_ventas_libroIVA
    End Function

    ''' <summary>
    ''' Returns the detailed dataset: one row per invoice header for the month, with consumer-final
    ''' invoices included and not grouped. It carries the same seven per-rate columns as the
    ''' consumer-final summary builder. Only credit and debit notes are left out; annulled invoices
    ''' stay in with zero per-rate totals and their stored header amounts.
    ''' </summary>
    Public Shared Function CREAR_DATASET_LIBRO_IVA_VENTAS(periodo As String) As DataSetListados_movimientos_ventas_libroIVA

        ' Filled by the single query below and returned to the report builders.
        Dim DataSetListados_movimientos_ventas_libroIVA As New DataSetListados_movimientos_ventas_libroIVA

        ' These seven subqueries repeat the ones in
        ' CREAR_DATASET_LIBRO_IVA_VENTAS_RESUMEN_VENTAS_CF, so the two datasets only agree while
        ' both copies stay identical.
        Dim SQLITEMS_IMPORTE_SUSTOTAL As String
        SQLITEMS_IMPORTE_SUSTOTAL = "SELECT 
            SUM(
            CASE WHEN 
            TIPO_PORCENTAJE_IVA = " & IVA_TIPO.EXENTO & " THEN 
            IMPORTE_GRAVADO ELSE 0 END
            ) 
         FROM (" & oVENTAS_FACTURAS_ITEMS.SQL(TiposConversionMonetariaENUM.DOLARES_COMO_DOLARES, True, True) & ") AS VENTAS_FACTURAS_ITEMS
         WHERE 
         LIBRO_IVA.ANULADO = 0 AND 
         VENTAS_FACTURAS_ITEMS.REGISTRO_CUIT = LIBRO_IVA.REGISTRO_CUIT AND
         VENTAS_FACTURAS_ITEMS.NUMERO_LOCAL = LIBRO_IVA.NUMERO_LOCAL AND 
         VENTAS_FACTURAS_ITEMS.REGISTRO = LIBRO_IVA.REGISTRO"

        Dim SQLITEMS_IMPORTE As String
        SQLITEMS_IMPORTE = "SELECT 
            SUM(
            CASE WHEN 
            TIPO_PORCENTAJE_IVA = " & IVA_TIPO.VEINTI_UNO & " THEN 
            IMPORTE_GRAVADO ELSE 0 END
            ) 
         FROM (" & oVENTAS_FACTURAS_ITEMS.SQL(TiposConversionMonetariaENUM.DOLARES_COMO_DOLARES, True, True) & ") AS VENTAS_FACTURAS_ITEMS
         WHERE 
         LIBRO_IVA.ANULADO = 0 AND
         VENTAS_FACTURAS_ITEMS.REGISTRO_CUIT = LIBRO_IVA.REGISTRO_CUIT AND
         VENTAS_FACTURAS_ITEMS.NUMERO_LOCAL = LIBRO_IVA.NUMERO_LOCAL AND 
         VENTAS_FACTURAS_ITEMS.REGISTRO = LIBRO_IVA.REGISTRO"

        Dim SQLITEMS_IMPORTE_DIEZ_COMA_CINCO As String
        SQLITEMS_IMPORTE_DIEZ_COMA_CINCO = "SELECT 
            SUM(
            CASE WHEN 
            TIPO_PORCENTAJE_IVA = " & IVA_TIPO.DIEZ_COMA_CINCO & " THEN 
            IMPORTE_GRAVADO ELSE 0 END
            ) 
         FROM (" & oVENTAS_FACTURAS_ITEMS.SQL(TiposConversionMonetariaENUM.DOLARES_COMO_DOLARES, True, True) & ") AS VENTAS_FACTURAS_ITEMS
         WHERE 
         LIBRO_IVA.ANULADO = 0 AND
         VENTAS_FACTURAS_ITEMS.REGISTRO_CUIT = LIBRO_IVA.REGISTRO_CUIT AND
         VENTAS_FACTURAS_ITEMS.NUMERO_LOCAL = LIBRO_IVA.NUMERO_LOCAL AND 
         VENTAS_FACTURAS_ITEMS.REGISTRO = LIBRO_IVA.REGISTRO"

        Dim SQLITEMS_IMPORTE_VEINTISIETE As String
        SQLITEMS_IMPORTE_VEINTISIETE = "SELECT 
            SUM(
            CASE WHEN 
            TIPO_PORCENTAJE_IVA = " & IVA_TIPO.VEINTI_SIETE & " THEN 
            IMPORTE_GRAVADO ELSE 0 END
            ) 
         FROM (" & oVENTAS_FACTURAS_ITEMS.SQL(TiposConversionMonetariaENUM.DOLARES_COMO_DOLARES, True, True) & ") AS VENTAS_FACTURAS_ITEMS
         WHERE 
         LIBRO_IVA.ANULADO = 0 AND
         VENTAS_FACTURAS_ITEMS.REGISTRO_CUIT = LIBRO_IVA.REGISTRO_CUIT AND
         VENTAS_FACTURAS_ITEMS.NUMERO_LOCAL = LIBRO_IVA.NUMERO_LOCAL AND 
         VENTAS_FACTURAS_ITEMS.REGISTRO = LIBRO_IVA.REGISTRO"

        Dim SQLITEMS_IMPORTE_IVA As String
        SQLITEMS_IMPORTE_IVA = "SELECT 
            SUM(
            CASE WHEN 
            TIPO_PORCENTAJE_IVA = " & IVA_TIPO.VEINTI_UNO & " THEN 
            IMPORTE_IVA ELSE 0 END
            ) 
         FROM (" & oVENTAS_FACTURAS_ITEMS.SQL(TiposConversionMonetariaENUM.DOLARES_COMO_DOLARES, True, True) & ") AS VENTAS_FACTURAS_ITEMS
         WHERE 
         LIBRO_IVA.ANULADO = 0 AND 
         VENTAS_FACTURAS_ITEMS.REGISTRO_CUIT = LIBRO_IVA.REGISTRO_CUIT AND
         VENTAS_FACTURAS_ITEMS.NUMERO_LOCAL = LIBRO_IVA.NUMERO_LOCAL AND 
         VENTAS_FACTURAS_ITEMS.REGISTRO = LIBRO_IVA.REGISTRO"

        Dim SQLITEMS_IMPORTE_IVA_DIEZ_COMA_CINCO As String
        SQLITEMS_IMPORTE_IVA_DIEZ_COMA_CINCO = "SELECT 
            SUM(
            CASE WHEN 
            TIPO_PORCENTAJE_IVA = " & IVA_TIPO.DIEZ_COMA_CINCO & " THEN 
            IMPORTE_IVA ELSE 0 END
            ) 
         FROM (" & oVENTAS_FACTURAS_ITEMS.SQL(TiposConversionMonetariaENUM.DOLARES_COMO_DOLARES, True, True) & ") AS VENTAS_FACTURAS_ITEMS
         WHERE 
         LIBRO_IVA.ANULADO = 0 AND 
         VENTAS_FACTURAS_ITEMS.REGISTRO_CUIT = LIBRO_IVA.REGISTRO_CUIT AND
         VENTAS_FACTURAS_ITEMS.NUMERO_LOCAL = LIBRO_IVA.NUMERO_LOCAL AND 
         VENTAS_FACTURAS_ITEMS.REGISTRO = LIBRO_IVA.REGISTRO"

        Dim SQLITEMS_IMPORTE_IVA_VEINTISIETE As String
        SQLITEMS_IMPORTE_IVA_VEINTISIETE = "SELECT 
            SUM(
            CASE WHEN 
            TIPO_PORCENTAJE_IVA = " & IVA_TIPO.VEINTI_SIETE & " THEN 
            IMPORTE_IVA ELSE 0 END
            ) 
         FROM (" & oVENTAS_FACTURAS_ITEMS.SQL(TiposConversionMonetariaENUM.DOLARES_COMO_DOLARES, True, True) & ") AS VENTAS_FACTURAS_ITEMS
         WHERE 
         LIBRO_IVA.ANULADO = 0 AND 
         VENTAS_FACTURAS_ITEMS.REGISTRO_CUIT = LIBRO_IVA.REGISTRO_CUIT AND
         VENTAS_FACTURAS_ITEMS.NUMERO_LOCAL = LIBRO_IVA.NUMERO_LOCAL AND 
         VENTAS_FACTURAS_ITEMS.REGISTRO = LIBRO_IVA.REGISTRO"


        Dim SQLSTRING_VENTAS As String
        ' Same outer query as the first one of the consumer-final summary builder, but without the
        ' CONSUMIDOR_FINAL exclusion, so those invoices appear one line each in the same sort
        ' order.
        SQLSTRING_VENTAS = "" _
        & "SELECT " _
        & "REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO, ANULADO, TIPO_COMPROBANTE, DESCRIPCION_CORTA_TIPO_COMPROBANTE, " & _
        "NUMERO1, NUMERO2, NUMERO2_HASTA, FECHA, NOMBRE, CONDICION_IVA, DESCRIPCION_CORTA_CONDICION_IVA, DESCRIPCION_TIPO_DOCUMENTO, " & _
        "NUMERO_DOCUMENTO, " _
        & "ISNULL((" & SQLITEMS_IMPORTE_SUSTOTAL & "), 0) AS MONTO_GRAVADO_0, " _
        & "ISNULL((" & SQLITEMS_IMPORTE & "), 0) AS MONTO_GRAVADO_21, " _
        & "ISNULL((" & SQLITEMS_IMPORTE_DIEZ_COMA_CINCO & "), 0) AS MONTO_GRAVADO_105, " _
        & "ISNULL((" & SQLITEMS_IMPORTE_VEINTISIETE & "), 0) AS MONTO_GRAVADO_27, " _
        & "ISNULL((" & SQLITEMS_IMPORTE_IVA & "), 0) AS MONTO_IVA_21, " _
        & "ISNULL((" & SQLITEMS_IMPORTE_IVA_DIEZ_COMA_CINCO & "), 0) AS MONTO_IVA_105, " _
        & "ISNULL((" & SQLITEMS_IMPORTE_IVA_VEINTISIETE & "), 0) AS MONTO_IVA_27, " _
        & "MONTO_GRAVADO, MONTO_EXENTO, MONTO_NO_GRAVADO, MONTO_IVA, MONTO_PERCEPCION_IVA_NO_CATEGORIZADO, MONTO_PERCEPCION_IVA, MONTO_PERCEPCION_IIBB, " _
        & "MONTO_PERCEPCION_MUNICIPAL, MONTO_IMPUESTOS_INTERNOS, MONTO_IMPUESTO_ICLYGN, MONTO_IMPUESTO_TH, " _
        & "MONTO_TASA_FORESTAL, MONTO_OTROS_TRIBUTOS, MONTO_TOTAL " _
        & "FROM (" & oVENTAS_FACTURAS.SQL(TiposConversionMonetariaENUM.DOLARES_COMO_DOLARES) & " ) AS LIBRO_IVA " _
        & "WHERE TIPO_COMPROBANTE <> " & Fenix_Datos_GT.TIPO_COMPROBANTE.NOTA_CREDITO & " " _
        & "AND TIPO_COMPROBANTE <> " & Fenix_Datos_GT.TIPO_COMPROBANTE.NOTA_DEBITO & " " _
        & "AND REGISTRO_CUIT = " & REGISTRO_CUIT & " " _
        & "AND YEAR(FECHA)= @ANIO " _
        & "AND MONTH(FECHA) = @MES " _
        & "ORDER BY FECHA, NUMERO1, TIPO_COMPROBANTE, NUMERO2"

        ' Same month parameters taken from periodo; a periodo shorter than seven characters throws
        ' on Substring here.
        Using VENTAS_DataAdapter As New SqlClient.SqlDataAdapter(SQLSTRING_VENTAS, CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            VENTAS_DataAdapter.SelectCommand.Parameters.AddWithValue("@ANIO", periodo.Substring(3, 4))
            VENTAS_DataAdapter.SelectCommand.Parameters.AddWithValue("@MES", periodo.Substring(0, 2))
            ' This is the only Fill, so the table holds just these rows in the ORDER BY order.
            VENTAS_DataAdapter.Fill(DataSetListados_movimientos_ventas_libroIVA.LIBRO_IVA)
        End Using

        Return DataSetListados_movimientos_ventas_libroIVA
    End Function

    ''' <summary>
    ''' Builds the detailed report in layout 1 from CREAR_DATASET_LIBRO_IVA_VENTAS. The typed table
    ''' is bound to the report table LIBRO_IVA. Connection 1 then gets server, database,
    ''' integrated-security flag and login from the shared settings, and VerifyDatabase checks the
    ''' report against that source. Finally NOMBRE_MES, MEMBRETE and PAGINA are set, with membrete
    ''' and numero_pagina passed through unchanged.
    ''' </summary>
    Public Shared Function CREATE_REPORT_LIBRO_IVA_VENTAS_DETALLADO_FORMATO_1(periodo As String, membrete As Boolean, numero_pagina As Integer) As crListados_movimientos_ventas_libro_iva_formato_1
        Dim DataSetListados_movimientos_ventas_libroIVA As DataSetListados_movimientos_ventas_libroIVA = CREAR_DATASET_LIBRO_IVA_VENTAS(periodo)
        Dim crListados_movimientos_ventas_libro_iva_formato_1 As New crListados_movimientos_ventas_libro_iva_formato_1
        ' The name LIBRO_IVA must match the table name defined inside the report class for the
        ' lookup to succeed.
        crListados_movimientos_ventas_libro_iva_formato_1.Database.Tables("LIBRO_IVA").SetDataSource(DataSetListados_movimientos_ventas_libroIVA.LIBRO_IVA)
        ' The detailed reports use connection index 1 while the summary reports use index 0; each
        ' index has to match the connection order inside its report class.
        crListados_movimientos_ventas_libro_iva_formato_1.DataSourceConnections.Item(1).SetConnection(SERVIDOR_SET_CONECTION_CRYSTAL, NOMBRE_BASE_DATOS, INTEGRATED_SECURITY)
        crListados_movimientos_ventas_libro_iva_formato_1.DataSourceConnections.Item(1).SetLogon(LOGIN_NAME_SQLSERVER, PASSWORD_SQLSERVER)
        crListados_movimientos_ventas_libro_iva_formato_1.VerifyDatabase()
        ' GetMesPeriodo takes the month from periodo, oTIPOS_MES.SELECT_DESCRIPCION looks up its
        ' description, and UCase upper-cases it for the header.
        crListados_movimientos_ventas_libro_iva_formato_1.SetParameterValue("NOMBRE_MES", UCase(oTIPOS_MES.SELECT_DESCRIPCION(GetMesPeriodo(periodo))))
        crListados_movimientos_ventas_libro_iva_formato_1.SetParameterValue("MEMBRETE", membrete)
        crListados_movimientos_ventas_libro_iva_formato_1.SetParameterValue("PAGINA", numero_pagina)
        Return crListados_movimientos_ventas_libro_iva_formato_1
    End Function

    ''' <summary>
    ''' Same steps as layout 1, using the layout 2 report class and the same detailed dataset.
    ''' </summary>
    Public Shared Function CREATE_REPORT_LIBRO_IVA_VENTAS_DETALLADO_FORMATO_2(periodo As String, membrete As Boolean, numero_pagina As Integer) As crListados_movimientos_ventas_libro_iva_formato_2
        Dim DataSetListados_movimientos_ventas_libroIVA As DataSetListados_movimientos_ventas_libroIVA = CREAR_DATASET_LIBRO_IVA_VENTAS(periodo)
        Dim crListados_movimientos_ventas_libro_iva_formato_2 As New crListados_movimientos_ventas_libro_iva_formato_2
        crListados_movimientos_ventas_libro_iva_formato_2.Database.Tables("LIBRO_IVA").SetDataSource(DataSetListados_movimientos_ventas_libroIVA.LIBRO_IVA)
        crListados_movimientos_ventas_libro_iva_formato_2.DataSourceConnections.Item(1).SetConnection(SERVIDOR_SET_CONECTION_CRYSTAL, NOMBRE_BASE_DATOS, INTEGRATED_SECURITY)
        crListados_movimientos_ventas_libro_iva_formato_2.DataSourceConnections.Item(1).SetLogon(LOGIN_NAME_SQLSERVER, PASSWORD_SQLSERVER)
        crListados_movimientos_ventas_libro_iva_formato_2.VerifyDatabase()
        crListados_movimientos_ventas_libro_iva_formato_2.SetParameterValue("NOMBRE_MES", UCase(oTIPOS_MES.SELECT_DESCRIPCION(GetMesPeriodo(periodo))))
        crListados_movimientos_ventas_libro_iva_formato_2.SetParameterValue("MEMBRETE", membrete)
        crListados_movimientos_ventas_libro_iva_formato_2.SetParameterValue("PAGINA", numero_pagina)
        Return crListados_movimientos_ventas_libro_iva_formato_2
    End Function

    ''' <summary>
    ''' Same steps as layout 1, using the layout 3 report class and the same detailed dataset.
    ''' </summary>
    Public Shared Function CREATE_REPORT_LIBRO_IVA_VENTAS_DETALLADO_FORMATO_3(periodo As String, membrete As Boolean, numero_pagina As Integer) As crListados_movimientos_ventas_libro_iva_formato_3
        Dim DataSetListados_movimientos_ventas_libroIVA As DataSetListados_movimientos_ventas_libroIVA = CREAR_DATASET_LIBRO_IVA_VENTAS(periodo)
        Dim crListados_movimientos_ventas_libro_iva_formato_3 As New crListados_movimientos_ventas_libro_iva_formato_3
        crListados_movimientos_ventas_libro_iva_formato_3.Database.Tables("LIBRO_IVA").SetDataSource(DataSetListados_movimientos_ventas_libroIVA.LIBRO_IVA)
        crListados_movimientos_ventas_libro_iva_formato_3.DataSourceConnections.Item(1).SetConnection(SERVIDOR_SET_CONECTION_CRYSTAL, NOMBRE_BASE_DATOS, INTEGRATED_SECURITY)
        crListados_movimientos_ventas_libro_iva_formato_3.DataSourceConnections.Item(1).SetLogon(LOGIN_NAME_SQLSERVER, PASSWORD_SQLSERVER)
        crListados_movimientos_ventas_libro_iva_formato_3.VerifyDatabase()
        crListados_movimientos_ventas_libro_iva_formato_3.SetParameterValue("NOMBRE_MES", UCase(oTIPOS_MES.SELECT_DESCRIPCION(GetMesPeriodo(periodo))))
        crListados_movimientos_ventas_libro_iva_formato_3.SetParameterValue("MEMBRETE", membrete)
        crListados_movimientos_ventas_libro_iva_formato_3.SetParameterValue("PAGINA", numero_pagina)
        Return crListados_movimientos_ventas_libro_iva_formato_3
    End Function

    ''' <summary>
    ''' Returns the layout 1 report class but feeds it the consumer-final summary dataset, so
    ''' consumer-final invoices print as grouped number ranges instead of one line each. Annulled
    ''' consumer-final invoices are absent from that dataset.
    ''' </summary>
    Public Shared Function CREATE_REPORT_LIBRO_IVA_VENTAS_DETALLADO_FORMATO_4(periodo As String, membrete As Boolean, numero_pagina As Integer) As crListados_movimientos_ventas_libro_iva_formato_1
        Dim DataSetListados_movimientos_ventas_libroIVA As DataSetListados_movimientos_ventas_libroIVA = CREAR_DATASET_LIBRO_IVA_VENTAS_RESUMEN_VENTAS_CF(periodo)
        Dim crListados_movimientos_ventas_libro_iva_formato_1 As New crListados_movimientos_ventas_libro_iva_formato_1
        crListados_movimientos_ventas_libro_iva_formato_1.Database.Tables("LIBRO_IVA").SetDataSource(DataSetListados_movimientos_ventas_libroIVA.LIBRO_IVA)
        crListados_movimientos_ventas_libro_iva_formato_1.DataSourceConnections.Item(1).SetConnection(SERVIDOR_SET_CONECTION_CRYSTAL, NOMBRE_BASE_DATOS, INTEGRATED_SECURITY)
        crListados_movimientos_ventas_libro_iva_formato_1.DataSourceConnections.Item(1).SetLogon(LOGIN_NAME_SQLSERVER, PASSWORD_SQLSERVER)
        crListados_movimientos_ventas_libro_iva_formato_1.VerifyDatabase()
        crListados_movimientos_ventas_libro_iva_formato_1.SetParameterValue("NOMBRE_MES", UCase(oTIPOS_MES.SELECT_DESCRIPCION(GetMesPeriodo(periodo))))
        crListados_movimientos_ventas_libro_iva_formato_1.SetParameterValue("MEMBRETE", membrete)
        crListados_movimientos_ventas_libro_iva_formato_1.SetParameterValue("PAGINA", numero_pagina)
        Return crListados_movimientos_ventas_libro_iva_formato_1
    End Function

    ''' <summary>
    ''' Builds the summary-by-letter report. It sets connection 0 on the main report and on its
    ''' subreport RESUMEN, verifies the database, then passes REGISTRO_CUIT, ANIO, MES, NOMBRE_MES
    ''' and MEMBRETE as report parameters. No table is bound with SetDataSource, so the report's
    ''' rows come through the connection configured here.
    ''' </summary>
    Public Shared Function CREATE_REPORT_LIBRO_IVA_VENTAS_RESUMIDO_POR_LETRA(periodo As String, membrete As Boolean) As crListados_movimientos_ventas_libro_iva_resumen_por_letra
        Dim DataSetListados_movimientos_ventas_libroIVA As DataSetListados_movimientos_ventas_libroIVA = CREAR_DATASET_LIBRO_IVA_VENTAS(periodo)
        Dim crListados_movimientos_ventas_libro_iva_resumen_por_letra As New crListados_movimientos_ventas_libro_iva_resumen_por_letra

        crListados_movimientos_ventas_libro_iva_resumen_por_letra.DataSourceConnections.Item(0).SetConnection(SERVIDOR_SET_CONECTION_CRYSTAL, NOMBRE_BASE_DATOS, INTEGRATED_SECURITY)
        crListados_movimientos_ventas_libro_iva_resumen_por_letra.DataSourceConnections.Item(0).SetLogon(LOGIN_NAME_SQLSERVER, PASSWORD_SQLSERVER)
        ' A Crystal subreport keeps its own connection, so the RESUMEN subreport needs its own
        ' connection and logon; setting them on the main report does not reach it.
        crListados_movimientos_ventas_libro_iva_resumen_por_letra.Subreports.Item("RESUMEN").DataSourceConnections.Item(0).SetConnection(SERVIDOR_SET_CONECTION_CRYSTAL, NOMBRE_BASE_DATOS, INTEGRATED_SECURITY)
        crListados_movimientos_ventas_libro_iva_resumen_por_letra.Subreports.Item("RESUMEN").DataSourceConnections.Item(0).SetLogon(LOGIN_NAME_SQLSERVER, PASSWORD_SQLSERVER)

        crListados_movimientos_ventas_libro_iva_resumen_por_letra.VerifyDatabase()

        ' REGISTRO_CUIT is the same value the dataset queries embed. ANIO and MES come from
        ' GetAnioPeriodo and GetMesPeriodo, not from the Substring positions the dataset builders
        ' use.
        crListados_movimientos_ventas_libro_iva_resumen_por_letra.SetParameterValue("REGISTRO_CUIT", REGISTRO_CUIT)
        crListados_movimientos_ventas_libro_iva_resumen_por_letra.SetParameterValue("ANIO", GetAnioPeriodo(periodo))
        crListados_movimientos_ventas_libro_iva_resumen_por_letra.SetParameterValue("MES", GetMesPeriodo(periodo))
        crListados_movimientos_ventas_libro_iva_resumen_por_letra.SetParameterValue("NOMBRE_MES", UCase(oTIPOS_MES.SELECT_DESCRIPCION(GetMesPeriodo(periodo))))
        crListados_movimientos_ventas_libro_iva_resumen_por_letra.SetParameterValue("MEMBRETE", membrete)

        Return crListados_movimientos_ventas_libro_iva_resumen_por_letra
    End Function

    ''' <summary>
    ''' Same steps as the summary-by-letter builder, with the point-of-sale report class and its own
    ''' RESUMEN subreport connection.
    ''' </summary>
    Public Shared Function CREATE_REPORT_LIBRO_IVA_VENTAS_RESUMIDO_POR_PUNTO_VENTA(periodo As String, membrete As Boolean) As crListados_movimientos_ventas_libro_iva_resumen_por_punto_venta
        Dim DataSetListados_movimientos_ventas_libroIVA As DataSetListados_movimientos_ventas_libroIVA = CREAR_DATASET_LIBRO_IVA_VENTAS(periodo)
        Dim crListados_movimientos_ventas_libro_iva_resumen_por_punto_venta As New crListados_movimientos_ventas_libro_iva_resumen_por_punto_venta

        crListados_movimientos_ventas_libro_iva_resumen_por_punto_venta.DataSourceConnections.Item(0).SetConnection(SERVIDOR_SET_CONECTION_CRYSTAL, NOMBRE_BASE_DATOS, INTEGRATED_SECURITY)
        crListados_movimientos_ventas_libro_iva_resumen_por_punto_venta.DataSourceConnections.Item(0).SetLogon(LOGIN_NAME_SQLSERVER, PASSWORD_SQLSERVER)
        crListados_movimientos_ventas_libro_iva_resumen_por_punto_venta.Subreports.Item("RESUMEN").DataSourceConnections.Item(0).SetConnection(SERVIDOR_SET_CONECTION_CRYSTAL, NOMBRE_BASE_DATOS, INTEGRATED_SECURITY)
        crListados_movimientos_ventas_libro_iva_resumen_por_punto_venta.Subreports.Item("RESUMEN").DataSourceConnections.Item(0).SetLogon(LOGIN_NAME_SQLSERVER, PASSWORD_SQLSERVER)

        crListados_movimientos_ventas_libro_iva_resumen_por_punto_venta.VerifyDatabase()

        ' Identifies the REGISTRO_CUIT, year and month for the report, using the same values as
        ' the letter summary.
        crListados_movimientos_ventas_libro_iva_resumen_por_punto_venta.SetParameterValue("REGISTRO_CUIT", REGISTRO_CUIT)
        crListados_movimientos_ventas_libro_iva_resumen_por_punto_venta.SetParameterValue("ANIO", GetAnioPeriodo(periodo))
        crListados_movimientos_ventas_libro_iva_resumen_por_punto_venta.SetParameterValue("MES", GetMesPeriodo(periodo))
        crListados_movimientos_ventas_libro_iva_resumen_por_punto_venta.SetParameterValue("NOMBRE_MES", UCase(oTIPOS_MES.SELECT_DESCRIPCION(GetMesPeriodo(periodo))))
        crListados_movimientos_ventas_libro_iva_resumen_por_punto_venta.SetParameterValue("MEMBRETE", membrete)

        Return crListados_movimientos_ventas_libro_iva_resumen_por_punto_venta
    End Function

    ''' <summary>
    ''' Summary-by-rate report: only the main report connection is set, with no subreport and no
    ''' dataset. It then gets the same five parameters as the other summary reports.
    ''' </summary>
    Public Shared Function CREATE_REPORT_LIBRO_IVA_VENTAS_RESUMIDO_POR_ALICUOTA(periodo As String, membrete As Boolean) As crListados_movimientos_ventas_libro_iva_resumen_por_alicuota
        Dim crListados_movimientos_ventas_libro_iva_resumen_por_alicuota As New crListados_movimientos_ventas_libro_iva_resumen_por_alicuota

        crListados_movimientos_ventas_libro_iva_resumen_por_alicuota.DataSourceConnections.Item(0).SetConnection(SERVIDOR_SET_CONECTION_CRYSTAL, NOMBRE_BASE_DATOS, INTEGRATED_SECURITY)
        crListados_movimientos_ventas_libro_iva_resumen_por_alicuota.DataSourceConnections.Item(0).SetLogon(LOGIN_NAME_SQLSERVER, PASSWORD_SQLSERVER)

        crListados_movimientos_ventas_libro_iva_resumen_por_alicuota.VerifyDatabase()

        ' REGISTRO_CUIT, ANIO and MES are the only inputs identifying what this report covers,
        ' since nothing is bound to it in memory.
        crListados_movimientos_ventas_libro_iva_resumen_por_alicuota.SetParameterValue("REGISTRO_CUIT", REGISTRO_CUIT)
        crListados_movimientos_ventas_libro_iva_resumen_por_alicuota.SetParameterValue("ANIO", GetAnioPeriodo(periodo))
        crListados_movimientos_ventas_libro_iva_resumen_por_alicuota.SetParameterValue("MES", GetMesPeriodo(periodo))
        crListados_movimientos_ventas_libro_iva_resumen_por_alicuota.SetParameterValue("NOMBRE_MES", UCase(oTIPOS_MES.SELECT_DESCRIPCION(GetMesPeriodo(periodo))))
        crListados_movimientos_ventas_libro_iva_resumen_por_alicuota.SetParameterValue("MEMBRETE", membrete)

        Return crListados_movimientos_ventas_libro_iva_resumen_por_alicuota

    End Function

    Public Shared Function NOMBRE_LIBRO_IVA_VENTAS_RESUMIDO_POR_LETRA_PDF(periodo As String) As String
        ' PDF name for the summary by letter: year padded to four digits and month to two, so a
        ' month of 7 gives "-07" and names sort by period.
        Return "LIBRO_IVA_VENTAS_RESUMIDO_POR_LETRA_" & Format(GetAnioPeriodo(periodo), "0000") & "-" & Format(GetMesPeriodo(periodo), "00") & ".pdf"
    End Function

    Public Shared Function NOMBRE_LIBRO_IVA_VENTAS_RESUMIDO_POR_PUNTO_VENTA_PDF(periodo As String) As String
        ' PDF name for the point-of-sale summary, using the same padded year-month suffix.
        Return "LIBRO_IVA_VENTAS_RESUMIDO_POR_PUNTO_VENTA_" & Format(GetAnioPeriodo(periodo), "0000") & "-" & Format(GetMesPeriodo(periodo), "00") & ".pdf"
    End Function

    Public Shared Function NOMBRE_LIBRO_IVA_VENTAS_DETALLADO_PDF(periodo As String) As String
        ' PDF name for the detailed report; one name covers all detailed layouts, since it depends
        ' only on periodo.
        Return "LIBRO_IVA_VENTAS_DETALLADO_" & Format(GetAnioPeriodo(periodo), "0000") & "-" & Format(GetMesPeriodo(periodo), "00") & ".pdf"
    End Function

    Public Shared Function NOMBRE_LIBRO_IVA_VENTAS_XLSX(periodo As String) As String
        ' Spreadsheet name with the same padded year-month suffix and the .xlsx extension.
        Return "LIBRO_IVA_VENTAS_" & Format(GetAnioPeriodo(periodo), "0000") & "-" & Format(GetMesPeriodo(periodo), "00") & ".xlsx"
    End Function

End Class

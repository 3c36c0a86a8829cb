' Builds the monthly purchase VAT book: CREAR_DATASET_LIBRO_IVA_COMPRAS queries SQL Server for one
' row per record of the purchase-invoice query for the current REGISTRO_CUIT, with per-rate
' amounts from correlated subqueries over the invoice items, and the detailed report is then fed
' that dataset. The summary report instead reads the database itself, through connections set on
' it and on its RESUMEN subreport. Every method takes the same period string; the dataset query
' slices it directly, while the rest go through GetMesPeriodo and GetAnioPeriodo. Connection data,
' credentials and REGISTRO_CUIT all come from Fenix_Datos_GT.mDB.
Imports CrystalDecisions.CrystalReports.Engine

Public Class oLIBRO_IVA_COMPRAS
    Public Shared Function CREAR_DATASET_LIBRO_IVA_COMPRAS(periodo As String) As DataSetListados_movimientos_compras_libroIVA
        Dim ds As New DataSetListados_movimientos_compras_libroIVA
        ' Correlated subquery run for each outer LIBRO_IVA row: it sums IMPORTE_GRAVADO of that
        ' invoice's items, matched on REGISTRO_CUIT and REGISTRO, at the 0% rate. With items of
        ' 100 at 21% and 50 at 10.5% the sum is 0; with no matching items, or when the outer row
        ' has ANULADO <> 0, it is NULL and the outer ISNULL turns it into 0.
        Dim sqlGRAVADO_0 As String = "SELECT 
            SUM(
            CASE WHEN 
            TIPO_PORCENTAJE_IVA = " & enumTipoPorcentajeIva.PORCENTAJE_IVA_0 & " THEN 
            IMPORTE_GRAVADO ELSE 0 END
            ) 
         FROM (" & Fenix_Datos_GT.oCOMPRAS_FACTURAS_ITEMS.SQL & ") AS COMPRAS_FACTURAS_ITEMS
         WHERE 
         LIBRO_IVA.ANULADO = 0 AND 
         COMPRAS_FACTURAS_ITEMS.REGISTRO_CUIT = LIBRO_IVA.REGISTRO_CUIT AND
         COMPRAS_FACTURAS_ITEMS.REGISTRO = LIBRO_IVA.REGISTRO"
        ' Same shape as the 0% subquery with only the rate constant changed; enum values are
        ' concatenated into the SQL as literals, so changing an enum value changes which items are
        ' summed.
        Dim sqlGRAVADO_21 As String = "SELECT 
            SUM(
            CASE WHEN 
            TIPO_PORCENTAJE_IVA = " & enumTipoPorcentajeIva.PORCENTAJE_IVA_21 & " THEN 
            IMPORTE_GRAVADO ELSE 0 END
            ) 
         FROM (" & Fenix_Datos_GT.oCOMPRAS_FACTURAS_ITEMS.SQL & ") AS COMPRAS_FACTURAS_ITEMS
         WHERE 
         LIBRO_IVA.ANULADO = 0 AND
         COMPRAS_FACTURAS_ITEMS.REGISTRO_CUIT = LIBRO_IVA.REGISTRO_CUIT AND
         COMPRAS_FACTURAS_ITEMS.REGISTRO = LIBRO_IVA.REGISTRO"
        Dim sqlGRAVADO_105 As String = "SELECT 
            SUM(
            CASE WHEN 
            TIPO_PORCENTAJE_IVA = " & enumTipoPorcentajeIva.PORCENTAJE_IVA_105 & " THEN 
            IMPORTE_GRAVADO ELSE 0 END
            ) 
         FROM (" & Fenix_Datos_GT.oCOMPRAS_FACTURAS_ITEMS.SQL & ") AS COMPRAS_FACTURAS_ITEMS
         WHERE 
         LIBRO_IVA.ANULADO = 0 AND
         COMPRAS_FACTURAS_ITEMS.REGISTRO_CUIT = LIBRO_IVA.REGISTRO_CUIT AND
         COMPRAS_FACTURAS_ITEMS.REGISTRO = LIBRO_IVA.REGISTRO"
        Dim sqlGRAVADO_27 As String = "SELECT 
            SUM(
            CASE WHEN 
            TIPO_PORCENTAJE_IVA = " & enumTipoPorcentajeIva.PORCENTAJE_IVA_27 & " THEN 
            IMPORTE_GRAVADO ELSE 0 END
            ) 
         FROM (" & Fenix_Datos_GT.oCOMPRAS_FACTURAS_ITEMS.SQL & ") AS COMPRAS_FACTURAS_ITEMS
         WHERE 
         LIBRO_IVA.ANULADO = 0 AND
         COMPRAS_FACTURAS_ITEMS.REGISTRO_CUIT = LIBRO_IVA.REGISTRO_CUIT AND
         COMPRAS_FACTURAS_ITEMS.REGISTRO = LIBRO_IVA.REGISTRO"


        ' The tax subqueries sum IMPORTE_IVA instead of IMPORTE_GRAVADO and exist only for 21%,
        ' 10.5% and 27%; no 0% tax column is produced.
        Dim sqlIVA_21 As String = "SELECT 
            SUM(
            CASE WHEN 
            TIPO_PORCENTAJE_IVA = " & enumTipoPorcentajeIva.PORCENTAJE_IVA_21 & " THEN 
            IMPORTE_IVA ELSE 0 END
            ) 
         FROM (" & Fenix_Datos_GT.oCOMPRAS_FACTURAS_ITEMS.SQL & ") AS COMPRAS_FACTURAS_ITEMS
         WHERE 
         LIBRO_IVA.ANULADO = 0 AND 
         COMPRAS_FACTURAS_ITEMS.REGISTRO_CUIT = LIBRO_IVA.REGISTRO_CUIT AND
         COMPRAS_FACTURAS_ITEMS.REGISTRO = LIBRO_IVA.REGISTRO"
        Dim sqlIVA_105 As String = "SELECT 
            SUM(
            CASE WHEN 
            TIPO_PORCENTAJE_IVA = " & enumTipoPorcentajeIva.PORCENTAJE_IVA_105 & " THEN 
            IMPORTE_IVA ELSE 0 END
            ) 
         FROM (" & Fenix_Datos_GT.oCOMPRAS_FACTURAS_ITEMS.SQL & ") AS COMPRAS_FACTURAS_ITEMS
         WHERE 
         LIBRO_IVA.ANULADO = 0 AND 
         COMPRAS_FACTURAS_ITEMS.REGISTRO_CUIT = LIBRO_IVA.REGISTRO_CUIT AND
         COMPRAS_FACTURAS_ITEMS.REGISTRO = LIBRO_IVA.REGISTRO"
        Dim sqlIVA_27 As String = "SELECT 
            SUM(
            CASE WHEN 
            TIPO_PORCENTAJE_IVA = " & enumTipoPorcentajeIva.PORCENTAJE_IVA_27 & " THEN 
            IMPORTE_IVA ELSE 0 END
            ) 
         FROM (" & Fenix_Datos_GT.oCOMPRAS_FACTURAS_ITEMS.SQL & ") AS COMPRAS_FACTURAS_ITEMS
         WHERE 
         LIBRO_IVA.ANULADO = 0 AND 
         COMPRAS_FACTURAS_ITEMS.REGISTRO_CUIT = LIBRO_IVA.REGISTRO_CUIT AND
         COMPRAS_FACTURAS_ITEMS.REGISTRO = LIBRO_IVA.REGISTRO"


        ' Cancelled rows (ANULADO <> 0) keep their identifying columns but show 'ANULADO' as
        ' NOMBRE and 0 in every amount. For FINAL or MONOTRIBUTO suppliers the taxed, exempt and
        ' untaxed amounts move into MONTO_MONOTRIBUTO: 100 + 20 + 5 gives 125 there and 0 in the
        ' other three. MONTO_IVA_NO_COMPUTABLE is IVA minus computable IVA, e.g. 21 - 15 = 6.
        ' Internal orders and carta de porte vouchers are excluded, and rows are ordered by
        ' accounting date, then document number and voucher numbers.
        Dim selectLIBRO_IVA As String =
            "SELECT REGISTRO_CUIT, REGISTRO, FECHA_CONTABLE, TIPO_COMPROBANTE, DESCRIPCION_CORTA_TIPO_COMPROBANTE, ISNULL(LETRA, '') AS LETRA, NUMERO1, NUMERO2, NUMERO_PROVEEDOR, CASE WHEN ANULADO = 0 THEN NOMBRE ELSE 'ANULADO' END AS NOMBRE, CONDICION_IVA, DESCRIPCION_CORTA_CONDICION_IVA, DESCRIPCION_TIPO_DOCUMENTO, NUMERO_DOCUMENTO, ISNULL((" & sqlGRAVADO_0 & "), 0) AS MONTO_GRAVADO_0, ISNULL((" & sqlGRAVADO_21 & "), 0) AS MONTO_GRAVADO_21, ISNULL((" & sqlGRAVADO_105 & "), 0) AS MONTO_GRAVADO_105, ISNULL((" & sqlGRAVADO_27 & "), 0) AS MONTO_GRAVADO_27, ISNULL((" & sqlIVA_21 & "), 0) AS MONTO_IVA_21, ISNULL((" & sqlIVA_105 & "), 0) AS MONTO_IVA_105, ISNULL((" & sqlIVA_27 & "), 0) AS MONTO_IVA_27, CASE WHEN ANULADO = 0 AND CONDICION_IVA <> " & enumIvaCondicion.FINAL & " AND CONDICION_IVA <> " & enumIvaCondicion.MONOTRIBUTO & " THEN IMPORTE_GRAVADO ELSE 0 END AS MONTO_GRAVADO, CASE WHEN ANULADO = 0 AND CONDICION_IVA <> " & enumIvaCondicion.FINAL & " AND CONDICION_IVA <> " & enumIvaCondicion.MONOTRIBUTO & " THEN IMPORTE_EXENTO ELSE 0 END AS MONTO_EXENTO, CASE WHEN ANULADO = 0 AND CONDICION_IVA <> " & enumIvaCondicion.FINAL & " AND CONDICION_IVA <> " & enumIvaCondicion.MONOTRIBUTO & " THEN IMPORTE_NO_GRAVADO ELSE 0 END AS MONTO_NO_GRAVADO, CASE WHEN ANULADO = 0 AND (CONDICION_IVA = " & enumIvaCondicion.FINAL & " OR CONDICION_IVA = " & enumIvaCondicion.MONOTRIBUTO & ") THEN IMPORTE_GRAVADO + IMPORTE_EXENTO + IMPORTE_NO_GRAVADO ELSE 0 END AS MONTO_MONOTRIBUTO, CASE WHEN ANULADO = 0 THEN IMPORTE_IVA ELSE 0 END AS MONTO_IVA, CASE WHEN ANULADO = 0 THEN IMPORTE_IVA_COMPUTABLE ELSE 0 END AS MONTO_IVA_COMPUTABLE, CASE WHEN ANULADO = 0 THEN IMPORTE_IVA - IMPORTE_IVA_COMPUTABLE ELSE 0 END AS MONTO_IVA_NO_COMPUTABLE, CASE WHEN ANULADO = 0 THEN IMPORTE_PERCEPCION_IVA ELSE 0 END AS MONTO_PERCEPCION_IVA, CASE WHEN ANULADO = 0 THEN IMPORTE_PERCEPCION_NACIONAL ELSE 0 END AS MONTO_PERCEPCION_NACIONAL, CASE WHEN ANULADO = 0 THEN IMPORTE_PERCEPCION_IIBB ELSE 0 END AS MONTO_PERCEPCION_IIBB, CASE WHEN ANULADO = 0 THEN IMPORTE_PERCEPCION_MUNICIPAL ELSE 0 END AS MONTO_PERCEPCION_MUNICIPAL, CASE WHEN ANULADO = 0 THEN IMPORTE_PAGO_A_CUENTA_IVA ELSE 0 END AS MONTO_PAGO_A_CUENTA_IVA, CASE WHEN ANULADO = 0 THEN IMPORTE_IMPUESTOS_INTERNOS ELSE 0 END AS MONTO_IMPUESTOS_INTERNOS, CASE WHEN ANULADO = 0 THEN IMPORTE_IMPUESTO_ICLYGN ELSE 0 END AS MONTO_IMPUESTO_ICLYGN, CASE WHEN ANULADO = 0 THEN IMPORTE_IMPUESTO_TH ELSE 0 END AS MONTO_IMPUESTO_TH, CASE WHEN ANULADO = 0 THEN IMPORTE_OTROS_TRIBUTOS ELSE 0 END AS MONTO_OTROS_TRIBUTOS, CASE WHEN ANULADO = 0 THEN IMPORTE_TOTAL ELSE 0 END AS MONTO_TOTAL FROM (" & Fenix_Datos_GT.oCOMPRAS_FACTURAS.SQL & " ) AS LIBRO_IVA WHERE TIPO_COMPROBANTE <> " & enumTipoComprobante.PedidoInterno & " AND TIPO_COMPROBANTE <> " & enumTipoComprobante.Carta_de_Porte & " AND REGISTRO_CUIT = " & Fenix_Datos_GT.mDB.REGISTRO_CUIT & " AND YEAR(FECHA_CONTABLE) = @ANIO AND MONTH(FECHA_CONTABLE) = @MES ORDER BY FECHA_CONTABLE, NUMERO_DOCUMENTO, NUMERO1, TIPO_COMPROBANTE, NUMERO2"

        ' The adapter builds its own connection from the connection string and opens and closes it
        ' inside Fill; Using disposes the adapter afterwards.
        Using da_LIBRO_IVA As New SqlClient.SqlDataAdapter(selectLIBRO_IVA, Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            ' For "03/2024" this sends "2024" as @ANIO and "03" as @MES, as strings compared with
            ' the integer YEAR and MONTH; a period shorter than seven characters makes Substring
            ' throw.
            da_LIBRO_IVA.SelectCommand.Parameters.AddWithValue("@ANIO", periodo.Substring(3, 4))
            da_LIBRO_IVA.SelectCommand.Parameters.AddWithValue("@MES", periodo.Substring(0, 2))
            ' A month with no matching vouchers leaves ds.LIBRO_IVA empty, and the dataset is
            ' still returned.
            da_LIBRO_IVA.Fill(ds.LIBRO_IVA)
        End Using
        Return ds
    End Function
    ''' <summary>
    ''' Shows the dataset built by CREAR_DATASET_LIBRO_IVA_COMPRAS; the report's second connection
    ''' (index 1) is still pointed at the configured server and logged on.
    ''' </summary>
    Public Shared Function CREATE_REPORT_LIBRO_IVA_COMPRAS_DETALLADO(ByVal dsLIBRO_IVA As DataSetListados_movimientos_compras_libroIVA, periodo As String, membrete As Boolean, numero_pagina As Integer) As crListados_movimientos_compras_libro_iva
        Dim report As New crListados_movimientos_compras_libro_iva
        report.DataSourceConnections.Item(1).SetConnection(Fenix_Datos_GT.mDB.SERVIDOR_SET_CONECTION_CRYSTAL, Fenix_Datos_GT.mDB.NOMBRE_BASE_DATOS, Fenix_Datos_GT.mDB.INTEGRATED_SECURITY)
        report.DataSourceConnections.Item(1).SetLogon(Fenix_Datos_GT.mDB.LOGIN_NAME_SQLSERVER, Fenix_Datos_GT.mDB.PASSWORD_SQLSERVER)

        ' Pushes the already-filled LIBRO_IVA table into the report table of the same name instead
        ' of having the report query it.
        report.Database.Tables("LIBRO_IVA").SetDataSource(dsLIBRO_IVA.LIBRO_IVA)

        report.VerifyDatabase()
        report.SetParameterValue("REGISTRO_CUIT", Fenix_Datos_GT.mDB.REGISTRO_CUIT)
        report.SetParameterValue("MES", GetMesPeriodo(periodo))
        report.SetParameterValue("ANIO", GetAnioPeriodo(periodo))
        ' NOMBRE_MES is the month description from oTIPOS_MES in upper case; PAGINA passes the
        ' caller's page number on.
        report.SetParameterValue("NOMBRE_MES", UCase(Fenix_Datos_GT.oTIPOS_MES.SELECT_DESCRIPCION(GetMesPeriodo(periodo))))
        report.SetParameterValue("MEMBRETE", membrete)
        report.SetParameterValue("PAGINA", numero_pagina)

        Return report
    End Function
    ''' <summary>
    ''' No dataset here: the main report and its RESUMEN subreport each get connection 0 and logon
    ''' set separately, since the subreport carries its own connection. The report receives
    ''' REGISTRO_CUIT, ANIO, MES, NOMBRE_MES and MEMBRETE, and unlike the detailed report no PAGINA.
    ''' </summary>
    Public Shared Function CREATE_REPORT_LIBRO_IVA_COMPRAS_RESUMIDO(periodo As String, membrete As Boolean) As crListados_movimientos_compras_libro_iva_resumen
        Dim report As New crListados_movimientos_compras_libro_iva_resumen

        report.DataSourceConnections.Item(0).SetConnection(Fenix_Datos_GT.mDB.SERVIDOR_SET_CONECTION_CRYSTAL, Fenix_Datos_GT.mDB.NOMBRE_BASE_DATOS, Fenix_Datos_GT.mDB.INTEGRATED_SECURITY)
        report.DataSourceConnections.Item(0).SetLogon(Fenix_Datos_GT.mDB.LOGIN_NAME_SQLSERVER, Fenix_Datos_GT.mDB.PASSWORD_SQLSERVER)
        report.Subreports.Item("RESUMEN").DataSourceConnections.Item(0).SetConnection(Fenix_Datos_GT.mDB.SERVIDOR_SET_CONECTION_CRYSTAL, Fenix_Datos_GT.mDB.NOMBRE_BASE_DATOS, Fenix_Datos_GT.mDB.INTEGRATED_SECURITY)
        report.Subreports.Item("RESUMEN").DataSourceConnections.Item(0).SetLogon(Fenix_Datos_GT.mDB.LOGIN_NAME_SQLSERVER, Fenix_Datos_GT.mDB.PASSWORD_SQLSERVER)

        report.VerifyDatabase()
        report.SetParameterValue("REGISTRO_CUIT", Fenix_Datos_GT.mDB.REGISTRO_CUIT)
        report.SetParameterValue("ANIO", GetAnioPeriodo(periodo))
        report.SetParameterValue("MES", GetMesPeriodo(periodo))
        report.SetParameterValue("NOMBRE_MES", UCase(Fenix_Datos_GT.oTIPOS_MES.SELECT_DESCRIPCION(GetMesPeriodo(periodo))))
        report.SetParameterValue("MEMBRETE", membrete)

        Return report
    End Function
    ''' <summary>
    ''' Pads the year to four digits and the month to two: year 2024 and month 3 give
    ''' LIBRO_IVA_COMPRAS_DETALLADO_2024-03.pdf.
    ''' </summary>
    Public Shared Function NOMBRE_LIBRO_IVA_COMPRAS_DETALLADO_PDF(periodo As String) As String
        Return "LIBRO_IVA_COMPRAS_DETALLADO" & "_" & Format(GetAnioPeriodo(periodo), "0000") & "-" & Format(GetMesPeriodo(periodo), "00") & ".pdf"
    End Function
    Public Shared Function NOMBRE_LIBRO_IVA_COMPRAS_RESUMIDO_PDF(periodo As String) As String
        Return "LIBRO_IVA_COMPRAS_RESUMIDO" & "_" & Format(GetAnioPeriodo(periodo), "0000") & "-" & Format(GetMesPeriodo(periodo), "00") & ".pdf"
    End Function
    ''' <summary>
    ''' Same pattern with an .xlsx extension and no DETALLADO or RESUMIDO suffix.
    ''' </summary>
    Public Shared Function NOMBRE_LIBRO_IVA_COMPRAS_XLSX(periodo As String) As String
        Return "LIBRO_IVA_COMPRAS" & "_" & Format(GetAnioPeriodo(periodo), "0000") & "-" & Format(GetMesPeriodo(periodo), "00") & ".xlsx"
    End Function
End Class

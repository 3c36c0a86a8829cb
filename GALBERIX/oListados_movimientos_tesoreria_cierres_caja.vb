' Produces the outputs of one cash-register closing: five Crystal reports shown together in a
' viewer, and an Excel sheet with one column per payment method. Imprimir calls five private
' builders. Each uses CIERRES_CAJA.EXISTE to choose a final or a draft report, fills its own typed
' DataSet from queries or from an in-memory header row, binds those tables and the logon, and sets
' the parameters. OpenExcel derives register and closing number from a local and record number,
' reads the payment methods in use to build a PIVOT column list, and runs three pivot queries into
' one DataTable. Every SQL statement built here is scoped by the session's REGISTRO_CUIT and uses
' mDB's connection settings.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports Fenix_Datos_GT.mTABLA_CUITS
Imports Microsoft.Office.Interop
Imports System.Data.SqlClient

''' <summary>
''' All members are Shared and the class has no fields, so each call builds its own DataSet, report
''' and Excel objects, and nothing carries over between calls.
''' </summary>
Public Class oListados_movimientos_tesoreria_cierres_caja

    ''' <summary>
    ''' Builds the summary report: movements grouped by origin and payment method, plus totals by
    ''' voucher type, along with the closing header row.
    ''' </summary>
    Private Shared Function CrearReporteCierreCaja_crMovimientos_tesoreria_cierres_caja_resumen(ByVal numero_local As Byte, _
                                                                                         ByVal numero_caja As Short, _
                                                                                         ByVal numero_cierre As Integer) _
                                                                                         As crMovimientos_tesoreria_cierres_caja_resumen

        ' The report object is created first but stays unbound until the DataSet tables and logons
        ' are attached near the end of the method.
        Dim oReporte = New crMovimientos_tesoreria_cierres_caja_resumen
        ' A fresh typed DataSet for this call. Its CIERRES_CAJA,
        ' RESUMEN_ASIENTOS_TESORERIA_IMPUTACIONES and RESUMEN_POR_TIPO_COMPROBANTE tables are the
        ' three that get filled and bound below.
        Dim oDataSetMovimientos_tesoreria_cierres_caja As New DataSetMovimientos_tesoreria_cierres_caja
        ' Set in both branches of the existence check and passed to the report as the BORRADOR
        ' parameter.
        Dim lBORRADOR As Boolean

        ' A closing that already exists is printed from its stored CIERRES_CAJA row and is final.
        ' Otherwise a row is built only in the in-memory DataSet, with the current time and user,
        ' and BORRADOR marks the report as a draft. Nothing is written to the database.
        If Fenix_Datos_GT.oCIERRES_CAJA.EXISTE(numero_local, numero_caja, numero_cierre) Then

            ' The header query is parameterized on all four key columns. The local number is part
            ' of this key, while the movement queries below filter by CUIT, register and closing
            ' number.
            Using sdaCIERRES_CAJA As New SqlDataAdapter("SELECT * FROM CIERRES_CAJA WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_LOCAL = @NUMERO_LOCAL AND NUMERO_CAJA = @NUMERO_CAJA AND NUMERO_CIERRE = @NUMERO_CIERRE", Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                ' REGISTRO_CUIT comes from the session values in mDB, so the header read always
                ' belongs to the CUIT currently set there.
                sdaCIERRES_CAJA.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", Fenix_Datos_GT.mDB.REGISTRO_CUIT)
                sdaCIERRES_CAJA.SelectCommand.Parameters.AddWithValue("@NUMERO_LOCAL", numero_local)
                sdaCIERRES_CAJA.SelectCommand.Parameters.AddWithValue("@NUMERO_CAJA", numero_caja)
                sdaCIERRES_CAJA.SelectCommand.Parameters.AddWithValue("@NUMERO_CIERRE", numero_cierre)
                ' Given a connection string, the adapter creates, opens and closes its own
                ' connection inside Fill. The Using block only disposes the adapter.
                sdaCIERRES_CAJA.Fill(oDataSetMovimientos_tesoreria_cierres_caja.CIERRES_CAJA)
            End Using
            ' A stored closing is final, so the report prints without the draft mark.
            lBORRADOR = False

        Else

            Dim oCIERRES_CAJARow As DataSetMovimientos_tesoreria_cierres_caja.CIERRES_CAJARow
            ' NewCIERRES_CAJARow only gives a detached row with the table's schema. It is not part
            ' of the table until AddCIERRES_CAJARow runs, and without that step the report would
            ' see no header.
            oCIERRES_CAJARow = oDataSetMovimientos_tesoreria_cierres_caja.CIERRES_CAJA.NewCIERRES_CAJARow
            oCIERRES_CAJARow.REGISTRO_CUIT = Fenix_Datos_GT.mDB.REGISTRO_CUIT
            oCIERRES_CAJARow.NUMERO_LOCAL = numero_local
            oCIERRES_CAJARow.NUMERO_CAJA = numero_caja
            oCIERRES_CAJARow.NUMERO_CIERRE = numero_cierre
            ' The draft is stamped with the time of printing, so two prints of the same open
            ' closing show different closing times.
            oCIERRES_CAJARow.HORA_CIERRE = Date.Now
            ' The draft's user is the session user, not a user stored with the closing.
            oCIERRES_CAJARow.USUARIO = Fenix_Datos_GT.mDB.USUARIO
            ' Columns not assigned above keep their column defaults in this row, so any other
            ' header fields the report shows stay empty for a draft.
            oDataSetMovimientos_tesoreria_cierres_caja.CIERRES_CAJA.AddCIERRES_CAJARow(oCIERRES_CAJARow)
            lBORRADOR = True

        End If

        ' The CASE that builds TIPO_COMPROBANTE appears again word for word in GROUP BY, because
        ' SQL Server cannot group by a select alias. Both copies must change together.
        ' TIPO_MOVIMIENTO 1 is split by TIPO_COMPROBANTE 1001 into 'FACTURAS' or 'OTROS'. Any
        ' other type takes its description. Annulled entries are excluded.
        Dim sSelectResumenPorOrigen As String = "SELECT ASIENTOS_TESORERIA.REGISTRO_CUIT, ASIENTOS_TESORERIA.NUMERO_CAJA, ASIENTOS_TESORERIA.NUMERO_CIERRE_CAJA, 'B' AS ORIGEN, CASE WHEN ASIENTOS_TESORERIA.TIPO_MOVIMIENTO = 1 THEN (CASE WHEN ASIENTOS_TESORERIA.TIPO_COMPROBANTE <> 1001 THEN 'FACTURAS' ELSE 'OTROS' END) ELSE TIPOS_MOVIMIENTO_TESORERIA.DESCRIPCION END AS TIPO_COMPROBANTE, ASIENTOS_TESORERIA_IMPUTACIONES.TIPO_MEDIO_PAGO, ASIENTOS_TESORERIA_IMPUTACIONES.CODIGO_MEDIO_PAGO, TABLA_MEDIOS_PAGO.DESCRIPCION AS DESCRIPCION_MEDIO_PAGO, TABLA_MEDIOS_PAGO.TIPO_MONEDA, TIPOS_MONEDA.SIGNO AS SIGNO_MONEDA, SUM(ISNULL(ASIENTOS_TESORERIA_VALES_COMPRA.IMPORTE_VALE, 0)) AS SUMA_IMPORTE_VALE_COMPRA, SUM(ASIENTOS_TESORERIA_IMPUTACIONES.IMPORTE_DEBE) AS SUMA_DEBE, SUM(ASIENTOS_TESORERIA_IMPUTACIONES.IMPORTE_HABER) AS SUMA_HABER, ASIENTOS_TESORERIA_IMPUTACIONES.TIPO_CAMBIO FROM ASIENTOS_TESORERIA_IMPUTACIONES INNER JOIN ASIENTOS_TESORERIA ON ASIENTOS_TESORERIA.REGISTRO_CUIT = ASIENTOS_TESORERIA_IMPUTACIONES.REGISTRO_CUIT And ASIENTOS_TESORERIA.NUMERO_LOCAL = ASIENTOS_TESORERIA_IMPUTACIONES.NUMERO_LOCAL And ASIENTOS_TESORERIA.REGISTRO = ASIENTOS_TESORERIA_IMPUTACIONES.REGISTRO LEFT JOIN ASIENTOS_TESORERIA_VALES_COMPRA ON ASIENTOS_TESORERIA_VALES_COMPRA.REGISTRO_CUIT = ASIENTOS_TESORERIA_IMPUTACIONES.REGISTRO_CUIT AND ASIENTOS_TESORERIA_VALES_COMPRA.NUMERO_LOCAL = ASIENTOS_TESORERIA_IMPUTACIONES.NUMERO_LOCAL AND ASIENTOS_TESORERIA_VALES_COMPRA.REGISTRO = ASIENTOS_TESORERIA_IMPUTACIONES.REGISTRO AND ASIENTOS_TESORERIA_VALES_COMPRA.RENGLON_IMPUTACION = ASIENTOS_TESORERIA_IMPUTACIONES.RENGLON LEFT JOIN TABLA_MEDIOS_PAGO ON TABLA_MEDIOS_PAGO.REGISTRO_CUIT = ASIENTOS_TESORERIA_IMPUTACIONES.REGISTRO_CUIT AND TABLA_MEDIOS_PAGO.CODIGO = ASIENTOS_TESORERIA_IMPUTACIONES.CODIGO_MEDIO_PAGO LEFT JOIN TIPOS_MOVIMIENTO_TESORERIA ON TIPOS_MOVIMIENTO_TESORERIA.TIPO = ASIENTOS_TESORERIA.TIPO_MOVIMIENTO LEFT JOIN TIPOS_MONEDA ON TIPOS_MONEDA.TIPO = TABLA_MEDIOS_PAGO.TIPO_MONEDA WHERE ASIENTOS_TESORERIA.REGISTRO_CUIT = " & Fenix_Datos_GT.mDB.REGISTRO_CUIT & " AND ASIENTOS_TESORERIA.NUMERO_CAJA = " & numero_caja & " AND ASIENTOS_TESORERIA.NUMERO_CIERRE_CAJA = " & numero_cierre & " AND ASIENTOS_TESORERIA.ANULADO = 0" & " GROUP BY ASIENTOS_TESORERIA.REGISTRO_CUIT, ASIENTOS_TESORERIA.NUMERO_CAJA, ASIENTOS_TESORERIA.NUMERO_CIERRE_CAJA, CASE WHEN ASIENTOS_TESORERIA.TIPO_MOVIMIENTO = 1 THEN (CASE WHEN ASIENTOS_TESORERIA.TIPO_COMPROBANTE <> 1001 THEN 'FACTURAS' ELSE 'OTROS' END) ELSE TIPOS_MOVIMIENTO_TESORERIA.DESCRIPCION END, ASIENTOS_TESORERIA_IMPUTACIONES.TIPO_MEDIO_PAGO, ASIENTOS_TESORERIA_IMPUTACIONES.CODIGO_MEDIO_PAGO, TABLA_MEDIOS_PAGO.DESCRIPCION, TABLA_MEDIOS_PAGO.TIPO_MONEDA, TIPOS_MONEDA.SIGNO, ASIENTOS_TESORERIA_IMPUTACIONES.TIPO_CAMBIO"

        ' The numeric CUIT, register and closing values are concatenated into the SQL text as
        ' their string forms, so this adapter needs no parameters.
        Using sdaRESUMEN_ASIENTOS_TESORERIA_IMPUTACIONES As New SqlDataAdapter(sSelectResumenPorOrigen, Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            ' Fill returns one row per distinct origin label, payment method, currency and
            ' exchange rate. For example, two invoices paid with the same method at rates 1 and 2
            ' give two rows, each with its own SUMA_DEBE and SUMA_HABER. SUMA_IMPORTE_VALE_COMPRA
            ' adds 0 for an imputation line without a purchase voucher, because ISNULL turns the
            ' unmatched LEFT JOIN into 0.
            sdaRESUMEN_ASIENTOS_TESORERIA_IMPUTACIONES.Fill(oDataSetMovimientos_tesoreria_cierres_caja.RESUMEN_ASIENTOS_TESORERIA_IMPUTACIONES)
        End Using

        ' With no movements, one zero-amount row labelled SIN MOVIMIENTOS is added so that the
        ' summary table is not empty.
        If oDataSetMovimientos_tesoreria_cierres_caja.RESUMEN_ASIENTOS_TESORERIA_IMPUTACIONES.Count = 0 Then
            Dim oRESUMEN_ASIENTOS_TESORERIA_IMPUTACIONESRow As DataSetMovimientos_tesoreria_cierres_caja.RESUMEN_ASIENTOS_TESORERIA_IMPUTACIONESRow
            ' The row is built detached so that its fields can be set before it joins the table.
            oRESUMEN_ASIENTOS_TESORERIA_IMPUTACIONESRow = oDataSetMovimientos_tesoreria_cierres_caja.RESUMEN_ASIENTOS_TESORERIA_IMPUTACIONES.NewRESUMEN_ASIENTOS_TESORERIA_IMPUTACIONESRow
            oRESUMEN_ASIENTOS_TESORERIA_IMPUTACIONESRow.REGISTRO_CUIT = Fenix_Datos_GT.mDB.REGISTRO_CUIT
            oRESUMEN_ASIENTOS_TESORERIA_IMPUTACIONESRow.NUMERO_CAJA = numero_caja
            oRESUMEN_ASIENTOS_TESORERIA_IMPUTACIONESRow.NUMERO_CIERRE_CAJA = numero_cierre
            ' The fixed code and the SIN MOVIMIENTOS text in both label columns give the
            ' placeholder values where real rows carry method and voucher labels.
            oRESUMEN_ASIENTOS_TESORERIA_IMPUTACIONESRow.CODIGO_MEDIO_PAGO = 0
            oRESUMEN_ASIENTOS_TESORERIA_IMPUTACIONESRow.TIPO_COMPROBANTE = "SIN MOVIMIENTOS"
            oRESUMEN_ASIENTOS_TESORERIA_IMPUTACIONESRow.TIPO_MEDIO_PAGO = 1
            oRESUMEN_ASIENTOS_TESORERIA_IMPUTACIONESRow.DESCRIPCION_MEDIO_PAGO = "SIN MOVIMIENTOS"
            ' Both sums are zero, so any total taken over this table stays 0.
            oRESUMEN_ASIENTOS_TESORERIA_IMPUTACIONESRow.SUMA_DEBE = 0
            oRESUMEN_ASIENTOS_TESORERIA_IMPUTACIONESRow.SUMA_HABER = 0
            ' Columns not set above keep their defaults in this placeholder row.
            oDataSetMovimientos_tesoreria_cierres_caja.RESUMEN_ASIENTOS_TESORERIA_IMPUTACIONES.AddRESUMEN_ASIENTOS_TESORERIA_IMPUTACIONESRow(oRESUMEN_ASIENTOS_TESORERIA_IMPUTACIONESRow)
        End If

        ' This query counts imputation lines, not entries. An invoice paid with two methods adds 2
        ' to CANTIDAD. Unlike the summary above, it does not filter on ANULADO, so annulled
        ' entries are counted and totalled here.
        Dim sSelectResumenPorTipoComprobante As String = "SELECT ASIENTOS_TESORERIA.REGISTRO_CUIT, ASIENTOS_TESORERIA.NUMERO_CAJA, ASIENTOS_TESORERIA.NUMERO_CIERRE_CAJA, 'B' AS ORIGEN, CASE WHEN ASIENTOS_TESORERIA.TIPO_MOVIMIENTO = 1 THEN (CASE WHEN ASIENTOS_TESORERIA.TIPO_COMPROBANTE <> 1001 THEN 'FACTURAS' ELSE 'OTROS' END) ELSE TIPOS_MOVIMIENTO_TESORERIA.DESCRIPCION END AS TIPO_COMPROBANTE, COUNT(*) AS CANTIDAD, SUM(ASIENTOS_TESORERIA_IMPUTACIONES.IMPORTE_DEBE - ASIENTOS_TESORERIA_IMPUTACIONES.IMPORTE_HABER) AS TOTAL FROM ASIENTOS_TESORERIA_IMPUTACIONES INNER JOIN ASIENTOS_TESORERIA ON ASIENTOS_TESORERIA.REGISTRO_CUIT = ASIENTOS_TESORERIA_IMPUTACIONES.REGISTRO_CUIT AND ASIENTOS_TESORERIA.NUMERO_LOCAL = ASIENTOS_TESORERIA_IMPUTACIONES.NUMERO_LOCAL AND ASIENTOS_TESORERIA.REGISTRO = ASIENTOS_TESORERIA_IMPUTACIONES.REGISTRO LEFT JOIN TIPOS_MOVIMIENTO_TESORERIA ON TIPOS_MOVIMIENTO_TESORERIA.TIPO = ASIENTOS_TESORERIA.TIPO_MOVIMIENTO WHERE ASIENTOS_TESORERIA.REGISTRO_CUIT = " & Fenix_Datos_GT.mDB.REGISTRO_CUIT & " AND ASIENTOS_TESORERIA.NUMERO_CAJA = " & numero_caja & " AND ASIENTOS_TESORERIA.NUMERO_CIERRE_CAJA = " & numero_cierre & " GROUP BY ASIENTOS_TESORERIA.REGISTRO_CUIT, ASIENTOS_TESORERIA.NUMERO_CAJA, ASIENTOS_TESORERIA.NUMERO_CIERRE_CAJA, CASE WHEN ASIENTOS_TESORERIA.TIPO_MOVIMIENTO = 1 THEN (CASE WHEN ASIENTOS_TESORERIA.TIPO_COMPROBANTE <> 1001 THEN 'FACTURAS' ELSE 'OTROS' END) ELSE TIPOS_MOVIMIENTO_TESORERIA.DESCRIPCION END"
        ' This table gets no placeholder. With no imputation lines, the query returns nothing and
        ' the table stays empty.
        Using sdaRESUMEN_POR_TIPO_COMPROBANTE As New SqlDataAdapter(sSelectResumenPorTipoComprobante, Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            ' For example, a FACTURAS line with debit 100 and another with credit 30 give one row
            ' with CANTIDAD 2 and TOTAL 70.
            sdaRESUMEN_POR_TIPO_COMPROBANTE.Fill(oDataSetMovimientos_tesoreria_cierres_caja.RESUMEN_POR_TIPO_COMPROBANTE)
        End Using

        ' The connection index refers to the report's own connection list, which is 1 here and 0
        ' in the smaller reports. The subreports get only a connection and logon, not a DataTable,
        ' so they read the database themselves when the report renders.
        oReporte.DataSourceConnections.Item(1).SetConnection(Fenix_Datos_GT.mDB.SERVIDOR_SET_CONECTION_CRYSTAL, Fenix_Datos_GT.mDB.NOMBRE_BASE_DATOS, Fenix_Datos_GT.mDB.INTEGRATED_SECURITY)
        ' The logon values go to the same connection entry whose server and database were just
        ' set. Each subreport entry below needs its own pair of calls.
        oReporte.DataSourceConnections.Item(1).SetLogon(Fenix_Datos_GT.mDB.LOGIN_NAME_SQLSERVER, Fenix_Datos_GT.mDB.PASSWORD_SQLSERVER)
        ' Tables are looked up by name in the report's definition, so these names must match the
        ' report's tables exactly.
        oReporte.Database.Tables("CIERRES_CAJA").SetDataSource(oDataSetMovimientos_tesoreria_cierres_caja.CIERRES_CAJA)
        oReporte.Database.Tables("RESUMEN_ASIENTOS_TESORERIA_IMPUTACIONES").SetDataSource(oDataSetMovimientos_tesoreria_cierres_caja.RESUMEN_ASIENTOS_TESORERIA_IMPUTACIONES)
        oReporte.Database.Tables("RESUMEN_POR_TIPO_COMPROBANTE").SetDataSource(oDataSetMovimientos_tesoreria_cierres_caja.RESUMEN_POR_TIPO_COMPROBANTE)
        ' Subreports are reached by name through the main report and keep separate connection
        ' lists, so index 0 is used for each of them.
        oReporte.Subreports("ASIENTOS_TESORERIA").DataSourceConnections.Item(0).SetConnection(Fenix_Datos_GT.mDB.SERVIDOR_SET_CONECTION_CRYSTAL, Fenix_Datos_GT.mDB.NOMBRE_BASE_DATOS, Fenix_Datos_GT.mDB.INTEGRATED_SECURITY)
        oReporte.Subreports("ASIENTOS_TESORERIA").DataSourceConnections.Item(0).SetLogon(Fenix_Datos_GT.mDB.LOGIN_NAME_SQLSERVER, Fenix_Datos_GT.mDB.PASSWORD_SQLSERVER)
        oReporte.Subreports("VENTAS_FACTURAS_CUENTA_CORRIENTE").DataSourceConnections.Item(0).SetConnection(Fenix_Datos_GT.mDB.SERVIDOR_SET_CONECTION_CRYSTAL, Fenix_Datos_GT.mDB.NOMBRE_BASE_DATOS, Fenix_Datos_GT.mDB.INTEGRATED_SECURITY)
        oReporte.Subreports("VENTAS_FACTURAS_CUENTA_CORRIENTE").DataSourceConnections.Item(0).SetLogon(Fenix_Datos_GT.mDB.LOGIN_NAME_SQLSERVER, Fenix_Datos_GT.mDB.PASSWORD_SQLSERVER)
        oReporte.Subreports("INFORMEZ").DataSourceConnections.Item(0).SetConnection(Fenix_Datos_GT.mDB.SERVIDOR_SET_CONECTION_CRYSTAL, Fenix_Datos_GT.mDB.NOMBRE_BASE_DATOS, Fenix_Datos_GT.mDB.INTEGRATED_SECURITY)
        oReporte.Subreports("INFORMEZ").DataSourceConnections.Item(0).SetLogon(Fenix_Datos_GT.mDB.LOGIN_NAME_SQLSERVER, Fenix_Datos_GT.mDB.PASSWORD_SQLSERVER)
        ' This runs after every data source and logon is set, so it checks the final bindings.
        ' Parameters are set afterwards.
        oReporte.VerifyDatabase()
        ' BORRADOR is False only when EXISTE found the stored closing above.
        oReporte.SetParameterValue("BORRADOR", lBORRADOR)
        ' Every report parameter gets a value, even an empty one, because Crystal prompts for or
        ' rejects a parameter that has no current value.
        oReporte.SetParameterValue("OBSERVACIONES", "")
        ' SELECT_NOMBRE runs its own lookup for the session CUIT each time a report is built, so
        ' one Imprimir call makes five such lookups.
        oReporte.SetParameterValue("NOMBRE_EMPRESA", Fenix_Datos_GT.oTABLA_CUITS.SELECT_NOMBRE(Fenix_Datos_GT.mDB.REGISTRO_CUIT))
        ' Application.ProductName comes from the running assembly's product attribute, so all five
        ' reports show the same program name.
        oReporte.SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)
        ' The report is returned without being disposed. The caller assigns it to a viewer, which
        ' holds it from then on.
        Return oReporte

    End Function

    ''' <summary>
    ''' Builds the cash-detail report from all imputations of the closing and their purchase
    ''' vouchers. User and closing time are passed as parameters, not as a closing row.
    ''' </summary>
    Private Shared Function CrearReporteCierreCaja_crMovimientos_tesoreria_cierres_caja_contado(ByVal numero_local As Byte, _
                                                                                         ByVal numero_caja As Short, _
                                                                                         ByVal numero_cierre As Integer) _
                                                                                         As crMovimientos_tesoreria_cierres_caja_contado

        ' SELECT_REGISTRO is looked up before the existence check, but its result is used only
        ' when the closing exists.
        Dim iREGISTRO_CIERRE_CAJA As Integer = Fenix_Datos_GT.oCIERRES_CAJA.SELECT_REGISTRO(numero_caja, numero_cierre)
        ' sUSUARIO and sHORA_CIERRE are plain strings that go straight into report parameters, and
        ' both branches below assign them.
        Dim sUSUARIO As String
        Dim sHORA_CIERRE As String
        Dim lBORRADOR As Boolean

        ' EXISTE takes the local, register and closing number, the same key the header queries in
        ' the other builders use.
        If Fenix_Datos_GT.oCIERRES_CAJA.EXISTE(numero_local, numero_caja, numero_cierre) Then

            ' SELECT_USUARIO is keyed by local and record number, while SELECT_HORA_CIERRE below
            ' is keyed by register and closing number. Both must point at the same closing for the
            ' report header to agree.
            sUSUARIO = Fenix_Datos_GT.oCIERRES_CAJA.SELECT_USUARIO(numero_local, iREGISTRO_CIERRE_CAJA)
            ' The closing time is passed as preformatted text in 24-hour "dd/MM/yyyy HH:mm" form.
            ' The report gets a string, not a date.
            sHORA_CIERRE = Format(Fenix_Datos_GT.oCIERRES_CAJA.SELECT_HORA_CIERRE(numero_caja, numero_cierre), "dd/MM/yyyy HH:mm")
            lBORRADOR = False

        Else

            ' For a draft, the user and the time come from the current session and the clock, as
            ' in the summary report's in-memory header row.
            sUSUARIO = Fenix_Datos_GT.mDB.USUARIO
            ' The pattern is the same 24-hour one as in the stored branch, so drafts and final
            ' reports show the time in one shape.
            sHORA_CIERRE = Format(Date.Now, "dd/MM/yyyy HH:mm")
            lBORRADOR = True

        End If

        ' The report is created only after the header values are known, because they reach it as
        ' parameters rather than as a table.
        Dim oReporte = New crMovimientos_tesoreria_cierres_caja_contado
        ' A fresh typed DataSet. This builder fills only its imputation and voucher tables.
        Dim oDataSetMovimientos_tesoreria_cierres_caja As New DataSetMovimientos_tesoreria_cierres_caja

        ' Annulled entries are included, and ANULADO is selected for the report to use. The INNER
        ' JOIN on TABLA_CAJAS drops entries whose register is not in that table.
        Dim sSelectASIENTOS_TESORERIA_IMPUTACIONES As String = "SELECT ASIENTOS_TESORERIA_IMPUTACIONES.*, TABLA_MEDIOS_PAGO.TIPO_MONEDA, TIPOS_MONEDA.SIGNO AS SIGNO_MONEDA, ASIENTOS_TESORERIA.TIPO_MOVIMIENTO, ASIENTOS_TESORERIA.FECHA, ASIENTOS_TESORERIA.COMPROBANTE_TIPO, ASIENTOS_TESORERIA.COMPROBANTE_NUMERO1, ASIENTOS_TESORERIA.COMPROBANTE_NUMERO2, ASIENTOS_TESORERIA.NOMBRE, ASIENTOS_TESORERIA.ANULADO FROM ASIENTOS_TESORERIA_IMPUTACIONES INNER JOIN ASIENTOS_TESORERIA ON ASIENTOS_TESORERIA.REGISTRO_CUIT = ASIENTOS_TESORERIA_IMPUTACIONES.REGISTRO_CUIT AND ASIENTOS_TESORERIA.NUMERO_LOCAL = ASIENTOS_TESORERIA_IMPUTACIONES.NUMERO_LOCAL AND ASIENTOS_TESORERIA.REGISTRO = ASIENTOS_TESORERIA_IMPUTACIONES.REGISTRO INNER JOIN TABLA_CAJAS ON TABLA_CAJAS.REGISTRO_CUIT = ASIENTOS_TESORERIA.REGISTRO_CUIT AND TABLA_CAJAS.NUMERO = ASIENTOS_TESORERIA.NUMERO_CAJA LEFT JOIN TABLA_MEDIOS_PAGO ON TABLA_MEDIOS_PAGO.REGISTRO_CUIT = ASIENTOS_TESORERIA_IMPUTACIONES.REGISTRO_CUIT AND TABLA_MEDIOS_PAGO.CODIGO = ASIENTOS_TESORERIA_IMPUTACIONES.CODIGO_MEDIO_PAGO LEFT JOIN TIPOS_MONEDA ON TIPOS_MONEDA.TIPO = TABLA_MEDIOS_PAGO.TIPO_MONEDA WHERE ASIENTOS_TESORERIA.REGISTRO_CUIT = " & Fenix_Datos_GT.mDB.REGISTRO_CUIT & " AND ASIENTOS_TESORERIA.NUMERO_CAJA = " & numero_caja & " AND ASIENTOS_TESORERIA.NUMERO_CIERRE_CAJA = " & numero_cierre

        ' Fill loads one row per imputation line of the closing, with the entry's date, voucher
        ' type and numbers, name and ANULADO flag. The LEFT JOINs keep lines whose method code has
        ' no TABLA_MEDIOS_PAGO row, and for those lines TIPO_MONEDA and SIGNO_MONEDA come back
        ' null.
        Using sda As New SqlDataAdapter(sSelectASIENTOS_TESORERIA_IMPUTACIONES, Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            sda.Fill(oDataSetMovimientos_tesoreria_cierres_caja.ASIENTOS_TESORERIA_IMPUTACIONES)
        End Using

        ' The query returns one row per purchase voucher attached to an imputation line of the
        ' closing. Its NUMERO_LOCAL, REGISTRO and RENGLON_IMPUTACION are the join keys that tie
        ' each voucher to its imputation row loaded above. ANULADO is not filtered here either.
        Dim sSelectASIENTOS_TESORERIA_IMPUTACIONES_VALES As String = "SELECT ASIENTOS_TESORERIA_VALES_COMPRA.NUMERO_LOCAL, ASIENTOS_TESORERIA_VALES_COMPRA.REGISTRO, ASIENTOS_TESORERIA_VALES_COMPRA.RENGLON_IMPUTACION, ASIENTOS_TESORERIA_VALES_COMPRA.FECHA, ASIENTOS_TESORERIA_VALES_COMPRA.SERIE, ASIENTOS_TESORERIA_VALES_COMPRA.NUMERO, ASIENTOS_TESORERIA_VALES_COMPRA.IMPORTE, ASIENTOS_TESORERIA_VALES_COMPRA.IMPORTE_VALE FROM ASIENTOS_TESORERIA_VALES_COMPRA INNER JOIN ASIENTOS_TESORERIA_IMPUTACIONES ON ASIENTOS_TESORERIA_IMPUTACIONES.REGISTRO_CUIT = ASIENTOS_TESORERIA_VALES_COMPRA.REGISTRO_CUIT AND ASIENTOS_TESORERIA_IMPUTACIONES.NUMERO_LOCAL = ASIENTOS_TESORERIA_VALES_COMPRA.NUMERO_LOCAL AND ASIENTOS_TESORERIA_IMPUTACIONES.REGISTRO = ASIENTOS_TESORERIA_VALES_COMPRA.REGISTRO AND ASIENTOS_TESORERIA_IMPUTACIONES.RENGLON = ASIENTOS_TESORERIA_VALES_COMPRA.RENGLON_IMPUTACION INNER JOIN ASIENTOS_TESORERIA ON ASIENTOS_TESORERIA.REGISTRO_CUIT = ASIENTOS_TESORERIA_IMPUTACIONES.REGISTRO_CUIT AND ASIENTOS_TESORERIA.NUMERO_LOCAL = ASIENTOS_TESORERIA_IMPUTACIONES.NUMERO_LOCAL AND ASIENTOS_TESORERIA.REGISTRO = ASIENTOS_TESORERIA_IMPUTACIONES.REGISTRO WHERE ASIENTOS_TESORERIA.REGISTRO_CUIT = " & Fenix_Datos_GT.mDB.REGISTRO_CUIT & " AND ASIENTOS_TESORERIA.NUMERO_CAJA = " & numero_caja & " AND ASIENTOS_TESORERIA.NUMERO_CIERRE_CAJA = " & numero_cierre
        Using sda As New SqlDataAdapter(sSelectASIENTOS_TESORERIA_IMPUTACIONES_VALES, Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            sda.Fill(oDataSetMovimientos_tesoreria_cierres_caja.ASIENTOS_TESORERIA_IMPUTACIONES_VALES)
        End Using

        ' Both tables are bound before the connection and logon are set, and VerifyDatabase then
        ' checks the full set of bindings.
        oReporte.Database.Tables("ASIENTOS_TESORERIA_IMPUTACIONES").SetDataSource(oDataSetMovimientos_tesoreria_cierres_caja.ASIENTOS_TESORERIA_IMPUTACIONES)
        oReporte.Database.Tables("ASIENTOS_TESORERIA_IMPUTACIONES_VALES").SetDataSource(oDataSetMovimientos_tesoreria_cierres_caja.ASIENTOS_TESORERIA_IMPUTACIONES_VALES)
        oReporte.DataSourceConnections.Item(1).SetConnection(Fenix_Datos_GT.mDB.SERVIDOR_SET_CONECTION_CRYSTAL, Fenix_Datos_GT.mDB.NOMBRE_BASE_DATOS, Fenix_Datos_GT.mDB.INTEGRATED_SECURITY)
        oReporte.DataSourceConnections.Item(1).SetLogon(Fenix_Datos_GT.mDB.LOGIN_NAME_SQLSERVER, Fenix_Datos_GT.mDB.PASSWORD_SQLSERVER)
        ' As in the summary builder, VerifyDatabase runs after all sources are bound and before
        ' any parameter is set.
        oReporte.VerifyDatabase()
        oReporte.SetParameterValue("NOMBRE_EMPRESA", Fenix_Datos_GT.oTABLA_CUITS.SELECT_NOMBRE(Fenix_Datos_GT.mDB.REGISTRO_CUIT))
        ' BORRADOR here comes from the same EXISTE result that chose the user and the time.
        oReporte.SetParameterValue("BORRADOR", lBORRADOR)
        oReporte.SetParameterValue("USUARIO", sUSUARIO)
        oReporte.SetParameterValue("NUMERO_CAJA", numero_caja)
        ' The register's description is read separately from TABLA_CAJAS, by register number
        ' alone.
        oReporte.SetParameterValue("DESCRIPCION_CAJA", Fenix_Datos_GT.oTABLA_CAJAS.SELECT_DESCRIPCION(numero_caja))
        oReporte.SetParameterValue("NUMERO_CIERRE", numero_cierre)
        oReporte.SetParameterValue("HORA_CIERRE", sHORA_CIERRE)
        oReporte.SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)
        Return oReporte

    End Function

    ''' <summary>
    ''' Only the closing row is supplied here. The report reads its other data through its own
    ''' connection.
    ''' </summary>
    Private Shared Function CrearReporteCierreCaja_crMovimientos_tesoreria_cierres_caja_facturas_ctacte(ByVal numero_local As Byte, _
                                                                                                        ByVal numero_caja As Short, _
                                                                                                        ByVal numero_cierre As Integer) _
                                                                                                        As crMovimientos_tesoreria_cierres_caja_facturas_ctacte

        ' Only the CIERRES_CAJA table of this DataSet is used by this builder.
        Dim oDataSetMovimientos_tesoreria_cierres_caja As New DataSetMovimientos_tesoreria_cierres_caja
        Dim lBORRADOR As Boolean

        ' The final-or-draft decision and the header row are the same as in the summary builder.
        ' The three copies of this block must stay in step if the header columns change.
        If Fenix_Datos_GT.oCIERRES_CAJA.EXISTE(numero_local, numero_caja, numero_cierre) Then

            ' The query is parameterized on the four-column closing key, so only that closing's
            ' stored header is loaded.
            Using sdaCIERRES_CAJA As New SqlDataAdapter("SELECT * FROM CIERRES_CAJA WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_LOCAL = @NUMERO_LOCAL AND NUMERO_CAJA = @NUMERO_CAJA AND NUMERO_CIERRE = @NUMERO_CIERRE", Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                sdaCIERRES_CAJA.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", Fenix_Datos_GT.mDB.REGISTRO_CUIT)
                sdaCIERRES_CAJA.SelectCommand.Parameters.AddWithValue("@NUMERO_LOCAL", numero_local)
                sdaCIERRES_CAJA.SelectCommand.Parameters.AddWithValue("@NUMERO_CAJA", numero_caja)
                sdaCIERRES_CAJA.SelectCommand.Parameters.AddWithValue("@NUMERO_CIERRE", numero_cierre)
                sdaCIERRES_CAJA.Fill(oDataSetMovimientos_tesoreria_cierres_caja.CIERRES_CAJA)
            End Using
            lBORRADOR = False

        Else

            Dim oCIERRES_CAJARow As DataSetMovimientos_tesoreria_cierres_caja.CIERRES_CAJARow
            ' A detached row is built from the table schema, filled with the session user and the
            ' current time, and then added, so the draft report has a one-row header.
            oCIERRES_CAJARow = oDataSetMovimientos_tesoreria_cierres_caja.CIERRES_CAJA.NewCIERRES_CAJARow
            oCIERRES_CAJARow.REGISTRO_CUIT = Fenix_Datos_GT.mDB.REGISTRO_CUIT
            oCIERRES_CAJARow.NUMERO_LOCAL = numero_local
            oCIERRES_CAJARow.NUMERO_CAJA = numero_caja
            oCIERRES_CAJARow.NUMERO_CIERRE = numero_cierre
            oCIERRES_CAJARow.HORA_CIERRE = Date.Now
            oCIERRES_CAJARow.USUARIO = Fenix_Datos_GT.mDB.USUARIO
            oDataSetMovimientos_tesoreria_cierres_caja.CIERRES_CAJA.AddCIERRES_CAJARow(oCIERRES_CAJARow)
            lBORRADOR = True

        End If

        ' Unlike the summary and cash-detail reports, this one uses connection index 0 for its own
        ' database reads.
        Dim oReporte = New crMovimientos_tesoreria_cierres_caja_facturas_ctacte
        oReporte.DataSourceConnections.Item(0).SetConnection(Fenix_Datos_GT.mDB.SERVIDOR_SET_CONECTION_CRYSTAL, Fenix_Datos_GT.mDB.NOMBRE_BASE_DATOS, Fenix_Datos_GT.mDB.INTEGRATED_SECURITY)
        oReporte.DataSourceConnections.Item(0).SetLogon(Fenix_Datos_GT.mDB.LOGIN_NAME_SQLSERVER, Fenix_Datos_GT.mDB.PASSWORD_SQLSERVER)
        ' The in-memory header is bound after the connection is set. Both must be in place before
        ' VerifyDatabase runs.
        oReporte.Database.Tables("CIERRES_CAJA").SetDataSource(oDataSetMovimientos_tesoreria_cierres_caja.CIERRES_CAJA)
        oReporte.VerifyDatabase()
        ' The draft mark follows the existence check above, so a closing that is not stored prints
        ' marked as a draft.
        oReporte.SetParameterValue("BORRADOR", lBORRADOR)
        oReporte.SetParameterValue("NOMBRE_EMPRESA", Fenix_Datos_GT.oTABLA_CUITS.SELECT_NOMBRE(Fenix_Datos_GT.mDB.REGISTRO_CUIT))
        oReporte.SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)
        Return oReporte

    End Function

    ''' <summary>
    ''' The closing is also passed as parameters, because this report reads its rows through its own
    ''' connection.
    ''' </summary>
    Private Shared Function CrearReporteCierreCaja_crMovimientos_tesoreria_cierres_caja_ventas_canceladas(ByVal numero_local As Byte, _
                                                                                         ByVal numero_caja As Short, _
                                                                                         ByVal numero_cierre As Integer) As crMovimientos_tesoreria_cierres_caja_ventas_canceladas

        ' Only the header table of this DataSet is filled.
        Dim oDataSetMovimientos_tesoreria_cierres_caja As New DataSetMovimientos_tesoreria_cierres_caja
        Dim lBORRADOR As Boolean

        ' Header handling matches the summary and invoice builders: a stored row when EXISTE is
        ' true, otherwise a one-row draft built in memory.
        If Fenix_Datos_GT.oCIERRES_CAJA.EXISTE(numero_local, numero_caja, numero_cierre) Then

            ' The stored header is read by CUIT, local, register and closing number.
            Using sdaCIERRES_CAJA As New SqlDataAdapter("SELECT * FROM CIERRES_CAJA WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_LOCAL = @NUMERO_LOCAL AND NUMERO_CAJA = @NUMERO_CAJA AND NUMERO_CIERRE = @NUMERO_CIERRE", Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                sdaCIERRES_CAJA.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", Fenix_Datos_GT.mDB.REGISTRO_CUIT)
                sdaCIERRES_CAJA.SelectCommand.Parameters.AddWithValue("@NUMERO_LOCAL", numero_local)
                sdaCIERRES_CAJA.SelectCommand.Parameters.AddWithValue("@NUMERO_CAJA", numero_caja)
                sdaCIERRES_CAJA.SelectCommand.Parameters.AddWithValue("@NUMERO_CIERRE", numero_cierre)
                sdaCIERRES_CAJA.Fill(oDataSetMovimientos_tesoreria_cierres_caja.CIERRES_CAJA)
            End Using
            lBORRADOR = False

        Else

            Dim oCIERRES_CAJARow As DataSetMovimientos_tesoreria_cierres_caja.CIERRES_CAJARow
            ' The draft row carries the same key values that are passed below as the
            ' REGISTRO_CUIT, NUMERO_CAJA and NUMERO_CIERRE_CAJA parameters.
            oCIERRES_CAJARow = oDataSetMovimientos_tesoreria_cierres_caja.CIERRES_CAJA.NewCIERRES_CAJARow
            oCIERRES_CAJARow.REGISTRO_CUIT = Fenix_Datos_GT.mDB.REGISTRO_CUIT
            oCIERRES_CAJARow.NUMERO_LOCAL = numero_local
            oCIERRES_CAJARow.NUMERO_CAJA = numero_caja
            oCIERRES_CAJARow.NUMERO_CIERRE = numero_cierre
            ' The row is stamped with the current time, because no stored closing time exists yet.
            oCIERRES_CAJARow.HORA_CIERRE = Date.Now
            oCIERRES_CAJARow.USUARIO = Fenix_Datos_GT.mDB.USUARIO
            oDataSetMovimientos_tesoreria_cierres_caja.CIERRES_CAJA.AddCIERRES_CAJARow(oCIERRES_CAJARow)
            lBORRADOR = True

        End If

        Dim oReporte = New crMovimientos_tesoreria_cierres_caja_ventas_canceladas
        ' Connection index 0 is this report's own list entry. Its server, database and logon come
        ' from mDB, as for the other reports.
        oReporte.DataSourceConnections.Item(0).SetConnection(Fenix_Datos_GT.mDB.SERVIDOR_SET_CONECTION_CRYSTAL, Fenix_Datos_GT.mDB.NOMBRE_BASE_DATOS, Fenix_Datos_GT.mDB.INTEGRATED_SECURITY)
        oReporte.DataSourceConnections.Item(0).SetLogon(Fenix_Datos_GT.mDB.LOGIN_NAME_SQLSERVER, Fenix_Datos_GT.mDB.PASSWORD_SQLSERVER)
        oReporte.Database.Tables("CIERRES_CAJA").SetDataSource(oDataSetMovimientos_tesoreria_cierres_caja.CIERRES_CAJA)
        oReporte.VerifyDatabase()
        ' These three key values are the ones used to fetch or build the header row above, so the
        ' parameters and the header name the same closing.
        oReporte.SetParameterValue("REGISTRO_CUIT", Fenix_Datos_GT.mDB.REGISTRO_CUIT)
        oReporte.SetParameterValue("NUMERO_CAJA", numero_caja)
        oReporte.SetParameterValue("NUMERO_CIERRE_CAJA", numero_cierre)
        oReporte.SetParameterValue("BORRADOR", lBORRADOR)
        oReporte.SetParameterValue("NOMBRE_EMPRESA", Fenix_Datos_GT.oTABLA_CUITS.SELECT_NOMBRE(Fenix_Datos_GT.mDB.REGISTRO_CUIT))
        oReporte.SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)
        Return oReporte

    End Function

    ''' <summary>
    ''' Builds the purchase-voucher report. Its draft flag comes from the same existence check as
    ''' the other reports.
    ''' </summary>
    Private Shared Function CrearReporteCierreCaja_crMovimientos_tesoreria_cierres_caja_vales_compra(ByVal numero_local As Byte, _
                                                                                                     ByVal numero_caja As Short, _
                                                                                                     ByVal numero_cierre As Integer) _
                                                                                                     As crMovimientos_tesoreria_cierres_caja_vales_compra

        ' The record number is looked up by register and closing number, and it is used only to
        ' read the stored user.
        Dim iREGISTRO_CIERRE_CAJA As Integer = Fenix_Datos_GT.oCIERRES_CAJA.SELECT_REGISTRO(numero_caja, numero_cierre)
        Dim sUSUARIO As String
        Dim sHORA_CIERRE As String

        ' User and time come from the stored closing when it exists. Otherwise they come from the
        ' session and the clock, as in the cash-detail builder.
        If Fenix_Datos_GT.oCIERRES_CAJA.EXISTE(numero_local, numero_caja, numero_cierre) Then
            sUSUARIO = Fenix_Datos_GT.oCIERRES_CAJA.SELECT_USUARIO(numero_local, iREGISTRO_CIERRE_CAJA)
            sHORA_CIERRE = Format(Fenix_Datos_GT.oCIERRES_CAJA.SELECT_HORA_CIERRE(numero_caja, numero_cierre), "dd/MM/yyyy HH:mm")

        Else
            sUSUARIO = Fenix_Datos_GT.mDB.USUARIO
            sHORA_CIERRE = Format(Date.Now, "dd/MM/yyyy HH:mm")

        End If

        Dim lBORRADOR As Boolean

        ' EXISTE is called a second time with the same arguments, and lBORRADOR is True exactly
        ' when this call finds no stored closing.
        If Fenix_Datos_GT.oCIERRES_CAJA.EXISTE(numero_local, numero_caja, numero_cierre) Then
            lBORRADOR = False
        Else
            lBORRADOR = True
        End If

        Dim oReporte = New crMovimientos_tesoreria_cierres_caja_vales_compra
        ' Only ASIENTOS_TESORERIA_IMPUTACIONES_VALES is filled in this DataSet.
        Dim oDataSetMovimientos_tesoreria_cierres_caja As New DataSetMovimientos_tesoreria_cierres_caja

        ' The voucher rows are joined back through their imputation line to the treasury entry, so
        ' they can be filtered by register and closing number.
        Dim sSelectASIENTOS_TESORERIA_IMPUTACIONES_VALES As String = "SELECT ASIENTOS_TESORERIA.FECHA AS COMPROBANTE_FECHA," _
                                                              & "ASIENTOS_TESORERIA.COMPROBANTE_TIPO, " _
                                                              & "ASIENTOS_TESORERIA.COMPROBANTE_NUMERO1, " _
                                                              & "ASIENTOS_TESORERIA.COMPROBANTE_NUMERO2, " _
                                                              & "ASIENTOS_TESORERIA.ANULADO, " _
                                                              & "ASIENTOS_TESORERIA_VALES_COMPRA.NUMERO_LOCAL, " _
                                                              & "ASIENTOS_TESORERIA_VALES_COMPRA.REGISTRO, " _
                                                              & "ASIENTOS_TESORERIA_VALES_COMPRA.RENGLON_IMPUTACION, " _
                                                              & "ASIENTOS_TESORERIA_VALES_COMPRA.FECHA, " _
                                                              & "ASIENTOS_TESORERIA_VALES_COMPRA.SERIE, " _
                                                              & "ASIENTOS_TESORERIA_VALES_COMPRA.NUMERO, " _
                                                              & "ASIENTOS_TESORERIA_VALES_COMPRA.NOMBRE, " _
                                                              & "ASIENTOS_TESORERIA_VALES_COMPRA.USUARIO, " _
                                                              & "ASIENTOS_TESORERIA_VALES_COMPRA.IMPORTE, " _
                                                              & "ASIENTOS_TESORERIA_VALES_COMPRA.IMPORTE_VALE, " _
                                                              & "ASIENTOS_TESORERIA_VALES_COMPRA.NOMBRE " _
                                                              & "FROM " _
                                                              & "ASIENTOS_TESORERIA_VALES_COMPRA INNER JOIN ASIENTOS_TESORERIA_IMPUTACIONES ON " _
                                                              & "ASIENTOS_TESORERIA_IMPUTACIONES.REGISTRO_CUIT = ASIENTOS_TESORERIA_VALES_COMPRA.REGISTRO_CUIT AND " _
                                                              & "ASIENTOS_TESORERIA_IMPUTACIONES.NUMERO_LOCAL = ASIENTOS_TESORERIA_VALES_COMPRA.NUMERO_LOCAL AND " _
                                                              & "ASIENTOS_TESORERIA_IMPUTACIONES.REGISTRO = ASIENTOS_TESORERIA_VALES_COMPRA.REGISTRO AND " _
                                                              & "ASIENTOS_TESORERIA_IMPUTACIONES.RENGLON = ASIENTOS_TESORERIA_VALES_COMPRA.RENGLON_IMPUTACION " _
                                                              & "INNER JOIN ASIENTOS_TESORERIA ON " _
                                                              & "ASIENTOS_TESORERIA.REGISTRO_CUIT = ASIENTOS_TESORERIA_IMPUTACIONES.REGISTRO_CUIT AND " _
                                                              & "ASIENTOS_TESORERIA.NUMERO_LOCAL = ASIENTOS_TESORERIA_IMPUTACIONES.NUMERO_LOCAL AND " _
                                                              & "ASIENTOS_TESORERIA.REGISTRO = ASIENTOS_TESORERIA_IMPUTACIONES.REGISTRO " _
                                                              & "WHERE " _
                                                              & "ASIENTOS_TESORERIA.REGISTRO_CUIT = " & Fenix_Datos_GT.mDB.REGISTRO_CUIT & " AND " _
                                                              & "ASIENTOS_TESORERIA.NUMERO_CAJA = " & numero_caja & " AND " _
                                                              & "ASIENTOS_TESORERIA.NUMERO_CIERRE_CAJA = " & numero_cierre

        ' The query is plain text with the key values already embedded, so the adapter needs no
        ' parameters. Rows for annulled entries are included and carry their ANULADO flag.
        Using sda As New SqlDataAdapter(sSelectASIENTOS_TESORERIA_IMPUTACIONES_VALES, Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            ' The entry's date arrives as COMPROBANTE_FECHA, which keeps it distinct from the
            ' voucher's own FECHA column in the table.
            sda.Fill(oDataSetMovimientos_tesoreria_cierres_caja.ASIENTOS_TESORERIA_IMPUTACIONES_VALES)
        End Using

        ' This report's own connection entry is index 0, and it is set before the voucher table is
        ' bound.
        oReporte.DataSourceConnections.Item(0).SetConnection(Fenix_Datos_GT.mDB.SERVIDOR_SET_CONECTION_CRYSTAL, Fenix_Datos_GT.mDB.NOMBRE_BASE_DATOS, Fenix_Datos_GT.mDB.INTEGRATED_SECURITY)
        oReporte.DataSourceConnections.Item(0).SetLogon(Fenix_Datos_GT.mDB.LOGIN_NAME_SQLSERVER, Fenix_Datos_GT.mDB.PASSWORD_SQLSERVER)
        ' The voucher table must be bound before VerifyDatabase checks the report's sources.
        oReporte.Database.Tables("ASIENTOS_TESORERIA_IMPUTACIONES_VALES").SetDataSource(oDataSetMovimientos_tesoreria_cierres_caja.ASIENTOS_TESORERIA_IMPUTACIONES_VALES)
        oReporte.VerifyDatabase()
        oReporte.SetParameterValue("NOMBRE_EMPRESA", Fenix_Datos_GT.oTABLA_CUITS.SELECT_NOMBRE(Fenix_Datos_GT.mDB.REGISTRO_CUIT))
        oReporte.SetParameterValue("BORRADOR", lBORRADOR)
        oReporte.SetParameterValue("USUARIO", sUSUARIO)
        oReporte.SetParameterValue("NUMERO_CAJA", numero_caja)
        oReporte.SetParameterValue("DESCRIPCION_CAJA", Fenix_Datos_GT.oTABLA_CAJAS.SELECT_DESCRIPCION(numero_caja))
        oReporte.SetParameterValue("NUMERO_CIERRE", numero_cierre)
        oReporte.SetParameterValue("HORA_CIERRE", sHORA_CIERRE)
        oReporte.SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)

        ' The report is returned without being disposed, for the viewer to hold.
        Return oReporte

    End Function
    ''' <summary>
    ''' All five reports are built before the viewer opens, so any query error is raised before
    ''' anything is shown.
    ''' </summary>
    Public Shared Sub Imprimir(ByVal numero_local As Byte, _
                               ByVal numero_caja As Short, _
                               ByVal numero_cierre As Integer)

        ' The five builders run in order, summary first and purchase vouchers last. Each one runs
        ' its own existence check and reads the database on its own.
        frmMovimientos_tesoreria_cierres_caja3_viewer.crv1.ReportSource = CrearReporteCierreCaja_crMovimientos_tesoreria_cierres_caja_resumen(numero_local, numero_caja, numero_cierre)
        ' The cash-detail builder loads imputations and vouchers. The next two bind only the
        ' header and read the rest through their own connections.
        frmMovimientos_tesoreria_cierres_caja3_viewer.crv2.ReportSource = CrearReporteCierreCaja_crMovimientos_tesoreria_cierres_caja_contado(numero_local, numero_caja, numero_cierre)
        frmMovimientos_tesoreria_cierres_caja3_viewer.crv3.ReportSource = CrearReporteCierreCaja_crMovimientos_tesoreria_cierres_caja_facturas_ctacte(numero_local, numero_caja, numero_cierre)
        frmMovimientos_tesoreria_cierres_caja3_viewer.crv4.ReportSource = CrearReporteCierreCaja_crMovimientos_tesoreria_cierres_caja_ventas_canceladas(numero_local, numero_caja, numero_cierre)
        ' The viewer controls crv1 to crv5 match the five builders one to one, and crv5 gets the
        ' purchase-voucher report.
        frmMovimientos_tesoreria_cierres_caja3_viewer.crv5.ReportSource = CrearReporteCierreCaja_crMovimientos_tesoreria_cierres_caja_vales_compra(numero_local, numero_caja, numero_cierre)

        ' The caption is set on the same default instance whose viewers were just filled.
        frmMovimientos_tesoreria_cierres_caja3_viewer.Text = "CIERRE DE CAJA"
        ' ShowDialog blocks until the user closes the viewer, so the Dispose below runs only after
        ' that.
        frmMovimientos_tesoreria_cierres_caja3_viewer.ShowDialog()
        ' The viewer is the VB default form instance. Disposing it makes the next access create a
        ' fresh form, so reports from an earlier call are not kept.
        frmMovimientos_tesoreria_cierres_caja3_viewer.Dispose()

    End Sub
    ''' <summary>
    ''' The closing is identified by local and record number. The register and closing number used
    ''' by every query are derived from that pair.
    ''' </summary>
    Public Shared Sub OpenExcel(ByVal numero_local As Byte, ByVal registro As Integer)

        ' Register and closing number are read from CIERRES_CAJA by the local and record number
        ' this method receives.
        Dim iNUMERO_CAJA As Short = Fenix_Datos_GT.oCIERRES_CAJA.SELECT_NUMERO_CAJA(numero_local, registro)
        ' Every query below filters by these two values plus the session CUIT, so they must be
        ' read before any SQL is built.
        Dim iNUMERO_CIERRE_CAJA As Integer = Fenix_Datos_GT.oCIERRES_CAJA.SELECT_NUMERO_CIERRE(numero_local, registro)

        ' The column list is built once from every imputation of the closing, with annulled
        ' entries included. It is shared by the invoice, receipt and payment-order pivots, so all
        ' three return the same set of method columns.
        Dim sSQL_tabla_de_medios_de_pagos As String = "SELECT TABLA_MEDIOS_PAGO.CODIGO, TABLA_MEDIOS_PAGO.DESCRIPCION FROM ASIENTOS_TESORERIA_IMPUTACIONES INNER JOIN ASIENTOS_TESORERIA ON ASIENTOS_TESORERIA.REGISTRO_CUIT = ASIENTOS_TESORERIA_IMPUTACIONES.REGISTRO_CUIT AND ASIENTOS_TESORERIA.NUMERO_LOCAL = ASIENTOS_TESORERIA_IMPUTACIONES.NUMERO_LOCAL AND ASIENTOS_TESORERIA.REGISTRO = ASIENTOS_TESORERIA_IMPUTACIONES.REGISTRO LEFT JOIN TABLA_MEDIOS_PAGO ON TABLA_MEDIOS_PAGO.REGISTRO_CUIT = ASIENTOS_TESORERIA_IMPUTACIONES.REGISTRO_CUIT AND TABLA_MEDIOS_PAGO.CODIGO = ASIENTOS_TESORERIA_IMPUTACIONES.CODIGO_MEDIO_PAGO WHERE ASIENTOS_TESORERIA.REGISTRO_CUIT = " & Fenix_Datos_GT.mDB.REGISTRO_CUIT & " AND ASIENTOS_TESORERIA.NUMERO_CAJA = " & iNUMERO_CAJA & " AND ASIENTOS_TESORERIA.NUMERO_CIERRE_CAJA = " & iNUMERO_CIERRE_CAJA & " GROUP BY TABLA_MEDIOS_PAGO.CODIGO, TABLA_MEDIOS_PAGO.DESCRIPCION"

        ' This string collects the PIVOT IN list. It starts with the opening parenthesis and gets
        ' the closing one after the loop.
        Dim columns As String = "("
        ' An explicit connection is needed because a SqlDataReader reads over an open connection.
        ' The Using block closes it once reading is done.
        Using cn As New SqlConnection(Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))

            cn.Open()
            Using cmd As New SqlCommand(sSQL_tabla_de_medios_de_pagos, cn)

                cmd.Parameters.AddWithValue("@REGISTRO_CUIT", Fenix_Datos_GT.mDB.REGISTRO_CUIT)
                ' The query's GROUP BY returns each code and description pair once, so each method
                ' becomes a single pivot column. A code with no TABLA_MEDIOS_PAGO row comes back
                ' with null CODIGO and DESCRIPCION, which ToString turns into empty text here.
                Dim dr As SqlDataReader = cmd.ExecuteReader()

                While (dr.Read())
                    ' PIVOT needs literal column names, so each payment method becomes "[CODIGO
                    ' DESCRIPCION]" and must equal the CODIGO_DESCRIPCION_MEDIOS_PAGO text built
                    ' in the queries below. CODIGO is trimmed here to match LTRIM(STR(...)), and
                    ' any "]" is doubled so it stays inside the brackets. For example, code 3 with
                    ' description TARJETA gives "[3 TARJETA], ". A label that differs by even one
                    ' space gets no column, and its amounts are left out of the sheet.
                    columns = columns & "[" & dr("CODIGO").ToString.Trim.Replace("]", "]]") & " " & dr("DESCRIPCION").ToString.Replace("]", "]]") & "], "
                End While
                ' The string starts as "(", so a length of 1 means no payment method was read.
                ' Otherwise the trailing ", " is cut and the list is closed. An empty IN () is a
                ' SQL syntax error, so the placeholder column [0] keeps the three pivots valid
                ' when the closing has no imputations.
                If columns.Length > 1 Then
                    ' For example, "([3 TARJETA], [5 CHEQUE], " loses its last two characters and
                    ' becomes "([3 TARJETA], [5 CHEQUE])".
                    columns = columns.Substring(0, columns.Length - 2) & ")"
                Else
                    columns = "([0])"
                End If
                ' The reader is closed before the Using blocks end, and the Using blocks then
                ' dispose the command and the connection.
                dr.Close()

            End Using

        End Using

        ' PIVOT groups by every column it does not pivot. REGISTRO stays in the inner select so
        ' that each invoice becomes its own row, even when its other visible fields match another
        ' invoice. Each method column holds the SUM of PIVOTE for that invoice and method.
        Dim sSelect_facturas_ctacte As String = "SELECT * FROM (" & _
                                    "SELECT " & _
                                    "ISNULL(LTRIM(STR(TABLA_MEDIOS_PAGO.CODIGO)) + ' ' + TABLA_MEDIOS_PAGO.DESCRIPCION, 'CUENTA CORRIENTE') AS CODIGO_DESCRIPCION_MEDIOS_PAGO, " & _
                                    "VENTAS_FACTURAS.REGISTRO, " & _
                                    "CASE WHEN VENTAS_FACTURAS.ANULADO = 0 THEN '' ELSE 'X' END AS ANULADO, " & _
                                    "VENTAS_FACTURAS.FECHA AS [FECHA COMPROBANTE], " & _
                                    "TIPOS_COMPROBANTE.DESCRIPCION AS [TIPO COMPROBANTE], " & _
                                    "VENTAS_FACTURAS.NUMERO1 AS [PUNTO VENTA], " & _
                                    "VENTAS_FACTURAS.NUMERO2 AS NUMERO, " & _
                                    "VENTAS_FACTURAS.NOMBRE, " & _
                                    "VENTAS_FACTURAS.IMPORTE_TOTAL AS TOTAL, " & _
                                    "VENTAS_FACTURAS.IMPORTE_TOTAL - VENTAS_FACTURAS.IMPORTE_CONTADO AS [CUENTA CORRIENTE], " & _
                                    "CASE WHEN VENTAS_FACTURAS.ANULADO = 0 THEN (ISNULL(ASIENTOS_TESORERIA_IMPUTACIONES.IMPORTE_DEBE, 0) - ISNULL(ASIENTOS_TESORERIA_IMPUTACIONES.IMPORTE_HABER, 0)) * ISNULL(ASIENTOS_TESORERIA_IMPUTACIONES.TIPO_CAMBIO, 0) ELSE 0 END AS PIVOTE " & _
                                    "FROM VENTAS_FACTURAS AS VENTAS_FACTURAS " & _
                                    "LEFT JOIN ASIENTOS_TESORERIA ON " & _
                                    "ASIENTOS_TESORERIA.REGISTRO_CUIT = VENTAS_FACTURAS.REGISTRO_CUIT AND " & _
                                    "ASIENTOS_TESORERIA.NUMERO_LOCAL_MOVIMIENTO = VENTAS_FACTURAS.NUMERO_LOCAL AND " & _
                                    "ASIENTOS_TESORERIA.REGISTRO_MOVIMIENTO = VENTAS_FACTURAS.REGISTRO AND " & _
                                    "ASIENTOS_TESORERIA.TIPO_MOVIMIENTO = 1 " & _
                                    "LEFT JOIN ASIENTOS_TESORERIA_IMPUTACIONES ON " & _
                                    "ASIENTOS_TESORERIA.REGISTRO_CUIT = ASIENTOS_TESORERIA_IMPUTACIONES.REGISTRO_CUIT AND " & _
                                    "ASIENTOS_TESORERIA.NUMERO_LOCAL = ASIENTOS_TESORERIA_IMPUTACIONES.NUMERO_LOCAL AND " & _
                                    "ASIENTOS_TESORERIA.REGISTRO = ASIENTOS_TESORERIA_IMPUTACIONES.REGISTRO " & _
                                    "LEFT JOIN TABLA_MEDIOS_PAGO ON " & _
                                    "TABLA_MEDIOS_PAGO.REGISTRO_CUIT = ASIENTOS_TESORERIA_IMPUTACIONES.REGISTRO_CUIT AND " & _
                                    "TABLA_MEDIOS_PAGO.CODIGO = ASIENTOS_TESORERIA_IMPUTACIONES.CODIGO_MEDIO_PAGO " & _
                                    "LEFT JOIN TIPOS_MOVIMIENTO_TESORERIA ON " & _
                                    "TIPOS_MOVIMIENTO_TESORERIA.TIPO = ASIENTOS_TESORERIA.TIPO_MOVIMIENTO " & _
                                    "INNER JOIN TIPOS_COMPROBANTE ON " & _
                                    "TIPOS_COMPROBANTE.TIPO = VENTAS_FACTURAS.TIPO_COMPROBANTE " & _
                                    "WHERE " & _
                                    "VENTAS_FACTURAS.REGISTRO_CUIT = " & Fenix_Datos_GT.mDB.REGISTRO_CUIT & " AND " & _
                                    "VENTAS_FACTURAS.NUMERO_CAJA = " & iNUMERO_CAJA & " AND " & _
                                    "VENTAS_FACTURAS.NUMERO_CIERRE_CAJA = " & iNUMERO_CIERRE_CAJA & _
                                    " ) AS P PIVOT (SUM(PIVOTE) FOR CODIGO_DESCRIPCION_MEDIOS_PAGO IN " & columns & ") AS T"

        ' Receipts use the same column names and order as the invoice query, because both are
        ' filled into one DataTable. They link to their treasury entry with
        ' NUMERO_LOCAL_MOVIMIENTO = the closing's local and TIPO_MOVIMIENTO = 2. Their [CUENTA CORRIENTE] is always
        ' 0.
        Dim sSelect_recibos As String = "SELECT * FROM (" & _
                                   "SELECT " & _
                                   "ISNULL(LTRIM(STR(TABLA_MEDIOS_PAGO.CODIGO)) + ' ' + TABLA_MEDIOS_PAGO.DESCRIPCION, 'CUENTA CORRIENTE') AS CODIGO_DESCRIPCION_MEDIOS_PAGO, " & _
                                   "RECIBOS.REGISTRO, " & _
                                   "CASE WHEN RECIBOS.ANULADO = 0 THEN '' ELSE 'X' END AS ANULADO, " & _
                                   "RECIBOS.FECHA AS [FECHA COMPROBANTE], " & _
                                   "'RECIBO X' AS [TIPO COMPROBANTE], " & _
                                   "RECIBOS.NUMERO1 AS [PUNTO VENTA], " & _
                                   "RECIBOS.NUMERO2 AS NUMERO, " & _
                                   "RECIBOS.NOMBRE, " & _
                                   "RECIBOS.IMPORTE_TOTAL AS TOTAL, " & _
                                   "0 AS [CUENTA CORRIENTE], " & _
                                   "CASE WHEN RECIBOS.ANULADO = 0 THEN (ISNULL(ASIENTOS_TESORERIA_IMPUTACIONES.IMPORTE_DEBE, 0) - ISNULL(ASIENTOS_TESORERIA_IMPUTACIONES.IMPORTE_HABER, 0)) * ISNULL(ASIENTOS_TESORERIA_IMPUTACIONES.TIPO_CAMBIO, 0) ELSE 0 END AS PIVOTE " & _
                                   "FROM RECIBOS " & _
                                   "LEFT JOIN ASIENTOS_TESORERIA ON " & _
                                   "ASIENTOS_TESORERIA.REGISTRO_CUIT = RECIBOS.REGISTRO_CUIT AND " & _
                                   "ASIENTOS_TESORERIA.NUMERO_LOCAL_MOVIMIENTO = @NUMERO_LOCAL AND " & _
                                   "ASIENTOS_TESORERIA.REGISTRO_MOVIMIENTO = RECIBOS.REGISTRO AND " & _
                                   "ASIENTOS_TESORERIA.TIPO_MOVIMIENTO = 2 " & _
                                   "LEFT JOIN ASIENTOS_TESORERIA_IMPUTACIONES ON " & _
                                   "ASIENTOS_TESORERIA.REGISTRO_CUIT = ASIENTOS_TESORERIA_IMPUTACIONES.REGISTRO_CUIT AND " & _
                                   "ASIENTOS_TESORERIA.NUMERO_LOCAL = ASIENTOS_TESORERIA_IMPUTACIONES.NUMERO_LOCAL AND " & _
                                   "ASIENTOS_TESORERIA.REGISTRO = ASIENTOS_TESORERIA_IMPUTACIONES.REGISTRO " & _
                                   "LEFT JOIN TABLA_MEDIOS_PAGO ON " & _
                                   "TABLA_MEDIOS_PAGO.REGISTRO_CUIT = ASIENTOS_TESORERIA_IMPUTACIONES.REGISTRO_CUIT AND " & _
                                   "TABLA_MEDIOS_PAGO.CODIGO = ASIENTOS_TESORERIA_IMPUTACIONES.CODIGO_MEDIO_PAGO " & _
                                   "LEFT JOIN TIPOS_MOVIMIENTO_TESORERIA ON " & _
                                   "TIPOS_MOVIMIENTO_TESORERIA.TIPO = ASIENTOS_TESORERIA.TIPO_MOVIMIENTO " & _
                                   "WHERE " & _
                                   "RECIBOS.REGISTRO_CUIT = " & Fenix_Datos_GT.mDB.REGISTRO_CUIT & " AND " & _
                                   "RECIBOS.NUMERO_CAJA = " & iNUMERO_CAJA & " AND " & _
                                   "RECIBOS.NUMERO_CIERRE_CAJA = " & iNUMERO_CIERRE_CAJA & _
                                   " ) AS P PIVOT (SUM(PIVOTE) FOR CODIGO_DESCRIPCION_MEDIOS_PAGO IN " & columns & ") AS T"

        ' Payment orders follow the same column layout so they append to the same DataTable. They
        ' link to their treasury entry with NUMERO_LOCAL_MOVIMIENTO = the closing's local and TIPO_MOVIMIENTO = 4.
        Dim sSelect_ordenes_pago As String = "SELECT * FROM (" & _
                                    "SELECT " & _
                                    "ISNULL(LTRIM(STR(TABLA_MEDIOS_PAGO.CODIGO)) + ' ' + TABLA_MEDIOS_PAGO.DESCRIPCION, 'CUENTA CORRIENTE') AS CODIGO_DESCRIPCION_MEDIOS_PAGO, " & _
                                    "ORDENES_PAGO.REGISTRO, " & _
                                    "CASE WHEN ORDENES_PAGO.ANULADO = 0 THEN '' ELSE 'X' END AS ANULADO, " & _
                                    "ORDENES_PAGO.FECHA AS [FECHA COMPROBANTE], " & _
                                    "'OP X' AS [TIPO COMPROBANTE], " & _
                                    "ORDENES_PAGO.NUMERO1 AS [PUNTO VENTA], " & _
                                    "ORDENES_PAGO.NUMERO2 AS NUMERO, " & _
                                    "ORDENES_PAGO.NOMBRE, " & _
                                    "ORDENES_PAGO.IMPORTE_TOTAL AS TOTAL, " & _
                                    "0 AS [CUENTA CORRIENTE], " & _
                                    "CASE WHEN ORDENES_PAGO.ANULADO = 0 THEN (ISNULL(ASIENTOS_TESORERIA_IMPUTACIONES.IMPORTE_DEBE, 0) - ISNULL(ASIENTOS_TESORERIA_IMPUTACIONES.IMPORTE_HABER, 0)) * ISNULL(ASIENTOS_TESORERIA_IMPUTACIONES.TIPO_CAMBIO, 0) ELSE 0 END AS PIVOTE " & _
                                    "FROM ORDENES_PAGO " & _
                                    "LEFT JOIN ASIENTOS_TESORERIA ON " & _
                                    "ASIENTOS_TESORERIA.REGISTRO_CUIT = ORDENES_PAGO.REGISTRO_CUIT AND " & _
                                    "ASIENTOS_TESORERIA.NUMERO_LOCAL_MOVIMIENTO = @NUMERO_LOCAL AND " & _
                                    "ASIENTOS_TESORERIA.REGISTRO_MOVIMIENTO = ORDENES_PAGO.REGISTRO AND " & _
                                    "ASIENTOS_TESORERIA.TIPO_MOVIMIENTO = 4 " & _
                                    "LEFT JOIN ASIENTOS_TESORERIA_IMPUTACIONES ON " & _
                                    "ASIENTOS_TESORERIA.REGISTRO_CUIT = ASIENTOS_TESORERIA_IMPUTACIONES.REGISTRO_CUIT AND " & _
                                    "ASIENTOS_TESORERIA.NUMERO_LOCAL = ASIENTOS_TESORERIA_IMPUTACIONES.NUMERO_LOCAL AND " & _
                                    "ASIENTOS_TESORERIA.REGISTRO = ASIENTOS_TESORERIA_IMPUTACIONES.REGISTRO " & _
                                    "LEFT JOIN TABLA_MEDIOS_PAGO ON " & _
                                    "TABLA_MEDIOS_PAGO.REGISTRO_CUIT = ASIENTOS_TESORERIA_IMPUTACIONES.REGISTRO_CUIT AND " & _
                                    "TABLA_MEDIOS_PAGO.CODIGO = ASIENTOS_TESORERIA_IMPUTACIONES.CODIGO_MEDIO_PAGO " & _
                                    "LEFT JOIN TIPOS_MOVIMIENTO_TESORERIA ON " & _
                                    "TIPOS_MOVIMIENTO_TESORERIA.TIPO = ASIENTOS_TESORERIA.TIPO_MOVIMIENTO " & _
                                    "WHERE " & _
                                    "ORDENES_PAGO.REGISTRO_CUIT = " & Fenix_Datos_GT.mDB.REGISTRO_CUIT & " AND " & _
                                    "ORDENES_PAGO.NUMERO_CAJA = " & iNUMERO_CAJA & " AND " & _
                                    "ORDENES_PAGO.NUMERO_CIERRE_CAJA = " & iNUMERO_CIERRE_CAJA & _
                                    " ) AS P PIVOT (SUM(PIVOTE) FOR CODIGO_DESCRIPCION_MEDIOS_PAGO IN " & columns & ") AS T"

        ' The three pivot queries are built before the file dialog opens, but they run only after
        ' a file is chosen.
        Dim sd As New SaveFileDialog
        ' This flag decides whether the saved file is opened at the end. The Try below sets it
        ' from the outcome of SaveAs.
        Dim bAbrirPlanilla As Boolean = True

        Dim sFileName As String = ""
        ' This is the default file name offered in the dialog, and DefaultExt adds the extension.
        sFileName = "PLANILLA DE CAJA"

        ' Only .XLSX files are offered, and DefaultExt appends that extension when the typed name
        ' has none.
        sd.Filter = "Archivo de Microsoft Excel (*.XLSX)|*.XLSX"
        sd.DefaultExt = "XLSX"
        sd.FileName = sFileName
        ' The dialog starts in the user's Documents folder.
        sd.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
        ' Excel is started only after the user picks a file. Cancelling creates nothing.
        If sd.ShowDialog <> Windows.Forms.DialogResult.Cancel Then

            ' The full path chosen in the dialog is used both for SaveAs and for opening the file
            ' afterwards.
            sFileName = sd.FileName

            ' This starts a new Excel instance through COM interop, which is quit after the save
            ' attempt below.
            Dim oExcel As New Excel.Application
            Dim oBooks As Excel.Workbook
            Dim oSheet As Excel.Worksheet
            ' Workbooks.Add creates a new blank workbook, and only its first sheet is written.
            oBooks = oExcel.Workbooks.Add
            ' With alerts off, SaveAs over an existing file replaces it without a prompt.
            oExcel.DisplayAlerts = False
            oSheet = oBooks.Sheets(1)

            ' Rows 1 to 3 of column A hold the company name, the address line and the tax ID for
            ' the session CUIT.
            oSheet.Cells(1, 1) = Fenix_Datos_GT.oTABLA_CUITS.SELECT_NOMBRE(Fenix_Datos_GT.mDB.REGISTRO_CUIT)
            ' The address line joins the street, the locality and the province name, with " - "
            ' between the parts. The province name is resolved from the CUIT's province code.
            oSheet.Cells(2, 1) = Fenix_Datos_GT.oTABLA_CUITS.SELECT_CALLE(Fenix_Datos_GT.mDB.REGISTRO_CUIT) & " - " & Fenix_Datos_GT.oTABLA_CUITS.SELECT_LOCALIDAD(Fenix_Datos_GT.mDB.REGISTRO_CUIT) & " - " & Fenix_Datos_GT.oTIPOS_PROVINCIA.SELECT_NOMBRE(Fenix_Datos_GT.oTABLA_CUITS.SELECT_CODIGO_PROVINCIA(Fenix_Datos_GT.mDB.REGISTRO_CUIT))
            ' The leading apostrophe makes Excel store the cell as literal text, and it is not
            ' displayed.
            oSheet.Cells(3, 1) = "'CUIT: " & Fenix_Datos_GT.oTABLA_CUITS.SELECT_CUIT(Fenix_Datos_GT.mDB.REGISTRO_CUIT)
            ' The title and the closing data go in column D.
            oSheet.Cells(5, 4) = "PLANILLA DE CIERRE DE CAJA"
            ' A one-cell range is built so that the underline applies to the title alone.
            oSheet.Range(oSheet.Cells(5, 4), oSheet.Cells(5, 4)).Font.Underline = Excel.XlUnderlineStyle.xlUnderlineStyleSingle
            ' The register line shows the register's number and its TABLA_CAJAS description.
            oSheet.Cells(7, 4) = "CAJA        : " & iNUMERO_CAJA.ToString & " - " & Fenix_Datos_GT.oTABLA_CAJAS.SELECT_DESCRIPCION(iNUMERO_CAJA)
            ' The closing time is concatenated as SELECT_HORA_CIERRE returns it, without the fixed
            ' dd/MM/yyyy HH:mm pattern the reports use, so its text follows the default
            ' conversion.
            oSheet.Cells(8, 4) = "Nº DE CIERRE: " & iNUMERO_CIERRE_CAJA.ToString & " - " & "HORA CIERRE: " & Fenix_Datos_GT.oCIERRES_CAJA.SELECT_HORA_CIERRE(iNUMERO_CAJA, iNUMERO_CIERRE_CAJA)
            ' The user is read by the local and record number passed in, the same pair that
            ' located the closing.
            oSheet.Cells(9, 4) = "USUARIO     : " & Fenix_Datos_GT.oCIERRES_CAJA.SELECT_USUARIO(numero_local, registro)
            ' Rows 1 to 9 hold the letterhead and closing data. The table header starts at row 11.
            Dim iRenglon As Integer = 11

            ' The table starts with no columns. The first Fill creates them from the invoice
            ' pivot, and the later Fills add rows to them.
            Dim dt As New DataTable
            ' The pivot is wrapped in one more SELECT * so that it runs as a derived table. An
            ' invoice's PIVOTE is (debit - credit) * TIPO_CAMBIO when it is not annulled and 0
            ' otherwise. For example, debit 10, credit 0 and rate 350 give 3500 in that method's
            ' column. An invoice with no treasury entry gets the 'CUENTA CORRIENTE' label, which
            ' is not in the IN list, so none of its amount reaches a method column. The INNER JOIN
            ' on TIPOS_COMPROBANTE drops invoices whose type has no row there.
            Dim sSelect_facturas_ctacte_para_exportar As String = "SELECT * FROM (" & sSelect_facturas_ctacte & ") AS T"
            Using sda As New SqlDataAdapter(sSelect_facturas_ctacte_para_exportar, Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                ' Fill takes the columns from this first result, so its column names and order set
                ' the sheet's layout.
                sda.Fill(dt)
            End Using

            ' Receipt rows are appended to the same DataTable, and Fill maps their columns by name
            ' onto the existing ones.
            Dim sSelect_recibos_para_exportar As String = "SELECT * FROM (" & sSelect_recibos & ") AS T"
            Using sda As New SqlDataAdapter(sSelect_recibos_para_exportar, Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                ' @NUMERO_LOCAL is the only parameter in the receipt SQL. It is the local matched
                ' against NUMERO_LOCAL_MOVIMIENTO when each receipt is linked to its treasury
                ' entry.
                sda.SelectCommand.Parameters.AddWithValue("@NUMERO_LOCAL", numero_local)
                sda.Fill(dt)
            End Using

            ' Payment orders are appended last, and like the receipts their columns map by name
            ' onto the invoice layout.
            Dim sSelect_ordenes_pago_para_exportar As String = "SELECT * FROM (" & sSelect_ordenes_pago & ") AS T"
            Using sda As New SqlDataAdapter(sSelect_ordenes_pago_para_exportar, Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                ' The same local number is passed here for the link from each payment order to its
                ' treasury entry.
                sda.SelectCommand.Parameters.AddWithValue("@NUMERO_LOCAL", numero_local)
                sda.Fill(dt)
            End Using

            ' The "1=1" filter keeps every row. It is used only to get one array, sorted by the
            ' given order, that mixes invoices, receipts and payment orders. Rows are written from
            ' this array, not in dt order.
            Dim aDataRows As DataRow() = dt.Select("1=1", "[FECHA COMPROBANTE], [PUNTO VENTA], [TIPO COMPROBANTE], NUMERO")

            ' The headers come from dt's column names, so the method columns appear with their
            ' "CODIGO DESCRIPCION" labels.
            For Columnas As Integer = 0 To dt.Columns.Count - 1
                ' Column headers are written in dt's column order, starting in column A of the
                ' header row.
                oSheet.Cells(iRenglon, Columnas + 1) = dt.Columns(Columnas).ColumnName
            Next
            ' The header range runs from column A to the last DataTable column, so its width
            ' follows how many method columns the pivot produced.
            With oSheet.Range(oSheet.Cells(iRenglon, 1), oSheet.Cells(iRenglon, dt.Columns.Count))
                .VerticalAlignment = Excel.XlVAlign.xlVAlignTop
                ' A top rule and a bottom rule frame the header row.
                With .Borders(Excel.XlBordersIndex.xlEdgeTop)
                    .LineStyle = Excel.XlLineStyle.xlContinuous
                    .ColorIndex = Excel.XlColorIndex.xlColorIndexAutomatic
                End With
                With .Borders(Excel.XlBordersIndex.xlEdgeBottom)
                    .LineStyle = Excel.XlLineStyle.xlContinuous
                    .ColorIndex = Excel.XlColorIndex.xlColorIndexAutomatic
                End With
            End With

            ' Row Fila is written at iRenglon + 1 + Fila, so with iRenglon 11 the first sorted row
            ' lands in row 12. Each cell is a separate COM call, so the time taken grows with rows
            ' times columns.
            For Fila As Integer = 0 To aDataRows.Count - 1
                For Columnas As Integer = 0 To dt.Columns.Count - 1
                    ' Cells get the raw DataRow values in dt's column order, so each row lines up
                    ' with the headers written above.
                    oSheet.Cells(iRenglon + 1 + Fila, Columnas + 1) = aDataRows(Fila)(Columnas)
                Next
            Next

            'OBTENGO LA SUMA DE CADA COLUMNA CON NUMEROS
            For Columnas As Integer = 0 To dt.Columns.Count - 1
                ' Only Decimal columns get a total, so integer columns such as REGISTRO and NUMERO
                ' stay blank in the total row.
                If dt.Columns(Columnas).DataType Is GetType(Decimal) Then
                    ' The total row sits right below the data, at iRenglon + rows + 1. The
                    ' relative R1C1 range covers exactly the data rows above it. For example, with
                    ' iRenglon 11 and 5 rows, the data is in rows 12 to 16 and the total goes in
                    ' row 17 as =SUM(R[-5]C:R[-1]C). With 0 rows, the range would start at the
                    ' total cell itself.
                    oSheet.Range(oSheet.Cells(iRenglon + dt.Rows.Count + 1, Columnas + 1), oSheet.Cells(iRenglon + dt.Rows.Count + 1, Columnas + 1)).FormulaR1C1 = "=SUM(R[-" & dt.Rows.Count & "]C:R[-1]C)"
                    ' The total cell shows thousands separators and two decimals. For example,
                    ' 1234567.5 is displayed as 1,234,567.50.
                    oSheet.Range(oSheet.Cells(iRenglon + dt.Rows.Count + 1, Columnas + 1), oSheet.Cells(iRenglon + dt.Rows.Count + 1, Columnas + 1)).NumberFormat = "#,###,##0.00"
                End If
            Next

            ' This rule goes under the last data row. The next one goes under the totals row.
            With oSheet.Range(oSheet.Cells(iRenglon + dt.Rows.Count, 1), oSheet.Cells(iRenglon + dt.Rows.Count, dt.Columns.Count)).Borders(Excel.XlBordersIndex.xlEdgeBottom)
                ' With iRenglon 11 and 5 data rows, this bottom edge falls on row 16, the last
                ' data row.
                .LineStyle = Excel.XlLineStyle.xlContinuous
                .ColorIndex = Excel.XlColorIndex.xlColorIndexAutomatic
            End With

            ' The second rule goes under the totals row, which is row 17 in the same example.
            With oSheet.Range(oSheet.Cells(iRenglon + dt.Rows.Count + 1, 1), oSheet.Cells(iRenglon + dt.Rows.Count + 1, dt.Columns.Count)).Borders(Excel.XlBordersIndex.xlEdgeBottom)
                .LineStyle = Excel.XlLineStyle.xlContinuous
                .ColorIndex = Excel.XlColorIndex.xlColorIndexAutomatic
            End With

            ' AutoFit starts at the header row, so the long letterhead texts in rows 1 to 9 do not
            ' widen the columns.
            oSheet.Range(oSheet.Cells(iRenglon, 1), oSheet.Cells(iRenglon + dt.Rows.Count + 1, oSheet.Columns.Count)).Columns.AutoFit()

            ' If the save fails, the message is shown, and the workbook is still closed and Excel
            ' still quits. The file is opened only after a successful save.
            Try
                ' SaveAs writes the workbook to the chosen path. A failure is caught below, so the
                ' cleanup that follows still runs.
                oBooks.SaveAs(sFileName)
                bAbrirPlanilla = True
            Catch ex As Exception
                ' A failed save leaves no file to open, so the shell open at the end is skipped.
                bAbrirPlanilla = False
                ' The exception text is shown as it is, in an error box titled ATENCION.
                MessageBox.Show(ex.Message, "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
            ' The workbook is closed after either outcome of the save.
            oBooks.Close()
            ' Quit ends the Excel instance started for this export.
            oExcel.Quit()
            ' This drops the method's reference to the COM object, and the runtime releases its
            ' wrapper later.
            oExcel = Nothing
            If bAbrirPlanilla Then
                ' This opens the saved file with whatever program the shell associates with it.
                Process.Start(sFileName)
            End If

        End If
    End Sub

End Class

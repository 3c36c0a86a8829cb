' Gathers a company's monthly gross-income tax (ingresos brutos) figures and turns them into
' report data, Crystal reports, PDF/TXT file names and comma-separated text exports. The company
' is always the one in mDB.REGISTRO_CUIT, and every query opens its own SQL Server connection from
' mDB.CADENA_CONEXION_SQLSERVER. CREAR_DATASET_DDJJ_IIBB returns one row per sales invoice item,
' and RESUMEN groups sales by activity and tax condition. PERCEPCIONES_SUFRIDAS and
' RETENCIONES_SUFRIDAS load the perceptions and withholdings suffered, and the two report builders
' total their IMPORTE columns into parameters. The export subs need a table from those two
' functions, because they write into the RENGLON column that only those functions add.
Imports Fenix_Datos_GT

''' <summary>
''' Every member is Shared and the class keeps no fields, so calls share state only through mDB.
''' </summary>
Public Class oDDJJIIBB

    ''' <summary>
    ''' Returns the typed dataset with LIQUIDACION_DDJJ_IIBB filled with one row per item of each
    ''' non-voided sales document in the month, excluding remitos. The result is ordered by date,
    ''' voucher type and number. Sale amount is gravado + exento + no gravado. A Responsable
    ''' Inscripto or Obligado_IVA_Rentido customer gets the activity's inscripto rate and condition
    ''' Inscripto, and any other customer gets the CF rate and condition Otros. Tax is amount * rate
    ''' / 100, so 1000 at 3.5 gives 35. Because TABLA_ACTIVIDADES is LEFT JOINed, an item whose
    ''' activity code has no row there gets NULL rate and NULL tax but is still listed.
    ''' </summary>
    Public Shared Function CREAR_DATASET_DDJJ_IIBB(ByVal anio As Integer, ByVal mes As Integer) As DataSetListados_ddjj_iibb_facturacion

        Dim Dataset As New DataSetListados_ddjj_iibb_facturacion

        Dim CMD As String
        ' The CONDICION_IVA test appears three times, for rate, condition and tax, so a change to
        ' which IVA conditions count as inscripto must be made in all three. The enum and
        ' year/month values are integers concatenated into the SQL text rather than passed as
        ' parameters.
        CMD = "SELECT VENTAS_FACTURAS.REGISTRO_CUIT," _
        & " VENTAS_FACTURAS.TIPO_COMPROBANTE," _
        & " TIPOS_COMPROBANTE.DESCRIPCION_CORTA AS DESCRIPCION_TIPO_COMPROBANTE," _
        & " VENTAS_FACTURAS.FECHA," _
        & " VENTAS_FACTURAS.NUMERO1," _
        & " VENTAS_FACTURAS.NUMERO2," _
        & " VENTAS_FACTURAS.NUMERO2_HASTA," _
        & " TIPOS_DOCUMENTO.DESCRIPCION AS DESCRIPCION_TIPO_DOCUMENTO," _
        & " VENTAS_FACTURAS.NUMERO_DOCUMENTO," _
        & " VENTAS_FACTURAS.NOMBRE," _
        & " VENTAS_FACTURAS_ITEMS.CODIGO," _
        & " VENTAS_FACTURAS_ITEMS.DESCRIPCION," _
        & " VENTAS_FACTURAS_ITEMS.CODIGO_ACTIVIDAD," _
        & " VENTAS_FACTURAS_ITEMS.IMPORTE_GRAVADO + VENTAS_FACTURAS_ITEMS.IMPORTE_EXENTO + VENTAS_FACTURAS_ITEMS.IMPORTE_NO_GRAVADO AS IMPORTE_VENTA," _
        & " CASE WHEN VENTAS_FACTURAS.CONDICION_IVA = " & CInt(mTiposGeneral.TiposCondicionIva.Obligado_IVA_Responsable_Inscripto) & " OR VENTAS_FACTURAS.CONDICION_IVA = " & CInt(mTiposGeneral.TiposCondicionIva.Obligado_IVA_Rentido) & " THEN TABLA_ACTIVIDADES.PORCENTAJE_IIBB_INSCRIPTO ELSE TABLA_ACTIVIDADES.PORCENTAJE_IIBB_CF END AS PORCENTAJE_INGRESOS_BRUTOS," _
        & " CASE WHEN VENTAS_FACTURAS.CONDICION_IVA = " & CInt(mTiposGeneral.TiposCondicionIva.Obligado_IVA_Responsable_Inscripto) & " OR VENTAS_FACTURAS.CONDICION_IVA = " & CInt(mTiposGeneral.TiposCondicionIva.Obligado_IVA_Rentido) & " THEN " & CInt(mTiposGeneral.TiposCondicionIibbENUM.Inscripto) & " ELSE " & CInt(mTiposGeneral.TiposCondicionIibbENUM.Otros) & " END AS TIPO_CONDICION_IIBB," _
        & " (VENTAS_FACTURAS_ITEMS.IMPORTE_GRAVADO + VENTAS_FACTURAS_ITEMS.IMPORTE_EXENTO + VENTAS_FACTURAS_ITEMS.IMPORTE_NO_GRAVADO) * (CASE WHEN VENTAS_FACTURAS.CONDICION_IVA = " & CInt(mTiposGeneral.TiposCondicionIva.Obligado_IVA_Responsable_Inscripto) & " OR VENTAS_FACTURAS.CONDICION_IVA = " & CInt(mTiposGeneral.TiposCondicionIva.Obligado_IVA_Rentido) & " THEN TABLA_ACTIVIDADES.PORCENTAJE_IIBB_INSCRIPTO ELSE TABLA_ACTIVIDADES.PORCENTAJE_IIBB_CF END) / 100 AS IMPORTE_IMPUESTO" _
        & " FROM VENTAS_FACTURAS_ITEMS" _
        & " INNER JOIN VENTAS_FACTURAS ON VENTAS_FACTURAS.REGISTRO_CUIT=VENTAS_FACTURAS_ITEMS.REGISTRO_CUIT AND VENTAS_FACTURAS.NUMERO_LOCAL=VENTAS_FACTURAS_ITEMS.NUMERO_LOCAL AND VENTAS_FACTURAS.REGISTRO=VENTAS_FACTURAS_ITEMS.REGISTRO" _
        & " LEFT JOIN TABLA_ACTIVIDADES ON TABLA_ACTIVIDADES.REGISTRO_CUIT=VENTAS_FACTURAS_ITEMS.REGISTRO_CUIT AND TABLA_ACTIVIDADES.CODIGO=VENTAS_FACTURAS_ITEMS.CODIGO_ACTIVIDAD" _
        & " LEFT JOIN TIPOS_COMPROBANTE ON TIPOS_COMPROBANTE.TIPO=VENTAS_FACTURAS.TIPO_COMPROBANTE" _
        & " LEFT JOIN TIPOS_DOCUMENTO ON TIPOS_DOCUMENTO.TIPO=VENTAS_FACTURAS.TIPO_DOCUMENTO" _
        & " WHERE VENTAS_FACTURAS.TIPO_COMPROBANTE <> " & CInt(TiposComprobante.VENTA_REMITO) _
        & " AND VENTAS_FACTURAS.REGISTRO_CUIT = " & CStr(mDB.REGISTRO_CUIT) _
        & " AND VENTAS_FACTURAS.ANULADO = 0" _
        & " AND YEAR(VENTAS_FACTURAS.FECHA) = " & CStr(anio) _
        & " AND MONTH(VENTAS_FACTURAS.FECHA) = " & CStr(mes) _
        & " ORDER BY VENTAS_FACTURAS.FECHA, VENTAS_FACTURAS.TIPO_COMPROBANTE, VENTAS_FACTURAS.NUMERO1, VENTAS_FACTURAS.NUMERO2"

        ' The adapter opens and closes the connection itself, and Fill matches the selected column
        ' aliases to the typed table's columns by name.
        Using DA As New SqlClient.SqlDataAdapter(CMD, mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))

            DA.Fill(Dataset.LIQUIDACION_DDJJ_IIBB)

        End Using

        Return Dataset

    End Function

    ''' <summary>
    ''' The year is padded to four digits and the month to two, so mes 3 becomes "03" and file names
    ''' sort by period.
    ''' </summary>
    Public Shared Function NOMBRE_ARCHIVO_REPORTE_DETALLADO_PDF(ByVal anio As Int16, ByVal mes As Int16) As String

        NOMBRE_ARCHIVO_REPORTE_DETALLADO_PDF = "INGRESOS_BRUTOS_DETALLADO_" & Format(anio, "0000") & "-" & Format(mes, "00") & ".pdf"

    End Function

    Public Shared Function NOMBRE_ARCHIVO_REPORTE_RESUMIDO_PDF(ByVal anio As Int16, ByVal mes As Int16) As String

        NOMBRE_ARCHIVO_REPORTE_RESUMIDO_PDF = "INGRESOS_BRUTOS_RESUMIDO_" & Format(anio, "0000") & "-" & Format(mes, "00") & ".pdf"

    End Function

    ''' <summary>
    ''' This PDF name carries "LOCAL_", while the TXT name from
    ''' NOMBRE_ARCHIVO_PERCEPCIONES_SUFRIDAS_TXT does not.
    ''' </summary>
    Public Shared Function NOMBRE_ARCHIVO_REPORTE_PERCEPCIONES_SUFRIDAS_PDF(ByVal anio As Int16, ByVal mes As Int16) As String

        NOMBRE_ARCHIVO_REPORTE_PERCEPCIONES_SUFRIDAS_PDF = "INGRESOS_BRUTOS_LOCAL_PERCEPCIONES_SUFRIDAS_" & Format(anio, "0000") & "-" & Format(mes, "00") & ".pdf"

    End Function

    ''' <summary>
    ''' Shares its base name with NOMBRE_ARCHIVO_RETENCIONES_SUFRIDAS_TXT, so the two files differ
    ''' only by extension.
    ''' </summary>
    Public Shared Function NOMBRE_ARCHIVO_REPORTE_RETENCIONES_SUFRIDAS_PDF(ByVal anio As Int16, ByVal mes As Int16) As String

        NOMBRE_ARCHIVO_REPORTE_RETENCIONES_SUFRIDAS_PDF = "INGRESOS_BRUTOS_RETENCIONES_SUFRIDAS_" & Format(anio, "0000") & "-" & Format(mes, "00") & ".pdf"

    End Function

    Public Shared Function NOMBRE_ARCHIVO_PERCEPCIONES_SUFRIDAS_TXT(ByVal anio As Int16, ByVal mes As Int16) As String

        NOMBRE_ARCHIVO_PERCEPCIONES_SUFRIDAS_TXT = "INGRESOS_BRUTOS_PERCEPCIONES_SUFRIDAS_" & Format(anio, "0000") & "-" & Format(mes, "00") & ".txt"

    End Function

    Public Shared Function NOMBRE_ARCHIVO_RETENCIONES_SUFRIDAS_TXT(ByVal anio As Int16, ByVal mes As Int16) As String

        NOMBRE_ARCHIVO_RETENCIONES_SUFRIDAS_TXT = "INGRESOS_BRUTOS_RETENCIONES_SUFRIDAS_" & Format(anio, "0000") & "-" & Format(mes, "00") & ".txt"

    End Function

    ''' <summary>
    ''' Returns one row per IIBB perception line on the company's purchase documents whose
    ''' accounting date (FECHA_CONTABLE, not the issue date) falls in the month. VENTA_REMITO and
    ''' VENTA_DEVOLUCION types are excluded. TIPOS_PROVINCIA is INNER JOINed, so a document whose
    ''' CODIGO_JURISDICCION has no province row drops out of the result. IMPORTE is the perception
    ''' line's amount, and IMPORTE_TOTAL and IMPORTE_PERCEPCION_IIBB come from the document header,
    ''' so a document with two perception lines repeats its header values.
    ''' </summary>
    Public Shared Function PERCEPCIONES_SUFRIDAS(ByVal anio As Int16, ByVal mes As Int16) As DataTable

        Dim t As New DataTable

        Dim CMD As String
        CMD = "SELECT COMPRAS_FACTURAS_IMPUESTOS.DESCRIPCION," _
        & " COMPRAS_FACTURAS_IMPUESTOS.TIPO_JURISDICCION_IIBB," _
        & " COMPRAS_FACTURAS_IMPUESTOS.IMPORTE," _
        & " COMPRAS_FACTURAS.FECHA_CONTABLE," _
        & " COMPRAS_FACTURAS.TIPO_COMPROBANTE," _
        & " COMPRAS_FACTURAS.NUMERO1," _
        & " COMPRAS_FACTURAS.NUMERO2," _
        & " COMPRAS_FACTURAS.NUMERO_DOCUMENTO," _
        & " COMPRAS_FACTURAS.NOMBRE," _
        & " COMPRAS_FACTURAS.IMPORTE_PERCEPCION_IIBB," _
        & " COMPRAS_FACTURAS.IMPORTE_TOTAL," _
        & " TIPOS_COMPROBANTE.DESCRIPCION_CORTA AS DESCRIPCION_TIPO_COMPROBANTE," _
        & " TIPOS_PROVINCIA.NOMBRE AS NOMBRE_JURISDICCION" _
        & " FROM COMPRAS_FACTURAS_IMPUESTOS" _
        & " INNER JOIN COMPRAS_FACTURAS ON COMPRAS_FACTURAS.REGISTRO_CUIT=COMPRAS_FACTURAS_IMPUESTOS.REGISTRO_CUIT AND COMPRAS_FACTURAS.REGISTRO=COMPRAS_FACTURAS_IMPUESTOS.REGISTRO" _
        & " LEFT JOIN TIPOS_COMPROBANTE ON TIPOS_COMPROBANTE.TIPO=COMPRAS_FACTURAS.TIPO_COMPROBANTE" _
        & " INNER JOIN TIPOS_PROVINCIA ON TIPOS_PROVINCIA.CODIGO=COMPRAS_FACTURAS.CODIGO_JURISDICCION" _
        & " WHERE COMPRAS_FACTURAS.TIPO_COMPROBANTE <> " & CInt(TiposComprobante.VENTA_REMITO) _
        & " AND COMPRAS_FACTURAS.TIPO_COMPROBANTE <> " & CInt(TiposComprobante.VENTA_DEVOLUCION) _
        & " AND COMPRAS_FACTURAS.REGISTRO_CUIT = @REGISTRO_CUIT" _
        & " AND YEAR(COMPRAS_FACTURAS.FECHA_CONTABLE) = @ANIO" _
        & " AND MONTH(COMPRAS_FACTURAS.FECHA_CONTABLE) = @MES" _
        & " AND COMPRAS_FACTURAS_IMPUESTOS.TIPO_IMPUESTO = " & CStr(CInt(TiposImpuesto.PERCEPCION_IIBB)) _
        & " ORDER BY COMPRAS_FACTURAS.FECHA_CONTABLE, COMPRAS_FACTURAS.TIPO_COMPROBANTE, COMPRAS_FACTURAS.NUMERO1, COMPRAS_FACTURAS.NUMERO2"

        ' The connection is opened explicitly, so the adapter leaves it open after Fill and the
        ' outer Using closes it.
        Using CN As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            CN.Open()

            Using DA = New SqlClient.SqlDataAdapter(CMD, CN)
                ' CUIT, year and month go in as parameters here, while the type filters stay
                ' concatenated enum integers.
                DA.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                DA.SelectCommand.Parameters.AddWithValue("@ANIO", anio)
                DA.SelectCommand.Parameters.AddWithValue("@MES", mes)
                DA.Fill(t)
                ' RENGLON is added after Fill, so it is not part of the query and stays DBNull
                ' until EXPORTAR_PERCEPCIONES_SUFRIDAS_MISIONES_TXT numbers the rows.
                t.Columns.Add("RENGLON", GetType(Integer))
            End Using
        End Using

        PERCEPCIONES_SUFRIDAS = t

    End Function

    ''' <summary>
    ''' Returns the IIBB withholdings recorded on the company's treasury entries dated in the month,
    ''' ordered by date. After loading, each row gets the originating document's address and total
    ''' through a per-row lookup, which costs further database calls per withholding.
    ''' </summary>
    Public Shared Function RETENCIONES_SUFRIDAS(ByVal anio As Int16, ByVal mes As Int16) As DataTable

        Dim t As New DataTable

        Dim CMD As String
        CMD = "Select" _
        & " ASIENTOS_TESORERIA_RETENCION_IIBB.FECHA As FECHA," _
        & " ASIENTOS_TESORERIA_RETENCION_IIBB.CODIGO_JURISDICCION," _
        & " ASIENTOS_TESORERIA_RETENCION_IIBB.NUMERO_SUCURSAL," _
        & " ASIENTOS_TESORERIA_RETENCION_IIBB.NUMERO_CONSTANCIA," _
        & " ASIENTOS_TESORERIA_RETENCION_IIBB.IMPORTE," _
        & " ASIENTOS_TESORERIA_RETENCION_IIBB.REGISTRO," _
        & " ASIENTOS_TESORERIA.COMPROBANTE_TIPO," _
        & " ASIENTOS_TESORERIA.COMPROBANTE_LETRA," _
        & " ASIENTOS_TESORERIA.COMPROBANTE_NUMERO1," _
        & " ASIENTOS_TESORERIA.COMPROBANTE_NUMERO2," _
        & " ASIENTOS_TESORERIA.NOMBRE," _
        & " ASIENTOS_TESORERIA.NUMERO_DOCUMENTO," _
        & " ASIENTOS_TESORERIA.TIPO_MOVIMIENTO," _
        & " ASIENTOS_TESORERIA.NUMERO_LOCAL," _
        & " ASIENTOS_TESORERIA.REGISTRO_MOVIMIENTO," _
        & " TIPOS_PROVINCIA.NOMBRE As NOMBRE_JURISDICCION," _
        & " TIPOS_DOCUMENTO.DESCRIPCION As DESCRIPCION_TIPO_DOCUMENTO" _
        & " FROM ASIENTOS_TESORERIA_RETENCION_IIBB" _
        & " INNER JOIN ASIENTOS_TESORERIA On ASIENTOS_TESORERIA.REGISTRO_CUIT=ASIENTOS_TESORERIA_RETENCION_IIBB.REGISTRO_CUIT And ASIENTOS_TESORERIA.NUMERO_LOCAL=ASIENTOS_TESORERIA_RETENCION_IIBB.NUMERO_LOCAL And ASIENTOS_TESORERIA.REGISTRO=ASIENTOS_TESORERIA_RETENCION_IIBB.REGISTRO" _
        & " LEFT JOIN TIPOS_DOCUMENTO On TIPOS_DOCUMENTO.TIPO=ASIENTOS_TESORERIA.TIPO_DOCUMENTO" _
        & " LEFT JOIN TIPOS_PROVINCIA On TIPOS_PROVINCIA.CODIGO=ASIENTOS_TESORERIA_RETENCION_IIBB.CODIGO_JURISDICCION" _
        & " WHERE ASIENTOS_TESORERIA_RETENCION_IIBB.REGISTRO_CUIT = " & CStr(mDB.REGISTRO_CUIT) _
        & " And ASIENTOS_TESORERIA_RETENCION_IIBB.FECHA >= '" & Format(DateSerial(anio, mes, 1), "yyyyMMdd") & "'" _
        & " AND ASIENTOS_TESORERIA_RETENCION_IIBB.FECHA <= '" & Format(DateSerial(anio, mes + 1, 0), "yyyyMMdd") & "'" _
        & " ORDER BY ASIENTOS_TESORERIA_RETENCION_IIBB.FECHA"

        Using CN As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))

            CN.Open()

            Using DA As New SqlClient.SqlDataAdapter(CMD, CN)

                DA.Fill(t)

                ' These three columns are not selected from the database. RENGLON is numbered by
                ' the export, and IMPORTE_TOTAL and DOMICILIO are filled by the loop below.
                t.Columns.Add(New DataColumn("RENGLON", GetType(Integer)))
                t.Columns.Add(New DataColumn("IMPORTE_TOTAL", GetType(Decimal)))
                t.Columns.Add(New DataColumn("DOMICILIO", GetType(String)))

            End Using

            Dim DR As DataRow

            ' Column lookups use lowercase names. DataTable matches them case-insensitively to the
            ' upper-case query aliases when no exact-case column exists.
            For Each DR In t.Rows
                ' CByte throws OverflowException if NUMERO_LOCAL is above 255.
                Dim numero_local As Byte = CByte(DR("NUMERO_LOCAL"))
                Dim registro_movimiento As Integer = DR("registro_movimiento")
                ' A COBRANZA entry is looked up as a sales invoice by local number and movement
                ' record, and a RECIBOS entry as a receipt by movement record alone. Any other
                ' movement type leaves domicilio and importe_total as DBNull.
                Select Case CType(DR("tipo_movimiento"), mTiposGeneral.TiposMovimientosTesoreriaENUM)
                    Case mTiposGeneral.TiposMovimientosTesoreriaENUM.COBRANZA
                        ' The address is street, a space, house number, then "PISO: " and " DPTO:
                        ' " labels, each part fetched by its own call.
                        DR("domicilio") = oVENTAS_FACTURAS.SELECT_CALLE(numero_local, registro_movimiento) & " " & oVENTAS_FACTURAS.SELECT_NUMERO_CASA(numero_local, registro_movimiento) & "PISO: " & oVENTAS_FACTURAS.SELECT_PISO(numero_local, registro_movimiento) & " DPTO: " & oVENTAS_FACTURAS.SELECT_DPTO(numero_local, registro_movimiento)
                        DR("importe_total") = oVENTAS_FACTURAS.SELECT_IMPORTE_TOTAL(numero_local, registro_movimiento)
                    Case mTiposGeneral.TiposMovimientosTesoreriaENUM.RECIBOS
                        DR("domicilio") = oRECIBOS.SELECT_CALLE(registro_movimiento) & " " & oRECIBOS.SELECT_NUMERO_CASA(registro_movimiento) & "PISO: " & oRECIBOS.SELECT_PISO(registro_movimiento) & " DPTO: " & oRECIBOS.SELECT_DPTO(registro_movimiento)
                        DR("importe_total") = oRECIBOS.SELECT_IMPORTE_TOTAL(registro_movimiento)
                End Select
            Next


        End Using

        RETENCIONES_SUFRIDAS = t

    End Function

    ''' <summary>
    ''' Returns the typed RESUMEN table with one row per activity code, tax condition and rate,
    ''' followed by a final TOTAL row. The query sums the net sale per group, excluding remitos,
    ''' devoluciones and voided invoices of the month. The tax is then recomputed in code from the
    ''' rates oTABLA_ACTIVIDADES returns, not from the PORCENTAJE_IIBB the query produced.
    ''' </summary>
    Public Shared Function RESUMEN(ByVal anio As Int16, ByVal mes As Int16) As DataSetListados_ddjj_iibb_facturacion.RESUMENDataTable

        Dim t As New DataSetListados_ddjj_iibb_facturacion.RESUMENDataTable

        Dim CMD As String

        Dim TOTAL_IMPUESTOS As Decimal
        Dim TOTAL_NETO As Decimal

        ' SQL Server does not accept a select alias in GROUP BY, so each CASE is repeated in full
        ' there. All copies must stay identical to the select list, or the query fails because a
        ' selected column is neither grouped nor aggregated.
        CMD = "SELECT VENTAS_FACTURAS_ITEMS.CODIGO_ACTIVIDAD," _
        & "    CASE WHEN VENTAS_FACTURAS.CONDICION_IVA = " & CInt(mTiposGeneral.TiposCondicionIva.Obligado_IVA_Responsable_Inscripto) & " OR VENTAS_FACTURAS.CONDICION_IVA = " & CInt(mTiposGeneral.TiposCondicionIva.Obligado_IVA_Rentido) & " THEN " & CInt(mTiposGeneral.TiposCondicionIibbENUM.Inscripto) & " ELSE " & CInt(mTiposGeneral.TiposCondicionIibbENUM.Otros) & " END AS TIPO_CONDICION_IIBB," _
        & "    CASE WHEN VENTAS_FACTURAS.CONDICION_IVA = " & CInt(mTiposGeneral.TiposCondicionIva.Obligado_IVA_Responsable_Inscripto) & " OR VENTAS_FACTURAS.CONDICION_IVA = " & CInt(mTiposGeneral.TiposCondicionIva.Obligado_IVA_Rentido) & " THEN 'INSCRIPTO' ELSE 'OTROS' END AS DESCRIPCION_TIPO_CONDICION_IIBB," _
        & "    CASE WHEN VENTAS_FACTURAS.CONDICION_IVA = " & CInt(mTiposGeneral.TiposCondicionIva.Obligado_IVA_Responsable_Inscripto) & " OR VENTAS_FACTURAS.CONDICION_IVA = " & CInt(mTiposGeneral.TiposCondicionIva.Obligado_IVA_Rentido) & " THEN TABLA_ACTIVIDADES.PORCENTAJE_IIBB_INSCRIPTO ELSE TABLA_ACTIVIDADES.PORCENTAJE_IIBB_CF END AS PORCENTAJE_IIBB," _
        & "    SUM(VENTAS_FACTURAS_ITEMS.IMPORTE_GRAVADO + VENTAS_FACTURAS_ITEMS.IMPORTE_EXENTO + VENTAS_FACTURAS_ITEMS.IMPORTE_NO_GRAVADO) AS TOTAL_NETO" _
        & "    FROM VENTAS_FACTURAS_ITEMS" _
        & "    INNER JOIN VENTAS_FACTURAS ON VENTAS_FACTURAS.REGISTRO_CUIT=VENTAS_FACTURAS_ITEMS.REGISTRO_CUIT AND VENTAS_FACTURAS.NUMERO_LOCAL=VENTAS_FACTURAS_ITEMS.NUMERO_LOCAL AND VENTAS_FACTURAS.REGISTRO=VENTAS_FACTURAS_ITEMS.REGISTRO" _
        & "    LEFT JOIN TABLA_ACTIVIDADES ON TABLA_ACTIVIDADES.REGISTRO_CUIT=VENTAS_FACTURAS.REGISTRO_CUIT AND TABLA_ACTIVIDADES.CODIGO=VENTAS_FACTURAS_ITEMS.CODIGO_ACTIVIDAD" _
        & "    WHERE VENTAS_FACTURAS.TIPO_COMPROBANTE <> " & CInt(TiposComprobante.VENTA_REMITO) _
        & "        AND VENTAS_FACTURAS.TIPO_COMPROBANTE <> " & CInt(TiposComprobante.VENTA_DEVOLUCION) _
        & "        AND VENTAS_FACTURAS.REGISTRO_CUIT = " & CStr(mDB.REGISTRO_CUIT) _
        & "        AND VENTAS_FACTURAS.ANULADO = 0" _
        & "        AND YEAR(VENTAS_FACTURAS.FECHA) = " & CStr(anio) _
        & "        AND MONTH(VENTAS_FACTURAS.FECHA) = " & CStr(mes) _
        & "    GROUP BY VENTAS_FACTURAS_ITEMS.CODIGO_ACTIVIDAD," _
        & "        CASE WHEN VENTAS_FACTURAS.CONDICION_IVA = " & CInt(mTiposGeneral.TiposCondicionIva.Obligado_IVA_Responsable_Inscripto) & " OR VENTAS_FACTURAS.CONDICION_IVA = " & CInt(mTiposGeneral.TiposCondicionIva.Obligado_IVA_Rentido) & " THEN " & CInt(mTiposGeneral.TiposCondicionIibbENUM.Inscripto) & " ELSE " & CInt(mTiposGeneral.TiposCondicionIibbENUM.Otros) & " END," _
        & "        CASE WHEN VENTAS_FACTURAS.CONDICION_IVA = " & CInt(mTiposGeneral.TiposCondicionIva.Obligado_IVA_Responsable_Inscripto) & " OR VENTAS_FACTURAS.CONDICION_IVA = " & CInt(mTiposGeneral.TiposCondicionIva.Obligado_IVA_Rentido) & " THEN 'INSCRIPTO' ELSE 'OTROS' END," _
        & "        CASE WHEN VENTAS_FACTURAS.CONDICION_IVA = " & CInt(mTiposGeneral.TiposCondicionIva.Obligado_IVA_Responsable_Inscripto) & " OR VENTAS_FACTURAS.CONDICION_IVA = " & CInt(mTiposGeneral.TiposCondicionIva.Obligado_IVA_Rentido) & " THEN TABLA_ACTIVIDADES.PORCENTAJE_IIBB_INSCRIPTO ELSE TABLA_ACTIVIDADES.PORCENTAJE_IIBB_CF END" _
        & "    ORDER BY VENTAS_FACTURAS_ITEMS.CODIGO_ACTIVIDAD," _
        & "        CASE WHEN VENTAS_FACTURAS.CONDICION_IVA = " & CInt(mTiposGeneral.TiposCondicionIva.Obligado_IVA_Responsable_Inscripto) & " OR VENTAS_FACTURAS.CONDICION_IVA = " & CInt(mTiposGeneral.TiposCondicionIva.Obligado_IVA_Rentido) & " THEN " & CInt(mTiposGeneral.TiposCondicionIibbENUM.Inscripto) & " ELSE " & CInt(mTiposGeneral.TiposCondicionIibbENUM.Otros) & " END"

        Using DA As New SqlClient.SqlDataAdapter(CMD, mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))

            ' An untyped table receives the grouped rows, and each one is copied into a new typed
            ' RESUMENRow below.
            Dim dtTOTALES As New DataTable

            DA.Fill(dtTOTALES)

            Dim DR As DataRow
            For Each DR In dtTOTALES.Rows

                Dim nRow As DataSetListados_ddjj_iibb_facturacion.RESUMENRow = t.NewRESUMENRow

                nRow.REGISTRO_CUIT = mDB.REGISTRO_CUIT
                nRow.ANIO = anio
                nRow.MES = mes
                nRow.CODIGO = DR("CODIGO_ACTIVIDAD").ToString
                nRow.DESCRIPCION = oTABLA_ACTIVIDADES.SELECT_DESCRIPCION(nRow.CODIGO)
                ' The SQL CASE yields the enum's integer value, and CByte narrows it to the byte
                ' column.
                nRow.TIPO_CONDICION_IIBB = CByte(DR("TIPO_CONDICION_IIBB"))
                nRow.DESCRIPCION_TIPO_CONDICION_IIBB = DR("DESCRIPCION_TIPO_CONDICION_IIBB").ToString
                ' PORCENTAJE_IIBB holds DBNull when the activity code has no TABLA_ACTIVIDADES
                ' row, and then stays unset.
                If Not IsDBNull(DR("PORCENTAJE_IIBB")) Then nRow.PORCENTAJE_IIBB = CDec(DR("PORCENTAJE_IIBB"))
                nRow.TOTAL_NETO = CDec(DR("TOTAL_NETO"))

                ' The rate is looked up again per code through oTABLA_ACTIVIDADES, and the product
                ' goes to Redondeo with 2. For example, net 12345.67 at 3 gives 370.3701 before
                ' Redondeo.
                If nRow.TIPO_CONDICION_IIBB = CInt(mTiposGeneral.TiposCondicionIibbENUM.Inscripto) Then
                    nRow.TOTAL_IMPUESTO = Redondeo(((nRow.TOTAL_NETO * oTABLA_ACTIVIDADES.SELECT_PORCENTAJE_INSCRIPTO(nRow.CODIGO)) / 100), 2)
                Else
                    nRow.TOTAL_IMPUESTO = Redondeo(((nRow.TOTAL_NETO * oTABLA_ACTIVIDADES.SELECT_PORCENTAJE_CF(nRow.CODIGO)) / 100), 2)
                End If

                ' The running totals add the already-rounded per-row tax, so the TOTAL row equals
                ' the sum of the printed rows.
                TOTAL_IMPUESTOS += nRow.TOTAL_IMPUESTO
                TOTAL_NETO += nRow.TOTAL_NETO

                t.Rows.Add(nRow)

            Next

        End Using

        ' The TOTAL row leaves ANIO, MES and PORCENTAJE_IIBB unset and uses condition 0 with an
        ' empty code. In a month with no sales it is the only row, with both totals zero.
        Dim nTOTALES As DataSetListados_ddjj_iibb_facturacion.RESUMENRow = t.NewRESUMENRow

        nTOTALES.REGISTRO_CUIT = mDB.REGISTRO_CUIT
        nTOTALES.CODIGO = ""
        nTOTALES.TIPO_CONDICION_IIBB = 0
        nTOTALES.DESCRIPCION = "TOTAL"
        nTOTALES.TOTAL_NETO = TOTAL_NETO
        nTOTALES.TOTAL_IMPUESTO = TOTAL_IMPUESTOS

        t.Rows.Add(nTOTALES)

        RESUMEN = t

    End Function

    ''' <summary>
    ''' Builds the detailed Crystal report. The item dataset is bound as the report's
    ''' LIQUIDACION_DDJJ_IIBB table, while perceptions and withholdings enter only as totals of
    ''' their IMPORTE columns. The method runs four separate queries plus the lookups in
    ''' RETENCIONES_SUFRIDAS. The returned ReportDocument is not disposed here, so it stays with the
    ''' caller.
    ''' </summary>
    Public Shared Function CREATE_REPORT_IIBB_DETALLADO(ByVal anio As Int16, ByVal mes As Int16) As CrystalDecisions.CrystalReports.Engine.ReportDocument

        Dim t As DataSetListados_ddjj_iibb_facturacion = CREAR_DATASET_DDJJ_IIBB(anio, mes)

        Dim reporte As New crListados_ddjj_iibb_facturacion_detallado

        Dim TOTAL_PERCEPCIONES As Decimal = 0
        ' Only IMPORTE is summed, so a perception is counted once per tax line, not per document.
        Dim dtPercepciones_sufridas As DataTable = PERCEPCIONES_SUFRIDAS(anio, mes)

        Dim DR As DataRow
        For Each DR In dtPercepciones_sufridas.Rows
            TOTAL_PERCEPCIONES += CDec(DR("IMPORTE"))
        Next

        Dim TOTAL_RETENCIONES As Decimal = 0
        Dim dtRetenciones_sufridas As DataTable = RETENCIONES_SUFRIDAS(anio, mes)

        Dim DR1 As DataRow
        For Each DR1 In dtRetenciones_sufridas.Rows
            TOTAL_RETENCIONES += CDec(DR1("IMPORTE"))
        Next

        ' Item(0) requires the report to define at least one data source connection. The server,
        ' database, integrated-security flag and logon all come from mDB.
        reporte.DataSourceConnections.Item(0).SetConnection(mDB.SERVIDOR_SET_CONECTION_CRYSTAL, mDB.NOMBRE_BASE_DATOS, mDB.INTEGRATED_SECURITY)
        reporte.DataSourceConnections.Item(0).SetLogon(mDB.LOGIN_NAME_SQLSERVER, mDB.PASSWORD_SQLSERVER)

        reporte.DataSourceConnections.Item(0).SetConnection(mDB.SERVIDOR_SET_CONECTION_CRYSTAL, mDB.NOMBRE_BASE_DATOS, mDB.INTEGRATED_SECURITY)
        reporte.DataSourceConnections.Item(0).SetLogon(mDB.LOGIN_NAME_SQLSERVER, mDB.PASSWORD_SQLSERVER)

        ' The table name must match the table defined in the report. The typed
        ' LIQUIDACION_DDJJ_IIBB table is pushed in as data rather than read by the report from the
        ' server.
        reporte.Database.Tables("LIQUIDACION_DDJJ_IIBB").SetDataSource(t.LIQUIDACION_DDJJ_IIBB)

        reporte.VerifyDatabase()

        ' Company name, CUIT and address are fetched through oTABLA_CUITS for mDB.REGISTRO_CUIT,
        ' and the product name comes from the running application.
        reporte.SetParameterValue("NOMBRE_EMPRESA", oTABLA_CUITS.SELECT_NOMBRE(mDB.REGISTRO_CUIT))
        reporte.SetParameterValue("CUIT_EMPRESA", oTABLA_CUITS.SELECT_CUIT(mDB.REGISTRO_CUIT))
        reporte.SetParameterValue("DIRECCION_EMPRESA", oTABLA_CUITS.SELECT_DIRECCION_EMPRESA(mDB.REGISTRO_CUIT))
        reporte.SetParameterValue("ANIO", anio)
        reporte.SetParameterValue("MES", mes)
        reporte.SetParameterValue("PERCEPCIONES_SUFRIDAS", TOTAL_PERCEPCIONES)
        reporte.SetParameterValue("RETENCIONES_SUFRIDAS", TOTAL_RETENCIONES)
        reporte.SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)

        CREATE_REPORT_IIBB_DETALLADO = reporte

    End Function

    ''' <summary>
    ''' Follows exactly the same steps and parameters as CREATE_REPORT_IIBB_DETALLADO and differs
    ''' only in the report class it instantiates.
    ''' </summary>
    Public Shared Function CREATE_REPORT_IIBB_RESUMIDO(ByVal anio As Int16, ByVal mes As Int16) As CrystalDecisions.CrystalReports.Engine.ReportDocument

        Dim t As DataSetListados_ddjj_iibb_facturacion = CREAR_DATASET_DDJJ_IIBB(anio, mes)

        Dim reporte As New crListados_ddjj_iibb_facturacion_resumido

        Dim TOTAL_PERCEPCIONES As Decimal = 0
        Dim dtPercepciones_sufridas As DataTable = PERCEPCIONES_SUFRIDAS(anio, mes)

        Dim DR As DataRow
        For Each DR In dtPercepciones_sufridas.Rows
            TOTAL_PERCEPCIONES += CDec(DR("IMPORTE"))
        Next

        Dim TOTAL_RETENCIONES As Decimal = 0
        Dim dtRetenciones_sufridas As DataTable = RETENCIONES_SUFRIDAS(anio, mes)

        Dim DR1 As DataRow
        For Each DR1 In dtRetenciones_sufridas.Rows
            TOTAL_RETENCIONES += CDec(DR1("IMPORTE"))
        Next

        reporte.DataSourceConnections.Item(0).SetConnection(mDB.SERVIDOR_SET_CONECTION_CRYSTAL, mDB.NOMBRE_BASE_DATOS, mDB.INTEGRATED_SECURITY)
        reporte.DataSourceConnections.Item(0).SetLogon(mDB.LOGIN_NAME_SQLSERVER, mDB.PASSWORD_SQLSERVER)

        reporte.DataSourceConnections.Item(0).SetConnection(mDB.SERVIDOR_SET_CONECTION_CRYSTAL, mDB.NOMBRE_BASE_DATOS, mDB.INTEGRATED_SECURITY)
        reporte.DataSourceConnections.Item(0).SetLogon(mDB.LOGIN_NAME_SQLSERVER, mDB.PASSWORD_SQLSERVER)

        reporte.Database.Tables("LIQUIDACION_DDJJ_IIBB").SetDataSource(t.LIQUIDACION_DDJJ_IIBB)

        reporte.VerifyDatabase()

        reporte.SetParameterValue("NOMBRE_EMPRESA", oTABLA_CUITS.SELECT_NOMBRE(mDB.REGISTRO_CUIT))
        reporte.SetParameterValue("CUIT_EMPRESA", oTABLA_CUITS.SELECT_CUIT(mDB.REGISTRO_CUIT))
        reporte.SetParameterValue("DIRECCION_EMPRESA", oTABLA_CUITS.SELECT_DIRECCION_EMPRESA(mDB.REGISTRO_CUIT))
        reporte.SetParameterValue("ANIO", anio)
        reporte.SetParameterValue("MES", mes)
        reporte.SetParameterValue("PERCEPCIONES_SUFRIDAS", TOTAL_PERCEPCIONES)
        reporte.SetParameterValue("RETENCIONES_SUFRIDAS", TOTAL_RETENCIONES)
        reporte.SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)

        CREATE_REPORT_IIBB_RESUMIDO = reporte

    End Function

    ''' <summary>
    ''' No table is bound here. The report gets only the connection, the logon and the
    ''' REGISTRO_CUIT, ANIO and MES parameters, so the rows it shows are selected by the report
    ''' definition.
    ''' </summary>
    Public Shared Function CREATE_REPORT_PERCEPCIONES_SUFRIDAS(ByVal anio As Int16, ByVal mes As Int16) As CrystalDecisions.CrystalReports.Engine.ReportDocument

        Dim reporte As New cListados_movimientos_ddjj_iibb_percepciones_sufridas

        reporte.DataSourceConnections.Item(0).SetConnection(mDB.SERVIDOR_SET_CONECTION_CRYSTAL, mDB.NOMBRE_BASE_DATOS, mDB.INTEGRATED_SECURITY)
        reporte.DataSourceConnections.Item(0).SetLogon(mDB.LOGIN_NAME_SQLSERVER, mDB.PASSWORD_SQLSERVER)

        reporte.VerifyDatabase()

        reporte.SetParameterValue("REGISTRO_CUIT", mDB.REGISTRO_CUIT)
        reporte.SetParameterValue("ANIO", anio)
        reporte.SetParameterValue("MES", mes)
        reporte.SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)

        CREATE_REPORT_PERCEPCIONES_SUFRIDAS = reporte

    End Function

    ''' <summary>
    ''' Built the same way as CREATE_REPORT_PERCEPCIONES_SUFRIDAS, with the withholdings report
    ''' class.
    ''' </summary>
    Public Shared Function CREATE_REPORT_RETENCIONES_SUFRIDAS(ByVal anio As Int16, ByVal mes As Int16) As CrystalDecisions.CrystalReports.Engine.ReportDocument

        Dim reporte As New cListados_movimientos_ddjj_iibb_retenciones_sufridas

        reporte.DataSourceConnections.Item(0).SetConnection(mDB.SERVIDOR_SET_CONECTION_CRYSTAL, mDB.NOMBRE_BASE_DATOS, mDB.INTEGRATED_SECURITY)
        reporte.DataSourceConnections.Item(0).SetLogon(mDB.LOGIN_NAME_SQLSERVER, mDB.PASSWORD_SQLSERVER)

        reporte.VerifyDatabase()

        reporte.SetParameterValue("REGISTRO_CUIT", mDB.REGISTRO_CUIT)
        reporte.SetParameterValue("ANIO", anio)
        reporte.SetParameterValue("MES", mes)
        reporte.SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)

        CREATE_REPORT_RETENCIONES_SUFRIDAS = reporte

    End Function

    ''' <summary>
    ''' Writes one comma-separated line per perception and overwrites any existing file, since
    ''' append is False. ASCII encoding replaces non-ASCII characters in names with '?'. It also
    ''' writes the 1-based line number back into each row's RENGLON, so the table must come from
    ''' PERCEPCIONES_SUFRIDAS.
    ''' </summary>
    Public Shared Sub EXPORTAR_PERCEPCIONES_SUFRIDAS_MISIONES_TXT(ByVal dtPercepciones_sufridas As DataTable, ByVal NombreArchivo As String)

        Dim sw_rentas As IO.StreamWriter
        sw_rentas = New IO.StreamWriter(NombreArchivo, False, System.Text.Encoding.ASCII)

        Dim renglon As Integer = 0

        Dim DR As DataRow
        Try
        ' The Finally closes the writer even when a row fails to format. A failure in the
        ' StreamWriter constructor happens before the Try, so there is then nothing to close.
        For Each DR In dtPercepciones_sufridas.Rows
            renglon += 1
            DR("renglon") = renglon

            sw_rentas.Write(Format(DR("fecha_contable"), "dd-MM-yyyy") & ",") 'FECHA
            sw_rentas.Write(TipoComprobanteMisiones(CShort(DR("tipo_comprobante"))) & ",") 'TIPO COMPROBANTE
            ' The voucher number is point of sale and number zero-padded, so numero1 1 and numero2
            ' 123 give "0001-00000123".
            sw_rentas.Write(Format(DR("numero1"), "0000") & "-" & Format(DR("numero2"), "00000000") & ",") 'NUMERO COMPROBANTE
            ' Name and address go through Sincomas before writing because a comma inside a field
            ' would add a column to the line.
            sw_rentas.Write(Sincomas(DR("nombre").ToString) & ",") 'PROVEEDOR
            sw_rentas.Write(FormatoCuit(DR("numero_documento").ToString) & ",") 'CUIT
            ' importe_total is the whole purchase document's total from PERCEPCIONES_SUFRIDAS, and
            ' importe is the perception line's own amount.
            sw_rentas.Write(FormatSeparadorDecimalPunto(CType(DR("importe_total"), Decimal)) & ",") ' IMPORTE VENTA
            sw_rentas.WriteLine(FormatSeparadorDecimalPunto(CType(DR("importe"), Decimal))) ' IMPORTE IMPUESTO

        Next

        Finally
            sw_rentas.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Writes one comma-separated line per withholding into a newly overwritten ASCII file,
    ''' numbering RENGLON from 1. The table must come from RETENCIONES_SUFRIDAS, which supplies the
    ''' RENGLON, DOMICILIO and IMPORTE_TOTAL columns written here.
    ''' </summary>
    Public Shared Sub EXPORTAR_ARCHIVO_RETENCIONES_SUFRIDAS_MISIONES_TXT(ByVal dt As DataTable, ByVal NombreArchivo As String)

        Dim sw_rentas As IO.StreamWriter
        sw_rentas = New IO.StreamWriter(NombreArchivo, False, System.Text.Encoding.ASCII)

        Dim renglon As Integer = 0

        Dim DR As DataRow
        Try
        For Each DR In dt.Rows
            renglon += 1
            DR("renglon") = renglon

            ' Only the day of the month is written, without padding, so a withholding dated the
            ' 7th writes "7". The file itself is expected to cover one month.
            sw_rentas.Write(CDate(DR("fecha")).Day.ToString & ",")      'FECHA
            ' Left keeps at most the first 8 characters of the certificate number and returns
            ' shorter numbers unchanged.
            sw_rentas.Write(Left(DR("numero_constancia").ToString, 8) & ",") 'NUMERO DE COMPROBANTE DE RETENCION IIBB
            sw_rentas.Write(Sincomas(DR("nombre").ToString) & ",")      'NOMBRE APELLIDO O RAZON SOCIAL DEL AGENTE DE RETENCION
            sw_rentas.Write(Sincomas(DR("domicilio").ToString) & ",")      'DOMICILIO DEL AGENTE DE RETENCION
            sw_rentas.Write(FormatoCuit(DR("numero_documento").ToString) & ",")      'CUIT DEL AGENTE DE RETENCION
            ' importe_total is the originating invoice or receipt total filled in by
            ' RETENCIONES_SUFRIDAS, and importe on the next line is the amount withheld.
            sw_rentas.Write(FormatSeparadorDecimalPunto(CType(DR("importe_total"), Decimal)) & ",")    'IMPORTE 
            sw_rentas.WriteLine(FormatSeparadorDecimalPunto(CType(DR("importe"), Decimal)))     'RETENCION REALIZADA 

        Next

        Finally
            sw_rentas.Close()
        End Try

    End Sub

End Class

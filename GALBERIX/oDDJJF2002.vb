' Builds the data for the monthly F2002 IVA declaration of the company in mDB.REGISTRO_CUIT, and
' writes that company's percepciones and retenciones to fixed-width text files. CALCULOS_F2002
' runs a series of grouped queries over one SQL Server connection, reporting 19 progress steps. It
' fills the shared typed tables and totals, and adds a RESUMEN row for each non-zero total. It
' then calls EvaluaConsistenciaVentas and EvaluaConsistenciaCompras, which re-query raw totals to
' cross-check those tables. CREATE_REPORT_2002_PDF binds the same shared tables, so it shows
' whatever the latest CALCULOS_F2002 run left there. The DATATABLE_* functions load a period's
' rows with an empty RENGLON column, which the EXPORTAR_* routines number while writing one text
' line per row.
Imports System.IO
Imports System.Threading

Imports Fenix_Datos_GT
Imports Fenix_Mensajes_Pantalla
Imports CrystalDecisions.CrystalReports.Engine

Public Class oDDJJF2002

    ''' <summary>
    ''' Cleared at the start of every CALCULOS_F2002 run and set True only when one of the two
    ''' consistency checks fails; CALCULOS_F2002 returns its negation, so callers can use either.
    ''' </summary>
    Public Shared ERRORR As Boolean

    ''' <summary>
    ''' Recreated and filled with CODIGO and DESCRIPCION of the current CUIT's activities at the
    ''' start of each calculation; row descriptions in the sales tables come from oTABLA_ACTIVIDADES
    ''' instead of this table.
    ''' </summary>
    Public Shared dtTABLA_ACTIVIDADES As DataSetListados_ddjj_IVA_F2002.TABLA_ACTIVIDADESDataTable
    ''' <summary>
    ''' Sales rows whose voucher type has SIGNO other than -1, grouped by activity, responsible
    ''' group and IVA rate, with amounts kept as stored; bound to the DEBITOS_FISCALES subreport and
    ''' summed as positive in EvaluaConsistenciaVentas.
    ''' </summary>
    Public Shared dtFACTURAS_VENTA As DataSetListados_ddjj_IVA_F2002.FACTURAS_VENTADataTable
    ''' <summary>
    ''' Uses the FACTURAS_VENTA schema but holds credit-note rows (SIGNO = -1) with every amount
    ''' negated, so a note of 100 is stored as -100; EvaluaConsistenciaVentas subtracts these rows,
    ''' which adds the magnitudes back.
    ''' </summary>
    Public Shared dtNOTAS_CREDITO_VENTA As DataSetListados_ddjj_IVA_F2002.FACTURAS_VENTADataTable
    ''' <summary>
    ''' Purchase rows with SIGNO other than -1 and rates other than 5, 6, 0 and
    ''' RNI_EXIMIDO_0_PORCIENTO, grouped by credit type and rate description; bound to the
    ''' CREDITOS_FISCALES subreport.
    ''' </summary>
    Public Shared dtFACTURAS_COMPRA As DataSetListados_ddjj_IVA_F2002.FACTURAS_COMPRADataTable
    ''' <summary>
    ''' Same schema as dtFACTURAS_COMPRA but filled from SIGNO = -1 purchases of every rate, with
    ''' TOTAL_GRAVADO and TOTAL_IVA_COMPUTABLE negated; bound to the RESTITUCION_CREDITOS_FISCALES
    ''' subreport.
    ''' </summary>
    Public Shared dtNOTAS_CREDITO_COMPRA As DataSetListados_ddjj_IVA_F2002.FACTURAS_COMPRADataTable
    ''' <summary>
    ''' Holds at most two rows, one for purchases from non-RESP_INSCR suppliers and one for
    ''' RESP_INSCR suppliers, each added only when its combined amount is not zero.
    ''' </summary>
    Public Shared dtFACTURAS_COMPRA_NO_GRAVADAS As DataSetListados_ddjj_IVA_F2002.FACTURAS_COMPRA_NO_GRAVADASDataTable
    ''' <summary>
    ''' Summary lines built after the connection closes, from the seven shared totals; rows exist
    ''' only for totals other than zero.
    ''' </summary>
    Public Shared dtRESUMEN As DataSetListados_ddjj_IVA_F2002.RESUMENDataTable

    '' GRABADOS POR CODIGO EN VAR
    Public Shared total_debitos_fiscales As Decimal = 0
    ''' <summary>
    ''' Every total is reset to 0 at the start of CALCULOS_F2002 and read when building dtRESUMEN.
    ''' This one adds the un-negated IVA of purchase credit notes, so it stays positive while the
    ''' matching detail rows are negative.
    ''' </summary>
    Public Shared total_restitucion_credigo_fiscal_computable As Decimal = 0
    ''' <summary>
    ''' Sum of TOTAL_IVA_COMPUTABLE over the dtFACTURAS_COMPRA rows, read back from each row after a
    ''' null sum has been replaced by 0.
    ''' </summary>
    Public Shared total_creditos_fiscales_computable As Decimal = 0
    ''' <summary>
    ''' First accumulated from the negated credit-note IVA of four blocks, then reassigned from a
    ''' single global query near the end of the calculation.
    ''' </summary>
    Public Shared total_restitucion_debito_fiscal As Decimal = 0
    ''' <summary>
    ''' Sum of the combined gravado, exento and no gravado amounts of the two non-zero rows added to
    ''' dtFACTURAS_COMPRA_NO_GRAVADAS.
    ''' </summary>
    Public Shared total_no_generan_credito_fiscal As Decimal = 0
    ''' <summary>
    ''' Taken from one SUM over COMPRAS_FACTURAS.IMPORTE_PERCEPCION_IVA for the month; stays 0 when
    ''' the sum is null.
    ''' </summary>
    Public Shared total_percepcion_iva_sufridas As Decimal = 0
    ''' <summary>
    ''' Taken from one SUM over the IVA retention rows of non-annulled treasury entries for the
    ''' month; stays 0 when the sum is null.
    ''' </summary>
    Public Shared total_retencion_iva_sufridas As Decimal = 0

    ''' <summary>
    ''' Rebuilds all shared tables and totals for a period. The period string is only read through
    ''' GetAnioPeriodo and GetMesPeriodo. Steps run in a fixed order on one open connection, and the
    ''' consistency checks run last because they read the filled tables. The token is checked once;
    ''' an exception from any query or conversion propagates to the caller and leaves the tables
    ''' partly filled. The method returns False, after showing a message, when a check fails.
    ''' </summary>
    Public Shared Function CALCULOS_F2002(ByVal periodo As String, ByVal progreso As System.IProgress(Of Double), ByVal cancelarToken As CancellationToken) As Boolean

        ' Divisor for the progress percentage. It must match the number of Report calls below, so
        ' the last one, 19 / 19 * 100, reaches exactly 100; step 1 reports about 5.26.
        Dim cantidad_pasos As Integer = 19

        ERRORR = False

        ' New table objects rather than Clear, so a second run never appends to the previous
        ' period's rows, and any reference a caller kept to an old table keeps the old data.
        dtFACTURAS_VENTA = New DataSetListados_ddjj_IVA_F2002.FACTURAS_VENTADataTable
        dtTABLA_ACTIVIDADES = New DataSetListados_ddjj_IVA_F2002.TABLA_ACTIVIDADESDataTable
        dtNOTAS_CREDITO_COMPRA = New DataSetListados_ddjj_IVA_F2002.FACTURAS_COMPRADataTable
        dtFACTURAS_COMPRA = New DataSetListados_ddjj_IVA_F2002.FACTURAS_COMPRADataTable
        dtNOTAS_CREDITO_VENTA = New DataSetListados_ddjj_IVA_F2002.FACTURAS_VENTADataTable
        dtFACTURAS_COMPRA_NO_GRAVADAS = New DataSetListados_ddjj_IVA_F2002.FACTURAS_COMPRA_NO_GRAVADASDataTable
        dtRESUMEN = New DataSetListados_ddjj_IVA_F2002.RESUMENDataTable

        ' Reset before any query, because the detail loops below add to these totals with += and
        ' would otherwise carry amounts over from an earlier call.
        total_debitos_fiscales = 0
        total_restitucion_credigo_fiscal_computable = 0
        total_creditos_fiscales_computable = 0
        total_restitucion_debito_fiscal = 0
        total_no_generan_credito_fiscal = 0
        total_percepcion_iva_sufridas = 0
        total_retencion_iva_sufridas = 0

        ' The argument passed to mDB.CADENA_CONEXION_SQLSERVER differs from the Integer.MinValue
        ' used by the other methods of this class. The connection stays open for every step up to
        ' the last progress report and closes before the summary rows are built.
        Using cn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(600))

            cn.Open()

            Dim SQLs As String

            ''DEBITOS FISCALES
            ''''ACTIVIDADES

            SQLs = "SELECT CODIGO, DESCRIPCION FROM TABLA_ACTIVIDADES WHERE REGISTRO_CUIT = " & mDB.REGISTRO_CUIT

            ' This adapter gets no CommandTimeout, so the SqlCommand default of 30 seconds
            ' applies, unlike the 600 seconds set on every later query.
            Using da As New SqlClient.SqlDataAdapter(selectCommandText:=SQLs, selectConnection:=cn)

                ' The named argument selects the Fill(DataTable) overload, loading straight into
                ' the typed table whose columns match CODIGO and DESCRIPCION.
                da.Fill(dataTable:=dtTABLA_ACTIVIDADES)

            End Using

            ''''SOLO CON GRAVADO PARA RESPONSABLES INSCRIPTOS
            SQLs = "SELECT VENTAS_FACTURAS_ITEMS.CODIGO_ACTIVIDAD, TABLA_ITEMS_VENTA.TIPO_PORCENTAJE_IVA AS TIPO_PORCENTAJE_IVA_NORMAL, VENTAS_FACTURAS_ITEMS.TIPO_PORCENTAJE_IVA, SUM(VENTAS_FACTURAS_ITEMS.IMPORTE_GRAVADO) AS TOTAL_GRAVADO, SUM(VENTAS_FACTURAS_ITEMS.IMPORTE_IVA) AS TOTAL_IVA, SUM(VENTAS_FACTURAS_ITEMS.IMPORTE_GRAVADO + VENTAS_FACTURAS_ITEMS.IMPORTE_IVA) AS TOTAL FROM VENTAS_FACTURAS_ITEMS INNER JOIN TABLA_ITEMS_VENTA ON TABLA_ITEMS_VENTA.REGISTRO_CUIT = VENTAS_FACTURAS_ITEMS.REGISTRO_CUIT AND TABLA_ITEMS_VENTA.CODIGO = VENTAS_FACTURAS_ITEMS.CODIGO INNER JOIN VENTAS_FACTURAS ON VENTAS_FACTURAS.REGISTRO_CUIT = VENTAS_FACTURAS_ITEMS.REGISTRO_CUIT AND VENTAS_FACTURAS.NUMERO_LOCAL = VENTAS_FACTURAS_ITEMS.NUMERO_LOCAL AND VENTAS_FACTURAS.REGISTRO = VENTAS_FACTURAS_ITEMS.REGISTRO INNER JOIN TIPOS_COMPROBANTE ON TIPOS_COMPROBANTE.TIPO = VENTAS_FACTURAS.TIPO_COMPROBANTE WHERE VENTAS_FACTURAS.TIPO_COMPROBANTE <> 1001 AND VENTAS_FACTURAS_ITEMS.REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & " AND VENTAS_FACTURAS.ANULADO = 0 AND YEAR(VENTAS_FACTURAS.FECHA) = " & GetAnioPeriodo(periodo) & " AND MONTH(VENTAS_FACTURAS.FECHA) = " & GetMesPeriodo(periodo) & " AND TIPOS_COMPROBANTE.SIGNO <> -1 AND VENTAS_FACTURAS_ITEMS.TIPO_PORCENTAJE_IVA = " & TiposPorcentajeIvaENUM.RNI_EXIMIDO_0_PORCIENTO & " AND VENTAS_FACTURAS_ITEMS.TIPO_PORCENTAJE_IVA <> TABLA_ITEMS_VENTA.TIPO_PORCENTAJE_IVA AND VENTAS_FACTURAS.CONDICION_IVA = " & TiposCondicionIvaENUM.RESP_INSCR & " GROUP BY VENTAS_FACTURAS_ITEMS.CODIGO_ACTIVIDAD, TABLA_ITEMS_VENTA.TIPO_PORCENTAJE_IVA, VENTAS_FACTURAS_ITEMS.TIPO_PORCENTAJE_IVA"

            ' Invoices to RESP_INSCR customers for items billed at RNI_EXIMIDO_0_PORCIENTO while
            ' their catalog item in TABLA_ITEMS_VENTA has a different rate. Grouping also by that
            ' catalog rate makes one row per activity and catalog rate, so the description can
            ' name it.
            Using da As New SqlClient.SqlDataAdapter(selectCommandText:=SQLs, selectConnection:=cn)

                ' 600 seconds per query, in seconds as SqlCommand.CommandTimeout measures it; the
                ' month's items are aggregated on the server, so a large period can take long.
                da.SelectCommand.CommandTimeout = 600
                Dim dt As New DataTable
                da.Fill(dt)

                ' One typed row per grouped result; an empty month adds nothing and leaves
                ' total_debitos_fiscales unchanged.
                For Each dr As DataRow In dt.Rows

                    Dim d As DataSetListados_ddjj_IVA_F2002.FACTURAS_VENTARow
                    d = dtFACTURAS_VENTA.NewFACTURAS_VENTARow

                    d.CODIGO_ACTIVIDAD = dr("codigo_actividad").ToString
                    ' A separate lookup call runs for each result row, not a join, so the cost
                    ' grows with the number of activity and rate groups.
                    d.DESCRIPCION_ACTIVIDAD = oTABLA_ACTIVIDADES.SELECT_DESCRIPCION(d.CODIGO_ACTIVIDAD)
                    d.TIPO_RESPONSABLE = TiposCondicionIvaENUM.RESP_INSCR ''1
                    d.TIPO_PORCENTAJE_IVA = TiposPorcentajeIvaENUM.RNI_EXIMIDO_0_PORCIENTO ''4
                    d.DESCRIPCION_TIPO_RESPONSABLE = "OPERACIONES CON RESPONSABLES INSCRIPTOS"
                    ' The fixed prefix is followed by the description of the catalog's normal
                    ' rate, read from TIPO_PORCENTAJE_IVA_NORMAL rather than from the billed rate.
                    d.DESCRIPCION_TIPO_PORCENTAJE_IVA = "0% DCTO 507/19 - IVA NORMAL " & oTIPOS_PORCENTAJE_IVA.SELECT_DESCRIPCION(CType(CByte(dr("TIPO_PORCENTAJE_IVA_NORMAL")), TiposPorcentajeIvaENUM))

                    d.TOTAL_GRAVADO = CDec(dr("TOTAL_GRAVADO"))
                    d.TOTAL_IVA = CDec(dr("TOTAL_IVA"))
                    d.TOTAL = CDec(dr("TOTAL"))

                    dtFACTURAS_VENTA.AddFACTURAS_VENTARow(d)

                    ' Running sum of detail IVA; it is overwritten later by the global debit
                    ' query, so the final debit figure does not depend on these additions.
                    total_debitos_fiscales += CDec(dr("TOTAL_IVA"))

                Next

            End Using

            ' Progress is a percentage, k / 19 * 100; for k = 1 it is 100 / 19, about 5.26.
            progreso.Report((1 / cantidad_pasos) * 100)
            ' This is the only cancellation check in the method; once past step 1, every remaining
            ' query runs to the end even if cancellation is requested.
            If cancelarToken.IsCancellationRequested Then
                cancelarToken.ThrowIfCancellationRequested()
            End If

            ''''SOLO SIN GRAVADO PARA RESPONSABLES INSCRIPTOS
            SQLs = "SELECT VENTAS_FACTURAS_ITEMS.CODIGO_ACTIVIDAD, VENTAS_FACTURAS_ITEMS.TIPO_PORCENTAJE_IVA, SUM(VENTAS_FACTURAS_ITEMS.IMPORTE_GRAVADO) AS TOTAL_GRAVADO, SUM(VENTAS_FACTURAS_ITEMS.IMPORTE_IVA) AS TOTAL_IVA, SUM(VENTAS_FACTURAS_ITEMS.IMPORTE_GRAVADO + VENTAS_FACTURAS_ITEMS.IMPORTE_IVA) AS TOTAL FROM VENTAS_FACTURAS_ITEMS INNER JOIN TABLA_ITEMS_VENTA ON TABLA_ITEMS_VENTA.REGISTRO_CUIT = VENTAS_FACTURAS_ITEMS.REGISTRO_CUIT AND TABLA_ITEMS_VENTA.CODIGO = VENTAS_FACTURAS_ITEMS.CODIGO INNER JOIN VENTAS_FACTURAS ON VENTAS_FACTURAS.REGISTRO_CUIT = VENTAS_FACTURAS_ITEMS.REGISTRO_CUIT AND VENTAS_FACTURAS.NUMERO_LOCAL = VENTAS_FACTURAS_ITEMS.NUMERO_LOCAL AND VENTAS_FACTURAS.REGISTRO = VENTAS_FACTURAS_ITEMS.REGISTRO INNER JOIN TIPOS_COMPROBANTE ON TIPOS_COMPROBANTE.TIPO = VENTAS_FACTURAS.TIPO_COMPROBANTE WHERE VENTAS_FACTURAS.TIPO_COMPROBANTE <> 1001 AND VENTAS_FACTURAS_ITEMS.REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & " AND VENTAS_FACTURAS.ANULADO = 0 AND YEAR(VENTAS_FACTURAS.FECHA) = " & GetAnioPeriodo(periodo) & " AND MONTH(VENTAS_FACTURAS.FECHA) = " & GetMesPeriodo(periodo) & " AND TIPOS_COMPROBANTE.SIGNO <> -1 AND NOT (VENTAS_FACTURAS_ITEMS.TIPO_PORCENTAJE_IVA = " & TiposPorcentajeIvaENUM.RNI_EXIMIDO_0_PORCIENTO & " AND VENTAS_FACTURAS_ITEMS.TIPO_PORCENTAJE_IVA <> TABLA_ITEMS_VENTA.TIPO_PORCENTAJE_IVA) AND VENTAS_FACTURAS_ITEMS.TIPO_PORCENTAJE_IVA <> 5 AND VENTAS_FACTURAS_ITEMS.TIPO_PORCENTAJE_IVA <> 6 AND VENTAS_FACTURAS_ITEMS.TIPO_PORCENTAJE_IVA <> " & TiposPorcentajeIvaENUM.RNI_EXIMIDO_0_PORCIENTO & " AND VENTAS_FACTURAS_ITEMS.TIPO_PORCENTAJE_IVA <> 0 AND VENTAS_FACTURAS.CONDICION_IVA = " & TiposCondicionIvaENUM.RESP_INSCR & " GROUP BY VENTAS_FACTURAS_ITEMS.CODIGO_ACTIVIDAD, VENTAS_FACTURAS_ITEMS.TIPO_PORCENTAJE_IVA"

            ' The complement of step 1 for RESP_INSCR customers. The NOT (...) drops the re-rated
            ' items counted above, and the rates 5, 6, 0 and RNI_EXIMIDO_0_PORCIENTO are left out,
            ' so they appear only in the non-taxed block. Rows group by activity and billed rate.
            Using da As New SqlClient.SqlDataAdapter(selectCommandText:=SQLs, selectConnection:=cn)

                da.SelectCommand.CommandTimeout = 600
                Dim dt As New DataTable
                da.Fill(dt)

                For Each dr As DataRow In dt.Rows

                    Dim d As DataSetListados_ddjj_IVA_F2002.FACTURAS_VENTARow
                    d = dtFACTURAS_VENTA.NewFACTURAS_VENTARow

                    d.CODIGO_ACTIVIDAD = dr("codigo_actividad").ToString
                    d.DESCRIPCION_ACTIVIDAD = oTABLA_ACTIVIDADES.SELECT_DESCRIPCION(d.CODIGO_ACTIVIDAD)
                    d.TIPO_RESPONSABLE = TiposCondicionIvaENUM.RESP_INSCR
                    ' Unlike step 1, the rate is taken from the data; CByte assumes every stored
                    ' rate code fits in 0 to 255.
                    d.TIPO_PORCENTAJE_IVA = CByte(dr("TIPO_PORCENTAJE_IVA"))
                    d.DESCRIPCION_TIPO_RESPONSABLE = "OPERACIONES CON RESPONSABLES INSCRIPTOS"
                    ' No prefix here: the description is just the billed rate's own text.
                    d.DESCRIPCION_TIPO_PORCENTAJE_IVA = oTIPOS_PORCENTAJE_IVA.SELECT_DESCRIPCION(CType(CByte(dr("TIPO_PORCENTAJE_IVA")), TiposPorcentajeIvaENUM))
                    d.TOTAL_GRAVADO = CDec(dr("TOTAL_GRAVADO"))
                    d.TOTAL_IVA = CDec(dr("TOTAL_IVA"))
                    d.TOTAL = CDec(dr("TOTAL"))

                    dtFACTURAS_VENTA.AddFACTURAS_VENTARow(d)

                    total_debitos_fiscales += CDec(dr("TOTAL_IVA"))

                Next

            End Using

            progreso.Report((2 / cantidad_pasos) * 100)

            ''''SOLO CON GRAVADO PARA SUJETOS EXENTOS, NO ALCANZADOS Y CONSUMIDORES FINALES
            SQLs = "SELECT VENTAS_FACTURAS_ITEMS.CODIGO_ACTIVIDAD, TABLA_ITEMS_VENTA.TIPO_PORCENTAJE_IVA AS TIPO_PORCENTAJE_IVA_NORMAL, VENTAS_FACTURAS_ITEMS.TIPO_PORCENTAJE_IVA, SUM(VENTAS_FACTURAS_ITEMS.IMPORTE_GRAVADO) AS TOTAL_GRAVADO, SUM(VENTAS_FACTURAS_ITEMS.IMPORTE_IVA) AS TOTAL_IVA, SUM(VENTAS_FACTURAS_ITEMS.IMPORTE_GRAVADO + VENTAS_FACTURAS_ITEMS.IMPORTE_IVA) AS TOTAL FROM VENTAS_FACTURAS_ITEMS INNER JOIN TABLA_ITEMS_VENTA ON TABLA_ITEMS_VENTA.REGISTRO_CUIT = VENTAS_FACTURAS_ITEMS.REGISTRO_CUIT AND TABLA_ITEMS_VENTA.CODIGO = VENTAS_FACTURAS_ITEMS.CODIGO INNER JOIN VENTAS_FACTURAS ON VENTAS_FACTURAS.REGISTRO_CUIT = VENTAS_FACTURAS_ITEMS.REGISTRO_CUIT AND VENTAS_FACTURAS.NUMERO_LOCAL = VENTAS_FACTURAS_ITEMS.NUMERO_LOCAL AND VENTAS_FACTURAS.REGISTRO = VENTAS_FACTURAS_ITEMS.REGISTRO INNER JOIN TIPOS_COMPROBANTE ON TIPOS_COMPROBANTE.TIPO = VENTAS_FACTURAS.TIPO_COMPROBANTE WHERE VENTAS_FACTURAS.TIPO_COMPROBANTE <> 1001 AND VENTAS_FACTURAS_ITEMS.REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & " AND VENTAS_FACTURAS.ANULADO = 0 AND YEAR(VENTAS_FACTURAS.FECHA) = " & GetAnioPeriodo(periodo) & " AND MONTH(VENTAS_FACTURAS.FECHA) = " & GetMesPeriodo(periodo) & " AND TIPOS_COMPROBANTE.SIGNO <> -1 AND VENTAS_FACTURAS_ITEMS.TIPO_PORCENTAJE_IVA = " & TiposPorcentajeIvaENUM.RNI_EXIMIDO_0_PORCIENTO & " AND VENTAS_FACTURAS_ITEMS.TIPO_PORCENTAJE_IVA <> TABLA_ITEMS_VENTA.TIPO_PORCENTAJE_IVA AND (VENTAS_FACTURAS.CONDICION_IVA = 5 OR VENTAS_FACTURAS.CONDICION_IVA = 3 OR VENTAS_FACTURAS.CONDICION_IVA = 6 OR VENTAS_FACTURAS.CONDICION_IVA = 7 OR VENTAS_FACTURAS.CONDICION_IVA = 11 OR VENTAS_FACTURAS.CONDICION_IVA = 12 OR VENTAS_FACTURAS.CONDICION_IVA = 13 OR VENTAS_FACTURAS.CONDICION_IVA = 8 OR VENTAS_FACTURAS.CONDICION_IVA = 9 OR VENTAS_FACTURAS.CONDICION_IVA = 4 ) GROUP BY VENTAS_FACTURAS_ITEMS.CODIGO_ACTIVIDAD, TABLA_ITEMS_VENTA.TIPO_PORCENTAJE_IVA, VENTAS_FACTURAS_ITEMS.TIPO_PORCENTAJE_IVA"

            ' Same selection as step 1 but for CONDICION_IVA in the explicit list 3, 4, 5, 6, 7,
            ' 8, 9, 11, 12 and 13; conditions outside this list, RESP_INSCR, 2 and 10, fall into
            ' no invoice block of this group.
            Using da As New SqlClient.SqlDataAdapter(selectCommandText:=SQLs, selectConnection:=cn)

                da.SelectCommand.CommandTimeout = 600
                Dim dt As New DataTable
                da.Fill(dt)

                For Each dr As DataRow In dt.Rows

                    Dim d As DataSetListados_ddjj_IVA_F2002.FACTURAS_VENTARow
                    d = dtFACTURAS_VENTA.NewFACTURAS_VENTARow

                    d.CODIGO_ACTIVIDAD = dr("codigo_actividad").ToString
                    d.DESCRIPCION_ACTIVIDAD = oTABLA_ACTIVIDADES.SELECT_DESCRIPCION(d.CODIGO_ACTIVIDAD)
                    ' The literal 2 groups these rows under one responsible heading in the report,
                    ' next to RESP_INSCR and the 3 used for the 2 and 10 conditions.
                    d.TIPO_RESPONSABLE = 2
                    d.TIPO_PORCENTAJE_IVA = CByte(dr("TIPO_PORCENTAJE_IVA"))
                    d.DESCRIPCION_TIPO_RESPONSABLE = "OPERACIONES CON CONSUMIDORES FINALES, EXENTOS Y NO ALCANZADOS"
                    d.DESCRIPCION_TIPO_PORCENTAJE_IVA = "0% DCTO 507/19 - IVA NORMAL " & oTIPOS_PORCENTAJE_IVA.SELECT_DESCRIPCION(CType(CByte(dr("TIPO_PORCENTAJE_IVA_NORMAL")), TiposPorcentajeIvaENUM))
                    d.TOTAL_GRAVADO = CDec(dr("TOTAL_GRAVADO"))
                    d.TOTAL_IVA = CDec(dr("TOTAL_IVA"))
                    d.TOTAL = CDec(dr("TOTAL"))

                    dtFACTURAS_VENTA.AddFACTURAS_VENTARow(d)

                    total_debitos_fiscales += CDec(dr("TOTAL_IVA"))

                Next

            End Using

            progreso.Report((3 / cantidad_pasos) * 100)

            ''''SOLO SIN GRAVADO PARA SUJETOS EXENTOS, NO ALCANZADOS Y CONSUMIDORES FINALES
            SQLs = "SELECT VENTAS_FACTURAS_ITEMS.CODIGO_ACTIVIDAD, VENTAS_FACTURAS_ITEMS.TIPO_PORCENTAJE_IVA, SUM(VENTAS_FACTURAS_ITEMS.IMPORTE_GRAVADO) AS TOTAL_GRAVADO, SUM(VENTAS_FACTURAS_ITEMS.IMPORTE_IVA) AS TOTAL_IVA, SUM(VENTAS_FACTURAS_ITEMS.IMPORTE_GRAVADO + VENTAS_FACTURAS_ITEMS.IMPORTE_IVA) AS TOTAL FROM VENTAS_FACTURAS_ITEMS INNER JOIN TABLA_ITEMS_VENTA ON TABLA_ITEMS_VENTA.REGISTRO_CUIT = VENTAS_FACTURAS_ITEMS.REGISTRO_CUIT AND TABLA_ITEMS_VENTA.CODIGO = VENTAS_FACTURAS_ITEMS.CODIGO INNER JOIN VENTAS_FACTURAS ON VENTAS_FACTURAS.REGISTRO_CUIT = VENTAS_FACTURAS_ITEMS.REGISTRO_CUIT AND VENTAS_FACTURAS.NUMERO_LOCAL = VENTAS_FACTURAS_ITEMS.NUMERO_LOCAL AND VENTAS_FACTURAS.REGISTRO = VENTAS_FACTURAS_ITEMS.REGISTRO INNER JOIN TIPOS_COMPROBANTE ON TIPOS_COMPROBANTE.TIPO = VENTAS_FACTURAS.TIPO_COMPROBANTE WHERE VENTAS_FACTURAS.TIPO_COMPROBANTE <> 1001 AND VENTAS_FACTURAS_ITEMS.REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & " AND VENTAS_FACTURAS.ANULADO = 0 AND YEAR(VENTAS_FACTURAS.FECHA) = " & GetAnioPeriodo(periodo) & " AND MONTH(VENTAS_FACTURAS.FECHA) = " & GetMesPeriodo(periodo) & " AND TIPOS_COMPROBANTE.SIGNO <> -1 AND NOT (VENTAS_FACTURAS_ITEMS.TIPO_PORCENTAJE_IVA = " & TiposPorcentajeIvaENUM.RNI_EXIMIDO_0_PORCIENTO & " AND VENTAS_FACTURAS_ITEMS.TIPO_PORCENTAJE_IVA <> TABLA_ITEMS_VENTA.TIPO_PORCENTAJE_IVA) AND VENTAS_FACTURAS_ITEMS.TIPO_PORCENTAJE_IVA <> 5 AND VENTAS_FACTURAS_ITEMS.TIPO_PORCENTAJE_IVA <> 6 AND VENTAS_FACTURAS_ITEMS.TIPO_PORCENTAJE_IVA <> " & TiposPorcentajeIvaENUM.RNI_EXIMIDO_0_PORCIENTO & " AND VENTAS_FACTURAS_ITEMS.TIPO_PORCENTAJE_IVA <> 0 AND (VENTAS_FACTURAS.CONDICION_IVA = 5 OR VENTAS_FACTURAS.CONDICION_IVA = 3 OR VENTAS_FACTURAS.CONDICION_IVA = 6 OR VENTAS_FACTURAS.CONDICION_IVA = 7 OR VENTAS_FACTURAS.CONDICION_IVA = 11 OR VENTAS_FACTURAS.CONDICION_IVA = 12 OR VENTAS_FACTURAS.CONDICION_IVA = 13 OR VENTAS_FACTURAS.CONDICION_IVA = 8 OR VENTAS_FACTURAS.CONDICION_IVA = 9 OR VENTAS_FACTURAS.CONDICION_IVA = 4 ) GROUP BY VENTAS_FACTURAS_ITEMS.CODIGO_ACTIVIDAD, VENTAS_FACTURAS_ITEMS.TIPO_PORCENTAJE_IVA"

            ' Complement of step 3 for the same list of conditions, with the same rate exclusions
            ' as step 2.
            Using da As New SqlClient.SqlDataAdapter(selectCommandText:=SQLs, selectConnection:=cn)

                da.SelectCommand.CommandTimeout = 600
                Dim dt As New DataTable
                da.Fill(dt)

                For Each dr As DataRow In dt.Rows

                    Dim d As DataSetListados_ddjj_IVA_F2002.FACTURAS_VENTARow
                    d = dtFACTURAS_VENTA.NewFACTURAS_VENTARow

                    d.CODIGO_ACTIVIDAD = dr("codigo_actividad").ToString
                    d.DESCRIPCION_ACTIVIDAD = oTABLA_ACTIVIDADES.SELECT_DESCRIPCION(d.CODIGO_ACTIVIDAD)
                    d.TIPO_RESPONSABLE = 2
                    d.TIPO_PORCENTAJE_IVA = CByte(dr("TIPO_PORCENTAJE_IVA"))
                    d.DESCRIPCION_TIPO_RESPONSABLE = "OPERACIONES CON CONSUMIDORES FINALES, EXENTOS Y NO ALCANZADOS"
                    d.DESCRIPCION_TIPO_PORCENTAJE_IVA = oTIPOS_PORCENTAJE_IVA.SELECT_DESCRIPCION(CType(CByte(dr("TIPO_PORCENTAJE_IVA")), TiposPorcentajeIvaENUM))
                    d.TOTAL_GRAVADO = CDec(dr("TOTAL_GRAVADO"))
                    d.TOTAL_IVA = CDec(dr("TOTAL_IVA"))
                    d.TOTAL = CDec(dr("TOTAL"))

                    dtFACTURAS_VENTA.AddFACTURAS_VENTARow(d)

                    total_debitos_fiscales += CDec(dr("TOTAL_IVA"))

                Next

            End Using

            progreso.Report((4 / cantidad_pasos) * 100)

            ''''SOLO CON GRAVADO PARA MONOTRIBUTISTAS 
            SQLs = "SELECT VENTAS_FACTURAS_ITEMS.CODIGO_ACTIVIDAD, TABLA_ITEMS_VENTA.TIPO_PORCENTAJE_IVA AS TIPO_PORCENTAJE_IVA_NORMAL, VENTAS_FACTURAS_ITEMS.TIPO_PORCENTAJE_IVA, SUM(VENTAS_FACTURAS_ITEMS.IMPORTE_GRAVADO) AS TOTAL_GRAVADO, SUM(VENTAS_FACTURAS_ITEMS.IMPORTE_IVA) AS TOTAL_IVA, SUM(VENTAS_FACTURAS_ITEMS.IMPORTE_GRAVADO + VENTAS_FACTURAS_ITEMS.IMPORTE_IVA) AS TOTAL FROM VENTAS_FACTURAS_ITEMS INNER JOIN TABLA_ITEMS_VENTA ON TABLA_ITEMS_VENTA.REGISTRO_CUIT = VENTAS_FACTURAS_ITEMS.REGISTRO_CUIT AND TABLA_ITEMS_VENTA.CODIGO = VENTAS_FACTURAS_ITEMS.CODIGO INNER JOIN VENTAS_FACTURAS ON VENTAS_FACTURAS.REGISTRO_CUIT = VENTAS_FACTURAS_ITEMS.REGISTRO_CUIT AND VENTAS_FACTURAS.NUMERO_LOCAL = VENTAS_FACTURAS_ITEMS.NUMERO_LOCAL AND VENTAS_FACTURAS.REGISTRO = VENTAS_FACTURAS_ITEMS.REGISTRO INNER JOIN TIPOS_COMPROBANTE ON TIPOS_COMPROBANTE.TIPO = VENTAS_FACTURAS.TIPO_COMPROBANTE WHERE VENTAS_FACTURAS.TIPO_COMPROBANTE <> 1001 AND VENTAS_FACTURAS_ITEMS.REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & " AND VENTAS_FACTURAS.ANULADO = 0 AND YEAR(VENTAS_FACTURAS.FECHA) = " & GetAnioPeriodo(periodo) & " AND MONTH(VENTAS_FACTURAS.FECHA) = " & GetMesPeriodo(periodo) & " AND TIPOS_COMPROBANTE.SIGNO <> -1 AND VENTAS_FACTURAS_ITEMS.TIPO_PORCENTAJE_IVA = " & TiposPorcentajeIvaENUM.RNI_EXIMIDO_0_PORCIENTO & " AND VENTAS_FACTURAS_ITEMS.TIPO_PORCENTAJE_IVA <> TABLA_ITEMS_VENTA.TIPO_PORCENTAJE_IVA AND (VENTAS_FACTURAS.CONDICION_IVA = 2 OR VENTAS_FACTURAS.CONDICION_IVA = 10) GROUP BY VENTAS_FACTURAS_ITEMS.CODIGO_ACTIVIDAD, TABLA_ITEMS_VENTA.TIPO_PORCENTAJE_IVA, VENTAS_FACTURAS_ITEMS.TIPO_PORCENTAJE_IVA"

            ' Re-rated items, as in step 1, for CONDICION_IVA 2 or 10 only.
            Using da As New SqlClient.SqlDataAdapter(selectCommandText:=SQLs, selectConnection:=cn)

                da.SelectCommand.CommandTimeout = 600
                Dim dt As New DataTable
                da.Fill(dt)

                For Each dr As DataRow In dt.Rows

                    Dim d As DataSetListados_ddjj_IVA_F2002.FACTURAS_VENTARow
                    d = dtFACTURAS_VENTA.NewFACTURAS_VENTARow

                    d.CODIGO_ACTIVIDAD = dr("CODIGO_ACTIVIDAD").ToString
                    d.DESCRIPCION_ACTIVIDAD = oTABLA_ACTIVIDADES.SELECT_DESCRIPCION(d.CODIGO_ACTIVIDAD)
                    ' These rows carry TIPO_RESPONSABLE 3, the same value the non-taxed block
                    ' below uses; that block differs by TIPO_PORCENTAJE_IVA 0 and its own
                    ' description.
                    d.TIPO_RESPONSABLE = 3
                    d.TIPO_PORCENTAJE_IVA = CByte(dr("TIPO_PORCENTAJE_IVA"))
                    d.DESCRIPCION_TIPO_RESPONSABLE = "OPERACIONES CON RESPONSABLES MONOTRIBUTO"
                    d.DESCRIPCION_TIPO_PORCENTAJE_IVA = "0% DCTO 507/19 - IVA NORMAL " & oTIPOS_PORCENTAJE_IVA.SELECT_DESCRIPCION(CType(CByte(dr("TIPO_PORCENTAJE_IVA_NORMAL")), TiposPorcentajeIvaENUM))
                    d.TOTAL_GRAVADO = CDec(dr("TOTAL_GRAVADO"))
                    d.TOTAL_IVA = CDec(dr("TOTAL_IVA"))
                    d.TOTAL = CDec(dr("TOTAL"))

                    dtFACTURAS_VENTA.AddFACTURAS_VENTARow(d)

                    total_debitos_fiscales += CDec(dr("TOTAL_IVA"))

                Next

            End Using

            progreso.Report((5 / cantidad_pasos) * 100)

            ''''SOLO SIN GRAVADO PARA MONOTRIBUTISTAS
            SQLs = "SELECT VENTAS_FACTURAS_ITEMS.CODIGO_ACTIVIDAD, VENTAS_FACTURAS_ITEMS.TIPO_PORCENTAJE_IVA, SUM(VENTAS_FACTURAS_ITEMS.IMPORTE_GRAVADO) AS TOTAL_GRAVADO, SUM(VENTAS_FACTURAS_ITEMS.IMPORTE_IVA) AS TOTAL_IVA, SUM(VENTAS_FACTURAS_ITEMS.IMPORTE_GRAVADO + VENTAS_FACTURAS_ITEMS.IMPORTE_IVA) AS TOTAL FROM VENTAS_FACTURAS_ITEMS INNER JOIN TABLA_ITEMS_VENTA ON TABLA_ITEMS_VENTA.REGISTRO_CUIT = VENTAS_FACTURAS_ITEMS.REGISTRO_CUIT AND TABLA_ITEMS_VENTA.CODIGO = VENTAS_FACTURAS_ITEMS.CODIGO INNER JOIN VENTAS_FACTURAS ON VENTAS_FACTURAS.REGISTRO_CUIT = VENTAS_FACTURAS_ITEMS.REGISTRO_CUIT AND VENTAS_FACTURAS.NUMERO_LOCAL = VENTAS_FACTURAS_ITEMS.NUMERO_LOCAL AND VENTAS_FACTURAS.REGISTRO = VENTAS_FACTURAS_ITEMS.REGISTRO INNER JOIN TIPOS_COMPROBANTE ON TIPOS_COMPROBANTE.TIPO = VENTAS_FACTURAS.TIPO_COMPROBANTE WHERE VENTAS_FACTURAS.TIPO_COMPROBANTE <> 1001 AND VENTAS_FACTURAS_ITEMS.REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & " AND VENTAS_FACTURAS.ANULADO = 0 AND YEAR(VENTAS_FACTURAS.FECHA) = " & GetAnioPeriodo(periodo) & " AND MONTH(VENTAS_FACTURAS.FECHA) = " & GetMesPeriodo(periodo) & " AND TIPOS_COMPROBANTE.SIGNO <> -1 AND NOT (VENTAS_FACTURAS_ITEMS.TIPO_PORCENTAJE_IVA = " & TiposPorcentajeIvaENUM.RNI_EXIMIDO_0_PORCIENTO & " AND VENTAS_FACTURAS_ITEMS.TIPO_PORCENTAJE_IVA <> TABLA_ITEMS_VENTA.TIPO_PORCENTAJE_IVA) AND VENTAS_FACTURAS_ITEMS.TIPO_PORCENTAJE_IVA <> 5 AND VENTAS_FACTURAS_ITEMS.TIPO_PORCENTAJE_IVA <> 6 AND VENTAS_FACTURAS_ITEMS.TIPO_PORCENTAJE_IVA <> " & TiposPorcentajeIvaENUM.RNI_EXIMIDO_0_PORCIENTO & " AND VENTAS_FACTURAS_ITEMS.TIPO_PORCENTAJE_IVA <> 0 AND (VENTAS_FACTURAS.CONDICION_IVA = 2 OR VENTAS_FACTURAS.CONDICION_IVA = 10) GROUP BY VENTAS_FACTURAS_ITEMS.CODIGO_ACTIVIDAD, VENTAS_FACTURAS_ITEMS.TIPO_PORCENTAJE_IVA"

            ' Complement of step 5 for conditions 2 and 10, with the same rate exclusions as steps
            ' 2 and 4.
            Using da As New SqlClient.SqlDataAdapter(selectCommandText:=SQLs, selectConnection:=cn)

                da.SelectCommand.CommandTimeout = 600
                Dim dt As New DataTable
                da.Fill(dt)

                For Each dr As DataRow In dt.Rows

                    Dim d As DataSetListados_ddjj_IVA_F2002.FACTURAS_VENTARow
                    d = dtFACTURAS_VENTA.NewFACTURAS_VENTARow

                    d.CODIGO_ACTIVIDAD = dr("CODIGO_ACTIVIDAD").ToString
                    d.DESCRIPCION_ACTIVIDAD = oTABLA_ACTIVIDADES.SELECT_DESCRIPCION(d.CODIGO_ACTIVIDAD)
                    d.TIPO_RESPONSABLE = 3
                    d.TIPO_PORCENTAJE_IVA = CByte(dr("TIPO_PORCENTAJE_IVA"))
                    d.DESCRIPCION_TIPO_RESPONSABLE = "OPERACIONES CON RESPONSABLES MONOTRIBUTO"
                    d.DESCRIPCION_TIPO_PORCENTAJE_IVA = oTIPOS_PORCENTAJE_IVA.SELECT_DESCRIPCION(CType(CByte(dr("TIPO_PORCENTAJE_IVA")), TiposPorcentajeIvaENUM))
                    d.TOTAL_GRAVADO = CDec(dr("TOTAL_GRAVADO"))
                    d.TOTAL_IVA = CDec(dr("TOTAL_IVA"))
                    d.TOTAL = CDec(dr("TOTAL"))

                    dtFACTURAS_VENTA.AddFACTURAS_VENTARow(d)

                    total_debitos_fiscales += CDec(dr("TOTAL_IVA"))

                Next

            End Using

            progreso.Report((6 / cantidad_pasos) * 100)

            ''''''' VENTAS OPERACIONES NO GRAVADAS Y EXENTAS  

            SQLs = "SELECT VENTAS_FACTURAS_ITEMS.CODIGO_ACTIVIDAD, SUM(CASE WHEN VENTAS_FACTURAS_ITEMS.TIPO_PORCENTAJE_IVA = 5 OR VENTAS_FACTURAS_ITEMS.TIPO_PORCENTAJE_IVA = 6 OR VENTAS_FACTURAS_ITEMS.TIPO_PORCENTAJE_IVA = " & TiposPorcentajeIvaENUM.RNI_EXIMIDO_0_PORCIENTO & " THEN VENTAS_FACTURAS_ITEMS.IMPORTE_GRAVADO ELSE 0 END) AS TOTAL_GRAVADO, SUM(VENTAS_FACTURAS_ITEMS.IMPORTE_EXENTO) AS TOTAL_EXENTO, SUM(VENTAS_FACTURAS_ITEMS.IMPORTE_NO_GRAVADO) AS TOTAL_NO_GRAVADO FROM VENTAS_FACTURAS_ITEMS INNER JOIN VENTAS_FACTURAS ON VENTAS_FACTURAS.REGISTRO_CUIT = VENTAS_FACTURAS_ITEMS.REGISTRO_CUIT AND VENTAS_FACTURAS.NUMERO_LOCAL = VENTAS_FACTURAS_ITEMS.NUMERO_LOCAL AND VENTAS_FACTURAS.REGISTRO = VENTAS_FACTURAS_ITEMS.REGISTRO INNER JOIN TABLA_ITEMS_VENTA ON TABLA_ITEMS_VENTA.REGISTRO_CUIT = VENTAS_FACTURAS_ITEMS.REGISTRO_CUIT AND TABLA_ITEMS_VENTA.CODIGO = VENTAS_FACTURAS_ITEMS.CODIGO INNER JOIN TIPOS_COMPROBANTE ON TIPOS_COMPROBANTE.TIPO = VENTAS_FACTURAS.TIPO_COMPROBANTE WHERE VENTAS_FACTURAS.TIPO_COMPROBANTE <> 1001 AND VENTAS_FACTURAS.REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & " AND VENTAS_FACTURAS.ANULADO = 0 AND YEAR(VENTAS_FACTURAS.FECHA) = " & GetAnioPeriodo(periodo) & " AND MONTH(VENTAS_FACTURAS.FECHA) = " & GetMesPeriodo(periodo) & " AND NOT (VENTAS_FACTURAS_ITEMS.TIPO_PORCENTAJE_IVA = " & TiposPorcentajeIvaENUM.RNI_EXIMIDO_0_PORCIENTO & " AND VENTAS_FACTURAS_ITEMS.TIPO_PORCENTAJE_IVA <> TABLA_ITEMS_VENTA.TIPO_PORCENTAJE_IVA) GROUP BY VENTAS_FACTURAS_ITEMS.CODIGO_ACTIVIDAD"


            ' One row per activity summing exento and no gravado amounts, plus the gravado amount
            ' of items at rates 5, 6 and RNI_EXIMIDO_0_PORCIENTO. The NOT (...) keeps
            ' RNI_EXIMIDO_0_PORCIENTO items only when their catalog rate is the same. There is no
            ' SIGNO or CONDICION_IVA filter, so credit-note items are summed with their stored
            ' amounts.
            Using da As New SqlClient.SqlDataAdapter(selectCommandText:=SQLs, selectConnection:=cn)

                da.SelectCommand.CommandTimeout = 600
                Dim dt As New DataTable
                da.Fill(dt)

                For Each dr As DataRow In dt.Rows

                    ' Activities whose three sums add to 0 are skipped; e.g. exento 100 and no
                    ' gravado -100 cancel out and produce no row.
                    If CDec(dr("TOTAL_GRAVADO")) + CDec(dr("TOTAL_EXENTO")) + CDec(dr("TOTAL_NO_GRAVADO")) <> 0 Then

                        Dim d As DataSetListados_ddjj_IVA_F2002.FACTURAS_VENTARow
                        d = dtFACTURAS_VENTA.NewFACTURAS_VENTARow

                        d.CODIGO_ACTIVIDAD = dr("CODIGO_ACTIVIDAD").ToString
                        d.DESCRIPCION_ACTIVIDAD = oTABLA_ACTIVIDADES.SELECT_DESCRIPCION(d.CODIGO_ACTIVIDAD)
                        ' TIPO_PORCENTAJE_IVA 0 and an empty rate description set these rows apart
                        ' from the rated ones under the same TIPO_RESPONSABLE.
                        d.TIPO_RESPONSABLE = 3
                        d.TIPO_PORCENTAJE_IVA = 0
                        d.DESCRIPCION_TIPO_RESPONSABLE = "OPERACIONES NO GRAVADAS Y EXENTAS"
                        d.DESCRIPCION_TIPO_PORCENTAJE_IVA = ""
                        ' TOTAL_GRAVADO and TOTAL both hold the combined amount with IVA 0; e.g.
                        ' gravado 0, exento 100 and no gravado 50 give 150 in both, and nothing is
                        ' added to total_debitos_fiscales.
                        d.TOTAL_GRAVADO = CDec(dr("TOTAL_GRAVADO")) + CDec(dr("TOTAL_EXENTO")) + CDec(dr("TOTAL_NO_GRAVADO"))
                        d.TOTAL_IVA = 0
                        d.TOTAL = CDec(dr("TOTAL_GRAVADO")) + CDec(dr("TOTAL_EXENTO")) + CDec(dr("TOTAL_NO_GRAVADO"))

                        dtFACTURAS_VENTA.AddFACTURAS_VENTARow(d)

                    End If

                Next

            End Using

            progreso.Report((7 / cantidad_pasos) * 100)

            '''FACTURAS DE COMPRA INTERNAS CON SIGNO NEGATIVO (RESTITUCION DE CREDITO FISCAL)
            Dim sq As String
            ' Inner query exposing one row per purchase item. Items whose TIPO_CONCEPTO is 1 get
            ' credit type 1; all others take the type of their expense concept through a LEFT
            ' JOIN, which yields NULL when the concept is missing. The INNER JOIN on
            ' TIPOS_PORCENTAJE_IVA drops items whose rate has no catalog row.
            sq = "SELECT COMPRAS_FACTURAS.TIPO_COMPROBANTE, TIPOS_COMPROBANTE.SIGNO, COMPRAS_FACTURAS_ITEMS.REGISTRO_CUIT, TIPOS_PORCENTAJE_IVA.DESCRIPCION AS DESCRIPCION_TIPO_PORCENTAJE_IVA, COMPRAS_FACTURAS_ITEMS.IMPORTE_GRAVADO, COMPRAS_FACTURAS_ITEMS.IMPORTE_IVA_COMPUTABLE, COMPRAS_FACTURAS.FECHA_CONTABLE, CASE WHEN COMPRAS_FACTURAS_ITEMS.TIPO_CONCEPTO = 1 THEN 1 ELSE TABLA_CONCEPTOS_GASTOS.TIPO_CREDITO_FISCAL_IVA END AS TIPO_CREDITO_FISCAL_IVA, COMPRAS_FACTURAS.ANULADO FROM COMPRAS_FACTURAS_ITEMS INNER JOIN COMPRAS_FACTURAS ON COMPRAS_FACTURAS.REGISTRO_CUIT = COMPRAS_FACTURAS_ITEMS.REGISTRO_CUIT AND COMPRAS_FACTURAS.REGISTRO = COMPRAS_FACTURAS_ITEMS.REGISTRO INNER JOIN TIPOS_PORCENTAJE_IVA ON TIPO = COMPRAS_FACTURAS_ITEMS.TIPO_PORCENTAJE_IVA LEFT JOIN TABLA_CONCEPTOS_GASTOS ON TABLA_CONCEPTOS_GASTOS.REGISTRO_CUIT = COMPRAS_FACTURAS_ITEMS.REGISTRO_CUIT AND TABLA_CONCEPTOS_GASTOS.CODIGO = COMPRAS_FACTURAS_ITEMS.CODIGO INNER JOIN TIPOS_COMPROBANTE ON TIPOS_COMPROBANTE.TIPO = COMPRAS_FACTURAS.TIPO_COMPROBANTE"

            ' The outer query filters on the inner query's columns and groups by credit type and
            ' rate description. Only SIGNO = -1 vouchers are kept, with no rate exclusion, unlike
            ' the positive purchases below.
            SQLs = "SELECT TIPO_CREDITO_FISCAL_IVA, DESCRIPCION_TIPO_PORCENTAJE_IVA, SUM(IMPORTE_GRAVADO) AS TOTAL_GRAVADO, SUM(IMPORTE_IVA_COMPUTABLE) AS TOTAL_IVA_COMPUTABLE FROM (" & sq & ") AS SUBSQL WHERE TIPO_COMPROBANTE <> 1001 AND TIPO_COMPROBANTE <> 2001 AND REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & " AND ANULADO = 0 AND YEAR(FECHA_CONTABLE) = " & GetAnioPeriodo(periodo) & " AND MONTH(FECHA_CONTABLE) = " & GetMesPeriodo(periodo) & " AND SIGNO = -1 GROUP BY TIPO_CREDITO_FISCAL_IVA, DESCRIPCION_TIPO_PORCENTAJE_IVA"

            ' Credit-type and rate groups of purchase credit notes for the month, booked by
            ' FECHA_CONTABLE instead of the invoice date used for sales.
            Using da As New SqlClient.SqlDataAdapter(selectCommandText:=SQLs, selectConnection:=cn)

                da.SelectCommand.CommandTimeout = 600
                Dim dt As New DataTable
                da.Fill(dt)

                For Each dr As DataRow In dt.Rows

                    Dim d As DataSetListados_ddjj_IVA_F2002.FACTURAS_COMPRARow
                    d = dtNOTAS_CREDITO_COMPRA.NewFACTURAS_COMPRARow

                    ' The same column feeds the byte code and, through CShort, the description
                    ' lookup in oTIPOS_CREDITO_FISCAL_IVA.
                    d.TIPO_CREDITO = CByte(dr("tipo_credito_fiscal_iva"))
                    d.DESCRIPCION_TIPO_CREDITO = oTIPOS_CREDITO_FISCAL_IVA.SELECT_TIPO_CREDITO_FISCAL_IVA_DESCRIPCION(CShort(dr("tipo_credito_fiscal_iva")))
                    d.DESCRIPCION_TIPO_PORCENTAJE_IVA = dr("descripcion_tipo_porcentaje_iva").ToString

                    ' Negated so the restitution section shows negative amounts; e.g. a note with
                    ' gravado 1000 and IVA 210 is stored as -1000 and -210.
                    d.TOTAL_GRAVADO = -CDec(dr("TOTAL_GRAVADO"))
                    ' SUM returns NULL when every IMPORTE_IVA_COMPUTABLE in the group is NULL; the
                    ' row then gets 0.
                    If Not IsDBNull(dr("TOTAL_IVA_COMPUTABLE")) Then
                        d.TOTAL_IVA_COMPUTABLE = -CDec(dr("TOTAL_IVA_COMPUTABLE"))
                    Else
                        d.TOTAL_IVA_COMPUTABLE = 0
                    End If

                    dtNOTAS_CREDITO_COMPRA.AddFACTURAS_COMPRARow(d)

                    ' Adds the positive sum from the query, so
                    ' total_restitucion_credigo_fiscal_computable grows by 210 for the note above
                    ' while the row holds -210.
                    total_restitucion_credigo_fiscal_computable += CDec(dr("TOTAL_IVA_COMPUTABLE"))

                Next

            End Using

            progreso.Report((8 / cantidad_pasos) * 100)

            ''''Solo las facturas con tasas de IVA distinta a: 0% Credito fiscal, dispensados, iva no computable, no gravados, 5%, 27% de sujeto monotributista, sujeto exento, actividad no alcanzada, etc.
            sq = "SELECT COMPRAS_FACTURAS.TIPO_COMPROBANTE, COMPRAS_FACTURAS.REGISTRO_CUIT, TIPOS_COMPROBANTE.SIGNO, COMPRAS_FACTURAS.CONDICION_IVA, TIPOS_PORCENTAJE_IVA.DESCRIPCION AS DESCRIPCION_TIPO_PORCENTAJE_IVA, COMPRAS_FACTURAS.FECHA_CONTABLE, COMPRAS_FACTURAS_ITEMS.IMPORTE_GRAVADO, COMPRAS_FACTURAS_ITEMS.TIPO_PORCENTAJE_IVA, COMPRAS_FACTURAS_ITEMS.IMPORTE_IVA_COMPUTABLE, CASE WHEN COMPRAS_FACTURAS_ITEMS.TIPO_CONCEPTO = 1 THEN 1 ELSE TABLA_CONCEPTOS_GASTOS.TIPO_CREDITO_FISCAL_IVA END AS TIPO_CREDITO_FISCAL_IVA, COMPRAS_FACTURAS.ANULADO FROM COMPRAS_FACTURAS_ITEMS INNER JOIN COMPRAS_FACTURAS ON COMPRAS_FACTURAS.REGISTRO_CUIT = COMPRAS_FACTURAS_ITEMS.REGISTRO_CUIT AND COMPRAS_FACTURAS.REGISTRO = COMPRAS_FACTURAS_ITEMS.REGISTRO LEFT JOIN TIPOS_COMPROBANTE ON TIPOS_COMPROBANTE.TIPO = COMPRAS_FACTURAS.TIPO_COMPROBANTE LEFT JOIN TIPOS_PORCENTAJE_IVA ON TIPOS_PORCENTAJE_IVA.TIPO = COMPRAS_FACTURAS_ITEMS.TIPO_PORCENTAJE_IVA LEFT JOIN TABLA_CONCEPTOS_GASTOS ON TABLA_CONCEPTOS_GASTOS.REGISTRO_CUIT = COMPRAS_FACTURAS_ITEMS.REGISTRO_CUIT AND TABLA_CONCEPTOS_GASTOS.CODIGO = COMPRAS_FACTURAS_ITEMS.CODIGO WHERE COMPRAS_FACTURAS_ITEMS.TIPO_PORCENTAJE_IVA <> 5 AND COMPRAS_FACTURAS_ITEMS.TIPO_PORCENTAJE_IVA <> 6 AND COMPRAS_FACTURAS_ITEMS.TIPO_PORCENTAJE_IVA <> " & TiposPorcentajeIvaENUM.RNI_EXIMIDO_0_PORCIENTO & " AND COMPRAS_FACTURAS_ITEMS.TIPO_PORCENTAJE_IVA <> 0"

            ' The inner query here excludes items at rates 5, 6, 0 and RNI_EXIMIDO_0_PORCIENTO and
            ' LEFT JOINs the rate and voucher catalogs. The outer filter keeps SIGNO <> -1, so
            ' positive invoices land in dtFACTURAS_COMPRA.
            SQLs = "SELECT TIPO_CREDITO_FISCAL_IVA, DESCRIPCION_TIPO_PORCENTAJE_IVA, SUM(IMPORTE_GRAVADO) AS TOTAL_GRAVADO, SUM(IMPORTE_IVA_COMPUTABLE) AS TOTAL_IVA_COMPUTABLE FROM (" & sq & ") AS SUBSQL WHERE TIPO_COMPROBANTE <> 1001 AND TIPO_COMPROBANTE <> 2001 AND REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & " AND ANULADO = 0 AND YEAR(FECHA_CONTABLE) = " & GetAnioPeriodo(periodo) & " AND MONTH(FECHA_CONTABLE) = " & GetMesPeriodo(periodo) & " AND SIGNO <> -1 GROUP BY TIPO_CREDITO_FISCAL_IVA, DESCRIPCION_TIPO_PORCENTAJE_IVA"

            Using da As New SqlClient.SqlDataAdapter(selectCommandText:=SQLs, selectConnection:=cn)

                da.SelectCommand.CommandTimeout = 600
                Dim dt As New DataTable
                da.Fill(dt)

                For Each dr As DataRow In dt.Rows

                    Dim d As DataSetListados_ddjj_IVA_F2002.FACTURAS_COMPRARow
                    d = dtFACTURAS_COMPRA.NewFACTURAS_COMPRARow

                    ' Credit type and rate description form the grouping key, so each pair yields
                    ' exactly one row.
                    d.TIPO_CREDITO = CByte(dr("TIPO_CREDITO_FISCAL_IVA"))
                    d.DESCRIPCION_TIPO_CREDITO = oTIPOS_CREDITO_FISCAL_IVA.SELECT_TIPO_CREDITO_FISCAL_IVA_DESCRIPCION(CShort(dr("tipo_credito_fiscal_iva")))
                    d.DESCRIPCION_TIPO_PORCENTAJE_IVA = dr("descripcion_tipo_porcentaje_iva").ToString
                    d.TOTAL_GRAVADO = CDec(dr("TOTAL_GRAVADO"))
                    If Not IsDBNull(dr("TOTAL_IVA_COMPUTABLE")) Then
                        d.TOTAL_IVA_COMPUTABLE = CDec(dr("TOTAL_IVA_COMPUTABLE"))
                    Else
                        d.TOTAL_IVA_COMPUTABLE = 0
                    End If

                    ' Rows.Add on the typed row has the same effect as the AddFACTURAS_COMPRARow
                    ' call used elsewhere.
                    dtFACTURAS_COMPRA.Rows.Add(d)

                    ' Reads the value back from the typed row, so a null sum already replaced by 0
                    ' adds nothing.
                    total_creditos_fiscales_computable += CDec(d("TOTAL_IVA_COMPUTABLE"))

                Next

            End Using

            progreso.Report((9 / cantidad_pasos) * 100)

            ''FACTURAS DE COMPRA INTERNAS SIN CREDITO FISCAL
            ''''SUJETOS EXENTOS Y NO ALCANZADOS, MONOTRIBUTISTA Y CONSUMIDOR FINAL
            ''''''TASAS GRAVADAS 0%, NO GRAVADO, EXCENTO, NO ALCANZADO, IVA DISPENSASDOS Y BIENES NO COMPUTABLES TIPO D
            SQLs = "SELECT ISNULL(SUM(CASE WHEN COMPRAS_FACTURAS_ITEMS.TIPO_PORCENTAJE_IVA = 5 OR COMPRAS_FACTURAS_ITEMS.TIPO_PORCENTAJE_IVA = 6 OR COMPRAS_FACTURAS_ITEMS.TIPO_PORCENTAJE_IVA = " & TiposPorcentajeIvaENUM.RNI_EXIMIDO_0_PORCIENTO & " OR COMPRAS_FACTURAS_ITEMS.TIPO_PORCENTAJE_IVA = 0 THEN COMPRAS_FACTURAS_ITEMS.IMPORTE_GRAVADO ELSE 0 END), 0) AS TOTAL_GRAVADO, ISNULL(SUM(COMPRAS_FACTURAS_ITEMS.IMPORTE_EXENTO), 0) AS TOTAL_EXENTO, ISNULL(SUM(COMPRAS_FACTURAS_ITEMS.IMPORTE_NO_GRAVADO), 0) AS TOTAL_NO_GRAVADO FROM COMPRAS_FACTURAS_ITEMS INNER JOIN COMPRAS_FACTURAS ON COMPRAS_FACTURAS.REGISTRO_CUIT = COMPRAS_FACTURAS_ITEMS.REGISTRO_CUIT AND COMPRAS_FACTURAS.REGISTRO = COMPRAS_FACTURAS_ITEMS.REGISTRO WHERE COMPRAS_FACTURAS.TIPO_COMPROBANTE <> 1001 AND COMPRAS_FACTURAS.TIPO_COMPROBANTE <> 2001 AND COMPRAS_FACTURAS_ITEMS.REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & " AND COMPRAS_FACTURAS.ANULADO = 0 AND YEAR(COMPRAS_FACTURAS.FECHA_CONTABLE) = " & GetAnioPeriodo(periodo) & " AND MONTH(COMPRAS_FACTURAS.FECHA_CONTABLE) = " & GetMesPeriodo(periodo) & " AND COMPRAS_FACTURAS.CONDICION_IVA <> " & TiposCondicionIvaENUM.RESP_INSCR

            ' An aggregate with no GROUP BY always returns exactly one row, so Rows(0) exists even
            ' for an empty month. ISNULL turns empty sums into 0 before CDec. Only the gravado of
            ' rates 5, 6, RNI_EXIMIDO_0_PORCIENTO and 0 counts, plus all exento and no gravado
            ' amounts, from suppliers whose condition is not RESP_INSCR.
            Using da As New SqlClient.SqlDataAdapter(selectCommandText:=SQLs, selectConnection:=cn)

                da.SelectCommand.CommandTimeout = 600
                Dim dt As New DataTable
                da.Fill(dt)

                ' A zero combined amount adds no row; e.g. gravado 0, exento 300 and no gravado 20
                ' add one row of 320.
                If CDec(dt.Rows(0)("TOTAL_GRAVADO")) + CDec(dt.Rows(0)("TOTAL_EXENTO")) + CDec(dt.Rows(0)("TOTAL_NO_GRAVADO")) <> 0 Then

                    Dim dr As DataSetListados_ddjj_IVA_F2002.FACTURAS_COMPRA_NO_GRAVADASRow
                    dr = dtFACTURAS_COMPRA_NO_GRAVADAS.NewFACTURAS_COMPRA_NO_GRAVADASRow

                    dr.DESCRIPCION_OPERACION = "OPERACIONES CON SUJETOS EXENTOS, NO ALCANZADOS, MONOTRIBUTISTAS Y CONSUMIDORES FINALES"
                    dr.IMPORTE_TOTAL = CDec(dt.Rows(0)("TOTAL_GRAVADO")) + CDec(dt.Rows(0)("TOTAL_EXENTO")) + CDec(dt.Rows(0)("TOTAL_NO_GRAVADO"))

                    dtFACTURAS_COMPRA_NO_GRAVADAS.Rows.Add(dr)

                    ' The same combined figure goes into the shared total, so the total always
                    ' equals the sum of the IMPORTE_TOTAL values in the table.
                    total_no_generan_credito_fiscal += CDec(dt.Rows(0)("TOTAL_GRAVADO")) + CDec(dt.Rows(0)("TOTAL_EXENTO")) + CDec(dt.Rows(0)("TOTAL_NO_GRAVADO"))

                End If

            End Using

            progreso.Report((10 / cantidad_pasos) * 100)

            ''''''OTRAS COMPRAS 
            SQLs = "SELECT ISNULL(SUM(CASE WHEN COMPRAS_FACTURAS_ITEMS.TIPO_PORCENTAJE_IVA = 5 OR COMPRAS_FACTURAS_ITEMS.TIPO_PORCENTAJE_IVA = 6 OR COMPRAS_FACTURAS_ITEMS.TIPO_PORCENTAJE_IVA = " & TiposPorcentajeIvaENUM.RNI_EXIMIDO_0_PORCIENTO & " OR COMPRAS_FACTURAS_ITEMS.TIPO_PORCENTAJE_IVA = 0 THEN COMPRAS_FACTURAS_ITEMS.IMPORTE_GRAVADO ELSE 0 END), 0) AS TOTAL_GRAVADO, ISNULL(SUM(COMPRAS_FACTURAS_ITEMS.IMPORTE_EXENTO), 0) AS TOTAL_EXENTO, ISNULL(SUM(COMPRAS_FACTURAS_ITEMS.IMPORTE_NO_GRAVADO), 0) AS TOTAL_NO_GRAVADO FROM COMPRAS_FACTURAS_ITEMS INNER JOIN COMPRAS_FACTURAS ON COMPRAS_FACTURAS.REGISTRO_CUIT = COMPRAS_FACTURAS_ITEMS.REGISTRO_CUIT AND COMPRAS_FACTURAS.REGISTRO = COMPRAS_FACTURAS_ITEMS.REGISTRO WHERE COMPRAS_FACTURAS.TIPO_COMPROBANTE <> 1001 AND COMPRAS_FACTURAS.TIPO_COMPROBANTE <> 2001 AND COMPRAS_FACTURAS_ITEMS.REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & " AND COMPRAS_FACTURAS.ANULADO = 0 AND YEAR(COMPRAS_FACTURAS.FECHA_CONTABLE) = " & GetAnioPeriodo(periodo) & " AND MONTH(COMPRAS_FACTURAS.FECHA_CONTABLE) = " & GetMesPeriodo(periodo) & " AND COMPRAS_FACTURAS.CONDICION_IVA = " & TiposCondicionIvaENUM.RESP_INSCR

            ' Identical sums for RESP_INSCR suppliers only; together with the previous block,
            ' every supplier condition is covered once.
            Using da As New SqlClient.SqlDataAdapter(selectCommandText:=SQLs, selectConnection:=cn)

                da.SelectCommand.CommandTimeout = 600
                Dim dt As New DataTable
                da.Fill(dt)

                ' Same zero guard and one-row result as the previous block, giving the second of
                ' at most two rows.
                If CDec(dt.Rows(0)("TOTAL_GRAVADO")) + CDec(dt.Rows(0)("TOTAL_EXENTO")) + CDec(dt.Rows(0)("TOTAL_NO_GRAVADO")) <> 0 Then

                    Dim dr As DataSetListados_ddjj_IVA_F2002.FACTURAS_COMPRA_NO_GRAVADASRow
                    dr = dtFACTURAS_COMPRA_NO_GRAVADAS.NewFACTURAS_COMPRA_NO_GRAVADASRow

                    dr.DESCRIPCION_OPERACION = "OTRAS COMPRAS QUE NO GENERAN CREDITO FISCAL"
                    dr.IMPORTE_TOTAL = CDec(dt.Rows(0)("TOTAL_GRAVADO")) + CDec(dt.Rows(0)("TOTAL_EXENTO")) + CDec(dt.Rows(0)("TOTAL_NO_GRAVADO"))

                    dtFACTURAS_COMPRA_NO_GRAVADAS.Rows.Add(dr)

                    total_no_generan_credito_fiscal += CDec(dt.Rows(0)("TOTAL_GRAVADO")) + CDec(dt.Rows(0)("TOTAL_EXENTO")) + CDec(dt.Rows(0)("TOTAL_NO_GRAVADO"))

                End If

            End Using

            progreso.Report((11 / cantidad_pasos) * 100)

            '' NOTAS DE CREDITO DE VENTAS INTERNAS 
            ''''SOLO CON GRAVADO PARA RESPONSABLES INSCRIPTOS
            SQLs = "SELECT VENTAS_FACTURAS_ITEMS.CODIGO_ACTIVIDAD, TABLA_ITEMS_VENTA.TIPO_PORCENTAJE_IVA AS TIPO_PORCENTAJE_IVA_NORMAL, VENTAS_FACTURAS_ITEMS.TIPO_PORCENTAJE_IVA, SUM(VENTAS_FACTURAS_ITEMS.IMPORTE_GRAVADO) AS TOTAL_GRAVADO, SUM(VENTAS_FACTURAS_ITEMS.IMPORTE_IVA) AS TOTAL_IVA, SUM(VENTAS_FACTURAS_ITEMS.IMPORTE_GRAVADO + VENTAS_FACTURAS_ITEMS.IMPORTE_IVA) AS TOTAL FROM VENTAS_FACTURAS_ITEMS INNER JOIN TABLA_ITEMS_VENTA ON TABLA_ITEMS_VENTA.REGISTRO_CUIT = VENTAS_FACTURAS_ITEMS.REGISTRO_CUIT AND TABLA_ITEMS_VENTA.CODIGO = VENTAS_FACTURAS_ITEMS.CODIGO INNER JOIN VENTAS_FACTURAS ON VENTAS_FACTURAS.REGISTRO_CUIT = VENTAS_FACTURAS_ITEMS.REGISTRO_CUIT AND VENTAS_FACTURAS.NUMERO_LOCAL = VENTAS_FACTURAS_ITEMS.NUMERO_LOCAL AND VENTAS_FACTURAS.REGISTRO = VENTAS_FACTURAS_ITEMS.REGISTRO INNER JOIN TIPOS_COMPROBANTE ON TIPOS_COMPROBANTE.TIPO = VENTAS_FACTURAS.TIPO_COMPROBANTE WHERE VENTAS_FACTURAS.TIPO_COMPROBANTE <> 1001 AND VENTAS_FACTURAS_ITEMS.REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & " AND VENTAS_FACTURAS.ANULADO = 0 AND YEAR(VENTAS_FACTURAS.FECHA) = " & GetAnioPeriodo(periodo) & " AND MONTH(VENTAS_FACTURAS.FECHA) = " & GetMesPeriodo(periodo) & " AND TIPOS_COMPROBANTE.SIGNO = -1 AND VENTAS_FACTURAS_ITEMS.TIPO_PORCENTAJE_IVA = " & TiposPorcentajeIvaENUM.RNI_EXIMIDO_0_PORCIENTO & " AND VENTAS_FACTURAS_ITEMS.TIPO_PORCENTAJE_IVA <> TABLA_ITEMS_VENTA.TIPO_PORCENTAJE_IVA AND VENTAS_FACTURAS.CONDICION_IVA = " & TiposCondicionIvaENUM.RESP_INSCR & " GROUP BY VENTAS_FACTURAS_ITEMS.CODIGO_ACTIVIDAD, TABLA_ITEMS_VENTA.TIPO_PORCENTAJE_IVA, VENTAS_FACTURAS_ITEMS.TIPO_PORCENTAJE_IVA"

            ' Sales credit notes (SIGNO = -1) for RESP_INSCR customers with re-rated items,
            ' mirroring step 1 with the sign filter inverted.
            Using da As New SqlClient.SqlDataAdapter(selectCommandText:=SQLs, selectConnection:=cn)

                da.SelectCommand.CommandTimeout = 600
                Dim dt As New DataTable
                da.Fill(dt)

                For Each dr As DataRow In dt.Rows

                    Dim d As DataSetListados_ddjj_IVA_F2002.FACTURAS_VENTARow
                    ' Rows go to dtNOTAS_CREDITO_VENTA, not dtFACTURAS_VENTA, and all three
                    ' amounts are negated below.
                    d = dtNOTAS_CREDITO_VENTA.NewFACTURAS_VENTARow

                    d.CODIGO_ACTIVIDAD = dr("codigo_actividad").ToString
                    d.DESCRIPCION_ACTIVIDAD = oTABLA_ACTIVIDADES.SELECT_DESCRIPCION(d.CODIGO_ACTIVIDAD)
                    d.TIPO_RESPONSABLE = TiposCondicionIvaENUM.RESP_INSCR
                    d.TIPO_PORCENTAJE_IVA = CByte(dr("TIPO_PORCENTAJE_IVA"))
                    d.DESCRIPCION_TIPO_RESPONSABLE = "OPERACIONES CON RESPONSABLES INSCRIPTOS Y OTROS"
                    d.DESCRIPCION_TIPO_PORCENTAJE_IVA = "0% DCTO 507/19 - IVA NORMAL " & oTIPOS_PORCENTAJE_IVA.SELECT_DESCRIPCION(CType(CByte(dr("TIPO_PORCENTAJE_IVA_NORMAL")), TiposPorcentajeIvaENUM))

                    ' A note with gravado 500 and IVA 105 becomes -500, -105 and -605.
                    d.TOTAL_GRAVADO = -CDec(dr("TOTAL_GRAVADO"))
                    d.TOTAL_IVA = -CDec(dr("TOTAL_IVA"))
                    d.TOTAL = -CDec(dr("TOTAL"))

                    dtNOTAS_CREDITO_VENTA.AddFACTURAS_VENTARow(d)

                    ' Adds the negated IVA, -105 in that example, though the global credit-note
                    ' query later replaces the total.
                    total_restitucion_debito_fiscal += -CDec(dr("TOTAL_IVA"))

                Next

            End Using

            progreso.Report((12 / cantidad_pasos) * 100)

            ''''SOLO SIN GRAVADO PARA RESPONSABLES INSCRIPTOS
            SQLs = "SELECT VENTAS_FACTURAS_ITEMS.CODIGO_ACTIVIDAD, VENTAS_FACTURAS_ITEMS.TIPO_PORCENTAJE_IVA, SUM(VENTAS_FACTURAS_ITEMS.IMPORTE_GRAVADO) AS TOTAL_GRAVADO, SUM(VENTAS_FACTURAS_ITEMS.IMPORTE_IVA) AS TOTAL_IVA, SUM(VENTAS_FACTURAS_ITEMS.IMPORTE_GRAVADO + VENTAS_FACTURAS_ITEMS.IMPORTE_IVA) AS TOTAL FROM VENTAS_FACTURAS_ITEMS INNER JOIN TABLA_ITEMS_VENTA ON TABLA_ITEMS_VENTA.REGISTRO_CUIT = VENTAS_FACTURAS_ITEMS.REGISTRO_CUIT AND TABLA_ITEMS_VENTA.CODIGO = VENTAS_FACTURAS_ITEMS.CODIGO INNER JOIN VENTAS_FACTURAS ON VENTAS_FACTURAS.REGISTRO_CUIT = VENTAS_FACTURAS_ITEMS.REGISTRO_CUIT AND VENTAS_FACTURAS.NUMERO_LOCAL = VENTAS_FACTURAS_ITEMS.NUMERO_LOCAL AND VENTAS_FACTURAS.REGISTRO = VENTAS_FACTURAS_ITEMS.REGISTRO INNER JOIN TIPOS_COMPROBANTE ON TIPOS_COMPROBANTE.TIPO = VENTAS_FACTURAS.TIPO_COMPROBANTE WHERE VENTAS_FACTURAS.TIPO_COMPROBANTE <> 1001 AND VENTAS_FACTURAS_ITEMS.REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & " AND VENTAS_FACTURAS.ANULADO = 0 AND YEAR(VENTAS_FACTURAS.FECHA) = " & GetAnioPeriodo(periodo) & " AND MONTH(VENTAS_FACTURAS.FECHA) = " & GetMesPeriodo(periodo) & " AND TIPOS_COMPROBANTE.SIGNO = -1 AND NOT (VENTAS_FACTURAS_ITEMS.TIPO_PORCENTAJE_IVA = " & TiposPorcentajeIvaENUM.RNI_EXIMIDO_0_PORCIENTO & " AND VENTAS_FACTURAS_ITEMS.TIPO_PORCENTAJE_IVA <> TABLA_ITEMS_VENTA.TIPO_PORCENTAJE_IVA) And VENTAS_FACTURAS_ITEMS.TIPO_PORCENTAJE_IVA <> 5 And VENTAS_FACTURAS_ITEMS.TIPO_PORCENTAJE_IVA <> 6 And VENTAS_FACTURAS_ITEMS.TIPO_PORCENTAJE_IVA <> " & TiposPorcentajeIvaENUM.RNI_EXIMIDO_0_PORCIENTO & " And VENTAS_FACTURAS_ITEMS.TIPO_PORCENTAJE_IVA <> 0 And VENTAS_FACTURAS.CONDICION_IVA = " & TiposCondicionIvaENUM.RESP_INSCR & " GROUP BY VENTAS_FACTURAS_ITEMS.CODIGO_ACTIVIDAD, VENTAS_FACTURAS_ITEMS.TIPO_PORCENTAJE_IVA"

            ' Credit-note complement of step 12 for RESP_INSCR customers, with the same rate
            ' exclusions as the invoice blocks.
            Using da As New SqlClient.SqlDataAdapter(selectCommandText:=SQLs, selectConnection:=cn)

                da.SelectCommand.CommandTimeout = 600
                Dim dt As New DataTable
                da.Fill(dt)

                For Each dr As DataRow In dt.Rows

                    Dim d As DataSetListados_ddjj_IVA_F2002.FACTURAS_VENTARow
                    d = dtNOTAS_CREDITO_VENTA.NewFACTURAS_VENTARow

                    d.CODIGO_ACTIVIDAD = dr("codigo_actividad").ToString
                    d.DESCRIPCION_ACTIVIDAD = oTABLA_ACTIVIDADES.SELECT_DESCRIPCION(d.CODIGO_ACTIVIDAD)
                    d.TIPO_RESPONSABLE = TiposCondicionIvaENUM.RESP_INSCR
                    d.TIPO_PORCENTAJE_IVA = CByte(dr("TIPO_PORCENTAJE_IVA"))
                    d.DESCRIPCION_TIPO_RESPONSABLE = "OPERACIONES CON RESPONSABLES INSCRIPTOS Y OTROS"
                    d.DESCRIPCION_TIPO_PORCENTAJE_IVA = oTIPOS_PORCENTAJE_IVA.SELECT_DESCRIPCION(CType(CByte(dr("TIPO_PORCENTAJE_IVA")), TiposPorcentajeIvaENUM))
                    d.TOTAL_GRAVADO = -CDec(dr("TOTAL_GRAVADO"))
                    d.TOTAL_IVA = -CDec(dr("TOTAL_IVA"))
                    d.TOTAL = -CDec(dr("TOTAL"))

                    dtNOTAS_CREDITO_VENTA.AddFACTURAS_VENTARow(d)

                    total_restitucion_debito_fiscal += -CDec(dr("TOTAL_IVA"))

                Next

            End Using

            progreso.Report((13 / cantidad_pasos) * 100)

            ''''SOLO CON GRAVADO PARA SUJETOS EXENTOS, NO ALCANZADOS, MONOTRIBUTISTAS Y CONSUMIDORES FINALES
            SQLs = "SELECT VENTAS_FACTURAS_ITEMS.CODIGO_ACTIVIDAD, TABLA_ITEMS_VENTA.TIPO_PORCENTAJE_IVA AS TIPO_PORCENTAJE_IVA_NORMAL, VENTAS_FACTURAS_ITEMS.TIPO_PORCENTAJE_IVA, SUM(VENTAS_FACTURAS_ITEMS.IMPORTE_GRAVADO) AS TOTAL_GRAVADO, SUM(VENTAS_FACTURAS_ITEMS.IMPORTE_IVA) AS TOTAL_IVA, SUM(VENTAS_FACTURAS_ITEMS.IMPORTE_GRAVADO + VENTAS_FACTURAS_ITEMS.IMPORTE_IVA) AS TOTAL FROM VENTAS_FACTURAS_ITEMS INNER JOIN TABLA_ITEMS_VENTA ON TABLA_ITEMS_VENTA.REGISTRO_CUIT = VENTAS_FACTURAS_ITEMS.REGISTRO_CUIT AND TABLA_ITEMS_VENTA.CODIGO = VENTAS_FACTURAS_ITEMS.CODIGO INNER JOIN VENTAS_FACTURAS ON VENTAS_FACTURAS.REGISTRO_CUIT = VENTAS_FACTURAS_ITEMS.REGISTRO_CUIT AND VENTAS_FACTURAS.NUMERO_LOCAL = VENTAS_FACTURAS_ITEMS.NUMERO_LOCAL AND VENTAS_FACTURAS.REGISTRO = VENTAS_FACTURAS_ITEMS.REGISTRO INNER JOIN TIPOS_COMPROBANTE ON TIPOS_COMPROBANTE.TIPO = VENTAS_FACTURAS.TIPO_COMPROBANTE WHERE VENTAS_FACTURAS.TIPO_COMPROBANTE <> 1001 AND VENTAS_FACTURAS_ITEMS.REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & " AND VENTAS_FACTURAS.ANULADO = 0 AND YEAR(VENTAS_FACTURAS.FECHA) = " & GetAnioPeriodo(periodo) & " AND MONTH(VENTAS_FACTURAS.FECHA) = " & GetMesPeriodo(periodo) & " AND TIPOS_COMPROBANTE.SIGNO = -1 AND VENTAS_FACTURAS_ITEMS.TIPO_PORCENTAJE_IVA = " & TiposPorcentajeIvaENUM.RNI_EXIMIDO_0_PORCIENTO & " AND VENTAS_FACTURAS_ITEMS.TIPO_PORCENTAJE_IVA <> TABLA_ITEMS_VENTA.TIPO_PORCENTAJE_IVA AND VENTAS_FACTURAS.CONDICION_IVA <> " & TiposCondicionIvaENUM.RESP_INSCR & " GROUP BY VENTAS_FACTURAS_ITEMS.CODIGO_ACTIVIDAD, TABLA_ITEMS_VENTA.TIPO_PORCENTAJE_IVA, VENTAS_FACTURAS_ITEMS.TIPO_PORCENTAJE_IVA"

            ' For credit notes, every condition other than RESP_INSCR is taken with <>, unlike the
            ' explicit lists used for invoices, so conditions 2 and 10 and any unlisted code fall
            ' here under TIPO_RESPONSABLE 2.
            Using da As New SqlClient.SqlDataAdapter(selectCommandText:=SQLs, selectConnection:=cn)

                da.SelectCommand.CommandTimeout = 600
                Dim dt As New DataTable
                da.Fill(dt)

                For Each dr As DataRow In dt.Rows

                    Dim d As DataSetListados_ddjj_IVA_F2002.FACTURAS_VENTARow
                    d = dtNOTAS_CREDITO_VENTA.NewFACTURAS_VENTARow

                    d.CODIGO_ACTIVIDAD = dr("codigo_actividad").ToString
                    d.DESCRIPCION_ACTIVIDAD = oTABLA_ACTIVIDADES.SELECT_DESCRIPCION(d.CODIGO_ACTIVIDAD)
                    d.TIPO_RESPONSABLE = 2
                    d.TIPO_PORCENTAJE_IVA = CByte(dr("TIPO_PORCENTAJE_IVA"))
                    d.DESCRIPCION_TIPO_RESPONSABLE = "OPERACIONES CON SUJETOS EXENTOS, NO ALCANZADOS, MONOTRIBUTISTAS Y CONSUMIDORES FINALES"
                    d.DESCRIPCION_TIPO_PORCENTAJE_IVA = "0% DCTO 507/19 - IVA NORMAL " & oTIPOS_PORCENTAJE_IVA.SELECT_DESCRIPCION(CType(CByte(dr("TIPO_PORCENTAJE_IVA_NORMAL")), TiposPorcentajeIvaENUM))
                    d.TOTAL_GRAVADO = -CDec(dr("TOTAL_GRAVADO"))
                    d.TOTAL_IVA = -CDec(dr("TOTAL_IVA"))
                    d.TOTAL = -CDec(dr("TOTAL"))

                    dtNOTAS_CREDITO_VENTA.AddFACTURAS_VENTARow(d)

                    total_restitucion_debito_fiscal += -CDec(dr("TOTAL_IVA"))

                Next

            End Using

            progreso.Report((14 / cantidad_pasos) * 100)

            ''''SOLO SIN GRAVADO PARA SUJETOS EXENTOS, NO ALCANZADOS, MONOTRIBUTISTAS Y CONSUMIDORES FINALES
            SQLs = "SELECT VENTAS_FACTURAS_ITEMS.CODIGO_ACTIVIDAD, VENTAS_FACTURAS_ITEMS.TIPO_PORCENTAJE_IVA, SUM(VENTAS_FACTURAS_ITEMS.IMPORTE_GRAVADO) AS TOTAL_GRAVADO, SUM(VENTAS_FACTURAS_ITEMS.IMPORTE_IVA) AS TOTAL_IVA, SUM(VENTAS_FACTURAS_ITEMS.IMPORTE_GRAVADO + VENTAS_FACTURAS_ITEMS.IMPORTE_IVA) AS TOTAL FROM VENTAS_FACTURAS_ITEMS INNER JOIN TABLA_ITEMS_VENTA ON TABLA_ITEMS_VENTA.REGISTRO_CUIT = VENTAS_FACTURAS_ITEMS.REGISTRO_CUIT And TABLA_ITEMS_VENTA.CODIGO = VENTAS_FACTURAS_ITEMS.CODIGO INNER JOIN VENTAS_FACTURAS ON VENTAS_FACTURAS.REGISTRO_CUIT = VENTAS_FACTURAS_ITEMS.REGISTRO_CUIT And VENTAS_FACTURAS.NUMERO_LOCAL = VENTAS_FACTURAS_ITEMS.NUMERO_LOCAL And VENTAS_FACTURAS.REGISTRO = VENTAS_FACTURAS_ITEMS.REGISTRO INNER JOIN TIPOS_COMPROBANTE ON TIPOS_COMPROBANTE.TIPO = VENTAS_FACTURAS.TIPO_COMPROBANTE WHERE VENTAS_FACTURAS.TIPO_COMPROBANTE <> 1001 AND VENTAS_FACTURAS_ITEMS.REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & " AND VENTAS_FACTURAS.ANULADO = 0 AND YEAR(VENTAS_FACTURAS.FECHA) = " & GetAnioPeriodo(periodo) & " AND MONTH(VENTAS_FACTURAS.FECHA) = " & GetMesPeriodo(periodo) & " AND TIPOS_COMPROBANTE.SIGNO = -1 AND Not (VENTAS_FACTURAS_ITEMS.TIPO_PORCENTAJE_IVA = " & TiposPorcentajeIvaENUM.RNI_EXIMIDO_0_PORCIENTO & " AND VENTAS_FACTURAS_ITEMS.TIPO_PORCENTAJE_IVA <> TABLA_ITEMS_VENTA.TIPO_PORCENTAJE_IVA) AND VENTAS_FACTURAS_ITEMS.TIPO_PORCENTAJE_IVA <> 5 AND VENTAS_FACTURAS_ITEMS.TIPO_PORCENTAJE_IVA <> 6 AND VENTAS_FACTURAS_ITEMS.TIPO_PORCENTAJE_IVA <> " & TiposPorcentajeIvaENUM.RNI_EXIMIDO_0_PORCIENTO & " AND VENTAS_FACTURAS_ITEMS.TIPO_PORCENTAJE_IVA <> 0 AND VENTAS_FACTURAS.CONDICION_IVA <> " & TiposCondicionIvaENUM.RESP_INSCR & " GROUP BY VENTAS_FACTURAS_ITEMS.CODIGO_ACTIVIDAD, VENTAS_FACTURAS_ITEMS.TIPO_PORCENTAJE_IVA"

            ' Complement of step 14 for the non-RESP_INSCR conditions, closing the four
            ' credit-note blocks.
            Using da As New SqlClient.SqlDataAdapter(selectCommandText:=SQLs, selectConnection:=cn)

                da.SelectCommand.CommandTimeout = 600
                Dim dt As New DataTable
                da.Fill(dt)

                For Each dr As DataRow In dt.Rows

                    Dim d As DataSetListados_ddjj_IVA_F2002.FACTURAS_VENTARow
                    d = dtNOTAS_CREDITO_VENTA.NewFACTURAS_VENTARow

                    d.CODIGO_ACTIVIDAD = dr("codigo_actividad").ToString
                    d.DESCRIPCION_ACTIVIDAD = oTABLA_ACTIVIDADES.SELECT_DESCRIPCION(d.CODIGO_ACTIVIDAD)
                    d.TIPO_RESPONSABLE = 2
                    d.TIPO_PORCENTAJE_IVA = CByte(dr("TIPO_PORCENTAJE_IVA"))
                    d.DESCRIPCION_TIPO_RESPONSABLE = "OPERACIONES CON SUJETOS EXENTOS, NO ALCANZADOS, MONOTRIBUTISTAS Y CONSUMIDORES FINALES"
                    d.DESCRIPCION_TIPO_PORCENTAJE_IVA = oTIPOS_PORCENTAJE_IVA.SELECT_DESCRIPCION(CType(CByte(dr("TIPO_PORCENTAJE_IVA")), TiposPorcentajeIvaENUM))
                    d.TOTAL_GRAVADO = -CDec(dr("TOTAL_GRAVADO"))
                    d.TOTAL_IVA = -CDec(dr("TOTAL_IVA"))
                    d.TOTAL = -CDec(dr("TOTAL"))

                    dtNOTAS_CREDITO_VENTA.AddFACTURAS_VENTARow(d)

                    total_restitucion_debito_fiscal += -CDec(dr("TOTAL_IVA"))

                Next

            End Using

            progreso.Report((15 / cantidad_pasos) * 100)

            ''TOTAL DEBITOS FISCALES
            SQLs = "SELECT SUM(VENTAS_FACTURAS_ITEMS.IMPORTE_IVA) FROM VENTAS_FACTURAS_ITEMS INNER JOIN VENTAS_FACTURAS ON VENTAS_FACTURAS.REGISTRO_CUIT = VENTAS_FACTURAS_ITEMS.REGISTRO_CUIT And VENTAS_FACTURAS.NUMERO_LOCAL = VENTAS_FACTURAS_ITEMS.NUMERO_LOCAL And VENTAS_FACTURAS.REGISTRO = VENTAS_FACTURAS_ITEMS.REGISTRO INNER JOIN TIPOS_COMPROBANTE ON TIPOS_COMPROBANTE.TIPO = VENTAS_FACTURAS.TIPO_COMPROBANTE WHERE VENTAS_FACTURAS.TIPO_COMPROBANTE <> 1001 And VENTAS_FACTURAS_ITEMS.REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & " And VENTAS_FACTURAS.ANULADO = 0 And YEAR(VENTAS_FACTURAS.FECHA) = " & GetAnioPeriodo(periodo) & " And MONTH(VENTAS_FACTURAS.FECHA) = " & GetMesPeriodo(periodo) & " And TIPOS_COMPROBANTE.SIGNO <> -1"
            ' One SUM of IMPORTE_IVA over every positive-sign sales item of the month. With no
            ' join to TABLA_ITEMS_VENTA, it also counts items whose code has no catalog row, which
            ' the detail blocks drop.
            Using cmdPercep As New SqlClient.SqlCommand(cmdText:=SQLs, connection:=cn)

                cmdPercep.CommandTimeout = 600
                Dim drPercep As SqlClient.SqlDataReader = cmdPercep.ExecuteReader

                ' SUM with no GROUP BY yields one row, NULL when no items match, so the null
                ' branch is what handles an empty month.
                If drPercep.Read = True Then

                    If Not IsDBNull(drPercep(0)) Then
                        ' Assigned rather than added, replacing the detail sums built up in steps
                        ' 1 to 6; e.g. sales carrying 2100 of IVA leave exactly 2100 here.
                        total_debitos_fiscales = CDec(drPercep(0))
                    Else
                        total_debitos_fiscales = 0
                    End If

                Else
                    total_debitos_fiscales = 0
                End If
                drPercep.Close()

            End Using

            progreso.Report((16 / cantidad_pasos) * 100)

            ''NOTAS DE CREDITOS
            SQLs = "SELECT SUM(VENTAS_FACTURAS_ITEMS.IMPORTE_IVA) AS SUM_IMPORTE_IVA FROM VENTAS_FACTURAS_ITEMS INNER JOIN VENTAS_FACTURAS ON VENTAS_FACTURAS.REGISTRO_CUIT = VENTAS_FACTURAS_ITEMS.REGISTRO_CUIT And VENTAS_FACTURAS.NUMERO_LOCAL = VENTAS_FACTURAS_ITEMS.NUMERO_LOCAL And VENTAS_FACTURAS.REGISTRO = VENTAS_FACTURAS_ITEMS.REGISTRO INNER JOIN TIPOS_COMPROBANTE ON TIPOS_COMPROBANTE.TIPO = VENTAS_FACTURAS.TIPO_COMPROBANTE WHERE VENTAS_FACTURAS.TIPO_COMPROBANTE <> 1001 And VENTAS_FACTURAS_ITEMS.REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & " And VENTAS_FACTURAS.ANULADO = 0 AND YEAR(VENTAS_FACTURAS.FECHA) = " & GetAnioPeriodo(periodo) & " And MONTH(VENTAS_FACTURAS.FECHA) = " & GetMesPeriodo(periodo) & " And TIPOS_COMPROBANTE.SIGNO = -1"
            ' One SUM of IMPORTE_IVA over every credit-note item (SIGNO = -1) of the month, read
            ' through the SUM_IMPORTE_IVA alias.
            Using cmdPercep As New SqlClient.SqlCommand(cmdText:=SQLs, connection:=cn)

                cmdPercep.CommandTimeout = 600
                Dim drPercep As SqlClient.SqlDataReader = cmdPercep.ExecuteReader

                ' As with the debit query, an empty month reaches the IsDBNull branch rather than
                ' the Read = False branch.
                If drPercep.Read = True Then

                    If Not IsDBNull(drPercep(0)) Then
                        ' Plain assignment again. The restitution total is replaced by the global
                        ' credit-note IVA, overriding the four credit-note blocks above.
                        ' Example: credit notes carrying 210 of IVA leave 210 here. The column
                        ' read by name is the same one tested at index 0.
                        total_restitucion_debito_fiscal = CDec(drPercep("SUM_IMPORTE_IVA"))
                    Else
                        total_restitucion_debito_fiscal = 0
                    End If

                Else
                    total_restitucion_debito_fiscal = 0
                End If
                drPercep.Close()

            End Using

            progreso.Report((17 / cantidad_pasos) * 100)

            ''percepciones iva sufridas
            SQLs = "SELECT SUM(IMPORTE_PERCEPCION_IVA) AS SUMA_IMPORTE_PERCEPCION_IVA FROM COMPRAS_FACTURAS WHERE TIPO_COMPROBANTE <> 1001 And TIPO_COMPROBANTE <> 2001 And REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & " And ANULADO = 0 And FECHA_CONTABLE >= '" & Format(DateSerial(GetAnioPeriodo(periodo), GetMesPeriodo(periodo), 1), "yyyyMMdd") & "' AND FECHA_CONTABLE <= '" & Format(DateSerial(GetAnioPeriodo(periodo), GetMesPeriodo(periodo) + 1, 0), "yyyyMMdd") & "'"

            ' Unlike the other steps, this one bounds FECHA_CONTABLE by yyyyMMdd strings.
            ' DateSerial(y, m + 1, 0) is day 0 of the next month, which rolls back to the last day
            ' of month m; for m = 12 the month 13 carries into the next year first, then back to
            ' the last day of December.
            Using cmdPercep As New SqlClient.SqlCommand(cmdText:=SQLs, connection:=cn)

                cmdPercep.CommandTimeout = 600
                Dim drPercep As SqlClient.SqlDataReader = cmdPercep.ExecuteReader

                ' If Read returns False, the total keeps the 0 set at the start of the method.
                If drPercep.Read = True Then

                    If drPercep(0) IsNot DBNull.Value Then
                        total_percepcion_iva_sufridas = CDec(drPercep(0))
                    Else
                        total_percepcion_iva_sufridas = 0
                    End If

                End If
                drPercep.Close()

            End Using

            progreso.Report((18 / cantidad_pasos) * 100)

            ''RETENCIONES IVA SUFRIDAS            
            SQLs = "SELECT SUM(IMPORTE) AS SUMA_IMPORTE FROM ASIENTOS_TESORERIA_RETENCION_IVA INNER JOIN ASIENTOS_TESORERIA ON ASIENTOS_TESORERIA.REGISTRO_CUIT = ASIENTOS_TESORERIA_RETENCION_IVA.REGISTRO_CUIT AND ASIENTOS_TESORERIA.NUMERO_LOCAL = ASIENTOS_TESORERIA_RETENCION_IVA.NUMERO_LOCAL AND ASIENTOS_TESORERIA.REGISTRO = ASIENTOS_TESORERIA_RETENCION_IVA.REGISTRO WHERE ASIENTOS_TESORERIA_RETENCION_IVA.REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & " AND ASIENTOS_TESORERIA.ANULADO = 0 AND YEAR(ASIENTOS_TESORERIA_RETENCION_IVA.FECHA) = " & GetAnioPeriodo(periodo) & " AND MONTH(ASIENTOS_TESORERIA_RETENCION_IVA.FECHA) = " & GetMesPeriodo(periodo)

            ' Sums IMPORTE of the IVA retention rows dated in the month, joined to their treasury
            ' entry so only entries with ANULADO = 0 count.
            Using cmdRet As New SqlClient.SqlCommand(cmdText:=SQLs, connection:=cn)

                cmdRet.CommandTimeout = 600
                Dim drRet As SqlClient.SqlDataReader = cmdRet.ExecuteReader

                If drRet.Read = True Then

                    If drRet(0) IsNot DBNull.Value Then
                        total_retencion_iva_sufridas = CDec(drRet(0))
                    Else
                        total_retencion_iva_sufridas = 0
                    End If

                End If
                drRet.Close()

            End Using

            ' Final report at 19 / 19, i.e. 100; the connection then closes and the rest runs on
            ' the in-memory totals.
            progreso.Report((19 / cantidad_pasos) * 100)
        End Using

        ' Only non-zero totals get a summary line. Debits and restituted credit go in the AFIP
        ' column; credit, restituted debit, percepciones and retenciones go in CONTRIBUYENTE.
        If total_debitos_fiscales <> 0 Then
            Dim dr As DataSetListados_ddjj_IVA_F2002.RESUMENRow
            dr = dtRESUMEN.NewRESUMENRow
            dr.CONCEPTO = "DEBITOS FISCALES"
            dr.AFIP = total_debitos_fiscales

            dtRESUMEN.Rows.Add(dr)
        End If

        ' The restitution of computable credit goes in the AFIP column, as a positive number.
        If total_restitucion_credigo_fiscal_computable <> 0 Then
            Dim dr As DataSetListados_ddjj_IVA_F2002.RESUMENRow
            dr = dtRESUMEN.NewRESUMENRow
            dr.CONCEPTO = "RESTITUCION CREDITO FISCAL"
            ' Positive even though the detail rows in dtNOTAS_CREDITO_COMPRA are negative, because
            ' it was accumulated from the un-negated sums.
            dr.AFIP = total_restitucion_credigo_fiscal_computable

            dtRESUMEN.Rows.Add(dr)
        End If

        ' Credit comes from the per-row sum of dtFACTURAS_COMPRA, not from a global query, unlike
        ' debits and restituted debits.
        If total_creditos_fiscales_computable <> 0 Then
            Dim dr As DataSetListados_ddjj_IVA_F2002.RESUMENRow
            dr = dtRESUMEN.NewRESUMENRow
            dr.CONCEPTO = "CREDITO FISCAL"
            dr.CONTRIBUYENTE = total_creditos_fiscales_computable

            dtRESUMEN.Rows.Add(dr)
        End If

        ' Holds the global credit-note IVA as stored in the sales items; its sign depends on how
        ' credit-note amounts are recorded.
        If total_restitucion_debito_fiscal <> 0 Then
            Dim dr As DataSetListados_ddjj_IVA_F2002.RESUMENRow
            dr = dtRESUMEN.NewRESUMENRow
            dr.CONCEPTO = "RESTITUCION DEBITO FISCAL"
            dr.CONTRIBUYENTE = total_restitucion_debito_fiscal

            dtRESUMEN.Rows.Add(dr)
        End If

        ' The percepción and retención lines are independent of the sales and purchase tables and
        ' only show when their sums are not zero.
        If total_percepcion_iva_sufridas <> 0 Then
            Dim dr As DataSetListados_ddjj_IVA_F2002.RESUMENRow
            dr = dtRESUMEN.NewRESUMENRow
            dr.CONCEPTO = "TOTAL PERCEPCIONES IVA PAGADAS"
            dr.CONTRIBUYENTE = total_percepcion_iva_sufridas

            dtRESUMEN.Rows.Add(dr)
        End If

        If total_retencion_iva_sufridas <> 0 Then
            Dim dr As DataSetListados_ddjj_IVA_F2002.RESUMENRow
            dr = dtRESUMEN.NewRESUMENRow
            dr.CONCEPTO = "TOTAL RETENCIONES IVA PAGADAS"
            dr.CONTRIBUYENTE = total_retencion_iva_sufridas

            dtRESUMEN.Rows.Add(dr)
        End If

        ' Both checks open their own connections and read the tables just filled. The ElseIf means
        ' the purchases check runs only when the sales check passes, so at most one message
        ' appears per call.
        If Not EvaluaConsistenciaVentas(periodo) Then

            ' Modal error through oMessageBox; the tables stay filled, so a report can still be
            ' built from them after a failed check.
            oMessageBox.MostrarError("Se produjo un error de consistencia de resultdos en ventas." & vbCrLf & vbCrLf & "Por favor comuníquese al soporte técnico.", "LISTADOS > DDJJ - IVA 2002", "", Nothing)

            ERRORR = True
        ElseIf Not EvaluaConsistenciaCompras(periodo) Then

            oMessageBox.MostrarError("Se produjo un error de consistencia de resultdos en compras." & vbCrLf & vbCrLf & "Por favor comuníquese al soporte técnico.", "LISTADOS > DDJJ - IVA 2002", "", Nothing)

            ERRORR = True

        End If

        ' True when both checks passed; False when either failed, mirroring ERRORR.
        Return (Not ERRORR)

    End Function

    ''' <summary>
    ''' Compares the detail tables with one raw total of the month's sales. The partial figure adds
    ''' every dtFACTURAS_VENTA row and subtracts every dtNOTAS_CREDITO_VENTA row. Since note rows
    ''' are negative, credit notes add back as positive magnitudes, matching the global query's
    ''' unsigned sum. Both differences must be under 5 currency units.
    ''' </summary>
    Private Shared Function EvaluaConsistenciaVentas(ByVal periodo As String) As Boolean

        Dim todo_ok As Boolean

        Dim formas_parciales_total_ventas_gravado As Decimal = 0
        Dim formas_parciales_total_ventas_iva As Decimal = 0

        ''VENTAS
        For Each fv As DataSetListados_ddjj_IVA_F2002.FACTURAS_VENTARow In dtFACTURAS_VENTA

            ' Includes the non-taxed rows, whose TOTAL_GRAVADO already combines exento and no
            ' gravado, matching the three-way sum taken globally.
            formas_parciales_total_ventas_gravado += fv.TOTAL_GRAVADO
            formas_parciales_total_ventas_iva += fv.TOTAL_IVA

        Next

        ' Subtracting a stored -500 adds 500, so a month with invoices 1000 and a note of 500
        ' gives 1500, as does the unsigned SUM below.
        For Each nc As DataSetListados_ddjj_IVA_F2002.FACTURAS_VENTARow In dtNOTAS_CREDITO_VENTA

            ' Gravado and IVA are accumulated in parallel, so each of the two comparisons below
            ' uses its own pair of sums.
            formas_parciales_total_ventas_gravado -= nc.TOTAL_GRAVADO
            formas_parciales_total_ventas_iva -= nc.TOTAL_IVA

        Next

        ''
        Dim forma_global_total_ventas_gravado As Decimal = 0
        Dim forma_global_total_ventas_iva As Decimal = 0

        Dim SQLs As String

        ' No SIGNO filter: invoices and credit notes are summed together with their stored
        ' amounts, exento and no gravado included, over the same voucher, CUIT, annulment and
        ' month filters as the detail blocks.
        SQLs = "SELECT ISNULL(SUM(VENTAS_FACTURAS_ITEMS.IMPORTE_GRAVADO), 0) AS TOTAL_GRAVADO, ISNULL(SUM(VENTAS_FACTURAS_ITEMS.IMPORTE_EXENTO), 0) AS TOTAL_EXENTO, ISNULL(SUM(VENTAS_FACTURAS_ITEMS.IMPORTE_NO_GRAVADO), 0) AS TOTAL_NO_GRAVADO, ISNULL(SUM(VENTAS_FACTURAS_ITEMS.IMPORTE_IVA), 0) AS TOTAL_IVA FROM VENTAS_FACTURAS_ITEMS INNER JOIN VENTAS_FACTURAS ON VENTAS_FACTURAS.REGISTRO_CUIT = VENTAS_FACTURAS_ITEMS.REGISTRO_CUIT AND VENTAS_FACTURAS.NUMERO_LOCAL = VENTAS_FACTURAS_ITEMS.NUMERO_LOCAL AND VENTAS_FACTURAS.REGISTRO = VENTAS_FACTURAS_ITEMS.REGISTRO INNER JOIN TIPOS_COMPROBANTE ON TIPOS_COMPROBANTE.TIPO = VENTAS_FACTURAS.TIPO_COMPROBANTE WHERE VENTAS_FACTURAS.TIPO_COMPROBANTE <> 1001 AND VENTAS_FACTURAS_ITEMS.REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & " AND VENTAS_FACTURAS.ANULADO = 0 AND YEAR(VENTAS_FACTURAS.FECHA) = " & GetAnioPeriodo(periodo) & " AND MONTH(VENTAS_FACTURAS.FECHA) = " & GetMesPeriodo(periodo)

        ' A separate connection, since the one in CALCULOS_F2002 is already closed when this runs.
        Using cn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))

            cn.Open()

            ''TOTAL_GENERAL_VENTAS
            Using cmd As New SqlClient.SqlCommand(cmdText:=SQLs, connection:=cn)

                cmd.CommandTimeout = 600

                Dim dr As SqlClient.SqlDataReader = cmd.ExecuteReader
                ' The ISNULL aggregate always returns one row with non-null values, so Read
                ' succeeds and CDec never meets DBNull.
                dr.Read()

                ' Gravado, exento and no gravado are added into one figure; e.g. 1350 of gravado,
                ' 100 exento and 50 no gravado give 1500.
                forma_global_total_ventas_gravado = CDec(dr("TOTAL_GRAVADO")) + CDec(dr("TOTAL_EXENTO")) + CDec(dr("TOTAL_NO_GRAVADO"))
                forma_global_total_ventas_iva = CDec(dr("TOTAL_IVA"))

                dr.Close()

            End Using
        End Using

        ' Absolute tolerance below 5 on each figure; a difference of 4.99 passes and 5 fails. The
        ' non-short-circuit And still evaluates both sides.
        If Math.Abs(formas_parciales_total_ventas_gravado - forma_global_total_ventas_gravado) < 5 And Math.Abs(formas_parciales_total_ventas_iva - forma_global_total_ventas_iva) < 5 Then

            todo_ok = True

        Else
            todo_ok = False
        End If

        Return todo_ok

    End Function

    ''' <summary>
    ''' Purchase counterpart of the sales check. The partial sums add dtFACTURAS_COMPRA and subtract
    ''' the negative dtNOTAS_CREDITO_COMPRA rows. The global side adds two raw queries,
    ''' positive-sign items at the included rates and negative-sign items at all rates.
    ''' dtFACTURAS_COMPRA_NO_GRAVADAS takes no part.
    ''' </summary>
    Private Shared Function EvaluaConsistenciaCompras(ByVal periodo As String) As Boolean

        Dim todo_ok As Boolean

        Dim formas_parciales_total_compras_gravado As Decimal = 0
        Dim formas_parciales_total_compras_iva As Decimal = 0

        ''COMPRAS
        For Each fv As DataSetListados_ddjj_IVA_F2002.FACTURAS_COMPRARow In dtFACTURAS_COMPRA

            ' TOTAL_IVA_COMPUTABLE is 0 in rows whose group sum was null, so the sums here use the
            ' same values the report shows.
            formas_parciales_total_compras_gravado += fv.TOTAL_GRAVADO
            formas_parciales_total_compras_iva += fv.TOTAL_IVA_COMPUTABLE

        Next

        For Each nc As DataSetListados_ddjj_IVA_F2002.FACTURAS_COMPRARow In dtNOTAS_CREDITO_COMPRA

            ' A stored -1000 restitution row adds 1000, matching the positive SUM of the
            ' credit-note query below.
            formas_parciales_total_compras_gravado -= nc.TOTAL_GRAVADO
            formas_parciales_total_compras_iva -= nc.TOTAL_IVA_COMPUTABLE

        Next

        ''
        Dim forma_global_total_compras_gravado As Decimal = 0
        Dim forma_global_total_compras_iva As Decimal = 0

        Dim SQLs As String

        ''calculo de total facturas de compra (categoria cod: 100)
        SQLs = "SELECT ISNULL(SUM(COMPRAS_FACTURAS_ITEMS.IMPORTE_GRAVADO), 0) AS TOTAL_GRAVADO, ISNULL(SUM(COMPRAS_FACTURAS_ITEMS.IMPORTE_EXENTO), 0) AS TOTAL_EXENTO, ISNULL(SUM(COMPRAS_FACTURAS_ITEMS.IMPORTE_NO_GRAVADO), 0) AS TOTAL_NO_GRAVADO, ISNULL(SUM(COMPRAS_FACTURAS_ITEMS.IMPORTE_IVA_COMPUTABLE), 0) AS TOTAL_IVA_COMPUTABLE FROM COMPRAS_FACTURAS_ITEMS INNER JOIN COMPRAS_FACTURAS ON COMPRAS_FACTURAS.REGISTRO_CUIT = COMPRAS_FACTURAS_ITEMS.REGISTRO_CUIT AND COMPRAS_FACTURAS.REGISTRO = COMPRAS_FACTURAS_ITEMS.REGISTRO INNER JOIN TIPOS_COMPROBANTE ON TIPOS_COMPROBANTE.TIPO = COMPRAS_FACTURAS.TIPO_COMPROBANTE WHERE COMPRAS_FACTURAS.TIPO_COMPROBANTE <> 1001 AND COMPRAS_FACTURAS.TIPO_COMPROBANTE <> 2001 AND COMPRAS_FACTURAS_ITEMS.REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & " AND COMPRAS_FACTURAS.ANULADO = 0 AND TIPOS_COMPROBANTE.SIGNO > 0 AND YEAR(COMPRAS_FACTURAS.FECHA_CONTABLE) = " & GetAnioPeriodo(periodo) & " AND MONTH(COMPRAS_FACTURAS.FECHA_CONTABLE) = " & GetMesPeriodo(periodo) & " AND COMPRAS_FACTURAS_ITEMS.TIPO_PORCENTAJE_IVA <> 5 AND COMPRAS_FACTURAS_ITEMS.TIPO_PORCENTAJE_IVA <> 6 AND COMPRAS_FACTURAS_ITEMS.TIPO_PORCENTAJE_IVA <> " & TiposPorcentajeIvaENUM.RNI_EXIMIDO_0_PORCIENTO & " AND COMPRAS_FACTURAS_ITEMS.TIPO_PORCENTAJE_IVA <> 0"

        ' Positive-sign purchases (SIGNO > 0) excluding rates 5, 6, 0 and RNI_EXIMIDO_0_PORCIENTO;
        ' exento and no gravado are selected but not used, only gravado and computable IVA are
        ' compared.
        Using cn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))

            cn.Open()

            Using cmd As New SqlClient.SqlCommand(cmdText:=SQLs, connection:=cn)

                cmd.CommandTimeout = 600

                Dim dr As SqlClient.SqlDataReader = cmd.ExecuteReader
                ' Aggregate without GROUP BY and wrapped in ISNULL, so exactly one row with
                ' non-null values is read.
                dr.Read()

                ' Assigned, not added; the credit-note query below then adds to these values.
                forma_global_total_compras_gravado = CDec(dr("TOTAL_GRAVADO"))
                forma_global_total_compras_iva = CDec(dr("TOTAL_IVA_COMPUTABLE"))

                dr.Close()

            End Using

        End Using

        ''restitucion de credito fiscal 1361 (630)
        SQLs = "SELECT ISNULL(SUM(COMPRAS_FACTURAS_ITEMS.IMPORTE_GRAVADO), 0) AS TOTAL_GRAVADO, ISNULL(SUM(COMPRAS_FACTURAS_ITEMS.IMPORTE_EXENTO), 0) AS TOTAL_EXENTO, ISNULL(SUM(COMPRAS_FACTURAS_ITEMS.IMPORTE_NO_GRAVADO), 0) AS TOTAL_NO_GRAVADO, ISNULL(SUM(COMPRAS_FACTURAS_ITEMS.IMPORTE_IVA_COMPUTABLE), 0) AS TOTAL_IVA_COMPUTABLE FROM COMPRAS_FACTURAS_ITEMS INNER JOIN COMPRAS_FACTURAS ON COMPRAS_FACTURAS.REGISTRO_CUIT = COMPRAS_FACTURAS_ITEMS.REGISTRO_CUIT AND COMPRAS_FACTURAS.REGISTRO = COMPRAS_FACTURAS_ITEMS.REGISTRO INNER JOIN TIPOS_COMPROBANTE ON TIPOS_COMPROBANTE.TIPO = COMPRAS_FACTURAS.TIPO_COMPROBANTE WHERE COMPRAS_FACTURAS.TIPO_COMPROBANTE <> 1001 AND COMPRAS_FACTURAS.TIPO_COMPROBANTE <> 2001 AND COMPRAS_FACTURAS_ITEMS.REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & " AND COMPRAS_FACTURAS.ANULADO = 0 AND TIPOS_COMPROBANTE.SIGNO < 0 AND YEAR(COMPRAS_FACTURAS.FECHA_CONTABLE) = " & GetAnioPeriodo(periodo) & " AND MONTH(COMPRAS_FACTURAS.FECHA_CONTABLE) = " & GetMesPeriodo(periodo)

        ' Negative-sign purchases with no rate exclusion, matching the selection used for
        ' dtNOTAS_CREDITO_COMPRA.
        Using cn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))

            cn.Open()

            Using cmd As New SqlClient.SqlCommand(cmdText:=SQLs, connection:=cn)

                cmd.CommandTimeout = 600

                Dim dr As SqlClient.SqlDataReader = cmd.ExecuteReader
                dr.Read()

                ' Adds the positive magnitudes; e.g. invoices 2000 plus a note of 1000 gives 3000,
                ' the same as the partial 2000 - (-1000).
                forma_global_total_compras_gravado += CDec(dr("TOTAL_GRAVADO"))
                forma_global_total_compras_iva += CDec(dr("TOTAL_IVA_COMPUTABLE"))

                dr.Close()

            End Using

        End Using

        ' Same tolerance rule as the sales check: both gaps must be under 5 currency units for the
        ' check to pass.
        If Math.Abs(formas_parciales_total_compras_gravado - forma_global_total_compras_gravado) < 5 And Math.Abs(formas_parciales_total_compras_iva - forma_global_total_compras_iva) < 5 Then

            todo_ok = True

        Else
            todo_ok = False
        End If

        Return todo_ok

    End Function

    ''' <summary>
    ''' Must run after CALCULOS_F2002; it binds whatever the shared tables hold at that moment and
    ''' queries nothing itself, apart from the company lookups. Before any calculation the shared
    ''' table fields are still Nothing.
    ''' </summary>
    Public Shared Function CREATE_REPORT_2002_PDF(ByVal periodo As String) As ReportDocument
        ' crListados_ddjj_f2002 is the ReportDocument class for this report; each call creates a
        ' fresh instance that the caller receives.
        Dim myReportDocument As New crListados_ddjj_f2002

        ' Subreport and table names must match those defined in the report, or the Item lookups
        ' throw at run time.
        myReportDocument.Subreports.Item("DEBITOS_FISCALES").Database.Tables("FACTURAS_VENTA").SetDataSource(dtFACTURAS_VENTA)

        ' Both restitution subreports reuse a FACTURAS_COMPRA or FACTURAS_VENTA table definition,
        ' since the credit-note tables share those schemas.
        myReportDocument.Subreports.Item("RESTITUCION_CREDITOS_FISCALES").Database.Tables("FACTURAS_COMPRA").SetDataSource(dtNOTAS_CREDITO_COMPRA)
        myReportDocument.Subreports.Item("CREDITOS_FISCALES").Database.Tables("FACTURAS_COMPRA").SetDataSource(dtFACTURAS_COMPRA)
        myReportDocument.Subreports.Item("RESTITUCION_DEBITOS_FISCALES").Database.Tables("FACTURAS_VENTA").SetDataSource(dtNOTAS_CREDITO_VENTA)

        myReportDocument.Subreports.Item("COMPRAS_NO_GRAVADAS").Database.Tables("FACTURAS_COMPRA_NO_GRAVADAS").SetDataSource(dtFACTURAS_COMPRA_NO_GRAVADAS)

        myReportDocument.Subreports.Item("RESUMEN").Database.Tables("RESUMEN").SetDataSource(dtRESUMEN)

        ' Checks the bound data sources against the report's table definitions before parameters
        ' are set.
        myReportDocument.VerifyDatabase()

        ' The period string is passed as given, unparsed, so the report prints it exactly as the
        ' caller supplied it.
        myReportDocument.SetParameterValue("PERIODO", periodo)
        ' Company header values come from oTABLA_CUITS, keyed by the same mDB.REGISTRO_CUIT that
        ' filtered every query.
        myReportDocument.SetParameterValue("NOMBRE_EMPRESA", oTABLA_CUITS.SELECT_NOMBRE(mDB.REGISTRO_CUIT))
        myReportDocument.SetParameterValue("CUIT_EMPRESA", oTABLA_CUITS.SELECT_CUIT(mDB.REGISTRO_CUIT))
        myReportDocument.SetParameterValue("DIRECCION1", oTABLA_CUITS.SELECT_DOMICILIO(mDB.REGISTRO_CUIT))
        myReportDocument.SetParameterValue("DIRECCION2", oTABLA_CUITS.SELECT_LOCALIDAD_PROVINCIA(mDB.REGISTRO_CUIT))

        ' Application.ProductName is the product name of the running application.
        myReportDocument.SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)

        Return myReportDocument

    End Function

    ''' <summary>
    ''' Month 7 yields "07" and the year is padded to four digits, so the name reads
    ''' F2002_&lt;year&gt;-07.pdf.
    ''' </summary>
    Public Shared Function NOMBRE_ARCHIVO2002_PDF(ByVal periodo As String) As String
        Return "F2002_" & Format(GetAnioPeriodo(periodo), "0000") & "-" & Format(GetMesPeriodo(periodo), "00") & ".pdf"

    End Function

    ''' <summary>
    ''' Loads every purchase voucher of the month with a non-zero IMPORTE_PERCEPCION_IVA, all its
    ''' columns plus the voucher-type description. Rows are ordered by accounting date, type and
    ''' numbers, the order in which the export routines number them.
    ''' </summary>
    Public Shared Function DATATABLE_PERCEPCIONES_SUFRIDAS(ByVal periodo As String) As DataTable

        Dim dt As New DataTable

        Dim SQLs As String

        ' The LEFT JOIN keeps vouchers whose TIPO_COMPROBANTE has no catalog row; their
        ' DESCRIPCION_TIPO_COMPROBANTE is then null.
        SQLs = "SELECT *, TIPOS_COMPROBANTE.DESCRIPCION AS DESCRIPCION_TIPO_COMPROBANTE FROM COMPRAS_FACTURAS LEFT JOIN TIPOS_COMPROBANTE ON TIPOS_COMPROBANTE.TIPO = COMPRAS_FACTURAS.TIPO_COMPROBANTE WHERE COMPRAS_FACTURAS.REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & " AND COMPRAS_FACTURAS.TIPO_COMPROBANTE <> 1001 AND COMPRAS_FACTURAS.TIPO_COMPROBANTE <> 2001 AND YEAR(FECHA_CONTABLE) = " & GetAnioPeriodo(periodo) & " AND MONTH(FECHA_CONTABLE) = " & GetMesPeriodo(periodo) & " AND IMPORTE_PERCEPCION_IVA <> 0 ORDER BY FECHA_CONTABLE, TIPO_COMPROBANTE, NUMERO1, NUMERO2"

        Using cn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))

            cn.Open()

            Using da As New SqlClient.SqlDataAdapter(selectCommandText:=SQLs, selectConnection:=cn)

                ' 600 seconds, as in the calculation steps; the retention loader below sets no
                ' timeout.
                da.SelectCommand.CommandTimeout = 600

                da.Fill(dataTable:=dt)

                ' Added after Fill, so RENGLON is null in every row until an EXPORTAR_* routine
                ' writes the line numbers.
                dt.Columns.Add("RENGLON", GetType(Integer))

            End Using

        End Using

        ' The caller owns this table and hands it to one of the two percepción export routines.
        Return dt

    End Function

    ''' <summary>
    ''' Overwrites NombreArchivoTXT with one ASCII line per row, in table order, and writes 1, 2, 3
    ''' ... into each row's RENGLON column. The table must have that column, as
    ''' DATATABLE_PERCEPCIONES_SUFRIDAS adds, or the assignment throws.
    ''' </summary>
    Public Shared Sub EXPORTAR_PERCEPCIONES_SUFRIDAS_TXT_PARA_F2002(ByVal dtPercepciones_sufridas As DataTable, ByVal NombreArchivoTXT As String)

        Dim totalRegistros As Integer = dtPercepciones_sufridas.Rows.Count

        ' Append False truncates an existing file; the StreamWriter is disposed when the loop
        ' ends, flushing the last lines.
        Using objArchivo As New StreamWriter(NombreArchivoTXT, False, System.Text.Encoding.ASCII)

        Dim renglon As Integer = 0

        For Each dr As DataRow In dtPercepciones_sufridas.Rows

            Dim regimen As String

            ' A null regime writes "000"; a regime of 7 writes "007".
            If dr("codigo_regimen_percepcion_iva") IsNot DBNull.Value Then
                regimen = Format(dr("codigo_regimen_percepcion_iva"), "000")
            Else
                regimen = "000"
            End If

            renglon += 1
            ' Writes back into the caller's table, so after export its RENGLON values match the
            ' file's line order.
            dr("renglon") = renglon

            ' Fields are written back to back with no separators, so every field's width has to
            ' stay fixed.
            objArchivo.Write(regimen) ''Codigo de regimen de percepcion

            ' The document number is written as stored, with no padding or formatting, unlike the
            ' F731 variant.
            objArchivo.Write(dr("numero_documento").ToString) ''CUIT del sujeto a quien se la realizó la percepcion 

            ' Always ten characters, e.g. day 5 of month 3 gives 05/03/ followed by the year.
            objArchivo.Write(Format(CDate(dr("fecha")), "dd/MM/yyyy"))

            ' The sign decides the layout of the voucher number; both layouts keep the voucher
            ' field at 16 characters and the amount at 16.
            If CDec(dr("importe_percepcion_iva")) >= 0 Then
                objArchivo.Write(Format(dr("numero1"), "00000000")) ''Numero de sucursal de factura de percepcion
                objArchivo.Write(Format(dr("numero2"), "00000000")) ''Numero de factura de percepcion
                objArchivo.WriteLine(Format(CDec(dr("importe_percepcion_iva")), "0000000000000.00")) ''Con punto explicito para separar decimales
            Else
                ' Two spaces plus a five-digit branch (7 characters), then a dash plus an
                ' eight-digit number (9 characters), 16 in all like the 8 + 8 of the positive
                ' branch.
                objArchivo.Write("  " & Format(dr("numero1"), "00000")) ''Numero de sucursal de factura de percepcion
                objArchivo.Write("-" & Format(dr("numero2"), "00000000")) ''Numero de factura de percepcion
                ' One integer digit fewer than the positive pattern to leave room for the minus
                ' sign, so -12.5 becomes -000000000012.50, the same width as 0000000000012.50.
                objArchivo.WriteLine(Format(CDec(dr("importe_percepcion_iva")), "000000000000.00")) ''Con punto explicito para separar decimales
            End If

        Next

        End Using

    End Sub

    ''' <summary>
    ''' Same loop, numbering and file handling as the F2002 variant; the document number goes
    ''' through FormatoCuit and the voucher numbers always take the 8 + 8 digit layout.
    ''' </summary>
    Public Shared Sub EXPORTAR_PERCEPCIONES_SUFRIDAS_TXT_PARA_F731(ByVal dtPercepciones_sufridas As DataTable, ByVal NombreArchivoTXT As String)

        Dim totalRegistros As Integer = dtPercepciones_sufridas.Rows.Count

        Using objArchivo As New StreamWriter(NombreArchivoTXT, False, System.Text.Encoding.ASCII)

        Dim renglon As Integer = 0

        For Each dr As DataRow In dtPercepciones_sufridas.Rows

            Dim regimen As String

            If dr("codigo_regimen_percepcion_iva") IsNot DBNull.Value Then
                regimen = Format(dr("codigo_regimen_percepcion_iva"), "000")
            Else
                regimen = "000"
            End If

            renglon += 1
            dr("renglon") = renglon

            objArchivo.Write(regimen) ''Codigo de regimen de percepcion

            ' Unlike the F2002 variant, the document number is passed through FormatoCuit before
            ' writing.
            objArchivo.Write(FormatoCuit(dr("numero_documento").ToString))       ''Numero de documento del sujeto
            objArchivo.Write(Format(CDate(dr("fecha")), "dd/MM/yyyy"))           ''Fecha de emisión de factura de percepcion

            ' Written the same way for positive and negative amounts; only the amount pattern
            ' below depends on the sign.
            objArchivo.Write(Format(dr("numero1"), "00000000")) ''Numero de sucursal de factura de percepcion
            objArchivo.Write(Format(dr("numero2"), "00000000")) ''Numero de factura de percepcion

            ' Negative amounts drop one leading digit so the minus sign keeps the field at 16
            ' characters, as in the F2002 variant.
            If CDec(dr("importe_percepcion_iva")) >= 0 Then
                objArchivo.WriteLine(Format(CDec(dr("importe_percepcion_iva")), "0000000000000.00")) ''Con punto explicito para separar decimales
            Else
                objArchivo.WriteLine(Format(CDec(dr("importe_percepcion_iva")), "000000000000.00")) ''Con punto explicito para separar decimales
            End If

        Next

        End Using

    End Sub

    ''' <summary>
    ''' Loads the month's IVA retention rows with their treasury entry's voucher, name and document
    ''' data, ordered by retention date. It adds an empty RENGLON column for
    ''' EXPORTAR_RETENCIONES_SUFRIDAS_TXT to fill.
    ''' </summary>
    Public Shared Function DATATABLE_RETENCIONES_SUFRIDAS(ByVal periodo As String) As DataTable

        Dim dt As New DataTable

        Dim SQLs As String

        ' The LEFT JOIN on TIPOS_DOCUMENTO keeps entries whose document type has no catalog row,
        ' leaving DESCRIPCION_TIPO_DOCUMENTO null.
        SQLs = "SELECT ASIENTOS_TESORERIA_RETENCION_IVA.FECHA AS FECHA, ASIENTOS_TESORERIA_RETENCION_IVA.CODIGO_REGIMEN, ASIENTOS_TESORERIA_RETENCION_IVA.NUMERO_CERTIFICADO, ASIENTOS_TESORERIA_RETENCION_IVA.IMPORTE AS IMPORTE, ASIENTOS_TESORERIA.COMPROBANTE_TIPO, ASIENTOS_TESORERIA.COMPROBANTE_LETRA, ASIENTOS_TESORERIA.COMPROBANTE_NUMERO1, ASIENTOS_TESORERIA.COMPROBANTE_NUMERO2, ASIENTOS_TESORERIA.NOMBRE, ASIENTOS_TESORERIA.NUMERO_DOCUMENTO, TIPOS_DOCUMENTO.DESCRIPCION AS DESCRIPCION_TIPO_DOCUMENTO, ASIENTOS_TESORERIA.TIPO_MOVIMIENTO, ASIENTOS_TESORERIA.REGISTRO_MOVIMIENTO FROM ASIENTOS_TESORERIA_RETENCION_IVA INNER JOIN ASIENTOS_TESORERIA ON ASIENTOS_TESORERIA.REGISTRO_CUIT = ASIENTOS_TESORERIA_RETENCION_IVA.REGISTRO_CUIT AND ASIENTOS_TESORERIA.NUMERO_LOCAL = ASIENTOS_TESORERIA_RETENCION_IVA.NUMERO_LOCAL AND ASIENTOS_TESORERIA.REGISTRO = ASIENTOS_TESORERIA_RETENCION_IVA.REGISTRO LEFT JOIN TIPOS_DOCUMENTO ON TIPOS_DOCUMENTO.TIPO = ASIENTOS_TESORERIA.TIPO_DOCUMENTO WHERE ASIENTOS_TESORERIA_RETENCION_IVA.REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & " AND YEAR(ASIENTOS_TESORERIA_RETENCION_IVA.FECHA) = " & GetAnioPeriodo(periodo) & " AND MONTH(ASIENTOS_TESORERIA_RETENCION_IVA.FECHA) = " & GetMesPeriodo(periodo) & " ORDER BY ASIENTOS_TESORERIA_RETENCION_IVA.FECHA"

        Using cn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))

            cn.Open()

            Using da As New SqlClient.SqlDataAdapter(selectCommandText:=SQLs, selectConnection:=cn)

                ' No CommandTimeout is set here, so the SqlCommand default of 30 seconds applies.
                da.Fill(dataTable:=dt)

                ' Added after Fill, so every RENGLON starts null.
                dt.Columns.Add("RENGLON", GetType(Integer))

            End Using

        End Using

        Return dt

    End Function

    ''' <summary>
    ''' Overwrites the file with one ASCII line per retention, in table order, writing each row's
    ''' sequence number into RENGLON. Each line is regime, formatted document, date, a 16-character
    ''' certificate and the amount, with no separators.
    ''' </summary>
    Public Shared Sub EXPORTAR_RETENCIONES_SUFRIDAS_TXT(ByVal dtRetenciones_sufridas As DataTable, ByVal NombreArchivoTXT As String)

        Dim totalRegistros As Integer = dtRetenciones_sufridas.Rows.Count
        Using objArchivo As New StreamWriter(NombreArchivoTXT, False, System.Text.Encoding.ASCII)
        Dim renglon As Integer = 0

        For Each dr As DataRow In dtRetenciones_sufridas.Rows

            renglon += 1
            dr("renglon") = renglon

            ' Three-digit regime, e.g. 12 becomes 012.
            objArchivo.Write(Format(dr("codigo_regimen"), "000")) ''Codigo de regimen de retencion

            objArchivo.Write((FormatoCuit(dr("numero_documento").ToString))) ''CUIT del sujeto a quien se la realizó la retencion 

            objArchivo.Write(Format(CDate(dr("fecha")), "dd/MM/yyyy"))

            ' Pads with spaces and then truncates to exactly 16 characters; "A123" becomes A123
            ' followed by 12 spaces, and a 20-character number keeps only its first 16.
            objArchivo.Write(Left(dr("numero_certificado").ToString & Space(16), 16)) ''Número de certificado

            ' Thirteen integer digits and two decimals; 1500.5 is written as 0000000001500.50.
            objArchivo.WriteLine(Format(CDec(dr("importe")), "0000000000000.00")) ''Con punto explicito para separar decimales

        Next

        End Using

    End Sub

    ''' <summary>
    ''' The year is written through CStr without padding and the month with two digits, so month 3
    ''' gives PERCEPCIONES_IVA_SUFRIDAS_&lt;year&gt;_03.TXT.
    ''' </summary>
    Public Shared Function NOMBRE_ARCHIVO_PERCEPCIONES_SUFRIDAS_TXT(ByVal periodo As String) As String

        Return "PERCEPCIONES_IVA_SUFRIDAS_" & CStr(GetAnioPeriodo(periodo)) & "_" & Format(GetMesPeriodo(periodo), "00") & ".TXT"

    End Function


End Class

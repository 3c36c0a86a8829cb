' Builds the monthly SF160 listings and '@'-separated text files from purchase invoices and
' payment orders in SQL Server, always scoped to the company in mDB.REGISTRO_CUIT.
' LEER_COMPRA_ITEM and LEER_PAGOS query one year and month, keep the raw rows in the shared tables
' dtCOMPRAS and dtPAGOS, and copy them into a newly created shared typed dataset. The EXPORTAR_
' methods write their lines from those raw tables, while the CREAR_REPORT_ methods bind the
' dataset to Crystal Reports documents. A reader must run before its exporter or report. Because
' each reader replaces the whole dataset, a report must be built before the other reader runs.
Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.mDB

''' <summary>
''' Every member is Shared, so all callers in the process share one set of tables and one dataset,
''' and whichever reader ran last decides what the exporters and reports see.
''' </summary>
Public Class oListados_movimientos_DDJJ_SF160
   ''' <summary>
   ''' Recreated by each LEER_ method, so it holds only COMPRAS rows or only PAGOS rows at a time;
   ''' the CREAR_REPORT_ functions read it.
   ''' </summary>
   Public Shared dsListados_movimientos_DDJJ_SF160 As DataSetListados_movimientos_DDJJ_SF160
   ''' <summary>
   ''' Raw result of the last LEER_COMPRA_ITEM call, still holding the INCLUIR_SF160 flag and the
   ''' numeric TIPO_COMPROBANTE; both compra exporters read it, so they fail with a null reference
   ''' if no read has run yet.
   ''' </summary>
   Private Shared dtCOMPRAS As DataTable
   ''' <summary>
   ''' Replaced twice inside LEER_PAGOS, and on return holds the sorted payment rows that
   ''' EXPORTAR_PAGOS walks in order.
   ''' </summary>
   Public Shared dtPAGOS As DataTable

   ''' <summary>
   ''' The tipo de compra values are written with Format "0", so each must stay a single digit to
   ''' keep the field one character wide.
   ''' </summary>
   Public Const TIPO_COMPRA_ZAFRA As Integer = 1
   Public Const TIPO_COMPRA_ZAFRA_ESTACIONADA As Integer = 2
   Public Const TIPO_COMPRA_HOJA_VERDE As Integer = 4
   ''' <summary>
   ''' Rubro values are written with Format "00", so they must stay between 0 and 99 to keep a fixed
   ''' two-digit field.
   ''' </summary>
   Public Const RUBROS_RUBRO_A_ORIGEN_MISIONES As Integer = 11
   Public Const RUBROS_RUBRO_A_ORIGEN_CORRIENTES As Integer = 12
   Public Const RUBROS_RUBRO_A_ORIGEN_EXTERIOR As Integer = 13
   Public Const RUBROS_RUBRO_A_ORIGEN_PROPIA As Integer = 14

   Public Const RUBROS_RUBRO_B_ORIGEN_MISIONES As Integer = 21
   Public Const RUBROS_RUBRO_B_ORIGEN_CORRIENTES As Integer = 22
   Public Const RUBROS_RUBRO_B_ORIGEN_EXTERIOR As Integer = 23
   Public Const RUBROS_RUBRO_B_ORIGEN_PROPIA As Integer = 24

   ''' <summary>
   ''' Loads the purchase lines of one item code for the given month into dtCOMPRAS and then into
   ''' the COMPRAS table of a new dataset, discarding any PAGOS rows loaded earlier.
   ''' </summary>
   Public Shared Sub LEER_COMPRA_ITEM(ByVal anio As Short, ByVal mes As Short, ByVal codigo_item As String)
      ' Inicializo tabla y vistas
      dtCOMPRAS = New DataTable
      ' The inner join with COMPRAS_FACTURAS_ITEMS yields one row per matching item line, so an
      ' invoice with two lines of the same code appears twice, each time with the same
      ' invoice-level amounts. The month filter uses FECHA_CONTABLE and not FECHA, lines with
      ' CANTIDAD of zero or less are dropped, and the ORDER BY fixes the row order that later
      ' becomes RENGLON.
      Dim SQL As String = "
      SELECT 
      COMPRAS_FACTURAS.REGISTRO,
      COMPRAS_FACTURAS.INCLUIR_SF160, 
      COMPRAS_FACTURAS.FECHA_CONTABLE,  
      COMPRAS_FACTURAS.FECHA,  
      COMPRAS_FACTURAS.TIPO_COMPROBANTE,  
      COMPRAS_FACTURAS.NUMERO1,  
      COMPRAS_FACTURAS.NUMERO2,  
      COMPRAS_FACTURAS.NUMERO_DOCUMENTO,  
      COMPRAS_FACTURAS.NOMBRE,  
      COMPRAS_FACTURAS_ITEMS.CANTIDAD,  
      COMPRAS_FACTURAS_ITEMS.PRECIO,  
      COMPRAS_FACTURAS_ITEMS.CANTIDAD * COMPRAS_FACTURAS_ITEMS.PRECIO AS TOTAL_NETO_IVA,  
      COMPRAS_FACTURAS.IMPORTE_GRAVADO + COMPRAS_FACTURAS.IMPORTE_NO_GRAVADO + COMPRAS_FACTURAS.IMPORTE_EXENTO AS IMPORTE_NETO,  
      COMPRAS_FACTURAS_ITEMS.PORCENTAJE_IVA, 
      COMPRAS_FACTURAS.IMPORTE_IVA,  
      COMPRAS_FACTURAS.IMPORTE_PERCEPCION_IVA + COMPRAS_FACTURAS.IMPORTE_PERCEPCION_NACIONAL + COMPRAS_FACTURAS.IMPORTE_PERCEPCION_IIBB + COMPRAS_FACTURAS.IMPORTE_PERCEPCION_MUNICIPAL + COMPRAS_FACTURAS.IMPORTE_OTROS_TRIBUTOS AS IMPORTE_PERCEPCIONES,  
      COMPRAS_FACTURAS.IMPORTE_TOTAL,  
      COMPRAS_FACTURAS.IMPORTE_TOTAL - COMPRAS_FACTURAS.IMPORTE_PAGADO AS IMPORTE_SALDO, 
      COMPRAS_FACTURAS.DESCRIPCION,
      TIPOS_COMPROBANTE.DESCRIPCION_CORTA AS DESCRIPCION_TIPO_COMPROBANTE  
      FROM  
      COMPRAS_FACTURAS  
      INNER JOIN  
      COMPRAS_FACTURAS_ITEMS ON  
      COMPRAS_FACTURAS_ITEMS.REGISTRO_CUIT = COMPRAS_FACTURAS.REGISTRO_CUIT AND  
      COMPRAS_FACTURAS_ITEMS.REGISTRO = COMPRAS_FACTURAS.REGISTRO  
      LEFT JOIN  
      TIPOS_COMPROBANTE ON TIPOS_COMPROBANTE.TIPO = COMPRAS_FACTURAS.TIPO_COMPROBANTE  
      WHERE  
      COMPRAS_FACTURAS.TIPO_COMPROBANTE <> 1001 AND  
      COMPRAS_FACTURAS.TIPO_COMPROBANTE <> 2001 AND  
      COMPRAS_FACTURAS.REGISTRO_CUIT = @REGISTRO_CUIT AND  
      COMPRAS_FACTURAS_ITEMS.CODIGO = @CODIGO_ITEM AND  
      COMPRAS_FACTURAS_ITEMS.CANTIDAD > 0 AND 
      YEAR(COMPRAS_FACTURAS.FECHA_CONTABLE) = @ANIO AND  
      MONTH(COMPRAS_FACTURAS.FECHA_CONTABLE) = @MES  
      ORDER BY 
      COMPRAS_FACTURAS.FECHA_CONTABLE, 
      COMPRAS_FACTURAS.NUMERO_DOCUMENTO, 
      COMPRAS_FACTURAS.TIPO_COMPROBANTE, 
      COMPRAS_FACTURAS.NUMERO1, 
      COMPRAS_FACTURAS.NUMERO2"


      ' The connection is opened explicitly and closed by Using even when Fill throws, so an SQL
      ' error leaves dtCOMPRAS empty or partly filled and the dataset untouched.
      Using cn As New SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER)
         cn.Open()
         Using da As New SqlClient.SqlDataAdapter(SQL, cn)
            ' anio and mes are compared with YEAR() and MONTH() of FECHA_CONTABLE, so a mes
            ' outside 1 to 12 simply matches no rows and yields an empty dataset.
            da.SelectCommand().Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
            da.SelectCommand().Parameters.AddWithValue("@ANIO", anio)
            da.SelectCommand().Parameters.AddWithValue("@MES", mes)
            da.SelectCommand().Parameters.AddWithValue("@CODIGO_ITEM", codigo_item)
            da.Fill(dtCOMPRAS)
         End Using
      End Using

      ' Cargo dataset 
      dsListados_movimientos_DDJJ_SF160 = New DataSetListados_movimientos_DDJJ_SF160
      ' Walks the rows in query order; an empty result leaves a dataset with an empty COMPRAS
      ' table.
      For i = 0 To dtCOMPRAS.Rows.Count - 1
         With dtCOMPRAS.Rows(i)
            Dim DataRow As DataSetListados_movimientos_DDJJ_SF160.COMPRASRow = dsListados_movimientos_DDJJ_SF160.COMPRAS.NewCOMPRASRow() 'crear un nuevo dataRow
            ' CBool on a NULL INCLUIR_SF160 throws InvalidCastException, so the column must hold a
            ' value for every matching invoice.
            DataRow.INCLUIR_SF160 = CBool(.Item("INCLUIR_SF160"))
            ' RENGLON keeps the row's position in the full result, so excluded rows leave gaps:
            ' with rows 1 and 3 included and row 2 excluded the numbers are 1, 0 and 3.
            If CBool(.Item("INCLUIR_SF160")) Then
               DataRow.RENGLON = i + 1
            Else
               DataRow.RENGLON = 0
            End If
            DataRow.REGISTRO = CInt(.Item("REGISTRO"))
            DataRow.FECHA = CDate(.Item("FECHA"))
            ' Looks the short description up once per row through oTIPOS_COMPROBANTE instead of
            ' taking DESCRIPCION_TIPO_COMPROBANTE from the query.
            DataRow.TIPO_COMPROBANTE = oTIPOS_COMPROBANTE.SELECT_DESCRIPCION_CORTA(CInt(.Item("TIPO_COMPROBANTE")))
            DataRow.PUNTO_VENTA = CInt(.Item("NUMERO1"))
            DataRow.NUMERO = CInt(.Item("NUMERO2"))
            ' The CUIT stays text here; only the exporters reshape it with FormatoCuit.
            DataRow.CUIT = .Item("NUMERO_DOCUMENTO").ToString
            DataRow.NOMBRE = .Item("NOMBRE").ToString
            DataRow.PESO = CDec(.Item("CANTIDAD"))
            DataRow.PRECIO = CDec(.Item("PRECIO"))
            ' These three values are fixed for every row whatever codigo_item was read, so the
            ' report shows the same tipo de compra and rubro for any item.
            DataRow.TIPO_COMPRA = TIPO_COMPRA_HOJA_VERDE
            ' The year comes from FECHA, not FECHA_CONTABLE, so an invoice dated in one year and
            ' booked in the next month of the following year shows the earlier year.
            DataRow.ANIO = CShort(CDate(.Item("FECHA")).Year)
            DataRow.RUBRO = RUBROS_RUBRO_B_ORIGEN_MISIONES

            ' Net, VAT, perceptions and total come from the invoice header, so for an invoice
            ' split over several item rows each row repeats the full invoice amounts.
            DataRow.IMPORTE_NETO = CDec(.Item("IMPORTE_NETO"))
            DataRow.PORCENTAJE_IVA = CDec(.Item("PORCENTAJE_IVA"))
            DataRow.IMPORTE_IVA = CDec(.Item("IMPORTE_IVA"))
            DataRow.IMPORTE_PERCEPCIONES = CDec(.Item("IMPORTE_PERCEPCIONES"))
            DataRow.IMPORTE_TOTAL = CDec(.Item("IMPORTE_TOTAL"))
            ' IMPORTE_SALDO is total minus paid as computed in SQL; for example, a total of 1000
            ' with 400 paid gives 600.
            DataRow.IMPORTE_SALDO = CDec(.Item("IMPORTE_SALDO"))
            DataRow.DESCRIPCION = .Item("DESCRIPCION").ToString
            dsListados_movimientos_DDJJ_SF160.COMPRAS.AddCOMPRASRow(DataRow)  'agregar fila al detalle del report el dataset
         End With
      Next
   End Sub




   ''' <summary>
   ''' Collects every payment applied in the given month to included invoices that carry the
   ''' company's hoja verde or canchada item. It covers direct imputations and payments made earlier
   ''' on account, and fills dtPAGOS and the PAGOS table of a new dataset, discarding any COMPRAS
   ''' rows.
   ''' </summary>
   Public Shared Sub LEER_PAGOS(ByVal anio As Short, ByVal mes As Short)

      ' dtFACTURAS holds the order and invoice pairs found in the month; dtPAGOS_A_CUENTA holds
      ' the on-account orders linked to those pairs. Both live only for this call.
      Dim dtFACTURAS As New DataTable
      Dim dtPAGOS_A_CUENTA As New DataTable

      ' Both order columns get the same order REGISTRO, so a direct payment later joins its
      ' treasury entries through the same order it was imputed in. The month is taken from
      ' ORDENES_PAGO.FECHA. Only invoice types with SIGNO above zero and INCLUIR_SF160 = 1 pass.
      ' The EXISTS test checks the item codes without multiplying rows when an invoice has several
      ' matching lines, so each order and invoice pair appears once per ORDENES_PAGO_FACTURAS row.
      Dim SQL As String = "
      SELECT  
      ORDENES_PAGO.REGISTRO AS REGISTRO_ORDEN_PAGO_FACTURA,
      ORDENES_PAGO.REGISTRO AS REGISTRO_ORDEN_PAGO_ASIENTO,
      ORDENES_PAGO_FACTURAS.REGISTRO_FACTURA AS REGISTRO_FACTURA
      FROM ORDENES_PAGO  
      INNER JOIN  
      ORDENES_PAGO_FACTURAS ON  
      ORDENES_PAGO_FACTURAS.REGISTRO_CUIT = ORDENES_PAGO.REGISTRO_CUIT AND  
      ORDENES_PAGO_FACTURAS.REGISTRO = ORDENES_PAGO.REGISTRO  
      INNER JOIN 
      COMPRAS_FACTURAS ON  
      COMPRAS_FACTURAS.REGISTRO_CUIT = ORDENES_PAGO_FACTURAS.REGISTRO_CUIT AND  
      COMPRAS_FACTURAS.REGISTRO = ORDENES_PAGO_FACTURAS.REGISTRO_FACTURA  
      INNER JOIN TIPOS_COMPROBANTE ON
      TIPOS_COMPROBANTE.TIPO = COMPRAS_FACTURAS.TIPO_COMPROBANTE
      WHERE  
      TIPOS_COMPROBANTE.SIGNO > 0 AND
      COMPRAS_FACTURAS.TIPO_COMPROBANTE <> 1001 AND
      COMPRAS_FACTURAS.TIPO_COMPROBANTE <> 2001 AND  
      ORDENES_PAGO.REGISTRO_CUIT = @REGISTRO_CUIT AND  
      YEAR(ORDENES_PAGO.FECHA) = @ANIO AND  
      MONTH(ORDENES_PAGO.FECHA) = @MES AND  
      COMPRAS_FACTURAS.INCLUIR_SF160 = 1 AND 
      EXISTS 
      (
         SELECT TOP 1 * 
         FROM COMPRAS_FACTURAS_ITEMS 
         WHERE 
         REGISTRO_CUIT = COMPRAS_FACTURAS.REGISTRO_CUIT AND 
         REGISTRO = COMPRAS_FACTURAS.REGISTRO AND 
         (CODIGO = @CODIGO_HOJA_VERDE OR CODIGO = @CODIGO_CANCHADA)
      )
      "

      ' Built from a connection string, the adapter creates its own connection and Fill opens and
      ' closes it.
      Using da As New SqlClient.SqlDataAdapter(SQL, CADENA_CONEXION_SQLSERVER())
         da.SelectCommand().Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
         da.SelectCommand().Parameters.AddWithValue("@ANIO", anio)
         da.SelectCommand().Parameters.AddWithValue("@MES", mes)
         ' The two item codes are looked up per company in oTABLA_CUITS, so the invoice filter
         ' changes with mDB.REGISTRO_CUIT.
         da.SelectCommand().Parameters.AddWithValue("@CODIGO_HOJA_VERDE", oTABLA_CUITS.SELECT_CODIGO_ITEM_HOJA_VERDE(mDB.REGISTRO_CUIT))
         da.SelectCommand().Parameters.AddWithValue("@CODIGO_CANCHADA", oTABLA_CUITS.SELECT_CODIGO_ITEM_CANCHADA(mDB.REGISTRO_CUIT))
         da.Fill(dtFACTURAS)
      End Using

      ' Para cada orden de pago-factura, veo si hay pagos a cuenta
      For Each Dr As DataRow In dtFACTURAS.Rows
         ' For one order and invoice pair this returns one row per on-account imputation of that
         ' order. The invoice's order and the invoice are echoed back as constants, and the
         ' prepaid order goes into REGISTRO_ORDEN_PAGO_ASIENTO. The later query then reads
         ' treasury entries from the prepaid order while still matching the invoice imputation of
         ' the current order.
         Using da As New SqlClient.SqlDataAdapter("
         SELECT 
         @REGISTRO_ORDEN_PAGO_FACTURA AS REGISTRO_ORDEN_PAGO_FACTURA, 
         REGISTRO_ORDEN_PAGO AS REGISTRO_ORDEN_PAGO_ASIENTO, 
         @REGISTRO_FACTURA AS REGISTRO_FACTURA 
         FROM ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA 
         WHERE 
         REGISTRO_CUIT = @REGISTRO_CUIT AND 
         REGISTRO = @REGISTRO_ORDEN_PAGO_FACTURA", CADENA_CONEXION_SQLSERVER())
            da.SelectCommand().Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
            da.SelectCommand().Parameters.AddWithValue("@REGISTRO_ORDEN_PAGO_FACTURA", Dr("REGISTRO_ORDEN_PAGO_FACTURA"))
            da.SelectCommand().Parameters.AddWithValue("@REGISTRO", Dr("REGISTRO_ORDEN_PAGO_FACTURA"))
            da.SelectCommand().Parameters.AddWithValue("@REGISTRO_FACTURA", Dr("REGISTRO_FACTURA")) ' se conserva el registro de la factura
            ' Each Fill appends to the same table, so dtPAGOS_A_CUENTA grows across the loop; a
            ' pair with no on-account imputations adds nothing.
            da.Fill(dtPAGOS_A_CUENTA)
         End Using
      Next

      ' Preparar el SQL para el resto
      dtPAGOS = New DataTable
      ' The invoice imputation is matched through @REGISTRO_ORDEN_PAGO_FACTURA and
      ' @REGISTRO_FACTURA, but the treasury lines come from the order in
      ' @REGISTRO_ORDEN_PAGO_ASIENTO. Each detail table is left-joined only when TIPO_MEDIO_PAGO
      ' selects it, so one row comes out per treasury imputation line, and columns of other
      ' payment types stay NULL. NUMERO_ORDEN_PAGO pads both parts: NUMERO1 3 and NUMERO2 1234
      ' give "X 0000300001234".
      Dim SQL_orden_pago As String = "SELECT ASIENTOS_TESORERIA.REGISTRO_CUIT, ASIENTOS_TESORERIA.REGISTRO, ASIENTOS_TESORERIA.TIPO_MOVIMIENTO, ASIENTOS_TESORERIA.REGISTRO_MOVIMIENTO, 0 AS RENGLON, ORDENES_PAGO.REGISTRO, ORDENES_PAGO.FECHA AS FECHA_ORDEN_PAGO, 'X ' + RIGHT('00000' + LTRIM(STR(ORDENES_PAGO.NUMERO1)), 5) + RIGHT('00000000' + LTRIM(STR(ORDENES_PAGO.NUMERO2)), 8) AS NUMERO_ORDEN_PAGO, COMPRAS_FACTURAS.FECHA AS FECHA_FACTURA, COMPRAS_FACTURAS.TIPO_COMPROBANTE, COMPRAS_FACTURAS.NUMERO1, COMPRAS_FACTURAS.NUMERO2, COMPRAS_FACTURAS.NUMERO_DOCUMENTO, COMPRAS_FACTURAS.NOMBRE, COMPRAS_FACTURAS.IMPORTE_TOTAL AS TOTAL_FACTURA, COMPRAS_FACTURAS.IMPORTE_TOTAL - COMPRAS_FACTURAS.IMPORTE_PAGADO AS SALDO_FACTURA, COMPRAS_FACTURAS.DESCRIPCION AS DESCRIPCION_FACTURA, ORDENES_PAGO_FACTURAS.IMPORTE AS IMPORTE_IMPUTADO, ASIENTOS_TESORERIA_IMPUTACIONES.DETALLE, ASIENTOS_TESORERIA_IMPUTACIONES.CODIGO_MEDIO_PAGO, ASIENTOS_TESORERIA_IMPUTACIONES.IMPORTE_HABER AS MONTO_UTILIZADO, TIPOS_COMPROBANTE.DESCRIPCION_CORTA AS DESCRIPCION_TIPO_COMPROBANTE, CASE 
                     WHEN ASIENTOS_TESORERIA_IMPUTACIONES.TIPO_MEDIO_PAGO = 31 THEN 1  
                     WHEN ASIENTOS_TESORERIA_IMPUTACIONES.TIPO_MEDIO_PAGO = 5 THEN (CASE WHEN ASIENTOS_TESORERIA_CHEQUES_PROPIOS.TIPO_ENTREGA = 2 THEN 1 ELSE 2 END) 
                     WHEN ASIENTOS_TESORERIA_IMPUTACIONES.TIPO_MEDIO_PAGO = 29 THEN (CASE WHEN ASIENTOS_TESORERIA_CHEQUES_TERCEROS_PASADOS.TIPO_ENTREGA = 2 THEN 1 ELSE 2 END)
                     WHEN ASIENTOS_TESORERIA_IMPUTACIONES.TIPO_MEDIO_PAGO = 30 THEN 4 
                     WHEN (
                           ASIENTOS_TESORERIA_IMPUTACIONES.TIPO_MEDIO_PAGO = 22 OR 
                           ASIENTOS_TESORERIA_IMPUTACIONES.TIPO_MEDIO_PAGO = 21 OR 
                           ASIENTOS_TESORERIA_IMPUTACIONES.TIPO_MEDIO_PAGO = 20 OR 
                           ASIENTOS_TESORERIA_IMPUTACIONES.TIPO_MEDIO_PAGO = 23 OR 
                           ASIENTOS_TESORERIA_IMPUTACIONES.TIPO_MEDIO_PAGO = 28 OR 
                           ASIENTOS_TESORERIA_IMPUTACIONES.TIPO_MEDIO_PAGO = 24 OR 
                           ASIENTOS_TESORERIA_IMPUTACIONES.TIPO_MEDIO_PAGO = 33
                           ) THEN 3 
                     ELSE NULL END 
                     AS TIPO_DE_PAGO, CASE 
                     WHEN ASIENTOS_TESORERIA_IMPUTACIONES.TIPO_MEDIO_PAGO = 5 THEN 'CHEQUE PROPIO'   
                     WHEN ASIENTOS_TESORERIA_IMPUTACIONES.TIPO_MEDIO_PAGO = 29 THEN 'CHEQUE DE TERCEROS' 
                     ELSE NULL END
                     AS TIPO_CARTERA, CASE 
                     WHEN ASIENTOS_TESORERIA_IMPUTACIONES.TIPO_MEDIO_PAGO = 5 THEN ASIENTOS_TESORERIA_CHEQUES_PROPIOS.NUMERO_CHEQUE 
                     WHEN ASIENTOS_TESORERIA_IMPUTACIONES.TIPO_MEDIO_PAGO = 29 THEN ASIENTOS_TESORERIA_CHEQUES_TERCEROS_PASADOS.NUMERO_CHEQUE 
                     ELSE NULL END 
                     AS NUMERO_CHEQUE, CASE 
                     WHEN ASIENTOS_TESORERIA_IMPUTACIONES.TIPO_MEDIO_PAGO = 5 AND ASIENTOS_TESORERIA_CHEQUES_PROPIOS.TIPO_CLAUSULA = 1 THEN 1 
                     WHEN ASIENTOS_TESORERIA_IMPUTACIONES.TIPO_MEDIO_PAGO = 5 AND ASIENTOS_TESORERIA_CHEQUES_PROPIOS.TIPO_CLAUSULA = 2 THEN 2 
                     WHEN ASIENTOS_TESORERIA_IMPUTACIONES.TIPO_MEDIO_PAGO = 29 AND ASIENTOS_TESORERIA_CHEQUES_TERCEROS_PASADOS.TIPO_CLAUSULA = 1 THEN 1 
                     WHEN ASIENTOS_TESORERIA_IMPUTACIONES.TIPO_MEDIO_PAGO = 29 AND ASIENTOS_TESORERIA_CHEQUES_TERCEROS_PASADOS.TIPO_CLAUSULA = 2 THEN 2 
                     ELSE NULL END
                     AS CLAUSULA_CHEQUE, CASE 
                     WHEN ASIENTOS_TESORERIA_IMPUTACIONES.TIPO_MEDIO_PAGO = 5 AND ASIENTOS_TESORERIA_CHEQUES_PROPIOS.FECHA_COBRO IS NULL THEN 1  
                     WHEN ASIENTOS_TESORERIA_IMPUTACIONES.TIPO_MEDIO_PAGO = 5 AND NOT ASIENTOS_TESORERIA_CHEQUES_PROPIOS.FECHA_COBRO IS NULL THEN 2  
                     WHEN ASIENTOS_TESORERIA_IMPUTACIONES.TIPO_MEDIO_PAGO = 29 AND ASIENTOS_TESORERIA_CHEQUES_TERCEROS_PASADOS.FECHA_COBRO IS NULL THEN 1  
                     WHEN ASIENTOS_TESORERIA_IMPUTACIONES.TIPO_MEDIO_PAGO = 29 AND NOT ASIENTOS_TESORERIA_CHEQUES_TERCEROS_PASADOS.FECHA_COBRO IS NULL THEN 2  
                     ELSE NULL END
                     AS TIPO_CHEQUE, CASE 
                     WHEN ASIENTOS_TESORERIA_IMPUTACIONES.TIPO_MEDIO_PAGO = 31 THEN 3 
                     WHEN ASIENTOS_TESORERIA_IMPUTACIONES.TIPO_MEDIO_PAGO = 5 AND ASIENTOS_TESORERIA_CHEQUES_PROPIOS.TIPO_ENTREGA = 2 THEN 4 
                     WHEN ASIENTOS_TESORERIA_IMPUTACIONES.TIPO_MEDIO_PAGO = 29 AND ASIENTOS_TESORERIA_CHEQUES_TERCEROS_PASADOS.TIPO_ENTREGA = 2 THEN 4 
                     ELSE NULL END 
                     AS TIPO_DEPOSITO, CASE 
                     WHEN ASIENTOS_TESORERIA_IMPUTACIONES.TIPO_MEDIO_PAGO = 20 THEN 2  
                     WHEN ASIENTOS_TESORERIA_IMPUTACIONES.TIPO_MEDIO_PAGO = 22 THEN 1  
                     WHEN ASIENTOS_TESORERIA_IMPUTACIONES.TIPO_MEDIO_PAGO = 28 THEN 3  
                     WHEN ASIENTOS_TESORERIA_IMPUTACIONES.TIPO_MEDIO_PAGO = 33 THEN 4  
                     WHEN ASIENTOS_TESORERIA_IMPUTACIONES.TIPO_MEDIO_PAGO = 23 THEN 6  
                     WHEN ASIENTOS_TESORERIA_IMPUTACIONES.TIPO_MEDIO_PAGO = 24 THEN 6  
                     WHEN ASIENTOS_TESORERIA_IMPUTACIONES.TIPO_MEDIO_PAGO = 21 THEN 6 
                     ELSE NULL END 
                     AS TIPO_RETENCION, CASE 
                     WHEN ASIENTOS_TESORERIA_IMPUTACIONES.TIPO_MEDIO_PAGO = 22 THEN LTRIM(STR(ASIENTOS_TESORERIA_RETENCION_PRACTICADA_GANANCIAS.NUMERO_CERTIFICADO)) 
                     WHEN ASIENTOS_TESORERIA_IMPUTACIONES.TIPO_MEDIO_PAGO = 21 THEN LTRIM(STR(ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBB.NUMERO_CERTIFICADO)) 
                     WHEN ASIENTOS_TESORERIA_IMPUTACIONES.TIPO_MEDIO_PAGO = 20 THEN ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IVA.NUMERO_CERTIFICADO 
                     WHEN ASIENTOS_TESORERIA_IMPUTACIONES.TIPO_MEDIO_PAGO = 23 THEN '' 
                     WHEN ASIENTOS_TESORERIA_IMPUTACIONES.TIPO_MEDIO_PAGO = 24 THEN LTRIM(STR(ASIENTOS_TESORERIA_RETENCION_PRACTICADA_OTROS.NUMERO_CERTIFICADO)) 
                     WHEN ASIENTOS_TESORERIA_IMPUTACIONES.TIPO_MEDIO_PAGO = 28 THEN LTRIM(STR(ASIENTOS_TESORERIA_RETENCION_PRACTICADA_SUSS.NUMERO_CERTIFICADO)) 
                     WHEN ASIENTOS_TESORERIA_IMPUTACIONES.TIPO_MEDIO_PAGO = 33 THEN LTRIM(STR(ASIENTOS_TESORERIA_RETENCION_PRACTICADA_OTROS.NUMERO_CERTIFICADO)) 
                     ELSE NULL END 
                     AS NUMERO_CONSTANCIA, CASE 
                     WHEN ASIENTOS_TESORERIA_IMPUTACIONES.TIPO_MEDIO_PAGO = 22 THEN ASIENTOS_TESORERIA_IMPUTACIONES.DETALLE  
                     WHEN ASIENTOS_TESORERIA_IMPUTACIONES.TIPO_MEDIO_PAGO = 21 THEN ASIENTOS_TESORERIA_IMPUTACIONES.DETALLE  
                     WHEN ASIENTOS_TESORERIA_IMPUTACIONES.TIPO_MEDIO_PAGO = 20 THEN ASIENTOS_TESORERIA_IMPUTACIONES.DETALLE  
                     WHEN ASIENTOS_TESORERIA_IMPUTACIONES.TIPO_MEDIO_PAGO = 23 THEN ASIENTOS_TESORERIA_IMPUTACIONES.DETALLE  
                     WHEN ASIENTOS_TESORERIA_IMPUTACIONES.TIPO_MEDIO_PAGO = 24 THEN ASIENTOS_TESORERIA_IMPUTACIONES.DETALLE  
                     WHEN ASIENTOS_TESORERIA_IMPUTACIONES.TIPO_MEDIO_PAGO = 28 THEN ASIENTOS_TESORERIA_IMPUTACIONES.DETALLE  
                     WHEN ASIENTOS_TESORERIA_IMPUTACIONES.TIPO_MEDIO_PAGO = 33 THEN ASIENTOS_TESORERIA_IMPUTACIONES.DETALLE  
                     ELSE NULL END 
                     AS DESCRIPCION_CONSTANCIA, CASE 
                     WHEN ASIENTOS_TESORERIA_IMPUTACIONES.TIPO_MEDIO_PAGO = 5 THEN ASIENTOS_TESORERIA_CHEQUES_PROPIOS.CODIGO_BANCO 
                     WHEN ASIENTOS_TESORERIA_IMPUTACIONES.TIPO_MEDIO_PAGO = 29 THEN ASIENTOS_TESORERIA_CHEQUES_TERCEROS_PASADOS.CODIGO_BANCO 
                     WHEN ASIENTOS_TESORERIA_IMPUTACIONES.TIPO_MEDIO_PAGO = 30 THEN ASIENTOS_TESORERIA_TRANSFERENCIAS_EGRESOS.CODIGO_BANCO 
                     WHEN ASIENTOS_TESORERIA_IMPUTACIONES.TIPO_MEDIO_PAGO = 31 THEN ASIENTOS_TESORERIA_DEPOSITOS_EGRESOS.CODIGO_BANCO 
                     ELSE NULL END 
                     AS CODIGO_BANCO, CASE 
                     WHEN ASIENTOS_TESORERIA_IMPUTACIONES.TIPO_MEDIO_PAGO = 5 THEN ASIENTOS_TESORERIA_CHEQUES_PROPIOS.CODIGO_SUCURSAL
                     WHEN ASIENTOS_TESORERIA_IMPUTACIONES.TIPO_MEDIO_PAGO = 29 THEN ASIENTOS_TESORERIA_CHEQUES_TERCEROS_PASADOS.CODIGO_SUCURSAL
                     WHEN ASIENTOS_TESORERIA_IMPUTACIONES.TIPO_MEDIO_PAGO = 30 THEN ASIENTOS_TESORERIA_TRANSFERENCIAS_EGRESOS.CODIGO_SUCURSAL 
                     WHEN ASIENTOS_TESORERIA_IMPUTACIONES.TIPO_MEDIO_PAGO = 31 THEN ASIENTOS_TESORERIA_DEPOSITOS_EGRESOS.CODIGO_SUCURSAL 
                     ELSE NULL END 
                     AS CODIGO_SUCURSAL, CASE 
                     WHEN ASIENTOS_TESORERIA_IMPUTACIONES.TIPO_MEDIO_PAGO = 5 THEN ASIENTOS_TESORERIA_CHEQUES_PROPIOS.NUMERO_CUENTA 
                     WHEN ASIENTOS_TESORERIA_IMPUTACIONES.TIPO_MEDIO_PAGO = 29 THEN ASIENTOS_TESORERIA_CHEQUES_TERCEROS_PASADOS.NUMERO_CUENTA 
                     WHEN ASIENTOS_TESORERIA_IMPUTACIONES.TIPO_MEDIO_PAGO = 30 THEN ASIENTOS_TESORERIA_TRANSFERENCIAS_EGRESOS.NUMERO_CUENTA 
                     WHEN ASIENTOS_TESORERIA_IMPUTACIONES.TIPO_MEDIO_PAGO = 31 THEN ASIENTOS_TESORERIA_DEPOSITOS_EGRESOS.NUMERO_CUENTA 
                     ELSE NULL END 
                     AS NUMERO_CUENTA, CASE 
                     WHEN ASIENTOS_TESORERIA_IMPUTACIONES.TIPO_MEDIO_PAGO = 30 THEN ASIENTOS_TESORERIA_TRANSFERENCIAS_EGRESOS.IMPORTE 
                     WHEN ASIENTOS_TESORERIA_IMPUTACIONES.TIPO_MEDIO_PAGO = 31 THEN ASIENTOS_TESORERIA_DEPOSITOS_EGRESOS.IMPORTE 
                     ELSE 0 END 
                     AS IMPORTE_EGRESO, ASIENTOS_TESORERIA_IMPUTACIONES.IMPORTE_HABER - ASIENTOS_TESORERIA_IMPUTACIONES.IMPORTE_DEBE AS MONTO_TOTAL FROM ORDENES_PAGO INNER JOIN ORDENES_PAGO_FACTURAS ON ORDENES_PAGO_FACTURAS.REGISTRO_CUIT = ORDENES_PAGO.REGISTRO_CUIT AND ORDENES_PAGO_FACTURAS.REGISTRO = @REGISTRO_ORDEN_PAGO_FACTURA AND ORDENES_PAGO_FACTURAS.REGISTRO_FACTURA = @REGISTRO_FACTURA INNER JOIN ASIENTOS_TESORERIA ON ASIENTOS_TESORERIA.REGISTRO_CUIT = ORDENES_PAGO.REGISTRO_CUIT AND ASIENTOS_TESORERIA.TIPO_MOVIMIENTO = 4 AND ASIENTOS_TESORERIA.REGISTRO_MOVIMIENTO = ORDENES_PAGO.REGISTRO INNER JOIN ASIENTOS_TESORERIA_IMPUTACIONES ON ASIENTOS_TESORERIA_IMPUTACIONES.REGISTRO_CUIT = ASIENTOS_TESORERIA.REGISTRO_CUIT AND ASIENTOS_TESORERIA_IMPUTACIONES.NUMERO_LOCAL = ASIENTOS_TESORERIA.NUMERO_LOCAL AND ASIENTOS_TESORERIA_IMPUTACIONES.REGISTRO = ASIENTOS_TESORERIA.REGISTRO LEFT JOIN ASIENTOS_TESORERIA_CHEQUES_PROPIOS ON ASIENTOS_TESORERIA_CHEQUES_PROPIOS.REGISTRO_CUIT = ASIENTOS_TESORERIA_IMPUTACIONES.REGISTRO_CUIT AND ASIENTOS_TESORERIA_CHEQUES_PROPIOS.NUMERO_LOCAL = ASIENTOS_TESORERIA_IMPUTACIONES.NUMERO_LOCAL AND ASIENTOS_TESORERIA_CHEQUES_PROPIOS.REGISTRO = ASIENTOS_TESORERIA_IMPUTACIONES.REGISTRO AND ASIENTOS_TESORERIA_CHEQUES_PROPIOS.RENGLON_IMPUTACION = ASIENTOS_TESORERIA_IMPUTACIONES.RENGLON AND ASIENTOS_TESORERIA_IMPUTACIONES.TIPO_MEDIO_PAGO = 5 LEFT JOIN ASIENTOS_TESORERIA_CHEQUES_TERCEROS_PASADOS ON ASIENTOS_TESORERIA_CHEQUES_TERCEROS_PASADOS.REGISTRO_CUIT = ASIENTOS_TESORERIA_IMPUTACIONES.REGISTRO_CUIT AND ASIENTOS_TESORERIA_CHEQUES_TERCEROS_PASADOS.NUMERO_LOCAL = ASIENTOS_TESORERIA_IMPUTACIONES.NUMERO_LOCAL AND ASIENTOS_TESORERIA_CHEQUES_TERCEROS_PASADOS.REGISTRO = ASIENTOS_TESORERIA_IMPUTACIONES.REGISTRO AND ASIENTOS_TESORERIA_CHEQUES_TERCEROS_PASADOS.RENGLON_IMPUTACION = ASIENTOS_TESORERIA_IMPUTACIONES.RENGLON AND ASIENTOS_TESORERIA_IMPUTACIONES.TIPO_MEDIO_PAGO = 29 LEFT JOIN ASIENTOS_TESORERIA_TRANSFERENCIAS_EGRESOS ON ASIENTOS_TESORERIA_TRANSFERENCIAS_EGRESOS.REGISTRO_CUIT = ASIENTOS_TESORERIA_IMPUTACIONES.REGISTRO_CUIT AND ASIENTOS_TESORERIA_TRANSFERENCIAS_EGRESOS.NUMERO_LOCAL = ASIENTOS_TESORERIA_IMPUTACIONES.NUMERO_LOCAL AND ASIENTOS_TESORERIA_TRANSFERENCIAS_EGRESOS.REGISTRO = ASIENTOS_TESORERIA_IMPUTACIONES.REGISTRO AND ASIENTOS_TESORERIA_TRANSFERENCIAS_EGRESOS.RENGLON_IMPUTACION = ASIENTOS_TESORERIA_IMPUTACIONES.RENGLON AND ASIENTOS_TESORERIA_IMPUTACIONES.TIPO_MEDIO_PAGO = 30 LEFT JOIN ASIENTOS_TESORERIA_DEPOSITOS_EGRESOS ON ASIENTOS_TESORERIA_DEPOSITOS_EGRESOS.REGISTRO_CUIT = ASIENTOS_TESORERIA_IMPUTACIONES.REGISTRO_CUIT AND ASIENTOS_TESORERIA_DEPOSITOS_EGRESOS.NUMERO_LOCAL = ASIENTOS_TESORERIA_IMPUTACIONES.NUMERO_LOCAL AND ASIENTOS_TESORERIA_DEPOSITOS_EGRESOS.REGISTRO = ASIENTOS_TESORERIA_IMPUTACIONES.REGISTRO AND ASIENTOS_TESORERIA_DEPOSITOS_EGRESOS.RENGLON_IMPUTACION = ASIENTOS_TESORERIA_IMPUTACIONES.RENGLON AND ASIENTOS_TESORERIA_IMPUTACIONES.TIPO_MEDIO_PAGO = 31 LEFT JOIN ASIENTOS_TESORERIA_RETENCION_PRACTICADA_GANANCIAS ON ASIENTOS_TESORERIA_RETENCION_PRACTICADA_GANANCIAS.REGISTRO_CUIT = ASIENTOS_TESORERIA_IMPUTACIONES.REGISTRO_CUIT AND ASIENTOS_TESORERIA_RETENCION_PRACTICADA_GANANCIAS.NUMERO_LOCAL = ASIENTOS_TESORERIA_IMPUTACIONES.NUMERO_LOCAL AND ASIENTOS_TESORERIA_RETENCION_PRACTICADA_GANANCIAS.REGISTRO = ASIENTOS_TESORERIA_IMPUTACIONES.REGISTRO AND ASIENTOS_TESORERIA_IMPUTACIONES.TIPO_MEDIO_PAGO = 22 LEFT JOIN ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBB ON ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBB.REGISTRO_CUIT = ASIENTOS_TESORERIA_IMPUTACIONES.REGISTRO_CUIT AND ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBB.NUMERO_LOCAL = ASIENTOS_TESORERIA_IMPUTACIONES.NUMERO_LOCAL AND ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBB.REGISTRO = ASIENTOS_TESORERIA_IMPUTACIONES.REGISTRO AND ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBB.RENGLON_IMPUTACION = ASIENTOS_TESORERIA_IMPUTACIONES.RENGLON AND ASIENTOS_TESORERIA_IMPUTACIONES.TIPO_MEDIO_PAGO = 21 LEFT JOIN ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IVA ON ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IVA.REGISTRO_CUIT = ASIENTOS_TESORERIA_IMPUTACIONES.REGISTRO_CUIT AND ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IVA.NUMERO_LOCAL = ASIENTOS_TESORERIA_IMPUTACIONES.NUMERO_LOCAL AND ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IVA.REGISTRO = ASIENTOS_TESORERIA_IMPUTACIONES.REGISTRO AND ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IVA.RENGLON_IMPUTACION = ASIENTOS_TESORERIA_IMPUTACIONES.RENGLON AND ASIENTOS_TESORERIA_IMPUTACIONES.TIPO_MEDIO_PAGO = 20 LEFT JOIN ASIENTOS_TESORERIA_RETENCION_PRACTICADA_SUSS ON ASIENTOS_TESORERIA_RETENCION_PRACTICADA_SUSS.REGISTRO_CUIT = ASIENTOS_TESORERIA_IMPUTACIONES.REGISTRO_CUIT AND ASIENTOS_TESORERIA_RETENCION_PRACTICADA_SUSS.NUMERO_LOCAL = ASIENTOS_TESORERIA_IMPUTACIONES.NUMERO_LOCAL AND ASIENTOS_TESORERIA_RETENCION_PRACTICADA_SUSS.REGISTRO = ASIENTOS_TESORERIA_IMPUTACIONES.REGISTRO AND ASIENTOS_TESORERIA_RETENCION_PRACTICADA_SUSS.RENGLON_IMPUTACION = ASIENTOS_TESORERIA_IMPUTACIONES.RENGLON AND ASIENTOS_TESORERIA_IMPUTACIONES.TIPO_MEDIO_PAGO = 28 LEFT JOIN ASIENTOS_TESORERIA_RETENCION_PRACTICADA_OTROS ON ASIENTOS_TESORERIA_RETENCION_PRACTICADA_OTROS.REGISTRO_CUIT = ASIENTOS_TESORERIA_IMPUTACIONES.REGISTRO_CUIT AND ASIENTOS_TESORERIA_RETENCION_PRACTICADA_OTROS.NUMERO_LOCAL = ASIENTOS_TESORERIA_IMPUTACIONES.NUMERO_LOCAL AND ASIENTOS_TESORERIA_RETENCION_PRACTICADA_OTROS.REGISTRO = ASIENTOS_TESORERIA_IMPUTACIONES.REGISTRO AND ASIENTOS_TESORERIA_RETENCION_PRACTICADA_OTROS.RENGLON_IMPUTACION = ASIENTOS_TESORERIA_IMPUTACIONES.RENGLON AND (ASIENTOS_TESORERIA_IMPUTACIONES.TIPO_MEDIO_PAGO = 33 OR ASIENTOS_TESORERIA_IMPUTACIONES.TIPO_MEDIO_PAGO = 24) INNER JOIN COMPRAS_FACTURAS ON COMPRAS_FACTURAS.REGISTRO_CUIT = ORDENES_PAGO_FACTURAS.REGISTRO_CUIT AND COMPRAS_FACTURAS.REGISTRO = @REGISTRO_FACTURA LEFT JOIN TIPOS_COMPROBANTE ON TIPOS_COMPROBANTE.TIPO = COMPRAS_FACTURAS.TIPO_COMPROBANTE WHERE ORDENES_PAGO.REGISTRO_CUIT = @REGISTRO_CUIT AND ORDENES_PAGO.REGISTRO = @REGISTRO_ORDEN_PAGO_ASIENTO"
      ' This first run, with every parameter at zero, gives dtPAGOS the query's columns before the
      ' real fills append to it, so the table has its schema even when no order matches.
      Using da As New SqlClient.SqlDataAdapter(SQL_orden_pago, CADENA_CONEXION_SQLSERVER())
         da.SelectCommand().Parameters.AddWithValue("@REGISTRO_CUIT", 0)
         da.SelectCommand().Parameters.AddWithValue("@REGISTRO_ORDEN_PAGO_FACTURA", 0)
         da.SelectCommand().Parameters.AddWithValue("@REGISTRO_ORDEN_PAGO_ASIENTO", 0)
         da.SelectCommand().Parameters.AddWithValue("@REGISTRO_FACTURA", 0)
         da.Fill(dtPAGOS)
      End Using

      ' primero veo los pagos de cada orden de pago-factura
      For Each Dr As DataRow In dtFACTURAS.Rows
         ' Direct payments: both order parameters carry the same order, so the invoice and the
         ' treasury lines come from that one order.
         Using da As New SqlClient.SqlDataAdapter(SQL_orden_pago, CADENA_CONEXION_SQLSERVER())
            da.SelectCommand().Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
            da.SelectCommand().Parameters.AddWithValue("@REGISTRO_ORDEN_PAGO_FACTURA", Dr("REGISTRO_ORDEN_PAGO_FACTURA"))
            da.SelectCommand().Parameters.AddWithValue("@REGISTRO_ORDEN_PAGO_ASIENTO", Dr("REGISTRO_ORDEN_PAGO_ASIENTO"))
            da.SelectCommand().Parameters.AddWithValue("@REGISTRO_FACTURA", Dr("REGISTRO_FACTURA"))
            da.Fill(dtPAGOS)
         End Using
      Next

      ' luego veo los pagos a cuenta
      For Each Dr As DataRow In dtPAGOS_A_CUENTA.Rows
         ' On-account payments: the treasury lines of the prepaid order are reported against the
         ' invoice imputed in the later order, and run after the direct ones only to append; the
         ' final order comes from the sort below.
         Using da As New SqlClient.SqlDataAdapter(SQL_orden_pago, CADENA_CONEXION_SQLSERVER())
            da.SelectCommand().Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
            da.SelectCommand().Parameters.AddWithValue("@REGISTRO_ORDEN_PAGO_FACTURA", Dr("REGISTRO_ORDEN_PAGO_FACTURA"))
            da.SelectCommand().Parameters.AddWithValue("@REGISTRO_ORDEN_PAGO_ASIENTO", Dr("REGISTRO_ORDEN_PAGO_ASIENTO"))
            da.SelectCommand().Parameters.AddWithValue("@REGISTRO_FACTURA", Dr("REGISTRO_FACTURA"))
            da.Fill(dtPAGOS)
         End Using
      Next

      ' Sorts by invoice, then by order and payment code, because the fills appended rows grouped
      ' by the loops above. DataTable.Select with an empty filter returns every row in the given
      ' sort.
      Dim Rows As DataRow() = dtPAGOS.Select("", "FECHA_FACTURA, NUMERO_DOCUMENTO, TIPO_COMPROBANTE, NUMERO1, NUMERO2, FECHA_ORDEN_PAGO, NUMERO_ORDEN_PAGO, CODIGO_MEDIO_PAGO")
      ' Clone copies only the columns, giving an empty table of the same schema that the sorted
      ' rows are copied back into.
      dtPAGOS = dtPAGOS.Clone()

      For Each Row In Rows
         ' ImportRow copies each row's values in sorted order, so row positions in dtPAGOS now
         ' follow the sort used for RENGLON and for the export.
         dtPAGOS.ImportRow(Row)
      Next

      ' Cargo dataset 
      dsListados_movimientos_DDJJ_SF160 = New DataSetListados_movimientos_DDJJ_SF160
      ' Unlike the compra listing, every payment row is numbered, 1 to the row count, in sorted
      ' order.
      For i = 0 To dtPAGOS.Rows.Count - 1
         With dtPAGOS.Rows(i)
            Dim DataRow As DataSetListados_movimientos_DDJJ_SF160.PAGOSRow = dsListados_movimientos_DDJJ_SF160.PAGOS.NewPAGOSRow() 'crear un nuevo dataRow
            DataRow.RENGLON = i + 1
            ' FECHA_FACTURA and FECHA_ORDEN_PAGO come from inner joins, so CDate gets a value
            ' unless the stored date itself is NULL.
            DataRow.FECHA_FACTURA = CDate(.Item("FECHA_FACTURA"))
            DataRow.TIPO_COMPROBANTE = oTIPOS_COMPROBANTE.SELECT_DESCRIPCION_CORTA(CInt(.Item("TIPO_COMPROBANTE")))
            DataRow.PUNTO_VENTA = CInt(.Item("NUMERO1"))
            DataRow.NUMERO = CInt(.Item("NUMERO2"))
            DataRow.CUIT = .Item("NUMERO_DOCUMENTO").ToString
            DataRow.NOMBRE = .Item("NOMBRE").ToString
            DataRow.TOTAL_FACTURA = CDec(.Item("TOTAL_FACTURA"))
            DataRow.SALDO_FACTURA = CDec(.Item("SALDO_FACTURA"))
            DataRow.IMPORTE_IMPUTADO = CDec(.Item("IMPORTE_IMPUTADO"))
            DataRow.DESCRIPCION_FACTURA = .Item("DESCRIPCION_FACTURA").ToString
            DataRow.FECHA_ORDEN_PAGO = CDate(.Item("FECHA_ORDEN_PAGO"))
            DataRow.NUMERO_ORDEN_PAGO = .Item("NUMERO_ORDEN_PAGO").ToString
            DataRow.DETALLE = .Item("DETALLE").ToString
            ' The coded columns are copied as text, and a NULL from the SQL CASE becomes an empty
            ' string through DBNull.ToString.
            DataRow.TIPO_PAGO = .Item("TIPO_DE_PAGO").ToString
            DataRow.TIPO_CARTERA = .Item("TIPO_CARTERA").ToString
            DataRow.TIPO_CHEQUE = .Item("TIPO_CHEQUE").ToString
            DataRow.NUMERO_CHEQUE = .Item("NUMERO_CHEQUE").ToString
            DataRow.CLAUSULA_CHEQUE = .Item("CLAUSULA_CHEQUE").ToString
            DataRow.TIPO_DEPOSITO = .Item("TIPO_DEPOSITO").ToString
            DataRow.CODIGO_BANCO = .Item("CODIGO_BANCO").ToString
            DataRow.CODIGO_SUCURSAL = .Item("CODIGO_SUCURSAL").ToString
            DataRow.NUMERO_CUENTA = .Item("NUMERO_CUENTA").ToString
            DataRow.TIPO_RETENCION = .Item("TIPO_RETENCION").ToString
            DataRow.NUMERO_CONSTANCIA = .Item("NUMERO_CONSTANCIA").ToString
            ' MONTO_UTILIZADO is the line's haber and MONTO_TOTAL is haber minus debe; for
            ' example, a line with haber 1000 and debe 0 gives 1000 for both, and CDec throws if
            ' either is NULL.
            DataRow.MONTO_UTILIZADO = CDec(.Item("MONTO_UTILIZADO"))
            DataRow.MONTO_TOTAL = CDec(.Item("MONTO_TOTAL"))
            DataRow.DESCRIPCION_CONSTANCIA = .Item("DESCRIPCION_CONSTANCIA").ToString

            dsListados_movimientos_DDJJ_SF160.PAGOS.AddPAGOSRow(DataRow)  'agregar fila al detalle del report el dataset
         End With
      Next
   End Sub

   ''' <summary>
   ''' Writes one '@'-separated line per included purchase row of dtCOMPRAS, so LEER_COMPRA_ITEM
   ''' must run first for the wanted month and item.
   ''' </summary>
   Public Shared Sub EXPORTAR_COMPRA_CANCHADA(ByVal FullPath As String, ByVal periodo As String)

      ' Append is False, so an existing file is overwritten. With ASCII encoding, any non-ASCII
      ' character in the written text is replaced by '?'.
      Using FILE_TXT As New System.IO.StreamWriter(FullPath, False, System.Text.Encoding.ASCII)

      ' RECORRO DATATABLE DE COMPRAS DE CANCHADA
      For i = 0 To dtCOMPRAS.Rows.Count - 1
         With dtCOMPRAS.Rows(i)
            ' Rows with INCLUIR_SF160 false are skipped, so the file can be empty even when the
            ' listing has rows.
            If CBool(.Item("INCLUIR_SF160")) Then
            ' Each line has twelve fields in fixed order: supplier CUIT, type, date, point of
            ' sale, number, weight, price, purchase type, harvest year, rubro, VAT rate and
            ' perceptions. Only the last is closed by WriteLine instead of '@'.
            FILE_TXT.Write(FormatoCuit(.Item("NUMERO_DOCUMENTO").ToString) + "@") ' Cuit de proveedor, a.k.a. Productor
            FILE_TXT.Write(TipoComprobanteMisiones(CShort(.Item("TIPO_COMPROBANTE"))) + "@") ' Tipo comprobante
            FILE_TXT.Write(Format(.Item("FECHA"), "dd/MM/yyyy") + "@") ' Fecha de comprobante
            ' Zero-padded widths: NUMERO1 3 becomes "0003" and NUMERO2 1234 becomes "00001234".
            FILE_TXT.Write(Format(.Item("NUMERO1"), "0000") + "@") ' Punto de venta
            FILE_TXT.Write(Format(.Item("NUMERO2"), "00000000") + "@") ' Numero de comprobante
            ' Weight and price are written with two decimals and a point, whatever the current
            ' culture; for example, 1500.5 becomes "1500.50".
            FILE_TXT.Write(FormatoConPuntoDecimal(Format(.Item("CANTIDAD"), "0.00")) + "@") ' Peso
            FILE_TXT.Write(FormatoConPuntoDecimal(Format(.Item("PRECIO"), "0.00")) + "@") ' Precio
            ' Tipo de compra and rubro are constants written for every row, independent of the
            ' values stored in the dataset by LEER_COMPRA_ITEM.
            FILE_TXT.Write(Format(TIPO_COMPRA_ZAFRA, "0") + "@") ' Tipo de compra: hard-coded 1
            ' The harvest year field is always written as "0000".
            FILE_TXT.Write(Format(0, "0000") + "@")  ' Año de zafra
            FILE_TXT.Write(Format(RUBROS_RUBRO_A_ORIGEN_MISIONES, "00") + "@")  ' Rubro
            ' The VAT rate is formatted as a whole number with two digits, so 21 becomes "21" and
            ' any fraction is rounded away.
            FILE_TXT.Write(Format(.Item("PORCENTAJE_IVA"), "00") + "@")  ' % IVA
            FILE_TXT.WriteLine(FormatoConPuntoDecimal(Format(.Item("IMPORTE_PERCEPCIONES"), "0.00"))) ' Percepciones
            End If
         End With
      Next

      End Using

   End Sub


   ''' <summary>
   ''' Same twelve-field layout and row filter as EXPORTAR_COMPRA_CANCHADA, reading the same
   ''' dtCOMPRAS; only the purchase type and rubro constants differ.
   ''' </summary>
   Public Shared Sub EXPORTAR_COMPRA_HOJA_VERDE(ByVal FullPath As String, ByVal periodo As String)
      Using FILE_TXT As New System.IO.StreamWriter(FullPath, False, System.Text.Encoding.ASCII)
      For i = 0 To dtCOMPRAS.Rows.Count - 1
         With dtCOMPRAS.Rows(i)
            If CBool(.Item("INCLUIR_SF160")) Then
               FILE_TXT.Write(FormatoCuit(.Item("NUMERO_DOCUMENTO").ToString) + "@") ' Cuit de proveedor, a.k.a. Productor
               FILE_TXT.Write(TipoComprobanteMisiones(CShort(.Item("TIPO_COMPROBANTE"))) + "@") ' Tipo de comprobante
               FILE_TXT.Write(Format(.Item("FECHA"), "dd/MM/yyyy") + "@") ' Fecha de comprobante
               FILE_TXT.Write(Format(.Item("NUMERO1"), "0000") + "@") ' Punto de venta
               FILE_TXT.Write(Format(.Item("NUMERO2"), "00000000") + "@") ' Numero de comprobante
               FILE_TXT.Write(FormatoConPuntoDecimal(Format(.Item("CANTIDAD"), "0.00")) + "@") ' Peso
               FILE_TXT.Write(FormatoConPuntoDecimal(Format(.Item("PRECIO"), "0.00")) + "@") ' Precio
               ' Writes "4" as tipo de compra and "21" as rubro on every line.
               FILE_TXT.Write(Format(TIPO_COMPRA_HOJA_VERDE, "0") + "@") ' Tipo de compra: hard-coded 4
               FILE_TXT.Write(Format(0, "0000") + "@") ' Año de zafra
               FILE_TXT.Write(Format(RUBROS_RUBRO_B_ORIGEN_MISIONES, "00") + "@") ' Rubro
               FILE_TXT.Write(Format(.Item("PORCENTAJE_IVA"), "00") + "@") ' % IVA
               FILE_TXT.WriteLine(FormatoConPuntoDecimal(Format(.Item("IMPORTE_PERCEPCIONES"), "0.00"))) ' Percepciones
            End If
         End With
      Next
      End Using
   End Sub

   ''' <summary>
   ''' Writes one line per row of dtPAGOS in its sorted order, so LEER_PAGOS must run first; rows
   ''' are not filtered here.
   ''' </summary>
   Public Shared Sub EXPORTAR_PAGOS(ByVal FullPath As String, ByVal periodo As String)
      Using FILE_TXT As New System.IO.StreamWriter(FullPath, False, System.Text.Encoding.ASCII)
      For i = 0 To dtPAGOS.Rows.Count - 1
         With dtPAGOS.Rows(i)

            ' The company CUIT is looked up again for each row through oTABLA_CUITS and reshaped
            ' by FormatoCuit.
            FILE_TXT.Write(FormatoCuit(oTABLA_CUITS.SELECT_CUIT(REGISTRO_CUIT)) + "@") ' Cuit de la empresa
            ' Month and year are taken from periodo through GetMesPeriodo and GetAnioPeriodo, not
            ' from the rows, so periodo must match the month passed to LEER_PAGOS.
            FILE_TXT.Write(Format(GetMesPeriodo(periodo), "00") + "@") ' Mes
            FILE_TXT.Write(Format(GetAnioPeriodo(periodo), "0000") + "@") ' Año

            FILE_TXT.Write(FormatoCuit(.Item("NUMERO_DOCUMENTO").ToString) + "@") ' Cuit de proveedor, a.k.a. Productor
            FILE_TXT.Write(TipoComprobanteMisiones(CShort(.Item("TIPO_COMPROBANTE"))) + "@") ' tipo de comprobante
            FILE_TXT.Write(Format(.Item("NUMERO1"), "0000") + "@") ' Punto de venta
            FILE_TXT.Write(Format(.Item("NUMERO2"), "00000000") + "@") ' Numero de comprobante
            ' The SQL CASE gives 1 for the deposit payment type, 1 or 2 for own or third-party
            ' cheques depending on TIPO_ENTREGA, 4 for transfers and 3 for the retention types.
            ' Any other payment type leaves it NULL, which writes an empty field.
            FILE_TXT.Write(.Item("TIPO_DE_PAGO").ToString + "@") ' Tipo de operacion
            ' Both codes must be non-empty to be written as three digits each; for example, banco
            ' 7 and sucursal 45 give "007045". If either is missing, "000000" is written. CInt
            ' throws if a code is not numeric.
            If (.Item("CODIGO_BANCO").ToString <> "" And .Item("CODIGO_SUCURSAL").ToString <> "") Then
               FILE_TXT.Write(Format(CInt(.Item("CODIGO_BANCO")), "000") + Format(CInt(.Item("CODIGO_SUCURSAL")), "000") + "@")  ' Banco y sucursal
            Else
               FILE_TXT.Write("000000" + "@")  ' Banco y sucursal
            End If
            ' TIPO_DE_PAGO 3 writes the retention certificate number, and any other value writes
            ' the cheque number. Where the chosen column is NULL the field is empty.
            If If(IsDBNull(.Item("TIPO_DE_PAGO")), 0, CInt(.Item("TIPO_DE_PAGO"))) = 3 Then
               FILE_TXT.Write(.Item("NUMERO_CONSTANCIA").ToString + "@") ' N° de constancia u otra identificacion
            Else
               FILE_TXT.Write(.Item("NUMERO_CHEQUE").ToString + "@") ' N° de constancia u otra identificacion
            End If
            FILE_TXT.Write(.Item("NUMERO_CUENTA").ToString + "@") ' N° de cuenta
            ' NULL TIPO_DE_PAGO is turned into 0 so it falls to Case Else. Each branch writes
            ' exactly two fields, keeping the column count equal on every line.
            Select Case If(IsDBNull(.Item("TIPO_DE_PAGO")), 0, CInt(.Item("TIPO_DE_PAGO")))
               Case 1
                  FILE_TXT.Write("1@") ' Tipo de cheque/documento
                  FILE_TXT.Write("@") ' Clausula
               Case 2
                  FILE_TXT.Write(.Item("TIPO_CHEQUE").ToString + "@") ' Tipo de cheque/documento
                  FILE_TXT.Write(.Item("CLAUSULA_CHEQUE").ToString + "@") ' Clausula
               Case 3
                  FILE_TXT.Write(.Item("TIPO_RETENCION").ToString + "@") ' Tipo de retencion
                  FILE_TXT.Write("@") ' Clausula
               Case 4
                  FILE_TXT.Write("1@") ' Tipo de debito
                  FILE_TXT.Write("@") ' Clausula
               Case Else
                  FILE_TXT.Write("@") ' Tipo de cheque/documento
                  FILE_TXT.Write("@") ' Clausula
            End Select
            ' Both amounts go through FormatoConPuntoDecimal, so the decimal separator is always a
            ' point.
            FILE_TXT.Write(FormatoConPuntoDecimal(Format(.Item("MONTO_UTILIZADO"), "0.00")) + "@") ' Importe utilizado
            FILE_TXT.Write(FormatoConPuntoDecimal(Format(.Item("MONTO_TOTAL"), "0.00")) + "@") ' Monto total de la operacion
            ' The description ends the line; only retention rows carry one, and other rows get an
            ' empty last field.
            FILE_TXT.WriteLine(.Item("DESCRIPCION_CONSTANCIA").ToString) ' Descripcion

         End With
      Next
      End Using
   End Sub

   ''' <summary>
   ''' The month is padded to two digits, so month 3 becomes "-03". The TXT and PDF variants of each
   ''' name differ only in the extension.
   ''' </summary>
   Public Shared Function NOMBRE_ARCHIVO_COMPRAS_HOJA_VERDE_TXT(ByVal periodo As String) As String
      Return "ARCHIVO_SF160_RUBRO_B_COMPRA_HOJA_VERDE_" & GetAnioPeriodo(periodo) & "-" & Format(GetMesPeriodo(periodo), "00") & ".txt"
   End Function
   Public Shared Function NOMBRE_ARCHIVO_COMPRAS_HOJA_VERDE_PDF(ByVal periodo As String) As String
      Return "ARCHIVO_SF160_RUBRO_B_COMPRA_HOJA_VERDE_" & GetAnioPeriodo(periodo) & "-" & Format(GetMesPeriodo(periodo), "00") & ".PDF"
   End Function
   Public Shared Function NOMBRE_ARCHIVO_COMPRAS_CANCHADA_TXT(ByVal periodo As String) As String
      Return "ARCHIVO_SF160_RUBRO_A_COMPRA_CANCHADA_" & GetAnioPeriodo(periodo) & "-" & Format(GetMesPeriodo(periodo), "00") & ".txt"
   End Function
   Public Shared Function NOMBRE_ARCHIVO_COMPRAS_CANCHADA_PDF(ByVal periodo As String) As String
      Return "ARCHIVO_SF160_RUBRO_A_COMPRA_CANCHADA_" & GetAnioPeriodo(periodo) & "-" & Format(GetMesPeriodo(periodo), "00") & ".PDF"
   End Function

   Public Shared Function NOMBRE_ARCHIVO_PAGOS_TXT(ByVal periodo As String) As String
      Return "ARCHIVO_SF160_PAGOS_" & GetAnioPeriodo(periodo) & "-" & Format(GetMesPeriodo(periodo), "00") & ".txt"
   End Function
   Public Shared Function NOMBRE_ARCHIVO_PAGOS_PDF(ByVal periodo As String) As String
      Return "ARCHIVO_SF160_PAGOS_" & GetAnioPeriodo(periodo) & "-" & Format(GetMesPeriodo(periodo), "00") & ".PDF"
   End Function

   ''' <summary>
   ''' Binds the COMPRAS table of the shared dataset, so LEER_COMPRA_ITEM must be the last reader
   ''' run. After LEER_PAGOS the table is empty and the report shows no rows.
   ''' </summary>
   Public Shared Function CREAR_REPORT_COMPRA(ByVal periodo As String, ByVal codigo_item As String) As CrystalDecisions.CrystalReports.Engine.ReportDocument
      Dim R As CrystalDecisions.CrystalReports.Engine.ReportDocument = New crListados_movimientos_DDJJ_SF160_facturas
      ' The name "COMPRAS" must match the table defined in the report; VerifyDatabase then checks
      ' the bound data against the report's schema before parameters are set.
      R.Database.Tables("COMPRAS").SetDataSource(dsListados_movimientos_DDJJ_SF160.COMPRAS)
      R.VerifyDatabase()
      R.SetParameterValue("NOMBRE_EMPRESA", oTABLA_CUITS.SELECT_NOMBRE(REGISTRO_CUIT))
      R.SetParameterValue("CUIT_EMPRESA", oTABLA_CUITS.SELECT_CUIT(REGISTRO_CUIT))
      R.SetParameterValue("ANIO", GetAnioPeriodo(periodo))
      R.SetParameterValue("MES", GetMesPeriodo(periodo))
      ' The title is built from the item description of codigo_item, which should be the same code
      ' given to LEER_COMPRA_ITEM.
      R.SetParameterValue("TITULO", "COMPRA DE " & oTABLA_ITEMS_VENTA.SELECT_DESCRIPCION(codigo_item, Nothing))
      R.SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)
      Return R
   End Function

   ''' <summary>
   ''' Same pattern as CREAR_REPORT_COMPRA but binds the PAGOS table, so LEER_PAGOS must be the last
   ''' reader run. This report takes no TITULO parameter.
   ''' </summary>
   Public Shared Function CREAR_REPORT_PAGOS(ByVal periodo As String) As CrystalDecisions.CrystalReports.Engine.ReportDocument
      Dim R As CrystalDecisions.CrystalReports.Engine.ReportDocument = New crListados_movimientos_DDJJ_SF160_ordenes_pagos
      R.Database.Tables("PAGOS").SetDataSource(dsListados_movimientos_DDJJ_SF160.PAGOS)
      R.VerifyDatabase()
      R.SetParameterValue("NOMBRE_EMPRESA", oTABLA_CUITS.SELECT_NOMBRE(REGISTRO_CUIT))
      R.SetParameterValue("CUIT_EMPRESA", oTABLA_CUITS.SELECT_CUIT(REGISTRO_CUIT))
      R.SetParameterValue("ANIO", GetAnioPeriodo(periodo))
      R.SetParameterValue("MES", GetMesPeriodo(periodo))
      R.SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)
      Return R
   End Function

   ''' <summary>
   ''' Maps the stored comprobante type to the label written in the export files; pairs of codes
   ''' share a label, and any code not listed, including types read from credit notes, returns
   ''' "D_E".
   ''' </summary>
   Private Shared Function TipoComprobanteMisiones(ByVal tipo_comprobante As Short) As String
      Select Case tipo_comprobante
         Case 5
            Return "FA_A"
         Case 24
            Return "FA_A"
         Case 6
            Return "FA_B"
         Case 27
            Return "FA_B"
         Case 1
            Return "FA_C"
         Case 30
            Return "FA_C"
         Case 13
            Return "FM"
         ' Both codes share one label; further codes need their own Case or they fall into "D_E".
         Case 68, 69
            Return "LIQ_C"
         Case Else
            Return "D_E"
      End Select
   End Function

   ''' <summary>
   ''' Expects at least eleven characters without separators: "20123456789" becomes "20-12345678-9".
   ''' A shorter string makes Substring throw ArgumentOutOfRangeException, and characters past the
   ''' eleventh are dropped.
   ''' </summary>
   Private Shared Function FormatoCuit(ByVal cuit As String) As String
      Return cuit.Substring(0, 2) + "-" + cuit.Substring(2, 8) + "-" + cuit.Substring(10, 1)
   End Function

   ''' <summary>
   ''' Format with "0.00" uses the current culture's decimal separator, so this swaps it for a
   ''' point; in a comma-decimal culture "1234,50" becomes "1234.50". Since "0.00" writes no group
   ''' separators, only the one decimal separator is replaced.
   ''' </summary>
   Private Shared Function FormatoConPuntoDecimal(ByVal texto As String) As String
      Dim DECIMAL_SEPARATOR As String = System.Globalization.CultureInfo.CurrentCulture.NumberFormat().NumberDecimalSeparator
      Dim AUX As String
      ' Reemplazo separador decimal por punto
      AUX = texto
      ' InStr returns 0 when the separator is absent, as in a culture that already uses a point,
      ' and the text is then returned unchanged.
      If InStr(AUX, DECIMAL_SEPARATOR) <> 0 Then
         AUX = Replace(AUX, DECIMAL_SEPARATOR, ".")
      End If
      Return AUX
   End Function


End Class

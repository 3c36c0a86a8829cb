' Builds one SQL text that lists open receivables in a single currency by joining three SELECTs
' with UNION ALL: current-account invoices with an unpaid balance, receipts with an unapplied
' on-account amount, and purchase vouchers with an unpaid amount. CONSULTA_UNION is the only
' public entry point. It writes its arguments into shared fields that the private builders and
' both WHERE helpers then read, so those builders depend on CONSULTA_UNION having set the fields
' first. Every branch projects the same seventeen columns in the same order, and the period and
' business-unit filters are appended to each branch separately.
Option Strict On

Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.mTiposGeneral

Public Class oListados_movimientos_ventas_resumen_deuda

   Public Shared fecha_desde As Date
   Public Shared fecha_hasta As Date
   Public Shared excluir_incobrables As Boolean
   Public Shared numero_unidad_negocio As Byte

   ''' <summary>
   ''' Private and set only by CONSULTA_UNION, so a caller cannot change the currency between
   ''' building the branches.
   ''' </summary>
   Private Shared TIPO_MONEDA As TiposMonedaENUM

   Public Shared Function CONSULTA_UNION(ByVal p_tipo_moneda As TiposMonedaENUM, ByVal p_fecha_desde As Date, ByVal p_fecha_hasta As Date, ByVal p_excluir_incobrables As Boolean, ByVal p_numero_unidad_negocio As Byte) As String

      fecha_desde = p_fecha_desde
      fecha_hasta = p_fecha_hasta
      numero_unidad_negocio = p_numero_unidad_negocio
      excluir_incobrables = p_excluir_incobrables
      TIPO_MONEDA = p_tipo_moneda

      ' UNION ALL keeps duplicate rows and matches columns by position, so each branch must keep
      ' the same column order.
      Return CONSULTA_FACTURAS() & " UNION ALL " & CONSULTA_RECIBOS() & " UNION ALL " & CONSULTA_VALES_COMPRA()

   End Function

   ''' <summary>
   ''' For the internal type 1001, the IIf becomes "OR 1 = 1" when PUBLIC_FLAG_COMPROBANTES_1001 is
   ''' set and "OR 1 = 0" otherwise. With excluir_incobrables set to True, "1 = 0" leaves only rows
   ''' where INCOBRABLE = 0. The balance test reads the IMPORTE columns: a total of 1000, paid 600
   ''' and other credits 400 gives 0, so the row is dropped.
   ''' </summary>
   Private Shared Function CONSULTA_FACTURAS() As String

      '--- ojo, en el listado de Ventas (listados_movimiento_articulos_ventas_resumen.vb) exluyo los comprobantes INCOBRABLES. Y tambien los de CONDICION_VENTA = CUENTA CORRIENTE
      '--- En el Resumen de la deuda se debe excluir o no en base a la opcion marcada en el reporte!

      Return "SELECT REGISTRO_CUIT, REGISTRO, FECHA, NUMERO1, NUMERO2, DESCRIPCION_CORTA_TIPO_COMPROBANTE, NOMBRE_CLIENTE, NUMERO_CLIENTE, DESCRIPCION_TIPO_DOCUMENTO, NUMERO_DOCUMENTO," &
               " MONTO_TOTAL, MONTO_PAGADO, MONTO_OTROS_CREDITOS, 0 AS MONTO_PAGO_A_CUENTA_IMPUTADO, MONTO_SALDO, DESCRIPCION, F_ALTA FROM (" & oVENTAS_FACTURAS.SQL(TiposConversionMonetariaENUM.Sin_conversion) & ") AS VENTAS_FACTURAS" &
               " WHERE TIPO_INTERNO = " & CStr(TiposTipoInternoENUM.Factura) &
               " AND REGISTRO_CUIT = " & CStr(mDB.REGISTRO_CUIT) &
               " AND (TIPO_COMPROBANTE <> " & CStr(oTIPOS_COMPROBANTES.Codigo1001) & " OR " & IIf(PUBLIC_FLAG_COMPROBANTES_1001, 1, 0).ToString & " = 1)" &  '--- para filtrar los ND interno
               " AND (VENTAS_FACTURAS.INCOBRABLE = 0 OR 1 = " & IIf(Not excluir_incobrables, "1", "0").ToString & ") AND NOT VENTAS_FACTURAS.NUMERO_CLIENTE IS NULL" &        '--- El " AND NOT NUMERO_CLIENTE IS NULL" es para que me filtre los que NO SON A CRÉDITO DOCUMENTARIO
               " AND CONDICION_VENTA = " & CStr(CondicionVentaENUM.Cuenta_corriente) &
               " AND ANULADO = 0 AND TIPO_MONEDA = " & CStr(TIPO_MONEDA) & " AND IMPORTE_TOTAL - IMPORTE_PAGADO - IMPORTE_OTROS_CREDITOS <> 0" &
               " AND " & SQL_WHERE_PERIODO() &
               " AND " & SQL_WHERE_UNIDAD_NEGOCIO()

   End Function
   ''' <summary>
   ''' For any currency other than Pesos, the "1 = 0" term empties this branch, so vouchers appear
   ''' only in the Pesos listing. Rows that have a REGISTRO_PRIMITIVO are excluded.
   ''' </summary>
   Private Shared Function CONSULTA_VALES_COMPRA() As String

      '--- ojo, en el listado de Ventas (listados_movimiento_articulos_ventas_resumen.vb) exluyo los comprobantes de tipo "VALE DE COMPRA (registros primitivos). Excluyo lo mismo aca
      '--- En el Resumen de la deuda aplico lo mismo 
      '--- OJO que si es de transf.ERP es en pesos!!!

      Return "SELECT REGISTRO_CUIT, REGISTRO, FECHA, 0 AS NUMERO1, NUMERO AS NUMERO2, 'VALE DE COMPRA' AS DESCRIPCION_CORTA_TIPO_COMPROBANTE, NOMBRE AS NOMBRE_CLIENTE, NUMERO_CLIENTE, DESCRIPCION_TIPO_DOCUMENTO, NUMERO_DOCUMENTO," &
               " IMPORTE AS MONTO_TOTAL, IMPORTE_PAGADO AS MONTO_PAGADO, 0 AS MONTO_OTROS_CREDITOS, 0 AS MONTO_PAGO_A_CUENTA_IMPUTADO, IMPORTE - IMPORTE_PAGADO AS MONTO_SALDO, OBSERVACIONES AS DESCRIPCION, F_ALTA FROM (" & oVALES_COMPRA.SQL & ") AS VALES_COMPRA" &
               " WHERE REGISTRO_CUIT = " & CStr(mDB.REGISTRO_CUIT) &
               " AND ANULADO = 0 AND REGISTRO_PRIMITIVO IS NULL AND IMPORTE - IMPORTE_PAGADO <> 0" &
               " AND " & IIf(TIPO_MONEDA = TiposMonedaENUM.Pesos, "1 = 1", "1 = 0").ToString &
               " AND " & SQL_WHERE_PERIODO() &
               " AND " & SQL_WHERE_UNIDAD_NEGOCIO()

   End Function

   ''' <summary>
   ''' The sign is flipped so that receipts offset invoice debt: an on-account amount of 500 with
   ''' 200 applied gives MONTO_TOTAL -500 and MONTO_SALDO -300. The Pesos listing takes receipts in
   ''' any currency, while other currencies take only matching receipts. The LEFT JOIN keeps
   ''' receipts that have no matching client, leaving NOMBRE_CLIENTE null.
   ''' </summary>
   Private Shared Function CONSULTA_RECIBOS() As String

      Return "SELECT RECIBOS.REGISTRO_CUIT, RECIBOS.REGISTRO, RECIBOS.FECHA, RECIBOS.NUMERO1, RECIBOS.NUMERO2, 'REC X' AS DESCRIPCION_CORTA_TIPO_COMPROBANTE," &
            " TABLA_CLIENTES.NOMBRE AS NOMBRE_CLIENTE, RECIBOS.NUMERO_CLIENTE, RECIBOS.DESCRIPCION_TIPO_DOCUMENTO, RECIBOS.NUMERO_DOCUMENTO, -RECIBOS.IMPORTE_PAGO_A_CUENTA AS MONTO_TOTAL, 0 AS MONTO_PAGADO, 0 AS MONTO_OTROS_CREDITOS," &
            " RECIBOS.IMPORTE_PAGO_A_CUENTA_IMPUTADO AS MONTO_PAGO_A_CUENTA_IMPUTADO," &
            " -RECIBOS.IMPORTE_PAGO_A_CUENTA + RECIBOS.IMPORTE_PAGO_A_CUENTA_IMPUTADO AS MONTO_SALDO," &
            " RECIBOS.DESCRIPCION, RECIBOS.F_ALTA" &
            " FROM (" & oRECIBOS.SQL() & ") AS RECIBOS" &
            " LEFT JOIN TABLA_CLIENTES ON TABLA_CLIENTES.REGISTRO_CUIT = RECIBOS.REGISTRO_CUIT AND TABLA_CLIENTES.NUMERO = RECIBOS.NUMERO_CLIENTE" &
            " WHERE RECIBOS.REGISTRO_CUIT = " & CStr(mDB.REGISTRO_CUIT) & " AND RECIBOS.ANULADO = 0" &
            " AND (RECIBOS.TIPO_MONEDA = " & CStr(TIPO_MONEDA) & " OR 1 = " & IIf(TIPO_MONEDA = TiposMonedaENUM.Pesos, "1", "0").ToString & ")" &
            " AND RECIBOS.IMPORTE_PAGO_A_CUENTA - RECIBOS.IMPORTE_PAGO_A_CUENTA_IMPUTADO <> 0" &
            " AND " & SQL_WHERE_PERIODO() &
            " AND " & SQL_WHERE_UNIDAD_NEGOCIO()
   End Function


   Private Shared Function SQL_WHERE_PERIODO() As String

      ' Starting from "1 = 1" lets each bound be appended with AND, and gives a valid condition
      ' when neither date is set.
      Dim l_sql_where_periodo = "1 = 1"

      ' An unassigned Date equals Nothing, so an unset bound adds no condition. The date is
      ' written as eight digits, year then month then day, and compared with FECHA as text.
      If fecha_desde <> Nothing Then
         l_sql_where_periodo += " AND FECHA >= '" + Format(fecha_desde, "yyyyMMdd") + "'"
      End If

      If fecha_hasta <> Nothing Then
         l_sql_where_periodo += " AND FECHA <= '" + Format(fecha_hasta, "yyyyMMdd") + "'"
      End If

      Return (l_sql_where_periodo)

   End Function

   Private Shared Function SQL_WHERE_UNIDAD_NEGOCIO() As String

      Dim l_sql_where_unidad_negocio = "1 = 1"

      ' Zero means no unit filter. Any other value from 1 to 255 is concatenated as a number into
      ' an equality test.
      If numero_unidad_negocio <> 0 Then
         l_sql_where_unidad_negocio = "NUMERO_UNIDAD_NEGOCIO = " & numero_unidad_negocio
      End If

      Return (l_sql_where_unidad_negocio)

   End Function

End Class

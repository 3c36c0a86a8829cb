Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.mTiposGeneral

''' <summary>
''' The queries of the suppliers' debt summary, as oListados_movimientos_ventas_resumen_deuda builds
''' the customers' one: the unpaid current-account purchase invoices and the payment orders whose
''' advance is not yet applied, of the company, dated in the range. A date left as Nothing leaves that
''' end open. Both texts are used as derived tables; the dates go in as yyyyMMdd literals because the
''' callers add their own parameters.
''' </summary>
Public Class oListados_movimientos_compras_resumen_deuda

    Private Shared Function PERIODO(ByVal columna As String, ByVal fecha_desde As Date, ByVal fecha_hasta As Date) As String
        Dim s As String = ""
        If fecha_desde <> Nothing Then s &= " AND CAST(" & columna & " AS DATE) >= '" & Format(fecha_desde, "yyyyMMdd") & "'"
        If fecha_hasta <> Nothing Then s &= " AND CAST(" & columna & " AS DATE) <= '" & Format(fecha_hasta, "yyyyMMdd") & "'"
        Return s
    End Function

    ''' <summary>
    ''' Current-account invoices, not voided, with something left to pay, by their accounting date;
    ''' IMPORTE_SALDO is total less paid less other credits.
    ''' </summary>
    Public Shared Function CONSULTA_FACTURAS(ByVal fecha_desde As Date, ByVal fecha_hasta As Date) As String
        Return "SELECT COMPRAS_FACTURAS.REGISTRO_CUIT, COMPRAS_FACTURAS.REGISTRO, COMPRAS_FACTURAS.FECHA_CONTABLE, TIPOS_COMPROBANTE.DESCRIPCION_CORTA AS DESCRIPCION_CORTA_TIPO_COMPROBANTE, " &
               "COMPRAS_FACTURAS.LETRA, COMPRAS_FACTURAS.NUMERO1, COMPRAS_FACTURAS.NUMERO2, COMPRAS_FACTURAS.NUMERO_PROVEEDOR, COMPRAS_FACTURAS.NOMBRE, ISNULL(TABLA_PROVEEDORES.NOMBRE, COMPRAS_FACTURAS.NOMBRE) AS NOMBRE_PROVEEDOR, " &
               "TIPOS_DOCUMENTO.DESCRIPCION AS DESCRIPCION_TIPO_DOCUMENTO, COMPRAS_FACTURAS.NUMERO_DOCUMENTO, COMPRAS_FACTURAS.IMPORTE_TOTAL, COMPRAS_FACTURAS.IMPORTE_PAGADO, COMPRAS_FACTURAS.IMPORTE_OTROS_CREDITOS, " &
               "0 AS IMPORTE_PAGO_A_CUENTA_IMPUTADO, COMPRAS_FACTURAS.IMPORTE_TOTAL - COMPRAS_FACTURAS.IMPORTE_PAGADO - COMPRAS_FACTURAS.IMPORTE_OTROS_CREDITOS AS IMPORTE_SALDO, " &
               "COMPRAS_FACTURAS.DESCRIPCION, COMPRAS_FACTURAS.F_ALTA " &
               "FROM COMPRAS_FACTURAS " &
               "LEFT JOIN TIPOS_COMPROBANTE ON TIPOS_COMPROBANTE.TIPO = COMPRAS_FACTURAS.TIPO_COMPROBANTE " &
               "LEFT JOIN TIPOS_DOCUMENTO ON TIPOS_DOCUMENTO.TIPO = COMPRAS_FACTURAS.TIPO_DOCUMENTO " &
               "LEFT JOIN TABLA_PROVEEDORES ON TABLA_PROVEEDORES.REGISTRO_CUIT = COMPRAS_FACTURAS.REGISTRO_CUIT AND TABLA_PROVEEDORES.NUMERO = COMPRAS_FACTURAS.NUMERO_PROVEEDOR " &
               "WHERE COMPRAS_FACTURAS.REGISTRO_CUIT = " & CStr(mDB.REGISTRO_CUIT) &
               " AND COMPRAS_FACTURAS.ANULADO = 0 AND COMPRAS_FACTURAS.CONDICION_VENTA = " & CStr(CInt(CondicionVentaENUM.Cuenta_corriente)) &
               " AND COMPRAS_FACTURAS.IMPORTE_TOTAL - COMPRAS_FACTURAS.IMPORTE_PAGADO - COMPRAS_FACTURAS.IMPORTE_OTROS_CREDITOS <> 0" &
               PERIODO("COMPRAS_FACTURAS.FECHA_CONTABLE", fecha_desde, fecha_hasta)
    End Function

    ''' <summary>
    ''' Payment orders, not voided, whose advance (IMPORTE_PAGO_A_CUENTA) is not wholly applied yet.
    ''' </summary>
    Public Shared Function CONSULTA_ORDENES_PAGO(ByVal fecha_desde As Date, ByVal fecha_hasta As Date) As String
        Return "SELECT ORDENES_PAGO.REGISTRO_CUIT, ORDENES_PAGO.REGISTRO, ORDENES_PAGO.FECHA, ORDENES_PAGO.NUMERO1, ORDENES_PAGO.NUMERO2, ORDENES_PAGO.NUMERO_PROVEEDOR, " &
               "ORDENES_PAGO.NOMBRE, ISNULL(TABLA_PROVEEDORES.NOMBRE, ORDENES_PAGO.NOMBRE) AS NOMBRE_PROVEEDOR, ORDENES_PAGO.TIPO_DOCUMENTO, ORDENES_PAGO.NUMERO_DOCUMENTO, " &
               "ORDENES_PAGO.IMPORTE_PAGO_A_CUENTA, ORDENES_PAGO.IMPORTE_PAGO_A_CUENTA_IMPUTADO, ORDENES_PAGO.DESCRIPCION, ORDENES_PAGO.F_ALTA " &
               "FROM ORDENES_PAGO " &
               "LEFT JOIN TABLA_PROVEEDORES ON TABLA_PROVEEDORES.REGISTRO_CUIT = ORDENES_PAGO.REGISTRO_CUIT AND TABLA_PROVEEDORES.NUMERO = ORDENES_PAGO.NUMERO_PROVEEDOR " &
               "WHERE ORDENES_PAGO.REGISTRO_CUIT = " & CStr(mDB.REGISTRO_CUIT) &
               " AND ORDENES_PAGO.ANULADO = 0 AND ORDENES_PAGO.IMPORTE_PAGO_A_CUENTA - ORDENES_PAGO.IMPORTE_PAGO_A_CUENTA_IMPUTADO <> 0" &
               PERIODO("ORDENES_PAGO.FECHA", fecha_desde, fecha_hasta)
    End Function

End Class

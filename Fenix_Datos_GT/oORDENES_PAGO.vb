''' <summary>
''' Payment orders to suppliers (ORDENES_PAGO, key REGISTRO_CUIT + REGISTRO, numbered NUMERO1 point
''' of sale + NUMERO2): what they pay (invoices, other concepts, an advance, advances of earlier
''' orders applied), the withholdings made and the total paid, with the treasury entry of the
''' payment (oASIENTOS_TESORERIA, movement ORDENES_PAGO, for minus the total).
''' </summary>
Public Class oORDENES_PAGO

    ''' <summary>
    ''' The orders with the descriptions the lists show and the advance left (SALDO_ADELANTO), as a
    ''' derived table named ORDENES_PAGO, so callers append WHERE and ORDER BY on its columns with or
    ''' without the table name.
    ''' </summary>
    Public Const SQL As String = "SELECT * FROM (SELECT ORDENES_PAGO.*, TABLA_CAJAS.DESCRIPCION AS DESCRIPCION_CAJA, TIPOS_DOCUMENTO.DESCRIPCION AS DESCRIPCION_TIPO_DOCUMENTO, TABLA_CUENTAS_CONTABLES.DESCRIPCION AS DESCRIPCION_IMPUTACION_CONTABLE, " &
        "(SELECT TIPOS_FORMA_EMISION_ORDEN_PAGO.DESCRIPCION FROM TIPOS_FORMA_EMISION_ORDEN_PAGO WHERE TIPOS_FORMA_EMISION_ORDEN_PAGO.TIPO = ORDENES_PAGO.TIPO_FORMA_EMISION) AS DESCRIPCION_TIPO_FORMA_EMISION, " &
        "ORDENES_PAGO.IMPORTE_PAGO_A_CUENTA - ISNULL((SELECT SUM(I.IMPORTE) FROM ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA AS I INNER JOIN ORDENES_PAGO AS O ON O.REGISTRO_CUIT = I.REGISTRO_CUIT AND O.REGISTRO = I.REGISTRO WHERE I.REGISTRO_CUIT = ORDENES_PAGO.REGISTRO_CUIT AND I.REGISTRO_ORDEN_PAGO = ORDENES_PAGO.REGISTRO AND O.ANULADO = 0), 0) AS SALDO_ADELANTO " &
        "FROM ORDENES_PAGO LEFT JOIN TABLA_CAJAS ON TABLA_CAJAS.REGISTRO_CUIT = ORDENES_PAGO.REGISTRO_CUIT AND TABLA_CAJAS.NUMERO = ORDENES_PAGO.NUMERO_CAJA LEFT JOIN TIPOS_DOCUMENTO ON TIPOS_DOCUMENTO.TIPO = ORDENES_PAGO.TIPO_DOCUMENTO " &
        "LEFT JOIN TABLA_CUENTAS_CONTABLES ON TABLA_CUENTAS_CONTABLES.REGISTRO_CUIT = ORDENES_PAGO.REGISTRO_CUIT AND TABLA_CUENTAS_CONTABLES.CODIGO = ORDENES_PAGO.CODIGO_IMPUTACION) AS ORDENES_PAGO"

    ''' <summary>
    ''' The key is REGISTRO_CUIT plus REGISTRO, so orders are numbered separately for each
    ''' REGISTRO_CUIT. The amount columns, ANULADO and FLAG_ARCHIVAR default to 0 and cannot be
    ''' null. NUMERO1 and NUMERO2 carry no unique constraint, so two orders may share a printed
    ''' number; SELECT_REGISTRO then takes the higher REGISTRO.
    ''' </summary>
    Public Shared Sub [CREATE](ByVal trs As SqlClient.SqlTransaction)
        EJECUTAR_TESORERIA(trs, "CREATE TABLE ORDENES_PAGO (REGISTRO_CUIT INT NOT NULL, REGISTRO INT NOT NULL, TIPO_FORMA_EMISION TINYINT, FECHA DATETIME, NUMERO1 INT, NUMERO2 INT, CODIGO_IMPUTACION NVARCHAR(14), NUMERO_PROVEEDOR INT, NOMBRE NVARCHAR(50), TIPO_DOCUMENTO SMALLINT, NUMERO_DOCUMENTO NVARCHAR(20), CALLE NVARCHAR(50), NUMERO_CASA NVARCHAR(10), PISO NVARCHAR(10), DPTO NVARCHAR(10), LOCALIDAD NVARCHAR(50), CP NVARCHAR(10), CODIGO_PROVINCIA SMALLINT, DESCRIPCION NVARCHAR(255), " &
                           "IMPORTE_FACTURAS MONEY NOT NULL DEFAULT 0, IMPORTE_OTROS MONEY NOT NULL DEFAULT 0, IMPORTE_PAGO_A_CUENTA MONEY NOT NULL DEFAULT 0, IMPORTE_IMPUTACIONES_PAGOS_A_CUENTA MONEY NOT NULL DEFAULT 0, IMPORTE_TOTAL MONEY NOT NULL DEFAULT 0, IMPORTE_PAGO_A_CUENTA_IMPUTADO MONEY NOT NULL DEFAULT 0, IMPORTE_RETENCIONES MONEY NOT NULL DEFAULT 0, TIPO_MONEDA SMALLINT, COTIZACION_MONEDA MONEY, NUMERO_CAJA SMALLINT, NUMERO_CIERRE_CAJA INT, CODIGO_REGIMEN_RETENCION_GANANCIAS SMALLINT, " &
                           "ANULADO BIT NOT NULL DEFAULT 0, FECHA_ANULADO DATETIME, F_ALTA DATETIME, F_MODI DATETIME, USUARIO NVARCHAR(30), VER NVARCHAR(20), FLAG_ARCHIVAR BIT NOT NULL DEFAULT 0, BORRADO BIT, F_BORR DATETIME, CONSTRAINT PK_ORDENES_PAGO PRIMARY KEY CLUSTERED (REGISTRO_CUIT, REGISTRO))")
    End Sub

    ''' <summary>
    ''' Records a new order with the rows of dsORDENES_PAGO and its treasury entry with the rows of
    ''' dsASIENTOS_TESORERIA and the withholdings made; returns the order's REGISTRO. The advance
    ''' of a new order is not applied yet (IMPORTE_PAGO_A_CUENTA_IMPUTADO 0). The last argument is
    ''' accepted for the callers that pass it and not stored.
    ''' </summary>
    Public Shared Function [INSERT](ByVal trs As SqlClient.SqlTransaction, ByVal tipo_forma_emision As TiposFormaEmisionOrdenPagoENUM, ByVal fecha As Date, ByVal numero1 As Integer, ByVal numero2 As Integer, ByVal codigo_imputacion As String, ByVal numero_proveedor As Integer, ByVal nombre As String,
                                    ByVal tipo_documento As Short, ByVal numero_documento As String, ByVal calle As String, ByVal numero_casa As String, ByVal piso As String, ByVal dpto As String, ByVal localidad As String, ByVal cp As String, ByVal codigo_provincia As Short, ByVal descripcion As String,
                                    ByVal importe_facturas As Decimal, ByVal importe_otros As Decimal, ByVal importe_pago_a_cuenta As Decimal, ByVal importe_imputaciones_pagos_a_cuenta As Decimal, ByVal importe_total As Decimal, ByVal importe_retenciones As Decimal,
                                    ByVal tipo_moneda As Short, ByVal cotizacion_moneda As Decimal, ByVal numero_caja As Short, ByVal numero_cierre_caja As Integer, ByVal codigo_regimen_retencion_ganancias As Integer,
                                    ByVal dsORDENES_PAGO As DataSetORDENES_PAGO, ByVal dsASIENTOS_TESORERIA As DataSetASIENTOS_TESORERIA,
                                    ByVal retencion_practicada_ganancias As TRetencionPracticadaGanancias, ByVal retencion_practicada_iva As TRetencionPracticadaIVA, ByVal retencion_practicada_suss As TRetencionPracticadaSUSS,
                                    Optional ByVal version As String = "", Optional ByVal otros As Object = Nothing) As Integer
        ' REGISTRO is the highest one of this REGISTRO_CUIT plus one, read inside the caller's
        ' transaction. With orders 1 to 41 stored, the new order gets 42; when the query gives
        ' Nothing, the first order gets 1. The SQL names @REGISTRO_CUIT, but no pair for it is
        ' passed here, as in every query of this class, so its value is left to ESCALAR_TESORERIA.
        Dim registro As Integer = CInt(If(ESCALAR_TESORERIA(trs, "SELECT MAX(REGISTRO) FROM ORDENES_PAGO WHERE REGISTRO_CUIT = @REGISTRO_CUIT"), 0)) + 1
        ' The row is written not annulled, with nothing of its advance applied and FLAG_ARCHIVAR
        ' 0. F_ALTA and F_MODI both take the single @AHORA that PARES reads. The extra pairs carry
        ' the cash register, its closing and the version, and a Nothing version is stored as an
        ' empty string.
        EJECUTAR_TESORERIA(trs, "INSERT INTO ORDENES_PAGO (REGISTRO_CUIT, REGISTRO, TIPO_FORMA_EMISION, FECHA, NUMERO1, NUMERO2, CODIGO_IMPUTACION, NUMERO_PROVEEDOR, NOMBRE, TIPO_DOCUMENTO, NUMERO_DOCUMENTO, CALLE, NUMERO_CASA, PISO, DPTO, LOCALIDAD, CP, CODIGO_PROVINCIA, DESCRIPCION, IMPORTE_FACTURAS, IMPORTE_OTROS, IMPORTE_PAGO_A_CUENTA, IMPORTE_IMPUTACIONES_PAGOS_A_CUENTA, IMPORTE_TOTAL, IMPORTE_PAGO_A_CUENTA_IMPUTADO, IMPORTE_RETENCIONES, TIPO_MONEDA, COTIZACION_MONEDA, NUMERO_CAJA, NUMERO_CIERRE_CAJA, CODIGO_REGIMEN_RETENCION_GANANCIAS, ANULADO, F_ALTA, F_MODI, USUARIO, VER, FLAG_ARCHIVAR) " &
                           "VALUES (@REGISTRO_CUIT, @REGISTRO, @TIPO_FORMA_EMISION, @FECHA, @NUMERO1, @NUMERO2, @CODIGO_IMPUTACION, @NUMERO_PROVEEDOR, @NOMBRE, @TIPO_DOCUMENTO, @NUMERO_DOCUMENTO, @CALLE, @NUMERO_CASA, @PISO, @DPTO, @LOCALIDAD, @CP, @CODIGO_PROVINCIA, @DESCRIPCION, @IMPORTE_FACTURAS, @IMPORTE_OTROS, @IMPORTE_PAGO_A_CUENTA, @IMPORTE_IMPUTACIONES_PAGOS_A_CUENTA, @IMPORTE_TOTAL, 0, @IMPORTE_RETENCIONES, @TIPO_MONEDA, @COTIZACION_MONEDA, @NUMERO_CAJA, @NUMERO_CIERRE_CAJA, @CODIGO_REGIMEN_RETENCION_GANANCIAS, 0, @AHORA, @AHORA, @USUARIO, @VERSION, 0)",
                           PARES(registro, tipo_forma_emision, fecha, numero1, numero2, codigo_imputacion, numero_proveedor, nombre, tipo_documento, numero_documento, calle, numero_casa, piso, dpto, localidad, cp, codigo_provincia, descripcion,
                                 importe_facturas, importe_otros, importe_pago_a_cuenta, importe_imputaciones_pagos_a_cuenta, importe_total, importe_retenciones, tipo_moneda, cotizacion_moneda, codigo_regimen_retencion_ganancias,
                                 "@NUMERO_CAJA", numero_caja, "@NUMERO_CIERRE_CAJA", numero_cierre_caja, "@VERSION", If(version, "")))
        ' The detail goes in before the treasury entry. A new order is not annulled, so
        ' GRABAR_DETALLE ends by adding what its rows pay to each invoice's IMPORTE_PAGADO and to
        ' each ticket's IMPORTE_PAGADO_CUADRILLERO. A Nothing dsORDENES_PAGO leaves the order with
        ' no rows, and nothing is paid.
        GRABAR_DETALLE(trs, registro, dsORDENES_PAGO)
        ' The entry records the payment as money going out: an order for a total of 1500 posts
        ' -1500. It is tied back to the order by movement type ORDENES_PAGO, this database's
        ' P_NUMERO_LOCAL and the order's REGISTRO, which is how REGISTRO_ASIENTO and
        ' ANULAR_ASIENTO find it later. Supplier 0 is passed on as Integer.MinValue through
        ' NULO_PROVEEDOR.
        oASIENTOS_TESORERIA.INSERT(trs, TiposMovimientosTesoreriaENUM.ORDENES_PAGO, P_NUMERO_LOCAL, registro, Short.MinValue, fecha, "OP", "X", numero1, numero2, Integer.MinValue, NULO_PROVEEDOR(numero_proveedor),
                                   tipo_documento, numero_documento, nombre, descripcion, -importe_total, tipo_moneda, cotizacion_moneda, numero_caja, numero_cierre_caja, dsASIENTOS_TESORERIA,
                                   Nothing, retencion_practicada_ganancias, retencion_practicada_iva, retencion_practicada_suss)
        ' This method does not commit trs; the caller gets the REGISTRO to reach the order later.
        Return registro
    End Function

    ''' <summary>
    ''' Rewrites an order: its values, its rows and its treasury entry (which keeps its cash register
    ''' and closing; numero_caja moves the order itself).
    ''' </summary>
    Public Shared Sub [UPDATE](ByVal trs As SqlClient.SqlTransaction, ByVal registro As Integer, ByVal tipo_forma_emision As TiposFormaEmisionOrdenPagoENUM, ByVal fecha As Date, ByVal numero1 As Integer, ByVal numero2 As Integer, ByVal codigo_imputacion As String, ByVal numero_proveedor As Integer, ByVal nombre As String,
                               ByVal tipo_documento As Short, ByVal numero_documento As String, ByVal calle As String, ByVal numero_casa As String, ByVal piso As String, ByVal dpto As String, ByVal localidad As String, ByVal cp As String, ByVal codigo_provincia As Short, ByVal descripcion As String,
                               ByVal importe_facturas As Decimal, ByVal importe_otros As Decimal, ByVal importe_pago_a_cuenta As Decimal, ByVal importe_imputaciones_pagos_a_cuenta As Decimal, ByVal importe_total As Decimal, ByVal importe_pago_a_cuenta_imputado As Decimal, ByVal importe_retenciones As Decimal,
                               ByVal tipo_moneda As Short, ByVal cotizacion_moneda As Decimal, ByVal numero_caja As Short, ByVal codigo_regimen_retencion_ganancias As Integer,
                               ByVal dsORDENES_PAGO As DataSetORDENES_PAGO, ByVal dsASIENTOS_TESORERIA As DataSetASIENTOS_TESORERIA,
                               Optional ByVal retencion_practicada_ganancias As TRetencionPracticadaGanancias = Nothing, Optional ByVal retencion_practicada_iva As TRetencionPracticadaIVA = Nothing, Optional ByVal retencion_practicada_suss As TRetencionPracticadaSUSS = Nothing)
        ' Every edited column is rewritten, including IMPORTE_PAGO_A_CUENTA_IMPUTADO, which the
        ' caller supplies here while INSERT stores 0. ANULADO, FECHA_ANULADO, NUMERO_CIERRE_CAJA,
        ' F_ALTA and VER are left as they were. F_MODI and USUARIO take the current time and user
        ' from PARES.
        EJECUTAR_TESORERIA(trs, "UPDATE ORDENES_PAGO SET TIPO_FORMA_EMISION = @TIPO_FORMA_EMISION, FECHA = @FECHA, NUMERO1 = @NUMERO1, NUMERO2 = @NUMERO2, CODIGO_IMPUTACION = @CODIGO_IMPUTACION, NUMERO_PROVEEDOR = @NUMERO_PROVEEDOR, NOMBRE = @NOMBRE, TIPO_DOCUMENTO = @TIPO_DOCUMENTO, NUMERO_DOCUMENTO = @NUMERO_DOCUMENTO, CALLE = @CALLE, NUMERO_CASA = @NUMERO_CASA, PISO = @PISO, DPTO = @DPTO, LOCALIDAD = @LOCALIDAD, CP = @CP, CODIGO_PROVINCIA = @CODIGO_PROVINCIA, DESCRIPCION = @DESCRIPCION, " &
                           "IMPORTE_FACTURAS = @IMPORTE_FACTURAS, IMPORTE_OTROS = @IMPORTE_OTROS, IMPORTE_PAGO_A_CUENTA = @IMPORTE_PAGO_A_CUENTA, IMPORTE_IMPUTACIONES_PAGOS_A_CUENTA = @IMPORTE_IMPUTACIONES_PAGOS_A_CUENTA, IMPORTE_TOTAL = @IMPORTE_TOTAL, IMPORTE_PAGO_A_CUENTA_IMPUTADO = @IMPORTE_PAGO_A_CUENTA_IMPUTADO, IMPORTE_RETENCIONES = @IMPORTE_RETENCIONES, TIPO_MONEDA = @TIPO_MONEDA, COTIZACION_MONEDA = @COTIZACION_MONEDA, NUMERO_CAJA = @NUMERO_CAJA, CODIGO_REGIMEN_RETENCION_GANANCIAS = @CODIGO_REGIMEN_RETENCION_GANANCIAS, F_MODI = @AHORA, USUARIO = @USUARIO " &
                           "WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND REGISTRO = @REGISTRO",
                           PARES(registro, tipo_forma_emision, fecha, numero1, numero2, codigo_imputacion, numero_proveedor, nombre, tipo_documento, numero_documento, calle, numero_casa, piso, dpto, localidad, cp, codigo_provincia, descripcion,
                                 importe_facturas, importe_otros, importe_pago_a_cuenta, importe_imputaciones_pagos_a_cuenta, importe_total, importe_retenciones, tipo_moneda, cotizacion_moneda, codigo_regimen_retencion_ganancias,
                                 "@NUMERO_CAJA", numero_caja, "@IMPORTE_PAGO_A_CUENTA_IMPUTADO", importe_pago_a_cuenta_imputado))
        ' The old rows are unpaid and deleted before the new ones are written and paid, in that
        ' order, because PAGAR sums whatever rows are stored at the time. Example: the order paid
        ' 100 of an invoice and now pays 150, so BORRAR_DETALLE takes 100 off IMPORTE_PAGADO and
        ' GRABAR_DETALLE adds 150, a net rise of 50. For an annulled order both steps skip paying,
        ' since the UPDATE above leaves ANULADO as it was.
        BORRAR_DETALLE(trs, registro)
        GRABAR_DETALLE(trs, registro, dsORDENES_PAGO)
        ' Only an existing entry is rewritten. When REGISTRO_ASIENTO finds none (0), the order
        ' stays without a treasury entry and none is created. The rewritten entry's amount becomes
        ' minus the new total.
        Dim asiento = REGISTRO_ASIENTO(trs, registro)
        If asiento <> 0 Then
            oASIENTOS_TESORERIA.UPDATE(trs, P_NUMERO_LOCAL, asiento, TiposMovimientosTesoreriaENUM.ORDENES_PAGO, P_NUMERO_LOCAL, registro, Short.MinValue, fecha, "OP", "X", numero1, numero2, Integer.MinValue, NULO_PROVEEDOR(numero_proveedor),
                                       tipo_documento, numero_documento, nombre, descripcion, -importe_total, tipo_moneda, cotizacion_moneda, dsASIENTOS_TESORERIA,
                                       Nothing, retencion_practicada_ganancias, retencion_practicada_iva, retencion_practicada_suss)
        End If
    End Sub

    ''' <summary>Removes the order, its rows and its treasury entry, in a transaction of its own.</summary>
    Public Shared Sub [DELETE](ByVal registro As Integer)
        ' The removal runs on a new connection, in a transaction opened here and not one owned by
        ' the caller. If any step throws, Commit is never reached and disposing the connection
        ' rolls the work back, so the entry, the detail and the order go together or not at all.
        Using cn As New SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER())
            cn.Open()
            Dim trs = cn.BeginTransaction()
            ' The entry is located and deleted first, with the text passed to
            ' oASIENTOS_TESORERIA.DELETE. BORRAR_DETALLE then unpays the invoices and tickets
            ' unless the order was annulled, and it deletes the rows before the order row itself
            ' goes.
            Dim asiento = REGISTRO_ASIENTO(trs, registro)
            If asiento <> 0 Then oASIENTOS_TESORERIA.DELETE(trs, P_NUMERO_LOCAL, asiento, "ELIMINA ORDEN DE PAGO")
            BORRAR_DETALLE(trs, registro)
            EJECUTAR_TESORERIA(trs, "DELETE FROM ORDENES_PAGO WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND REGISTRO = @REGISTRO", "@REGISTRO", registro)
            trs.Commit()
        End Using
    End Sub

    ''' <summary>Annuls the order on fecha; its treasury entry is marked annulled too, and what it paid is unpaid.</summary>
    Public Shared Sub UPDATE_ANULAR(ByVal trs As SqlClient.SqlTransaction, ByVal registro As Integer, ByVal fecha As Date)
        ' The payments are undone only while the order is not yet annulled, and this happens
        ' before ANULADO is set, because ANULADO_EN reads the stored flag. Annulling twice
        ' therefore takes what the order paid off the invoices only once. Example: an order that
        ' paid 300 of an invoice whose IMPORTE_PAGADO is 300 leaves that invoice at 0.
        If Not ANULADO_EN(trs, registro) Then PAGAR(trs, registro, -1)
        ' fecha becomes FECHA_ANULADO; the order's own FECHA is kept.
        EJECUTAR_TESORERIA(trs, "UPDATE ORDENES_PAGO SET ANULADO = 1, FECHA_ANULADO = @FECHA, F_MODI = @AHORA, USUARIO = @USUARIO WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND REGISTRO = @REGISTRO", "@FECHA", fecha, "@AHORA", Date.Now, "@USUARIO", If(USUARIO, ""), "@REGISTRO", registro)
        ' The entry is flagged in the same transaction, so the order and its entry carry the same
        ' ANULADO.
        ANULAR_ASIENTO(trs, registro, True)
    End Sub

    ''' <summary>Takes the annulment back, on the order and on its treasury entry; what it pays is paid again.</summary>
    Public Shared Sub UPDATE_REVERTIR_ANULAR(ByVal trs As SqlClient.SqlTransaction, ByVal registro As Integer)
        ' This mirrors UPDATE_ANULAR. The order's rows are paid again only while it is still
        ' annulled, and before the flag is cleared, so reverting an order that is not annulled
        ' leaves the invoices alone. FECHA_ANULADO goes back to NULL.
        If ANULADO_EN(trs, registro) Then PAGAR(trs, registro, 1)
        EJECUTAR_TESORERIA(trs, "UPDATE ORDENES_PAGO SET ANULADO = 0, FECHA_ANULADO = NULL, F_MODI = @AHORA, USUARIO = @USUARIO WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND REGISTRO = @REGISTRO", "@AHORA", Date.Now, "@USUARIO", If(USUARIO, ""), "@REGISTRO", registro)
        ANULAR_ASIENTO(trs, registro, False)
    End Sub

    Private Shared Sub ANULAR_ASIENTO(ByVal trs As SqlClient.SqlTransaction, ByVal registro As Integer, ByVal anulado As Boolean)
        ' Every entry of the order is set, matched on movement type, NUMERO_LOCAL_MOVIMIENTO and
        ' REGISTRO_MOVIMIENTO. REGISTRO_ASIENTO, by contrast, looks entries up by NUMERO_LOCAL and
        ' keeps only the highest REGISTRO. Only ANULADO changes; the entry's amount and rows stay.
        EJECUTAR_TESORERIA(trs, "UPDATE ASIENTOS_TESORERIA SET ANULADO = @ANULADO WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND TIPO_MOVIMIENTO = @TIPO_MOVIMIENTO AND NUMERO_LOCAL_MOVIMIENTO = @NUMERO_LOCAL AND REGISTRO_MOVIMIENTO = @REGISTRO",
                           "@ANULADO", anulado, "@TIPO_MOVIMIENTO", CByte(TiposMovimientosTesoreriaENUM.ORDENES_PAGO), "@NUMERO_LOCAL", P_NUMERO_LOCAL, "@REGISTRO", registro)
    End Sub

    ''' <summary>
    ''' Only NUMERO_CAJA changes. F_MODI, USUARIO and the treasury entry are not updated.
    ''' </summary>
    Public Shared Sub UPDATE_NUMERO_CAJA(ByVal trs As SqlClient.SqlTransaction, ByVal registro As Integer, ByVal numero_caja As Short)
        EJECUTAR_TESORERIA(trs, "UPDATE ORDENES_PAGO SET NUMERO_CAJA = @NUMERO_CAJA WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND REGISTRO = @REGISTRO", "@NUMERO_CAJA", numero_caja, "@REGISTRO", registro)
    End Sub

    ''' <summary>
    ''' Only the closing number changes, with no F_MODI or user stamp.
    ''' </summary>
    Public Shared Sub UPDATE_NUMERO_CIERRE_CAJA(ByVal trs As SqlClient.SqlTransaction, ByVal registro As Integer, ByVal numero_cierre_caja As Integer)
        EJECUTAR_TESORERIA(trs, "UPDATE ORDENES_PAGO SET NUMERO_CIERRE_CAJA = @NUMERO_CIERRE_CAJA WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND REGISTRO = @REGISTRO", "@NUMERO_CIERRE_CAJA", numero_cierre_caja, "@REGISTRO", registro)
    End Sub

    ''' <summary>Sets the ledger account the order posts to.</summary>
    Public Shared Sub UPDATE_CODIGO_IMPUTACION(ByVal trs As SqlClient.SqlTransaction, ByVal registro As Integer, ByVal codigo_imputacion As String)
        ' A Nothing code is stored as an empty string, not as NULL.
        EJECUTAR_TESORERIA(trs, "UPDATE ORDENES_PAGO SET CODIGO_IMPUTACION = @CODIGO_IMPUTACION WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND REGISTRO = @REGISTRO", "@CODIGO_IMPUTACION", If(codigo_imputacion, ""), "@REGISTRO", registro)
    End Sub

    ''' <summary>
    ''' Supplier 0 becomes Integer.MinValue for the treasury entry, and any other number passes
    ''' unchanged. PARES stores supplier 0 in the order row as DBNull instead.
    ''' </summary>
    Private Shared Function NULO_PROVEEDOR(ByVal numero_proveedor As Integer) As Integer
        Return If(numero_proveedor = 0, Integer.MinValue, numero_proveedor)
    End Function

    Private Shared Function PARES(ByVal registro As Integer, ByVal tipo_forma_emision As TiposFormaEmisionOrdenPagoENUM, ByVal fecha As Date, ByVal numero1 As Integer, ByVal numero2 As Integer, ByVal codigo_imputacion As String, ByVal numero_proveedor As Integer, ByVal nombre As String,
                                  ByVal tipo_documento As Short, ByVal numero_documento As String, ByVal calle As String, ByVal numero_casa As String, ByVal piso As String, ByVal dpto As String, ByVal localidad As String, ByVal cp As String, ByVal codigo_provincia As Short, ByVal descripcion As String,
                                  ByVal importe_facturas As Decimal, ByVal importe_otros As Decimal, ByVal importe_pago_a_cuenta As Decimal, ByVal importe_imputaciones_pagos_a_cuenta As Decimal, ByVal importe_total As Decimal, ByVal importe_retenciones As Decimal,
                                  ByVal tipo_moneda As Short, ByVal cotizacion_moneda As Decimal, ByVal codigo_regimen_retencion_ganancias As Integer, ByVal ParamArray mas() As Object) As Object()
        ' The result is a flat array of parameter names and values, alternating, as
        ' EJECUTAR_TESORERIA takes them. Strings given as Nothing become empty strings, and the
        ' emission type is stored as a byte. Supplier 0 becomes DBNull, and so does a regime code
        ' of 0 or Integer.MinValue. @AHORA is read once per call, so all date stamps of one
        ' statement share one value.
        Dim r As New List(Of Object) From {"@REGISTRO", registro, "@TIPO_FORMA_EMISION", CByte(tipo_forma_emision), "@FECHA", fecha, "@NUMERO1", numero1, "@NUMERO2", numero2, "@CODIGO_IMPUTACION", If(codigo_imputacion, ""),
            "@NUMERO_PROVEEDOR", If(numero_proveedor = 0, CObj(DBNull.Value), numero_proveedor), "@NOMBRE", If(nombre, ""), "@TIPO_DOCUMENTO", tipo_documento, "@NUMERO_DOCUMENTO", If(numero_documento, ""),
            "@CALLE", If(calle, ""), "@NUMERO_CASA", If(numero_casa, ""), "@PISO", If(piso, ""), "@DPTO", If(dpto, ""), "@LOCALIDAD", If(localidad, ""), "@CP", If(cp, ""), "@CODIGO_PROVINCIA", codigo_provincia, "@DESCRIPCION", If(descripcion, ""),
            "@IMPORTE_FACTURAS", importe_facturas, "@IMPORTE_OTROS", importe_otros, "@IMPORTE_PAGO_A_CUENTA", importe_pago_a_cuenta, "@IMPORTE_IMPUTACIONES_PAGOS_A_CUENTA", importe_imputaciones_pagos_a_cuenta,
            "@IMPORTE_TOTAL", importe_total, "@IMPORTE_RETENCIONES", importe_retenciones, "@TIPO_MONEDA", tipo_moneda, "@COTIZACION_MONEDA", cotizacion_moneda,
            "@CODIGO_REGIMEN_RETENCION_GANANCIAS", If(codigo_regimen_retencion_ganancias = 0 OrElse codigo_regimen_retencion_ganancias = Integer.MinValue, CObj(DBNull.Value), codigo_regimen_retencion_ganancias), "@AHORA", Date.Now, "@USUARIO", If(USUARIO, "")}
        ' The extra pairs are appended as given, so mas must hold names and values alternately.
        ' INSERT and UPDATE use it for the parameters they do not share.
        r.AddRange(mas)
        Return r.ToArray()
    End Function

    Private Shared Sub BORRAR_DETALLE(ByVal trs As SqlClient.SqlTransaction, ByVal registro As Integer)
        ' What the stored rows pay is taken back before they are deleted, because PAGAR sums the
        ' rows still in the tables; after the DELETE there would be nothing left to subtract. An
        ' annulled order was already unpaid when it was annulled, so it is skipped.
        If Not ANULADO_EN(trs, registro) Then PAGAR(trs, registro, -1)
        ' Only this order's rows are removed. In ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA these
        ' are the advances it applies (column REGISTRO), not the rows of later orders that apply
        ' its own advance (REGISTRO_ORDEN_PAGO).
        For Each tabla In {"ORDENES_PAGO_FACTURAS", "ORDENES_PAGO_OTROS_CONCEPTOS", "ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA", "ORDENES_PAGO_TIQUES_BASCULA_CUADRILLEROS"}
            EJECUTAR_TESORERIA(trs, "DELETE FROM " & tabla & " WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND REGISTRO = @REGISTRO", "@REGISTRO", registro)
        Next
    End Sub

    Private Shared Sub GRABAR_DETALLE(ByVal trs As SqlClient.SqlTransaction, ByVal registro As Integer, ByVal ds As DataSetORDENES_PAGO)
        ' With no DataSet nothing is inserted and nothing is paid, so after BORRAR_DETALLE the
        ' order has no rows.
        If ds Is Nothing Then Return
        For Each r As DataSetORDENES_PAGO.ORDENES_PAGO_FACTURASRow In ds.ORDENES_PAGO_FACTURAS
            ' Rows marked deleted in the DataSet are skipped, since their values cannot be read.
            ' Added, modified and unchanged rows are all inserted. In UPDATE the stored detail has
            ' already been deleted, so every remaining row is written again.
            If r.RowState = DataRowState.Deleted Then Continue For
            EJECUTAR_TESORERIA(trs, "INSERT INTO ORDENES_PAGO_FACTURAS (REGISTRO_CUIT, REGISTRO, REGISTRO_FACTURA, DESCRIPCION, IMPORTE) VALUES (@REGISTRO_CUIT, @REGISTRO, @REGISTRO_FACTURA, @DESCRIPCION, @IMPORTE)",
                               "@REGISTRO", registro, "@REGISTRO_FACTURA", r("REGISTRO_FACTURA"), "@DESCRIPCION", r("DESCRIPCION"), "@IMPORTE", r("IMPORTE"))
        Next
        For Each r As DataSetORDENES_PAGO.ORDENES_PAGO_OTROS_CONCEPTOSRow In ds.ORDENES_PAGO_OTROS_CONCEPTOS
            If r.RowState = DataRowState.Deleted Then Continue For
            EJECUTAR_TESORERIA(trs, "INSERT INTO ORDENES_PAGO_OTROS_CONCEPTOS (REGISTRO_CUIT, REGISTRO, RENGLON, DETALLE, IMPORTE) VALUES (@REGISTRO_CUIT, @REGISTRO, @RENGLON, @DETALLE, @IMPORTE)",
                               "@REGISTRO", registro, "@RENGLON", r("RENGLON"), "@DETALLE", r("DETALLE"), "@IMPORTE", r("IMPORTE"))
        Next
        ' The DataSet table is named ORDENES_PAGO_IMPUTACION_PAGOS_A_CUENTA, while the database
        ' table is ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA. PAGAR does not touch these rows: what
        ' is left of each advance is worked out on reading, as SELECT_SALDO_PAGO_A_CUENTA and the
        ' SQL constant do.
        For Each r As DataSetORDENES_PAGO.ORDENES_PAGO_IMPUTACION_PAGOS_A_CUENTARow In ds.ORDENES_PAGO_IMPUTACION_PAGOS_A_CUENTA
            If r.RowState = DataRowState.Deleted Then Continue For
            EJECUTAR_TESORERIA(trs, "INSERT INTO ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA (REGISTRO_CUIT, REGISTRO, REGISTRO_ORDEN_PAGO, IMPORTE) VALUES (@REGISTRO_CUIT, @REGISTRO, @REGISTRO_ORDEN_PAGO, @IMPORTE)",
                               "@REGISTRO", registro, "@REGISTRO_ORDEN_PAGO", r("REGISTRO_ORDEN_PAGO"), "@IMPORTE", r("IMPORTE"))
        Next
        For Each r As DataSetORDENES_PAGO.ORDENES_PAGO_TIQUES_BASCULA_CUADRILLEROSRow In ds.ORDENES_PAGO_TIQUES_BASCULA_CUADRILLEROS
            If r.RowState = DataRowState.Deleted Then Continue For
            EJECUTAR_TESORERIA(trs, "INSERT INTO ORDENES_PAGO_TIQUES_BASCULA_CUADRILLEROS (REGISTRO_CUIT, REGISTRO, REGISTRO_TIQUE_BASCULA, IMPORTE) VALUES (@REGISTRO_CUIT, @REGISTRO, @REGISTRO_TIQUE_BASCULA, @IMPORTE)",
                               "@REGISTRO", registro, "@REGISTRO_TIQUE_BASCULA", r("REGISTRO_TIQUE_BASCULA"), "@IMPORTE", r("IMPORTE"))
        Next
        ' Paying comes last, after all four tables are written, since PAGAR reads the stored rows.
        ' Example: two rows of 60 and 40 for the same invoice raise its IMPORTE_PAGADO by 100 in a
        ' single update.
        If Not ANULADO_EN(trs, registro) Then PAGAR(trs, registro, 1)
    End Sub

    ''' <summary>
    ''' Adds (signo 1) or takes back (signo -1) what the order's stored rows pay of its invoices
    ''' (IMPORTE_PAGADO) and of its tickets' crew amounts (IMPORTE_PAGADO_CUADRILLERO).
    ''' </summary>
    Private Shared Sub PAGAR(ByVal trs As SqlClient.SqlTransaction, ByVal registro As Integer, ByVal signo As Integer)
        ' For each invoice named by this order's rows, the subquery sums every row of the order
        ' for that invoice and adds that sum times @SIGNO. Invoices the order does not name are
        ' untouched. Example: rows of 60 and 40 for one invoice with signo -1 lower its
        ' IMPORTE_PAGADO by 100.
        EJECUTAR_TESORERIA(trs, "UPDATE COMPRAS_FACTURAS SET IMPORTE_PAGADO = IMPORTE_PAGADO + @SIGNO * (SELECT SUM(O.IMPORTE) FROM ORDENES_PAGO_FACTURAS O WHERE O.REGISTRO_CUIT = COMPRAS_FACTURAS.REGISTRO_CUIT AND O.REGISTRO_FACTURA = COMPRAS_FACTURAS.REGISTRO AND O.REGISTRO = @REGISTRO) " &
                           "WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND REGISTRO IN (SELECT REGISTRO_FACTURA FROM ORDENES_PAGO_FACTURAS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND REGISTRO = @REGISTRO)", "@SIGNO", signo, "@REGISTRO", registro)
        ' The same is done on weighing tickets, for the crew amount of each ticket the order pays.
        EJECUTAR_TESORERIA(trs, "UPDATE TIQUES_BASCULA SET IMPORTE_PAGADO_CUADRILLERO = IMPORTE_PAGADO_CUADRILLERO + @SIGNO * (SELECT SUM(O.IMPORTE) FROM ORDENES_PAGO_TIQUES_BASCULA_CUADRILLEROS O WHERE O.REGISTRO_CUIT = TIQUES_BASCULA.REGISTRO_CUIT AND O.REGISTRO_TIQUE_BASCULA = TIQUES_BASCULA.REGISTRO AND O.REGISTRO = @REGISTRO) " &
                           "WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND REGISTRO IN (SELECT REGISTRO_TIQUE_BASCULA FROM ORDENES_PAGO_TIQUES_BASCULA_CUADRILLEROS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND REGISTRO = @REGISTRO)", "@SIGNO", signo, "@REGISTRO", registro)
    End Sub

    Private Shared Function ANULADO_EN(ByVal trs As SqlClient.SqlTransaction, ByVal registro As Integer) As Boolean
        ' A missing order reads as not annulled (False).
        Dim v = ESCALAR_TESORERIA(trs, "SELECT ANULADO FROM ORDENES_PAGO WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND REGISTRO = @REGISTRO", "@REGISTRO", registro)
        Return v IsNot Nothing AndAlso CBool(v)
    End Function

    Private Shared Function REGISTRO_ASIENTO(ByVal trs As SqlClient.SqlTransaction, ByVal registro As Integer) As Integer
        ' Returns the highest entry REGISTRO for this order's movement under this database's
        ' P_NUMERO_LOCAL. It is 0 when the order has no entry, which UPDATE and DELETE take as
        ' nothing to change.
        Dim v = ESCALAR_TESORERIA(trs, "SELECT MAX(REGISTRO) FROM ASIENTOS_TESORERIA WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_LOCAL = @NUMERO_LOCAL AND TIPO_MOVIMIENTO = @TIPO_MOVIMIENTO AND REGISTRO_MOVIMIENTO = @REGISTRO_MOVIMIENTO",
                                     "@NUMERO_LOCAL", P_NUMERO_LOCAL, "@TIPO_MOVIMIENTO", CByte(TiposMovimientosTesoreriaENUM.ORDENES_PAGO), "@REGISTRO_MOVIMIENTO", registro)
        Return If(v Is Nothing, 0, CInt(v))
    End Function

    Private Shared Function CAMPO(ByVal registro As Integer, ByVal columna As String) As Object
        ' Reads one column of the order outside any transaction, since trs is Nothing. The column
        ' name is joined into the SQL, and every caller in this class passes a literal name. A
        ' missing order gives Nothing.
        Return ESCALAR_TESORERIA(Nothing, "SELECT " & columna & " FROM ORDENES_PAGO WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND REGISTRO = @REGISTRO", "@REGISTRO", registro)
    End Function

    Private Shared Function TEXTO(ByVal registro As Integer, ByVal columna As String) As String
        ' A missing order reads as an empty string.
        Dim v = CAMPO(registro, columna)
        Return If(v Is Nothing, "", CStr(v))
    End Function

    Private Shared Function NUMERO(ByVal registro As Integer, ByVal columna As String) As Decimal
        ' A missing order reads as 0.
        Dim v = CAMPO(registro, columna)
        Return If(v Is Nothing, 0D, CDec(v))
    End Function

    ''' <summary>The REGISTRO of order numero1-numero2; 0 when there is none.</summary>
    Public Shared Function SELECT_REGISTRO(ByVal numero1 As Integer, ByVal numero2 As Integer) As Integer
        ' MAX picks the highest REGISTRO when several orders share the number, annulled ones
        ' included.
        Dim v = ESCALAR_TESORERIA(Nothing, "SELECT MAX(REGISTRO) FROM ORDENES_PAGO WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO1 = @NUMERO1 AND NUMERO2 = @NUMERO2", "@NUMERO1", numero1, "@NUMERO2", numero2)
        Return If(v Is Nothing, 0, CInt(v))
    End Function

    Public Shared Function EXISTE_PROVEEDOR(ByVal numero_proveedor As Integer) As Boolean
        ' Annulled orders count too, so any order ever made for the supplier makes this True.
        Return CInt(ESCALAR_TESORERIA(Nothing, "SELECT COUNT(*) FROM ORDENES_PAGO WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_PROVEEDOR = @NUMERO", "@NUMERO", numero_proveedor)) > 0
    End Function

    Public Shared Function SELECT_ANULADO(ByVal registro As Integer) As Boolean
        ' Reads outside a transaction; a missing order gives False.
        Return ANULADO_EN(Nothing, registro)
    End Function

    Public Shared Function SELECT_FECHA(ByVal registro As Integer) As Date
        ' A missing order gives Date.MinValue.
        Dim v = CAMPO(registro, "FECHA")
        Return If(v Is Nothing, Date.MinValue, CDate(v))
    End Function

    Public Shared Function SELECT_NOMBRE(ByVal registro As Integer) As String
        Return TEXTO(registro, "NOMBRE")
    End Function

    Public Shared Function SELECT_DESCRIPCION(ByVal registro As Integer) As String
        Return TEXTO(registro, "DESCRIPCION")
    End Function

    Public Shared Function SELECT_CALLE(ByVal registro As Integer) As String
        Return TEXTO(registro, "CALLE")
    End Function

    Public Shared Function SELECT_NUMERO_CASA(ByVal registro As Integer) As String
        Return TEXTO(registro, "NUMERO_CASA")
    End Function

    Public Shared Function SELECT_PISO(ByVal registro As Integer) As String
        Return TEXTO(registro, "PISO")
    End Function

    Public Shared Function SELECT_DPTO(ByVal registro As Integer) As String
        Return TEXTO(registro, "DPTO")
    End Function

    Public Shared Function SELECT_NUMERO_DOCUMENTO(ByVal registro As Integer) As String
        Return TEXTO(registro, "NUMERO_DOCUMENTO")
    End Function

    Public Shared Function SELECT_TIPO_DOCUMENTO(ByVal registro As Integer) As Short
        ' These readers go through NUMERO, so a missing order gives 0 converted to the return
        ' type.
        Return CShort(NUMERO(registro, "TIPO_DOCUMENTO"))
    End Function

    Public Shared Function SELECT_TIPO_FORMA_EMISION(ByVal registro As Integer) As TiposFormaEmisionOrdenPagoENUM
        ' The stored byte is cast back to the enum through Integer; a missing order gives the
        ' enum's 0 value.
        Return CType(CInt(NUMERO(registro, "TIPO_FORMA_EMISION")), TiposFormaEmisionOrdenPagoENUM)
    End Function

    Public Shared Function SELECT_NUMERO1(ByVal registro As Integer) As Integer
        Return CInt(NUMERO(registro, "NUMERO1"))
    End Function

    Public Shared Function SELECT_NUMERO2(ByVal registro As Integer) As Integer
        Return CInt(NUMERO(registro, "NUMERO2"))
    End Function

    Public Shared Function SELECT_NUMERO_PROVEEDOR(ByVal registro As Integer) As Integer
        Return CInt(NUMERO(registro, "NUMERO_PROVEEDOR"))
    End Function

    Public Shared Function SELECT_NUMERO_CAJA(ByVal registro As Integer) As Short
        Return CShort(NUMERO(registro, "NUMERO_CAJA"))
    End Function

    Public Shared Function SELECT_NUMERO_CIERRE_CAJA(ByVal registro As Integer) As Integer
        Return CInt(NUMERO(registro, "NUMERO_CIERRE_CAJA"))
    End Function

    Public Shared Function SELECT_TIPO_MONEDA(ByVal registro As Integer) As Short
        Return CShort(NUMERO(registro, "TIPO_MONEDA"))
    End Function

    Public Shared Function SELECT_COTIZACION_MONEDA(ByVal registro As Integer) As Decimal
        Return NUMERO(registro, "COTIZACION_MONEDA")
    End Function

    Public Shared Function SELECT_IMPORTE_TOTAL(ByVal registro As Integer) As Decimal
        Return NUMERO(registro, "IMPORTE_TOTAL")
    End Function

    ''' <summary>How many orders, not annulled, pay the purchase invoice.</summary>
    Public Shared Function SELECT_COUNT_REGISTRO_FACTURA(ByVal registro_factura As Integer) As Integer
        ' COUNT(*) counts rows, so an order with two rows for the same invoice counts twice. The
        ' join on ORDENES_PAGO leaves out the rows of annulled orders.
        Return CInt(ESCALAR_TESORERIA(Nothing, "SELECT COUNT(*) FROM ORDENES_PAGO_FACTURAS INNER JOIN ORDENES_PAGO ON ORDENES_PAGO.REGISTRO_CUIT = ORDENES_PAGO_FACTURAS.REGISTRO_CUIT AND ORDENES_PAGO.REGISTRO = ORDENES_PAGO_FACTURAS.REGISTRO WHERE ORDENES_PAGO_FACTURAS.REGISTRO_CUIT = @REGISTRO_CUIT AND ORDENES_PAGO_FACTURAS.REGISTRO_FACTURA = @REGISTRO_FACTURA AND ORDENES_PAGO.ANULADO = 0", "@REGISTRO_FACTURA", registro_factura))
    End Function

    ''' <summary>
    ''' How many later orders applied this order's advance; those annulled count only with
    ''' incluir_anulados.
    ''' </summary>
    Public Shared Function SELECT_IMPUTACIONES_PAGOS_A_CUENTA_COUNT_REGISTRO_ORDEN_PAGO(ByVal registro As Integer, ByVal incluir_anulados As Boolean) As Integer
        ' The join is on the applying order (REGISTRO), so its ANULADO decides, and @INCLUIR set
        ' to 1 makes the OR true and lifts that filter. Example: an advance applied by one live
        ' order and one annulled order gives 1, or 2 with incluir_anulados.
        Return CInt(ESCALAR_TESORERIA(Nothing, "SELECT COUNT(*) FROM ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA INNER JOIN ORDENES_PAGO ON ORDENES_PAGO.REGISTRO_CUIT = ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA.REGISTRO_CUIT AND ORDENES_PAGO.REGISTRO = ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA.REGISTRO WHERE ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA.REGISTRO_CUIT = @REGISTRO_CUIT AND ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA.REGISTRO_ORDEN_PAGO = @REGISTRO AND (ORDENES_PAGO.ANULADO = 0 OR @INCLUIR = 1)",
                                        "@REGISTRO", registro, "@INCLUIR", If(incluir_anulados, 1, 0)))
    End Function

    ''' <summary>How many of the advances this order applies belong to annulled orders.</summary>
    Public Shared Function SELECT_IMPUTACIONES_PAGOS_A_CUENTA_COUNT_ANULADOS(ByVal registro As Integer) As Integer
        ' This join is on REGISTRO_ORDEN_PAGO, so the flag checked belongs to the order whose
        ' advance is applied, not to this order.
        Return CInt(ESCALAR_TESORERIA(Nothing, "SELECT COUNT(*) FROM ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA INNER JOIN ORDENES_PAGO ON ORDENES_PAGO.REGISTRO_CUIT = ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA.REGISTRO_CUIT AND ORDENES_PAGO.REGISTRO = ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA.REGISTRO_ORDEN_PAGO WHERE ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA.REGISTRO_CUIT = @REGISTRO_CUIT AND ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA.REGISTRO = @REGISTRO AND ORDENES_PAGO.ANULADO = 1",
                                        "@REGISTRO", registro))
    End Function

    ''' <summary>What is left of the order's advance: IMPORTE_PAGO_A_CUENTA less what orders not annulled have applied of it.</summary>
    Public Shared Function SELECT_SALDO_PAGO_A_CUENTA(ByVal registro As Integer) As Decimal
        ' Sums what orders not annulled have applied of this advance, the same amount the SQL
        ' constant subtracts for SALDO_ADELANTO.
        Dim aplicado = ESCALAR_TESORERIA(Nothing, "SELECT SUM(ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA.IMPORTE) FROM ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA INNER JOIN ORDENES_PAGO ON ORDENES_PAGO.REGISTRO_CUIT = ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA.REGISTRO_CUIT AND ORDENES_PAGO.REGISTRO = ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA.REGISTRO WHERE ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA.REGISTRO_CUIT = @REGISTRO_CUIT AND ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA.REGISTRO_ORDEN_PAGO = @REGISTRO AND ORDENES_PAGO.ANULADO = 0",
                                           "@REGISTRO", registro)
        ' Example: an advance of 1000, applied 300 and 200 by live orders and 150 by an annulled
        ' one, leaves 500. With nothing applied the sum comes back empty and the whole advance
        ' remains.
        Return NUMERO(registro, "IMPORTE_PAGO_A_CUENTA") - If(aplicado Is Nothing, 0D, CDec(aplicado))
    End Function

    Private Const GANANCIAS_DEL_PROVEEDOR As String = " FROM ASIENTOS_TESORERIA_RETENCION_PRACTICADA_GANANCIAS INNER JOIN ASIENTOS_TESORERIA ON ASIENTOS_TESORERIA.REGISTRO_CUIT = ASIENTOS_TESORERIA_RETENCION_PRACTICADA_GANANCIAS.REGISTRO_CUIT AND ASIENTOS_TESORERIA.NUMERO_LOCAL = ASIENTOS_TESORERIA_RETENCION_PRACTICADA_GANANCIAS.NUMERO_LOCAL AND ASIENTOS_TESORERIA.REGISTRO = ASIENTOS_TESORERIA_RETENCION_PRACTICADA_GANANCIAS.REGISTRO " &
        "INNER JOIN ORDENES_PAGO ON ORDENES_PAGO.REGISTRO_CUIT = ASIENTOS_TESORERIA.REGISTRO_CUIT AND ORDENES_PAGO.REGISTRO = ASIENTOS_TESORERIA.REGISTRO_MOVIMIENTO AND ASIENTOS_TESORERIA.TIPO_MOVIMIENTO = @TIPO_MOVIMIENTO " &
        "WHERE ASIENTOS_TESORERIA_RETENCION_PRACTICADA_GANANCIAS.REGISTRO_CUIT = @REGISTRO_CUIT AND ORDENES_PAGO.ANULADO = 0 AND ASIENTOS_TESORERIA_RETENCION_PRACTICADA_GANANCIAS.CODIGO_REGIMEN = @CODIGO_REGIMEN"

    Private Shared Function SUMA_GANANCIAS(ByVal columna As String, ByVal filtro As String, ByVal ParamArray pares() As Object) As Decimal
        ' @TIPO_MOVIMIENTO is always supplied here as the ORDENES_PAGO movement; callers give
        ' @CODIGO_REGIMEN and the pairs for their own filter.
        Dim todos As New List(Of Object) From {"@TIPO_MOVIMIENTO", CByte(TiposMovimientosTesoreriaENUM.ORDENES_PAGO)}
        todos.AddRange(pares)
        ' The summed column is joined into the SQL, and each caller passes IMPORTE_NETO or
        ' IMPORTE_RETENIDO.
        Dim v = ESCALAR_TESORERIA(Nothing, "SELECT SUM(ASIENTOS_TESORERIA_RETENCION_PRACTICADA_GANANCIAS." & columna & ")" & GANANCIAS_DEL_PROVEEDOR & filtro, todos.ToArray())
        ' With no matching withholding the sum is empty, and 0 is returned.
        Return If(v Is Nothing, 0D, CDec(v))
    End Function

    ''' <summary>
    ''' The net paid in the month of fecha to the supplier (its document) under the income-tax
    ''' regime, over the orders not annulled: the net each order's withholding recorded.
    ''' </summary>
    Public Shared Function SELECT_PAGOS_NETO_FACTURAS_MES_POR_REGIMEN_RETENCION_GANANCIAS(ByVal tipo_documento As Short, ByVal numero_documento As String, ByVal fecha As Date, ByVal codigo_regimen As Short) As Decimal
        ' The year and month of fecha select the orders, so any day of a month gives all orders
        ' dated in that month and year, including the order being written if it is already stored.
        Return SUMA_GANANCIAS("IMPORTE_NETO", " AND ORDENES_PAGO.TIPO_DOCUMENTO = @TIPO_DOCUMENTO AND ORDENES_PAGO.NUMERO_DOCUMENTO = @NUMERO_DOCUMENTO AND YEAR(ORDENES_PAGO.FECHA) = @ANIO AND MONTH(ORDENES_PAGO.FECHA) = @MES",
                              "@CODIGO_REGIMEN", codigo_regimen, "@TIPO_DOCUMENTO", tipo_documento, "@NUMERO_DOCUMENTO", If(numero_documento, ""), "@ANIO", fecha.Year, "@MES", fecha.Month)
    End Function

    ''' <summary>The income tax withheld in that month to the supplier under the regime, over the orders not annulled.</summary>
    Public Shared Function SELECT_IMPORTE_RETENCION_GANANCIAS_MES(ByVal tipo_documento As Short, ByVal numero_documento As String, ByVal anio As Integer, ByVal mes As Integer, ByVal codigo_regimen As Short) As Decimal
        ' Uses the same filter as the monthly net, with year and month passed separately.
        Return SUMA_GANANCIAS("IMPORTE_RETENIDO", " AND ORDENES_PAGO.TIPO_DOCUMENTO = @TIPO_DOCUMENTO AND ORDENES_PAGO.NUMERO_DOCUMENTO = @NUMERO_DOCUMENTO AND YEAR(ORDENES_PAGO.FECHA) = @ANIO AND MONTH(ORDENES_PAGO.FECHA) = @MES",
                              "@CODIGO_REGIMEN", codigo_regimen, "@TIPO_DOCUMENTO", tipo_documento, "@NUMERO_DOCUMENTO", If(numero_documento, ""), "@ANIO", anio, "@MES", mes)
    End Function

    ''' <summary>The net the order's own income-tax withholding recorded under the regime (left out when the order is rewritten).</summary>
    Public Shared Function SELECT_IMPORTE_PAGOS_NETO_FACTURA_ORDEN_PAGO_RETENCION_GANANCIAS(ByVal registro As Integer, ByVal codigo_regimen As Short) As Decimal
        ' The filter is only the order's REGISTRO; an annulled order gives 0.
        Return SUMA_GANANCIAS("IMPORTE_NETO", " AND ORDENES_PAGO.REGISTRO = @REGISTRO", "@CODIGO_REGIMEN", codigo_regimen, "@REGISTRO", registro)
    End Function

    ''' <summary>The income tax the order itself withheld under the regime.</summary>
    Public Shared Function SELECT_IMPORTE_RETENCION_GANANCIAS_ORDEN_PAGO(ByVal registro As Integer, ByVal codigo_regimen As Short) As Decimal
        ' Uses the same filter as the order's net, summing what was withheld instead; an annulled
        ' order gives 0.
        Return SUMA_GANANCIAS("IMPORTE_RETENIDO", " AND ORDENES_PAGO.REGISTRO = @REGISTRO", "@CODIGO_REGIMEN", codigo_regimen, "@REGISTRO", registro)
    End Function
End Class

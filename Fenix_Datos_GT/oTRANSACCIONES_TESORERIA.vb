''' <summary>
''' Treasury transactions (TRANSACCIONES_TESORERIA, key REGISTRO_CUIT + REGISTRO): cash-in and
''' cash-out movements entered by hand in a cash register. Each has its treasury entry
''' (oASIENTOS_TESORERIA, movement INGRESO_EGRESO_CAJA) with the lines the caller gives, for
''' IMPORTE_INGRESO - IMPORTE_EGRESO.
''' </summary>
Public Class oTRANSACCIONES_TESORERIA

    ''' <summary>Callers append WHERE and ORDER BY on TRANSACCIONES_TESORERIA.</summary>
    Public Const SQL As String = "SELECT TRANSACCIONES_TESORERIA.*, TABLA_CAJAS.DESCRIPCION AS DESCRIPCION_CAJA FROM TRANSACCIONES_TESORERIA LEFT JOIN TABLA_CAJAS ON TABLA_CAJAS.REGISTRO_CUIT = TRANSACCIONES_TESORERIA.REGISTRO_CUIT AND TABLA_CAJAS.NUMERO = TRANSACCIONES_TESORERIA.NUMERO_CAJA"

    Public Shared Sub [CREATE](ByVal trs As SqlClient.SqlTransaction)
        EJECUTAR_TESORERIA(trs, "CREATE TABLE TRANSACCIONES_TESORERIA (REGISTRO_CUIT INT NOT NULL, REGISTRO INT NOT NULL, FECHA DATETIME, NOMBRE_COMPROBANTE NVARCHAR(50), CODIGO_IMPUTACION NVARCHAR(14), COMPROBANTE_LETRA NVARCHAR(1), COMPROBANTE_NUMERO1 INT, COMPROBANTE_NUMERO2 INT, NUMERO_CLIENTE INT, NUMERO_PROVEEDOR INT, TIPO_DOCUMENTO SMALLINT, NUMERO_DOCUMENTO NVARCHAR(20), NOMBRE NVARCHAR(50), DESCRIPCION NVARCHAR(255), IMPORTE_INGRESO MONEY NOT NULL DEFAULT 0, IMPORTE_EGRESO MONEY NOT NULL DEFAULT 0, TIPO_MONEDA SMALLINT, COTIZACION_MONEDA MONEY, NUMERO_CAJA SMALLINT, NUMERO_CIERRE_CAJA INT, BORRADO BIT NOT NULL DEFAULT 0, F_ALTA DATETIME, F_MODI DATETIME, USUARIO NVARCHAR(30), CONSTRAINT PK_TRANSACCIONES_TESORERIA PRIMARY KEY CLUSTERED (REGISTRO_CUIT, REGISTRO))")
    End Sub

    ''' <summary>0 (the callers' "none") is stored as NULL.</summary>
    Private Shared Function NULO(ByVal v As Integer) As Object
        ' Both 0 and Integer.MinValue become NULL, while any other number is stored as is. For
        ' example, comprobante_numero1 = 0 is written as NULL and 15 is written as 15.
        If v = 0 OrElse v = Integer.MinValue Then Return DBNull.Value
        Return v
    End Function

    ''' <summary>The treasury entry of the transaction on the caller's transaction; 0 when it has none.</summary>
    Private Shared Function REGISTRO_ASIENTO(ByVal trs As SqlClient.SqlTransaction, ByVal registro As Integer) As Integer
        ' Finds the highest entry REGISTRO among the entries of the current local (P_NUMERO_LOCAL)
        ' whose movement type is INGRESO_EGRESO_CAJA and whose REGISTRO_MOVIMIENTO points to this
        ' transaction. Because the query runs on trs, it also sees an entry written earlier in the
        ' same open transaction.
        Dim v = ESCALAR_TESORERIA(trs, "SELECT MAX(REGISTRO) FROM ASIENTOS_TESORERIA WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_LOCAL = @NUMERO_LOCAL AND TIPO_MOVIMIENTO = @TIPO_MOVIMIENTO AND REGISTRO_MOVIMIENTO = @REGISTRO_MOVIMIENTO",
                                     "@NUMERO_LOCAL", P_NUMERO_LOCAL, "@TIPO_MOVIMIENTO", CByte(TiposMovimientosTesoreriaENUM.INGRESO_EGRESO_CAJA), "@REGISTRO_MOVIMIENTO", registro)
        ' A Nothing result maps to 0, and every caller treats 0 as meaning the transaction has no
        ' entry.
        Return If(v Is Nothing, 0, CInt(v))
    End Function

    ''' <summary>
    ''' Records the transaction in cash register numero_caja, in its open closing period, and its
    ''' treasury entry with the lines of ds; returns the new REGISTRO. The last argument is
    ''' accepted for the callers that pass it and not stored.
    ''' </summary>
    Public Shared Function [INSERT](ByVal trs As SqlClient.SqlTransaction, ByVal fecha As Date, ByVal nombre_comprobante As String, ByVal codigo_imputacion As String, ByVal comprobante_letra As String, ByVal comprobante_numero1 As Integer, ByVal comprobante_numero2 As Integer,
                                    ByVal numero_cliente As Integer, ByVal numero_proveedor As Integer, ByVal tipo_documento As Short, ByVal numero_documento As String, ByVal nombre As String, ByVal descripcion As String,
                                    ByVal importe_ingreso As Decimal, ByVal importe_egreso As Decimal, ByVal tipo_moneda As Short, ByVal cotizacion_moneda As Decimal, ByVal numero_caja As Short,
                                    ByVal ds As DataSetASIENTOS_TESORERIA, Optional ByVal otros As Object = Nothing) As Integer
        ' The next REGISTRO is the company's highest existing value plus 1. For example, if rows 1
        ' through 41 exist, the new one is 42; with no rows, the If falls back to 0 and numbering
        ' starts at 1. The read runs on trs, inside the same transaction as the insert that
        ' follows.
        Dim registro As Integer = CInt(If(ESCALAR_TESORERIA(trs, "SELECT MAX(REGISTRO) FROM TRANSACCIONES_TESORERIA WHERE REGISTRO_CUIT = @REGISTRO_CUIT"), 0)) + 1
        ' The closing period that is open now for numero_caja is stored both on the row and in the
        ' entry. This ties the movement to that period; UPDATE and UPDATE_NUMERO_CAJA never change
        ' it afterwards.
        Dim numero_cierre_caja As Integer = oTABLA_CAJAS.SELECT_NUMERO_CIERRE(numero_caja)
        ' Null strings are stored as "", and zero or MinValue numbers are stored as NULL through
        ' NULO. F_ALTA and F_MODI both receive the same Date.Now value, and BORRADO starts at 0.
        EJECUTAR_TESORERIA(trs, "INSERT INTO TRANSACCIONES_TESORERIA (REGISTRO_CUIT, REGISTRO, FECHA, NOMBRE_COMPROBANTE, CODIGO_IMPUTACION, COMPROBANTE_LETRA, COMPROBANTE_NUMERO1, COMPROBANTE_NUMERO2, NUMERO_CLIENTE, NUMERO_PROVEEDOR, TIPO_DOCUMENTO, NUMERO_DOCUMENTO, NOMBRE, DESCRIPCION, IMPORTE_INGRESO, IMPORTE_EGRESO, TIPO_MONEDA, COTIZACION_MONEDA, NUMERO_CAJA, NUMERO_CIERRE_CAJA, BORRADO, F_ALTA, F_MODI, USUARIO) " &
                           "VALUES (@REGISTRO_CUIT, @REGISTRO, @FECHA, @NOMBRE_COMPROBANTE, @CODIGO_IMPUTACION, @COMPROBANTE_LETRA, @COMPROBANTE_NUMERO1, @COMPROBANTE_NUMERO2, @NUMERO_CLIENTE, @NUMERO_PROVEEDOR, @TIPO_DOCUMENTO, @NUMERO_DOCUMENTO, @NOMBRE, @DESCRIPCION, @IMPORTE_INGRESO, @IMPORTE_EGRESO, @TIPO_MONEDA, @COTIZACION_MONEDA, @NUMERO_CAJA, @NUMERO_CIERRE_CAJA, 0, @AHORA, @AHORA, @USUARIO)",
                           "@REGISTRO", registro, "@FECHA", fecha, "@NOMBRE_COMPROBANTE", If(nombre_comprobante, ""), "@CODIGO_IMPUTACION", If(codigo_imputacion, ""), "@COMPROBANTE_LETRA", If(comprobante_letra, ""), "@COMPROBANTE_NUMERO1", NULO(comprobante_numero1), "@COMPROBANTE_NUMERO2", NULO(comprobante_numero2),
                           "@NUMERO_CLIENTE", NULO(numero_cliente), "@NUMERO_PROVEEDOR", NULO(numero_proveedor), "@TIPO_DOCUMENTO", tipo_documento, "@NUMERO_DOCUMENTO", If(numero_documento, ""), "@NOMBRE", If(nombre, ""), "@DESCRIPCION", If(descripcion, ""),
                           "@IMPORTE_INGRESO", importe_ingreso, "@IMPORTE_EGRESO", importe_egreso, "@TIPO_MONEDA", tipo_moneda, "@COTIZACION_MONEDA", cotizacion_moneda, "@NUMERO_CAJA", numero_caja, "@NUMERO_CIERRE_CAJA", numero_cierre_caja, "@AHORA", Date.Now, "@USUARIO", If(USUARIO, ""))
        ' The entry is written after the row, on the same trs, with REGISTRO_MOVIMIENTO = registro
        ' so that REGISTRO_ASIENTO can find it later. Its amount is the net value: ingreso 500
        ' with egreso 200 gives 300, and egreso 200 alone gives -200. A client or supplier of 0 is
        ' passed here as Integer.MinValue.
        oASIENTOS_TESORERIA.INSERT(trs, TiposMovimientosTesoreriaENUM.INGRESO_EGRESO_CAJA, P_NUMERO_LOCAL, registro, Short.MinValue, fecha, If(nombre_comprobante, ""), If(comprobante_letra, ""), comprobante_numero1, comprobante_numero2,
                                   If(numero_cliente = 0, Integer.MinValue, numero_cliente), If(numero_proveedor = 0, Integer.MinValue, numero_proveedor), tipo_documento, numero_documento, nombre, descripcion,
                                   importe_ingreso - importe_egreso, tipo_moneda, cotizacion_moneda, numero_caja, numero_cierre_caja, ds)
        ' The returned value is the REGISTRO assigned above, which the caller can use later with
        ' UPDATE, DELETE or UPDATE_NUMERO_CAJA.
        Return registro
    End Function

    ''' <summary>Rewrites the transaction and its treasury entry; the cash register and closing stay.</summary>
    Public Shared Sub [UPDATE](ByVal trs As SqlClient.SqlTransaction, ByVal registro As Integer, ByVal fecha As Date, ByVal nombre_comprobante As String, ByVal codigo_imputacion As String, ByVal comprobante_letra As String, ByVal comprobante_numero1 As Integer, ByVal comprobante_numero2 As Integer,
                               ByVal numero_cliente As Integer, ByVal numero_proveedor As Integer, ByVal tipo_documento As Short, ByVal numero_documento As String, ByVal nombre As String, ByVal descripcion As String,
                               ByVal importe_ingreso As Decimal, ByVal importe_egreso As Decimal, ByVal tipo_moneda As Short, ByVal cotizacion_moneda As Decimal,
                               ByVal ds As DataSetASIENTOS_TESORERIA)
        ' Uses the same value mapping as INSERT (null strings become "", zero numbers become
        ' NULL). Only F_MODI is refreshed. NUMERO_CAJA, NUMERO_CIERRE_CAJA, F_ALTA and BORRADO are
        ' left as they are.
        EJECUTAR_TESORERIA(trs, "UPDATE TRANSACCIONES_TESORERIA SET FECHA = @FECHA, NOMBRE_COMPROBANTE = @NOMBRE_COMPROBANTE, CODIGO_IMPUTACION = @CODIGO_IMPUTACION, COMPROBANTE_LETRA = @COMPROBANTE_LETRA, COMPROBANTE_NUMERO1 = @COMPROBANTE_NUMERO1, COMPROBANTE_NUMERO2 = @COMPROBANTE_NUMERO2, NUMERO_CLIENTE = @NUMERO_CLIENTE, NUMERO_PROVEEDOR = @NUMERO_PROVEEDOR, TIPO_DOCUMENTO = @TIPO_DOCUMENTO, NUMERO_DOCUMENTO = @NUMERO_DOCUMENTO, NOMBRE = @NOMBRE, DESCRIPCION = @DESCRIPCION, IMPORTE_INGRESO = @IMPORTE_INGRESO, IMPORTE_EGRESO = @IMPORTE_EGRESO, TIPO_MONEDA = @TIPO_MONEDA, COTIZACION_MONEDA = @COTIZACION_MONEDA, F_MODI = @AHORA, USUARIO = @USUARIO " &
                           "WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND REGISTRO = @REGISTRO",
                           "@REGISTRO", registro, "@FECHA", fecha, "@NOMBRE_COMPROBANTE", If(nombre_comprobante, ""), "@CODIGO_IMPUTACION", If(codigo_imputacion, ""), "@COMPROBANTE_LETRA", If(comprobante_letra, ""), "@COMPROBANTE_NUMERO1", NULO(comprobante_numero1), "@COMPROBANTE_NUMERO2", NULO(comprobante_numero2),
                           "@NUMERO_CLIENTE", NULO(numero_cliente), "@NUMERO_PROVEEDOR", NULO(numero_proveedor), "@TIPO_DOCUMENTO", tipo_documento, "@NUMERO_DOCUMENTO", If(numero_documento, ""), "@NOMBRE", If(nombre, ""), "@DESCRIPCION", If(descripcion, ""),
                           "@IMPORTE_INGRESO", importe_ingreso, "@IMPORTE_EGRESO", importe_egreso, "@TIPO_MONEDA", tipo_moneda, "@COTIZACION_MONEDA", cotizacion_moneda, "@AHORA", Date.Now, "@USUARIO", If(USUARIO, ""))
        ' The entry is looked up after the row is rewritten, on the same trs. When no entry exists
        ' (0), only the transaction row changes.
        Dim asiento As Integer = REGISTRO_ASIENTO(trs, registro)
        If asiento <> 0 Then
            ' P_NUMERO_LOCAL is passed twice: once as the local that holds the entry and once as
            ' the local of the movement. The amount is again recomputed as importe_ingreso -
            ' importe_egreso.
            oASIENTOS_TESORERIA.UPDATE(trs, P_NUMERO_LOCAL, asiento, TiposMovimientosTesoreriaENUM.INGRESO_EGRESO_CAJA, P_NUMERO_LOCAL, registro, Short.MinValue, fecha, If(nombre_comprobante, ""), If(comprobante_letra, ""), comprobante_numero1, comprobante_numero2,
                                       If(numero_cliente = 0, Integer.MinValue, numero_cliente), If(numero_proveedor = 0, Integer.MinValue, numero_proveedor), tipo_documento, numero_documento, nombre, descripcion,
                                       importe_ingreso - importe_egreso, tipo_moneda, cotizacion_moneda, ds)
        End If
    End Sub

    ''' <summary>Removes the transaction and its treasury entry, in a transaction of its own.</summary>
    Public Shared Sub [DELETE](ByVal registro As Integer)
        ' Unlike the other writers, this method opens its own connection and transaction instead
        ' of taking trs. If anything throws before Commit, disposing the connection discards the
        ' uncommitted transaction, so neither the entry nor the row is removed.
        Using cn As New SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER())
            cn.Open()
            Dim trs = cn.BeginTransaction()
            Dim asiento As Integer = REGISTRO_ASIENTO(trs, registro)
            ' The entry is removed before the transaction row, together with the reason text. A
            ' transaction without an entry only loses its row.
            If asiento <> 0 Then oASIENTOS_TESORERIA.DELETE(trs, P_NUMERO_LOCAL, asiento, "ELIMINA TRANSACCION DE TESORERIA")
            EJECUTAR_TESORERIA(trs, "DELETE FROM TRANSACCIONES_TESORERIA WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND REGISTRO = @REGISTRO", "@REGISTRO", registro)
            ' Both deletes become permanent only at this point.
            trs.Commit()
        End Using
    End Sub

    ''' <summary>Moves the transaction and its treasury entry to another cash register.</summary>
    Public Shared Sub UPDATE_NUMERO_CAJA(ByVal trs As SqlClient.SqlTransaction, ByVal registro As Integer, ByVal numero_caja As Short)
        ' The two updates run on the same trs, so the row and its entry move to the new cash
        ' register together. The closing number recorded at insert time is kept as it was.
        EJECUTAR_TESORERIA(trs, "UPDATE TRANSACCIONES_TESORERIA SET NUMERO_CAJA = @NUMERO_CAJA WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND REGISTRO = @REGISTRO", "@NUMERO_CAJA", numero_caja, "@REGISTRO", registro)
        ' The entry is matched by the REGISTRO that REGISTRO_ASIENTO finds for this transaction
        ' within the current local.
        EJECUTAR_TESORERIA(trs, "UPDATE ASIENTOS_TESORERIA SET NUMERO_CAJA = @NUMERO_CAJA WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_LOCAL = @NUMERO_LOCAL AND REGISTRO = @REGISTRO",
                           "@NUMERO_CAJA", numero_caja, "@NUMERO_LOCAL", P_NUMERO_LOCAL, "@REGISTRO", REGISTRO_ASIENTO(trs, registro))
    End Sub

    Public Shared Function EXISTE_CLIENTE(ByVal numero_cliente As Integer) As Boolean
        ' Returns True when at least one row names the client. The count runs outside any
        ' transaction and does not filter on BORRADO, so rows marked as deleted still count.
        Return CInt(ESCALAR_TESORERIA(Nothing, "SELECT COUNT(*) FROM TRANSACCIONES_TESORERIA WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_CLIENTE = @NUMERO", "@NUMERO", numero_cliente)) > 0
    End Function

    Public Shared Function EXISTE_PROVEEDOR(ByVal numero_proveedor As Integer) As Boolean
        ' Counts rows in the same way as EXISTE_CLIENTE, but by NUMERO_PROVEEDOR, with the same
        ' inclusion of BORRADO rows.
        Return CInt(ESCALAR_TESORERIA(Nothing, "SELECT COUNT(*) FROM TRANSACCIONES_TESORERIA WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_PROVEEDOR = @NUMERO", "@NUMERO", numero_proveedor)) > 0
    End Function
End Class

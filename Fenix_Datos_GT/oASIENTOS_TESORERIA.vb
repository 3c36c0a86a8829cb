''' <summary>
''' Treasury entries (ASIENTOS_TESORERIA, key REGISTRO_CUIT + NUMERO_LOCAL + REGISTRO): one per
''' movement that moves money (invoice paid in cash, receipt, payment order, treasury transaction),
''' pointing back at it by TIPO_MOVIMIENTO + NUMERO_LOCAL_MOVIMIENTO + REGISTRO_MOVIMIENTO. Its
''' lines (ASIENTOS_TESORERIA_IMPUTACIONES) and the cheques, transfers, deposits, cards, vouchers
''' and withholdings hang from it in the tables of DataSetASIENTOS_TESORERIA.
''' </summary>
Public Class oASIENTOS_TESORERIA

    ''' <summary>
    ''' Selects every header column with no filter, so any WHERE or ORDER BY has to be appended by
    ''' whoever uses it.
    ''' </summary>
    Public Const SQL As String = "SELECT ASIENTOS_TESORERIA.* FROM ASIENTOS_TESORERIA"

    ''' <summary>The columns after the entry's key; the queue and sending copies of the table have the same.</summary>
    Friend Const COLUMNAS As String = "FECHA DATETIME, TIPO_MOVIMIENTO TINYINT, NUMERO_LOCAL_MOVIMIENTO TINYINT, REGISTRO_MOVIMIENTO INT, TIPO_COMPROBANTE SMALLINT, COMPROBANTE_TIPO NVARCHAR(5), COMPROBANTE_LETRA NVARCHAR(1), COMPROBANTE_NUMERO1 INT, COMPROBANTE_NUMERO2 INT, NUMERO_CLIENTE INT, NUMERO_PROVEEDOR INT, TIPO_DOCUMENTO SMALLINT, NUMERO_DOCUMENTO NVARCHAR(20), NOMBRE NVARCHAR(50), DESCRIPCION NVARCHAR(255), IMPORTE_TOTAL MONEY, TIPO_MONEDA SMALLINT, COTIZACION_MONEDA MONEY, NUMERO_CAJA SMALLINT, NUMERO_CIERRE_CAJA INT, REGISTRO_CIERRE_CAJA INT, ANULADO BIT NOT NULL DEFAULT 0, F_ALTA DATETIME, F_MODI DATETIME, USUARIO NVARCHAR(30), FLAG_ARCHIVAR BIT NOT NULL DEFAULT 0, NUMERO_TRANSMISION INT, BORRADO BIT NOT NULL DEFAULT 0, F_BORR DATETIME"

    ''' <summary>DataSet table -> database table the rows are written to.</summary>
    Private Shared ReadOnly TABLAS_HIJAS As String(,) = {
        {"ASIENTOS_TESORERIA_IMPUTACIONES", "ASIENTOS_TESORERIA_IMPUTACIONES"},
        {"ASIENTOS_TESORERIA_CHEQUES_PROPIOS", "ASIENTOS_TESORERIA_CHEQUES_PROPIOS"},
        {"ASIENTOS_TESORERIA_CHEQUES_PROPIOS_COBRADOS", "ASIENTOS_TESORERIA_CHEQUES_PROPIOS_COBRADOS"},
        {"ASIENTOS_TESORERIA_CHEQUES_PROPIOS_ANULADOS", "ASIENTOS_TESORERIA_CHEQUES_PROPIOS_ANULADOS"},
        {"ASIENTOS_TESORERIA_CHEQUES_TERCEROS", "ASIENTOS_TESORERIA_CHEQUES_TERCEROS"},
        {"ASIENTOS_TESORERIA_CHEQUES_TERCEROS_PASADOS", "ASIENTOS_TESORERIA_CHEQUES_TERCEROS_PASADOS"},
        {"ASIENTOS_TESORERIA_TRANSFERENCIAS_EGRESOS", "ASIENTOS_TESORERIA_TRANSFERENCIAS_EGRESOS"},
        {"ASIENTOS_TESORERIA_DEPOSITOS_EGRESOS", "ASIENTOS_TESORERIA_DEPOSITOS_EGRESOS"},
        {"ASIENTOS_TESORERIA_TARJETAS_DEBITO", "ASIENTOS_TESORERIA_TARJETAS_DEBITO"},
        {"ASIENTOS_TESORERIA_TARJETAS_CREDITO", "ASIENTOS_TESORERIA_TARJETAS_CREDITO"},
        {"ASIENTOS_TESORERIA_VALES_COMPRA", "ASIENTOS_TESORERIA_VALES_COMPRA"},
        {"ASIENTOS_TESORERIA_RETENCION_IVA", "ASIENTOS_TESORERIA_RETENCION_IVA"},
        {"ASIENTOS_TESORERIA_RETENCION_SUFRIDA_IVA", "ASIENTOS_TESORERIA_RETENCION_IVA"},
        {"ASIENTOS_TESORERIA_RETENCION_SUFRIDA_IIBB", "ASIENTOS_TESORERIA_RETENCION_IIBB"},
        {"ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBB", "ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBB"},
        {"ASIENTOS_TESORERIA_RETENCION_PRACTICADA_OTROS", "ASIENTOS_TESORERIA_RETENCION_PRACTICADA_OTROS"}}

    ''' <summary>Tables whose rows are deleted with the entry (the cheques paid out keep their own tables).</summary>
    Private Shared ReadOnly TABLAS_BORRAR As String() = {
        "ASIENTOS_TESORERIA_IMPUTACIONES", "ASIENTOS_TESORERIA_CHEQUES_PROPIOS", "ASIENTOS_TESORERIA_CHEQUES_PROPIOS_COBRADOS",
        "ASIENTOS_TESORERIA_CHEQUES_PROPIOS_ANULADOS", "ASIENTOS_TESORERIA_CHEQUES_TERCEROS", "ASIENTOS_TESORERIA_CHEQUES_TERCEROS_PASADOS",
        "ASIENTOS_TESORERIA_TRANSFERENCIAS_EGRESOS", "ASIENTOS_TESORERIA_DEPOSITOS_EGRESOS", "ASIENTOS_TESORERIA_TARJETAS_DEBITO",
        "ASIENTOS_TESORERIA_TARJETAS_CREDITO", "ASIENTOS_TESORERIA_VALES_COMPRA", "ASIENTOS_TESORERIA_RETENCION_IVA",
        "ASIENTOS_TESORERIA_RETENCION_IIBB", "ASIENTOS_TESORERIA_RETENCION_PRACTICADA_GANANCIAS", "ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBB",
        "ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IVA", "ASIENTOS_TESORERIA_RETENCION_PRACTICADA_SUSS", "ASIENTOS_TESORERIA_RETENCION_PRACTICADA_OTROS"}

    ''' <summary>
    ''' The key columns come first and COLUMNAS supplies the rest, so a column added to COLUMNAS
    ''' also changes the queue and sending copies that share it.
    ''' </summary>
    Public Shared Sub [CREATE](ByVal trs As SqlClient.SqlTransaction)
        EJECUTAR_TESORERIA(trs, "CREATE TABLE ASIENTOS_TESORERIA (REGISTRO_CUIT INT NOT NULL, NUMERO_LOCAL TINYINT NOT NULL DEFAULT 0, REGISTRO INT NOT NULL, " & COLUMNAS & ", CONSTRAINT PK_ASIENTOS_TESORERIA PRIMARY KEY CLUSTERED (REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO))")
    End Sub

    ''' <summary>Integer.MinValue / Short.MinValue (the callers' "none") and empty dates are stored as NULL.</summary>
    Private Shared Function NULO(ByVal v As Object) As Object
        ' Only exact boxed types are matched: an Integer equal to Integer.MinValue or a Short
        ' equal to Short.MinValue becomes DBNull, while 0 or a Byte passes through unchanged. For
        ' example, numero_cliente = 0 is stored as 0, not NULL.
        If v Is Nothing Then Return DBNull.Value
        If TypeOf v Is Integer AndAlso CInt(v) = Integer.MinValue Then Return DBNull.Value
        If TypeOf v Is Short AndAlso CShort(v) = Short.MinValue Then Return DBNull.Value
        Return v
    End Function

    ''' <summary>
    ''' Records a new entry on the local database (mDB.P_NUMERO_LOCAL) with every row of ds and the
    ''' withholdings given, and returns its REGISTRO. The withholdings made on a payment
    ''' (IVA, SUSS) and the IVA withholding suffered are stored when they withhold an amount; the
    ''' income-tax one also when it names a regime, since its net amount counts towards the
    ''' supplier's month. The last argument is accepted for the callers that pass it and not stored.
    ''' </summary>
    Public Shared Function [INSERT](ByVal trs As SqlClient.SqlTransaction, ByVal tipo_movimiento As TiposMovimientosTesoreriaENUM, ByVal numero_local_movimiento As Byte, ByVal registro_movimiento As Integer,
                                    ByVal tipo_comprobante As Short, ByVal fecha As Date, ByVal comprobante_tipo As String, ByVal comprobante_letra As String, ByVal comprobante_numero1 As Integer, ByVal comprobante_numero2 As Integer,
                                    ByVal numero_cliente As Integer, ByVal numero_proveedor As Integer, ByVal tipo_documento As Short, ByVal numero_documento As String, ByVal nombre As String, ByVal descripcion As String,
                                    ByVal importe_total As Decimal, ByVal tipo_moneda As Short, ByVal cotizacion_moneda As Decimal, ByVal numero_caja As Short, ByVal numero_cierre_caja As Integer,
                                    ByVal ds As DataSetASIENTOS_TESORERIA,
                                    Optional ByVal retencion_sufrida_iva As TRetencionSufridaIVA = Nothing,
                                    Optional ByVal retencion_practicada_ganancias As TRetencionPracticadaGanancias = Nothing,
                                    Optional ByVal retencion_practicada_iva As TRetencionPracticadaIVA = Nothing,
                                    Optional ByVal retencion_practicada_suss As TRetencionPracticadaSUSS = Nothing,
                                    Optional ByVal otros As Object = Nothing) As Integer
        ' A payment order names its supplier in the first number when the second is "none".
        If (tipo_movimiento = TiposMovimientosTesoreriaENUM.ORDENES_PAGO OrElse tipo_movimiento = TiposMovimientosTesoreriaENUM.ORDENES_PAGO_EN_TESORERIA) AndAlso (numero_proveedor = Integer.MinValue OrElse numero_proveedor = 0) Then
            ' For example, a payment order with numero_cliente = 37 and numero_proveedor = 0 is
            ' stored with NUMERO_PROVEEDOR = 37 and NUMERO_CLIENTE NULL, because Integer.MinValue
            ' goes through NULO below.
            numero_proveedor = numero_cliente
            numero_cliente = Integer.MinValue
        End If
        ' The entry is always numbered in the current local database, P_NUMERO_LOCAL, whatever
        ' branch numero_local_movimiento names.
        Dim numero_local As Byte = P_NUMERO_LOCAL
        ' REGISTRO counts per company and local database: if the highest existing REGISTRO is 41
        ' the new entry gets 42, and when the scalar comes back as Nothing (no entry yet) the
        ' count starts from 0, so the first entry gets 1. The read runs inside trs, so the number
        ' is taken in the same transaction as the insert.
        Dim registro As Integer = CInt(If(ESCALAR_TESORERIA(trs, "SELECT MAX(REGISTRO) FROM ASIENTOS_TESORERIA WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_LOCAL = @NUMERO_LOCAL", "@NUMERO_LOCAL", numero_local), 0)) + 1
        ' ANULADO, FLAG_ARCHIVAR and BORRADO start at 0, and F_ALTA and F_MODI get the same
        ' instant. REGISTRO_CIERRE_CAJA, NUMERO_TRANSMISION and F_BORR are not written, so they
        ' stay NULL. A null string is stored as "" rather than NULL, and a "none" number goes
        ' through NULO.
        EJECUTAR_TESORERIA(trs, "INSERT INTO ASIENTOS_TESORERIA (REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO, FECHA, TIPO_MOVIMIENTO, NUMERO_LOCAL_MOVIMIENTO, REGISTRO_MOVIMIENTO, TIPO_COMPROBANTE, COMPROBANTE_TIPO, COMPROBANTE_LETRA, COMPROBANTE_NUMERO1, COMPROBANTE_NUMERO2, NUMERO_CLIENTE, NUMERO_PROVEEDOR, TIPO_DOCUMENTO, NUMERO_DOCUMENTO, NOMBRE, DESCRIPCION, IMPORTE_TOTAL, TIPO_MONEDA, COTIZACION_MONEDA, NUMERO_CAJA, NUMERO_CIERRE_CAJA, ANULADO, F_ALTA, F_MODI, USUARIO, FLAG_ARCHIVAR, BORRADO) " &
                           "VALUES (@REGISTRO_CUIT, @NUMERO_LOCAL, @REGISTRO, @FECHA, @TIPO_MOVIMIENTO, @NUMERO_LOCAL_MOVIMIENTO, @REGISTRO_MOVIMIENTO, @TIPO_COMPROBANTE, @COMPROBANTE_TIPO, @COMPROBANTE_LETRA, @COMPROBANTE_NUMERO1, @COMPROBANTE_NUMERO2, @NUMERO_CLIENTE, @NUMERO_PROVEEDOR, @TIPO_DOCUMENTO, @NUMERO_DOCUMENTO, @NOMBRE, @DESCRIPCION, @IMPORTE_TOTAL, @TIPO_MONEDA, @COTIZACION_MONEDA, @NUMERO_CAJA, @NUMERO_CIERRE_CAJA, 0, @AHORA, @AHORA, @USUARIO, 0, 0)",
                           "@NUMERO_LOCAL", numero_local, "@REGISTRO", registro, "@FECHA", fecha, "@TIPO_MOVIMIENTO", CByte(tipo_movimiento), "@NUMERO_LOCAL_MOVIMIENTO", numero_local_movimiento, "@REGISTRO_MOVIMIENTO", NULO(registro_movimiento),
                           "@TIPO_COMPROBANTE", NULO(tipo_comprobante), "@COMPROBANTE_TIPO", If(comprobante_tipo, ""), "@COMPROBANTE_LETRA", If(comprobante_letra, ""), "@COMPROBANTE_NUMERO1", NULO(comprobante_numero1), "@COMPROBANTE_NUMERO2", NULO(comprobante_numero2),
                           "@NUMERO_CLIENTE", NULO(numero_cliente), "@NUMERO_PROVEEDOR", NULO(numero_proveedor), "@TIPO_DOCUMENTO", NULO(tipo_documento), "@NUMERO_DOCUMENTO", If(numero_documento, ""), "@NOMBRE", If(nombre, ""), "@DESCRIPCION", If(descripcion, ""),
                           "@IMPORTE_TOTAL", importe_total, "@TIPO_MONEDA", tipo_moneda, "@COTIZACION_MONEDA", cotizacion_moneda, "@NUMERO_CAJA", NULO(numero_caja), "@NUMERO_CIERRE_CAJA", NULO(numero_cierre_caja), "@AHORA", Date.Now, "@USUARIO", If(USUARIO, ""))
        ' The detail rows are written after the header and under the REGISTRO just computed, so
        ' they share the header's full key.
        GRABAR_DETALLE(trs, numero_local, registro, ds, retencion_sufrida_iva, retencion_practicada_ganancias, retencion_practicada_iva, retencion_practicada_suss)
        Return registro
    End Function

    ''' <summary>
    ''' Rewrites an existing entry: the header takes the new values (the cash register and closing
    ''' stay) and every detail row is replaced by the rows of ds.
    ''' </summary>
    Public Shared Sub [UPDATE](ByVal trs As SqlClient.SqlTransaction, ByVal numero_local As Byte, ByVal registro As Integer, ByVal tipo_movimiento As TiposMovimientosTesoreriaENUM, ByVal numero_local_movimiento As Byte, ByVal registro_movimiento As Integer,
                               ByVal tipo_comprobante As Short, ByVal fecha As Date, ByVal comprobante_tipo As String, ByVal comprobante_letra As String, ByVal comprobante_numero1 As Integer, ByVal comprobante_numero2 As Integer,
                               ByVal numero_cliente As Integer, ByVal numero_proveedor As Integer, ByVal tipo_documento As Short, ByVal numero_documento As String, ByVal nombre As String, ByVal descripcion As String,
                               ByVal importe_total As Decimal, ByVal tipo_moneda As Short, ByVal cotizacion_moneda As Decimal,
                               ByVal ds As DataSetASIENTOS_TESORERIA,
                               Optional ByVal retencion_sufrida_iva As TRetencionSufridaIVA = Nothing,
                               Optional ByVal retencion_practicada_ganancias As TRetencionPracticadaGanancias = Nothing,
                               Optional ByVal retencion_practicada_iva As TRetencionPracticadaIVA = Nothing,
                               Optional ByVal retencion_practicada_suss As TRetencionPracticadaSUSS = Nothing)
        ' NUMERO_CAJA, NUMERO_CIERRE_CAJA, ANULADO and F_ALTA are not in the SET list and keep
        ' their stored values. The payment-order client/supplier swap that INSERT does is not
        ' applied here, so the numbers passed are stored as they come.
        EJECUTAR_TESORERIA(trs, "UPDATE ASIENTOS_TESORERIA SET FECHA = @FECHA, TIPO_MOVIMIENTO = @TIPO_MOVIMIENTO, NUMERO_LOCAL_MOVIMIENTO = @NUMERO_LOCAL_MOVIMIENTO, REGISTRO_MOVIMIENTO = @REGISTRO_MOVIMIENTO, TIPO_COMPROBANTE = @TIPO_COMPROBANTE, COMPROBANTE_TIPO = @COMPROBANTE_TIPO, COMPROBANTE_LETRA = @COMPROBANTE_LETRA, COMPROBANTE_NUMERO1 = @COMPROBANTE_NUMERO1, COMPROBANTE_NUMERO2 = @COMPROBANTE_NUMERO2, NUMERO_CLIENTE = @NUMERO_CLIENTE, NUMERO_PROVEEDOR = @NUMERO_PROVEEDOR, TIPO_DOCUMENTO = @TIPO_DOCUMENTO, NUMERO_DOCUMENTO = @NUMERO_DOCUMENTO, NOMBRE = @NOMBRE, DESCRIPCION = @DESCRIPCION, IMPORTE_TOTAL = @IMPORTE_TOTAL, TIPO_MONEDA = @TIPO_MONEDA, COTIZACION_MONEDA = @COTIZACION_MONEDA, F_MODI = @AHORA, USUARIO = @USUARIO " &
                           "WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_LOCAL = @NUMERO_LOCAL AND REGISTRO = @REGISTRO",
                           "@NUMERO_LOCAL", numero_local, "@REGISTRO", registro, "@FECHA", fecha, "@TIPO_MOVIMIENTO", CByte(tipo_movimiento), "@NUMERO_LOCAL_MOVIMIENTO", numero_local_movimiento, "@REGISTRO_MOVIMIENTO", NULO(registro_movimiento),
                           "@TIPO_COMPROBANTE", NULO(tipo_comprobante), "@COMPROBANTE_TIPO", If(comprobante_tipo, ""), "@COMPROBANTE_LETRA", If(comprobante_letra, ""), "@COMPROBANTE_NUMERO1", NULO(comprobante_numero1), "@COMPROBANTE_NUMERO2", NULO(comprobante_numero2),
                           "@NUMERO_CLIENTE", NULO(numero_cliente), "@NUMERO_PROVEEDOR", NULO(numero_proveedor), "@TIPO_DOCUMENTO", NULO(tipo_documento), "@NUMERO_DOCUMENTO", If(numero_documento, ""), "@NOMBRE", If(nombre, ""), "@DESCRIPCION", If(descripcion, ""),
                           "@IMPORTE_TOTAL", importe_total, "@TIPO_MONEDA", tipo_moneda, "@COTIZACION_MONEDA", cotizacion_moneda, "@AHORA", Date.Now, "@USUARIO", If(USUARIO, ""))
        ' Every detail row is deleted before the rows of ds are written, so a row the caller
        ' removed from ds is gone afterwards and the rows it kept are not stored twice.
        BORRAR_DETALLE(trs, numero_local, registro)
        ' Rows that still carry their REGISTRO_INTERNO are rewritten with that same number,
        ' because GRABAR_DETALLE assigns a new one only when it is NULL or 0.
        GRABAR_DETALLE(trs, numero_local, registro, ds, retencion_sufrida_iva, retencion_practicada_ganancias, retencion_practicada_iva, retencion_practicada_suss)
    End Sub

    ''' <summary>
    ''' Removes the entry and all its rows. motivo says why (the callers' text) and is not stored.
    ''' </summary>
    Public Shared Sub [DELETE](ByVal trs As SqlClient.SqlTransaction, ByVal numero_local As Byte, ByVal registro As Integer, Optional ByVal motivo As String = "")
        ' The detail rows are removed before the header, the reverse of the order INSERT writes
        ' them. motivo takes no part in either statement.
        BORRAR_DETALLE(trs, numero_local, registro)
        EJECUTAR_TESORERIA(trs, "DELETE FROM ASIENTOS_TESORERIA WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_LOCAL = @NUMERO_LOCAL AND REGISTRO = @REGISTRO", "@NUMERO_LOCAL", numero_local, "@REGISTRO", registro)
    End Sub

    ''' <summary>
    ''' TABLAS_BORRAR also names the withholding tables that GRABAR_DETALLE fills from its arguments
    ''' rather than from the DataSet (income tax, IVA and SUSS made), so the UPDATE rewrite clears
    ''' those too.
    ''' </summary>
    Private Shared Sub BORRAR_DETALLE(ByVal trs As SqlClient.SqlTransaction, ByVal numero_local As Byte, ByVal registro As Integer)
        ' The table name is joined into the SQL text, but it comes only from the fixed
        ' TABLAS_BORRAR array.
        For Each tabla In TABLAS_BORRAR
            EJECUTAR_TESORERIA(trs, "DELETE FROM " & tabla & " WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_LOCAL = @NUMERO_LOCAL AND REGISTRO = @REGISTRO", "@NUMERO_LOCAL", numero_local, "@REGISTRO", registro)
        Next
    End Sub

    ''' <summary>
    ''' Writes every live row of the DataSet's tables under the entry's key, with the columns its
    ''' database table has; a column the row leaves unset takes the table's default. A received or
    ''' issued cheque or a deposit without REGISTRO_INTERNO gets the next internal number of the
    ''' local database, which it keeps when the entry is rewritten.
    ''' </summary>
    Private Shared Sub GRABAR_DETALLE(ByVal trs As SqlClient.SqlTransaction, ByVal numero_local As Byte, ByVal registro As Integer, ByVal ds As DataSetASIENTOS_TESORERIA,
                                      ByVal sufrida_iva As TRetencionSufridaIVA, ByVal ganancias As TRetencionPracticadaGanancias, ByVal iva As TRetencionPracticadaIVA, ByVal suss As TRetencionPracticadaSUSS)
        ' A Nothing DataSet skips every DataSet table, but the withholding arguments below are
        ' still written.
        If ds IsNot Nothing Then
            ' Two DataSet tables, the IVA withholdings and the IVA withholdings suffered, map to
            ' the same database table ASIENTOS_TESORERIA_RETENCION_IVA, so rows of both end up
            ' side by side there.
            For i As Integer = 0 To TABLAS_HIJAS.GetLength(0) - 1
                ' The DataTableCollection indexer returns Nothing for a name the DataSet lacks,
                ' and that table is then skipped instead of raising an error.
                Dim dt As DataTable = ds.Tables(TABLAS_HIJAS(i, 0))
                If dt Is Nothing OrElse dt.Rows.Count = 0 Then Continue For
                Dim tabla As String = TABLAS_HIJAS(i, 1)
                ' The database table's columns are fetched once per table, not per row. A
                ' DataTable column that the database table lacks is silently left out of the
                ' INSERT.
                Dim existentes = COLUMNAS_TABLA(trs, tabla)
                For Each row As DataRow In dt.Rows
                    ' Reading a field of a Deleted row raises an exception, and such rows are not
                    ' meant to be stored, so both states are skipped.
                    If row.RowState = DataRowState.Deleted OrElse row.RowState = DataRowState.Detached Then Continue For
                    ' The three key columns are listed first, so the same-named columns of the
                    ' DataTable are ignored below and the entry's own key always wins over
                    ' whatever the row carries. No pair for @REGISTRO_CUIT is passed in pares.
                    Dim nombres As New List(Of String) From {"REGISTRO_CUIT", "NUMERO_LOCAL", "REGISTRO"}
                    Dim pares As New List(Of Object) From {"@NUMERO_LOCAL", numero_local, "@REGISTRO", registro}
                    For Each col As DataColumn In dt.Columns
                        ' Upper-casing with the invariant culture lets the DataTable column names
                        ' match the key names and the existing-column list regardless of case.
                        Dim n As String = col.ColumnName.ToUpperInvariant()
                        If nombres.Contains(n) OrElse Not existentes.Contains(n) Then Continue For
                        Dim v As Object = row(col)
                        ' Example: the highest REGISTRO_INTERNO in the table for this local
                        ' database is 120 and two new cheques come with 0. The first gets 121 and
                        ' is inserted below before the second row asks, so the second gets 122.
                        If n = "REGISTRO_INTERNO" AndAlso (IsDBNull(v) OrElse CInt(v) = 0) Then v = PROXIMO_REGISTRO_INTERNO(trs, tabla, numero_local)
                        ' a column the row leaves unset takes the table's default
                        If IsDBNull(v) Then Continue For
                        ' nombres and pares grow together, so after the first name (REGISTRO_CUIT)
                        ' the i-th column always lines up with the i-th "@" name/value pair.
                        nombres.Add(n)
                        pares.Add("@" & n)
                        pares.Add(v)
                    Next
                    ' This covers a DataTable that has no REGISTRO_INTERNO column at all while its
                    ' database table does, so the row still gets a number.
                    If existentes.Contains("REGISTRO_INTERNO") AndAlso Not nombres.Contains("REGISTRO_INTERNO") Then
                        nombres.Add("REGISTRO_INTERNO")
                        pares.Add("@REGISTRO_INTERNO")
                        pares.Add(PROXIMO_REGISTRO_INTERNO(trs, tabla, numero_local))
                    End If
                    ' Skip(1) drops REGISTRO_CUIT, whose placeholder is already written literally.
                    ' For example, nombres REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO, BANCO gives
                    ' "(REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO, BANCO) VALUES (@REGISTRO_CUIT,
                    ' @NUMERO_LOCAL, @REGISTRO, @BANCO)".
                    EJECUTAR_TESORERIA(trs, "INSERT INTO " & tabla & " (" & String.Join(", ", nombres) & ") VALUES (@REGISTRO_CUIT, " & String.Join(", ", nombres.Skip(1).Select(Function(x) "@" & x)) & ")", pares.ToArray())
                Next
            Next
        End If

        ' The suffered IVA withholding passed as an argument is written only when its importe is
        ' not zero, into the same table that the DataSet's IVA rows can also fill.
        If sufrida_iva.importe <> 0 Then
            EJECUTAR_TESORERIA(trs, "INSERT INTO ASIENTOS_TESORERIA_RETENCION_IVA (REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO, FECHA, CODIGO_REGIMEN, NUMERO_CERTIFICADO, IMPORTE) VALUES (@REGISTRO_CUIT, @NUMERO_LOCAL, @REGISTRO, @FECHA, @CODIGO_REGIMEN, @NUMERO_CERTIFICADO, @IMPORTE)",
                               "@NUMERO_LOCAL", numero_local, "@REGISTRO", registro, "@FECHA", sufrida_iva.fecha, "@CODIGO_REGIMEN", sufrida_iva.codigo_regimen, "@NUMERO_CERTIFICADO", If(sufrida_iva.numero_certificado, ""), "@IMPORTE", sufrida_iva.importe)
        End If
        ' The row's columns are fed from fields with other names: IMPORTE_RETENCIONES_MES takes
        ' importe_retencion_acumulada_mes and IMPORTE_NETO takes importe_neto_orden_pago. A regime
        ' with nothing withheld still gives a row, with IMPORTE_RETENIDO 0.
        If ganancias.importe_retenido <> 0 OrElse ganancias.codigo_regimen <> 0 Then
            EJECUTAR_TESORERIA(trs, "INSERT INTO ASIENTOS_TESORERIA_RETENCION_PRACTICADA_GANANCIAS (REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO, FECHA, CODIGO_REGIMEN, NUMERO_CERTIFICADO, IMPORTE_PAGOS_MES, IMPORTE_RETENCIONES_MES, IMPORTE_NETO, PORCENTAJE, IMPORTE_RETENCION, IMPORTE_RETENIDO, IMPORTE_NO_IMPONIBLE, CONCEPTO_RETENCION) " &
                               "VALUES (@REGISTRO_CUIT, @NUMERO_LOCAL, @REGISTRO, @FECHA, @CODIGO_REGIMEN, @NUMERO_CERTIFICADO, @IMPORTE_PAGOS_MES, @IMPORTE_RETENCIONES_MES, @IMPORTE_NETO, @PORCENTAJE, @IMPORTE_RETENCION, @IMPORTE_RETENIDO, @IMPORTE_NO_IMPONIBLE, @CONCEPTO_RETENCION)",
                               "@NUMERO_LOCAL", numero_local, "@REGISTRO", registro, "@FECHA", ganancias.fecha, "@CODIGO_REGIMEN", ganancias.codigo_regimen, "@NUMERO_CERTIFICADO", ganancias.numero_certificado,
                               "@IMPORTE_PAGOS_MES", ganancias.importe_pagos_mes, "@IMPORTE_RETENCIONES_MES", ganancias.importe_retencion_acumulada_mes, "@IMPORTE_NETO", ganancias.importe_neto_orden_pago,
                               "@PORCENTAJE", ganancias.porcentaje, "@IMPORTE_RETENCION", ganancias.importe_retencion, "@IMPORTE_RETENIDO", ganancias.importe_retenido, "@IMPORTE_NO_IMPONIBLE", ganancias.importe_no_imponible, "@CONCEPTO_RETENCION", If(ganancias.concepto_retencion, ""))
        End If
        ' The five per-rate percentages are bound through the short names @P025, @P05, @P105, @P21
        ' and @P27. Each one must stay paired with its PORCENTAJE_RETENIDO_ column in the same
        ' position of both lists.
        If iva.importe_retenido <> 0 Then
            EJECUTAR_TESORERIA(trs, "INSERT INTO ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IVA (REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO, FECHA, CODIGO_REGIMEN, DESCRIPCION_REGIMEN, NUMERO_CERTIFICADO, RENGLON_IMPUTACION, IMPORTE_OPERACION, IMPORTE_NETO, IMPORTE_IVA, PORCENTAJE, PORCENTAJE_RETENIDO_025, PORCENTAJE_RETENIDO_05, PORCENTAJE_RETENIDO_105, PORCENTAJE_RETENIDO_21, PORCENTAJE_RETENIDO_27, IMPORTE_RETENCION, IMPORTE_RETENIDO) " &
                               "VALUES (@REGISTRO_CUIT, @NUMERO_LOCAL, @REGISTRO, @FECHA, @CODIGO_REGIMEN, @DESCRIPCION_REGIMEN, @NUMERO_CERTIFICADO, @RENGLON_IMPUTACION, @IMPORTE_OPERACION, @IMPORTE_NETO, @IMPORTE_IVA, @PORCENTAJE, @P025, @P05, @P105, @P21, @P27, @IMPORTE_RETENCION, @IMPORTE_RETENIDO)",
                               "@NUMERO_LOCAL", numero_local, "@REGISTRO", registro, "@FECHA", iva.fecha, "@CODIGO_REGIMEN", iva.codigo_regimen, "@DESCRIPCION_REGIMEN", If(iva.descripcion_regimen, ""), "@NUMERO_CERTIFICADO", iva.numero_certificado, "@RENGLON_IMPUTACION", iva.renglon_imputacion,
                               "@IMPORTE_OPERACION", iva.importe_operacion, "@IMPORTE_NETO", iva.importe_neto, "@IMPORTE_IVA", iva.importe_iva, "@PORCENTAJE", iva.porcentaje, "@P025", iva.porcentaje_retenido_025, "@P05", iva.porcentaje_retenido_05,
                               "@P105", iva.porcentaje_retenido_105, "@P21", iva.porcentaje_retenido_21, "@P27", iva.porcentaje_retenido_27, "@IMPORTE_RETENCION", iva.importe_retencion, "@IMPORTE_RETENIDO", iva.importe_retenido)
        End If
        ' Like the IVA withholding made, but without IMPORTE_IVA or per-rate percentages. It is
        ' written only when importe_retenido is not zero.
        If suss.importe_retenido <> 0 Then
            EJECUTAR_TESORERIA(trs, "INSERT INTO ASIENTOS_TESORERIA_RETENCION_PRACTICADA_SUSS (REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO, FECHA, CODIGO_REGIMEN, DESCRIPCION_REGIMEN, NUMERO_CERTIFICADO, RENGLON_IMPUTACION, IMPORTE_OPERACION, IMPORTE_NETO, PORCENTAJE, IMPORTE_RETENCION, IMPORTE_RETENIDO) " &
                               "VALUES (@REGISTRO_CUIT, @NUMERO_LOCAL, @REGISTRO, @FECHA, @CODIGO_REGIMEN, @DESCRIPCION_REGIMEN, @NUMERO_CERTIFICADO, @RENGLON_IMPUTACION, @IMPORTE_OPERACION, @IMPORTE_NETO, @PORCENTAJE, @IMPORTE_RETENCION, @IMPORTE_RETENIDO)",
                               "@NUMERO_LOCAL", numero_local, "@REGISTRO", registro, "@FECHA", suss.fecha, "@CODIGO_REGIMEN", suss.codigo_regimen, "@DESCRIPCION_REGIMEN", If(suss.descripcion_regimen, ""), "@NUMERO_CERTIFICADO", suss.numero_certificado, "@RENGLON_IMPUTACION", suss.renglon_imputacion,
                               "@IMPORTE_OPERACION", suss.importe_operacion, "@IMPORTE_NETO", suss.importe_neto, "@PORCENTAJE", suss.porcentaje, "@IMPORTE_RETENCION", suss.importe_retencion, "@IMPORTE_RETENIDO", suss.importe_retenido)
        End If
    End Sub

    ''' <summary>
    ''' The maximum is taken over the whole table for the company and local database, not per entry,
    ''' so internal numbers keep rising across entries. When the scalar is Nothing the first number
    ''' is 1.
    ''' </summary>
    Private Shared Function PROXIMO_REGISTRO_INTERNO(ByVal trs As SqlClient.SqlTransaction, ByVal tabla As String, ByVal numero_local As Byte) As Integer
        ' The table name is joined into the SQL text, and it comes from TABLAS_HIJAS.
        Return CInt(If(ESCALAR_TESORERIA(trs, "SELECT MAX(REGISTRO_INTERNO) FROM " & tabla & " WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_LOCAL = @NUMERO_LOCAL", "@NUMERO_LOCAL", numero_local), 0)) + 1
    End Function

    ''' <summary>The REGISTRO of the entry of a movement; 0 when it has none.</summary>
    Public Shared Function SELECT_REGISTRO(ByVal tipo_movimiento As TiposMovimientosTesoreriaENUM, ByVal numero_local_movimiento As Byte, ByVal registro_movimiento As Integer) As Integer
        ' The query does not filter on NUMERO_LOCAL or ANULADO, so it searches every local
        ' database and also counts cancelled entries. When several entries match, the highest
        ' REGISTRO is returned.
        Dim v = ESCALAR_TESORERIA(Nothing, "SELECT MAX(REGISTRO) FROM ASIENTOS_TESORERIA WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND TIPO_MOVIMIENTO = @TIPO_MOVIMIENTO AND NUMERO_LOCAL_MOVIMIENTO = @NUMERO_LOCAL_MOVIMIENTO AND REGISTRO_MOVIMIENTO = @REGISTRO_MOVIMIENTO",
                                     "@TIPO_MOVIMIENTO", CByte(tipo_movimiento), "@NUMERO_LOCAL_MOVIMIENTO", numero_local_movimiento, "@REGISTRO_MOVIMIENTO", registro_movimiento)
        ' A Nothing scalar gives 0.
        Return If(v Is Nothing, 0, CInt(v))
    End Function

    ''' <summary>The local database (NUMERO_LOCAL) of the entry of a movement; 0 when it has none.</summary>
    Public Shared Function SELECT_NUMERO_LOCAL(ByVal tipo_movimiento As TiposMovimientosTesoreriaENUM, ByVal numero_local_movimiento As Byte, ByVal registro_movimiento As Integer) As Byte
        ' When exactly one entry matches, this result and SELECT_REGISTRO together give that
        ' entry's full key, which UPDATE and DELETE need.
        Dim v = ESCALAR_TESORERIA(Nothing, "SELECT MAX(NUMERO_LOCAL) FROM ASIENTOS_TESORERIA WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND TIPO_MOVIMIENTO = @TIPO_MOVIMIENTO AND NUMERO_LOCAL_MOVIMIENTO = @NUMERO_LOCAL_MOVIMIENTO AND REGISTRO_MOVIMIENTO = @REGISTRO_MOVIMIENTO",
                                     "@TIPO_MOVIMIENTO", CByte(tipo_movimiento), "@NUMERO_LOCAL_MOVIMIENTO", numero_local_movimiento, "@REGISTRO_MOVIMIENTO", registro_movimiento)
        ' A Nothing scalar gives 0.
        Return If(v Is Nothing, CByte(0), CByte(v))
    End Function

    ''' <summary>Whether the customer has treasury entries (then it cannot be deleted).</summary>
    Public Shared Function EXISTE_CLIENTE(ByVal numero_cliente As Integer) As Boolean
        ' The count covers every local database and includes entries flagged ANULADO or BORRADO,
        ' so any such entry is enough to return True.
        Return CInt(ESCALAR_TESORERIA(Nothing, "SELECT COUNT(*) FROM ASIENTOS_TESORERIA WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_CLIENTE = @NUMERO", "@NUMERO", numero_cliente)) > 0
    End Function

    ''' <summary>Whether the supplier has treasury entries (then it cannot be deleted).</summary>
    Public Shared Function EXISTE_PROVEEDOR(ByVal numero_proveedor As Integer) As Boolean
        ' Same rule as EXISTE_CLIENTE: every local database counts, and cancelled or
        ' deleted-flagged entries count too.
        Return CInt(ESCALAR_TESORERIA(Nothing, "SELECT COUNT(*) FROM ASIENTOS_TESORERIA WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_PROVEEDOR = @NUMERO", "@NUMERO", numero_proveedor)) > 0
    End Function

    ''' <summary>Whether any own cheque issued in the entry has since been debited by the bank.</summary>
    Public Shared Function SELECT_EXISTE_CHEQUES_PROPIOS_DEBITADOS(ByVal numero_local As Byte, ByVal registro As Integer) As Boolean
        ' Only the name of the table to look in differs from
        ' SELECT_EXISTE_CHEQUES_PROPIOS_ANULADOS; EXISTE_CHEQUE_EN does the work.
        Return EXISTE_CHEQUE_EN(numero_local, registro, "ASIENTOS_TESORERIA_CHEQUES_PROPIOS_COBRADOS")
    End Function

    ''' <summary>Whether any own cheque issued in the entry has since been annulled.</summary>
    Public Shared Function SELECT_EXISTE_CHEQUES_PROPIOS_ANULADOS(ByVal numero_local As Byte, ByVal registro As Integer) As Boolean
        ' Checks the annulled-cheque table through EXISTE_CHEQUE_EN, the same way debited cheques
        ' are checked.
        Return EXISTE_CHEQUE_EN(numero_local, registro, "ASIENTOS_TESORERIA_CHEQUES_PROPIOS_ANULADOS")
    End Function

    ''' <summary>
    ''' Only the two fixed table names passed by the two methods above reach the SQL text through
    ''' tabla.
    ''' </summary>
    Private Shared Function EXISTE_CHEQUE_EN(ByVal numero_local As Byte, ByVal registro As Integer, ByVal tabla As String) As Boolean
        ' The entry's own cheques are matched to the other table by company, BANCO and
        ' NUMERO_CHEQUE, not by entry key. For example, a cheque from this entry with bank B and
        ' number 1001 counts once any row in tabla has that bank and number, whichever entry
        ' recorded it.
        Return CInt(ESCALAR_TESORERIA(Nothing, "SELECT COUNT(*) FROM ASIENTOS_TESORERIA_CHEQUES_PROPIOS INNER JOIN " & tabla & " ON " & tabla & ".REGISTRO_CUIT = ASIENTOS_TESORERIA_CHEQUES_PROPIOS.REGISTRO_CUIT AND " & tabla & ".BANCO = ASIENTOS_TESORERIA_CHEQUES_PROPIOS.BANCO AND " & tabla & ".NUMERO_CHEQUE = ASIENTOS_TESORERIA_CHEQUES_PROPIOS.NUMERO_CHEQUE " &
                                        "WHERE ASIENTOS_TESORERIA_CHEQUES_PROPIOS.REGISTRO_CUIT = @REGISTRO_CUIT AND ASIENTOS_TESORERIA_CHEQUES_PROPIOS.NUMERO_LOCAL = @NUMERO_LOCAL AND ASIENTOS_TESORERIA_CHEQUES_PROPIOS.REGISTRO = @REGISTRO", "@NUMERO_LOCAL", numero_local, "@REGISTRO", registro)) > 0
    End Function
End Class

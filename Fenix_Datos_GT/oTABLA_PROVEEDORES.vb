''' <summary>
''' The suppliers (TABLA_PROVEEDORES) of the company's REGISTRO_CUIT: identity, address, tax data,
''' and the current-account figures that come from their purchase invoices (COMPRAS_FACTURAS) and
''' payment orders (ORDENES_PAGO).
''' </summary>
Public Class oTABLA_PROVEEDORES

    ''' <summary>
    ''' The province and IVA-condition descriptions come from correlated subqueries, so a code with
    ''' no match yields NULL instead of dropping the supplier. There is no WHERE clause, so the text
    ''' lists the suppliers of every REGISTRO_CUIT.
    ''' </summary>
    Public Const SQL As String = "SELECT TABLA_PROVEEDORES.REGISTRO_CUIT, TABLA_PROVEEDORES.NUMERO, TABLA_PROVEEDORES.NOMBRE, TABLA_PROVEEDORES.CONDICION_IVA, TABLA_PROVEEDORES.TIPO_DOCUMENTO, TABLA_PROVEEDORES.NUMERO_DOCUMENTO, TABLA_PROVEEDORES.NUMERO_INSCIIBB, TABLA_PROVEEDORES.CALLE, TABLA_PROVEEDORES.NUMERO_CASA, TABLA_PROVEEDORES.PISO, TABLA_PROVEEDORES.DPTO, TABLA_PROVEEDORES.LOCALIDAD, TABLA_PROVEEDORES.CP, TABLA_PROVEEDORES.CODIGO_PROVINCIA, TABLA_PROVEEDORES.PAIS, TABLA_PROVEEDORES.CONDICION_VENTA, TABLA_PROVEEDORES.TE, TABLA_PROVEEDORES.MAIL, TABLA_PROVEEDORES.CODIGO_IMPUTACION, TABLA_PROVEEDORES.INSCRIPTO_CONVENIO_MULTILATERAL, TABLA_PROVEEDORES.NOMBRE_GRUPO1, TABLA_PROVEEDORES.F_ALTA, TABLA_PROVEEDORES.F_MODI, TABLA_PROVEEDORES.USUARIO, " &
        "(SELECT TIPOS_CONDICION_IVA_EMPRESA.DESCRIPCION FROM TIPOS_CONDICION_IVA_EMPRESA WHERE TIPOS_CONDICION_IVA_EMPRESA.TIPO = TABLA_PROVEEDORES.CONDICION_IVA) AS DESCRIPCION_CONDICION_IVA, " &
        "(SELECT TIPOS_PROVINCIA.NOMBRE FROM TIPOS_PROVINCIA WHERE TIPOS_PROVINCIA.CODIGO = TABLA_PROVEEDORES.CODIGO_PROVINCIA) AS NOMBRE_PROVINCIA FROM TABLA_PROVEEDORES"

    ''' <summary>
    ''' The key is REGISTRO_CUIT plus NUMERO, so supplier numbers repeat across companies. NUMERO is
    ''' not generated by the table; INSERT takes it from the caller.
    ''' </summary>
    Public Shared Sub [CREATE](ByVal trs As SqlClient.SqlTransaction)
        mDatosSQL.EJECUTAR(trs, "
        CREATE TABLE TABLA_PROVEEDORES (
            REGISTRO_CUIT INT NOT NULL,
            NUMERO INT NOT NULL,
            NOMBRE NVARCHAR(50),
            CONDICION_IVA INT,
            TIPO_DOCUMENTO SMALLINT,
            NUMERO_DOCUMENTO NVARCHAR(20),
            NUMERO_INSCIIBB NVARCHAR(20),
            CALLE NVARCHAR(50),
            NUMERO_CASA NVARCHAR(10),
            PISO NVARCHAR(10),
            DPTO NVARCHAR(10),
            LOCALIDAD NVARCHAR(50),
            CP NVARCHAR(10),
            CODIGO_PROVINCIA SMALLINT,
            PAIS NVARCHAR(50),
            CONDICION_VENTA INT,
            TE NVARCHAR(50),
            MAIL NVARCHAR(100),
            CODIGO_IMPUTACION NVARCHAR(14),
            INSCRIPTO_CONVENIO_MULTILATERAL BIT NOT NULL DEFAULT 0,
            NOMBRE_GRUPO1 NVARCHAR(50),
            F_ALTA DATETIME,
            F_MODI DATETIME,
            USUARIO NVARCHAR(50),
            CONSTRAINT PK_TABLA_PROVEEDORES PRIMARY KEY CLUSTERED (REGISTRO_CUIT, NUMERO))")
    End Sub

    ''' <summary>
    ''' Every single-column reader below goes through here, filtered to mDB.REGISTRO_CUIT. columna
    ''' is joined into the SELECT text, so it must be a column name of TABLA_PROVEEDORES.
    ''' </summary>
    Private Shared Function VALOR(ByVal columna As String, ByVal numero As Integer) As Object
        Return mDatosSQL.ESCALAR(Nothing, "SELECT " & columna & " FROM TABLA_PROVEEDORES WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO = @NUMERO", "@REGISTRO_CUIT", mDB.REGISTRO_CUIT, "@NUMERO", numero)
    End Function

    Public Shared Function EXISTE(ByVal numero As Integer) As Boolean
        ' The answer rests only on whether the NUMERO read for the key differs from DBNull.Value.
        Return VALOR("NUMERO", numero) IsNot DBNull.Value
    End Function

    ''' <summary>Whether some supplier of the company already has this document.</summary>
    Public Shared Function EXISTE_DOCUMENTO(ByVal tipo_documento As Short, ByVal numero_documento As String) As Boolean
        ' This relies on supplier numbers differing from 0, since 0 is what SELECT_NUMERO reports
        ' for no match.
        Return SELECT_NUMERO(tipo_documento, numero_documento) <> 0
    End Function

    ''' <summary>The supplier that has this document; 0 when none.</summary>
    Public Shared Function SELECT_NUMERO(ByVal tipo_documento As Short, ByVal numero_documento As String) As Integer
        ' When several suppliers share the document, ORDER BY NUMERO with TOP 1 picks the lowest
        ' number. For example, suppliers 7 and 12 with the same CUIT give 7.
        Return mDatosSQL.A_ENTERO(mDatosSQL.ESCALAR(Nothing, "SELECT TOP 1 NUMERO FROM TABLA_PROVEEDORES WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND TIPO_DOCUMENTO = @TIPO_DOCUMENTO AND NUMERO_DOCUMENTO = @NUMERO_DOCUMENTO ORDER BY NUMERO",
                                "@REGISTRO_CUIT", mDB.REGISTRO_CUIT, "@TIPO_DOCUMENTO", tipo_documento, "@NUMERO_DOCUMENTO", numero_documento))
    End Function

    ''' <summary>The highest supplier number in use; 0 when there is none, so a new one takes 1.</summary>
    Public Shared Function SELECT_ULTIMO_NUMERO() As Integer
        Return mDatosSQL.A_ENTERO(mDatosSQL.ESCALAR(Nothing, "SELECT MAX(NUMERO) FROM TABLA_PROVEEDORES WHERE REGISTRO_CUIT = @REGISTRO_CUIT", "@REGISTRO_CUIT", mDB.REGISTRO_CUIT))
    End Function

    Public Shared Function SELECT_NOMBRE(ByVal numero As Integer) As String
        Return mDatosSQL.A_TEXTO(VALOR("NOMBRE", numero))
    End Function

    Public Shared Function SELECT_NUMERO_DOCUMENTO(ByVal numero As Integer) As String
        Return mDatosSQL.A_TEXTO(VALOR("NUMERO_DOCUMENTO", numero))
    End Function

    Public Shared Function SELECT_TIPO_DOCUMENTO(ByVal numero As Integer) As Short
        ' The column is SMALLINT, so A_ENTERO's value fits in a Short.
        Return CShort(mDatosSQL.A_ENTERO(VALOR("TIPO_DOCUMENTO", numero)))
    End Function

    Public Shared Function SELECT_CONDICION_IVA(ByVal numero As Integer) As mTiposGeneral.TiposCondicionIvaEmpresasENUM
        ' The integer is cast to the enum with no check that it names a defined member.
        Return CType(mDatosSQL.A_ENTERO(VALOR("CONDICION_IVA", numero)), mTiposGeneral.TiposCondicionIvaEmpresasENUM)
    End Function

    Public Shared Function SELECT_CALLE(ByVal numero As Integer) As String
        Return mDatosSQL.A_TEXTO(VALOR("CALLE", numero))
    End Function

    Public Shared Function SELECT_NUMERO_CASA(ByVal numero As Integer) As String
        Return mDatosSQL.A_TEXTO(VALOR("NUMERO_CASA", numero))
    End Function

    Public Shared Function SELECT_PISO(ByVal numero As Integer) As String
        Return mDatosSQL.A_TEXTO(VALOR("PISO", numero))
    End Function

    Public Shared Function SELECT_DPTO(ByVal numero As Integer) As String
        Return mDatosSQL.A_TEXTO(VALOR("DPTO", numero))
    End Function

    Public Shared Function SELECT_LOCALIDAD(ByVal numero As Integer) As String
        Return mDatosSQL.A_TEXTO(VALOR("LOCALIDAD", numero))
    End Function

    Public Shared Function SELECT_CP(ByVal numero As Integer) As String
        Return mDatosSQL.A_TEXTO(VALOR("CP", numero))
    End Function

    Public Shared Function SELECT_CODIGO_PROVINCIA(ByVal numero As Integer) As Short
        ' As with TIPO_DOCUMENTO, the SMALLINT column keeps the value within Short range.
        Return CShort(mDatosSQL.A_ENTERO(VALOR("CODIGO_PROVINCIA", numero)))
    End Function

    ''' <summary>
    ''' Inserts the supplier and its INYM operator numbers: one TABLA_PROVEEDORES_OPERADOR_INYM row per
    ''' row of operadores_inym (columns TIPO, NUMERO_OPERADOR) whose number is not empty.
    ''' </summary>
    Public Shared Sub INSERT(ByVal trs As SqlClient.SqlTransaction, ByVal numero As Integer, ByVal nombre As String, ByVal condicion_iva As Byte, ByVal tipo_documento As Short, ByVal numero_documento As String,
                             ByVal numero_insciibb As String, ByVal calle As String, ByVal numero_casa As String, ByVal piso As String, ByVal dpto As String, ByVal localidad As String, ByVal cp As String,
                             ByVal codigo_provincia As Short, ByVal pais As String, ByVal condicion_venta As Byte, ByVal te As String, ByVal mail As String, ByVal codigo_imputacion As String,
                             ByVal inscripto_convenio_multilateral As Boolean, ByVal nombre_grupo1 As String, ByVal operadores_inym As DataTable)
        ' F_ALTA is stamped from @FECHA and F_MODI is left NULL. The supplier row and its operator
        ' rows are both written on trs, so they commit or roll back together with the caller's
        ' transaction.
        mDatosSQL.EJECUTAR(trs, "
        INSERT INTO TABLA_PROVEEDORES (REGISTRO_CUIT, NUMERO, NOMBRE, CONDICION_IVA, TIPO_DOCUMENTO, NUMERO_DOCUMENTO, NUMERO_INSCIIBB, CALLE, NUMERO_CASA, PISO, DPTO, LOCALIDAD, CP,
            CODIGO_PROVINCIA, PAIS, CONDICION_VENTA, TE, MAIL, CODIGO_IMPUTACION, INSCRIPTO_CONVENIO_MULTILATERAL, NOMBRE_GRUPO1, F_ALTA, USUARIO)
        VALUES (@REGISTRO_CUIT, @NUMERO, @NOMBRE, @CONDICION_IVA, @TIPO_DOCUMENTO, @NUMERO_DOCUMENTO, @NUMERO_INSCIIBB, @CALLE, @NUMERO_CASA, @PISO, @DPTO, @LOCALIDAD, @CP,
            @CODIGO_PROVINCIA, @PAIS, @CONDICION_VENTA, @TE, @MAIL, @CODIGO_IMPUTACION, @INSCRIPTO_CONVENIO_MULTILATERAL, @NOMBRE_GRUPO1, @FECHA, @USUARIO)",
            PARAMETROS_PROVEEDOR(numero, nombre, condicion_iva, tipo_documento, numero_documento, numero_insciibb, calle, numero_casa, piso, dpto, localidad, cp, codigo_provincia, pais,
                                 condicion_venta, te, mail, codigo_imputacion, inscripto_convenio_multilateral, nombre_grupo1))
        ' The operator rows are written after the supplier row, under the same REGISTRO_CUIT and
        ' NUMERO.
        GRABAR_OPERADORES_INYM(trs, numero, operadores_inym)
    End Sub

    ''' <summary>Rewrites the supplier's data and replaces its INYM operator numbers.</summary>
    Public Shared Sub UPDATE(ByVal trs As SqlClient.SqlTransaction, ByVal numero As Integer, ByVal nombre As String, ByVal condicion_iva As Byte, ByVal tipo_documento As Short, ByVal numero_documento As String,
                             ByVal numero_insciibb As String, ByVal calle As String, ByVal numero_casa As String, ByVal piso As String, ByVal dpto As String, ByVal localidad As String, ByVal cp As String,
                             ByVal codigo_provincia As Short, ByVal pais As String, ByVal condicion_venta As Byte, ByVal te As String, ByVal mail As String, ByVal codigo_imputacion As String,
                             ByVal inscripto_convenio_multilateral As Boolean, ByVal nombre_grupo1 As String, ByVal operadores_inym As DataTable)
        ' Only F_MODI gets @FECHA, so F_ALTA keeps its insert-time value. USUARIO is overwritten
        ' with the current mDB.USUARIO. REGISTRO_CUIT and NUMERO serve only as the key.
        mDatosSQL.EJECUTAR(trs, "
        UPDATE TABLA_PROVEEDORES SET NOMBRE = @NOMBRE, CONDICION_IVA = @CONDICION_IVA, TIPO_DOCUMENTO = @TIPO_DOCUMENTO, NUMERO_DOCUMENTO = @NUMERO_DOCUMENTO,
            NUMERO_INSCIIBB = @NUMERO_INSCIIBB, CALLE = @CALLE, NUMERO_CASA = @NUMERO_CASA, PISO = @PISO, DPTO = @DPTO, LOCALIDAD = @LOCALIDAD, CP = @CP,
            CODIGO_PROVINCIA = @CODIGO_PROVINCIA, PAIS = @PAIS, CONDICION_VENTA = @CONDICION_VENTA, TE = @TE, MAIL = @MAIL, CODIGO_IMPUTACION = @CODIGO_IMPUTACION,
            INSCRIPTO_CONVENIO_MULTILATERAL = @INSCRIPTO_CONVENIO_MULTILATERAL, NOMBRE_GRUPO1 = @NOMBRE_GRUPO1, F_MODI = @FECHA, USUARIO = @USUARIO
        WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO = @NUMERO",
            PARAMETROS_PROVEEDOR(numero, nombre, condicion_iva, tipo_documento, numero_documento, numero_insciibb, calle, numero_casa, piso, dpto, localidad, cp, codigo_provincia, pais,
                                 condicion_venta, te, mail, codigo_imputacion, inscripto_convenio_multilateral, nombre_grupo1))
        ' The operator rows are rewritten even when the UPDATE matched no supplier row.
        GRABAR_OPERADORES_INYM(trs, numero, operadores_inym)
    End Sub

    Private Shared Function PARAMETROS_PROVEEDOR(ByVal numero As Integer, ByVal nombre As String, ByVal condicion_iva As Byte, ByVal tipo_documento As Short, ByVal numero_documento As String,
                                                 ByVal numero_insciibb As String, ByVal calle As String, ByVal numero_casa As String, ByVal piso As String, ByVal dpto As String, ByVal localidad As String, ByVal cp As String,
                                                 ByVal codigo_provincia As Short, ByVal pais As String, ByVal condicion_venta As Byte, ByVal te As String, ByVal mail As String, ByVal codigo_imputacion As String,
                                                 ByVal inscripto_convenio_multilateral As Boolean, ByVal nombre_grupo1 As String) As Object()
        Return New Object() {"@REGISTRO_CUIT", mDB.REGISTRO_CUIT, "@NUMERO", numero, "@NOMBRE", nombre, "@CONDICION_IVA", condicion_iva, "@TIPO_DOCUMENTO", tipo_documento,
            "@NUMERO_DOCUMENTO", numero_documento, "@NUMERO_INSCIIBB", numero_insciibb, "@CALLE", calle, "@NUMERO_CASA", numero_casa, "@PISO", piso, "@DPTO", dpto,
            "@LOCALIDAD", localidad, "@CP", cp, "@CODIGO_PROVINCIA", codigo_provincia, "@PAIS", pais, "@CONDICION_VENTA", condicion_venta, "@TE", te, "@MAIL", mail,
            "@CODIGO_IMPUTACION", codigo_imputacion, "@INSCRIPTO_CONVENIO_MULTILATERAL", inscripto_convenio_multilateral, "@NOMBRE_GRUPO1", nombre_grupo1,
            "@FECHA", Date.Now, "@USUARIO", mDB.USUARIO}
    End Function

    Private Shared Sub GRABAR_OPERADORES_INYM(ByVal trs As SqlClient.SqlTransaction, ByVal numero As Integer, ByVal operadores_inym As DataTable)
        ' The existing operator rows are deleted first, so the saved set replaces the old one
        ' rather than adding to it. A Nothing table therefore leaves the supplier with no operator
        ' rows.
        mDatosSQL.EJECUTAR(trs, "DELETE FROM TABLA_PROVEEDORES_OPERADOR_INYM WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO = @NUMERO", "@REGISTRO_CUIT", mDB.REGISTRO_CUIT, "@NUMERO", numero)
        If operadores_inym Is Nothing Then Exit Sub
        For Each dr As DataRow In operadores_inym.Rows
            ' Rows marked Deleted in the DataTable are skipped, because ADO.NET throws when their
            ' current field values are read.
            If dr.RowState = DataRowState.Deleted Then Continue For
            Dim operador As String = mDatosSQL.A_TEXTO(dr("NUMERO_OPERADOR"))
            ' A blank or whitespace-only number is skipped, but a kept number is stored untrimmed.
            If operador.Trim = "" Then Continue For
            ' CByte requires TIPO to be non-null and between 0 and 255, or the conversion throws
            ' and the caller's transaction is left to roll back.
            mDatosSQL.EJECUTAR(trs, "INSERT INTO TABLA_PROVEEDORES_OPERADOR_INYM (REGISTRO_CUIT, NUMERO, TIPO, NUMERO_OPERADOR) VALUES (@REGISTRO_CUIT, @NUMERO, @TIPO, @NUMERO_OPERADOR)",
                     "@REGISTRO_CUIT", mDB.REGISTRO_CUIT, "@NUMERO", numero, "@TIPO", CByte(dr("TIPO")), "@NUMERO_OPERADOR", operador)
        Next
    End Sub

    ''' <summary>Deletes the supplier with its INYM operator numbers.</summary>
    Public Shared Sub DELETE(ByVal trs As SqlClient.SqlTransaction, ByVal numero As Integer)
        ' The operator rows go first, so no operator row is left keyed to a supplier that no
        ' longer exists.
        mDatosSQL.EJECUTAR(trs, "DELETE FROM TABLA_PROVEEDORES_OPERADOR_INYM WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO = @NUMERO", "@REGISTRO_CUIT", mDB.REGISTRO_CUIT, "@NUMERO", numero)
        mDatosSQL.EJECUTAR(trs, "DELETE FROM TABLA_PROVEEDORES WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO = @NUMERO", "@REGISTRO_CUIT", mDB.REGISTRO_CUIT, "@NUMERO", numero)
    End Sub

    '----------------------------------------------------------------------------------------------
    ' Current account. A limit left as Nothing (Date.MinValue) does not bound the period.
    '----------------------------------------------------------------------------------------------

    Private Shared Function PERIODO(ByVal columna As String, ByVal fecha_desde As Date, ByVal fecha_hasta As Date) As String
        ' CAST AS DATE drops the time of day, so both bounds include whole days; a row stamped
        ' late on the hasta day still counts. A bound equal to Date.MinValue adds no condition,
        ' and columna is joined into the text.
        Dim s As String = ""
        If fecha_desde <> Date.MinValue Then s &= " AND CAST(" & columna & " AS DATE) >= @DESDE"
        If fecha_hasta <> Date.MinValue Then s &= " AND CAST(" & columna & " AS DATE) <= @HASTA"
        Return s
    End Function

    ''' <summary>
    ''' Sum of an expression over the supplier's current-account purchase invoices that are not void,
    ''' each signed by its voucher type (credit notes subtract).
    ''' </summary>
    Private Shared Function SUMA_FACTURAS(ByVal expresion As String, ByVal numero As Integer, ByVal columna_fecha As String, ByVal fecha_desde As Date, ByVal fecha_hasta As Date) As Decimal
        ' A voucher type missing from TIPOS_COMPROBANTE signs as +1, and a NULL ANULADO counts as
        ' not void. Only CUENTA_CORRIENTE invoices are summed. For example, a 1000 invoice plus a
        ' 200 credit note whose SIGNO is -1 gives 800. @DESDE and @HASTA are bound even when
        ' PERIODO omits them.
        Return mDatosSQL.A_DECIMAL(mDatosSQL.ESCALAR(Nothing, "
        SELECT SUM(ISNULL(TIPOS_COMPROBANTE.SIGNO, 1) * (" & expresion & "))
        FROM COMPRAS_FACTURAS LEFT JOIN TIPOS_COMPROBANTE ON TIPOS_COMPROBANTE.TIPO = COMPRAS_FACTURAS.TIPO_COMPROBANTE
        WHERE COMPRAS_FACTURAS.REGISTRO_CUIT = @REGISTRO_CUIT AND COMPRAS_FACTURAS.NUMERO_PROVEEDOR = @NUMERO
            AND ISNULL(COMPRAS_FACTURAS.ANULADO, 0) = 0 AND COMPRAS_FACTURAS.CONDICION_VENTA = @CTACTE" & PERIODO(columna_fecha, fecha_desde, fecha_hasta),
            "@REGISTRO_CUIT", mDB.REGISTRO_CUIT, "@NUMERO", numero, "@CTACTE", CInt(mTiposGeneral.TiposCondicionVentaENUM.CUENTA_CORRIENTE), "@DESDE", fecha_desde.Date, "@HASTA", fecha_hasta.Date))
    End Function

    ''' <summary>Sum of an expression over the supplier's payment orders that are not void.</summary>
    Private Shared Function SUMA_ORDENES_PAGO(ByVal expresion As String, ByVal numero As Integer, ByVal fecha_desde As Date, ByVal fecha_hasta As Date) As Decimal
        ' Unlike SUMA_FACTURAS, no sign, voucher type or sale condition applies here. Only the
        ' non-void orders of the supplier within the FECHA period are summed.
        Return mDatosSQL.A_DECIMAL(mDatosSQL.ESCALAR(Nothing, "
        SELECT SUM(" & expresion & ") FROM ORDENES_PAGO
        WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_PROVEEDOR = @NUMERO AND ISNULL(ANULADO, 0) = 0" & PERIODO("FECHA", fecha_desde, fecha_hasta),
            "@REGISTRO_CUIT", mDB.REGISTRO_CUIT, "@NUMERO", numero, "@DESDE", fecha_desde.Date, "@HASTA", fecha_hasta.Date))
    End Function

    ''' <summary>Debit: what the current-account invoices of the period amount to.</summary>
    Public Shared Function SELECT_TOTAL_COMPRAS_FACTURAS_CTACTE_IMPORTE_TOTAL(ByVal numero As Integer, ByVal fecha_desde As Date, ByVal fecha_hasta As Date) As Decimal
        ' The period is judged by FECHA_CONTABLE, the accounting date.
        Return SUMA_FACTURAS("ISNULL(COMPRAS_FACTURAS.IMPORTE_TOTAL, 0)", numero, "COMPRAS_FACTURAS.FECHA_CONTABLE", fecha_desde, fecha_hasta)
    End Function

    ''' <summary>Credit: other credits taken on the current-account invoices of the period.</summary>
    Public Shared Function SELECT_TOTAL_COMPRAS_FACTURAS_IMPORTE_OTROS_CREDITOS(ByVal numero As Integer, ByVal fecha_desde As Date, ByVal fecha_hasta As Date) As Decimal
        Return SUMA_FACTURAS("ISNULL(COMPRAS_FACTURAS.IMPORTE_OTROS_CREDITOS, 0)", numero, "COMPRAS_FACTURAS.FECHA_CONTABLE", fecha_desde, fecha_hasta)
    End Function

    ''' <summary>Credit: what the payment orders of the period paid on invoices.</summary>
    Public Shared Function SELECT_TOTAL_ORDENES_PAGO_IMPORTE_FACTURAS(ByVal numero As Integer, ByVal fecha_desde As Date, ByVal fecha_hasta As Date) As Decimal
        Return SUMA_ORDENES_PAGO("ISNULL(IMPORTE_FACTURAS, 0)", numero, fecha_desde, fecha_hasta)
    End Function

    ''' <summary>Credit: advances (payments on account) of the period.</summary>
    Public Shared Function SELECT_TOTAL_ORDENES_PAGO_IMPORTE_ADELANTOS(ByVal numero As Integer, ByVal fecha_desde As Date, ByVal fecha_hasta As Date) As Decimal
        Return SUMA_ORDENES_PAGO("ISNULL(IMPORTE_PAGO_A_CUENTA, 0)", numero, fecha_desde, fecha_hasta)
    End Function

    ''' <summary>Debit: advances applied to invoices by the payment orders of the period.</summary>
    Public Shared Function SELECT_TOTAL_ORDENES_PAGO_IMPORTE_IMPUTACIONES_ADELANTOS(ByVal numero As Integer, ByVal fecha_desde As Date, ByVal fecha_hasta As Date) As Decimal
        Return SUMA_ORDENES_PAGO("ISNULL(IMPORTE_IMPUTACIONES_PAGOS_A_CUENTA, 0)", numero, fecha_desde, fecha_hasta)
    End Function

    ''' <summary>
    ''' The current-account balance of the period: invoices plus applied advances, less what payment
    ''' orders paid on invoices, the advances and the other credits.
    ''' </summary>
    Public Shared Function SELECT_SALDO_CTACTE(ByVal numero As Integer, ByVal fecha_desde As Date, ByVal fecha_hasta As Date) As Decimal
        ' For example, with invoices of 1000, applied advances of 300, 600 paid on invoices, 500
        ' in advances and 50 in other credits, the balance is 1000 + 300 - 600 - 500 - 50 = 150.
        ' Each term is a separate query outside any transaction.
        Return SELECT_TOTAL_COMPRAS_FACTURAS_CTACTE_IMPORTE_TOTAL(numero, fecha_desde, fecha_hasta) _
             + SELECT_TOTAL_ORDENES_PAGO_IMPORTE_IMPUTACIONES_ADELANTOS(numero, fecha_desde, fecha_hasta) _
             - SELECT_TOTAL_ORDENES_PAGO_IMPORTE_FACTURAS(numero, fecha_desde, fecha_hasta) _
             - SELECT_TOTAL_ORDENES_PAGO_IMPORTE_ADELANTOS(numero, fecha_desde, fecha_hasta) _
             - SELECT_TOTAL_COMPRAS_FACTURAS_IMPORTE_OTROS_CREDITOS(numero, fecha_desde, fecha_hasta)
    End Function

    ''' <summary>The current-account balance over the supplier's whole history.</summary>
    Public Shared Function SELECT_SALDO_CTACTE(ByVal numero As Integer) As Decimal
        ' Nothing for both Date arguments is Date.MinValue, so PERIODO adds no date condition.
        Return SELECT_SALDO_CTACTE(numero, Nothing, Nothing)
    End Function

    ''' <summary>What is still owed on the current-account invoices: total less paid less other credits.</summary>
    Public Shared Function SELECT_SALDO_DEUDA_COMPRAS_FACTURAS(ByVal numero As Integer, ByVal fecha_desde As Date, ByVal fecha_hasta As Date) As Decimal
        ' The difference is taken per invoice before signing and summing. For example, a 1000
        ' invoice with 700 paid and 100 in other credits leaves 200.
        Return SUMA_FACTURAS("ISNULL(COMPRAS_FACTURAS.IMPORTE_TOTAL, 0) - ISNULL(COMPRAS_FACTURAS.IMPORTE_PAGADO, 0) - ISNULL(COMPRAS_FACTURAS.IMPORTE_OTROS_CREDITOS, 0)", numero, "COMPRAS_FACTURAS.FECHA_CONTABLE", fecha_desde, fecha_hasta)
    End Function

    ''' <summary>Advances paid that are not yet applied to invoices.</summary>
    Public Shared Function SELECT_SALDO_DEUDA_ORDENES_PAGO(ByVal numero As Integer, ByVal fecha_desde As Date, ByVal fecha_hasta As Date) As Decimal
        ' For example, 500 paid on account with 300 applied to invoices leaves 200 unapplied.
        Return SUMA_ORDENES_PAGO("ISNULL(IMPORTE_PAGO_A_CUENTA, 0) - ISNULL(IMPORTE_IMPUTACIONES_PAGOS_A_CUENTA, 0)", numero, fecha_desde, fecha_hasta)
    End Function

    ''' <summary>The supplier's advance balance over its whole history (advances less applied ones).</summary>
    Public Shared Function SELECT_SALDO_ADELANTO_TIPO_PROVEEDORES(ByVal numero As Integer) As Decimal
        Return SELECT_SALDO_DEUDA_ORDENES_PAGO(numero, Nothing, Nothing)
    End Function

    ''' <summary>Total of the current-account invoices falling due in the period (FECHA_VENCE).</summary>
    Public Shared Function CALCULA_IMPORTE_TOTAL_CUENTA_CORRIENTE(ByVal numero As Integer, ByVal fecha_desde As Date, ByVal fecha_hasta As Date) As Decimal
        ' The period is filtered on FECHA_VENCE, the due date, not FECHA_CONTABLE, so this total
        ' can differ from SELECT_TOTAL_COMPRAS_FACTURAS_CTACTE_IMPORTE_TOTAL over the same dates.
        Return SUMA_FACTURAS("ISNULL(COMPRAS_FACTURAS.IMPORTE_TOTAL, 0)", numero, "COMPRAS_FACTURAS.FECHA_VENCE", fecha_desde, fecha_hasta)
    End Function

    ''' <summary>What has been paid on the current-account invoices falling due in the period.</summary>
    Public Shared Function CALCULA_IMPORTE_PAGADO_CUENTA_CORRIENTE(ByVal numero As Integer, ByVal fecha_desde As Date, ByVal fecha_hasta As Date) As Decimal
        ' The same FECHA_VENCE filter as CALCULA_IMPORTE_TOTAL_CUENTA_CORRIENTE keeps the two
        ' figures over the same invoices, so their difference is what remains unpaid before other
        ' credits.
        Return SUMA_FACTURAS("ISNULL(COMPRAS_FACTURAS.IMPORTE_PAGADO, 0)", numero, "COMPRAS_FACTURAS.FECHA_VENCE", fecha_desde, fecha_hasta)
    End Function

End Class

''' <summary>
''' The company's customers (TABLA_CLIENTES, key REGISTRO_CUIT + NUMERO) and their current account.
''' The SELECT_CTACTE_x and SELECT_SALDO_DEUDA_x totals read the sales documents: invoices and
''' notes of VENTAS_FACTURAS (first sheet only, void ones left out, signed by TIPOS_COMPROBANTE.SIGNO
''' so a credit note lowers the debt), purchase vouchers (VALES_COMPRA) and receipts (RECIBOS).
''' A date given as Nothing/Date.MinValue sets no limit.
''' </summary>
Public Class oTABLA_CLIENTES

    Public Const TABLE_NAME As String = "TABLA_CLIENTES"

    ''' <summary>Column names, for migrations that build their DDL from them.</summary>
    Public Enum Campos
        ''' <summary>
        ''' The members follow the column order of the CREATE TABLE statement below, from
        ''' REGISTRO_CUIT to USUARIO.
        ''' </summary>
        REGISTRO_CUIT
        NUMERO
        NOMBRE
        CONDICION_IVA
        TIPO_CONDICION_IIBB
        TIPO_DOCUMENTO
        NUMERO_DOCUMENTO
        NUMERO_INSCIIBB
        CALLE
        NUMERO_CASA
        PISO
        DPTO
        LOCALIDAD
        CP
        CODIGO_PROVINCIA
        PAIS
        CONDICION_VENTA
        TE
        MAIL
        CONTACTO
        CODIGO_LISTA_PRECIOS
        PORCENTAJE_DESCUENTO
        PORCENTAJE_RECARGO_CTACTE
        ADMITIR_NUMERO_DOCUMENTO_REPETIDO
        TIPO_CUENTA_CORRIENTE
        IMPORTE_CREDITO
        NOMBRE_GRUPO1
        OBSERVACIONES
        NUMERO_CBU
        FECHA_MAIL_RESUMEN
        F_ALTA
        F_MODI
        USUARIO
    End Enum

    Public Shared Sub [CREATE](ByVal trs As SqlClient.SqlTransaction)
        ' Runs on the caller's transaction and connection. NUMERO has no identity or default, so
        ' INSERT always receives it as an argument. NUMERO_CBU and FECHA_MAIL_RESUMEN are not
        ' written by INSERT or UPDATE.
        Using cmd As New SqlClient.SqlCommand("
         CREATE TABLE TABLA_CLIENTES (
         REGISTRO_CUIT INT NOT NULL,
         NUMERO INT NOT NULL,
         NOMBRE NVARCHAR(100),
         CONDICION_IVA INT,
         TIPO_CONDICION_IIBB SMALLINT,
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
         MAIL NVARCHAR(255),
         CONTACTO NVARCHAR(50),
         CODIGO_LISTA_PRECIOS INT,
         PORCENTAJE_DESCUENTO REAL,
         PORCENTAJE_RECARGO_CTACTE REAL,
         ADMITIR_NUMERO_DOCUMENTO_REPETIDO BIT,
         TIPO_CUENTA_CORRIENTE TINYINT,
         IMPORTE_CREDITO MONEY,
         NOMBRE_GRUPO1 NVARCHAR(50),
         OBSERVACIONES NVARCHAR(MAX),
         NUMERO_CBU NVARCHAR(22),
         FECHA_MAIL_RESUMEN DATETIME,
         F_ALTA DATETIME,
         F_MODI DATETIME,
         USUARIO NVARCHAR(30),
         CONSTRAINT PK_TABLA_CLIENTES PRIMARY KEY (REGISTRO_CUIT, NUMERO))", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    ''' <summary>Taxes of TABLA_IMPUESTOS_VENTAS that are not charged to a customer.</summary>
    Public Shared Sub CREATE_TABLA_CLIENTES_EXCLUSION_IMPUESTOS(ByVal trs As SqlClient.SqlTransaction)
        ' The key includes CODIGO_IMPUESTO, so a tax can be excluded at most once per customer;
        ' GRABAR's IF NOT EXISTS relies on this.
        Using cmd As New SqlClient.SqlCommand("
         CREATE TABLE TABLA_CLIENTES_EXCLUSION_IMPUESTOS (
         REGISTRO_CUIT INT NOT NULL,
         NUMERO INT NOT NULL,
         CODIGO_IMPUESTO INT NOT NULL,
         CONSTRAINT PK_TABLA_CLIENTES_EXCLUSION_IMPUESTOS PRIMARY KEY (REGISTRO_CUIT, NUMERO, CODIGO_IMPUESTO))", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    ''' <summary>Runs a scalar query with @REGISTRO_CUIT and the given name/value pairs; NULL reads as Nothing.</summary>
    Private Shared Function ESCALAR(ByVal cSql As String, ByVal ParamArray valores() As Object) As Object
        ' Each call opens its own connection outside any caller transaction. It therefore does not
        ' see rows written by a transaction that has not yet committed.
        Using cn As New SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER())
            cn.Open()
            Using cmd As New SqlClient.SqlCommand(cSql, cn)
                ' @REGISTRO_CUIT is added to every query, so callers never pass it, even when the
                ' SQL does not use it.
                cmd.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                ' valores holds name/value pairs: even indexes are parameter names, odd indexes
                ' their values. An odd-length array makes valores(i + 1) go out of range.
                For i As Integer = 0 To valores.Length - 1 Step 2
                    ' A Nothing value is sent as DBNull.Value, so the parameter is still supplied
                    ' rather than left out.
                    cmd.Parameters.AddWithValue(CStr(valores(i)), If(valores(i + 1), DBNull.Value))
                Next
                Dim r As Object = cmd.ExecuteScalar
                ' ExecuteScalar gives Nothing when there is no row and DBNull for a NULL column,
                ' and both collapse to Nothing. For example, SUM over no matching rows is NULL, so
                ' the SUMA_x functions return 0.
                If r Is Nothing OrElse IsDBNull(r) Then Return Nothing
                Return r
            End Using
        End Using
    End Function

    Private Shared Function VALOR(ByVal columna As String, ByVal numero As Integer) As Object
        ' The column text is pasted into the SQL, so only fixed column names or expressions from
        ' this class are passed. A missing customer gives Nothing.
        Return ESCALAR("SELECT " & columna & " FROM TABLA_CLIENTES WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO = @NUMERO", "@NUMERO", numero)
    End Function

    Private Shared Function TEXTO(ByVal columna As String, ByVal numero As Integer) As String
        Dim v As Object = VALOR(columna, numero)
        ' A missing customer and a NULL column both read as an empty string.
        Return If(v Is Nothing, "", v.ToString)
    End Function

    Private Shared Function NUMERICO(ByVal columna As String, ByVal numero As Integer) As Decimal
        Dim v As Object = VALOR(columna, numero)
        ' Going through Decimal lets SMALLINT, TINYINT, INT, REAL and MONEY columns all pass. The
        ' callers then narrow with CShort, CInt or CByte, which round and throw OverflowException
        ' for out-of-range values.
        Return If(v Is Nothing, 0D, Convert.ToDecimal(v))
    End Function

    Public Shared Function EXISTE(ByVal numero As Integer) As Boolean
        ' COUNT(*) always returns one row with a number, so the value is never Nothing. It is 1
        ' when the customer exists, because the key is REGISTRO_CUIT plus NUMERO.
        Return CInt(VALOR("COUNT(*)", numero)) > 0
    End Function

    ''' <summary>True when another customer of the company holds this document.</summary>
    Public Shared Function EXISTE_DOCUMENTO(ByVal tipo_documento As Short, ByVal numero_documento As String) As Boolean
        ' SELECT_NUMERO searches every customer of the company, so this is also True when the only
        ' holder is the customer being edited.
        Return SELECT_NUMERO(tipo_documento, numero_documento) <> 0
    End Function

    ''' <summary>Number of the (lowest numbered) customer with this document; 0 when none.</summary>
    Public Shared Function SELECT_NUMERO(ByVal tipo_documento As Short, ByVal numero_documento As String) As Integer
        ' MIN(NUMERO) picks the lowest customer when several share a document. The number is
        ' trimmed the same way GRABAR stores it, so " 123 " finds the row saved as "123". When
        ' nothing matches, MIN is NULL and the result is 0.
        Dim v As Object = ESCALAR("SELECT MIN(NUMERO) FROM TABLA_CLIENTES WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND TIPO_DOCUMENTO = @TIPO_DOCUMENTO AND NUMERO_DOCUMENTO = @NUMERO_DOCUMENTO",
                                  "@TIPO_DOCUMENTO", tipo_documento, "@NUMERO_DOCUMENTO", If(numero_documento, "").Trim)
        Return If(v Is Nothing, 0, CInt(v))
    End Function

    Public Shared Function SELECT_ULTIMO_NUMERO() As Integer
        ' With no customers the result is 0, so 0 + 1 gives 1 as the first number.
        Dim v As Object = ESCALAR("SELECT MAX(NUMERO) FROM TABLA_CLIENTES WHERE REGISTRO_CUIT = @REGISTRO_CUIT")
        Return If(v Is Nothing, 0, CInt(v))
    End Function

    Public Shared Function SELECT_NOMBRE(ByVal numero As Integer) As String
        ' Like the other text readers, this returns an empty string for a missing customer. Since
        ' GRABAR turns Nothing into an empty string, the result cannot tell an empty name from a
        ' missing customer.
        Return TEXTO("NOMBRE", numero)
    End Function

    Public Shared Function SELECT_NUMERO_DOCUMENTO(ByVal numero As Integer) As String
        Return TEXTO("NUMERO_DOCUMENTO", numero)
    End Function

    Public Shared Function SELECT_MAIL(ByVal numero As Integer) As String
        Return TEXTO("MAIL", numero)
    End Function

    Public Shared Function SELECT_TIPO_DOCUMENTO(ByVal numero As Integer) As Short
        ' The numeric readers give 0 for a missing customer or a NULL column, after the
        ' Decimal-to-narrow-type conversion in NUMERICO.
        Return CShort(NUMERICO("TIPO_DOCUMENTO", numero))
    End Function

    Public Shared Function SELECT_CONDICION_IVA(ByVal numero As Integer) As Integer
        Return CInt(NUMERICO("CONDICION_IVA", numero))
    End Function

    Public Shared Function SELECT_CONDICION_IIBB(ByVal numero As Integer) As Byte
        Return CByte(NUMERICO("TIPO_CONDICION_IIBB", numero))
    End Function

    Public Shared Function SELECT_CONDICION_VENTA(ByVal numero As Integer) As Integer
        Return CInt(NUMERICO("CONDICION_VENTA", numero))
    End Function

    Public Shared Function SELECT_TIPO_CUENTA_CORRIENTE(ByVal numero As Integer) As mTiposGeneral.TiposCuentaCorrienteENUM
        ' The Integer is converted implicitly to TiposCuentaCorrienteENUM, so any stored number
        ' passes, whether or not the enum has a member for it.
        Return CInt(NUMERICO("TIPO_CUENTA_CORRIENTE", numero))
    End Function

    Public Shared Function SELECT_PORCENTAJE_DESCUENTO(ByVal numero As Integer) As Decimal
        Return NUMERICO("PORCENTAJE_DESCUENTO", numero)
    End Function

    Public Shared Function SELECT_PORCENTAJE_RECARGO_CTACTE(ByVal numero As Integer) As Decimal
        Return NUMERICO("PORCENTAJE_RECARGO_CTACTE", numero)
    End Function

    ''' <summary>The customer's credit limit on current account.</summary>
    Public Shared Function SELECT_IMPORTE_CREDITO(ByVal numero As Integer) As Decimal
        Return NUMERICO("IMPORTE_CREDITO", numero)
    End Function

    Public Shared Sub INSERT(ByVal trs As SqlClient.SqlTransaction, ByVal numero As Integer, ByVal nombre As String, ByVal condicion_iva As Byte, ByVal tipo_condicion_iibb As Byte, ByVal tipo_documento As Short,
                             ByVal numero_documento As String, ByVal numero_insciibb As String, ByVal calle As String, ByVal numero_casa As String, ByVal piso As String, ByVal dpto As String, ByVal localidad As String,
                             ByVal cp As String, ByVal codigo_provincia As Short, ByVal pais As String, ByVal condicion_venta As mTiposGeneral.TiposCondicionVentaENUM, ByVal te As String, ByVal mail As String, ByVal contacto As String,
                             ByVal codigo_lista_precios As Integer, ByVal porcentaje_descuento As Decimal, ByVal porcentaje_recargo_ctacte As Decimal, ByVal admitir_numero_documento_repetido As Boolean,
                             ByVal tipo_cuenta_corriente As Byte, ByVal importe_credito As Decimal, ByVal nombre_grupo1 As String, ByVal observaciones As String,
                             ByVal exclusion_impuestos As DataSetTABLA_CLIENTES.TABLA_CLIENTES_EXCLUSION_IMPUESTOSDataTable)
        ' F_ALTA and F_MODI are both bound to @F_MODI, so a new card starts with equal dates.
        ' Every parameter is built by GRABAR, which INSERT shares with UPDATE.
        GRABAR(trs, "
        INSERT INTO TABLA_CLIENTES (REGISTRO_CUIT, NUMERO, NOMBRE, CONDICION_IVA, TIPO_CONDICION_IIBB, TIPO_DOCUMENTO, NUMERO_DOCUMENTO, NUMERO_INSCIIBB, CALLE, NUMERO_CASA, PISO, DPTO, LOCALIDAD, CP,
            CODIGO_PROVINCIA, PAIS, CONDICION_VENTA, TE, MAIL, CONTACTO, CODIGO_LISTA_PRECIOS, PORCENTAJE_DESCUENTO, PORCENTAJE_RECARGO_CTACTE, ADMITIR_NUMERO_DOCUMENTO_REPETIDO, TIPO_CUENTA_CORRIENTE,
            IMPORTE_CREDITO, NOMBRE_GRUPO1, OBSERVACIONES, F_ALTA, F_MODI, USUARIO)
        VALUES (@REGISTRO_CUIT, @NUMERO, @NOMBRE, @CONDICION_IVA, @TIPO_CONDICION_IIBB, @TIPO_DOCUMENTO, @NUMERO_DOCUMENTO, @NUMERO_INSCIIBB, @CALLE, @NUMERO_CASA, @PISO, @DPTO, @LOCALIDAD, @CP,
            @CODIGO_PROVINCIA, @PAIS, @CONDICION_VENTA, @TE, @MAIL, @CONTACTO, @CODIGO_LISTA_PRECIOS, @PORCENTAJE_DESCUENTO, @PORCENTAJE_RECARGO_CTACTE, @ADMITIR_NUMERO_DOCUMENTO_REPETIDO, @TIPO_CUENTA_CORRIENTE,
            @IMPORTE_CREDITO, @NOMBRE_GRUPO1, @OBSERVACIONES, @F_MODI, @F_MODI, @USUARIO)",
            numero, nombre, condicion_iva, tipo_condicion_iibb, tipo_documento, numero_documento, numero_insciibb, calle, numero_casa, piso, dpto, localidad, cp, codigo_provincia, pais, condicion_venta, te, mail, contacto,
            codigo_lista_precios, porcentaje_descuento, porcentaje_recargo_ctacte, admitir_numero_documento_repetido, tipo_cuenta_corriente, importe_credito, nombre_grupo1, observaciones, exclusion_impuestos)
    End Sub

    Public Shared Sub UPDATE(ByVal trs As SqlClient.SqlTransaction, ByVal numero As Integer, ByVal nombre As String, ByVal condicion_iva As Byte, ByVal tipo_condicion_iibb As Byte, ByVal tipo_documento As Short,
                             ByVal numero_documento As String, ByVal numero_insciibb As String, ByVal calle As String, ByVal numero_casa As String, ByVal piso As String, ByVal dpto As String, ByVal localidad As String,
                             ByVal cp As String, ByVal codigo_provincia As Short, ByVal pais As String, ByVal condicion_venta As mTiposGeneral.TiposCondicionVentaENUM, ByVal te As String, ByVal mail As String, ByVal contacto As String,
                             ByVal codigo_lista_precios As Integer, ByVal porcentaje_descuento As Decimal, ByVal porcentaje_recargo_ctacte As Decimal, ByVal admitir_numero_documento_repetido As Boolean,
                             ByVal tipo_cuenta_corriente As Byte, ByVal importe_credito As Decimal, ByVal nombre_grupo1 As String, ByVal observaciones As String,
                             ByVal exclusion_impuestos As DataSetTABLA_CLIENTES.TABLA_CLIENTES_EXCLUSION_IMPUESTOSDataTable)
        ' REGISTRO_CUIT, NUMERO, F_ALTA, NUMERO_CBU and FECHA_MAIL_RESUMEN are left as they were.
        ' If no row matches, nothing is updated, but GRABAR still rewrites the exclusions for that
        ' number.
        GRABAR(trs, "
        UPDATE TABLA_CLIENTES SET NOMBRE = @NOMBRE, CONDICION_IVA = @CONDICION_IVA, TIPO_CONDICION_IIBB = @TIPO_CONDICION_IIBB, TIPO_DOCUMENTO = @TIPO_DOCUMENTO, NUMERO_DOCUMENTO = @NUMERO_DOCUMENTO,
            NUMERO_INSCIIBB = @NUMERO_INSCIIBB, CALLE = @CALLE, NUMERO_CASA = @NUMERO_CASA, PISO = @PISO, DPTO = @DPTO, LOCALIDAD = @LOCALIDAD, CP = @CP, CODIGO_PROVINCIA = @CODIGO_PROVINCIA, PAIS = @PAIS,
            CONDICION_VENTA = @CONDICION_VENTA, TE = @TE, MAIL = @MAIL, CONTACTO = @CONTACTO, CODIGO_LISTA_PRECIOS = @CODIGO_LISTA_PRECIOS, PORCENTAJE_DESCUENTO = @PORCENTAJE_DESCUENTO,
            PORCENTAJE_RECARGO_CTACTE = @PORCENTAJE_RECARGO_CTACTE, ADMITIR_NUMERO_DOCUMENTO_REPETIDO = @ADMITIR_NUMERO_DOCUMENTO_REPETIDO, TIPO_CUENTA_CORRIENTE = @TIPO_CUENTA_CORRIENTE,
            IMPORTE_CREDITO = @IMPORTE_CREDITO, NOMBRE_GRUPO1 = @NOMBRE_GRUPO1, OBSERVACIONES = @OBSERVACIONES, F_MODI = @F_MODI, USUARIO = @USUARIO
        WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO = @NUMERO",
            numero, nombre, condicion_iva, tipo_condicion_iibb, tipo_documento, numero_documento, numero_insciibb, calle, numero_casa, piso, dpto, localidad, cp, codigo_provincia, pais, condicion_venta, te, mail, contacto,
            codigo_lista_precios, porcentaje_descuento, porcentaje_recargo_ctacte, admitir_numero_documento_repetido, tipo_cuenta_corriente, importe_credito, nombre_grupo1, observaciones, exclusion_impuestos)
    End Sub

    ''' <summary>Writes the card and replaces the customer's tax exclusions with the given rows.</summary>
    Private Shared Sub GRABAR(ByVal trs As SqlClient.SqlTransaction, ByVal cSql As String, ByVal numero As Integer, ByVal nombre As String, ByVal condicion_iva As Byte, ByVal tipo_condicion_iibb As Byte, ByVal tipo_documento As Short,
                             ByVal numero_documento As String, ByVal numero_insciibb As String, ByVal calle As String, ByVal numero_casa As String, ByVal piso As String, ByVal dpto As String, ByVal localidad As String,
                             ByVal cp As String, ByVal codigo_provincia As Short, ByVal pais As String, ByVal condicion_venta As Integer, ByVal te As String, ByVal mail As String, ByVal contacto As String,
                             ByVal codigo_lista_precios As Integer, ByVal porcentaje_descuento As Decimal, ByVal porcentaje_recargo_ctacte As Decimal, ByVal admitir_numero_documento_repetido As Boolean,
                             ByVal tipo_cuenta_corriente As Byte, ByVal importe_credito As Decimal, ByVal nombre_grupo1 As String, ByVal observaciones As String,
                             ByVal exclusion_impuestos As DataSetTABLA_CLIENTES.TABLA_CLIENTES_EXCLUSION_IMPUESTOSDataTable)
        ' One parameter set serves both statements, so any parameter added here must appear in
        ' both the INSERT and the UPDATE text, or be harmless if unused.
        Using cmd As New SqlClient.SqlCommand(cSql, trs.Connection, trs)
            With cmd.Parameters
                .AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                .AddWithValue("@NUMERO", numero)
                ' A Nothing string is stored as an empty string, not NULL, here and in the other
                ' string fields below.
                .AddWithValue("@NOMBRE", If(nombre, ""))
                .AddWithValue("@CONDICION_IVA", condicion_iva)
                .AddWithValue("@TIPO_CONDICION_IIBB", tipo_condicion_iibb)
                .AddWithValue("@TIPO_DOCUMENTO", tipo_documento)
                ' Trimming here matches the trimmed lookup in SELECT_NUMERO; storing untrimmed
                ' text would make duplicate-document checks miss.
                .AddWithValue("@NUMERO_DOCUMENTO", If(numero_documento, "").Trim)
                .AddWithValue("@NUMERO_INSCIIBB", If(numero_insciibb, ""))
                .AddWithValue("@CALLE", If(calle, ""))
                .AddWithValue("@NUMERO_CASA", If(numero_casa, ""))
                .AddWithValue("@PISO", If(piso, ""))
                .AddWithValue("@DPTO", If(dpto, ""))
                .AddWithValue("@LOCALIDAD", If(localidad, ""))
                .AddWithValue("@CP", If(cp, ""))
                .AddWithValue("@CODIGO_PROVINCIA", codigo_provincia)
                .AddWithValue("@PAIS", If(pais, ""))
                .AddWithValue("@CONDICION_VENTA", condicion_venta)
                .AddWithValue("@TE", If(te, ""))
                .AddWithValue("@MAIL", If(mail, ""))
                .AddWithValue("@CONTACTO", If(contacto, ""))
                .AddWithValue("@CODIGO_LISTA_PRECIOS", codigo_lista_precios)
                .AddWithValue("@PORCENTAJE_DESCUENTO", porcentaje_descuento)
                .AddWithValue("@PORCENTAJE_RECARGO_CTACTE", porcentaje_recargo_ctacte)
                .AddWithValue("@ADMITIR_NUMERO_DOCUMENTO_REPETIDO", admitir_numero_documento_repetido)
                .AddWithValue("@TIPO_CUENTA_CORRIENTE", tipo_cuenta_corriente)
                .AddWithValue("@IMPORTE_CREDITO", importe_credito)
                .AddWithValue("@NOMBRE_GRUPO1", If(nombre_grupo1, ""))
                .AddWithValue("@OBSERVACIONES", If(observaciones, ""))
                .AddWithValue("@F_MODI", Date.Now)
                ' USUARIO is read as it stands when the card is saved; a Nothing value is stored
                ' as an empty string.
                .AddWithValue("@USUARIO", If(USUARIO, ""))
            End With
            cmd.ExecuteNonQuery()
        End Using

        ' A Nothing table leaves the stored exclusions untouched. An empty table removes all of
        ' them, because the DELETE below still runs.
        If exclusion_impuestos Is Nothing Then Return
        ' Deleting every stored exclusion first and re-adding the table's rows replaces the whole
        ' set inside the same transaction as the card.
        Using cmd As New SqlClient.SqlCommand("DELETE FROM TABLA_CLIENTES_EXCLUSION_IMPUESTOS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO = @NUMERO", trs.Connection, trs)
            cmd.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
            cmd.Parameters.AddWithValue("@NUMERO", numero)
            cmd.ExecuteNonQuery()
        End Using
        For Each fila As DataSetTABLA_CLIENTES.TABLA_CLIENTES_EXCLUSION_IMPUESTOSRow In exclusion_impuestos
            ' Rows marked Deleted are skipped; reading CODIGO_IMPUESTO from such a row would throw
            ' DeletedRowInaccessibleException. Those taxes therefore drop out of the set.
            If fila.RowState = DataRowState.Deleted Then Continue For
            ' The existence check guards against duplicate codes in the table. Two rows with the
            ' same tax store one row instead of breaking the primary key.
            Using cmd As New SqlClient.SqlCommand("
            IF NOT EXISTS (SELECT * FROM TABLA_CLIENTES_EXCLUSION_IMPUESTOS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO = @NUMERO AND CODIGO_IMPUESTO = @CODIGO_IMPUESTO)
            INSERT INTO TABLA_CLIENTES_EXCLUSION_IMPUESTOS (REGISTRO_CUIT, NUMERO, CODIGO_IMPUESTO) VALUES (@REGISTRO_CUIT, @NUMERO, @CODIGO_IMPUESTO)", trs.Connection, trs)
                cmd.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                cmd.Parameters.AddWithValue("@NUMERO", numero)
                cmd.Parameters.AddWithValue("@CODIGO_IMPUESTO", fila.CODIGO_IMPUESTO)
                cmd.ExecuteNonQuery()
            End Using
        Next
    End Sub

    ''' <summary>Deletes the customer and its tax exclusions in one transaction of its own.</summary>
    Public Shared Sub DELETE(ByVal numero As Integer)
        Using cn As New SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER())
            cn.Open()
            ' Uses its own connection and transaction, not one from the caller. If either DELETE
            ' throws, Commit is never reached and disposing the transaction rolls both back.
            Using trs As SqlClient.SqlTransaction = cn.BeginTransaction
                ' Exclusions are removed before the card, in the same transaction, so a failure
                ' leaves both tables as they were.
                For Each tabla As String In {"TABLA_CLIENTES_EXCLUSION_IMPUESTOS", "TABLA_CLIENTES"}
                    Using cmd As New SqlClient.SqlCommand("DELETE FROM " & tabla & " WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO = @NUMERO", cn, trs)
                        cmd.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                        cmd.Parameters.AddWithValue("@NUMERO", numero)
                        cmd.ExecuteNonQuery()
                    End Using
                Next
                trs.Commit()
            End Using
        End Using
    End Sub

    Public Shared Sub UPDATE_FECHA_MAIL_RESUMEN(ByVal trs As SqlClient.SqlTransaction, ByVal numero As Integer, ByVal fecha As DateTime)
        ' Runs in the caller's transaction and stores the full date and time as given, without
        ' truncating to the day.
        Using cmd As New SqlClient.SqlCommand("UPDATE TABLA_CLIENTES SET FECHA_MAIL_RESUMEN = @FECHA WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO = @NUMERO", trs.Connection, trs)
            cmd.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
            cmd.Parameters.AddWithValue("@NUMERO", numero)
            cmd.Parameters.AddWithValue("@FECHA", fecha)
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    '----------------------------------------------------------------------------------------------
    ' Current account
    '----------------------------------------------------------------------------------------------

    ''' <summary>
    ''' Sum of an expression over the customer's invoices and notes (void ones and sheets after the
    ''' first left out), each signed by its voucher type. Only current-account ones when
    ''' solo_ctacte; internal 1001 vouchers only when flag_comprobantes_1001; bad debts only when
    ''' incluir_incobrables.
    ''' </summary>
    Private Shared Function SUMA_FACTURAS(ByVal expresion As String, ByVal numero As Integer, ByVal fecha_desde As Date, ByVal fecha_hasta As Date, ByVal flag_comprobantes_1001 As Boolean,
                                          ByVal incluir_incobrables As Boolean, ByVal tipo_moneda As Integer, ByVal solo_ctacte As Boolean, Optional ByVal numero_unidad_negocio As Integer = 0) As Decimal
        ' The expression is pasted inside SUM, so only fixed expressions from this class are
        ' passed. Each invoice is multiplied by its SIGNO, and a type missing from
        ' TIPOS_COMPROBANTE counts as +1 through the LEFT JOIN. For example, an invoice of 1000
        ' with SIGNO 1 and a note of 300 with SIGNO -1 sum to 700. A NULL HOJA counts as the first
        ' sheet. A NULL TIPO_MONEDA counts as currency 1, tipo_moneda 0 accepts every currency,
        ' and unit 0 accepts every unit. @DESDE and @HASTA are always supplied; Date.Today only
        ' fills them when PERIODO adds no condition using them.
        Dim v As Object = ESCALAR("
        SELECT SUM(ISNULL(TIPOS_COMPROBANTE.SIGNO, 1) * (" & expresion & "))
        FROM VENTAS_FACTURAS LEFT JOIN TIPOS_COMPROBANTE ON TIPOS_COMPROBANTE.TIPO = VENTAS_FACTURAS.TIPO_COMPROBANTE
        WHERE VENTAS_FACTURAS.REGISTRO_CUIT = @REGISTRO_CUIT AND VENTAS_FACTURAS.NUMERO_CLIENTE = @NUMERO
            AND ISNULL(VENTAS_FACTURAS.ANULADO, 0) = 0 AND ISNULL(VENTAS_FACTURAS.HOJA, 1) = 1
            AND (VENTAS_FACTURAS.CONDICION_VENTA = @CTACTE OR @SOLO_CTACTE = 0)
            AND (VENTAS_FACTURAS.TIPO_COMPROBANTE <> 1001 OR @FLAG_1001 = 1)
            AND (ISNULL(VENTAS_FACTURAS.INCOBRABLE, 0) = 0 OR @INCOBRABLES = 1)
            AND (ISNULL(VENTAS_FACTURAS.TIPO_MONEDA, 1) = @TIPO_MONEDA OR @TIPO_MONEDA = 0)
            AND (VENTAS_FACTURAS.NUMERO_UNIDAD_NEGOCIO = @UNIDAD_NEGOCIO OR @UNIDAD_NEGOCIO = 0)" & PERIODO("VENTAS_FACTURAS.FECHA", fecha_desde, fecha_hasta),
            "@NUMERO", numero, "@CTACTE", CInt(mTiposGeneral.CondicionVentaENUM.Cuenta_corriente), "@SOLO_CTACTE", If(solo_ctacte, 1, 0), "@FLAG_1001", If(flag_comprobantes_1001, 1, 0),
            "@INCOBRABLES", If(incluir_incobrables, 1, 0), "@TIPO_MONEDA", tipo_moneda, "@UNIDAD_NEGOCIO", numero_unidad_negocio, "@DESDE", If(FECHA_PARAMETRO(fecha_desde), Date.Today), "@HASTA", If(FECHA_PARAMETRO(fecha_hasta), Date.Today))
        Return If(v Is Nothing, 0D, Convert.ToDecimal(v))
    End Function

    ''' <summary>Sum of an expression over the customer's receipts (void ones left out) in a currency.</summary>
    Private Shared Function SUMA_RECIBOS(ByVal expresion As String, ByVal numero As Integer, ByVal fecha_desde As Date, ByVal fecha_hasta As Date, ByVal tipo_moneda As Integer, Optional ByVal numero_unidad_negocio As Integer = 0) As Decimal
        ' Receipts are summed unsigned. There is no sale-condition or 1001 filter at this level;
        ' callers that need one build it into the expression.
        Dim v As Object = ESCALAR("
        SELECT SUM(" & expresion & ") FROM RECIBOS
        WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_CLIENTE = @NUMERO AND ISNULL(ANULADO, 0) = 0
            AND (ISNULL(TIPO_MONEDA, 1) = @TIPO_MONEDA OR @TIPO_MONEDA = 0)
            AND (NUMERO_UNIDAD_NEGOCIO = @UNIDAD_NEGOCIO OR @UNIDAD_NEGOCIO = 0)" & PERIODO("FECHA", fecha_desde, fecha_hasta),
            "@NUMERO", numero, "@TIPO_MONEDA", tipo_moneda, "@UNIDAD_NEGOCIO", numero_unidad_negocio, "@DESDE", If(FECHA_PARAMETRO(fecha_desde), Date.Today), "@HASTA", If(FECHA_PARAMETRO(fecha_hasta), Date.Today))
        Return If(v Is Nothing, 0D, Convert.ToDecimal(v))
    End Function

    ''' <summary>Sum of an expression over the customer's purchase vouchers (void and copied ones left out); vouchers are in local currency.</summary>
    Private Shared Function SUMA_VALES(ByVal expresion As String, ByVal numero As Integer, ByVal fecha_desde As Date, ByVal fecha_hasta As Date, Optional ByVal numero_unidad_negocio As Integer = 0) As Decimal
        ' REGISTRO_PRIMITIVO IS NULL keeps only vouchers that do not point to another voucher. No
        ' currency is checked.
        Dim v As Object = ESCALAR("
        SELECT SUM(" & expresion & ") FROM VALES_COMPRA
        WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_CLIENTE = @NUMERO AND ISNULL(ANULADO, 0) = 0 AND REGISTRO_PRIMITIVO IS NULL
            AND (NUMERO_UNIDAD_NEGOCIO = @UNIDAD_NEGOCIO OR @UNIDAD_NEGOCIO = 0)" & PERIODO("FECHA", fecha_desde, fecha_hasta),
            "@NUMERO", numero, "@UNIDAD_NEGOCIO", numero_unidad_negocio, "@DESDE", If(FECHA_PARAMETRO(fecha_desde), Date.Today), "@HASTA", If(FECHA_PARAMETRO(fecha_hasta), Date.Today))
        Return If(v Is Nothing, 0D, Convert.ToDecimal(v))
    End Function

    Private Shared Function FECHA_PARAMETRO(ByVal fecha As Date) As Object
        ' Nothing for a Date equals Date.MinValue, so both tests catch the same value. Any other
        ' date is cut to midnight.
        If fecha = Nothing OrElse fecha = Date.MinValue Then Return Nothing
        Return fecha.Date
    End Function

    ''' <summary>Date conditions for the given limits (none for a limit left as Nothing).</summary>
    Private Shared Function PERIODO(ByVal columna As String, ByVal fecha_desde As Date, ByVal fecha_hasta As Date) As String
        Dim s As String = ""
        ' Comparing CAST(... AS DATE) works in whole days, so a row stamped late on the hasta day
        ' still counts. A limit left as Nothing adds no condition, which leaves that side of the
        ' period open.
        If FECHA_PARAMETRO(fecha_desde) IsNot Nothing Then s &= " AND CAST(" & columna & " AS DATE) >= @DESDE"
        If FECHA_PARAMETRO(fecha_hasta) IsNot Nothing Then s &= " AND CAST(" & columna & " AS DATE) <= @HASTA"
        Return s
    End Function

    Public Shared Function SELECT_CTACTE_TOTAL_VENTAS_FACTURAS_CTACTE_IMPORTE_TOTAL(ByVal numero As Integer, ByVal fecha_desde As Date, ByVal fecha_hasta As Date, ByVal flag_comprobantes_1001 As Boolean, ByVal incluir_incobrables As Boolean, ByVal tipo_moneda As mTiposGeneral.TiposMonedaENUM) As Decimal
        Return SUMA_FACTURAS("ISNULL(VENTAS_FACTURAS.IMPORTE_TOTAL, 0)", numero, fecha_desde, fecha_hasta, flag_comprobantes_1001, incluir_incobrables, tipo_moneda, True)
    End Function

    ''' <summary>Cash taken at the time of current-account invoices.</summary>
    Public Shared Function SELECT_CTACTE_TOTAL_VENTAS_FACTURAS_IMPORTE_CONTADO(ByVal numero As Integer, ByVal fecha_desde As Date, ByVal fecha_hasta As Date, ByVal flag_comprobantes_1001 As Boolean, ByVal tipo_moneda As mTiposGeneral.TiposMonedaENUM) As Decimal
        ' incluir_incobrables is fixed to True here, whereas SELECT_CTACTE_SALDO sums cash and
        ' other credits with the caller's flag.
        Return SUMA_FACTURAS("ISNULL(VENTAS_FACTURAS.IMPORTE_CONTADO, 0)", numero, fecha_desde, fecha_hasta, flag_comprobantes_1001, True, tipo_moneda, True)
    End Function

    Public Shared Function SELECT_CTACTE_TOTAL_VENTAS_FACTURAS_IMPORTE_OTROS_CREDITOS(ByVal numero As Integer, ByVal fecha_desde As Date, ByVal fecha_hasta As Date, ByVal flag_comprobantes_1001 As Boolean, ByVal tipo_moneda As mTiposGeneral.TiposMonedaENUM) As Decimal
        Return SUMA_FACTURAS("ISNULL(VENTAS_FACTURAS.IMPORTE_OTROS_CREDITOS, 0)", numero, fecha_desde, fecha_hasta, flag_comprobantes_1001, True, tipo_moneda, True)
    End Function

    ''' <summary>What receipts paid on invoices; 1001 invoices' share only with flag_comprobantes_1001.</summary>
    Public Shared Function SELECT_CTACTE_TOTAL_RECIBOS_IMPORTE_FACTURAS(ByVal numero As Integer, ByVal fecha_desde As Date, ByVal fecha_hasta As Date, ByVal flag_comprobantes_1001 As Boolean, ByVal tipo_moneda As mTiposGeneral.TiposMonedaENUM) As Decimal
        Dim expresion As String = "ISNULL(IMPORTE_FACTURAS, 0)"
        ' Without the flag, the amount each receipt applied to 1001 invoices is taken off through
        ' a correlated subquery per receipt. For example, a receipt that paid 500 on invoices, 200
        ' of it on a 1001 invoice, counts as 300.
        If Not flag_comprobantes_1001 Then
            expresion &= " - ISNULL((SELECT SUM(RECIBOS_FACTURAS.IMPORTE) FROM RECIBOS_FACTURAS INNER JOIN VENTAS_FACTURAS ON VENTAS_FACTURAS.REGISTRO_CUIT = RECIBOS_FACTURAS.REGISTRO_CUIT AND " &
                         "VENTAS_FACTURAS.NUMERO_LOCAL = RECIBOS_FACTURAS.NUMERO_LOCAL_FACTURA AND VENTAS_FACTURAS.REGISTRO = RECIBOS_FACTURAS.REGISTRO_FACTURA " &
                         "WHERE RECIBOS_FACTURAS.REGISTRO_CUIT = RECIBOS.REGISTRO_CUIT AND RECIBOS_FACTURAS.REGISTRO = RECIBOS.REGISTRO AND VENTAS_FACTURAS.TIPO_COMPROBANTE = 1001), 0)"
        End If
        Return SUMA_RECIBOS(expresion, numero, fecha_desde, fecha_hasta, tipo_moneda)
    End Function

    Public Shared Function SELECT_CTACTE_TOTAL_RECIBOS_IMPORTE_VALES_COMPRA(ByVal numero As Integer, ByVal fecha_desde As Date, ByVal fecha_hasta As Date, ByVal tipo_moneda As mTiposGeneral.TiposMonedaENUM) As Decimal
        Return SUMA_RECIBOS("ISNULL(IMPORTE_VALES_COMPRA, 0)", numero, fecha_desde, fecha_hasta, tipo_moneda)
    End Function

    ''' <summary>Payments on account (advances) received.</summary>
    Public Shared Function SELECT_CTACTE_TOTAL_RECIBOS_IMPORTE_ADELANTOS(ByVal numero As Integer, ByVal fecha_desde As Date, ByVal fecha_hasta As Date, ByVal tipo_moneda As mTiposGeneral.TiposMonedaENUM) As Decimal
        Return SUMA_RECIBOS("ISNULL(IMPORTE_PAGO_A_CUENTA, 0)", numero, fecha_desde, fecha_hasta, tipo_moneda)
    End Function

    ''' <summary>Advances already applied to invoices by later receipts.</summary>
    Public Shared Function SELECT_CTACTE_TOTAL_RECIBOS_IMPORTE_IMPUTACIONES_ADELANTOS(ByVal numero As Integer, ByVal fecha_desde As Date, ByVal fecha_hasta As Date, ByVal tipo_moneda As mTiposGeneral.TiposMonedaENUM) As Decimal
        Return SUMA_RECIBOS("ISNULL(IMPORTE_IMPUTACIONES_PAGOS_A_CUENTA, 0)", numero, fecha_desde, fecha_hasta, tipo_moneda)
    End Function

    Public Shared Function SELECT_CTACTE_TOTAL_VALES_COMPRA_IMPORTE_CTACTE(ByVal numero As Integer, ByVal fecha_desde As Date, ByVal fecha_hasta As Date) As Decimal
        Return SUMA_VALES("ISNULL(IMPORTE, 0)", numero, fecha_desde, fecha_hasta)
    End Function

    ''' <summary>
    ''' The customer's balance: current-account invoices plus vouchers, less cash and other credits of
    ''' those invoices, what receipts paid on invoices and vouchers, and advances not yet applied.
    ''' Vouchers count only in local currency. Example: invoice 1000 on account with 200 cash, a
    ''' receipt paying 300 of it and an unapplied advance of 100 leave 400.
    ''' </summary>
    Public Shared Function SELECT_CTACTE_SALDO(ByVal numero As Integer, Optional ByVal fecha_desde As Date = Nothing, Optional ByVal fecha_hasta As Date = Nothing, Optional ByVal flag_comprobantes_1001 As Boolean = True,
                                               Optional ByVal incluir_incobrables As Boolean = True, Optional ByVal tipo_moneda As mTiposGeneral.TiposMonedaENUM = mTiposGeneral.TiposMonedaENUM.PESOS) As Decimal
        ' Invoice total, cash and other credits are summed with the same flags, so excluding bad
        ' debts removes their cash as well. Advances count only net of their applications: 100
        ' received with 40 applied lowers the balance by 60. Each part is a separate query on a
        ' separate connection.
        Dim saldo As Decimal = SELECT_CTACTE_TOTAL_VENTAS_FACTURAS_CTACTE_IMPORTE_TOTAL(numero, fecha_desde, fecha_hasta, flag_comprobantes_1001, incluir_incobrables, tipo_moneda) -
                               SUMA_FACTURAS("ISNULL(VENTAS_FACTURAS.IMPORTE_CONTADO, 0) + ISNULL(VENTAS_FACTURAS.IMPORTE_OTROS_CREDITOS, 0)", numero, fecha_desde, fecha_hasta, flag_comprobantes_1001, incluir_incobrables, tipo_moneda, True) -
                               SELECT_CTACTE_TOTAL_RECIBOS_IMPORTE_FACTURAS(numero, fecha_desde, fecha_hasta, flag_comprobantes_1001, tipo_moneda) -
                               SELECT_CTACTE_TOTAL_RECIBOS_IMPORTE_VALES_COMPRA(numero, fecha_desde, fecha_hasta, tipo_moneda) -
                               (SELECT_CTACTE_TOTAL_RECIBOS_IMPORTE_ADELANTOS(numero, fecha_desde, fecha_hasta, tipo_moneda) - SELECT_CTACTE_TOTAL_RECIBOS_IMPORTE_IMPUTACIONES_ADELANTOS(numero, fecha_desde, fecha_hasta, tipo_moneda))
        ' Receipts that paid vouchers are subtracted above in the chosen currency, but the
        ' vouchers themselves are added only when that currency is PESOS.
        If CInt(tipo_moneda) = CInt(mTiposGeneral.TiposMonedaENUM.PESOS) Then saldo += SELECT_CTACTE_TOTAL_VALES_COMPRA_IMPORTE_CTACTE(numero, fecha_desde, fecha_hasta)
        Return saldo
    End Function

    ''' <summary>Unpaid remainder (total less paid less other credits) of the customer's current-account invoices up to a date; unit 0 means all.</summary>
    Public Shared Function SELECT_SALDO_DEUDA_VENTAS_FACTURAS(ByVal numero As Integer, ByVal numero_unidad_negocio As Byte, ByVal fecha_desde As Date, ByVal fecha_hasta As Date, ByVal flag_comprobantes_1001 As Boolean, ByVal tipo_moneda As mTiposGeneral.TiposMonedaENUM) As Decimal
        ' This reads IMPORTE_PAGADO stored on each invoice rather than summing receipts, includes
        ' bad debts, and widens the Byte unit, where 0 means all units. For example, a total of
        ' 1000, 600 paid and 100 of other credits leaves 300; a note with SIGNO -1 and remainder
        ' 200 adds -200.
        Return SUMA_FACTURAS("ISNULL(VENTAS_FACTURAS.IMPORTE_TOTAL, 0) - ISNULL(VENTAS_FACTURAS.IMPORTE_PAGADO, 0) - ISNULL(VENTAS_FACTURAS.IMPORTE_OTROS_CREDITOS, 0)",
                             numero, fecha_desde, fecha_hasta, flag_comprobantes_1001, True, tipo_moneda, True, numero_unidad_negocio)
    End Function

    ''' <summary>Unpaid remainder of the customer's purchase vouchers up to a date.</summary>
    Public Shared Function SELECT_SALDO_DEUDA_VALES(ByVal numero As Integer, ByVal numero_unidad_negocio As Byte, ByVal fecha_desde As Date, ByVal fecha_hasta As Date) As Decimal
        ' For example, a voucher of 500 with 350 paid leaves 150. Vouchers are summed unsigned and
        ' in no particular currency.
        Return SUMA_VALES("ISNULL(IMPORTE, 0) - ISNULL(IMPORTE_PAGADO, 0)", numero, fecha_desde, fecha_hasta, numero_unidad_negocio)
    End Function

    ''' <summary>Advances of the customer not yet applied, up to a date (the caller subtracts it from the debt).</summary>
    Public Shared Function SELECT_SALDO_DEUDA_RECIBOS(ByVal numero As Integer, ByVal numero_unidad_negocio As Byte, ByVal fecha_desde As Date, ByVal fecha_hasta As Date, ByVal tipo_moneda As mTiposGeneral.TiposMonedaENUM) As Decimal
        ' For example, an advance of 100 with 40 applied leaves 60. It is a positive figure, even
        ' though it lowers what the customer owes.
        Return SUMA_RECIBOS("ISNULL(IMPORTE_PAGO_A_CUENTA, 0) - ISNULL(IMPORTE_PAGO_A_CUENTA_IMPUTADO, 0)", numero, fecha_desde, fecha_hasta, tipo_moneda, numero_unidad_negocio)
    End Function
End Class

''' <summary>
''' The companies (TABLA_CUITS): one row per CUIT, keyed by REGISTRO, holding the company's
''' identity, fiscal data and its per-company settings. Each SELECT_X reads column X of one
''' company; a missing company or a NULL column gives the type's empty value.
''' </summary>
Public Class oTABLA_CUITS

    ''' <summary>
    ''' The SQL in this class writes TABLA_CUITS out literally, so changing this constant alone does
    ''' not change the table any method here reads or writes.
    ''' </summary>
    Public Const TABLE_NAME As String = "TABLA_CUITS"

    ''' <summary>
    ''' Reads column columna of the company with that REGISTRO and returns the raw value, or
    ''' DBNull.Value both when no row matches and when the column is NULL. Each SELECT_X therefore
    ''' needs only one DBNull test. Callers cannot tell "no company" from "empty column"; use EXISTE
    ''' for that. columna is pasted into the SQL text, so it must be an actual column name of
    ''' TABLA_CUITS, or the command throws a SqlException.
    ''' </summary>
    Private Shared Function CAMPO(ByVal registro_cuit As Integer, ByVal columna As String) As Object
        ' Each call opens and disposes its own connection. That connection is not part of any
        ' SqlTransaction passed to INSERT, UPDATE or DELETE.
        Using cn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            cn.Open()
            Using cmd As New SqlClient.SqlCommand("SELECT " & columna & " FROM TABLA_CUITS WHERE REGISTRO = @REGISTRO", cn)
                cmd.Parameters.AddWithValue("@REGISTRO", registro_cuit)
                ' ExecuteScalar gives Nothing when the WHERE matches no row and DBNull.Value when
                ' the row exists but the column is NULL.
                Dim v As Object = cmd.ExecuteScalar()
                ' Folding Nothing into DBNull.Value keeps a single "empty" sentinel for every
                ' SELECT_X, which all test only DBNull.
                If v Is Nothing Then Return DBNull.Value
                Return v
            End Using
        End Using
    End Function

    ''' <summary>
    ''' Writes one column of one company on a fresh connection, so the change is committed at once
    ''' and independently of any transaction. If no row has that REGISTRO, zero rows are updated and
    ''' no error is raised. columna is pasted into the SQL text, so it must be a real column name.
    ''' </summary>
    Private Shared Sub ACTUALIZAR_CAMPO(ByVal registro_cuit As Integer, ByVal columna As String, ByVal valor As Object)
        Using cn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            cn.Open()
            Using cmd As New SqlClient.SqlCommand("UPDATE TABLA_CUITS SET " & columna & " = @VALOR WHERE REGISTRO = @REGISTRO", cn)
                ' AddWithValue infers the SQL type from the .NET type of valor. A Nothing has no
                ' type, so it is replaced by DBNull.Value and stored as SQL NULL. Example:
                ' UPDATE_FE_CERTIFICADO_X509(r, Nothing) clears the certificate column.
                cmd.Parameters.AddWithValue("@VALOR", If(valor, DBNull.Value))
                cmd.Parameters.AddWithValue("@REGISTRO", registro_cuit)
                cmd.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' Counts every row, whether ACTIVO is set or not.
    ''' </summary>
    Public Shared Function SELECT_COUNT() As Integer
        Using cn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            cn.Open()
            Using cmd As New SqlClient.SqlCommand("SELECT COUNT(*) FROM TABLA_CUITS", cn)
                Return CInt(cmd.ExecuteScalar())
            End Using
        End Using
    End Function

    ''' <summary>
    ''' True when at least one row has this REGISTRO. REGISTRO is the primary key, so the count is 0
    ''' or 1.
    ''' </summary>
    Public Shared Function EXISTE(ByVal registro_cuit As Integer) As Boolean
        Using cn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            cn.Open()
            Using cmd As New SqlClient.SqlCommand("SELECT COUNT(*) FROM TABLA_CUITS WHERE REGISTRO = @REGISTRO", cn)
                cmd.Parameters.AddWithValue("@REGISTRO", registro_cuit)
                Return CInt(cmd.ExecuteScalar()) > 0
            End Using
        End Using
    End Function

    ''' <summary>True when a company has that CUIT (dashes ignored).</summary>
    Public Shared Function EXISTE(ByVal cuit As String) As Boolean
        ' Relies on SELECT_REGISTRO_CUIT returning 0 for "not found", so a row whose REGISTRO were
        ' 0 would read as absent. INSERT never produces 0, because it starts numbering at 1.
        Return SELECT_REGISTRO_CUIT(cuit) <> 0
    End Function

    ''' <summary>REGISTRO of the company with that CUIT (dashes ignored), 0 when there is none.</summary>
    Public Shared Function SELECT_REGISTRO_CUIT(ByVal cuit As String) As Integer
        ' Nothing becomes "", dashes are removed and surrounding blanks trimmed. Example: "
        ' 12-34567890-1 " becomes "12345678901", which then matches a stored "12-34567890-1" or
        ' "12345678901".
        Dim limpio As String = If(cuit, "").Replace("-", "").Trim
        Using cn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            cn.Open()
            ' The stored CUIT has its dashes stripped on the server side too, so either way of
            ' writing it matches. CREATE puts no unique constraint on CUIT, so several rows may
            ' share one. TOP 1 with ORDER BY REGISTRO then returns the lowest REGISTRO.
            Using cmd As New SqlClient.SqlCommand("SELECT TOP 1 REGISTRO FROM TABLA_CUITS WHERE REPLACE(CUIT, '-', '') = @CUIT ORDER BY REGISTRO", cn)
                cmd.Parameters.AddWithValue("@CUIT", limpio)
                Dim v As Object = cmd.ExecuteScalar()
                ' No matching row gives Nothing from ExecuteScalar; both that and a NULL map to 0,
                ' the "not found" value EXISTE tests.
                If v Is Nothing OrElse v Is DBNull.Value Then Return 0
                Return CInt(v)
            End Using
        End Using
    End Function

    ''' <summary>The company's address line as stored (DOMICILIO).</summary>
    Public Shared Function SELECT_DOMICILIO(ByVal registro_cuit As Integer) As String
        ' Returns "" when there is no such company or DOMICILIO is NULL.
        Dim v As Object = CAMPO(registro_cuit, "DOMICILIO")
        Return If(v Is DBNull.Value, "", CStr(v))
    End Function

    ''' <summary>The company's second address line as stored (DOMICILIO2).</summary>
    Public Shared Function SELECT_DOMICILIO2(ByVal registro_cuit As Integer) As String
        ' Returns "" when there is no such company or DOMICILIO2 is NULL.
        Dim v As Object = CAMPO(registro_cuit, "DOMICILIO2")
        Return If(v Is DBNull.Value, "", CStr(v))
    End Function

    ''' <summary>
    ''' The company's full address: DOMICILIO and DOMICILIO2 when they are stored; otherwise street,
    ''' number, floor and flat, then postal code and town.
    ''' </summary>
    Public Shared Function SELECT_DIRECCION_EMPRESA(ByVal registro_cuit As Integer) As String
        ' Each SELECT_X below runs its own query on its own connection, so building one address
        ' costs several round trips. The two free-text lines take priority over the structured
        ' fields.
        Dim linea1 As String = SELECT_DOMICILIO(registro_cuit).Trim
        Dim linea2 As String = SELECT_DOMICILIO2(registro_cuit).Trim
        If linea1 = "" Then
            ' Street and house number are joined with one space after blank parts are dropped, so
            ' an empty number does not leave a trailing space. Example: CALLE "SAN MARTIN" and
            ' NUMERO_CASA "" give "SAN MARTIN".
            linea1 = String.Join(" ", {SELECT_CALLE(registro_cuit).Trim, SELECT_NUMERO_CASA(registro_cuit).Trim}.Where(Function(p) p <> ""))
            ' Floor and flat are appended with the labels " Piso " and " Dpto " only when
            ' non-blank. Example: PISO "2" and DPTO "B" turn "SAN MARTIN" into "SAN MARTIN Piso 2
            ' Dpto B".
            If SELECT_TABLA_CUITS_PISO(registro_cuit).Trim <> "" Then linea1 &= " Piso " & SELECT_TABLA_CUITS_PISO(registro_cuit).Trim
            If SELECT_DPTO(registro_cuit).Trim <> "" Then linea1 &= " Dpto " & SELECT_DPTO(registro_cuit).Trim
        End If
        ' The outer Trim removes the joining space when either part is empty. Example: CP "" and
        ' LOCALIDAD "POSADAS" give " POSADAS", which trims to "POSADAS". CP "3300" with the same
        ' town gives "3300 POSADAS".
        If linea2 = "" Then linea2 = (SELECT_CP(registro_cuit).Trim & " " & SELECT_LOCALIDAD(registro_cuit).Trim).Trim
        ' The " - " separator is used only when both lines have text. With the values above the
        ' result is "SAN MARTIN Piso 2 Dpto B - 3300 POSADAS". For an unknown REGISTRO every part
        ' reads "" and the result is "".
        If linea2 = "" Then Return linea1
        If linea1 = "" Then Return linea2
        Return linea1 & " - " & linea2
    End Function

    ''' <summary>Town and province name, e.g. "POSADAS, MISIONES".</summary>
    Public Shared Function SELECT_LOCALIDAD_PROVINCIA(ByVal registro_cuit As Integer) As String
        ' A NULL CODIGO_PROVINCIA reaches the province lookup as 0, since SELECT_CODIGO_PROVINCIA
        ' maps NULL to 0S.
        Dim provincia As String = oTIPOS_PROVINCIA.SELECT_NOMBRE(SELECT_CODIGO_PROVINCIA(registro_cuit))
        ' When the province lookup gives "", only the town is returned, with no trailing comma.
        If provincia = "" Then Return SELECT_LOCALIDAD(registro_cuit)
        Return SELECT_LOCALIDAD(registro_cuit) & ", " & provincia
    End Function

    ''' <summary>
    ''' The company's certificate for electronic invoicing (PKCS#12 stored in FE_CERTIFICADO_X509,
    ''' opened with FE_PASSWORD_CERTIFICADO_X509); Nothing when none is loaded.
    ''' </summary>
    Public Shared Function SELECT_FE_CERTIFICADO_X509(ByVal registro_cuit As Integer) As System.Security.Cryptography.X509Certificates.X509Certificate2
        ' FE_CERTIFICADO_X509 is an IMAGE column, which ADO.NET returns as a Byte array;
        ' DirectCast relies on that.
        Dim v As Object = CAMPO(registro_cuit, "FE_CERTIFICADO_X509")
        If v Is DBNull.Value OrElse v Is Nothing Then Return Nothing
        Dim datos() As Byte = DirectCast(v, Byte())
        ' A stored zero-length array counts as "no certificate", the same as NULL.
        If datos.Length = 0 Then Return Nothing
        ' The password comes from a second query on another connection; a NULL password becomes
        ' "". A wrong password or bytes that are not a valid PKCS#12 make the X509Certificate2
        ' constructor throw, rather than return Nothing.
        Return New System.Security.Cryptography.X509Certificates.X509Certificate2(datos, SELECT_FE_PASSWORD_CERTIFICADO_X509(registro_cuit))
    End Function

    ''' <summary>
    ''' Sets ACTIVO on its own connection, committed immediately. No method in this class filters by
    ''' ACTIVO, so an inactive company is still found and read like any other.
    ''' </summary>
    Public Shared Sub UPDATE_ACTIVAR(ByVal registro_cuit As Integer)
        ACTUALIZAR_CAMPO(registro_cuit, "ACTIVO", True)
    End Sub

    ''' <summary>
    ''' Clears ACTIVO but keeps the row, so every SELECT_X still returns its data; DELETE is what
    ''' removes the company.
    ''' </summary>
    Public Shared Sub UPDATE_DESACTIVAR(ByVal registro_cuit As Integer)
        ACTUALIZAR_CAMPO(registro_cuit, "ACTIVO", False)
    End Sub


    ''' <summary>
    ''' The 30 identity and address columns shared by INSERT and UPDATE. The names serve three
    ''' purposes: the column list, the "@" parameter names and the SET clause. PARAMETROS_DATOS
    ''' pairs names with values by index, so the order here must match the value arrays built in
    ''' INSERT and UPDATE. It does not follow the order of the Campos enum, for example
    ''' TIPO_INGRESOS_BRUTOS third here versus after NUMERO_INGRESOS_BRUTOS there.
    ''' </summary>
    Private Shared ReadOnly COLUMNAS_DATOS() As String = {"NOMBRE", "CONDICION_IVA", "TIPO_INGRESOS_BRUTOS", "CUIT", "NUMERO_INSCRIPCION_RPC", "NUMERO_INGRESOS_BRUTOS", "FECHA_INICIO_ACTIVIDAD", "ACTIVIDAD", "DOMICILIO", "DOMICILIO2", "CALLE", "NUMERO_CASA", "PISO", "DPTO", "SECTOR", "TORRE", "MANZANA", "LOCALIDAD", "CP", "CODIGO_PROVINCIA", "TIPO_PERSONA", "LEYENDA_FACTURA1", "LEYENDA_FACTURA2", "LEYENDA_CONTACTO1", "LEYENDA_CONTACTO2", "LEYENDA_OTROS1", "LEYENDA_OBLIGADA_FACTURA_A", "NUMERO_OPERADOR_INYM", "NUMERO_CBU", "ALIAS_CBU"}

    ''' <summary>
    ''' Adds one parameter per entry of COLUMNAS_DATOS, named "@" plus the column, taking valores at
    ''' the same index. valores must have at least 30 items, or the loop throws
    ''' IndexOutOfRangeException; extra items are ignored. Nothing becomes SQL NULL. The SQL type is
    ''' inferred from each value's .NET type, for example Short as smallint, Byte as tinyint and
    ''' Date as datetime.
    ''' </summary>
    Private Shared Sub PARAMETROS_DATOS(ByVal cmd As SqlClient.SqlCommand, ByVal valores() As Object)
        For i As Integer = 0 To COLUMNAS_DATOS.Length - 1
            cmd.Parameters.AddWithValue("@" & COLUMNAS_DATOS(i), If(valores(i), DBNull.Value))
        Next
    End Sub

    ''' <summary>
    ''' Adds a company with the next free REGISTRO and returns it. It starts active, with 2 decimals
    ''' for prices and quantities, no electronic invoicing environment and the weighable-barcode
    ''' settings the upgrade steps give every company (prefix 20, PLU of 5 digits, 2 decimals).
    ''' </summary>
    Public Shared Function INSERT(ByVal trs As SqlClient.SqlTransaction, ByVal nombre As String, ByVal condicion_iva As TiposCondicionIvaEmpresasENUM, ByVal tipo_ingresos_brutos As TiposRegimenIngresosBrutosENUM, ByVal cuit As String, ByVal numero_inscripcion_rpc As String, ByVal numero_ingresos_brutos As String, ByVal fecha_inicio_actividad As Date, ByVal actividad As String, ByVal domicilio As String, ByVal domicilio2 As String, ByVal calle As String, ByVal numero_casa As String, ByVal piso As String, ByVal dpto As String, ByVal sector As String, ByVal torre As String, ByVal manzana As String, ByVal localidad As String, ByVal cp As String, ByVal codigo_provincia As Short, ByVal tipo_persona As TiposPersonaEnum, ByVal leyenda_factura1 As String, ByVal leyenda_factura2 As String, ByVal leyenda_contacto1 As String, ByVal leyenda_contacto2 As String, ByVal leyenda_otros1 As String, ByVal leyenda_obligada_factura_a As String, ByVal numero_operador_inym As String, ByVal numero_cbu As String, ByVal alias_cbu As String, ByVal logotipo As Byte()) As Integer
        ' Must run on the caller's transaction, so the new row is committed or rolled back with
        ' the rest of the caller's work.
        Dim registro As Integer
        ' The next number is the current highest plus one; an empty table yields 1. Gaps are not
        ' reused. Example: with rows 1, 2 and 5 the new company gets 6. If row 5 is later deleted,
        ' the next INSERT gives 5 again.
        Using cmd As New SqlClient.SqlCommand("SELECT ISNULL(MAX(REGISTRO), 0) + 1 FROM TABLA_CUITS", trs.Connection, trs)
            registro = CInt(cmd.ExecuteScalar())
        End Using
        ' Example with the first two names: lista is "NOMBRE, CONDICION_IVA" and parametros is
        ' "@NOMBRE, @CONDICION_IVA". The leading "@" covers the first name and the ", @" separator
        ' covers every later one.
        Dim lista As String = String.Join(", ", COLUMNAS_DATOS)
        Dim parametros As String = "@" & String.Join(", @", COLUMNAS_DATOS)
        ' The column list and the VALUES list are matched by position. The literals 2, 2, 0, 1
        ' line up with DECIMALES_CANTIDAD, DECIMALES_PRECIO, FE_TIPO_WEBSERVICE and ACTIVO, so
        ' adding a column means inserting it at the same place in both lists. Columns left out,
        ' such as TIPO_FORMATO_LIBRO_IVA, take their CREATE default or NULL.
        Using cmd As New SqlClient.SqlCommand("INSERT INTO TABLA_CUITS (REGISTRO, " & lista & ", LOGOTIPO, DECIMALES_CANTIDAD, DECIMALES_PRECIO, FE_TIPO_WEBSERVICE, ACTIVO, F_ALTA, USUARIO, PREFIJO_CODIGO_PESABLES, LONGITUD_CODIGO_PESABLES, DECIMALES_CODIGOS_PESABLES) VALUES (@REGISTRO, " & parametros & ", @LOGOTIPO, 2, 2, 0, 1, @F_ALTA, @USUARIO, @PREFIJO_CODIGO_PESABLES, @LONGITUD_CODIGO_PESABLES, @DECIMALES_CODIGOS_PESABLES)", trs.Connection, trs)
            cmd.Parameters.AddWithValue("@REGISTRO", registro)
            ' Same order as COLUMNAS_DATOS. CByte requires each enum value to lie between 0 and
            ' 255, or it throws OverflowException before anything is written.
            PARAMETROS_DATOS(cmd, New Object() {nombre, CByte(condicion_iva), CByte(tipo_ingresos_brutos), cuit, numero_inscripcion_rpc, numero_ingresos_brutos, fecha_inicio_actividad, actividad, domicilio, domicilio2, calle, numero_casa, piso, dpto, sector, torre, manzana, localidad, cp, codigo_provincia, CByte(tipo_persona), leyenda_factura1, leyenda_factura2, leyenda_contacto1, leyenda_contacto2, leyenda_otros1, leyenda_obligada_factura_a, numero_operador_inym, numero_cbu, alias_cbu})
            ' The parameter is typed explicitly as Image so that a Nothing logo still goes out as
            ' a typed NULL for the IMAGE column. CObj gives both branches of If the common type
            ' Object.
            cmd.Parameters.Add("@LOGOTIPO", SqlDbType.Image).Value = If(logotipo Is Nothing, CObj(DBNull.Value), CObj(logotipo))
            ' F_ALTA takes the clock of the machine running this code, not the database server's.
            cmd.Parameters.AddWithValue("@F_ALTA", Now)
            cmd.Parameters.AddWithValue("@USUARIO", mDB.USUARIO)
            ' The prefix is sent as text because PREFIJO_CODIGO_PESABLES is NVARCHAR(2). Length
            ' and decimals are sent as Byte to match their TINYINT columns.
            cmd.Parameters.AddWithValue("@PREFIJO_CODIGO_PESABLES", "20")
            cmd.Parameters.AddWithValue("@LONGITUD_CODIGO_PESABLES", CByte(5))
            cmd.Parameters.AddWithValue("@DECIMALES_CODIGOS_PESABLES", CByte(2))
            cmd.ExecuteNonQuery()
        End Using
        ' The number is final only if the caller commits trs. After a rollback, the same number is
        ' handed out again by the next INSERT.
        Return registro
    End Function

    ''' <summary>Rewrites the company's identity and address data.</summary>
    Public Shared Sub UPDATE(ByVal trs As SqlClient.SqlTransaction, ByVal registro As Integer, ByVal nombre As String, ByVal condicion_iva As TiposCondicionIvaEmpresasENUM, ByVal tipo_ingresos_brutos As TiposRegimenIngresosBrutosENUM, ByVal cuit As String, ByVal numero_inscripcion_rpc As String, ByVal numero_ingresos_brutos As String, ByVal fecha_inicio_actividad As Date, ByVal actividad As String, ByVal domicilio As String, ByVal domicilio2 As String, ByVal calle As String, ByVal numero_casa As String, ByVal piso As String, ByVal dpto As String, ByVal sector As String, ByVal torre As String, ByVal manzana As String, ByVal localidad As String, ByVal cp As String, ByVal codigo_provincia As Short, ByVal tipo_persona As TiposPersonaEnum, ByVal leyenda_factura1 As String, ByVal leyenda_factura2 As String, ByVal leyenda_contacto1 As String, ByVal leyenda_contacto2 As String, ByVal leyenda_otros1 As String, ByVal leyenda_obligada_factura_a As String, ByVal numero_operador_inym As String, ByVal numero_cbu As String, ByVal alias_cbu As String)
        ' Builds "NOMBRE = @NOMBRE, CONDICION_IVA = @CONDICION_IVA, …" from the same array. Any
        ' column outside COLUMNAS_DATOS is left untouched, such as LOGOTIPO, the settings, ACTIVO
        ' and F_ALTA.
        Dim asignaciones As String = String.Join(", ", COLUMNAS_DATOS.Select(Function(c) c & " = @" & c))
        ' F_MODI and USUARIO are refreshed while F_ALTA keeps its INSERT value. A REGISTRO with no
        ' row updates nothing and raises no error.
        Using cmd As New SqlClient.SqlCommand("UPDATE TABLA_CUITS SET " & asignaciones & ", F_MODI = @F_MODI, USUARIO = @USUARIO WHERE REGISTRO = @REGISTRO", trs.Connection, trs)
            ' Same order as COLUMNAS_DATOS and as the array in INSERT; the enums go through CByte,
            ' with the same 0–255 limit.
            PARAMETROS_DATOS(cmd, New Object() {nombre, CByte(condicion_iva), CByte(tipo_ingresos_brutos), cuit, numero_inscripcion_rpc, numero_ingresos_brutos, fecha_inicio_actividad, actividad, domicilio, domicilio2, calle, numero_casa, piso, dpto, sector, torre, manzana, localidad, cp, codigo_provincia, CByte(tipo_persona), leyenda_factura1, leyenda_factura2, leyenda_contacto1, leyenda_contacto2, leyenda_otros1, leyenda_obligada_factura_a, numero_operador_inym, numero_cbu, alias_cbu})
            ' Uses the local clock, like F_ALTA in INSERT.
            cmd.Parameters.AddWithValue("@F_MODI", Now)
            cmd.Parameters.AddWithValue("@USUARIO", mDB.USUARIO)
            cmd.Parameters.AddWithValue("@REGISTRO", registro)
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    ''' <summary>
    ''' Runs in the caller's transaction and removes the row outright. After a commit, every
    ''' SELECT_X for this REGISTRO returns its empty value. If it was the highest REGISTRO, INSERT
    ''' will reuse the number.
    ''' </summary>
    Public Shared Sub DELETE(ByVal trs As SqlClient.SqlTransaction, ByVal registro As Integer)
        Using cmd As New SqlClient.SqlCommand("DELETE FROM TABLA_CUITS WHERE REGISTRO = @REGISTRO", trs.Connection, trs)
            cmd.Parameters.AddWithValue("@REGISTRO", registro)
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    ''' <summary>The columns of TABLA_CUITS.</summary>
    Public Enum Campos
        ''' <summary>
        ''' Members count up from REGISTRO = 0 in declaration order, so inserting a member renumbers
        ''' every one after it. Any code that stores or compares these numbers depends on this
        ''' order.
        ''' </summary>
        REGISTRO
        NOMBRE
        CONDICION_IVA
        CUIT
        NUMERO_INSCRIPCION_RPC
        NUMERO_INGRESOS_BRUTOS
        TIPO_INGRESOS_BRUTOS
        FECHA_INICIO_ACTIVIDAD
        ACTIVIDAD
        DOMICILIO
        DOMICILIO2
        CALLE
        NUMERO_CASA
        PISO
        DPTO
        SECTOR
        TORRE
        MANZANA
        LOCALIDAD
        CP
        CODIGO_PROVINCIA
        TIPO_PERSONA
        LEYENDA_FACTURA1
        LEYENDA_FACTURA2
        LEYENDA_CONTACTO1
        LEYENDA_CONTACTO2
        LEYENDA_OTROS1
        DECIMALES_CANTIDAD
        DECIMALES_PRECIO
        FE_TIPO_WEBSERVICE
        FE_MAIL_SMTP_MAIL
        FE_MAIL_SMTP_USER_NAME
        FE_MAIL_SMTP_PASSWORD
        FE_MAIL_SMTP_HOST
        FE_MAIL_SMTP_PORT
        FE_MAIL_SMTP_ENABLE_SSL
        FE_MAIL_SMTP_MENSAJE_SUBJECT
        FE_MAIL_SMTP_MENSAJE_BODY
        FE_PASSWORD_CERTIFICADO_X509
        FE_CERTIFICADO_X509
        FE_TRIPLICADO
        FE_FECHA_COMPROBANTES
        FE_FECHA_FECHA_COMPROBANTES
        LONGITUD_DESCRIPCION_ITEM
        FORMATO_COMPROBANTES_A
        FORMATO_COMPROBANTES_B
        FORMATO_COMPROBANTES_C
        FORMATO_REMITOS_R
        FORMATO_REMITOS_X
        TIPO_CONTROL_FACTURACION_REMITOS
        TIPO_CONTROL_FACTURACION_RECEPCION_COMPRA
        MAIL_ESTUDIO_CONTABLE
        PEDIR_DATOS_TRANSPORTE_REMITOS_VENTA
        LICENCIA_SERIAL
        PREFIJO_CODIGO_PESABLES
        LONGITUD_CODIGO_PESABLES
        DIAS_VIGENCIA_PRESUPUESTO
        NUMERO_OPERADOR_INYM
        CODIGO_ITEM_HOJA_VERDE
        CODIGO_LISTA_PRECIOS_TIQUES
        CODIGO_LISTA_PRECIOS_FACTURAS_A
        CODIGO_LISTA_PRECIOS_FACTURAS_B
        LEYENDA_VENTA_CUENTA_CORRIENTE
        AJUSTAR_TOTAL_FACTURAS_A
        IMPRIMIR_CONSTANCIA_VENTA_CTACTE
        HABILITA_REGISTRO_COSTOS
        REGISTRO_CUENTA_COSTO_MERCADERIA_VENDIDA
        SOLICITAR_DESTINO_COSTO_FACTURA_COMPRA
        VENTA_CUENTA_CORRIENTE_LIMITADA
        DECIMALES_PRECIO_VENTA_DESATENDIDO
        CODIGO_ITEM_NUMERICO
        LONGITUD_CODIGO_ITEM_NUMERICO
        CODIGO_ITEM_AUTOMATICO
        IVA_DECRETO_567_2019
        TIPO_FORMATO_LIBRO_IVA
        LOGOTIPO
        NUMERO_CBU
        ALIAS_CBU
        NUMERO_RETENCION_AFIP
        FIRMA_DIGITAL_RECIBOS
        SEGURIDAD_PASSWORD_OBLIGATORIO
        FECHA_CONTABLE
        COPIAS_TIQUES_BASCULA
        ACTIVO
        F_ALTA
        F_MODI
        USUARIO
        CODIGO_CUENTA_COSTOS
        CODIGO_ITEM_CANCHADA
        CODIGO_LISTA_PRECIOS_DISTRIBUIDORA
        CONTRASENA_CAJAS
        DECIMALES_CODIGOS_PESABLES
        FIRMA_DIGITAL_ORDENES_PAGO
        IMPRIMIR_TIQUE_CTACTE
        LEYENDA_OBLIGADA_FACTURA_A
        TIPO_DATO_CODIGO_PESABLES
        TIPO_ACTUALIZACION_STOCK
    End Enum

    ''' <summary>
    ''' Creates the table inside the caller's transaction; it throws if TABLA_CUITS already exists.
    ''' Only REGISTRO, CUIT and the defaulted DECIMALES_CANTIDAD, DECIMALES_PRECIO,
    ''' FE_TIPO_WEBSERVICE and ACTIVO are NOT NULL. That is why every SELECT_X handles DBNull.
    ''' REGISTRO is the clustered primary key without IDENTITY, so INSERT computes it. CUIT has no
    ''' unique constraint. NVARCHAR(13) fits a CUIT written with dashes (2 + 1 + 8 + 1 + 1
    ''' characters). PREFIJO_CODIGO_PESABLES NVARCHAR(2) fits INSERT's "20" exactly.
    ''' </summary>
    Public Shared Sub [CREATE](ByVal trs As SqlClient.SqlTransaction)
        Using cmd As New SqlClient.SqlCommand("CREATE TABLE TABLA_CUITS (REGISTRO INT NOT NULL, NOMBRE NVARCHAR(100), CONDICION_IVA INT, CUIT NVARCHAR(13) NOT NULL, NUMERO_INSCRIPCION_RPC NVARCHAR(50), NUMERO_INGRESOS_BRUTOS NVARCHAR(50), TIPO_INGRESOS_BRUTOS SMALLINT, FECHA_INICIO_ACTIVIDAD DATETIME, ACTIVIDAD NVARCHAR(50), DOMICILIO NVARCHAR(50), DOMICILIO2 NVARCHAR(50), CALLE NVARCHAR(50), NUMERO_CASA NVARCHAR(10), PISO NVARCHAR(10), DPTO NVARCHAR(10), SECTOR NVARCHAR(10), TORRE NVARCHAR(10), MANZANA NVARCHAR(10), LOCALIDAD NVARCHAR(50), CP NVARCHAR(10), CODIGO_PROVINCIA SMALLINT, TIPO_PERSONA TINYINT, LEYENDA_FACTURA1 NVARCHAR(50), LEYENDA_FACTURA2 NVARCHAR(50), LEYENDA_CONTACTO1 NVARCHAR(50), LEYENDA_CONTACTO2 NVARCHAR(50), LEYENDA_OTROS1 NVARCHAR(50), DECIMALES_CANTIDAD TINYINT NOT NULL DEFAULT 2, DECIMALES_PRECIO TINYINT NOT NULL DEFAULT 2, FE_TIPO_WEBSERVICE TINYINT NOT NULL DEFAULT 0, FE_MAIL_SMTP_MAIL NVARCHAR(50), FE_MAIL_SMTP_USER_NAME NVARCHAR(50), FE_MAIL_SMTP_PASSWORD NVARCHAR(50), FE_MAIL_SMTP_HOST NVARCHAR(50), FE_MAIL_SMTP_PORT SMALLINT, FE_MAIL_SMTP_ENABLE_SSL BIT, FE_MAIL_SMTP_MENSAJE_SUBJECT NVARCHAR(255), FE_MAIL_SMTP_MENSAJE_BODY NVARCHAR(MAX), FE_PASSWORD_CERTIFICADO_X509 NVARCHAR(50), FE_CERTIFICADO_X509 IMAGE, FE_TRIPLICADO BIT, FE_FECHA_COMPROBANTES DATE, FE_FECHA_FECHA_COMPROBANTES DATE, LONGITUD_DESCRIPCION_ITEM SMALLINT, FORMATO_COMPROBANTES_A NVARCHAR(MAX), FORMATO_COMPROBANTES_B NVARCHAR(MAX), FORMATO_COMPROBANTES_C NVARCHAR(MAX), FORMATO_REMITOS_R NVARCHAR(MAX), FORMATO_REMITOS_X NVARCHAR(MAX), TIPO_CONTROL_FACTURACION_REMITOS TINYINT, TIPO_CONTROL_FACTURACION_RECEPCION_COMPRA TINYINT, MAIL_ESTUDIO_CONTABLE NVARCHAR(255), PEDIR_DATOS_TRANSPORTE_REMITOS_VENTA BIT, LICENCIA_SERIAL NVARCHAR(50), PREFIJO_CODIGO_PESABLES NVARCHAR(2), LONGITUD_CODIGO_PESABLES TINYINT, DIAS_VIGENCIA_PRESUPUESTO SMALLINT, NUMERO_OPERADOR_INYM NVARCHAR(10), CODIGO_ITEM_HOJA_VERDE NVARCHAR(12), CODIGO_LISTA_PRECIOS_TIQUES INT, CODIGO_LISTA_PRECIOS_FACTURAS_A REAL, CODIGO_LISTA_PRECIOS_FACTURAS_B REAL, LEYENDA_VENTA_CUENTA_CORRIENTE NVARCHAR(50), AJUSTAR_TOTAL_FACTURAS_A BIT, IMPRIMIR_CONSTANCIA_VENTA_CTACTE BIT, HABILITA_REGISTRO_COSTOS BIT, REGISTRO_CUENTA_COSTO_MERCADERIA_VENDIDA INT, SOLICITAR_DESTINO_COSTO_FACTURA_COMPRA BIT, VENTA_CUENTA_CORRIENTE_LIMITADA BIT, DECIMALES_PRECIO_VENTA_DESATENDIDO TINYINT, CODIGO_ITEM_NUMERICO BIT, LONGITUD_CODIGO_ITEM_NUMERICO TINYINT, CODIGO_ITEM_AUTOMATICO BIT, IVA_DECRETO_567_2019 BIT, TIPO_FORMATO_LIBRO_IVA TINYINT DEFAULT 1, LOGOTIPO IMAGE, NUMERO_CBU NVARCHAR(22), ALIAS_CBU NVARCHAR(255), NUMERO_RETENCION_AFIP INT, FIRMA_DIGITAL_RECIBOS IMAGE, SEGURIDAD_PASSWORD_OBLIGATORIO BIT, FECHA_CONTABLE NVARCHAR(7), COPIAS_TIQUES_BASCULA TINYINT, ACTIVO BIT NOT NULL DEFAULT 1, F_ALTA DATETIME, F_MODI DATETIME, USUARIO NVARCHAR(50), CODIGO_CUENTA_COSTOS NVARCHAR(14), CODIGO_ITEM_CANCHADA NVARCHAR(12), CODIGO_LISTA_PRECIOS_DISTRIBUIDORA INT, CONTRASENA_CAJAS NVARCHAR(50), DECIMALES_CODIGOS_PESABLES TINYINT, FIRMA_DIGITAL_ORDENES_PAGO IMAGE, LEYENDA_OBLIGADA_FACTURA_A NVARCHAR(50), TIPO_DATO_CODIGO_PESABLES TINYINT, TIPO_ACTUALIZACION_STOCK TINYINT, CONSTRAINT PK_TABLA_CUITS PRIMARY KEY CLUSTERED (REGISTRO))", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    ''' <summary>
    ''' "" both for a NULL name and for an unknown REGISTRO; EXISTE tells the two apart.
    ''' </summary>
    Public Shared Function SELECT_NOMBRE(ByVal registro_cuit As Integer) As String
        Dim v As Object = CAMPO(registro_cuit, "NOMBRE")
        If v Is DBNull.Value Then Return ""
        Return CStr(v)
    End Function

    ''' <summary>
    ''' Returned exactly as stored, with or without dashes. Compare CUITs through
    ''' SELECT_REGISTRO_CUIT, which ignores dashes, rather than by comparing strings directly.
    ''' </summary>
    Public Shared Function SELECT_CUIT(ByVal registro_cuit As Integer) As String
        Dim v As Object = CAMPO(registro_cuit, "CUIT")
        If v Is DBNull.Value Then Return ""
        Return CStr(v)
    End Function

    ''' <summary>
    ''' 0 for NULL or an unknown company. This value feeds the province lookup in
    ''' SELECT_LOCALIDAD_PROVINCIA.
    ''' </summary>
    Public Shared Function SELECT_CODIGO_PROVINCIA(ByVal registro_cuit As Integer) As Short
        Dim v As Object = CAMPO(registro_cuit, "CODIGO_PROVINCIA")
        If v Is DBNull.Value Then Return 0S
        Return CShort(v)
    End Function

    Public Shared Function SELECT_LOCALIDAD(ByVal registro_cuit As Integer) As String
        Dim v As Object = CAMPO(registro_cuit, "LOCALIDAD")
        If v Is DBNull.Value Then Return ""
        Return CStr(v)
    End Function

    Public Shared Function SELECT_CALLE(ByVal registro_cuit As Integer) As String
        Dim v As Object = CAMPO(registro_cuit, "CALLE")
        If v Is DBNull.Value Then Return ""
        Return CStr(v)
    End Function

    ''' <summary>
    ''' Returns the raw INT column, not the enum INSERT takes. New rows hold CByte of that enum, so
    ''' values fall in 0–255.
    ''' </summary>
    Public Shared Function SELECT_CONDICION_IVA(ByVal registro_cuit As Integer) As Integer
        Dim v As Object = CAMPO(registro_cuit, "CONDICION_IVA")
        If v Is DBNull.Value Then Return 0
        Return CInt(v)
    End Function

    ''' <summary>
    ''' The column is NOT NULL DEFAULT 0 and INSERT writes 0, so the DBNull branch is reached only
    ''' for an unknown REGISTRO.
    ''' </summary>
    Public Shared Function SELECT_FE_TIPO_WEBSERVICE(ByVal registro_cuit As Integer) As Byte
        Dim v As Object = CAMPO(registro_cuit, "FE_TIPO_WEBSERVICE")
        If v Is DBNull.Value Then Return CByte(0)
        Return CByte(v)
    End Function

    Public Shared Function SELECT_FE_MAIL_SMTP_MAIL(ByVal registro_cuit As Integer) As String
        Dim v As Object = CAMPO(registro_cuit, "FE_MAIL_SMTP_MAIL")
        If v Is DBNull.Value Then Return ""
        Return CStr(v)
    End Function

    ''' <summary>
    ''' Unlike most getters, NULL maps to Integer.MinValue rather than 0, so a stored 0 stays a real
    ''' code. Callers must test for MinValue to detect "none".
    ''' </summary>
    Public Shared Function SELECT_CODIGO_LISTA_PRECIOS_TIQUES(ByVal registro_cuit As Integer) As Integer
        Dim v As Object = CAMPO(registro_cuit, "CODIGO_LISTA_PRECIOS_TIQUES")
        If v Is DBNull.Value Then Return Integer.MinValue
        Return CInt(v)
    End Function

    ''' <summary>
    ''' Reads column HABILITA_REGISTRO_COSTOS, the same one UPDATE_HABILITAR_REGISTRO_COSTOS writes,
    ''' despite the longer method name.
    ''' </summary>
    Public Shared Function SELECT_HABILITAR_REGISTRO_COSTOS(ByVal registro_cuit As Integer) As Boolean
        Dim v As Object = CAMPO(registro_cuit, "HABILITA_REGISTRO_COSTOS")
        If v Is DBNull.Value Then Return False
        Return CBool(v)
    End Function

    ''' <summary>
    ''' Reads FE_MAIL_SMTP_USER_NAME; the method name drops the underscore.
    ''' </summary>
    Public Shared Function SELECT_FE_MAIL_SMTP_USERNAME(ByVal registro_cuit As Integer) As String
        Dim v As Object = CAMPO(registro_cuit, "FE_MAIL_SMTP_USER_NAME")
        If v Is DBNull.Value Then Return ""
        Return CStr(v)
    End Function

    Public Shared Function SELECT_FE_MAIL_SMTP_HOST(ByVal registro_cuit As Integer) As String
        Dim v As Object = CAMPO(registro_cuit, "FE_MAIL_SMTP_HOST")
        If v Is DBNull.Value Then Return ""
        Return CStr(v)
    End Function

    ''' <summary>
    ''' SMALLINT holds −32768 to 32767, so ports above 32767 cannot be stored here. 0 means NULL or
    ''' an unknown company.
    ''' </summary>
    Public Shared Function SELECT_FE_MAIL_SMTP_PORT(ByVal registro_cuit As Integer) As Short
        Dim v As Object = CAMPO(registro_cuit, "FE_MAIL_SMTP_PORT")
        If v Is DBNull.Value Then Return 0S
        Return CShort(v)
    End Function

    ''' <summary>
    ''' Returns the stored text as is; "" for NULL.
    ''' </summary>
    Public Shared Function SELECT_FORMATO_REMITOS_X(ByVal registro_cuit As Integer) As String
        Dim v As Object = CAMPO(registro_cuit, "FORMATO_REMITOS_X")
        If v Is DBNull.Value Then Return ""
        Return CStr(v)
    End Function

    Public Shared Function SELECT_FORMATO_REMITOS_R(ByVal registro_cuit As Integer) As String
        Dim v As Object = CAMPO(registro_cuit, "FORMATO_REMITOS_R")
        If v Is DBNull.Value Then Return ""
        Return CStr(v)
    End Function

    Public Shared Function SELECT_TIPO_DATO_CODIGO_PESABLES(ByVal registro_cuit As Integer) As Byte
        Dim v As Object = CAMPO(registro_cuit, "TIPO_DATO_CODIGO_PESABLES")
        If v Is DBNull.Value Then Return CByte(0)
        Return CByte(v)
    End Function

    Public Shared Function SELECT_NUMERO_INGRESOS_BRUTOS(ByVal registro_cuit As Integer) As String
        Dim v As Object = CAMPO(registro_cuit, "NUMERO_INGRESOS_BRUTOS")
        If v Is DBNull.Value Then Return ""
        Return CStr(v)
    End Function

    ''' <summary>
    ''' Date.MinValue stands for NULL or an unknown company. Writing it back through
    ''' UPDATE_FE_FECHA_COMPROBANTES fails, as noted there.
    ''' </summary>
    Public Shared Function SELECT_FE_FECHA_COMPROBANTES(ByVal registro_cuit As Integer) As Date
        Dim v As Object = CAMPO(registro_cuit, "FE_FECHA_COMPROBANTES")
        If v Is DBNull.Value Then Return Date.MinValue
        Return CDate(v)
    End Function

    Public Shared Function SELECT_LEYENDA_VENTA_CUENTA_CORRIENTE(ByVal registro_cuit As Integer) As String
        Dim v As Object = CAMPO(registro_cuit, "LEYENDA_VENTA_CUENTA_CORRIENTE")
        If v Is DBNull.Value Then Return ""
        Return CStr(v)
    End Function

    ''' <summary>
    ''' Returned as stored, with no transformation.
    ''' </summary>
    Public Shared Function SELECT_FE_MAIL_SMTP_PASSWORD(ByVal registro_cuit As Integer) As String
        Dim v As Object = CAMPO(registro_cuit, "FE_MAIL_SMTP_PASSWORD")
        If v Is DBNull.Value Then Return ""
        Return CStr(v)
    End Function

    Public Shared Function SELECT_FE_MAIL_SMTP_ENABLE_SSL(ByVal registro_cuit As Integer) As Boolean
        Dim v As Object = CAMPO(registro_cuit, "FE_MAIL_SMTP_ENABLE_SSL")
        If v Is DBNull.Value Then Return False
        Return CBool(v)
    End Function

    ''' <summary>
    ''' NVARCHAR(7) text returned unparsed; "" for NULL.
    ''' </summary>
    Public Shared Function SELECT_FECHA_CONTABLE(ByVal registro_cuit As Integer) As String
        Dim v As Object = CAMPO(registro_cuit, "FECHA_CONTABLE")
        If v Is DBNull.Value Then Return ""
        Return CStr(v)
    End Function

    Public Shared Function SELECT_FORMATO_COMPROBANTES_B(ByVal registro_cuit As Integer) As String
        Dim v As Object = CAMPO(registro_cuit, "FORMATO_COMPROBANTES_B")
        If v Is DBNull.Value Then Return ""
        Return CStr(v)
    End Function

    Public Shared Function SELECT_FORMATO_COMPROBANTES_A(ByVal registro_cuit As Integer) As String
        Dim v As Object = CAMPO(registro_cuit, "FORMATO_COMPROBANTES_A")
        If v Is DBNull.Value Then Return ""
        Return CStr(v)
    End Function

    ''' <summary>
    ''' Date.MinValue for NULL or an unknown company.
    ''' </summary>
    Public Shared Function SELECT_FECHA_INICIO_ACTIVIDAD(ByVal registro_cuit As Integer) As Date
        Dim v As Object = CAMPO(registro_cuit, "FECHA_INICIO_ACTIVIDAD")
        If v Is DBNull.Value Then Return Date.MinValue
        Return CDate(v)
    End Function

    ''' <summary>
    ''' 0 for NULL or an unknown company.
    ''' </summary>
    Public Shared Function SELECT_REGISTRO_CUENTA_COSTO_MERCADERIA_VENDIDA(ByVal registro_cuit As Integer) As Integer
        Dim v As Object = CAMPO(registro_cuit, "REGISTRO_CUENTA_COSTO_MERCADERIA_VENDIDA")
        If v Is DBNull.Value Then Return 0
        Return CInt(v)
    End Function

    ''' <summary>
    ''' Companies created by INSERT start with "20".
    ''' </summary>
    Public Shared Function SELECT_PREFIJO_CODIGO_PESABLES(ByVal registro_cuit As Integer) As String
        Dim v As Object = CAMPO(registro_cuit, "PREFIJO_CODIGO_PESABLES")
        If v Is DBNull.Value Then Return ""
        Return CStr(v)
    End Function

    ''' <summary>
    ''' NVARCHAR(22) text as stored; "" for NULL.
    ''' </summary>
    Public Shared Function SELECT_NUMERO_CBU(ByVal registro_cuit As Integer) As String
        Dim v As Object = CAMPO(registro_cuit, "NUMERO_CBU")
        If v Is DBNull.Value Then Return ""
        Return CStr(v)
    End Function

    Public Shared Function SELECT_ALIAS_CBU(ByVal registro_cuit As Integer) As String
        Dim v As Object = CAMPO(registro_cuit, "ALIAS_CBU")
        If v Is DBNull.Value Then Return ""
        Return CStr(v)
    End Function

    Public Shared Function SELECT_LEYENDA_OBLIGADA_FACTURA_A(ByVal registro_cuit As Integer) As String
        Dim v As Object = CAMPO(registro_cuit, "LEYENDA_OBLIGADA_FACTURA_A")
        If v Is DBNull.Value Then Return ""
        Return CStr(v)
    End Function

    Public Shared Function SELECT_LEYENDA_FACTURA1(ByVal registro_cuit As Integer) As String
        Dim v As Object = CAMPO(registro_cuit, "LEYENDA_FACTURA1")
        If v Is DBNull.Value Then Return ""
        Return CStr(v)
    End Function

    Public Shared Function SELECT_FORMATO_COMPROBANTES_C(ByVal registro_cuit As Integer) As String
        Dim v As Object = CAMPO(registro_cuit, "FORMATO_COMPROBANTES_C")
        If v Is DBNull.Value Then Return ""
        Return CStr(v)
    End Function

    Public Shared Function SELECT_MAIL_ESTUDIO_CONTABLE(ByVal registro_cuit As Integer) As String
        Dim v As Object = CAMPO(registro_cuit, "MAIL_ESTUDIO_CONTABLE")
        If v Is DBNull.Value Then Return ""
        Return CStr(v)
    End Function

    Public Shared Function SELECT_LONGITUD_CODIGO_PESABLES(ByVal registro_cuit As Integer) As Byte
        Dim v As Object = CAMPO(registro_cuit, "LONGITUD_CODIGO_PESABLES")
        If v Is DBNull.Value Then Return CByte(0)
        Return CByte(v)
    End Function

    ''' <summary>
    ''' The column is REAL, read as Single. NULL gives 0.0 here, while the tiques list code uses
    ''' Integer.MinValue for the same case.
    ''' </summary>
    Public Shared Function SELECT_CODIGO_LISTA_PRECIOS_FACTURAS_B(ByVal registro_cuit As Integer) As Single
        Dim v As Object = CAMPO(registro_cuit, "CODIGO_LISTA_PRECIOS_FACTURAS_B")
        If v Is DBNull.Value Then Return 0.0F
        Return CSng(v)
    End Function

    Public Shared Function SELECT_CODIGO_ITEM_HOJA_VERDE(ByVal registro_cuit As Integer) As String
        Dim v As Object = CAMPO(registro_cuit, "CODIGO_ITEM_HOJA_VERDE")
        If v Is DBNull.Value Then Return ""
        Return CStr(v)
    End Function

    ''' <summary>
    ''' Reads column FE_TRIPLICADO; False for NULL or an unknown company.
    ''' </summary>
    Public Shared Function SELECT_TRIPLICADO(ByVal registro_cuit As Integer) As Boolean
        Dim v As Object = CAMPO(registro_cuit, "FE_TRIPLICADO")
        If v Is DBNull.Value Then Return False
        Return CBool(v)
    End Function

    ''' <summary>
    ''' TIPO_FORMATO_LIBRO_IVA is not in INSERT's column list, so new companies get the CREATE
    ''' default of 1. 0 appears only for NULL or an unknown REGISTRO.
    ''' </summary>
    Public Shared Function SELECT_TIPO_FORMATO_LIBRO_IVA(ByVal registro_cuit As Integer) As Byte
        Dim v As Object = CAMPO(registro_cuit, "TIPO_FORMATO_LIBRO_IVA")
        If v Is DBNull.Value Then Return CByte(0)
        Return CByte(v)
    End Function

    ''' <summary>
    ''' "" for NULL or an unknown company.
    ''' </summary>
    Public Shared Function SELECT_LEYENDA_FACTURA2(ByVal registro_cuit As Integer) As String
        Dim v As Object = CAMPO(registro_cuit, "LEYENDA_FACTURA2")
        If v Is DBNull.Value Then Return ""
        Return CStr(v)
    End Function

    ''' <summary>
    ''' Reads the column that UPDATE_IMPRIMIR_TIQUE_CTACTE writes.
    ''' </summary>
    Public Shared Function SELECT_IMPRIMIR_CONSTANCIA_VENTA_CTACTE(ByVal registro_cuit As Integer) As Boolean
        Dim v As Object = CAMPO(registro_cuit, "IMPRIMIR_CONSTANCIA_VENTA_CTACTE")
        If v Is DBNull.Value Then Return False
        Return CBool(v)
    End Function

    ''' <summary>
    ''' Text as stored; UPDATE_CONTRASENA_CAJAS stores "" rather than NULL for Nothing.
    ''' </summary>
    Public Shared Function SELECT_CONTRASENA_CAJAS(ByVal registro_cuit As Integer) As String
        Dim v As Object = CAMPO(registro_cuit, "CONTRASENA_CAJAS")
        If v Is DBNull.Value Then Return ""
        Return CStr(v)
    End Function

    ''' <summary>
    ''' REAL column read as Single; 0.0 for NULL, as for list B.
    ''' </summary>
    Public Shared Function SELECT_CODIGO_LISTA_PRECIOS_FACTURAS_A(ByVal registro_cuit As Integer) As Single
        Dim v As Object = CAMPO(registro_cuit, "CODIGO_LISTA_PRECIOS_FACTURAS_A")
        If v Is DBNull.Value Then Return 0.0F
        Return CSng(v)
    End Function

    Public Shared Function SELECT_CODIGO_ITEM_CANCHADA(ByVal registro_cuit As Integer) As String
        Dim v As Object = CAMPO(registro_cuit, "CODIGO_ITEM_CANCHADA")
        If v Is DBNull.Value Then Return ""
        Return CStr(v)
    End Function

    ''' <summary>
    ''' Reads column TIPO_CONTROL_FACTURACION_REMITOS (plural);
    ''' UPDATE_TIPO_CONTROL_FACTURACION_REMITO writes the same column.
    ''' </summary>
    Public Shared Function SELECT_TIPO_CONTROL_FACTURACION_REMITO(ByVal registro_cuit As Integer) As Byte
        Dim v As Object = CAMPO(registro_cuit, "TIPO_CONTROL_FACTURACION_REMITOS")
        If v Is DBNull.Value Then Return CByte(0)
        Return CByte(v)
    End Function

    Public Shared Function SELECT_TIPO_CONTROL_FACTURACION_RECEPCION_COMPRA(ByVal registro_cuit As Integer) As Byte
        Dim v As Object = CAMPO(registro_cuit, "TIPO_CONTROL_FACTURACION_RECEPCION_COMPRA")
        If v Is DBNull.Value Then Return CByte(0)
        Return CByte(v)
    End Function

    ''' <summary>
    ''' The column is SMALLINT but CByte is used, so a stored value outside 0–255 throws
    ''' OverflowException instead of being returned.
    ''' </summary>
    Public Shared Function SELECT_TIPO_INGRESOS_BRUTOS(ByVal registro_cuit As Integer) As Byte
        Dim v As Object = CAMPO(registro_cuit, "TIPO_INGRESOS_BRUTOS")
        If v Is DBNull.Value Then Return CByte(0)
        Return CByte(v)
    End Function

    Public Shared Function SELECT_SOLICITAR_DESTINO_COSTO_FACTURA_COMPRA(ByVal registro_cuit As Integer) As Boolean
        Dim v As Object = CAMPO(registro_cuit, "SOLICITAR_DESTINO_COSTO_FACTURA_COMPRA")
        If v Is DBNull.Value Then Return False
        Return CBool(v)
    End Function

    Public Shared Function SELECT_NUMERO_INSCRIPCION_RPC(ByVal registro_cuit As Integer) As String
        Dim v As Object = CAMPO(registro_cuit, "NUMERO_INSCRIPCION_RPC")
        If v Is DBNull.Value Then Return ""
        Return CStr(v)
    End Function

    ''' <summary>
    ''' 0 for NULL or an unknown company.
    ''' </summary>
    Public Shared Function SELECT_LONGITUD_CODIGO_ITEM_NUMERICO(ByVal registro_cuit As Integer) As Byte
        Dim v As Object = CAMPO(registro_cuit, "LONGITUD_CODIGO_ITEM_NUMERICO")
        If v Is DBNull.Value Then Return CByte(0)
        Return CByte(v)
    End Function

    Public Shared Function SELECT_LEYENDA_CONTACTO2(ByVal registro_cuit As Integer) As String
        Dim v As Object = CAMPO(registro_cuit, "LEYENDA_CONTACTO2")
        If v Is DBNull.Value Then Return ""
        Return CStr(v)
    End Function

    Public Shared Function SELECT_LEYENDA_CONTACTO1(ByVal registro_cuit As Integer) As String
        Dim v As Object = CAMPO(registro_cuit, "LEYENDA_CONTACTO1")
        If v Is DBNull.Value Then Return ""
        Return CStr(v)
    End Function

    ''' <summary>
    ''' 0 for NULL or an unknown company.
    ''' </summary>
    Public Shared Function SELECT_DIAS_VIGENCIA_PRESUPUESTO(ByVal registro_cuit As Integer) As Short
        Dim v As Object = CAMPO(registro_cuit, "DIAS_VIGENCIA_PRESUPUESTO")
        If v Is DBNull.Value Then Return 0S
        Return CShort(v)
    End Function

    ''' <summary>
    ''' INSERT stores 2, so 0 means NULL or an unknown company.
    ''' </summary>
    Public Shared Function SELECT_DECIMALES_CODIGOS_PESABLES(ByVal registro_cuit As Integer) As Byte
        Dim v As Object = CAMPO(registro_cuit, "DECIMALES_CODIGOS_PESABLES")
        If v Is DBNull.Value Then Return CByte(0)
        Return CByte(v)
    End Function

    Public Shared Function SELECT_CP(ByVal registro_cuit As Integer) As String
        Dim v As Object = CAMPO(registro_cuit, "CP")
        If v Is DBNull.Value Then Return ""
        Return CStr(v)
    End Function

    ''' <summary>
    ''' False for NULL or an unknown company.
    ''' </summary>
    Public Shared Function SELECT_CODIGO_ITEM_NUMERICO(ByVal registro_cuit As Integer) As Boolean
        Dim v As Object = CAMPO(registro_cuit, "CODIGO_ITEM_NUMERICO")
        If v Is DBNull.Value Then Return False
        Return CBool(v)
    End Function

    Public Shared Function SELECT_CODIGO_ITEM_AUTOMATICO(ByVal registro_cuit As Integer) As Boolean
        Dim v As Object = CAMPO(registro_cuit, "CODIGO_ITEM_AUTOMATICO")
        If v Is DBNull.Value Then Return False
        Return CBool(v)
    End Function

    Public Shared Function SELECT_ACTIVIDAD(ByVal registro_cuit As Integer) As String
        Dim v As Object = CAMPO(registro_cuit, "ACTIVIDAD")
        If v Is DBNull.Value Then Return ""
        Return CStr(v)
    End Function

    Public Shared Function SELECT_VENTA_CUENTA_CORRIENTE_LIMITADA(ByVal registro_cuit As Integer) As Boolean
        Dim v As Object = CAMPO(registro_cuit, "VENTA_CUENTA_CORRIENTE_LIMITADA")
        If v Is DBNull.Value Then Return False
        Return CBool(v)
    End Function

    Public Shared Function SELECT_TORRE(ByVal registro_cuit As Integer) As String
        Dim v As Object = CAMPO(registro_cuit, "TORRE")
        If v Is DBNull.Value Then Return ""
        Return CStr(v)
    End Function

    ''' <summary>
    ''' Reads column PISO; the prefix in the method name is not part of the column name.
    ''' </summary>
    Public Shared Function SELECT_TABLA_CUITS_PISO(ByVal registro_cuit As Integer) As String
        Dim v As Object = CAMPO(registro_cuit, "PISO")
        If v Is DBNull.Value Then Return ""
        Return CStr(v)
    End Function

    ''' <summary>
    ''' Reads column MANZANA.
    ''' </summary>
    Public Shared Function SELECT_TABLA_CUITS_MANZANA(ByVal registro_cuit As Integer) As String
        Dim v As Object = CAMPO(registro_cuit, "MANZANA")
        If v Is DBNull.Value Then Return ""
        Return CStr(v)
    End Function

    Public Shared Function SELECT_NUMERO_CASA(ByVal registro_cuit As Integer) As String
        Dim v As Object = CAMPO(registro_cuit, "NUMERO_CASA")
        If v Is DBNull.Value Then Return ""
        Return CStr(v)
    End Function

    ''' <summary>
    ''' 0 for NULL or an unknown company.
    ''' </summary>
    Public Shared Function SELECT_LONGITUD_DESCRIPCION_ITEM(ByVal registro_cuit As Integer) As Short
        Dim v As Object = CAMPO(registro_cuit, "LONGITUD_DESCRIPCION_ITEM")
        If v Is DBNull.Value Then Return 0S
        Return CShort(v)
    End Function

    ''' <summary>
    ''' Nothing for NULL or an unknown company. A stored zero-length array is returned as it is,
    ''' unlike the certificate getter, which treats it as absent.
    ''' </summary>
    Public Shared Function SELECT_LOGOTIPO(ByVal registro_cuit As Integer) As Byte()
        Dim v As Object = CAMPO(registro_cuit, "LOGOTIPO")
        If v Is DBNull.Value Then Return Nothing
        Return DirectCast(v, Byte())
    End Function

    ''' <summary>
    ''' "" for NULL; the certificate getter passes this string straight to X509Certificate2.
    ''' </summary>
    Public Shared Function SELECT_FE_PASSWORD_CERTIFICADO_X509(ByVal registro_cuit As Integer) As String
        Dim v As Object = CAMPO(registro_cuit, "FE_PASSWORD_CERTIFICADO_X509")
        If v Is DBNull.Value Then Return ""
        Return CStr(v)
    End Function

    Public Shared Function SELECT_FE_MAIL_SMTP_MENSAJE_SUBJECT(ByVal registro_cuit As Integer) As String
        Dim v As Object = CAMPO(registro_cuit, "FE_MAIL_SMTP_MENSAJE_SUBJECT")
        If v Is DBNull.Value Then Return ""
        Return CStr(v)
    End Function

    Public Shared Function SELECT_FE_MAIL_SMTP_MENSAJE_BODY(ByVal registro_cuit As Integer) As String
        Dim v As Object = CAMPO(registro_cuit, "FE_MAIL_SMTP_MENSAJE_BODY")
        If v Is DBNull.Value Then Return ""
        Return CStr(v)
    End Function

    Public Shared Function SELECT_DPTO(ByVal registro_cuit As Integer) As String
        Dim v As Object = CAMPO(registro_cuit, "DPTO")
        If v Is DBNull.Value Then Return ""
        Return CStr(v)
    End Function

    Public Shared Function SELECT_DECIMALES_PRECIO_VENTA_DESATENDIDO(ByVal registro_cuit As Integer) As Byte
        Dim v As Object = CAMPO(registro_cuit, "DECIMALES_PRECIO_VENTA_DESATENDIDO")
        If v Is DBNull.Value Then Return CByte(0)
        Return CByte(v)
    End Function

    ''' <summary>
    ''' DECIMALES_PRECIO is NOT NULL DEFAULT 2, so 0 appears only for an unknown REGISTRO.
    ''' </summary>
    Public Shared Function SELECT_DECIMALES_PRECIO(ByVal registro_cuit As Integer) As Byte
        Dim v As Object = CAMPO(registro_cuit, "DECIMALES_PRECIO")
        If v Is DBNull.Value Then Return CByte(0)
        Return CByte(v)
    End Function

    ''' <summary>
    ''' DECIMALES_CANTIDAD is NOT NULL DEFAULT 2, so 0 appears only for an unknown REGISTRO.
    ''' </summary>
    Public Shared Function SELECT_DECIMALES_CANTIDAD(ByVal registro_cuit As Integer) As Byte
        Dim v As Object = CAMPO(registro_cuit, "DECIMALES_CANTIDAD")
        If v Is DBNull.Value Then Return CByte(0)
        Return CByte(v)
    End Function

    ''' <summary>
    ''' AndAlso short-circuits, so CBool never sees DBNull. NULL or an unknown company reads as
    ''' False.
    ''' </summary>
    Public Shared Function PEDIR_DATOS_TRANSPORTE_REMITOS_VENTA(ByVal registro_cuit As Integer) As Boolean
        Dim v As Object = CAMPO(registro_cuit, "PEDIR_DATOS_TRANSPORTE_REMITOS_VENTA")
        Return v IsNot DBNull.Value AndAlso CBool(v)
    End Function

    ''' <summary>
    ''' Like every single-column setter, this commits immediately on its own connection and silently
    ''' updates nothing when the REGISTRO has no row.
    ''' </summary>
    Public Shared Sub UPDATE_VENTA_CUENTA_CORRIENTE_LIMITADA(ByVal registro_cuit As Integer, ByVal valor As Boolean)
        ACTUALIZAR_CAMPO(registro_cuit, "VENTA_CUENTA_CORRIENTE_LIMITADA", valor)
    End Sub

    Public Shared Sub UPDATE_TIPO_DATO_CODIGO_PESABLES(ByVal registro_cuit As Integer, ByVal valor As Byte)
        ACTUALIZAR_CAMPO(registro_cuit, "TIPO_DATO_CODIGO_PESABLES", valor)
    End Sub

    Public Shared Sub UPDATE_REGISTRO_CUENTA_COSTO_MERCADERIA_VENDIDA(ByVal registro_cuit As Integer, ByVal valor As Integer)
        ACTUALIZAR_CAMPO(registro_cuit, "REGISTRO_CUENTA_COSTO_MERCADERIA_VENDIDA", valor)
    End Sub

    ''' <summary>
    ''' NVARCHAR(2): the server rejects strings longer than two characters. Nothing is stored as
    ''' NULL, which SELECT_PREFIJO_CODIGO_PESABLES reads back as "".
    ''' </summary>
    Public Shared Sub UPDATE_PREFIJO_CODIGO_PESABLES(ByVal registro_cuit As Integer, ByVal valor As String)
        ACTUALIZAR_CAMPO(registro_cuit, "PREFIJO_CODIGO_PESABLES", valor)
    End Sub

    Public Shared Sub UPDATE_LONGITUD_CODIGO_PESABLES(ByVal registro_cuit As Integer, ByVal valor As Byte)
        ACTUALIZAR_CAMPO(registro_cuit, "LONGITUD_CODIGO_PESABLES", valor)
    End Sub

    ''' <summary>
    ''' Nothing is stored as NULL, since this setter does not replace it with "".
    ''' </summary>
    Public Shared Sub UPDATE_LICENCIA_SERIAL(ByVal registro_cuit As Integer, ByVal valor As String)
        ACTUALIZAR_CAMPO(registro_cuit, "LICENCIA_SERIAL", valor)
    End Sub

    ''' <summary>
    ''' Writes column IMPRIMIR_CONSTANCIA_VENTA_CTACTE, the one
    ''' SELECT_IMPRIMIR_CONSTANCIA_VENTA_CTACTE reads.
    ''' </summary>
    Public Shared Sub UPDATE_IMPRIMIR_TIQUE_CTACTE(ByVal registro_cuit As Integer, ByVal valor As Boolean)
        ACTUALIZAR_CAMPO(registro_cuit, "IMPRIMIR_CONSTANCIA_VENTA_CTACTE", valor)
    End Sub

    Public Shared Sub UPDATE_FORMATO_REMITOS_X(ByVal registro_cuit As Integer, ByVal valor As String)
        ACTUALIZAR_CAMPO(registro_cuit, "FORMATO_REMITOS_X", valor)
    End Sub

    Public Shared Sub UPDATE_FORMATO_REMITOS_R(ByVal registro_cuit As Integer, ByVal valor As String)
        ACTUALIZAR_CAMPO(registro_cuit, "FORMATO_REMITOS_R", valor)
    End Sub

    Public Shared Sub UPDATE_FORMATO_COMPROBANTES_C(ByVal registro_cuit As Integer, ByVal valor As String)
        ACTUALIZAR_CAMPO(registro_cuit, "FORMATO_COMPROBANTES_C", valor)
    End Sub

    Public Shared Sub UPDATE_FORMATO_COMPROBANTES_B(ByVal registro_cuit As Integer, ByVal valor As String)
        ACTUALIZAR_CAMPO(registro_cuit, "FORMATO_COMPROBANTES_B", valor)
    End Sub

    Public Shared Sub UPDATE_FORMATO_COMPROBANTES_A(ByVal registro_cuit As Integer, ByVal valor As String)
        ACTUALIZAR_CAMPO(registro_cuit, "FORMATO_COMPROBANTES_A", valor)
    End Sub

    ''' <summary>
    ''' AddWithValue sends a Date as SQL datetime, whose range starts in 1753. Passing
    ''' Date.MinValue, the value the getter uses for NULL, therefore throws instead of clearing the
    ''' column.
    ''' </summary>
    Public Shared Sub UPDATE_FE_FECHA_COMPROBANTES(ByVal registro_cuit As Integer, ByVal valor As Date)
        ACTUALIZAR_CAMPO(registro_cuit, "FE_FECHA_COMPROBANTES", valor)
    End Sub

    Public Shared Sub UPDATE_DECIMALES_CODIGOS_PESABLES(ByVal registro_cuit As Integer, ByVal valor As Byte)
        ACTUALIZAR_CAMPO(registro_cuit, "DECIMALES_CODIGOS_PESABLES", valor)
    End Sub

    Public Shared Sub UPDATE_CODIGO_LISTA_PRECIOS_TIQUES(ByVal registro_cuit As Integer, ByVal valor As Integer)
        ACTUALIZAR_CAMPO(registro_cuit, "CODIGO_LISTA_PRECIOS_TIQUES", valor)
    End Sub

    ''' <summary>
    ''' Single is sent as a real, matching the REAL column.
    ''' </summary>
    Public Shared Sub UPDATE_CODIGO_LISTA_PRECIOS_FACTURAS_B(ByVal registro_cuit As Integer, ByVal valor As Single)
        ACTUALIZAR_CAMPO(registro_cuit, "CODIGO_LISTA_PRECIOS_FACTURAS_B", valor)
    End Sub

    Public Shared Sub UPDATE_CODIGO_LISTA_PRECIOS_FACTURAS_A(ByVal registro_cuit As Integer, ByVal valor As Single)
        ACTUALIZAR_CAMPO(registro_cuit, "CODIGO_LISTA_PRECIOS_FACTURAS_A", valor)
    End Sub

    Public Shared Sub UPDATE_MAIL_ESTUDIO_CONTABLE(ByVal registro_cuit As Integer, ByVal valor As String)
        ACTUALIZAR_CAMPO(registro_cuit, "MAIL_ESTUDIO_CONTABLE", valor)
    End Sub


    '--- Settings written by the general parameter screens: each UPDATE_X sets its column of the company.

    Public Shared Sub UPDATE_CONTRASENA_CAJAS(ByVal registro_cuit As Integer, ByVal valor As String)
        ' From here on, several text setters store "" in place of Nothing rather than NULL. The
        ' matching getters return "" either way.
        ACTUALIZAR_CAMPO(registro_cuit, "CONTRASENA_CAJAS", If(valor, ""))
    End Sub

    Public Shared Sub UPDATE_TRIPLICADO(ByVal registro_cuit As Integer, ByVal valor As Boolean)
        ACTUALIZAR_CAMPO(registro_cuit, "FE_TRIPLICADO", valor)
    End Sub

    Public Shared Sub UPDATE_LEYENDA_VENTA_CUENTA_CORRIENTE(ByVal registro_cuit As Integer, ByVal valor As String)
        ACTUALIZAR_CAMPO(registro_cuit, "LEYENDA_VENTA_CUENTA_CORRIENTE", If(valor, ""))
    End Sub

    ''' <summary>
    ''' Writes column TIPO_CONTROL_FACTURACION_REMITOS (plural).
    ''' </summary>
    Public Shared Sub UPDATE_TIPO_CONTROL_FACTURACION_REMITO(ByVal registro_cuit As Integer, ByVal valor As Byte)
        ACTUALIZAR_CAMPO(registro_cuit, "TIPO_CONTROL_FACTURACION_REMITOS", valor)
    End Sub

    Public Shared Sub UPDATE_FE_MAIL_SMTP_HOST(ByVal registro_cuit As Integer, ByVal valor As String)
        ACTUALIZAR_CAMPO(registro_cuit, "FE_MAIL_SMTP_HOST", If(valor, ""))
    End Sub

    ''' <summary>
    ''' Must lie within SMALLINT range, as the Short type already ensures.
    ''' </summary>
    Public Shared Sub UPDATE_FE_MAIL_SMTP_PORT(ByVal registro_cuit As Integer, ByVal valor As Short)
        ACTUALIZAR_CAMPO(registro_cuit, "FE_MAIL_SMTP_PORT", valor)
    End Sub

    Public Shared Sub UPDATE_FE_MAIL_SMTP_ENABLE_SSL(ByVal registro_cuit As Integer, ByVal valor As Boolean)
        ACTUALIZAR_CAMPO(registro_cuit, "FE_MAIL_SMTP_ENABLE_SSL", valor)
    End Sub

    Public Shared Sub UPDATE_FE_MAIL_SMTP_MAIL(ByVal registro_cuit As Integer, ByVal valor As String)
        ACTUALIZAR_CAMPO(registro_cuit, "FE_MAIL_SMTP_MAIL", If(valor, ""))
    End Sub

    Public Shared Sub UPDATE_FE_MAIL_SMTP_USERNAME(ByVal registro_cuit As Integer, ByVal valor As String)
        ACTUALIZAR_CAMPO(registro_cuit, "FE_MAIL_SMTP_USER_NAME", If(valor, ""))
    End Sub

    Public Shared Sub UPDATE_FE_MAIL_SMTP_PASSWORD(ByVal registro_cuit As Integer, ByVal valor As String)
        ACTUALIZAR_CAMPO(registro_cuit, "FE_MAIL_SMTP_PASSWORD", If(valor, ""))
    End Sub

    Public Shared Sub UPDATE_FE_MAIL_SMTP_MENSAJE_SUBJECT(ByVal registro_cuit As Integer, ByVal valor As String)
        ACTUALIZAR_CAMPO(registro_cuit, "FE_MAIL_SMTP_MENSAJE_SUBJECT", If(valor, ""))
    End Sub

    Public Shared Sub UPDATE_FE_MAIL_SMTP_MENSAJE_BODY(ByVal registro_cuit As Integer, ByVal valor As String)
        ACTUALIZAR_CAMPO(registro_cuit, "FE_MAIL_SMTP_MENSAJE_BODY", If(valor, ""))
    End Sub

    ''' <summary>
    ''' A Byte limits the stored value to 0–255, which keeps the SMALLINT column within what
    ''' SELECT_TIPO_INGRESOS_BRUTOS can convert with CByte.
    ''' </summary>
    Public Shared Sub UPDATE_TIPO_INGRESOS_BRUTOS(ByVal registro_cuit As Integer, ByVal valor As Byte)
        ACTUALIZAR_CAMPO(registro_cuit, "TIPO_INGRESOS_BRUTOS", valor)
    End Sub

    Public Shared Sub UPDATE_TIPO_CONTROL_FACTURACION_RECEPCION_COMPRA(ByVal registro_cuit As Integer, ByVal valor As Byte)
        ACTUALIZAR_CAMPO(registro_cuit, "TIPO_CONTROL_FACTURACION_RECEPCION_COMPRA", valor)
    End Sub

    ''' <summary>
    ''' Writes column HABILITA_REGISTRO_COSTOS.
    ''' </summary>
    Public Shared Sub UPDATE_HABILITAR_REGISTRO_COSTOS(ByVal registro_cuit As Integer, ByVal valor As Boolean)
        ACTUALIZAR_CAMPO(registro_cuit, "HABILITA_REGISTRO_COSTOS", valor)
    End Sub

    Public Shared Sub UPDATE_SOLICITAR_DESTINO_COSTO_FACTURA_COMPRA(ByVal registro_cuit As Integer, ByVal valor As Boolean)
        ACTUALIZAR_CAMPO(registro_cuit, "SOLICITAR_DESTINO_COSTO_FACTURA_COMPRA", valor)
    End Sub

    Public Shared Sub UPDATE_DECIMALES_CANTIDAD(ByVal registro_cuit As Integer, ByVal valor As Byte)
        ACTUALIZAR_CAMPO(registro_cuit, "DECIMALES_CANTIDAD", valor)
    End Sub

    Public Shared Sub UPDATE_DECIMALES_PRECIO(ByVal registro_cuit As Integer, ByVal valor As Byte)
        ACTUALIZAR_CAMPO(registro_cuit, "DECIMALES_PRECIO", valor)
    End Sub

    Public Shared Sub UPDATE_LONGITUD_DESCRIPCION_ITEM(ByVal registro_cuit As Integer, ByVal valor As Short)
        ACTUALIZAR_CAMPO(registro_cuit, "LONGITUD_DESCRIPCION_ITEM", valor)
    End Sub

    Public Shared Sub UPDATE_DIAS_VIGENCIA_PRESUPUESTO(ByVal registro_cuit As Integer, ByVal valor As Short)
        ACTUALIZAR_CAMPO(registro_cuit, "DIAS_VIGENCIA_PRESUPUESTO", valor)
    End Sub

    Public Shared Sub UPDATE_DECIMALES_PRECIO_VENTA_DESATENDIDO(ByVal registro_cuit As Integer, ByVal valor As Byte)
        ACTUALIZAR_CAMPO(registro_cuit, "DECIMALES_PRECIO_VENTA_DESATENDIDO", valor)
    End Sub

    ''' <summary>
    ''' The column is NOT NULL; a Byte argument cannot be Nothing, so this always stores a value.
    ''' </summary>
    Public Shared Sub UPDATE_FE_TIPO_WEBSERVICE(ByVal registro_cuit As Integer, ByVal valor As Byte)
        ACTUALIZAR_CAMPO(registro_cuit, "FE_TIPO_WEBSERVICE", valor)
    End Sub

    Public Shared Sub UPDATE_PEDIR_DATOS_TRANSPORTE_REMITOS_VENTA(ByVal registro_cuit As Integer, ByVal valor As Boolean)
        ACTUALIZAR_CAMPO(registro_cuit, "PEDIR_DATOS_TRANSPORTE_REMITOS_VENTA", valor)
    End Sub

    Public Shared Sub UPDATE_AJUSTAR_TOTAL_FACTURAS_A(ByVal registro_cuit As Integer, ByVal valor As Boolean)
        ACTUALIZAR_CAMPO(registro_cuit, "AJUSTAR_TOTAL_FACTURAS_A", valor)
    End Sub

    Public Shared Sub UPDATE_TIPO_FORMATO_LIBRO_IVA(ByVal registro_cuit As Integer, ByVal valor As Byte)
        ACTUALIZAR_CAMPO(registro_cuit, "TIPO_FORMATO_LIBRO_IVA", valor)
    End Sub

    ''' <summary>
    ''' Stores the bytes unchecked; bad data surfaces only when SELECT_FE_CERTIFICADO_X509 opens it.
    ''' Certificate and password are written by separate calls, each committed on its own. Between
    ''' the two calls, the stored pair may not open. Nothing clears the certificate to NULL.
    ''' </summary>
    Public Shared Sub UPDATE_FE_CERTIFICADO_X509(ByVal registro_cuit As Integer, ByVal valor As Byte())
        ACTUALIZAR_CAMPO(registro_cuit, "FE_CERTIFICADO_X509", valor)
    End Sub

    ''' <summary>
    ''' Nothing is stored as "", which SELECT_FE_CERTIFICADO_X509 passes as an empty password.
    ''' </summary>
    Public Shared Sub UPDATE_FE_PASSWORD_CERTIFICADO_X509(ByVal registro_cuit As Integer, ByVal valor As String)
        ACTUALIZAR_CAMPO(registro_cuit, "FE_PASSWORD_CERTIFICADO_X509", If(valor, ""))
    End Sub

    ''' <summary>
    ''' Same result as PEDIR_DATOS_TRANSPORTE_REMITOS_VENTA, which it calls directly.
    ''' </summary>
    Public Shared Function SELECT_PEDIR_DATOS_TRANSPORTE_REMITOS_VENTA(ByVal registro_cuit As Integer) As Boolean
        Return PEDIR_DATOS_TRANSPORTE_REMITOS_VENTA(registro_cuit)
    End Function

    Public Shared Function SELECT_AJUSTAR_TOTAL_FACTURAS_A(ByVal registro_cuit As Integer) As Boolean
        ' NULL or an unknown company reads as False; AndAlso keeps CBool away from DBNull.
        Dim v As Object = CAMPO(registro_cuit, "AJUSTAR_TOTAL_FACTURAS_A")
        Return v IsNot DBNull.Value AndAlso CBool(v)
    End Function
End Class

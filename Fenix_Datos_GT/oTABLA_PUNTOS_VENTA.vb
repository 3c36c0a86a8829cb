''' <summary>
''' Points of sale of the company (TABLA_PUNTOS_VENTA, key REGISTRO_CUIT + NUMERO) with their
''' numbering: CONTADOR_FACTURAS_&lt;TIPO&gt; holds the last number issued of each voucher type, and
''' NUMERO_RECIBO, NUMERO_ORDEN_PAGO, NUMERO_REMITO_R/X, NUMERO_PRESUPUESTO, NUMERO_PEDIDO,
''' NUMERO_ORDEN_COMPRA and NUMERO_ORDEN_REPARTO the last number of the other documents. The next
''' number is the counter + 1; saving a document writes its number back.
''' </summary>
Public Class oTABLA_PUNTOS_VENTA

    ''' <summary>
    ''' The table name as a constant for callers building their own queries. The methods here write
    ''' the name literally in their SQL.
    ''' </summary>
    Public Const TABLE_NAME As String = "TABLA_PUNTOS_VENTA"

    ''' <summary>Voucher type codes that get a CONTADOR_FACTURAS_ column: 1 to 120, 201 to 213 and the internal 1001.</summary>
    Public Shared ReadOnly Property TIPOS_CONTADOR As Integer()
        Get
            ' Builds a new 134-element array on every read: 120 codes from 1 to 120, then
            ' Range(201, 13) for 201 to 213, then 1001. CREATE makes one column per element, and
            ' COLUMNA_CONTADOR checks codes against the same list, so a code added here is
            ' accepted at once. A table already created does not gain the column, though.
            Return Enumerable.Range(1, 120).Concat(Enumerable.Range(201, 13)).Concat({1001}).ToArray
        End Get
    End Property

    Public Shared ReadOnly Property SQL As String
        Get
            ' Each description comes from a correlated subquery, so a point of sale without a cost
            ' centre, unit or establishment still appears, with that description NULL. No company
            ' filter is applied, so callers add their own WHERE REGISTRO_CUIT.
            Return "SELECT TABLA_PUNTOS_VENTA.*, " &
                   "(SELECT TIPOS_FORMA_EMISION_FACTURA.DESCRIPCION FROM TIPOS_FORMA_EMISION_FACTURA WHERE TIPOS_FORMA_EMISION_FACTURA.TIPO = TABLA_PUNTOS_VENTA.TIPO_FORMA_EMISION_FACTURA) AS DESCRIPCION_TIPO_FORMA_EMISION, " &
                   "(SELECT TABLA_CENTROS_COSTO.DESCRIPCION FROM TABLA_CENTROS_COSTO WHERE TABLA_CENTROS_COSTO.REGISTRO = TABLA_PUNTOS_VENTA.REGISTRO_CENTRO_COSTO) AS DESCRIPCION_CENTRO_COSTO, " &
                   "(SELECT TABLA_UNIDADES_NEGOCIO.DESCRIPCION FROM TABLA_UNIDADES_NEGOCIO WHERE TABLA_UNIDADES_NEGOCIO.REGISTRO_CUIT = TABLA_PUNTOS_VENTA.REGISTRO_CUIT AND TABLA_UNIDADES_NEGOCIO.NUMERO = TABLA_PUNTOS_VENTA.NUMERO_UNIDAD_NEGOCIO) AS DESCRIPCION_UNIDAD_NEGOCIO, " &
                   "(SELECT TABLA_ESTABLECIMIENTOS.DESCRIPCION FROM TABLA_ESTABLECIMIENTOS WHERE TABLA_ESTABLECIMIENTOS.NUMERO = TABLA_PUNTOS_VENTA.NUMERO_ESTABLECIMIENTO) AS DESCRIPCION_ESTABLECIMIENTO " &
                   "FROM TABLA_PUNTOS_VENTA"
        End Get
    End Property

    Public Shared Sub [CREATE](ByVal trs As SqlClient.SqlTransaction)
        ' Builds one column definition per counter code. For example, code 1 gives "
        ' CONTADOR_FACTURAS_1 INT NOT NULL DEFAULT 0,". The trailing comma of the last one is what
        ' separates it from NUMERO_RECIBO in the statement below.
        Dim contadores As String = String.Join("", TIPOS_CONTADOR.Select(Function(t) " CONTADOR_FACTURAS_" & t.ToString & " INT NOT NULL DEFAULT 0,"))
        ' Runs on trs's connection and is enlisted in trs, so rolling back trs also removes the
        ' new table.
        Using cmd As New SqlClient.SqlCommand("
         CREATE TABLE TABLA_PUNTOS_VENTA (
         REGISTRO_CUIT INT NOT NULL,
         NUMERO INT NOT NULL,
         CODIGO_JURISDICCION SMALLINT,
         TIPO_FORMA_EMISION_FACTURA TINYINT,
         TIPO_FORMA_EMISION_REMITO_R TINYINT,
         DOMICILIO1 NVARCHAR(100),
         DOMICILIO2 NVARCHAR(100),
         CAI NVARCHAR(20),
         FECHA_VENCE_CAI DATETIME,
         OBSERVACIONES NVARCHAR(50),
         REGISTRO_CENTRO_COSTO INT,
         NUMERO_UNIDAD_NEGOCIO TINYINT,
         NUMERO_LOCAL TINYINT,
         NUMERO_ESTABLECIMIENTO SMALLINT," & contadores & "
         NUMERO_RECIBO INT NOT NULL DEFAULT 0,
         NUMERO_ORDEN_PAGO INT NOT NULL DEFAULT 0,
         NUMERO_REMITO_R INT NOT NULL DEFAULT 0,
         NUMERO_REMITO_X INT NOT NULL DEFAULT 0,
         NUMERO_PRESUPUESTO INT NOT NULL DEFAULT 0,
         NUMERO_PEDIDO INT NOT NULL DEFAULT 0,
         NUMERO_ORDEN_COMPRA INT NOT NULL DEFAULT 0,
         NUMERO_ORDEN_REPARTO INT NOT NULL DEFAULT 0,
         NUMERO_RETENCION_AFIP INT NOT NULL DEFAULT 0,
         ULTIMO_REGISTRO INT,
         ANTERIOR_ULTIMO_REGISTRO INT,
         REGISTRO_ULTIMO_TIQUE_1001 INT,
         ANTERIOR_REGISTRO_ULTIMO_TIQUE_1001 INT,
         FECHA_CIERREZ DATETIME,
         F_ALTA DATETIME,
         F_MODI DATETIME,
         USUARIO NVARCHAR(30),
         CONSTRAINT PK_TABLA_PUNTOS_VENTA PRIMARY KEY (REGISTRO_CUIT, NUMERO))", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    ''' <summary>One column of one point of sale; Nothing when it or the value is missing.</summary>
    Private Shared Function VALOR(ByVal columna As String, ByVal numero As Integer) As Object
        ' Each read opens its own connection from CADENA_CONEXION_SQLSERVER, outside any caller
        ' transaction. Changes still pending in an open trs are therefore not seen. To get a
        ' number that a save in progress must not reuse, use AVANZA_CONTADOR_FACTURAS inside trs.
        Using cn As New SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER())
            cn.Open()
            ' The column name is put into the SQL text, so it always comes from fixed names,
            ' COLUMNA_CONTADOR, or "COUNT(*)".
            Using cmd As New SqlClient.SqlCommand("SELECT " & columna & " FROM TABLA_PUNTOS_VENTA WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO = @NUMERO", cn)
                cmd.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                cmd.Parameters.AddWithValue("@NUMERO", numero)
                Dim r As Object = cmd.ExecuteScalar
                ' ExecuteScalar gives Nothing when no point of sale matches and DBNull when the
                ' column is NULL. Both become Nothing, so the typed readers below each map a
                ' single case to their own default.
                If r Is Nothing OrElse IsDBNull(r) Then Return Nothing
                Return r
            End Using
        End Using
    End Function

    Private Shared Function ENTERO(ByVal columna As String, ByVal numero As Integer) As Integer
        Dim v As Object = VALOR(columna, numero)
        ' Nothing becomes 0, so a missing point of sale and a NULL column both read as 0. EXISTE
        ' passes "COUNT(*)" as the column, giving 1 for an existing point of sale and 0 otherwise,
        ' since COUNT never yields NULL.
        Return If(v Is Nothing, 0, CInt(v))
    End Function

    ''' <summary>
    ''' Sets one column of one point of sale inside trs. The column name is put into the SQL text,
    ''' so callers pass fixed names or COLUMNA_CONTADOR's result. When no row matches, nothing
    ''' changes and no error is raised.
    ''' </summary>
    Private Shared Sub ASIGNA(ByVal trs As SqlClient.SqlTransaction, ByVal columna As String, ByVal numero As Integer, ByVal valor As Object)
        Using cmd As New SqlClient.SqlCommand("UPDATE TABLA_PUNTOS_VENTA SET " & columna & " = @VALOR WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO = @NUMERO", trs.Connection, trs)
            cmd.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
            cmd.Parameters.AddWithValue("@NUMERO", numero)
            ' A Nothing value is sent as DBNull, which sets the column to NULL. Otherwise
            ' AddWithValue infers the SQL type from the boxed value.
            cmd.Parameters.AddWithValue("@VALOR", If(valor, DBNull.Value))
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    Private Shared Function COLUMNA_CONTADOR(ByVal tipo_comprobante As Integer) As String
        ' Only listed codes reach the SQL text. For example, 6 gives "CONTADOR_FACTURAS_6", while
        ' 150 throws ArgumentException before any command is built.
        If Not TIPOS_CONTADOR.Contains(tipo_comprobante) Then Throw New ArgumentException("El tipo de comprobante " & tipo_comprobante & " no lleva contador en el punto de venta.", "tipo_comprobante")
        Return "CONTADOR_FACTURAS_" & tipo_comprobante.ToString
    End Function

    ''' <summary>
    ''' True when the current company has a point of sale with this number. It goes through ENTERO
    ''' with "COUNT(*)" as the column.
    ''' </summary>
    Public Shared Function EXISTE(ByVal numero As Integer) As Boolean
        Return ENTERO("COUNT(*)", numero) > 0
    End Function

    ''' <summary>True when some point of sale belongs to this business unit.</summary>
    Public Shared Function EXISTE_UNIDAD_NEGOCIO(ByVal numero_unidad_negocio As Integer) As Boolean
        ' Counts rows of the current company by NUMERO_UNIDAD_NEGOCIO rather than by the point of
        ' sale's own number, so it answers for all points of sale at once.
        Using cn As New SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER())
            cn.Open()
            Using cmd As New SqlClient.SqlCommand("SELECT COUNT(*) FROM TABLA_PUNTOS_VENTA WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_UNIDAD_NEGOCIO = @UNIDAD", cn)
                cmd.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                cmd.Parameters.AddWithValue("@UNIDAD", numero_unidad_negocio)
                Return CInt(cmd.ExecuteScalar) > 0
            End Using
        End Using
    End Function

    ''' <summary>
    ''' The number of points of sale of the current company, read on its own connection; 0 when
    ''' there are none.
    ''' </summary>
    Public Shared Function SELECT_COUNT() As Integer
        Using cn As New SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER())
            cn.Open()
            Using cmd As New SqlClient.SqlCommand("SELECT COUNT(*) FROM TABLA_PUNTOS_VENTA WHERE REGISTRO_CUIT = @REGISTRO_CUIT", cn)
                cmd.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                Return CInt(cmd.ExecuteScalar)
            End Using
        End Using
    End Function

    ''' <summary>Last number issued of a voucher type at the point of sale (0 before the first).</summary>
    Public Shared Function SELECT_CONTADOR_FACTURAS(ByVal numero As Integer, ByVal tipo_comprobante As Integer) As Integer
        ' Reads outside any transaction, and the next number to issue is this value + 1. Two
        ' overlapping saves can both read the same value here; AVANZA_CONTADOR_FACTURAS avoids
        ' that.
        Return ENTERO(COLUMNA_CONTADOR(tipo_comprobante), numero)
    End Function

    ''' <summary>
    ''' Overwrites the counter with ultimo_numero exactly as given. There is no comparison with the
    ''' stored value, so a lower number moves the numbering back.
    ''' </summary>
    Public Shared Sub UPDATE_CONTADOR_FACTURAS(ByVal trs As SqlClient.SqlTransaction, ByVal numero As Integer, ByVal tipo_comprobante As Integer, ByVal ultimo_numero As Integer)
        ASIGNA(trs, COLUMNA_CONTADOR(tipo_comprobante), numero, ultimo_numero)
    End Sub

    ''' <summary>Advances the voucher type's counter by one inside trs and returns the new number. The row
    ''' stays held until trs ends, so an overlapping save waits and takes the next number.</summary>
    Public Shared Function AVANZA_CONTADOR_FACTURAS(ByVal trs As SqlClient.SqlTransaction, ByVal numero As Integer, ByVal tipo_comprobante As Integer) As Integer
        ' Resolving the column first means an unknown code throws before any SQL runs inside trs.
        Dim columna As String = COLUMNA_CONTADOR(tipo_comprobante)
        ' The increment happens in the database (column = column + 1) rather than by reading and
        ' writing back. The SELECT in the same batch then reads the value just written within trs.
        ' For example, a counter at 41 becomes 42, and 42 is returned.
        Using cmd As New SqlClient.SqlCommand("UPDATE TABLA_PUNTOS_VENTA SET " & columna & " = " & columna & " + 1 WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO = @NUMERO; " &
                                              "SELECT " & columna & " FROM TABLA_PUNTOS_VENTA WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO = @NUMERO", trs.Connection, trs)
            cmd.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
            cmd.Parameters.AddWithValue("@NUMERO", numero)
            ' ExecuteScalar returns the first value of the first result set, which is the
            ' SELECT's, because the UPDATE yields none. If no point of sale matches, the SELECT
            ' returns no row, ExecuteScalar gives Nothing, and CInt turns it into 0.
            Return CInt(cmd.ExecuteScalar)
        End Using
    End Function

    ''' <summary>
    ''' This and the following SELECT_CONTADOR_ readers return the last number of their document,
    ''' read outside any transaction. They return 0 both before the first document and when the
    ''' point of sale does not exist.
    ''' </summary>
    Public Shared Function SELECT_CONTADOR_RECIBO(ByVal numero As Integer) As Integer
        Return ENTERO("NUMERO_RECIBO", numero)
    End Function

    Public Shared Function SELECT_CONTADOR_ORDEN_PAGO(ByVal numero As Integer) As Integer
        Return ENTERO("NUMERO_ORDEN_PAGO", numero)
    End Function

    Public Shared Function SELECT_CONTADOR_REMITO_R(ByVal numero As Integer) As Integer
        Return ENTERO("NUMERO_REMITO_R", numero)
    End Function

    Public Shared Function SELECT_CONTADOR_REMITO_X(ByVal numero As Integer) As Integer
        Return ENTERO("NUMERO_REMITO_X", numero)
    End Function

    Public Shared Function SELECT_CONTADOR_PRESUPUESTOS(ByVal numero As Integer) As Integer
        Return ENTERO("NUMERO_PRESUPUESTO", numero)
    End Function

    Public Shared Function SELECT_CONTADOR_PEDIDOS_VENTA(ByVal numero As Integer) As Integer
        Return ENTERO("NUMERO_PEDIDO", numero)
    End Function

    ''' <summary>
    ''' This and the following UPDATE_NUMERO_ methods write a number the caller already worked out
    ''' (typically the counter + 1) inside the saving trs. Nothing is read or checked, so the value
    ''' is stored as given.
    ''' </summary>
    Public Shared Sub UPDATE_NUMERO_RECIBO(ByVal trs As SqlClient.SqlTransaction, ByVal numero As Integer, ByVal ultimo_numero As Integer)
        ASIGNA(trs, "NUMERO_RECIBO", numero, ultimo_numero)
    End Sub

    Public Shared Sub UPDATE_NUMERO_ORDEN_PAGO(ByVal trs As SqlClient.SqlTransaction, ByVal numero As Integer, ByVal ultimo_numero As Integer)
        ASIGNA(trs, "NUMERO_ORDEN_PAGO", numero, ultimo_numero)
    End Sub

    Public Shared Sub UPDATE_NUMERO_REMITO_R(ByVal trs As SqlClient.SqlTransaction, ByVal numero As Integer, ByVal ultimo_numero As Integer)
        ASIGNA(trs, "NUMERO_REMITO_R", numero, ultimo_numero)
    End Sub

    Public Shared Sub UPDATE_NUMERO_REMITO_X(ByVal trs As SqlClient.SqlTransaction, ByVal numero As Integer, ByVal ultimo_numero As Integer)
        ASIGNA(trs, "NUMERO_REMITO_X", numero, ultimo_numero)
    End Sub

    ''' <summary>
    ''' The Long is narrowed with CInt, so a value above Integer.MaxValue throws OverflowException
    ''' before anything is written.
    ''' </summary>
    Public Shared Sub UPDATE_NUMERO_PRESUPUESTO(ByVal trs As SqlClient.SqlTransaction, ByVal numero As Integer, ByVal ultimo_numero As Long)
        ASIGNA(trs, "NUMERO_PRESUPUESTO", numero, CInt(ultimo_numero))
    End Sub

    Public Shared Sub UPDATE_NUMERO_PEDIDO(ByVal trs As SqlClient.SqlTransaction, ByVal numero As Integer, ByVal ultimo_numero As Integer)
        ASIGNA(trs, "NUMERO_PEDIDO", numero, ultimo_numero)
    End Sub

    Public Shared Sub UPDATE_NUMERO_ORDEN_COMPRA(ByVal trs As SqlClient.SqlTransaction, ByVal numero As Integer, ByVal ultimo_numero As Integer)
        ASIGNA(trs, "NUMERO_ORDEN_COMPRA", numero, ultimo_numero)
    End Sub

    Public Shared Sub UPDATE_NUMERO_ORDEN_REPARTO(ByVal trs As SqlClient.SqlTransaction, ByVal numero As Integer, ByVal ultimo_numero As Integer)
        ASIGNA(trs, "NUMERO_ORDEN_REPARTO", numero, ultimo_numero)
    End Sub

    ''' <summary>
    ''' Gives "" both for a NULL CAI and for a missing point of sale.
    ''' </summary>
    Public Shared Function SELECT_CAI(ByVal numero As Integer) As String
        Dim v As Object = VALOR("CAI", numero)
        Return If(v Is Nothing, "", v.ToString)
    End Function

    ''' <summary>Nothing when the point of sale has no CAI expiry.</summary>
    Public Shared Function SELECT_FECHA_VENCE_CAI(ByVal numero As Integer) As Date
        ' In a Date function, Nothing yields Date's default value. GRABAR tests for the same value
        ' with "= Nothing" and stores it back as NULL, so the result can be passed unchanged to
        ' UPDATE.
        Dim v As Object = VALOR("FECHA_VENCE_CAI", numero)
        Return If(v Is Nothing, Nothing, CDate(v))
    End Function

    Public Shared Function SELECT_OBSERVACIONES(ByVal numero As Integer) As String
        Dim v As Object = VALOR("OBSERVACIONES", numero)
        Return If(v Is Nothing, "", v.ToString)
    End Function

    ''' <summary>
    ''' A NULL column gives 0 through ENTERO. CShort fits, since the column is SMALLINT.
    ''' </summary>
    Public Shared Function SELECT_CODIGO_JURISDICCION(ByVal numero As Integer) As Short
        Return CShort(ENTERO("CODIGO_JURISDICCION", numero))
    End Function

    ''' <summary>Jurisdiction of a point of sale of the given company.</summary>
    Public Shared Function SELECT_CODIGO_JURISDICCION(ByVal registro_cuit As Integer, ByVal numero As Integer) As Short
        ' Same read as the other overload, but for the given company instead of the current one. A
        ' NULL column and a missing row both give 0.
        Using cn As New SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER())
            cn.Open()
            Using cmd As New SqlClient.SqlCommand("SELECT CODIGO_JURISDICCION FROM TABLA_PUNTOS_VENTA WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO = @NUMERO", cn)
                cmd.Parameters.AddWithValue("@REGISTRO_CUIT", registro_cuit)
                cmd.Parameters.AddWithValue("@NUMERO", numero)
                Dim r As Object = cmd.ExecuteScalar
                Return If(r Is Nothing OrElse IsDBNull(r), 0S, CShort(r))
            End Using
        End Using
    End Function

    Public Shared Function SELECT_TIPO_FORMA_EMISION_FACTURA(ByVal numero As Integer) As mTiposGeneral.TiposFormaEmisionFacturaENUM
        ' ENTERO's Integer is converted to the enum, so a NULL column or a missing point of sale
        ' gives the enum value 0.
        Return ENTERO("TIPO_FORMA_EMISION_FACTURA", numero)
    End Function

    ''' <summary>0 when the point of sale has no business unit.</summary>
    Public Shared Function SELECT_NUMERO_UNIDAD_NEGOCIO(ByVal numero As Integer) As Byte
        ' A NULL column becomes 0, matching GRABAR, which stores a unit of 0 as NULL.
        Return CByte(ENTERO("NUMERO_UNIDAD_NEGOCIO", numero))
    End Function

    ''' <summary>Short.MinValue when the point of sale has no establishment.</summary>
    Public Shared Function SELECT_NUMERO_ESTABLECIMIENTO(ByVal numero As Integer) As Short
        Dim v As Object = VALOR("NUMERO_ESTABLECIMIENTO", numero)
        Return If(v Is Nothing, Short.MinValue, CShort(v))
    End Function

    ''' <summary>Integer.MinValue when the point of sale has no cost centre.</summary>
    Public Shared Function SELECT_REGISTRO_CENTRO_COSTO(ByVal numero As Integer) As Integer
        ' Integer.MinValue is the same marker GRABAR turns back into NULL, so the value read can
        ' be passed unchanged to UPDATE.
        Dim v As Object = VALOR("REGISTRO_CENTRO_COSTO", numero)
        Return If(v Is Nothing, Integer.MinValue, CInt(v))
    End Function

    ''' <summary>The local database (premises) the point of sale belongs to.</summary>
    Public Shared Function SELECT_NUMERO_LOCAL(ByVal numero As Integer) As Byte
        ' A NULL column becomes 0. Unlike the unit and the establishment, GRABAR always stores
        ' numero_local as given, including 0.
        Return CByte(ENTERO("NUMERO_LOCAL", numero))
    End Function

    ''' <summary>Register of the last consumer tique issued (read by the Z closing).</summary>
    Public Shared Function SELECT_ULTIMO_REGISTRO(ByVal numero As Integer) As Integer
        Return ENTERO("ULTIMO_REGISTRO", numero)
    End Function

    ''' <summary>The last-tique register as it stood at the previous Z closing.</summary>
    Public Shared Function SELECT_ANTERIOR_ULTIMO_REGISTRO(ByVal numero As Integer) As Integer
        Return ENTERO("ANTERIOR_ULTIMO_REGISTRO", numero)
    End Function

    ''' <summary>
    ''' Writes the register inside trs. The old value is not copied to ANTERIOR_ULTIMO_REGISTRO
    ''' here.
    ''' </summary>
    Public Shared Sub UPDATE_ULTIMO_REGISTRO(ByVal trs As SqlClient.SqlTransaction, ByVal numero As Integer, ByVal registro As Integer)
        ASIGNA(trs, "ULTIMO_REGISTRO", numero, registro)
    End Sub

    ''' <summary>
    ''' Neither this method nor UPDATE_ULTIMO_REGISTRO copies one register into the other. To keep
    ''' the previous value, the caller reads ULTIMO_REGISTRO and writes it here.
    ''' </summary>
    Public Shared Sub UPDATE_ANTERIOR_ULTIMO_REGISTRO(ByVal trs As SqlClient.SqlTransaction, ByVal numero As Integer, ByVal registro As Integer)
        ASIGNA(trs, "ANTERIOR_ULTIMO_REGISTRO", numero, registro)
    End Sub

    ''' <summary>
    ''' Stores fecha as given, time of day included.
    ''' </summary>
    Public Shared Sub UPDATE_FECHA_CIERREZ(ByVal trs As SqlClient.SqlTransaction, ByVal numero As Integer, ByVal fecha As DateTime)
        ASIGNA(trs, "FECHA_CIERREZ", numero, fecha)
    End Sub

    ''' <summary>
    ''' Changes only the jurisdiction. F_MODI and USUARIO stay as they were, unlike with UPDATE.
    ''' </summary>
    Public Shared Sub UPDATE_CODIGO_JURISDICCION(ByVal trs As SqlClient.SqlTransaction, ByVal numero As Integer, ByVal codigo_jurisdiccion As Short)
        ASIGNA(trs, "CODIGO_JURISDICCION", numero, codigo_jurisdiccion)
    End Sub

    ''' <summary>Stamps the modification time and user (used when a row is copied from another database).</summary>
    Public Shared Sub UPDATE_F_MODI(ByVal trs As SqlClient.SqlTransaction, ByVal numero As Integer, ByVal f_modi As DateTime, ByVal usuario As String)
        ' Stores the f_modi and usuario passed in, rather than Date.Now and the current user as
        ' GRABAR does. That is what lets a copied row keep its source's stamp.
        Using cmd As New SqlClient.SqlCommand("UPDATE TABLA_PUNTOS_VENTA SET F_MODI = @F_MODI, USUARIO = @USUARIO WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO = @NUMERO", trs.Connection, trs)
            cmd.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
            cmd.Parameters.AddWithValue("@NUMERO", numero)
            cmd.Parameters.AddWithValue("@F_MODI", f_modi)
            ' A Nothing user is stored as "".
            cmd.Parameters.AddWithValue("@USUARIO", If(usuario, ""))
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    ''' <summary>New point of sale with every counter at 0. A missing cost centre (Integer.MinValue),
    ''' unit (0), CAI expiry (Nothing) and establishment (0) are stored as NULL.</summary>
    Public Shared Sub INSERT(ByVal trs As SqlClient.SqlTransaction, ByVal numero As Integer, ByVal codigo_jurisdiccion As Short, ByVal tipo_forma_emision_factura As Byte, ByVal domicilio1 As String, ByVal domicilio2 As String,
                             ByVal cai As String, ByVal fecha_vence_cai As Date, ByVal observaciones As String, ByVal registro_centro_costo As Integer, ByVal numero_unidad_negocio As Byte, ByVal numero_local As Byte,
                             ByVal numero_establecimiento As Integer)
        ' No counter, register or closing column is named, so the counters take their DEFAULT 0
        ' and the registers and FECHA_CIERREZ stay NULL. F_ALTA and F_MODI are both bound to
        ' @F_MODI, so a new row carries the same time in both.
        GRABAR(trs, "INSERT INTO TABLA_PUNTOS_VENTA (REGISTRO_CUIT, NUMERO, CODIGO_JURISDICCION, TIPO_FORMA_EMISION_FACTURA, DOMICILIO1, DOMICILIO2, CAI, FECHA_VENCE_CAI, OBSERVACIONES, REGISTRO_CENTRO_COSTO, " &
               "NUMERO_UNIDAD_NEGOCIO, NUMERO_LOCAL, NUMERO_ESTABLECIMIENTO, F_ALTA, F_MODI, USUARIO) VALUES (@REGISTRO_CUIT, @NUMERO, @CODIGO_JURISDICCION, @TIPO_FORMA_EMISION_FACTURA, @DOMICILIO1, @DOMICILIO2, @CAI, " &
               "@FECHA_VENCE_CAI, @OBSERVACIONES, @REGISTRO_CENTRO_COSTO, @NUMERO_UNIDAD_NEGOCIO, @NUMERO_LOCAL, @NUMERO_ESTABLECIMIENTO, @F_MODI, @F_MODI, @USUARIO)",
               numero, codigo_jurisdiccion, tipo_forma_emision_factura, domicilio1, domicilio2, cai, fecha_vence_cai, observaciones, registro_centro_costo, numero_unidad_negocio, numero_local, numero_establecimiento)
    End Sub

    ''' <summary>Changes the point of sale's data; its counters stay.</summary>
    Public Shared Sub UPDATE(ByVal trs As SqlClient.SqlTransaction, ByVal numero As Integer, ByVal codigo_jurisdiccion As Short, ByVal tipo_forma_emision_factura As Byte, ByVal domicilio1 As String, ByVal domicilio2 As String,
                             ByVal cai As String, ByVal fecha_vence_cai As Date, ByVal observaciones As String, ByVal registro_centro_costo As Integer, ByVal numero_unidad_negocio As Byte, ByVal numero_local As Byte,
                             ByVal numero_establecimiento As Integer)
        ' The counters, registers, FECHA_CIERREZ and F_ALTA are not in the SET list, so editing a
        ' point of sale never resets its numbering. When no row matches the key, nothing changes
        ' and no error is raised.
        GRABAR(trs, "UPDATE TABLA_PUNTOS_VENTA SET CODIGO_JURISDICCION = @CODIGO_JURISDICCION, TIPO_FORMA_EMISION_FACTURA = @TIPO_FORMA_EMISION_FACTURA, DOMICILIO1 = @DOMICILIO1, DOMICILIO2 = @DOMICILIO2, " &
               "CAI = @CAI, FECHA_VENCE_CAI = @FECHA_VENCE_CAI, OBSERVACIONES = @OBSERVACIONES, REGISTRO_CENTRO_COSTO = @REGISTRO_CENTRO_COSTO, NUMERO_UNIDAD_NEGOCIO = @NUMERO_UNIDAD_NEGOCIO, " &
               "NUMERO_LOCAL = @NUMERO_LOCAL, NUMERO_ESTABLECIMIENTO = @NUMERO_ESTABLECIMIENTO, F_MODI = @F_MODI, USUARIO = @USUARIO WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO = @NUMERO",
               numero, codigo_jurisdiccion, tipo_forma_emision_factura, domicilio1, domicilio2, cai, fecha_vence_cai, observaciones, registro_centro_costo, numero_unidad_negocio, numero_local, numero_establecimiento)
    End Sub

    ''' <summary>
    ''' Binds the parameters for both INSERT and UPDATE, so both SQL texts must use exactly these
    ''' names. Each optional field has its own marker for "none": the cost centre uses
    ''' Integer.MinValue, the unit and establishment use 0, and the CAI expiry uses Date's default.
    ''' All of these go in as NULL, while Nothing strings go in as "".
    ''' </summary>
    Private Shared Sub GRABAR(ByVal trs As SqlClient.SqlTransaction, ByVal cSql As String, ByVal numero As Integer, ByVal codigo_jurisdiccion As Short, ByVal tipo_forma_emision_factura As Byte, ByVal domicilio1 As String,
                              ByVal domicilio2 As String, ByVal cai As String, ByVal fecha_vence_cai As Date, ByVal observaciones As String, ByVal registro_centro_costo As Integer, ByVal numero_unidad_negocio As Byte,
                              ByVal numero_local As Byte, ByVal numero_establecimiento As Integer)
        Using cmd As New SqlClient.SqlCommand(cSql, trs.Connection, trs)
            With cmd.Parameters
                .AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                .AddWithValue("@NUMERO", numero)
                .AddWithValue("@CODIGO_JURISDICCION", codigo_jurisdiccion)
                .AddWithValue("@TIPO_FORMA_EMISION_FACTURA", tipo_forma_emision_factura)
                .AddWithValue("@DOMICILIO1", If(domicilio1, ""))
                .AddWithValue("@DOMICILIO2", If(domicilio2, ""))
                .AddWithValue("@CAI", If(cai, ""))
                ' Comparing with Nothing tests for Date's default value. CObj boxes the date so
                ' that If has a common type with DBNull.
                .AddWithValue("@FECHA_VENCE_CAI", If(fecha_vence_cai = Nothing, DBNull.Value, CObj(fecha_vence_cai)))
                .AddWithValue("@OBSERVACIONES", If(observaciones, ""))
                .AddWithValue("@REGISTRO_CENTRO_COSTO", If(registro_centro_costo = Integer.MinValue, DBNull.Value, CObj(registro_centro_costo)))
                .AddWithValue("@NUMERO_UNIDAD_NEGOCIO", If(numero_unidad_negocio = 0, DBNull.Value, CObj(numero_unidad_negocio)))
                .AddWithValue("@NUMERO_LOCAL", numero_local)
                ' The establishment arrives as an Integer but the column is SMALLINT, so CShort
                ' throws OverflowException for values outside -32768 to 32767.
                .AddWithValue("@NUMERO_ESTABLECIMIENTO", If(numero_establecimiento = 0, DBNull.Value, CObj(CShort(numero_establecimiento))))
                ' One timestamp per call. On insert it fills both F_ALTA and F_MODI through the
                ' shared @F_MODI.
                .AddWithValue("@F_MODI", Date.Now)
                ' Uses the shared current user rather than a parameter, and a Nothing user is
                ' stored as "".
                .AddWithValue("@USUARIO", If(USUARIO, ""))
            End With
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    ''' <summary>
    ''' Removes the point of sale together with all its counters inside trs. When no row matches,
    ''' nothing changes and no error is raised.
    ''' </summary>
    Public Shared Sub DELETE(ByVal trs As SqlClient.SqlTransaction, ByVal numero As Integer)
        Using cmd As New SqlClient.SqlCommand("DELETE FROM TABLA_PUNTOS_VENTA WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO = @NUMERO", trs.Connection, trs)
            cmd.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
            cmd.Parameters.AddWithValue("@NUMERO", numero)
            cmd.ExecuteNonQuery()
        End Using
    End Sub
End Class

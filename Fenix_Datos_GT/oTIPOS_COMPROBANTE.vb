''' <summary>
''' The voucher types (TIPOS_COMPROBANTE): the program's code (TiposComprobanteENUM), the AFIP
''' code it is reported with, letter, sign (-1 for credit notes), whether it shows IVA apart, the
''' issuer/receiver combinations it serves in purchases (RIRI, RIOT, OTRI, OTOT: registered or
''' other issuer to registered or other receiver) and where it can be issued.
''' </summary>
Public Class oTIPOS_COMPROBANTE

    Public Const TABLE_NAME As String = "TIPOS_COMPROBANTE"

    ''' <summary>TIPO, DESCRIPCION, RIRI, RIOT, OTRI, OTOT, CLASE, LETRA, DESCRIPCION_CORTA,
    ''' DISCRIMINA_IVA, SIGNO, TIPO_AFIP, ADMITE_CONTROL_CONTADOR, ADMITE_CONTROLADOR_FISCAL,
    ''' ADMITE_FACTURA_ELECTRONICA, VENTAS, COMPRAS.</summary>
    Private Shared ReadOnly FILAS As Object(,) = {
        {1, "FACTURA C", False, False, True, True, "FA", "C", "FC", False, 1, 11, True, False, False, True, True},
        {5, "FACTURA A", True, False, False, False, "FA", "A", "FA", True, 1, 1, True, False, False, True, True},
        {6, "FACTURA B", False, True, False, False, "FA", "B", "FB", False, 1, 6, True, False, False, True, True},
        {7, "NOTA DE DEBITO A", True, False, False, False, "ND", "A", "NDA", True, 1, 2, True, False, False, True, True},
        {8, "NOTA DE DEBITO B", False, True, False, False, "ND", "B", "NDB", False, 1, 7, True, False, False, True, True},
        {9, "NOTA DE DEBITO C", False, False, True, True, "ND", "C", "NDC", False, 1, 12, True, False, False, True, True},
        {10, "NOTA DE CREDITO A", True, False, False, False, "NC", "A", "NCA", True, -1, 3, True, False, False, True, True},
        {11, "NOTA DE CREDITO B", False, True, False, False, "NC", "B", "NCB", False, -1, 8, True, False, False, True, True},
        {12, "NOTA DE CREDITO C", False, False, True, True, "NC", "C", "NCC", False, -1, 13, True, False, False, True, True},
        {13, "FACTURA M", True, False, False, False, "FA", "M", "FM", True, 1, 51, True, False, False, True, True},
        {14, "NOTA DE DEBITO M", True, False, False, False, "ND", "M", "NDM", True, 1, 52, True, False, False, True, True},
        {15, "NOTA DE CREDITO M", True, False, False, False, "NC", "M", "NCM", True, -1, 53, True, False, False, True, True},
        {16, "RECIBO A", True, False, False, False, "RE", "A", "RA", True, 1, 4, False, False, False, True, True},
        {17, "RECIBO B", False, True, False, False, "RE", "B", "RB", False, 1, 9, False, False, False, True, True},
        {18, "RECIBO C", False, False, True, True, "RE", "C", "RC", False, 1, 15, False, False, False, True, True},
        {19, "RECIBO X", False, False, True, True, "RE", "X", "RX", False, 1, Nothing, False, False, False, True, True},
        {24, "FACTURA ELECTRONICA A", False, False, False, False, "FA", "A", "FA", True, 1, 1, True, False, True, True, False},
        {25, "NOTA DE DEBITO ELECTRONICA A", False, False, False, False, "ND", "A", "NDA", True, 1, 2, True, False, True, True, False},
        {26, "NOTA DE CREDITO ELECTRONICA A", False, False, False, False, "NC", "A", "NCA", True, -1, 3, True, False, True, True, False},
        {27, "FACTURA ELECTRONICA B", False, False, False, False, "FA", "B", "FB", False, 1, 6, True, False, True, True, False},
        {28, "NOTA DE DEBITO ELECTRONICA B", False, False, False, False, "ND", "B", "NDB", False, 1, 7, True, False, True, True, False},
        {29, "NOTA DE CREDITO ELECTRONICA B", False, False, False, False, "NC", "B", "NCB", False, -1, 8, True, False, True, True, False},
        {30, "FACTURA ELECTRONICA C", False, False, False, False, "FA", "C", "FC", False, 1, 11, True, False, True, True, False},
        {31, "NOTA DE DEBITO ELECTRONICA C", False, False, False, False, "ND", "C", "NDC", False, 1, 12, True, False, True, True, False},
        {32, "NOTA DE CREDITO ELECTRONICA C", False, False, False, False, "NC", "C", "NCC", False, -1, 13, True, False, True, True, False},
        {33, "FACTURA ELECTRONICA M", False, False, False, False, "FA", "M", "FM", True, 1, 51, True, False, True, True, False},
        {34, "NOTA DE DEBITO ELECTRONICA M", False, False, False, False, "ND", "M", "NDM", True, 1, 52, True, False, True, True, False},
        {35, "NOTA DE CREDITO ELECTRONICA M", False, False, False, False, "NC", "M", "NCM", True, -1, 53, True, False, True, True, False},
        {38, "TIQUE", False, False, True, True, "TQ", "", "TQ", False, 1, 83, True, True, False, True, True},
        {39, "TIQUE FACTURA A", True, False, False, False, "TF", "A", "TFA", True, 1, 81, True, True, False, True, True},
        {40, "TIQUE FACTURA B", False, True, False, False, "TF", "B", "TFB", False, 1, 82, True, True, False, True, True},
        {41, "TIQUE FACTURA C", False, False, True, True, "TF", "C", "TFC", False, 1, 111, True, True, False, True, True},
        {42, "TIQUE FACTURA M", True, False, False, False, "TF", "M", "TFM", True, 1, 118, True, True, False, True, True},
        {43, "TIQUE NOTA DE CREDITO A", False, False, False, False, "TNC", "A", "TNCA", True, -1, 112, True, True, False, True, False},
        {44, "TIQUE NOTA DE CREDITO B", False, False, False, False, "TNC", "B", "TNCB", False, -1, 113, True, True, False, True, False},
        {45, "TIQUE NOTA DE CREDITO C", False, False, False, False, "TNC", "C", "TNCC", False, -1, 114, True, True, False, True, False},
        {46, "TIQUE NOTA DE DEBITO A", False, False, False, False, "TND", "A", "TNDA", True, 1, 115, True, True, False, True, False},
        {47, "TIQUE NOTA DE DEBITO B", False, False, False, False, "TND", "B", "TNDB", False, 1, 116, True, True, False, True, False},
        {48, "TIQUE NOTA DE DEBITO C", False, False, False, False, "TND", "C", "TNDC", False, 1, 117, True, True, False, True, False},
        {68, "LIQUIDACION DE COMPRA A", False, False, False, False, "LQ", "A", "LQA", True, 1, 68, False, False, False, False, True},
        {91, "REMITO R", False, False, False, False, "RM", "", "RM", False, 1, 91, False, False, False, True, False},
        {92, "REMITO X", False, False, False, False, "RM", "X", "RMX", False, 1, Nothing, False, False, False, True, False},
        {93, "REMITO A", False, False, False, False, "RM", "A", "RMA", True, 1, Nothing, False, False, False, True, False},
        {94, "REMITO B", False, False, False, False, "RM", "B", "RMB", False, 1, Nothing, False, False, False, True, False},
        {95, "REMITO M", False, False, False, False, "RM", "M", "RMM", True, 1, Nothing, False, False, False, True, False},
        {96, "COMPROBANTE X", False, False, False, False, "X", "", "X", False, 1, Nothing, False, False, False, True, False},
        {108, "FACTURA DE CREDITO ELECTRONICA A", True, False, False, False, "FCE_FA", "A", "FCEA", True, 1, 201, False, False, True, True, True},
        {109, "NOTA DE DEBITO FCE A", True, False, False, False, "FCE_ND", "A", "NDFCEA", True, 1, 202, False, False, True, True, True},
        {110, "NOTA DE CREDITO FCE A", True, False, False, False, "FCE_NC", "A", "NCFCEA", True, -1, 203, False, False, True, True, True},
        {111, "FACTURA DE CREDITO ELECTRONICA B", False, True, False, False, "FCE_FA", "B", "FCEB", False, 1, 206, False, False, True, True, True},
        {112, "NOTA DE DEBITO FCE B", False, True, False, False, "FCE_ND", "B", "NDFCEB", False, 1, 207, False, False, True, True, True},
        {113, "NOTA DE CREDITO FCE B", False, True, False, False, "FCE_NC", "B", "NCFCEB", False, -1, 208, False, False, True, True, True},
        {114, "FACTURA DE CREDITO ELECTRONICA C", False, False, True, True, "FCE_FA", "C", "FCEC", False, 1, 211, False, False, True, True, True},
        {115, "NOTA DE DEBITO FCE C", False, False, True, True, "FCE_ND", "C", "NDFCEC", False, 1, 212, False, False, True, True, True},
        {116, "NOTA DE CREDITO FCE C", False, False, True, True, "FCE_NC", "C", "NCFCEC", False, -1, 213, False, False, True, True, True},
        {1001, "COMPROBANTE INTERNO", False, False, True, True, "FA", "X", "1001", False, 1, Nothing, True, False, False, True, True}    }

    Public Shared Sub [CREATE](ByVal trs As SqlClient.SqlTransaction)
        ' The column list begins with a comma and does not declare TIPO, DESCRIPTION or
        ' COMENTARIOS, yet INSERT writes all three. So this text is appended to the columns that
        ' the CREATE_TABLA call supplies, and it must keep its leading comma and match the
        ' seventeen columns that PARAMETROS fills.
        mTablasTipos.CREATE_TABLA(trs, TABLE_NAME, ", RIRI BIT NOT NULL DEFAULT 0, RIOT BIT NOT NULL DEFAULT 0, OTRI BIT NOT NULL DEFAULT 0, OTOT BIT NOT NULL DEFAULT 0, CLASE NVARCHAR(2), LETRA NVARCHAR(1), DESCRIPCION_CORTA NVARCHAR(10), DISCRIMINA_IVA BIT NOT NULL DEFAULT 0, SIGNO SMALLINT NOT NULL DEFAULT 1, TIPO_AFIP SMALLINT, ADMITE_CONTROL_CONTADOR BIT NOT NULL DEFAULT 0, ADMITE_CONTROLADOR_FISCAL BIT NOT NULL DEFAULT 0, ADMITE_FACTURA_ELECTRONICA BIT NOT NULL DEFAULT 0, VENTAS BIT NOT NULL DEFAULT 0, COMPRAS BIT NOT NULL DEFAULT 0")
        ' Seeding runs on the same transaction as the CREATE. The new table and its rows therefore
        ' commit or roll back together with the caller's transaction.
        INICIALIZA(trs)
    End Sub

    Public Shared Sub DROP(ByVal trs As SqlClient.SqlTransaction)
        ' The table name comes only from the constant. Dropping the table discards every row with
        ' it, including any added or changed through INSERT and UPDATE; CREATE would seed them
        ' again from FILAS.
        Using cmd As New SqlClient.SqlCommand("DROP TABLE " & TABLE_NAME, trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    ''' <summary>Adds the program's voucher types that the table has not got.</summary>
    Public Shared Sub INICIALIZA(ByVal trs As SqlClient.SqlTransaction)
        ' GetLength(0) counts the rows of FILAS, and the loop is zero-based. Each row is one
        ' voucher type with seventeen columns, in the order given in the FILAS summary.
        For i As Integer = 0 To FILAS.GetLength(0) - 1
            ' Rows are matched only by TIPO, and a type already in the table is skipped, never
            ' updated. So INICIALIZA can run again safely, but an edited row in FILAS does not
            ' reach a table that already holds that TIPO; only UPDATE changes it.
            If mTablasTipos.EXISTE(trs, TABLE_NAME, CInt(FILAS(i, 0))) Then Continue For
            ' Every TIPO in FILAS (at most 1001) fits in a Short. A Nothing in the AFIP column
            ' becomes Short.MinValue, which PARAMETROS then writes as NULL. For example, row 19
            ' (RECIBO X) is stored with no TIPO_AFIP.
            INSERT(trs, CShort(FILAS(i, 0)), CStr(FILAS(i, 1)), CBool(FILAS(i, 2)), CBool(FILAS(i, 3)), CBool(FILAS(i, 4)), CBool(FILAS(i, 5)), CStr(FILAS(i, 6)), CStr(FILAS(i, 7)), CStr(FILAS(i, 8)), CBool(FILAS(i, 9)), CShort(FILAS(i, 10)), If(FILAS(i, 11) Is Nothing, Short.MinValue, CShort(FILAS(i, 11))), CBool(FILAS(i, 12)), CBool(FILAS(i, 13)), CBool(FILAS(i, 14)), CBool(FILAS(i, 15)), CBool(FILAS(i, 16)))
        Next
    End Sub

    Private Shared Sub PARAMETROS(ByVal cmd As SqlClient.SqlCommand, ByVal tipo As Short, ByVal descripcion As String, ByVal riri As Boolean, ByVal riot As Boolean, ByVal otri As Boolean, ByVal otot As Boolean, ByVal clase As String, ByVal letra As String, ByVal descripcion_corta As String, ByVal discrimina_iva As Boolean, ByVal signo As Short, ByVal tipo_afip As Short, ByVal admite_control_contador As Boolean, ByVal admite_controlador_fiscal As Boolean, ByVal admite_factura_electronica As Boolean, ByVal ventas As Boolean, ByVal compras As Boolean)
        cmd.Parameters.AddWithValue("@TIPO", tipo)
        cmd.Parameters.AddWithValue("@DESCRIPCION", descripcion)
        cmd.Parameters.AddWithValue("@RIRI", riri)
        cmd.Parameters.AddWithValue("@RIOT", riot)
        cmd.Parameters.AddWithValue("@OTRI", otri)
        cmd.Parameters.AddWithValue("@OTOT", otot)
        cmd.Parameters.AddWithValue("@CLASE", clase)
        cmd.Parameters.AddWithValue("@LETRA", letra)
        cmd.Parameters.AddWithValue("@DESCRIPCION_CORTA", descripcion_corta)
        cmd.Parameters.AddWithValue("@DISCRIMINA_IVA", discrimina_iva)
        cmd.Parameters.AddWithValue("@SIGNO", signo)
        ' Short.MinValue is the in-program marker for "no AFIP code" and is stored as NULL. The
        ' parameter is typed SmallInt explicitly, so it has a type even when its value is DBNull,
        ' which AddWithValue would have to infer.
        cmd.Parameters.Add("@TIPO_AFIP", SqlDbType.SmallInt).Value = If(tipo_afip = Short.MinValue, CObj(DBNull.Value), CObj(tipo_afip))
        cmd.Parameters.AddWithValue("@ADMITE_CONTROL_CONTADOR", admite_control_contador)
        cmd.Parameters.AddWithValue("@ADMITE_CONTROLADOR_FISCAL", admite_controlador_fiscal)
        cmd.Parameters.AddWithValue("@ADMITE_FACTURA_ELECTRONICA", admite_factura_electronica)
        cmd.Parameters.AddWithValue("@VENTAS", ventas)
        cmd.Parameters.AddWithValue("@COMPRAS", compras)
    End Sub

    ''' <summary>Adds a voucher type; a TIPO_AFIP of Short.MinValue is stored as none.</summary>
    Public Shared Sub INSERT(ByVal trs As SqlClient.SqlTransaction, ByVal tipo As Short, ByVal descripcion As String, ByVal riri As Boolean, ByVal riot As Boolean, ByVal otri As Boolean, ByVal otot As Boolean, ByVal clase As String, ByVal letra As String, ByVal descripcion_corta As String, ByVal discrimina_iva As Boolean, ByVal signo As Short, ByVal tipo_afip As Short, ByVal admite_control_contador As Boolean, ByVal admite_controlador_fiscal As Boolean, ByVal admite_factura_electronica As Boolean, ByVal ventas As Boolean, ByVal compras As Boolean)
        ' COMENTARIOS is written as an empty literal rather than a parameter, so every inserted
        ' type starts with no comment. A TIPO that already exists makes this statement fail, which
        ' is why INICIALIZA checks EXISTE first.
        Using cmd As New SqlClient.SqlCommand("INSERT INTO TIPOS_COMPROBANTE (TIPO, DESCRIPCION, COMENTARIOS, RIRI, RIOT, OTRI, OTOT, CLASE, LETRA, DESCRIPCION_CORTA, DISCRIMINA_IVA, SIGNO, TIPO_AFIP, ADMITE_CONTROL_CONTADOR, ADMITE_CONTROLADOR_FISCAL, ADMITE_FACTURA_ELECTRONICA, VENTAS, COMPRAS) VALUES (@TIPO, @DESCRIPCION, '', @RIRI, @RIOT, @OTRI, @OTOT, @CLASE, @LETRA, @DESCRIPCION_CORTA, @DISCRIMINA_IVA, @SIGNO, @TIPO_AFIP, @ADMITE_CONTROL_CONTADOR, @ADMITE_CONTROLADOR_FISCAL, @ADMITE_FACTURA_ELECTRONICA, @VENTAS, @COMPRAS)", trs.Connection, trs)
            PARAMETROS(cmd, tipo, descripcion, riri, riot, otri, otot, clase, letra, descripcion_corta, discrimina_iva, signo, tipo_afip, admite_control_contador, admite_controlador_fiscal, admite_factura_electronica, ventas, compras)
            ' The statement runs inside the caller's transaction. A failure throws, and the caller
            ' decides whether to roll back.
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    Public Shared Sub UPDATE(ByVal trs As SqlClient.SqlTransaction, ByVal tipo As Short, ByVal descripcion As String, ByVal riri As Boolean, ByVal riot As Boolean, ByVal otri As Boolean, ByVal otot As Boolean, ByVal clase As String, ByVal letra As String, ByVal descripcion_corta As String, ByVal discrimina_iva As Boolean, ByVal signo As Short, ByVal tipo_afip As Short, ByVal admite_control_contador As Boolean, ByVal admite_controlador_fiscal As Boolean, ByVal admite_factura_electronica As Boolean, ByVal ventas As Boolean, ByVal compras As Boolean)
        ' Every column except TIPO is overwritten, so callers must pass the full set of values,
        ' not only the ones that changed. If no row has that TIPO, nothing is updated, and the
        ' unread row count means no error is raised.
        Using cmd As New SqlClient.SqlCommand("UPDATE TIPOS_COMPROBANTE SET DESCRIPCION = @DESCRIPCION, RIRI = @RIRI, RIOT = @RIOT, OTRI = @OTRI, OTOT = @OTOT, CLASE = @CLASE, LETRA = @LETRA, DESCRIPCION_CORTA = @DESCRIPCION_CORTA, DISCRIMINA_IVA = @DISCRIMINA_IVA, SIGNO = @SIGNO, TIPO_AFIP = @TIPO_AFIP, ADMITE_CONTROL_CONTADOR = @ADMITE_CONTROL_CONTADOR, ADMITE_CONTROLADOR_FISCAL = @ADMITE_CONTROLADOR_FISCAL, ADMITE_FACTURA_ELECTRONICA = @ADMITE_FACTURA_ELECTRONICA, VENTAS = @VENTAS, COMPRAS = @COMPRAS WHERE TIPO = @TIPO", trs.Connection, trs)
            ' A tipo_afip of Short.MinValue clears TIPO_AFIP to NULL here, just as it does on
            ' INSERT.
            PARAMETROS(cmd, tipo, descripcion, riri, riot, otri, otot, clase, letra, descripcion_corta, discrimina_iva, signo, tipo_afip, admite_control_contador, admite_controlador_fiscal, admite_factura_electronica, ventas, compras)
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    Public Shared Sub DELETE(ByVal trs As SqlClient.SqlTransaction, ByVal tipo As Short)
        ' Deleting a TIPO that is not in the table affects no rows and raises no error, because
        ' the count from ExecuteNonQuery is ignored.
        Using cmd As New SqlClient.SqlCommand("DELETE FROM TIPOS_COMPROBANTE WHERE TIPO = @TIPO", trs.Connection, trs)
            cmd.Parameters.AddWithValue("@TIPO", tipo)
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    Public Shared Function SELECT_DESCRIPCION(ByVal tipo As Integer) As String
        ' The text is read through the shared mTablasTipos.TEXTO helper, keyed by TIPO. Here tipo
        ' is an Integer, while INSERT, UPDATE and DELETE take a Short.
        Return mTablasTipos.TEXTO(TABLE_NAME, "DESCRIPCION", tipo)
    End Function

    Public Shared Function SELECT_DESCRIPCION_CORTA(ByVal tipo As Integer) As String
        ' The short description is the code shown in FILAS, such as "FA" for TIPO 5. It is not
        ' unique: TIPO 5 and TIPO 24 both carry "FA".
        Return mTablasTipos.TEXTO(TABLE_NAME, "DESCRIPCION_CORTA", tipo)
    End Function

    Public Shared Function SELECT_LETRA(ByVal tipo As Integer) As String
        ' LETRA is one character at most and can be empty. For example, TIQUE (38), REMITO R (91)
        ' and COMPROBANTE X (96) are seeded with "".
        Return mTablasTipos.TEXTO(TABLE_NAME, "LETRA", tipo)
    End Function

    ''' <summary>1, or -1 for the vouchers that subtract (credit notes); 0 for an unknown type.</summary>
    Public Shared Function SELECT_SIGNO(ByVal tipo As Integer) As Short
        ' SIGNO is NOT NULL DEFAULT 1, so a stored row never yields DBNull here. Only the helper's
        ' answer for a type with no row ends up as 0.
        Dim v As Object = mTablasTipos.CAMPO(TABLE_NAME, "SIGNO", tipo)
        If v Is DBNull.Value Then Return 0S
        ' The SMALLINT column comes back as a Short, and CShort keeps it. For example, TIPO 10
        ' (NOTA DE CREDITO A) gives -1, and TIPO 5 gives 1.
        Return CShort(v)
    End Function

    ''' <summary>AFIP code of the voucher type; Short.MinValue when it has none.</summary>
    Public Shared Function SELECT_TIPO_AFIP(ByVal tipo As Integer) As Short
        ' TIPO_AFIP is the one nullable numeric column. In the seeded rows it is NULL for 19, 92,
        ' 93, 94, 95, 96 and 1001.
        Dim v As Object = mTablasTipos.CAMPO(TABLE_NAME, "TIPO_AFIP", tipo)
        ' NULL maps back to the same Short.MinValue marker that INSERT and UPDATE accept. A value
        ' read here can therefore be passed straight back to UPDATE without changing the row.
        If v Is DBNull.Value Then Return Short.MinValue
        Return CShort(v)
    End Function

    ''' <summary>
    ''' All three flags read through this method are declared NOT NULL DEFAULT 0. So DBNull can only
    ''' come from the helper, and it is read as False. An unknown type thus answers False to every
    ''' flag.
    ''' </summary>
    Private Shared Function BANDERA(ByVal tipo As Integer, ByVal columna As String) As Boolean
        Dim v As Object = mTablasTipos.CAMPO(TABLE_NAME, columna, tipo)
        ' AndAlso keeps CBool from ever seeing DBNull, which it could not convert.
        Return v IsNot DBNull.Value AndAlso CBool(v)
    End Function

    Public Shared Function SELECT_DISCRIMINA_IVA(ByVal tipo As Integer) As Boolean
        ' From the seed, the A and M letters and LIQUIDACION DE COMPRA A discriminate IVA; B, C, X
        ' and the rows with an empty letter do not.
        Return BANDERA(tipo, "DISCRIMINA_IVA")
    End Function

    Public Shared Function SELECT_ADMITE_CONTROLADOR_FISCAL(ByVal tipo As Integer) As Boolean
        ' In the seed, only the TIQUE rows (38 to 48) admit the fiscal controller.
        Return BANDERA(tipo, "ADMITE_CONTROLADOR_FISCAL")
    End Function

    Public Shared Function SELECT_ADMITE_FACTURA_ELECTRONICA(ByVal tipo As Integer) As Boolean
        ' The electronic rows 24 to 35 and the FCE rows 108 to 116 are the seeded types with this
        ' flag set. The same flag drives the ordering in TIPO_DE_AFIP.
        Return BANDERA(tipo, "ADMITE_FACTURA_ELECTRONICA")
    End Function

    Private Shared Function TIPO_DE_AFIP(ByVal tipo_afip As Integer, ByVal filtro As String) As Short
        ' Unlike the write methods, this opens its own connection. It takes no part in any
        ' caller's transaction.
        Using cn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            cn.Open()
            ' filtro is appended as SQL text after the WHERE condition, so it must be empty or
            ' begin with " AND". Several TIPO values share an AFIP code. For example, AFIP 1
            ' matches TIPO 5 (not electronic) and TIPO 24 (electronic); DESC on the flag puts 24
            ' first, and TIPO breaks any remaining tie.
            Using cmd As New SqlClient.SqlCommand("SELECT TOP 1 TIPO FROM TIPOS_COMPROBANTE WHERE TIPO_AFIP = @TIPO_AFIP" & filtro & " ORDER BY ADMITE_FACTURA_ELECTRONICA DESC, TIPO", cn)
                cmd.Parameters.AddWithValue("@TIPO_AFIP", tipo_afip)
                ' ExecuteScalar returns Nothing when no row matches. That is the case for an AFIP
                ' code the table lacks, and for a NULL TIPO_AFIP, since equality never matches
                ' NULL.
                Dim v As Object = cmd.ExecuteScalar()
                If v Is Nothing OrElse v Is DBNull.Value Then Return Short.MinValue
                ' TIPO comes back as a SMALLINT, so CShort does not narrow it.
                Return CShort(v)
            End Using
        End Using
    End Function

    ''' <summary>The program's voucher type for an AFIP code (an electronic one first); Short.MinValue when none.</summary>
    Public Shared Function SELECT_TIPO(ByVal tipo_afip As Integer) As Short
        ' With the seeded rows, AFIP 68 gives 68 (LIQUIDACION DE COMPRA A), and AFIP 201 gives
        ' 108.
        Return TIPO_DE_AFIP(tipo_afip, "")
    End Function

    ''' <summary>As SELECT_TIPO, among the sales voucher types.</summary>
    Public Shared Function SELECT_VENTAS_TIPO(ByVal tipo_afip As Integer) As Short
        ' The extra condition can drop a match that SELECT_TIPO finds. AFIP 68 gives
        ' Short.MinValue here, because row 68 has VENTAS off. AFIP 1 still gives 24, since both 5
        ' and 24 are sales types.
        Return TIPO_DE_AFIP(tipo_afip, " AND VENTAS = 1")
    End Function

    Public Shared Function EXISTE_TIPO_AFIP(ByVal tipo_afip As Integer) As Boolean
        ' The answer is True when at least one row carries that AFIP code, whatever its VENTAS
        ' setting. A stored TIPO equal to Short.MinValue would read as absent, because that value
        ' doubles as the "none" marker.
        Return TIPO_DE_AFIP(tipo_afip, "") <> Short.MinValue
    End Function

End Class

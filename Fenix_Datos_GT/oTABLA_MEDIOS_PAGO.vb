''' <summary>
''' Means of payment (TABLA_MEDIOS_PAGO, key REGISTRO_CUIT + CODIGO): their kind (TIPO_MEDIO_PAGO,
''' TiposMedioPagoENUM), whether they serve collections and payments, the treasury account they
''' move (CODIGO_CUENTA_TESORERIA), their currency, a short name for the point of sale and whether
''' they give change (ADMITE_VUELTO).
''' </summary>
Public Class oTABLA_MEDIOS_PAGO

    ''' <summary>Callers append WHERE on TABLA_MEDIOS_PAGO.</summary>
    Public Const SQL As String = "SELECT TABLA_MEDIOS_PAGO.REGISTRO_CUIT, TABLA_MEDIOS_PAGO.CODIGO, TABLA_MEDIOS_PAGO.DESCRIPCION, TABLA_MEDIOS_PAGO.TIPO_MEDIO_PAGO, TABLA_MEDIOS_PAGO.COBROS, TABLA_MEDIOS_PAGO.PAGOS, TABLA_MEDIOS_PAGO.CODIGO_CUENTA_TESORERIA, TABLA_MEDIOS_PAGO.TIPO_MONEDA, TABLA_MEDIOS_PAGO.NOMBRE, TABLA_MEDIOS_PAGO.ADMITE_VUELTO, TIPOS_MEDIO_PAGO.DESCRIPCION AS DESCRIPCION_TIPO_MEDIO_PAGO, TABLA_CUENTAS_TESORERIA.DESCRIPCION AS DESCRIPCION_CUENTA_TESORERIA, TIPOS_MONEDA.DESCRIPCION AS DESCRIPCION_TIPO_MONEDA FROM TABLA_MEDIOS_PAGO LEFT JOIN TIPOS_MEDIO_PAGO ON TIPOS_MEDIO_PAGO.TIPO = TABLA_MEDIOS_PAGO.TIPO_MEDIO_PAGO LEFT JOIN TABLA_CUENTAS_TESORERIA ON TABLA_CUENTAS_TESORERIA.REGISTRO_CUIT = TABLA_MEDIOS_PAGO.REGISTRO_CUIT AND TABLA_CUENTAS_TESORERIA.CODIGO = TABLA_MEDIOS_PAGO.CODIGO_CUENTA_TESORERIA LEFT JOIN TIPOS_MONEDA ON TIPOS_MONEDA.TIPO = TABLA_MEDIOS_PAGO.TIPO_MONEDA"

    Public Shared Sub [CREATE](ByVal trs As SqlClient.SqlTransaction)
        ' EJECUTAR_TESORERIA takes the transaction first, then the SQL, then name-value pairs,
        ' unlike EJECUTAR_VENTAS. COBROS, PAGOS and ADMITE_VUELTO default to 0. TIPO_CAMBIO and
        ' TIPO_FORMULA_MEDIO_PAGO are created here, but INSERT and UPDATE below do not write them.
        EJECUTAR_TESORERIA(trs, "CREATE TABLE TABLA_MEDIOS_PAGO (REGISTRO_CUIT INT NOT NULL, CODIGO SMALLINT NOT NULL, DESCRIPCION NVARCHAR(50), TIPO_MEDIO_PAGO TINYINT, COBROS BIT NOT NULL DEFAULT 0, PAGOS BIT NOT NULL DEFAULT 0, CODIGO_CUENTA_TESORERIA SMALLINT, TIPO_MONEDA SMALLINT, NOMBRE NVARCHAR(40), ADMITE_VUELTO BIT NOT NULL DEFAULT 0, TIPO_CAMBIO MONEY, TIPO_FORMULA_MEDIO_PAGO SMALLINT, CONSTRAINT PK_TABLA_MEDIOS_PAGO PRIMARY KEY CLUSTERED (REGISTRO_CUIT, CODIGO))")
    End Sub

    Public Shared Sub [INSERT](ByVal trs As SqlClient.SqlTransaction, ByVal codigo As Short, ByVal descripcion As String, ByVal tipo_medio_pago As TiposMedioPagoENUM, ByVal cobros As Boolean, ByVal pagos As Boolean, ByVal codigo_cuenta_tesoreria As Short, ByVal tipo_moneda As Short, ByVal nombre As String, ByVal admite_vuelto As Boolean)
        ' The kind is sent with CByte because the column is TINYINT, so an enum value above 255
        ' throws OverflowException before the command runs. A null name is stored as ""; the
        ' description is sent as given.
        EJECUTAR_TESORERIA(trs, "INSERT INTO TABLA_MEDIOS_PAGO (REGISTRO_CUIT, CODIGO, DESCRIPCION, TIPO_MEDIO_PAGO, COBROS, PAGOS, CODIGO_CUENTA_TESORERIA, TIPO_MONEDA, NOMBRE, ADMITE_VUELTO) VALUES (@REGISTRO_CUIT, @CODIGO, @DESCRIPCION, @TIPO_MEDIO_PAGO, @COBROS, @PAGOS, @CODIGO_CUENTA_TESORERIA, @TIPO_MONEDA, @NOMBRE, @ADMITE_VUELTO)",
                           "@CODIGO", codigo, "@DESCRIPCION", descripcion, "@TIPO_MEDIO_PAGO", CByte(tipo_medio_pago), "@COBROS", cobros, "@PAGOS", pagos, "@CODIGO_CUENTA_TESORERIA", codigo_cuenta_tesoreria, "@TIPO_MONEDA", tipo_moneda, "@NOMBRE", If(nombre, ""), "@ADMITE_VUELTO", admite_vuelto)
    End Sub

    Public Shared Sub [UPDATE](ByVal trs As SqlClient.SqlTransaction, ByVal codigo As Short, ByVal descripcion As String, ByVal tipo_medio_pago As TiposMedioPagoENUM, ByVal cobros As Boolean, ByVal pagos As Boolean, ByVal codigo_cuenta_tesoreria As Short, ByVal tipo_moneda As Short, ByVal nombre As String, ByVal admite_vuelto As Boolean)
        ' Writes the same columns as INSERT for an existing code, and a code that does not exist
        ' updates nothing. CODIGO itself cannot change here; UPDATE_CODIGO does that.
        EJECUTAR_TESORERIA(trs, "UPDATE TABLA_MEDIOS_PAGO SET DESCRIPCION = @DESCRIPCION, TIPO_MEDIO_PAGO = @TIPO_MEDIO_PAGO, COBROS = @COBROS, PAGOS = @PAGOS, CODIGO_CUENTA_TESORERIA = @CODIGO_CUENTA_TESORERIA, TIPO_MONEDA = @TIPO_MONEDA, NOMBRE = @NOMBRE, ADMITE_VUELTO = @ADMITE_VUELTO WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND CODIGO = @CODIGO",
                           "@CODIGO", codigo, "@DESCRIPCION", descripcion, "@TIPO_MEDIO_PAGO", CByte(tipo_medio_pago), "@COBROS", cobros, "@PAGOS", pagos, "@CODIGO_CUENTA_TESORERIA", codigo_cuenta_tesoreria, "@TIPO_MONEDA", tipo_moneda, "@NOMBRE", If(nombre, ""), "@ADMITE_VUELTO", admite_vuelto)
    End Sub

    ''' <summary>Removes the means of payment and its assignment to the cash registers.</summary>
    Public Shared Sub DELETE_PAGO(ByVal codigo As Short)
        Using cn As New SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER())
            cn.Open()
            Dim trs = cn.BeginTransaction()
            ' The cash-register assignments go first, then the means of payment itself, in one
            ' transaction committed only after both deletes.
            EJECUTAR_TESORERIA(trs, "DELETE FROM TABLA_CAJAS_MEDIOS_PAGO WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND CODIGO = @CODIGO", "@CODIGO", codigo)
            EJECUTAR_TESORERIA(trs, "DELETE FROM TABLA_MEDIOS_PAGO WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND CODIGO = @CODIGO", "@CODIGO", codigo)
            trs.Commit()
        End Using
    End Sub

    ''' <summary>Renumbers the means of payment here and in the cash registers that take it; the entries are changed by their own classes.</summary>
    Public Shared Sub UPDATE_CODIGO(ByVal trs As SqlClient.SqlTransaction, ByVal codigo_actual As Short, ByVal codigo_nuevo As Short)
        ' Both tables change in the caller's transaction, so they change together when it commits.
        ' If codigo_nuevo is already taken by another means of payment, the primary key makes the
        ' first UPDATE fail.
        EJECUTAR_TESORERIA(trs, "UPDATE TABLA_MEDIOS_PAGO SET CODIGO = @NUEVO WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND CODIGO = @ACTUAL", "@NUEVO", codigo_nuevo, "@ACTUAL", codigo_actual)
        EJECUTAR_TESORERIA(trs, "UPDATE TABLA_CAJAS_MEDIOS_PAGO SET CODIGO = @NUEVO WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND CODIGO = @ACTUAL", "@NUEVO", codigo_nuevo, "@ACTUAL", codigo_actual)
    End Sub

    ''' <summary>Points the means of payment of one treasury account at its new code.</summary>
    Public Shared Sub UPDATE_CODIGO_CUENTA_TESORERIA(ByVal trs As SqlClient.SqlTransaction, ByVal codigo_actual As Short, ByVal codigo_nuevo As Short)
        ' Every means of payment on the old account moves to the new one; means on other accounts
        ' are untouched.
        EJECUTAR_TESORERIA(trs, "UPDATE TABLA_MEDIOS_PAGO SET CODIGO_CUENTA_TESORERIA = @NUEVO WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND CODIGO_CUENTA_TESORERIA = @ACTUAL", "@NUEVO", codigo_nuevo, "@ACTUAL", codigo_actual)
    End Sub

    Public Shared Function EXISTE(ByVal codigo As Short) As Boolean
        ' Nothing is passed as the transaction, so this count is not made inside the caller's
        ' transaction.
        Return CInt(ESCALAR_TESORERIA(Nothing, "SELECT COUNT(*) FROM TABLA_MEDIOS_PAGO WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND CODIGO = @CODIGO", "@CODIGO", codigo)) > 0
    End Function

    Public Shared Function SELECT_COUNT() As Integer
        ' Counts the company's means of payment; 0 when it has none.
        Return CInt(ESCALAR_TESORERIA(Nothing, "SELECT COUNT(*) FROM TABLA_MEDIOS_PAGO WHERE REGISTRO_CUIT = @REGISTRO_CUIT"))
    End Function

    ''' <summary>How many means of payment move the treasury account (an account in use cannot be deleted).</summary>
    Public Shared Function SELECT_COUNT_CODIGO_CUENTA(ByVal codigo_cuenta_tesoreria As Short) As Integer
        Return CInt(ESCALAR_TESORERIA(Nothing, "SELECT COUNT(*) FROM TABLA_MEDIOS_PAGO WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND CODIGO_CUENTA_TESORERIA = @CODIGO_CUENTA_TESORERIA", "@CODIGO_CUENTA_TESORERIA", codigo_cuenta_tesoreria))
    End Function

    ''' <summary>The lowest code of a means of payment of that kind; 0 when there is none.</summary>
    Public Shared Function SELECT_CODIGO_TIPO_MEDIO_PAGO(ByVal tipo_medio_pago As TiposMedioPagoENUM) As Short
        ' MIN picks the lowest code: with codes 3 and 7 of that kind, 3 is returned.
        Dim v = ESCALAR_TESORERIA(Nothing, "SELECT MIN(CODIGO) FROM TABLA_MEDIOS_PAGO WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND TIPO_MEDIO_PAGO = @TIPO_MEDIO_PAGO", "@TIPO_MEDIO_PAGO", CByte(tipo_medio_pago))
        ' 0 when the read returns Nothing.
        Return If(v Is Nothing, CShort(0), CShort(v))
    End Function

    Private Shared Function CAMPO(ByVal codigo As Short, ByVal columna As String) As Object
        ' columna is pasted into the SQL text; each caller here passes a fixed column name. The
        ' SELECT_ methods below treat Nothing as a code that does not exist.
        Return ESCALAR_TESORERIA(Nothing, "SELECT " & columna & " FROM TABLA_MEDIOS_PAGO WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND CODIGO = @CODIGO", "@CODIGO", codigo)
    End Function

    ''' <summary>"" for a code that does not exist.</summary>
    Public Shared Function SELECT_DESCRIPCION(ByVal codigo As Short) As String
        Dim v = CAMPO(codigo, "DESCRIPCION")
        Return If(v Is Nothing, "", CStr(v))
    End Function

    Public Shared Function SELECT_ADMITE_VUELTO(ByVal codigo As Short) As Boolean
        Dim v = CAMPO(codigo, "ADMITE_VUELTO")
        ' A code that does not exist reads as False, so it gives no change.
        Return v IsNot Nothing AndAlso CBool(v)
    End Function

    ''' <summary>0 for a code that does not exist.</summary>
    Public Shared Function SELECT_CODIGO_CUENTA_TESORERIA(ByVal codigo As Short) As Short
        Dim v = CAMPO(codigo, "CODIGO_CUENTA_TESORERIA")
        Return If(v Is Nothing, CShort(0), CShort(v))
    End Function

    ''' <summary>0 for a code that does not exist.</summary>
    Public Shared Function SELECT_TIPO_MEDIO_PAGO(ByVal codigo As Short) As TiposMedioPagoENUM
        Dim v = CAMPO(codigo, "TIPO_MEDIO_PAGO")
        ' The value goes through CInt before CType to the enum; a code that does not exist gives
        ' 0.
        Return If(v Is Nothing, CType(0, TiposMedioPagoENUM), CType(CInt(v), TiposMedioPagoENUM))
    End Function

    ''' <summary>The local currency when the means of payment names none.</summary>
    Public Shared Function SELECT_TIPO_MONEDA(ByVal codigo As Short) As Short
        Dim v = CAMPO(codigo, "TIPO_MONEDA")
        ' When the read returns Nothing, MonedaLocal stands in, so callers always get a currency.
        Return If(v Is Nothing, CShort(TiposMonedaENUM.MonedaLocal), CShort(v))
    End Function
End Class

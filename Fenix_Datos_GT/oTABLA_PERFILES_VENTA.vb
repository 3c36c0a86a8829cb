''' <summary>
''' Sales profiles (TABLA_PERFILES_VENTAS, key REGISTRO_CUIT + REGISTRO): what a salesperson may do
''' when invoicing - how delivery of invoiced goods is controlled, whether taxes may be edited or
''' their dialog is shown, and the highest price of a "various items" line (NULL = no limit).
''' </summary>
Public Class oTABLA_PERFILES_VENTA

    Public Const TABLE_NAME As String = "TABLA_PERFILES_VENTAS"

    Public Shared ReadOnly Property SQL As String
        Get
            ' The LEFT JOIN keeps profiles whose TIPO_CONTROL_ENTREGA_FACTURAS is NULL or has no
            ' matching TIPO. For those, DESCRIPCION_TIPO_CONTROL_ENTREGA_FACTURAS comes back NULL.
            ' There is no WHERE clause, so the text covers the profiles of every REGISTRO_CUIT.
            Return "SELECT TABLA_PERFILES_VENTAS.*, TIPOS_CONTROL_ENTREGA_FACTURA.DESCRIPCION AS DESCRIPCION_TIPO_CONTROL_ENTREGA_FACTURAS FROM TABLA_PERFILES_VENTAS LEFT JOIN TIPOS_CONTROL_ENTREGA_FACTURA ON TIPOS_CONTROL_ENTREGA_FACTURA.TIPO = TABLA_PERFILES_VENTAS.TIPO_CONTROL_ENTREGA_FACTURAS"
        End Get
    End Property

    Public Shared Sub [CREATE](ByVal trs As SqlClient.SqlTransaction)
        ' The command runs on trs.Connection enlisted in trs, so the table exists only once the
        ' caller commits. Every setting column is nullable, and the readers below map NULL to 0,
        ' False or no limit.
        Using cmd As New SqlClient.SqlCommand("
         CREATE TABLE TABLA_PERFILES_VENTAS (
         REGISTRO_CUIT INT NOT NULL,
         REGISTRO INT NOT NULL,
         DESCRIPCION NVARCHAR(50),
         TIPO_CONTROL_ENTREGA_FACTURAS SMALLINT,
         ADMITIR_MODIFICAR_IMPUESTOS BIT,
         MOSTRAR_DIALOGO_IMPUESTOS BIT,
         MONTO_MAXIMO_ARTICULOS_VARIOS MONEY,
         CONSTRAINT PK_TABLA_PERFILES_VENTAS PRIMARY KEY (REGISTRO_CUIT, REGISTRO))", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    ''' <summary>registro Integer.MinValue reads over all the company's profiles.</summary>
    Private Shared Function VALOR(ByVal columna As String, ByVal registro As Integer) As Object
        ' Each read opens a connection of its own instead of joining a caller's transaction, so it
        ' sees only committed profiles.
        Using cn As New SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER())
            cn.Open()
            ' With the Integer.MinValue sentinel the REGISTRO condition is left out, so
            ' SELECT_COUNT's COUNT(*) spans every profile of the company. @REGISTRO is still bound
            ' below, but the text then never refers to it.
            Using cmd As New SqlClient.SqlCommand("SELECT " & columna & " FROM TABLA_PERFILES_VENTAS WHERE REGISTRO_CUIT = @REGISTRO_CUIT" & If(registro = Integer.MinValue, "", " AND REGISTRO = @REGISTRO"), cn)
                cmd.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                cmd.Parameters.AddWithValue("@REGISTRO", registro)
                Dim r As Object = cmd.ExecuteScalar
                ' ExecuteScalar gives Nothing when no row matches and DBNull.Value when the column
                ' is NULL. Both become Nothing, so every caller tests a single case.
                If r Is Nothing OrElse IsDBNull(r) Then Return Nothing
                Return r
            End Using
        End Using
    End Function

    Public Shared Function SELECT_COUNT() As Integer
        ' COUNT(*) always yields one row, even for a company with no profiles, so CInt gets 0
        ' rather than Nothing.
        Return CInt(VALOR("COUNT(*)", Integer.MinValue))
    End Function

    Public Shared Function SELECT_TIPO_CONTROL_ENTREGA_FACTURAS(ByVal registro As Integer) As mTiposGeneral.TiposControlEntregaFacturaVentaENUM
        Dim v As Object = VALOR("TIPO_CONTROL_ENTREGA_FACTURAS", registro)
        ' A missing profile or a NULL column gives the enum's 0 value.
        Return If(v Is Nothing, 0, CInt(v))
    End Function

    Public Shared Function ADMITIR_MODIFICAR_IMPUESTOS(ByVal registro As Integer) As Boolean
        Dim v As Object = VALOR("ADMITIR_MODIFICAR_IMPUESTOS", registro)
        ' A missing profile or a NULL column reads as not allowed. MOSTRAR_DIALOGO_IMPUESTOS below
        ' treats its column the same way.
        Return v IsNot Nothing AndAlso CBool(v)
    End Function

    ''' <summary>Same as ADMITIR_MODIFICAR_IMPUESTOS, under the name some callers use.</summary>
    Public Shared Function get_ADMITIR_MODIFICAR_IMPUESTOS(ByVal registro As Integer) As Boolean
        Return ADMITIR_MODIFICAR_IMPUESTOS(registro)
    End Function

    Public Shared Function MOSTRAR_DIALOGO_IMPUESTOS(ByVal registro As Integer) As Boolean
        Dim v As Object = VALOR("MOSTRAR_DIALOGO_IMPUESTOS", registro)
        Return v IsNot Nothing AndAlso CBool(v)
    End Function

    ''' <summary>Decimal.MaxValue when the profile sets no limit.</summary>
    Public Shared Function SELECT_MAXIMO_MONTO_ARTICULOS_VARIOS(ByVal registro As Integer) As Decimal
        Dim v As Object = VALOR("MONTO_MAXIMO_ARTICULOS_VARIOS", registro)
        ' Decimal.MaxValue means no limit, so any price compared with it falls within the limit. A
        ' stored 0 is a real limit of zero.
        Return If(v Is Nothing, Decimal.MaxValue, CDec(v))
    End Function

    ''' <summary>New profile with the next REGISTRO of the company, which it returns. A negative maximum stores no limit.</summary>
    Public Shared Function INSERT(ByVal trs As SqlClient.SqlTransaction, ByVal descripcion As String, ByVal tipo_control_entrega_facturas As mTiposGeneral.TiposControlEntregaFacturaVentaENUM,
                                  ByVal admitir_modificar_impuestos As Boolean, ByVal mostrar_dialogo_impuestos As Boolean, ByVal monto_maximo_articulos_varios As Decimal) As Integer
        Dim registro As Integer
        ' The next number is read on trs's connection inside the transaction. With REGISTRO 1, 2
        ' and 5 present it gives 6; with none, ISNULL turns the NULL MAX into 0 and the result is
        ' 1.
        Using cmd As New SqlClient.SqlCommand("SELECT ISNULL(MAX(REGISTRO), 0) + 1 FROM TABLA_PERFILES_VENTAS WHERE REGISTRO_CUIT = @REGISTRO_CUIT", trs.Connection, trs)
            cmd.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
            registro = CInt(cmd.ExecuteScalar)
        End Using
        ' GRABAR binds @REGISTRO to the number just computed, and the same number is returned to
        ' the caller.
        GRABAR(trs, "INSERT INTO TABLA_PERFILES_VENTAS (REGISTRO_CUIT, REGISTRO, DESCRIPCION, TIPO_CONTROL_ENTREGA_FACTURAS, ADMITIR_MODIFICAR_IMPUESTOS, MOSTRAR_DIALOGO_IMPUESTOS, MONTO_MAXIMO_ARTICULOS_VARIOS) " &
               "VALUES (@REGISTRO_CUIT, @REGISTRO, @DESCRIPCION, @TIPO, @ADMITIR, @MOSTRAR, @MAXIMO)", registro, descripcion, tipo_control_entrega_facturas, admitir_modificar_impuestos, mostrar_dialogo_impuestos, monto_maximo_articulos_varios)
        Return registro
    End Function

    Public Shared Sub UPDATE(ByVal trs As SqlClient.SqlTransaction, ByVal registro As Integer, ByVal descripcion As String, ByVal tipo_control_entrega_facturas As mTiposGeneral.TiposControlEntregaFacturaVentaENUM,
                             ByVal admitir_modificar_impuestos As Boolean, ByVal mostrar_dialogo_impuestos As Boolean, ByVal monto_maximo_articulos_varios As Decimal)
        ' If registro is not a profile of the current REGISTRO_CUIT, the WHERE matches nothing and
        ' no row changes.
        GRABAR(trs, "UPDATE TABLA_PERFILES_VENTAS SET DESCRIPCION = @DESCRIPCION, TIPO_CONTROL_ENTREGA_FACTURAS = @TIPO, ADMITIR_MODIFICAR_IMPUESTOS = @ADMITIR, MOSTRAR_DIALOGO_IMPUESTOS = @MOSTRAR, " &
               "MONTO_MAXIMO_ARTICULOS_VARIOS = @MAXIMO WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND REGISTRO = @REGISTRO", registro, descripcion, tipo_control_entrega_facturas, admitir_modificar_impuestos, mostrar_dialogo_impuestos, monto_maximo_articulos_varios)
    End Sub

    ''' <summary>
    ''' INSERT and UPDATE both use the same seven parameter names, so their binding lives here. tipo
    ''' receives the enum as its Integer value.
    ''' </summary>
    Private Shared Sub GRABAR(ByVal trs As SqlClient.SqlTransaction, ByVal cSql As String, ByVal registro As Integer, ByVal descripcion As String, ByVal tipo As Integer, ByVal admitir As Boolean, ByVal mostrar As Boolean, ByVal maximo As Decimal)
        Using cmd As New SqlClient.SqlCommand(cSql, trs.Connection, trs)
            cmd.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
            cmd.Parameters.AddWithValue("@REGISTRO", registro)
            ' A Nothing description is stored as "" rather than NULL.
            cmd.Parameters.AddWithValue("@DESCRIPCION", If(descripcion, ""))
            cmd.Parameters.AddWithValue("@TIPO", tipo)
            cmd.Parameters.AddWithValue("@ADMITIR", admitir)
            cmd.Parameters.AddWithValue("@MOSTRAR", mostrar)
            ' A negative maximum binds DBNull. SELECT_MAXIMO_MONTO_ARTICULOS_VARIOS reads that
            ' back as Decimal.MaxValue, so -1 round-trips as no limit, while 0 is stored as 0.
            cmd.Parameters.AddWithValue("@MAXIMO", If(maximo < 0, DBNull.Value, CObj(maximo)))
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    ''' <summary>Deletes one of the company's sales profiles, in a transaction of its own.</summary>
    Public Shared Sub DELETE(ByVal registro As Integer)
        EJECUTAR_VENTAS_SOLO("DELETE FROM TABLA_PERFILES_VENTAS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND REGISTRO = @REGISTRO", "@REGISTRO", registro)
    End Sub
End Class

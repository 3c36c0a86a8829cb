''' <summary>
''' Stores quantity-based price tiers for each item code and price list, one row per lower bound
''' CANTIDAD_MIN, and answers which tier applies to a given quantity. INSERT, UPDATE and
''' UPDATE_CODIGO_ITEM run on the caller's transaction, and INSERT and UPDATE then stamp the item's
''' F_MODI with the current time. DELETE and the queries open their own connection from
''' CADENA_CONEXION_SQLSERVER(). EXISTE lets a caller choose between INSERT, which fails on an
''' existing key, and UPDATE, which silently matches nothing for a missing one. A CANTIDAD_MAX of 0
''' means the tier has no upper bound.
''' </summary>
Public Class oTABLA_ITEMS_VENTA_PRECIOS_ESCALAS

    Public Shared Sub [CREATE](ByVal trs As SqlClient.SqlTransaction)
        Dim cSql As String

        ' The primary key includes CANTIDAD_MIN, so an item can have several tiers in one price
        ' list but only one per lower bound. CANTIDAD_MAX is not part of the key, and nothing
        ' prevents ranges from overlapping.
        cSql = "
         CREATE 
         TABLE TABLA_ITEMS_VENTA_PRECIOS_ESCALAS (
         REGISTRO_CUIT INTEGER NOT NULL, 
         CODIGO NVARCHAR(12) NOT NULL, 
         CODIGO_LISTA_PRECIOS INT NOT NULL, 
         CANTIDAD_MIN DECIMAL(18, 4) NOT NULL, 
         CANTIDAD_MAX DECIMAL(18, 4) NOT NULL, 
         PRECIO MONEY NOT NULL, 
         FECHA DATETIME, 
         CONSTRAINT PK_TABLA_ITEMS_VENTA_PRECIOS_ESCALAS PRIMARY KEY (REGISTRO_CUIT, CODIGO, CODIGO_LISTA_PRECIOS, CANTIDAD_MIN))"

        Using cmd As New SqlClient.SqlCommand(cSql, trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    ''' <summary>
    ''' A second tier with the same item, price list and cantidadMin breaks the primary key and
    ''' throws, leaving the caller's transaction to roll back.
    ''' </summary>
    Public Shared Sub [INSERT](ByVal trs As SqlClient.SqlTransaction, ByVal [codigo] As String, ByVal [codigo_lista_precios] As Integer, ByVal [cantidadMin] As Decimal, ByVal [cantidadMax] As Decimal, ByVal [precio] As Decimal, ByVal [fecha] As Date)
        Dim cSql As String

        cSql = "
        INSERT INTO TABLA_ITEMS_VENTA_PRECIOS_ESCALAS
        (
            REGISTRO_CUIT,
            CODIGO,
            CODIGO_LISTA_PRECIOS,
            CANTIDAD_MIN,
            CANTIDAD_MAX,
            PRECIO,
            FECHA
        )
        VALUES
        (
            @REGISTRO_CUIT,
            @CODIGO,
            @CODIGO_LISTA_PRECIOS,
            @CANTIDAD_MIN,
            @CANTIDAD_MAX,
            @PRECIO,
            @FECHA
        );
    "

        Using cmd As New SqlClient.SqlCommand(cSql, trs.Connection, trs)
            cmd.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
            cmd.Parameters.AddWithValue("@CODIGO", codigo)
            cmd.Parameters.AddWithValue("@CODIGO_LISTA_PRECIOS", codigo_lista_precios)
            cmd.Parameters.AddWithValue("@CANTIDAD_MIN", cantidadMin)
            cmd.Parameters.AddWithValue("@CANTIDAD_MAX", cantidadMax)
            cmd.Parameters.AddWithValue("@PRECIO", precio)
            
            ' Comparing with Nothing tests for the default Date value, which is stored as NULL;
            ' SELECT_FECHA_PRECIO turns a NULL back into that same default.
            If fecha <> Nothing Then
                cmd.Parameters.AddWithValue("@FECHA", fecha)
            Else
                cmd.Parameters.AddWithValue("@FECHA", DBNull.Value)
            End If

            cmd.ExecuteNonQuery()
        End Using

        'Aca actualizamos F_MODI de ITEMS_VENTA porque me va ser mas facil
        'para trabajar en Fenix, porque voy a necesitar hacer comparaciones
        'con la fecha/hora de la tabla de escalas y ademas con la ultima fecha
        'y hora en que se actualizo el precio del item en ITEMS_VENTA
        oTABLA_ITEMS_VENTA.UPDATE_F_MODI(trs, codigo, Date.Now)
    End Sub

    ''' <summary>
    ''' CANTIDAD_MIN only locates the row because it is part of the key, so moving a tier's lower
    ''' bound needs DELETE followed by INSERT. When no row matches, nothing changes and no error is
    ''' raised, yet F_MODI is still stamped afterwards.
    ''' </summary>
    Public Shared Sub [UPDATE](ByVal trs As SqlClient.SqlTransaction, ByVal [codigo] As String, ByVal [codigo_lista_precios] As Integer, ByVal [cantidadMin] As Decimal, ByVal [cantidadMax] As Decimal, ByVal [precio] As Decimal, ByVal [fecha] As Date)
        Dim cSql As String

        cSql = "
        UPDATE TABLA_ITEMS_VENTA_PRECIOS_ESCALAS
        SET
            PRECIO = @PRECIO,
            FECHA = @FECHA,
            CANTIDAD_MAX = @CANTIDAD_MAX
        WHERE
            REGISTRO_CUIT = @REGISTRO_CUIT
            AND CODIGO = @CODIGO
            AND CODIGO_LISTA_PRECIOS = @CODIGO_LISTA_PRECIOS
            AND CANTIDAD_MIN = @CANTIDAD_MIN
    "

        Using cmd As New SqlClient.SqlCommand(cSql, trs.Connection, trs)
            cmd.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
            cmd.Parameters.AddWithValue("@CODIGO", codigo)
            cmd.Parameters.AddWithValue("@CODIGO_LISTA_PRECIOS", codigo_lista_precios)
            cmd.Parameters.AddWithValue("@CANTIDAD_MIN", cantidadMin)
            cmd.Parameters.AddWithValue("@CANTIDAD_MAX", cantidadMax)
            cmd.Parameters.AddWithValue("@PRECIO", precio)
            
            If fecha <> Nothing Then
                cmd.Parameters.AddWithValue("@FECHA", fecha)
            Else
                cmd.Parameters.AddWithValue("@FECHA", DBNull.Value)
            End If
            cmd.ExecuteNonQuery()
        End Using

        'Aca actualizamos F_MODI de ITEMS_VENTA porque me va ser mas facil
        'para trabajar en Fenix, porque voy a necesitar hacer comparaciones
        'con la fecha/hora de la tabla de escalas y ademas con la ultima fecha
        'y hora en que se actualizo el precio del item en ITEMS_VENTA
        oTABLA_ITEMS_VENTA.UPDATE_F_MODI(trs, codigo, Date.Now)
    End Sub

    ''' <summary>
    ''' Runs on its own connection, outside any caller transaction, and unlike INSERT and UPDATE it
    ''' leaves F_MODI unchanged.
    ''' </summary>
    Public Shared Sub [DELETE](ByVal [codigo_item] As String, ByVal [codigo_lista_precios] As Integer, ByVal [cantidadMin] As Decimal)
        Using cn As New SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER())
            cn.Open()

            Using cmd As New SqlClient.SqlCommand("
            DELETE TABLA_ITEMS_VENTA_PRECIOS_ESCALAS
            WHERE
                REGISTRO_CUIT = @REGISTRO_CUIT AND
                CODIGO = @CODIGO AND
                CODIGO_LISTA_PRECIOS = @CODIGO_LISTA_PRECIOS AND
                CANTIDAD_MIN = @CANTIDAD_MIN
        ", cn)
                cmd.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                cmd.Parameters.AddWithValue("@CODIGO", codigo_item)
                cmd.Parameters.AddWithValue("@CODIGO_LISTA_PRECIOS", codigo_lista_precios)
                cmd.Parameters.AddWithValue("@CANTIDAD_MIN", cantidadMin)

                cmd.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' The count covers the whole primary key, so it is 0 or 1, and the result is True exactly when
    ''' an INSERT with the same key values would fail.
    ''' </summary>
    Public Shared Function EXISTE(ByVal codigo_item As String, ByVal codigo_lista_precio As Integer, ByVal cantidadMin As Decimal) As Boolean
        Using cn As New SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER())
            cn.Open()

            Using cmd As New SqlClient.SqlCommand("
            SELECT COUNT(*)
            FROM TABLA_ITEMS_VENTA_PRECIOS_ESCALAS
            WHERE
                REGISTRO_CUIT = @REGISTRO_CUIT
                AND CODIGO = @CODIGO
                AND CODIGO_LISTA_PRECIOS = @CODIGO_LISTA_PRECIOS
                AND CANTIDAD_MIN = @CANTIDAD_MIN
        ", cn)
                cmd.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                cmd.Parameters.AddWithValue("@CODIGO", codigo_item)
                cmd.Parameters.AddWithValue("@CODIGO_LISTA_PRECIOS", codigo_lista_precio)
                cmd.Parameters.AddWithValue("@CANTIDAD_MIN", cantidadMin)

                If CInt(cmd.ExecuteScalar) > 0 Then
                    Return True
                Else
                    Return False
                End If
            End Using
        End Using
    End Function

    ''' <summary>
    ''' Picks the tier whose lower bound is at or below cantidad and whose upper bound is at or
    ''' above it, or is 0. Example: one tier runs 1 to 9 at price 100, and another starts at 10 with
    ''' maximum 0 at price 90. Cantidad 5 matches only the first and returns 100; cantidad 25
    ''' matches only the second, because its 0 maximum is open-ended, and returns 90. If ranges
    ''' overlap, ORDER BY CANTIDAD_MIN DESC keeps the tier with the highest lower bound.
    ''' </summary>
    Public Shared Function SELECT_PRECIO(ByVal codigo As String, ByVal codigo_lista_precios As Integer, ByVal cantidad As Decimal) As Decimal
        Using cn As New SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER())
            cn.Open()

            Using cmd As New SqlClient.SqlCommand("
            SELECT TOP 1 ISNULL(PRECIO, 0)
            FROM TABLA_ITEMS_VENTA_PRECIOS_ESCALAS
            WHERE
                REGISTRO_CUIT = @REGISTRO_CUIT
                AND CODIGO = @CODIGO
                AND CODIGO_LISTA_PRECIOS = @CODIGO_LISTA_PRECIOS
                AND CANTIDAD_MIN <= @CANTIDAD
                AND (CANTIDAD_MAX >= @CANTIDAD OR CANTIDAD_MAX = 0)
            ORDER BY CANTIDAD_MIN DESC", cn)
                cmd.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                cmd.Parameters.AddWithValue("@CODIGO", codigo)
                cmd.Parameters.AddWithValue("@CODIGO_LISTA_PRECIOS", codigo_lista_precios)
                cmd.Parameters.AddWithValue("@CANTIDAD", cantidad)

                ' When no tier matches, ExecuteScalar returns Nothing, which converts to 0 in the
                ' Decimal result, the same as a zero price.
                Return cmd.ExecuteScalar
            End Using
        End Using
    End Function

    ''' <summary>
    ''' Selects the tier exactly as SELECT_PRECIO does, but returns its FECHA.
    ''' </summary>
    Public Shared Function SELECT_FECHA_PRECIO(ByVal codigo As String, ByVal codigo_lista_precios As Integer, ByVal cantidad As Decimal) As Date
        Using cn As New SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER())
            cn.Open()

            Using cmd As New SqlClient.SqlCommand("
            SELECT TOP 1 FECHA
            FROM TABLA_ITEMS_VENTA_PRECIOS_ESCALAS
            WHERE
                REGISTRO_CUIT = @REGISTRO_CUIT AND
                CODIGO = @CODIGO AND
                CODIGO_LISTA_PRECIOS = @CODIGO_LISTA_PRECIOS AND
                CANTIDAD_MIN <= @CANTIDAD AND
                (CANTIDAD_MAX >= @CANTIDAD OR CANTIDAD_MAX = 0)
            ORDER BY CANTIDAD_MIN DESC", cn)
                cmd.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                cmd.Parameters.AddWithValue("@CODIGO", codigo)
                cmd.Parameters.AddWithValue("@CODIGO_LISTA_PRECIOS", codigo_lista_precios)
                cmd.Parameters.AddWithValue("@CANTIDAD", cantidad)

                Using dr As SqlClient.SqlDataReader = cmd.ExecuteReader
                    ' No matching tier and a NULL FECHA both return Nothing, meaning the default
                    ' Date, which is the value INSERT and UPDATE store as NULL.
                    If dr.Read AndAlso Not IsDBNull(dr("FECHA")) Then
                        Return dr("FECHA")
                    Else
                        Return Nothing
                    End If
                End Using
            End Using
        End Using
    End Function

    ''' <summary>
    ''' Counts the tiers of every item in one price list for the REGISTRO_CUIT in scope; the integer
    ''' COUNT result converts to Long on return.
    ''' </summary>
    Public Shared Function SELECT_COUNT_LISTA(ByVal codigo_lista_precios As Integer) As Long
        Using cn As New SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER())
            cn.Open()

            Using cmd As New SqlClient.SqlCommand("
            SELECT COUNT(*)
            FROM TABLA_ITEMS_VENTA_PRECIOS_ESCALAS
            WHERE
                REGISTRO_CUIT = @REGISTRO_CUIT
                AND CODIGO_LISTA_PRECIOS = @CODIGO_LISTA_PRECIOS
        ", cn)
                cmd.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                cmd.Parameters.AddWithValue("@CODIGO_LISTA_PRECIOS", codigo_lista_precios)

                Return cmd.ExecuteScalar
            End Using
        End Using
    End Function

    ''' <summary>
    ''' Moves all tiers of an item to a new code inside the caller's transaction, without stamping
    ''' F_MODI. If the new code already has a tier with the same price list and CANTIDAD_MIN, the
    ''' primary key rejects the whole statement.
    ''' </summary>
    Public Shared Sub [UPDATE_CODIGO_ITEM](ByVal trs As SqlClient.SqlTransaction, ByVal codigo_viejo As String, ByVal codigo_nuevo As String)
        Using cmd As New SqlClient.SqlCommand("
        UPDATE TABLA_ITEMS_VENTA_PRECIOS_ESCALAS
        SET
            CODIGO = @CODIGO_NUEVO
        WHERE
            REGISTRO_CUIT = @REGISTRO_CUIT
            AND CODIGO = @CODIGO_VIEJO
    ", trs.Connection, trs)
            cmd.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
            cmd.Parameters.AddWithValue("@CODIGO_VIEJO", codigo_viejo)
            cmd.Parameters.AddWithValue("@CODIGO_NUEVO", codigo_nuevo)
            cmd.ExecuteNonQuery()
        End Using
    End Sub
End Class

''' <summary>
''' Program-wide limits (TABLA_CONSTANTES, one row): maximum amounts per payment kind and per
''' ticket, and the Misiones IIBB perception settings. A column not set reads as 0.
''' </summary>
Public Class oTABLA_CONSTANTES

    ''' <summary>
    ''' Builds and seeds the single-row table in the caller's transaction. The INSERT writes one row
    ''' with all nine columns at 0, then eight UPDATE calls overwrite their columns.
    ''' IMPORTE_MAXIMO_PUNTO_VENTA_MINORISTA is the one column not updated, so it keeps its 0.
    ''' </summary>
    Public Shared Sub [CREATE](ByVal trs As SqlClient.SqlTransaction)
        Using cmd As New SqlClient.SqlCommand("CREATE TABLE TABLA_CONSTANTES (IMPORTE_MAXIMO_EFECTIVO MONEY, IMPORTE_MAXIMO_TARJETA MONEY, IMPORTE_MAXIMO_TIQUE MONEY, IMPORTE_MAXIMO_TIQUE_FACTURA_A MONEY, IMPORTE_MAXIMO_TIQUE_FACTURA_B MONEY, IMPORTE_MAXIMO_PUNTO_VENTA_MINORISTA MONEY, IMPORTE_PROHIBIDO_PUNTO_VENTA_MINORISTA MONEY, PERCEPCION_IIBB_MISIONES_PORCENTAJE_NO_INSCRIPTO REAL, PERCEPCION_IIBB_MISIONES_IMPORTE_MINIMO MONEY)", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using
        ' The row has to exist before the updates run, because ACTUALIZAR's UPDATE changes
        ' whatever rows exist. On an empty table the updates would change nothing.
        Using cmd As New SqlClient.SqlCommand("INSERT INTO TABLA_CONSTANTES (IMPORTE_MAXIMO_EFECTIVO, IMPORTE_MAXIMO_TARJETA, IMPORTE_MAXIMO_TIQUE, IMPORTE_MAXIMO_TIQUE_FACTURA_A, IMPORTE_MAXIMO_TIQUE_FACTURA_B, IMPORTE_MAXIMO_PUNTO_VENTA_MINORISTA, IMPORTE_PROHIBIDO_PUNTO_VENTA_MINORISTA, PERCEPCION_IIBB_MISIONES_PORCENTAJE_NO_INSCRIPTO, PERCEPCION_IIBB_MISIONES_IMPORTE_MINIMO) VALUES (0, 0, 0, 0, 0, 0, 0, 0, 0)", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using
        ' The limits that the upgrade steps leave (oVERSION1461).
        UPDATE_IMPORTE_MAXIMO_EFECTIVO(trs, 46360)
        UPDATE_IMPORTE_MAXIMO_TARJETA(trs, 92720)
        UPDATE_PERCEPCION_IIBB_MISIONES_IMPORTE_MINIMO(trs, 1000)
        ' This column is REAL while the others are MONEY, so the Decimal 5 is stored as a floating
        ' value.
        UPDATE_PERCEPCION_IIBB_MISIONES_PORCENTAJE_NO_INSCRIPTO(trs, 5)
        UPDATE_IMPORTE_MAXIMO_TIQUE(trs, 999999)
        UPDATE_IMPORTE_MAXIMO_TIQUE_FACTURA_B(trs, 999999)
        UPDATE_IMPORTE_MAXIMO_TIQUE_FACTURA_A(trs, 999999)
        UPDATE_IMPORTE_PROHIBIDO_PUNTO_VENTA_MINORISTA(trs, 999999)
    End Sub

    ''' <summary>
    ''' Opens a connection of its own from mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue), so
    ''' readers need no transaction. TOP 1 reads a single row. An empty table gives Nothing and an
    ''' unset column gives DBNull.Value; both return 0D. A REAL column comes back as Single and CDec
    ''' converts it, so 5 reads as 5D.
    ''' </summary>
    Private Shared Function VALOR(ByVal columna As String) As Decimal
        Using cn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            cn.Open()
            Using cmd As New SqlClient.SqlCommand("SELECT TOP 1 " & columna & " FROM TABLA_CONSTANTES", cn)
                Dim v As Object = cmd.ExecuteScalar()
                If v Is Nothing OrElse v Is DBNull.Value Then Return 0D
                Return CDec(v)
            End Using
        End Using
    End Function

    ''' <summary>
    ''' columna is joined into the SQL text and must be a column name; all callers pass a fixed one.
    ''' With no WHERE, every row is written, which here means the one constants row. trs must hold
    ''' an open connection, because the command takes trs.Connection.
    ''' </summary>
    Private Shared Sub ACTUALIZAR(ByVal trs As SqlClient.SqlTransaction, ByVal columna As String, ByVal valor As Decimal)
        Using cmd As New SqlClient.SqlCommand("UPDATE TABLA_CONSTANTES SET " & columna & " = @VALOR", trs.Connection, trs)
            cmd.Parameters.AddWithValue("@VALOR", valor)
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    Public Shared Function SELECT_IMPORTE_MAXIMO_TARJETA() As Decimal
        Return VALOR("IMPORTE_MAXIMO_TARJETA")
    End Function

    Public Shared Function SELECT_IMPORTE_MAXIMO_EFECTIVO() As Decimal
        Return VALOR("IMPORTE_MAXIMO_EFECTIVO")
    End Function

    Public Shared Function SELECT_IMPORTE_PROHIBIDO_PUNTO_VENTA_MINORISTA() As Decimal
        Return VALOR("IMPORTE_PROHIBIDO_PUNTO_VENTA_MINORISTA")
    End Function

    Public Shared Function SELECT_IMPORTE_MAXIMO_TIQUE() As Decimal
        Return VALOR("IMPORTE_MAXIMO_TIQUE")
    End Function

    Public Shared Sub UPDATE_IMPORTE_PROHIBIDO_PUNTO_VENTA_MINORISTA(ByVal trs As SqlClient.SqlTransaction, ByVal valor As Decimal)
        ACTUALIZAR(trs, "IMPORTE_PROHIBIDO_PUNTO_VENTA_MINORISTA", valor)
    End Sub

    Public Shared Sub UPDATE_IMPORTE_MAXIMO_TIQUE_FACTURA_B(ByVal trs As SqlClient.SqlTransaction, ByVal valor As Decimal)
        ACTUALIZAR(trs, "IMPORTE_MAXIMO_TIQUE_FACTURA_B", valor)
    End Sub

    Public Shared Sub UPDATE_IMPORTE_MAXIMO_TIQUE_FACTURA_A(ByVal trs As SqlClient.SqlTransaction, ByVal valor As Decimal)
        ACTUALIZAR(trs, "IMPORTE_MAXIMO_TIQUE_FACTURA_A", valor)
    End Sub

    Public Shared Sub UPDATE_PERCEPCION_IIBB_MISIONES_PORCENTAJE_NO_INSCRIPTO(ByVal trs As SqlClient.SqlTransaction, ByVal valor As Decimal)
        ACTUALIZAR(trs, "PERCEPCION_IIBB_MISIONES_PORCENTAJE_NO_INSCRIPTO", valor)
    End Sub

    Public Shared Function SELECT_PERCEPCION_IIBB_MISIONES_IMPORTE_MINIMO() As Decimal
        Return VALOR("PERCEPCION_IIBB_MISIONES_IMPORTE_MINIMO")
    End Function

    Public Shared Sub UPDATE_PERCEPCION_IIBB_MISIONES_IMPORTE_MINIMO(ByVal trs As SqlClient.SqlTransaction, ByVal valor As Decimal)
        ACTUALIZAR(trs, "PERCEPCION_IIBB_MISIONES_IMPORTE_MINIMO", valor)
    End Sub

    Public Shared Sub UPDATE_IMPORTE_MAXIMO_TIQUE(ByVal trs As SqlClient.SqlTransaction, ByVal valor As Decimal)
        ACTUALIZAR(trs, "IMPORTE_MAXIMO_TIQUE", valor)
    End Sub

    Public Shared Sub UPDATE_IMPORTE_MAXIMO_TARJETA(ByVal trs As SqlClient.SqlTransaction, ByVal valor As Decimal)
        ACTUALIZAR(trs, "IMPORTE_MAXIMO_TARJETA", valor)
    End Sub

    Public Shared Sub UPDATE_IMPORTE_MAXIMO_EFECTIVO(ByVal trs As SqlClient.SqlTransaction, ByVal valor As Decimal)
        ACTUALIZAR(trs, "IMPORTE_MAXIMO_EFECTIVO", valor)
    End Sub


    Public Shared Function SELECT_IMPORTE_MAXIMO_TIQUE_FACTURA_A() As Decimal
        Return VALOR("IMPORTE_MAXIMO_TIQUE_FACTURA_A")
    End Function

    Public Shared Function SELECT_IMPORTE_MAXIMO_TIQUE_FACTURA_B() As Decimal
        Return VALOR("IMPORTE_MAXIMO_TIQUE_FACTURA_B")
    End Function
End Class

''' <summary>
''' One-row table of the program's modules that this installation has enabled; each property
''' reads its flag from the database, and the system information screen sets them.
''' </summary>
Public Class oGT_MODULOS_HABILITADOS

    ''' <summary>
    ''' The defaults turn seven modules on and YERBA_MATE, TIQUEADORA and SUPERMERCADOS off.
    ''' </summary>
    Public Shared Sub [CREATE](ByVal trs As SqlClient.SqlTransaction)
        Using cmd As New SqlClient.SqlCommand("CREATE TABLE GT_MODULOS_HABILITADOS (VENTAS BIT NOT NULL DEFAULT 1, COMPRAS BIT NOT NULL DEFAULT 1, STOCK BIT NOT NULL DEFAULT 1, TESORERIA BIT NOT NULL DEFAULT 1, CONTABILIDAD BIT NOT NULL DEFAULT 1, COSTOS BIT NOT NULL DEFAULT 1, COSTOS_PRODUCCION BIT NOT NULL DEFAULT 1, YERBA_MATE BIT NOT NULL DEFAULT 0, TIQUEADORA BIT NOT NULL DEFAULT 0, SUPERMERCADOS BIT NOT NULL DEFAULT 0)", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using
        ' The single row is written at once because HABILITAR updates without a WHERE and
        ' HABILITADO reads the first row. With no row, a setter changes nothing and every flag
        ' reads False.
        Using cmd As New SqlClient.SqlCommand("INSERT INTO GT_MODULOS_HABILITADOS (VENTAS, COMPRAS, STOCK, TESORERIA, CONTABILIDAD, COSTOS, COSTOS_PRODUCCION, YERBA_MATE, TIQUEADORA, SUPERMERCADOS) VALUES (1, 1, 1, 1, 1, 1, 1, 0, 0, 0)", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    ''' <summary>Sets the module's flag in the table's row.</summary>
    Private Shared Sub HABILITAR(ByVal columna As String, ByVal valor As Boolean)
        ' Opens a connection of its own, so the change is committed at once and is not part of any
        ' transaction the caller has open.
        Using cn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            cn.Open()
            ' The column name is joined into the SQL, and every caller passes a literal column
            ' name. With no WHERE, every row of the table gets the value.
            Using cmd As New SqlClient.SqlCommand("UPDATE GT_MODULOS_HABILITADOS SET " & columna & " = @VALOR", cn)
                cmd.Parameters.AddWithValue("@VALOR", valor)
                cmd.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    Private Shared Function HABILITADO(ByVal columna As String) As Boolean
        Using cn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            cn.Open()
            ' Each read opens a connection and queries the first row; no row or a NULL gives
            ' False.
            Using cmd As New SqlClient.SqlCommand("SELECT TOP 1 " & columna & " FROM GT_MODULOS_HABILITADOS", cn)
                Dim resultado As Object = cmd.ExecuteScalar()
                If resultado Is Nothing OrElse resultado Is DBNull.Value Then Return False
                Return CBool(resultado)
            End Using
        End Using
    End Function

    ''' <summary>
    ''' Every get and set goes to the database and nothing is cached, so reading a flag in a loop
    ''' queries each time.
    ''' </summary>
    Public Shared Property COMPRAS As Boolean
        Get
            Return HABILITADO("COMPRAS")
        End Get
        Set(ByVal value As Boolean)
            HABILITAR("COMPRAS", value)
        End Set
    End Property

    Public Shared Property STOCK As Boolean
        Get
            Return HABILITADO("STOCK")
        End Get
        Set(ByVal value As Boolean)
            HABILITAR("STOCK", value)
        End Set
    End Property

    Public Shared Property TESORERIA As Boolean
        Get
            Return HABILITADO("TESORERIA")
        End Get
        Set(ByVal value As Boolean)
            HABILITAR("TESORERIA", value)
        End Set
    End Property

    Public Shared Property CONTABILIDAD As Boolean
        Get
            Return HABILITADO("CONTABILIDAD")
        End Get
        Set(ByVal value As Boolean)
            HABILITAR("CONTABILIDAD", value)
        End Set
    End Property

    Public Shared Property COSTOS As Boolean
        Get
            Return HABILITADO("COSTOS")
        End Get
        Set(ByVal value As Boolean)
            HABILITAR("COSTOS", value)
        End Set
    End Property

    Public Shared Property YERBA_MATE As Boolean
        Get
            Return HABILITADO("YERBA_MATE")
        End Get
        Set(ByVal value As Boolean)
            HABILITAR("YERBA_MATE", value)
        End Set
    End Property

    ''' <summary>
    ''' Has no setter; nothing in this class changes this flag after CREATE sets it to 0.
    ''' </summary>
    Public Shared ReadOnly Property TIQUEADORA As Boolean
        Get
            Return HABILITADO("TIQUEADORA")
        End Get
    End Property

End Class

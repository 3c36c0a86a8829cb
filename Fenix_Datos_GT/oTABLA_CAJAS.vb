''' <summary>
''' Cash registers of the company (TABLA_CAJAS, key REGISTRO_CUIT + NUMERO): description, the local
''' database that owns the register (NUMERO_LOCAL) and the number its closings start from
''' (NUMERO_CIERRE).
''' </summary>
Public Class oTABLA_CAJAS

    ''' <summary>Callers append their WHERE and ORDER BY on TABLA_CAJAS.</summary>
    Public Const SQL As String = "SELECT TABLA_CAJAS.REGISTRO_CUIT, TABLA_CAJAS.NUMERO, TABLA_CAJAS.DESCRIPCION, TABLA_CAJAS.NUMERO_CIERRE, TABLA_CAJAS.NUMERO_LOCAL, TABLA_LOCALES.DESCRIPCION AS DESCRIPCION_LOCAL FROM TABLA_CAJAS LEFT JOIN TABLA_LOCALES ON TABLA_LOCALES.NUMERO = TABLA_CAJAS.NUMERO_LOCAL"

    Public Shared Sub [CREATE](ByVal trs As SqlClient.SqlTransaction)
        EJECUTAR_TESORERIA(trs, "CREATE TABLE TABLA_CAJAS (REGISTRO_CUIT INT NOT NULL, NUMERO SMALLINT NOT NULL, DESCRIPCION NVARCHAR(50), NUMERO_CIERRE INT NOT NULL DEFAULT 1, NUMERO_LOCAL TINYINT, CONSTRAINT PK_TABLA_CAJAS PRIMARY KEY CLUSTERED (REGISTRO_CUIT, NUMERO))")
    End Sub

    ''' <summary>A new register starts at closing number 1.</summary>
    Public Shared Sub [INSERT](ByVal trs As SqlClient.SqlTransaction, ByVal numero As Short, ByVal descripcion As String, ByVal numero_local As Byte)
        EJECUTAR_TESORERIA(trs, "INSERT INTO TABLA_CAJAS (REGISTRO_CUIT, NUMERO, DESCRIPCION, NUMERO_CIERRE, NUMERO_LOCAL) VALUES (@REGISTRO_CUIT, @NUMERO, @DESCRIPCION, 1, @NUMERO_LOCAL)",
                           "@NUMERO", numero, "@DESCRIPCION", descripcion, "@NUMERO_LOCAL", numero_local)
    End Sub

    ''' <summary>Removes the register and the means of payment assigned to it.</summary>
    Public Shared Sub [DELETE](ByVal numero As Short)
        Using cn As New SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER())
            cn.Open()
            Dim trs = cn.BeginTransaction()
            EJECUTAR_TESORERIA(trs, "DELETE FROM TABLA_CAJAS_MEDIOS_PAGO WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO = @NUMERO", "@NUMERO", numero)
            EJECUTAR_TESORERIA(trs, "DELETE FROM TABLA_CAJAS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO = @NUMERO", "@NUMERO", numero)
            trs.Commit()
        End Using
    End Sub

    Public Shared Function EXISTE(ByVal numero As Short) As Boolean
        Return CInt(ESCALAR_TESORERIA(Nothing, "SELECT COUNT(*) FROM TABLA_CAJAS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO = @NUMERO", "@NUMERO", numero)) > 0
    End Function

    Public Shared Function SELECT_COUNT() As Integer
        Return CInt(ESCALAR_TESORERIA(Nothing, "SELECT COUNT(*) FROM TABLA_CAJAS WHERE REGISTRO_CUIT = @REGISTRO_CUIT"))
    End Function

    ''' <summary>"" for a register that does not exist.</summary>
    Public Shared Function SELECT_DESCRIPCION(ByVal numero As Short) As String
        Dim v = ESCALAR_TESORERIA(Nothing, "SELECT DESCRIPCION FROM TABLA_CAJAS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO = @NUMERO", "@NUMERO", numero)
        Return If(v Is Nothing, "", CStr(v))
    End Function

    Public Shared Function SELECT_NUMERO_LOCAL(ByVal numero As Short) As Byte
        Dim v = ESCALAR_TESORERIA(Nothing, "SELECT NUMERO_LOCAL FROM TABLA_CAJAS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO = @NUMERO", "@NUMERO", numero)
        Return If(v Is Nothing, CByte(0), CByte(v))
    End Function

    ''' <summary>
    ''' The closing number of the register's open period: the entries recorded now belong to it and
    ''' the next closing takes it. It is the register's NUMERO_CIERRE, or one past the last closing
    ''' recorded in CIERRES_CAJA when that is higher, so it moves on after every closing. 0 for a
    ''' register that does not exist.
    ''' </summary>
    Public Shared Function SELECT_NUMERO_CIERRE(ByVal numero As Short) As Integer
        Dim t = LLENAR_TESORERIA(Nothing, Nothing, "SELECT TABLA_CAJAS.NUMERO_CIERRE, (SELECT MAX(CIERRES_CAJA.NUMERO_CIERRE) FROM CIERRES_CAJA WHERE CIERRES_CAJA.REGISTRO_CUIT = TABLA_CAJAS.REGISTRO_CUIT AND CIERRES_CAJA.NUMERO_CAJA = TABLA_CAJAS.NUMERO) AS ULTIMO_CIERRE FROM TABLA_CAJAS WHERE TABLA_CAJAS.REGISTRO_CUIT = @REGISTRO_CUIT AND TABLA_CAJAS.NUMERO = @NUMERO", "@NUMERO", numero)
        If t.Rows.Count = 0 Then Return 0
        Dim propio As Integer = CInt(t.Rows(0)("NUMERO_CIERRE"))
        If IsDBNull(t.Rows(0)("ULTIMO_CIERRE")) Then Return propio
        Return Math.Max(propio, CInt(t.Rows(0)("ULTIMO_CIERRE")) + 1)
    End Function
End Class

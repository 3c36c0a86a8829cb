''' <summary>
''' Manages two queue tables that hold the detail lines of queued treasury entries: credit-card
''' coupons and purchase vouchers. Each class creates its table with a non-unique index, inserts
''' every row of a typed DataTable from DataSetASIENTOS_TESORERIA, and deletes all lines of one
''' entry. An entry is identified by the REGISTRO_CUIT value in scope together with numero_local and
''' registro, and all writes run on the caller's SqlTransaction. INSERT never removes existing lines
''' and nothing enforces uniqueness, so rewriting an entry's lines needs DELETE before INSERT in the
''' same transaction, or the lines are stored twice.
''' </summary>
Public Class oCOLA_ASIENTOS_TESORERIA_TARJETAS_CREDITO

    Public Shared Sub [CREATE](ByVal trs As SqlClient.SqlTransaction)
        Dim cSql As String

        cSql = "CREATE TABLE COLA_ASIENTOS_TESORERIA_TARJETAS_CREDITO (REGISTRO_CUIT INTEGER NOT NULL, NUMERO_LOCAL TINYINT NOT NULL, REGISTRO INTEGER NOT NULL, NOMBRE NVARCHAR(50), NUMERO_CUPON NVARCHAR(20), IMPORTE MONEY, RENGLON_IMPUTACION SMALLINT)"

        Using cmd As New SqlClient.SqlCommand(cSql, trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using

        ' The index is not unique and the table has no primary key, so one entry (REGISTRO_CUIT,
        ' NUMERO_LOCAL, REGISTRO) can own many coupon lines, and inserting the same lines again
        ' duplicates them.
        Using cmd As New SqlClient.SqlCommand("CREATE INDEX IX_COLA_ASIENTOS_TESORERIA_TARJETAS_CREDITO ON COLA_ASIENTOS_TESORERIA_TARJETAS_CREDITO (REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO)", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    Public Shared Sub [INSERT](ByVal trs As SqlClient.SqlTransaction, ByVal numero_local As Byte, ByVal registro As Integer, ByVal dtCOLA_ASIENTOS_TESORERIA_TARJETAS_CREDITO As DataSetASIENTOS_TESORERIA.ASIENTOS_TESORERIA_TARJETAS_CREDITODataTable)
        ' One INSERT command is built and run per row, and an empty table writes nothing. If a row
        ' fails, the exception leaves the loop, and the rows already written stay inside the
        ' caller's transaction for it to commit or roll back.
        For Each oRow As DataSetASIENTOS_TESORERIA.ASIENTOS_TESORERIA_TARJETAS_CREDITORow In dtCOLA_ASIENTOS_TESORERIA_TARJETAS_CREDITO.Rows
            Using cmd As New SqlClient.SqlCommand("INSERT INTO COLA_ASIENTOS_TESORERIA_TARJETAS_CREDITO (REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO, NOMBRE, NUMERO_CUPON, IMPORTE, RENGLON_IMPUTACION) VALUES (@REGISTRO_CUIT, @NUMERO_LOCAL, @REGISTRO, @NOMBRE, @NUMERO_CUPON, @IMPORTE, @RENGLON_IMPUTACION)", trs.Connection, trs)
                ' REGISTRO_CUIT is not a parameter of this method; it comes from the enclosing
                ' scope and scopes every row written, deleted or read in both classes.
                cmd.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                cmd.Parameters.AddWithValue("@NUMERO_LOCAL", numero_local)
                cmd.Parameters.AddWithValue("@REGISTRO", registro)

                cmd.Parameters.AddWithValue("@NOMBRE", oRow.NOMBRE)
                cmd.Parameters.AddWithValue("@NUMERO_CUPON", oRow.NUMERO_CUPON)
                cmd.Parameters.AddWithValue("@IMPORTE", oRow.IMPORTE)
                cmd.Parameters.AddWithValue("@RENGLON_IMPUTACION", oRow.RENGLON_IMPUTACION)

                cmd.ExecuteNonQuery()
            End Using
        Next
    End Sub

    ''' <summary>
    ''' Removes every line of the entry at once, however many there are; zero matching rows raises
    ''' no error.
    ''' </summary>
    Public Shared Sub [DELETE](ByVal trs As SqlClient.SqlTransaction, ByVal numero_local As Byte, ByVal registro As Integer)
        Using cmd As New SqlClient.SqlCommand("DELETE FROM COLA_ASIENTOS_TESORERIA_TARJETAS_CREDITO WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_LOCAL = @NUMERO_LOCAL AND REGISTRO = @REGISTRO", trs.Connection, trs)
            cmd.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
            cmd.Parameters.AddWithValue("@NUMERO_LOCAL", numero_local)
            cmd.Parameters.AddWithValue("@REGISTRO", registro)
            cmd.ExecuteNonQuery()
        End Using
    End Sub
End Class

''' <summary>
''' Follows the same pattern as the credit-card class, for purchase vouchers. Each line copies the
''' voucher's own register, series, number, date, user and amounts, and a read method loads the
''' lines back.
''' </summary>
Public Class oCOLA_ASIENTOS_TESORERIA_VALES_COMPRA

    Public Shared Sub [CREATE](ByVal trs As SqlClient.SqlTransaction)
        Dim cSql As String

        cSql = "CREATE TABLE COLA_ASIENTOS_TESORERIA_VALES_COMPRA (REGISTRO_CUIT INTEGER NOT NULL, NUMERO_LOCAL TINYINT NOT NULL, REGISTRO INTEGER NOT NULL, REGISTRO_VALE_COMPRA INT, SERIE NVARCHAR(1), NUMERO INT, FECHA DATETIME, NOMBRE NVARCHAR(50), USUARIO NVARCHAR(30), IMPORTE_VALE MONEY, IMPORTE MONEY, RENGLON_IMPUTACION SMALLINT)"

        Using cmd As New SqlClient.SqlCommand(cSql, trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using

        ' Adding REGISTRO_VALE_COMPRA to the index lets lookups reach a single voucher within an
        ' entry, though the index still enforces no uniqueness.
        Using cmd As New SqlClient.SqlCommand("CREATE INDEX IX_COLA_ASIENTOS_TESORERIA_VALES_COMPRA ON COLA_ASIENTOS_TESORERIA_VALES_COMPRA (REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO, REGISTRO_VALE_COMPRA)", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    Public Shared Sub [INSERT](ByVal trs As SqlClient.SqlTransaction, ByVal numero_local As Byte, ByVal registro As Integer, ByVal dtCOLA_ASIENTOS_TESORERIA_VALES_COMPRA As DataSetASIENTOS_TESORERIA.ASIENTOS_TESORERIA_VALES_COMPRADataTable)
        ' Enumerating the typed DataTable directly visits the same rows as .Rows does in the
        ' credit-card INSERT.
        For Each oRow As DataSetASIENTOS_TESORERIA.ASIENTOS_TESORERIA_VALES_COMPRARow In dtCOLA_ASIENTOS_TESORERIA_VALES_COMPRA
            Using cmd As New SqlClient.SqlCommand("INSERT INTO COLA_ASIENTOS_TESORERIA_VALES_COMPRA (REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO, REGISTRO_VALE_COMPRA, SERIE, NUMERO, FECHA, NOMBRE, USUARIO, IMPORTE_VALE, IMPORTE, RENGLON_IMPUTACION ) VALUES (@REGISTRO_CUIT, @NUMERO_LOCAL, @REGISTRO, @REGISTRO_VALE_COMPRA, @SERIE, @NUMERO, @FECHA, @NOMBRE, @USUARIO, @IMPORTE_VALE, @IMPORTE, @RENGLON_IMPUTACION)", trs.Connection, trs)
                cmd.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                cmd.Parameters.AddWithValue("@NUMERO_LOCAL", numero_local)
                cmd.Parameters.AddWithValue("@REGISTRO", registro)

                cmd.Parameters.AddWithValue("@REGISTRO_VALE_COMPRA", oRow.REGISTRO_VALE_COMPRA)
                cmd.Parameters.AddWithValue("@SERIE", oRow.SERIE)
                cmd.Parameters.AddWithValue("@NUMERO", oRow.NUMERO)
                cmd.Parameters.AddWithValue("@FECHA", oRow.FECHA)
                cmd.Parameters.AddWithValue("@NOMBRE", oRow.NOMBRE)
                cmd.Parameters.AddWithValue("@USUARIO", oRow.USUARIO)
                cmd.Parameters.AddWithValue("@IMPORTE_VALE", oRow.IMPORTE_VALE)
                cmd.Parameters.AddWithValue("@IMPORTE", oRow.IMPORTE)
                cmd.Parameters.AddWithValue("@RENGLON_IMPUTACION", oRow.RENGLON_IMPUTACION)

                cmd.ExecuteNonQuery()
            End Using
        Next
    End Sub

    Public Shared Sub [DELETE](ByVal trs As SqlClient.SqlTransaction, ByVal numero_local As Byte, ByVal registro As Integer)
        Using cmd As New SqlClient.SqlCommand("DELETE FROM COLA_ASIENTOS_TESORERIA_VALES_COMPRA WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_LOCAL = @NUMERO_LOCAL AND REGISTRO = @REGISTRO", trs.Connection, trs)
            cmd.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
            cmd.Parameters.AddWithValue("@NUMERO_LOCAL", numero_local)
            cmd.Parameters.AddWithValue("@REGISTRO", registro)
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    ''' <summary>
    ''' Reads outside any transaction, through its own connection built from
    ''' CADENA_CONEXION_SQLSERVER(), which the adapter opens and closes during Fill. An entry with
    ''' no lines gives an empty table, not Nothing. numero_local is Integer here, while the write
    ''' methods take Byte.
    ''' </summary>
    Public Shared Function SELECT_ASIENTOS_TESORERIA_VALES_COMPRA(ByVal numero_local As Integer, ByVal registro As Integer) As DataSetASIENTOS_TESORERIA.ASIENTOS_TESORERIA_VALES_COMPRADataTable
        Dim ds As New DataSetASIENTOS_TESORERIA
        Using da As New SqlClient.SqlDataAdapter("SELECT * FROM COLA_ASIENTOS_TESORERIA_VALES_COMPRA WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_LOCAL = @NUMERO_LOCAL AND REGISTRO = @REGISTRO", CADENA_CONEXION_SQLSERVER())
            da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
            da.SelectCommand.Parameters.AddWithValue("@NUMERO_LOCAL", numero_local)
            da.SelectCommand.Parameters.AddWithValue("@REGISTRO", registro)

            da.Fill(ds.ASIENTOS_TESORERIA_VALES_COMPRA)
        End Using

        Return ds.ASIENTOS_TESORERIA_VALES_COMPRA
    End Function
End Class

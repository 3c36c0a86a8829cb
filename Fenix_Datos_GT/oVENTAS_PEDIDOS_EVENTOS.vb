''' <summary>History of a sales order (VENTAS_PEDIDOS_EVENTOS): one row per event (taken, prepared, delivered ...) with its date and user.</summary>
Public Class oVENTAS_PEDIDOS_EVENTOS

    ''' <summary>
    ''' The key is company, local, order and RENGLON, so each order numbers its own events.
    ''' TIPO_EVENTO is a column here, but INSERT and UPDATE never write it, so rows they create
    ''' leave it NULL.
    ''' </summary>
    Public Shared Sub [CREATE](ByVal trs As SqlClient.SqlTransaction)
        EJECUTAR_VENTAS(trs, "CREATE TABLE VENTAS_PEDIDOS_EVENTOS (REGISTRO_CUIT INT NOT NULL, NUMERO_LOCAL TINYINT NOT NULL, REGISTRO INT NOT NULL, RENGLON SMALLINT NOT NULL, FECHA DATETIME, " &
                        "TIPO_EVENTO TINYINT, DESCRIPCION NVARCHAR(200), USUARIO NVARCHAR(30), CONSTRAINT PK_VENTAS_PEDIDOS_EVENTOS PRIMARY KEY (REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO, RENGLON))")
    End Sub

    ''' <summary>Adds an event to the order, as the next RENGLON of the order, with the current user; returns that RENGLON.</summary>
    Public Shared Function INSERT(ByVal trs As SqlClient.SqlTransaction, ByVal numero_local As Integer, ByVal registro As Integer, ByVal fecha As Date, ByVal descripcion As String) As Short
        ' The next line number within this order only is the highest RENGLON plus one, or 1 when
        ' the order has no events, since ISNULL turns the NULL MAX into 0. For existing events 1,
        ' 2 and 5 the new one gets 6. CShort throws if the result passes 32767.
        Dim renglon As Short = CShort(ESCALAR_VENTAS("SELECT ISNULL(MAX(RENGLON), 0) + 1 FROM VENTAS_PEDIDOS_EVENTOS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_LOCAL = @NUMERO_LOCAL AND REGISTRO = @REGISTRO", trs,
                                                     "@NUMERO_LOCAL", numero_local, "@REGISTRO", registro))
        ' Runs on the same transaction as the MAX read above. The current USUARIO is stored, and a
        ' null description is saved as an empty string.
        EJECUTAR_VENTAS(trs, "INSERT INTO VENTAS_PEDIDOS_EVENTOS (REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO, RENGLON, FECHA, DESCRIPCION, USUARIO) VALUES (@REGISTRO_CUIT, @NUMERO_LOCAL, @REGISTRO, @RENGLON, @FECHA, @DESCRIPCION, @USUARIO)",
                        "@NUMERO_LOCAL", numero_local, "@REGISTRO", registro, "@RENGLON", renglon, "@FECHA", fecha, "@DESCRIPCION", If(descripcion, ""), "@USUARIO", USUARIO)
        Return renglon
    End Function

    Public Shared Sub UPDATE(ByVal trs As SqlClient.SqlTransaction, ByVal numero_local As Integer, ByVal registro As Integer, ByVal renglon As Integer, ByVal fecha As Date, ByVal descripcion As String)
        ' Overwrites date and description, and stamps the calling user over whoever wrote the
        ' event; RENGLON and TIPO_EVENTO stay as they were.
        EJECUTAR_VENTAS(trs, "UPDATE VENTAS_PEDIDOS_EVENTOS SET FECHA = @FECHA, DESCRIPCION = @DESCRIPCION, USUARIO = @USUARIO WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_LOCAL = @NUMERO_LOCAL AND REGISTRO = @REGISTRO AND RENGLON = @RENGLON",
                        "@NUMERO_LOCAL", numero_local, "@REGISTRO", registro, "@RENGLON", renglon, "@FECHA", fecha, "@DESCRIPCION", If(descripcion, ""), "@USUARIO", USUARIO)
    End Sub

    Public Shared Sub DELETE(ByVal trs As SqlClient.SqlTransaction, ByVal numero_local As Integer, ByVal registro As Integer, ByVal renglon As Integer)
        ' Removes one event without renumbering the rest. Deleting 2 of 1..3 leaves a gap and the
        ' next INSERT still gets 4, while deleting 3 lets the next INSERT reuse 3.
        EJECUTAR_VENTAS(trs, "DELETE FROM VENTAS_PEDIDOS_EVENTOS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_LOCAL = @NUMERO_LOCAL AND REGISTRO = @REGISTRO AND RENGLON = @RENGLON",
                        "@NUMERO_LOCAL", numero_local, "@REGISTRO", registro, "@RENGLON", renglon)
    End Sub
End Class

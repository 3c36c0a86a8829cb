''' <summary>
''' Queued treasury entries (COLA_ASIENTOS_TESORERIA): entries of invoices held in the invoice queue,
''' with the columns and key of ASIENTOS_TESORERIA, until the invoice is issued.
''' </summary>
Public Class oCOLA_ASIENTOS_TESORERIA

    Public Shared Sub [CREATE](ByVal trs As SqlClient.SqlTransaction)
        EJECUTAR_TESORERIA(trs, "CREATE TABLE COLA_ASIENTOS_TESORERIA (REGISTRO_CUIT INT NOT NULL, NUMERO_LOCAL TINYINT NOT NULL DEFAULT 0, REGISTRO INT NOT NULL, " & oASIENTOS_TESORERIA.COLUMNAS & ", CONSTRAINT PK_COLA_ASIENTOS_TESORERIA PRIMARY KEY CLUSTERED (REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO))")
    End Sub

    ''' <summary>The REGISTRO of the queued entry of a movement; 0 when it has none.</summary>
    Public Shared Function SELECT_REGISTRO(ByVal tipo_movimiento As TiposMovimientosTesoreriaENUM, ByVal numero_local_movimiento As Byte, ByVal registro_movimiento As Integer) As Integer
        Dim v = ESCALAR_TESORERIA(Nothing, "SELECT MAX(REGISTRO) FROM COLA_ASIENTOS_TESORERIA WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND TIPO_MOVIMIENTO = @TIPO_MOVIMIENTO AND NUMERO_LOCAL_MOVIMIENTO = @NUMERO_LOCAL_MOVIMIENTO AND REGISTRO_MOVIMIENTO = @REGISTRO_MOVIMIENTO",
                                     "@TIPO_MOVIMIENTO", CByte(tipo_movimiento), "@NUMERO_LOCAL_MOVIMIENTO", numero_local_movimiento, "@REGISTRO_MOVIMIENTO", registro_movimiento)
        Return If(v Is Nothing, 0, CInt(v))
    End Function
End Class

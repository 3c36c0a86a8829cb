''' <summary>Messages the tax authority's web service returned for a queued voucher (COLA_VENTAS_FACTURAS_ERRORES), numbered per voucher.</summary>
Public Class oCOLA_VENTAS_FACTURAS_ERRORES

    Public Shared Sub [CREATE](ByVal trs As SqlClient.SqlTransaction)
        EJECUTAR_VENTAS(trs, "CREATE TABLE COLA_VENTAS_FACTURAS_ERRORES (REGISTRO_CUIT INT NOT NULL, NUMERO_LOCAL TINYINT NOT NULL, REGISTRO INT NOT NULL, RENGLON SMALLINT NOT NULL, " &
                        "FECHA DATETIME, TIPO NVARCHAR(20), CODIGO INT, DESCRIPCION NVARCHAR(MAX), CONSTRAINT PK_COLA_VENTAS_FACTURAS_ERRORES PRIMARY KEY (REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO, RENGLON))")
    End Sub

    ''' <summary>Adds a message (error, observation or event, as TIPO says) after the voucher's last one.</summary>
    Public Shared Sub INSERT(ByVal trs As SqlClient.SqlTransaction, ByVal numero_local As Integer, ByVal registro As Integer, ByVal tipo As String, ByVal codigo As Integer, ByVal descripcion As String)
        EJECUTAR_VENTAS(trs, "INSERT INTO COLA_VENTAS_FACTURAS_ERRORES (REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO, RENGLON, FECHA, TIPO, CODIGO, DESCRIPCION) " &
                        "SELECT @REGISTRO_CUIT, @NUMERO_LOCAL, @REGISTRO, ISNULL(MAX(RENGLON), 0) + 1, @FECHA, @TIPO, @CODIGO, @DESCRIPCION FROM COLA_VENTAS_FACTURAS_ERRORES " &
                        "WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_LOCAL = @NUMERO_LOCAL AND REGISTRO = @REGISTRO",
                        "@NUMERO_LOCAL", numero_local, "@REGISTRO", registro, "@FECHA", Date.Now, "@TIPO", If(tipo, ""), "@CODIGO", codigo, "@DESCRIPCION", If(descripcion, ""))
    End Sub
End Class

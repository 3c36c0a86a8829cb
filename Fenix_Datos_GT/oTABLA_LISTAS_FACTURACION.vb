''' <summary>
''' Billing lists (TABLA_LISTAS_FACTURACION, key REGISTRO_CUIT + REGISTRO): sets of vouchers issued
''' together every period, each list with its electronic-invoice concept; the vouchers are in
''' TABLA_LISTAS_FACTURACION_COMPROBANTES and their lines in _COMPROBANTES_ITEMS.
''' </summary>
Public Class oTABLA_LISTAS_FACTURACION

    Public Shared Sub [CREATE](ByVal trs As SqlClient.SqlTransaction)
        EJECUTAR_VENTAS(trs, "CREATE TABLE TABLA_LISTAS_FACTURACION (REGISTRO_CUIT INT NOT NULL, REGISTRO INT NOT NULL, DESCRIPCION NVARCHAR(100), TIPO_CONCEPTO_FE INT, OBSERVACIONES NVARCHAR(255), " &
                        "F_ALTA DATETIME, F_MODI DATETIME, USUARIO NVARCHAR(30), CONSTRAINT PK_TABLA_LISTAS_FACTURACION PRIMARY KEY (REGISTRO_CUIT, REGISTRO))")
    End Sub

    Public Shared Function SELECT_TIPO_CONCEPTO_FE(ByVal registro As Integer) As mTiposGeneral.TiposConceptoFacturaVentaENUM
        Dim o As Object = ESCALAR_VENTAS("SELECT TIPO_CONCEPTO_FE FROM TABLA_LISTAS_FACTURACION WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND REGISTRO = @REGISTRO", Nothing, "@REGISTRO", registro)
        Return If(o Is Nothing, 0, CInt(o))
    End Function

    ''' <summary>Deletes the list with its vouchers and their lines, in a transaction of its own.</summary>
    Public Shared Sub DELETE(ByVal registro As Integer)
        Using cn As New SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER())
            cn.Open()
            Using trs As SqlClient.SqlTransaction = cn.BeginTransaction
                EJECUTAR_VENTAS(trs, "DELETE FROM TABLA_LISTAS_FACTURACION_COMPROBANTES_ITEMS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND REGISTRO_LISTA = @REGISTRO", "@REGISTRO", registro)
                EJECUTAR_VENTAS(trs, "DELETE FROM TABLA_LISTAS_FACTURACION_COMPROBANTES WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND REGISTRO_LISTA = @REGISTRO", "@REGISTRO", registro)
                EJECUTAR_VENTAS(trs, "DELETE FROM TABLA_LISTAS_FACTURACION WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND REGISTRO = @REGISTRO", "@REGISTRO", registro)
                trs.Commit()
            End Using
        End Using
    End Sub
End Class

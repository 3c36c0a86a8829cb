''' <summary>What each payment order (REGISTRO) paid a crew for each weighbridge ticket it harvested.</summary>
Public Class oORDENES_PAGO_TIQUES_BASCULA_CUADRILLEROS

    Public Shared Sub [CREATE](ByVal trs As SqlClient.SqlTransaction)
        mDatosSQL.EJECUTAR(trs, "
        CREATE TABLE ORDENES_PAGO_TIQUES_BASCULA_CUADRILLEROS (
            REGISTRO_CUIT INT NOT NULL,
            REGISTRO INT NOT NULL,
            REGISTRO_TIQUE_BASCULA INT NOT NULL,
            IMPORTE MONEY NOT NULL DEFAULT 0,
            CONSTRAINT PK_ORDENES_PAGO_TIQUES_BASCULA_CUADRILLEROS PRIMARY KEY CLUSTERED (REGISTRO_CUIT, REGISTRO, REGISTRO_TIQUE_BASCULA))")
    End Sub

End Class

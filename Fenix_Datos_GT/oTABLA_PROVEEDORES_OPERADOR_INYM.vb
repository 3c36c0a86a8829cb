''' <summary>The supplier's operator number at the yerba mate institute (INYM), one per operator type (TIPOS_OPERADOR_INYM).</summary>
Public Class oTABLA_PROVEEDORES_OPERADOR_INYM

    Public Shared Sub [CREATE](ByVal trs As SqlClient.SqlTransaction)
        mDatosSQL.EJECUTAR(trs, "
        CREATE TABLE TABLA_PROVEEDORES_OPERADOR_INYM (
            REGISTRO_CUIT INT NOT NULL,
            NUMERO INT NOT NULL,
            TIPO TINYINT NOT NULL,
            NUMERO_OPERADOR NVARCHAR(10),
            CONSTRAINT PK_TABLA_PROVEEDORES_OPERADOR_INYM PRIMARY KEY CLUSTERED (REGISTRO_CUIT, NUMERO, TIPO))")
    End Sub

End Class

''' <summary>
''' IVA perception regimes of purchases (TABLA_REGIMEN_PERCEPCION_IVA_COMPRAS, key REGISTRO_CUIT +
''' CODIGO): the regime codes that a supplier invoice names in CODIGO_REGIMEN_PERCEPCION_IVA.
''' </summary>
Public Class oTABLA_REGIMENES_PERCEPCION_IVA_COMPRAS

    Public Const TABLE_NAME As String = "TABLA_REGIMEN_PERCEPCION_IVA_COMPRAS"

    Public Shared Sub [CREATE](ByVal trs As SqlClient.SqlTransaction)
        mDatosSQL.CREAR(trs, "CREATE TABLE TABLA_REGIMEN_PERCEPCION_IVA_COMPRAS (REGISTRO_CUIT INT NOT NULL, CODIGO SMALLINT NOT NULL, DESCRIPCION NVARCHAR(100), F_ALTA DATETIME, F_MODI DATETIME, " &
                           "CONSTRAINT PK_TABLA_REGIMEN_PERCEPCION_IVA_COMPRAS PRIMARY KEY CLUSTERED (REGISTRO_CUIT, CODIGO))")
    End Sub

    ''' <summary>Deletes one of the company's regimes, on a connection of its own.</summary>
    Public Shared Sub DELETE(ByVal codigo As Integer)
        mDatosSQL.EJECUTAR(Nothing, "DELETE FROM TABLA_REGIMEN_PERCEPCION_IVA_COMPRAS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND CODIGO = @CODIGO", "@REGISTRO_CUIT", mDB.REGISTRO_CUIT, "@CODIGO", codigo)
    End Sub

End Class

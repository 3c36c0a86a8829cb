''' <summary>The program's manual of functions (MANUAL_FUNCIONES): per module, each function's name and description, which the function finder lists.</summary>
Public Class oMANUAL_FUNCIONES

    Public Shared Sub [CREATE](ByVal trs As SqlClient.SqlTransaction)
        mDatosSQL.CREAR(trs, "CREATE TABLE MANUAL_FUNCIONES (MODULO NVARCHAR(50) NOT NULL, FUNCION NVARCHAR(100) NOT NULL, DESCRIPCION NVARCHAR(MAX), CONSTRAINT PK_MANUAL_FUNCIONES PRIMARY KEY CLUSTERED (MODULO, FUNCION))")
    End Sub

End Class

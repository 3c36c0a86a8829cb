''' <summary>The policies set per user (TABLA_POLITICAS_USUARIOS), keyed by user name; a user with no row has none in force.</summary>
Public Class oTABLA_POLITICAS_USUARIOS

    Public Shared Sub [CREATE](ByVal trs As SqlClient.SqlTransaction)
        mDatosSQL.CREAR(trs, "CREATE TABLE TABLA_POLITICAS_USUARIOS (USUARIO NVARCHAR(30) NOT NULL, FACTURACION_IMPEDIR_ANULAR_COMPROBANTES BIT NOT NULL DEFAULT 0, F_ALTA DATETIME, F_MODI DATETIME, CONSTRAINT PK_TABLA_POLITICAS_USUARIOS PRIMARY KEY CLUSTERED (USUARIO))")
    End Sub

    ''' <summary>Whether the user is barred from cancelling sales vouchers.</summary>
    Public Shared Function SELECT_FACTURACION_IMPEDIR_ANULAR_COMPROBANTES(ByVal usuario As String) As Boolean
        Return mDatosSQL.A_BOOLEANO(mDatosSQL.ESCALAR(Nothing, "SELECT FACTURACION_IMPEDIR_ANULAR_COMPROBANTES FROM TABLA_POLITICAS_USUARIOS WHERE USUARIO = @USUARIO", "@USUARIO", usuario))
    End Function

End Class

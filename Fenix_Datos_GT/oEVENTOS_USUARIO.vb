''' <summary>The log of what users did (EVENTOS_USUARIO): kind of event, when, a description, the user and the machine.</summary>
Public Class oEVENTOS_USUARIO

    ''' <summary>
    ''' REGISTRO alone is the key, so events are numbered across every REGISTRO_CUIT, not separately
    ''' for each one.
    ''' </summary>
    Public Shared Sub [CREATE](ByVal trs As SqlClient.SqlTransaction)
        mDatosSQL.CREAR(trs, "CREATE TABLE EVENTOS_USUARIO (REGISTRO INT NOT NULL, REGISTRO_CUIT INT NOT NULL, TIPO_EVENTO TINYINT NOT NULL, FECHA DATETIME NOT NULL, DESCRIPCION NVARCHAR(255), USUARIO NVARCHAR(30), NOMBRE_PC NVARCHAR(100), CONSTRAINT PK_EVENTOS_USUARIO PRIMARY KEY CLUSTERED (REGISTRO))")
    End Sub

    Public Shared Sub INSERT(ByVal trs As SqlClient.SqlTransaction, ByVal tipo_evento As TiposEventosUsuarioENUM, ByVal fecha As Date, ByVal descripcion As String)
        ' REGISTRO is the highest stored one plus one, read in the same transaction; ISNULL makes
        ' the first event 1. The user and the machine come from mDB.USUARIO and
        ' Environment.MachineName, not from the caller, and the event type is stored as a byte.
        mDatosSQL.EJECUTAR(trs, "INSERT INTO EVENTOS_USUARIO (REGISTRO, REGISTRO_CUIT, TIPO_EVENTO, FECHA, DESCRIPCION, USUARIO, NOMBRE_PC) VALUES (@REGISTRO, @REGISTRO_CUIT, @TIPO, @FECHA, @DESCRIPCION, @USUARIO, @PC)",
                           "@REGISTRO", mDatosSQL.A_ENTERO(mDatosSQL.ESCALAR(trs, "SELECT ISNULL(MAX(REGISTRO), 0) + 1 FROM EVENTOS_USUARIO")), "@REGISTRO_CUIT", mDB.REGISTRO_CUIT, "@TIPO", CByte(tipo_evento), "@FECHA", fecha, "@DESCRIPCION", descripcion, "@USUARIO", mDB.USUARIO, "@PC", Environment.MachineName)
    End Sub

End Class

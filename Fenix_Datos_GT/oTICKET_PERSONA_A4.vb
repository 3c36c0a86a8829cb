''' <summary>
''' The login ticket of the taxpayer register service A4 (TICKET_PERSONA_A4), one per company: its id, when it was
''' issued and expires, the token and sign the service calls carry, and the authority's answer.
''' </summary>
Public Class oTICKET_PERSONA_A4

    Public Const TABLE_NAME As String = "TICKET_PERSONA_A4"

    Public Shared Sub [CREATE](ByVal trs As SqlClient.SqlTransaction)
        mDatosSQL.CREAR(trs, "CREATE TABLE TICKET_PERSONA_A4 (REGISTRO_CUIT INT NOT NULL, UNIQUE_ID BIGINT, GENERATION_TIME DATETIME, EXPIRATION_TIME DATETIME, SIGN NVARCHAR(MAX), TOKEN NVARCHAR(MAX), TICKET_RESPUESTA NVARCHAR(MAX), CONSTRAINT PK_TICKET_PERSONA_A4 PRIMARY KEY CLUSTERED (REGISTRO_CUIT))")
    End Sub

End Class

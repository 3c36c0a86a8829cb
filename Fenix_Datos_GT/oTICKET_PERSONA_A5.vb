''' <summary>
''' The login ticket of the taxpayer register service A5 (TICKET_PERSONA_A5), one per company: its id, when it was
''' issued and expires, the token and sign the service calls carry, and the authority's answer.
''' </summary>
Public Class oTICKET_PERSONA_A5

    Public Const TABLE_NAME As String = "TICKET_PERSONA_A5"

    Public Shared Sub [CREATE](ByVal trs As SqlClient.SqlTransaction)
        mDatosSQL.CREAR(trs, "CREATE TABLE TICKET_PERSONA_A5 (REGISTRO_CUIT INT NOT NULL, UNIQUE_ID BIGINT, GENERATION_TIME DATETIME, EXPIRATION_TIME DATETIME, SIGN NVARCHAR(MAX), TOKEN NVARCHAR(MAX), TICKET_RESPUESTA NVARCHAR(MAX), CONSTRAINT PK_TICKET_PERSONA_A5 PRIMARY KEY CLUSTERED (REGISTRO_CUIT))")
    End Sub

    ''' <summary>The company's stored ticket; Nothing when it has none yet (the service then asks for one).</summary>
    Public Shared Function SELECT_TICKET() As FE.wdClassLoginTicket
        Return mTicketsFE.SELECT_TICKET(TABLE_NAME)
    End Function

    ''' <summary>Keeps the ticket just obtained as the company's ticket.</summary>
    Public Shared Sub UPDATE(ByVal ticket As FE.wdClassLoginTicket)
        mTicketsFE.UPDATE_TICKET(TABLE_NAME, ticket)
    End Sub

End Class

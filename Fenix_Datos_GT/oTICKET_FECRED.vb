''' <summary>
''' The login ticket of the credit invoice service (FECred) (TICKET_FECRED), one per company: its id, when it was
''' issued and expires, the token and sign the service calls carry, and the authority's answer.
''' </summary>
Public Class oTICKET_FECRED

    Public Const TABLE_NAME As String = "TICKET_FECRED"

    Public Shared Sub [CREATE](ByVal trs As SqlClient.SqlTransaction)
        mDatosSQL.CREAR(trs, "CREATE TABLE TICKET_FECRED (REGISTRO_CUIT INT NOT NULL, UNIQUE_ID BIGINT, GENERATION_TIME DATETIME, EXPIRATION_TIME DATETIME, SIGN NVARCHAR(MAX), TOKEN NVARCHAR(MAX), TICKET_RESPUESTA NVARCHAR(MAX), CONSTRAINT PK_TICKET_FECRED PRIMARY KEY CLUSTERED (REGISTRO_CUIT))")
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

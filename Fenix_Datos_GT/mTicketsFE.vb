''' <summary>
''' Shared work of the TICKET_* tables, which keep the tax authority's login tickets (FE's
''' wdClassLoginTicket) one row per company (REGISTRO_CUIT).
''' </summary>
Friend NotInheritable Class mTicketsFE

    ''' <summary>
    ''' Reads the current company's row on a connection of its own, since no transaction is passed.
    ''' It returns Nothing when the company has no row, and if there are several rows it takes the
    ''' first.
    ''' </summary>
    Friend Shared Function SELECT_TICKET(ByVal tabla As String) As FE.wdClassLoginTicket
        Dim t As DataTable = mDatosSQL.TABLA(Nothing, "SELECT UNIQUE_ID, GENERATION_TIME, EXPIRATION_TIME, SIGN, TOKEN, TICKET_RESPUESTA FROM " & tabla & " WHERE REGISTRO_CUIT = @REGISTRO_CUIT", "@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
        If t.Rows.Count = 0 Then Return Nothing
        Dim r As DataRow = t.Rows(0)
        Dim ticket As New FE.wdClassLoginTicket
        ' UNIQUE_ID is set only when it is not NULL, so a NULL leaves the new ticket's own value.
        ' UPDATE_TICKET writes it widened with CLng, and CUInt narrows it back.
        If r("UNIQUE_ID") IsNot DBNull.Value Then ticket.UniqueId = CUInt(r("UNIQUE_ID"))
        ' A NULL time gives Nothing, that is Date.MinValue, which mDatosSQL's PARAMETROS writes
        ' back as NULL, so an unset time stays unset through a save and a read.
        ticket.GenerationTime = mDatosSQL.A_FECHA(r("GENERATION_TIME"))
        ticket.ExpirationTime = mDatosSQL.A_FECHA(r("EXPIRATION_TIME"))
        ticket.Sign = mDatosSQL.A_TEXTO(r("SIGN"))
        ticket.Token = mDatosSQL.A_TEXTO(r("TOKEN"))
        ticket.TicketRespuesta = mDatosSQL.A_TEXTO(r("TICKET_RESPUESTA"))
        Return ticket
    End Function

    ''' <summary>Replaces the company's ticket with this one, in a transaction of its own.</summary>
    Friend Shared Sub UPDATE_TICKET(ByVal tabla As String, ByVal ticket As FE.wdClassLoginTicket)
        If ticket Is Nothing Then Exit Sub
        Using cn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            cn.Open()
            ' The delete and the insert share this transaction: if either throws, Commit is not
            ' reached and the delete is not committed.
            Dim trs As SqlClient.SqlTransaction = cn.BeginTransaction
            mDatosSQL.EJECUTAR(trs, "DELETE FROM " & tabla & " WHERE REGISTRO_CUIT = @REGISTRO_CUIT", "@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
            mDatosSQL.EJECUTAR(trs, "INSERT INTO " & tabla & " (REGISTRO_CUIT, UNIQUE_ID, GENERATION_TIME, EXPIRATION_TIME, SIGN, TOKEN, TICKET_RESPUESTA) VALUES (@REGISTRO_CUIT, @ID, @GENERATION, @EXPIRATION, @SIGN, @TOKEN, @RESPUESTA)",
                               "@REGISTRO_CUIT", mDB.REGISTRO_CUIT, "@ID", CLng(ticket.UniqueId), "@GENERATION", ticket.GenerationTime, "@EXPIRATION", ticket.ExpirationTime, "@SIGN", ticket.Sign, "@TOKEN", ticket.Token, "@RESPUESTA", ticket.TicketRespuesta)
            trs.Commit()
        End Using
    End Sub

End Class

''' <summary>
''' Version of the central server's database (its VERSION table, reached through oDBCentral): a
''' branch compares it with its own before it reads balances from the central server.
''' </summary>
Public Class oVERSION_SERVIDOR_CENTRAL

    ''' <summary>Highest step applied to the central database; 0 for one with no steps yet.</summary>
    Public Shared Function SELECT_VERSION() As Integer
        Dim resultado As Object = oSERVIDOR_CENTRAL.ESCALAR("SELECT MAX(VERSION) FROM VERSION")
        If resultado Is DBNull.Value Then Return 0
        Return CInt(resultado)
    End Function

End Class

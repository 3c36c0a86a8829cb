''' <summary>
''' Date helpers of the data layer: the day of a moment (for "modified since today" filters) and the
''' date and time of the database server, so that rows written from several machines carry one clock.
''' </summary>
Public Module Module1

    ''' <summary>The date part of the moment, at midnight.</summary>
    Public Function Dame_Fecha(ByVal fecha As Date) As Date
        Return fecha.Date
    End Function

    ''' <summary>The current date and time of the SQL Server that the connection settings name (GETDATE()).</summary>
    Public Function Dame_Fecha_y_Hora_SQLServer_Actual() As Date
        Using cn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            cn.Open()
            Using cmd As New SqlClient.SqlCommand("SELECT GETDATE()", cn)
                Return CDate(cmd.ExecuteScalar())
            End Using
        End Using
    End Function

End Module

Imports System.Data.SqlClient
Imports Fenix_Datos_GT

''' <summary>
''' Local data the electronic-invoice service queries start from.
''' </summary>
Public Module mConsultas_ws

    ''' <summary>
    ''' The foreign currencies known locally, by their tax-agency code (TIPO, e.g. "DOL") with their
    ''' description: the ones the service can quote an exchange rate for (the local currency, PES, has
    ''' none).
    ''' </summary>
    Public Function WS_DATA_TABLE_TIPOS_MONEDA() As DataTable
        Dim dt As New DataTable
        Using da As New SqlDataAdapter("SELECT CODIGO_AFIP AS TIPO, DESCRIPCION FROM TIPOS_MONEDA WHERE ISNULL(CODIGO_AFIP, '') <> '' AND CODIGO_AFIP <> @LOCAL ORDER BY CODIGO_AFIP", mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            da.SelectCommand.Parameters.AddWithValue("@LOCAL", "PES")
            da.Fill(dt)
        End Using
        Return dt
    End Function

End Module

' Adds a USUARIO column of up to 30 characters to TABLA_PUNTOS_VENTA once, then records database
' version 1070.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT

Module VERSION1070

    Public Sub ActualizaVersionBase1070(ByVal trs As SqlTransaction)

        Dim Version As Integer = 1070
        Dim FechaVersion As Date = #10/14/2018#
        Dim Descripcion As String = ""

        If oGT_TABLAS.SELECT_VERSION(trs, "TABLA_PUNTOS_VENTA") < Version Then
            ' No default and no backfill follow, so points of sale already stored get NULL in
            ' USUARIO after the upgrade.
            Using Command As New SqlCommand("ALTER TABLE TABLA_PUNTOS_VENTA ADD USUARIO NVARCHAR(30)", trs.Connection, trs)
                Command.ExecuteNonQuery()
            End Using

            oGT_TABLAS.UPDATE(trs, "TABLA_PUNTOS_VENTA", Version, FechaVersion)
        End If

        'siempre al final
        oVERSION.UPDATE_VERSION(trs, Version, FechaVersion)
        oVERSION.INSERT_HISTORIAL_VERSION(trs, Version, Application.ProductVersion, FechaVersion, Descripcion)

    End Sub

End Module

' Upgrades the database to version 1091 within the caller's transaction: when the stored version
' for VENTAS_FACTURAS is below 1091 it adds a composite index, then stamps the global version and
' a history row.
Imports Fenix_Datos_GT

Module oVERSION1091

    Dim numero_version As Integer = 1091
    Dim fecha_version As Date = #3/23/2019#
    Dim comentarios As String = ""

    Public Sub ActualizaVersionBase1091(ByVal trs As SqlClient.SqlTransaction)
        TABLA_VENTAS_FACTURAS(trs)

        '------------------------------------------------
        '   ACTUALIZO LA VERSION
        '------------------------------------------------
        oVERSION.UPDATE_VERSION(trs, numero_version, fecha_version)

        '------------------------------------------------
        '   DEJO CONSTANCIA EN EL HISTORIAL 
        '------------------------------------------------
        oVERSION.INSERT_HISTORIAL_VERSION(trs, numero_version, Application.ProductVersion, fecha_version, comentarios)


    End Sub

    Private Sub TABLA_VENTAS_FACTURAS(ByVal trs As SqlClient.SqlTransaction)
        If oGT_TABLAS.SELECT_VERSION(trs, "VENTAS_FACTURAS") < numero_version Then
            ' Key order is REGISTRO_CUIT, NUMERO_CAJA, NUMERO_CIERRE_CAJA, so it serves lookups
            ' filtering on REGISTRO_CUIT first; SQL Server raises a SqlException if an index with
            ' this name already exists.
            Using cmd As New SqlClient.SqlCommand("CREATE INDEX IX_VENTAS_FACTURAS_NUMERO_CAJA_NUMERO_CIERRE_CAJA ON VENTAS_FACTURAS (REGISTRO_CUIT, NUMERO_CAJA, NUMERO_CIERRE_CAJA)", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using

        End If
    End Sub
End Module

' Adds a composite index on VENTAS_FACTURAS (REGISTRO_CUIT, NUMERO_ESTABLECIMIENTO) and stamps the
' table and the global version as 1048.
Imports Fenix_Datos_GT

Module VERSION1048

    Public Sub ActualizaVersionBase1048(trs As SqlClient.SqlTransaction)

        Dim numero_version As Integer = 1048
        Dim fecha_version As Date = #7/27/2018#
        Dim comentarios As String = "Nueva tabla VENTAS_CANCELADAS."

        '--------------------------------   
        ' VENTAS_FACTURAS.NUMERO_ESTABLECIMIENTO  
        '--------------------------------
        If oGT_TABLAS.SELECT_VERSION(trs, "VENTAS_FACTURAS") < numero_version Then
            ' REGISTRO_CUIT leads the key, so the index serves lookups that filter on it alone or
            ' on both columns. An existing index of the same name makes this throw, and no Try
            ' absorbs it.
            Using oCmd As New SqlClient.SqlCommand("CREATE INDEX IX_VENTAS_FACTURAS_NUMERO_ESTABLECIMIENTO ON VENTAS_FACTURAS (REGISTRO_CUIT, NUMERO_ESTABLECIMIENTO)", trs.Connection, trs)
                oCmd.ExecuteNonQuery()
            End Using
            oGT_TABLAS.UPDATE(trs, "VENTAS_FACTURAS", numero_version, fecha_version)
        End If

        oVERSION.UPDATE_VERSION(trs, numero_version, fecha_version)
        oVERSION.INSERT_HISTORIAL_VERSION(trs, numero_version, Application.ProductVersion, fecha_version, comentarios)

    End Sub

End Module

''' <summary>
''' Version 1023 step: recreates TIQUES_BASCULA_INTERNOS and creates three more
''' TIQUES_BASCULA-related tables. It also renames REGISTRO_TIQUE_BRUTO in TIQUES_BASCULA and adds
''' FORMATO_NUMERO_LOTE to TABLA_ITEMS_VENTA.
''' </summary>
Module VERSION1023
    Public Sub ActualizaVersionBase1023(ByVal trs As SqlClient.SqlTransaction)

        Dim numero_version As Integer = 1023
        Dim fecha_version As New Date(2018, 5, 11)
        Dim comentarios As String = "Nuevo campo de precio en tabla de items (precio automático)."

        ' A failing drop is ignored, so the CREATE calls below run whether or not the table
        ' existed.
        Try
            Using cmd As New SqlClient.SqlCommand("DROP TABLE TIQUES_BASCULA_INTERNOS", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using
        Catch ex As Exception

        End Try


        oTIPOS_PROCEDENCIA_TIQUES_BASCULA.CREATE(trs)
        oTIPOS_DESTINO_TIQUE_BASCULA.CREATE(trs)
        oTIQUES_BASCULA_INICIAL.CREATE(trs)
        oTIQUES_BASCULA_INTERNOS.CREATE(trs)

        ' SP_RENAME takes 'table.column' and the new bare column name. If REGISTRO_TIQUE_BRUTO is
        ' already gone it throws, the step stops and the version is not recorded.
        Using cmd As New SqlClient.SqlCommand("EXEC SP_RENAME 'TIQUES_BASCULA.REGISTRO_TIQUE_BRUTO','REGISTRO_TIQUE_BASCULA_INICIAL'", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using

        Using cmd As New SqlClient.SqlCommand("ALTER TABLE TABLA_ITEMS_VENTA ADD FORMATO_NUMERO_LOTE NVARCHAR(12)", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using

        oVERSION.UPDATE_VERSION(trs, numero_version, fecha_version)
        oVERSION.INSERT_HISTORIAL_VERSION(trs, numero_version, Application.ProductVersion, fecha_version, comentarios)

    End Sub
End Module

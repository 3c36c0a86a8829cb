' Creates TIQUES_BASCULA_INICIAL when it is absent, adds a NUMERO_REMITO column to it on older
' databases, runs the initializer for TIPOS_OPERADOR_INYM, and then stamps 1040 globally with a
' history entry. Each step is gated by an existence check or a per-table version, so a rerun skips
' the steps already done.
Imports Fenix_Datos_GT

Module VERSION1040

    Public Sub ActualizaVersionBase1040(trs As SqlClient.SqlTransaction)

        Dim numero_version As Integer = 1040
        Dim fecha_version As Date = #7/16/2018#
        Dim comentarios As String = "Elimina campo % alicuota exentos."

        '--------------------------------   
        ' TIQUES_BASCULA_INICIAL 
        '--------------------------------
        If oSQLServerManagement.OBJECT_ID(trs, "TIQUES_BASCULA_INICIAL") Is DBNull.Value Then
            ' OBJECT_ID yields DBNull only when the table is missing, and the new table is then
            ' registered directly at 1040.
            oTIQUES_BASCULA_INICIAL.CREATE(trs)
            oGT_TABLAS.INSERT(trs, "TIQUES_BASCULA_INICIAL", numero_version, fecha_version)
        End If

        '--------------------------------   
        ' TIQUES_BASCULA_INICIAL.NUMERO_REMITO
        '--------------------------------
        If oGT_TABLAS.SELECT_VERSION(trs, "TIQUES_BASCULA_INICIAL") < numero_version Then
            Try
                ' A table created just above is already registered at 1040, so this ALTER runs
                ' only for a table registered at an earlier version; its errors are ignored.
                Using oCmd As New SqlClient.SqlCommand("ALTER TABLE TIQUES_BASCULA_INICIAL ADD NUMERO_REMITO NVARCHAR(15)", trs.Connection, trs)
                    oCmd.ExecuteNonQuery()
                End Using
            Catch ex As Exception
                'Nada
            End Try
            oGT_TABLAS.UPDATE(trs, "TIQUES_BASCULA_INICIAL", numero_version, fecha_version)
        End If

        '--------------------------------   
        ' TIPOS_OPERADOR_INYM 
        '--------------------------------
        If oGT_TABLAS.SELECT_VERSION(trs, "TIPOS_OPERADOR_INYM") < numero_version Then
            oTIPOS_OPERADOR_INYM.INICIALIZA(trs)
            oGT_TABLAS.UPDATE(trs, "TIPOS_OPERADOR_INYM", numero_version, fecha_version)
        End If

        oVERSION.UPDATE_VERSION(trs, numero_version, fecha_version)
        oVERSION.INSERT_HISTORIAL_VERSION(trs, numero_version, Application.ProductVersion, fecha_version, comentarios)

    End Sub

End Module

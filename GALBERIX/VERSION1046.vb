' Adds a TINYINT NUMERO_LOCAL_MOVIMIENTO column to both ASIENTOS_TESORERIA and DIARIO_TESORERIA,
' copies each row's NUMERO_LOCAL into it, and then stamps version 1046. Both tables are changed
' under the single version check on ASIENTOS_TESORERIA.
Imports Fenix_Datos_GT

Module VERSION1046

    Public Sub ActualizaVersionBase1046(trs As SqlClient.SqlTransaction)

        Dim numero_version As Integer = 1046
        Dim fecha_version As Date = #7/22/2018#
        Dim comentarios As String = "Nueva tabla VENTAS_CANCELADAS."

        '--------------------------------   
        ' TABLAS DE CONTABILIDAD
        ' ASIENTOS_TESORERIA.NUMERO_LOCAL_MOVIMIENTO y DIARIO_TESORERIA.NUMERO_LOCAL_MOVIMIENTO
        '--------------------------------
        If oGT_TABLAS.SELECT_VERSION(trs, "ASIENTOS_TESORERIA") < numero_version Then
            Using oCmd As New SqlClient.SqlCommand("ALTER TABLE ASIENTOS_TESORERIA ADD NUMERO_LOCAL_MOVIMIENTO TINYINT", trs.Connection, trs)
                oCmd.ExecuteNonQuery()
            End Using
            ' Separate commands let each UPDATE see the column added just before it. The copied
            ' values must fit TINYINT's 0 to 255 range.
            Using oCmd As New SqlClient.SqlCommand("UPDATE ASIENTOS_TESORERIA SET NUMERO_LOCAL_MOVIMIENTO = NUMERO_LOCAL", trs.Connection, trs)
                oCmd.ExecuteNonQuery()
            End Using
            ' DIARIO_TESORERIA is altered without any check of its own version stamp.
            Using oCmd As New SqlClient.SqlCommand("ALTER TABLE DIARIO_TESORERIA ADD NUMERO_LOCAL_MOVIMIENTO TINYINT", trs.Connection, trs)
                oCmd.ExecuteNonQuery()
            End Using
            Using oCmd As New SqlClient.SqlCommand("UPDATE DIARIO_TESORERIA SET NUMERO_LOCAL_MOVIMIENTO = NUMERO_LOCAL", trs.Connection, trs)
                oCmd.ExecuteNonQuery()
            End Using
            ' Only the version of ASIENTOS_TESORERIA is stamped; the entry for DIARIO_TESORERIA is
            ' left as it was.
            oGT_TABLAS.UPDATE(trs, "ASIENTOS_TESORERIA", numero_version, fecha_version)
        End If

        oVERSION.UPDATE_VERSION(trs, numero_version, fecha_version)
        oVERSION.INSERT_HISTORIAL_VERSION(trs, numero_version, Application.ProductVersion, fecha_version, comentarios)

    End Sub

End Module

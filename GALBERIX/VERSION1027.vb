''' <summary>
''' Version 1027 step: turns TIPO_TIQUE into a SMALLINT TIPO_COMPROBANTE in PUNTOS_VENTAS_CIERRES_Z
''' and PUNTOS_VENTAS_TIQUES and remaps codes 1→38 and 2→1001. The same remap is applied to
''' ASIENTOS_TESORERIA rows with TIPO_MOVIMIENTO 6. Each table is touched only while its GT_TABLAS
''' version is below 1027, and that entry is raised to 1027 at once, so a rerun skips tables already
''' converted.
''' </summary>
Module VERSION1027
    Public Sub ActualizaVersionBase1027(ByVal trs As SqlClient.SqlTransaction)

        Dim numero_version As Integer = 1027
        Dim fecha_version As New Date(2018, 5, 18)
        Dim comentarios As String = "Nuevo campo para el tipo de comprobante en asientos de tesorería."

        ' Per-table guard: a table already recorded at 1027 or higher keeps its current column
        ' name and codes.
        If oGT_TABLAS.SELECT_VERSION(trs, "PUNTOS_VENTAS_CIERRES_Z") < 1027 Then

            ' The type change runs before the remap, so the column is SMALLINT (up to 32767) when
            ' 1001 is written.
            Using cmd As New SqlClient.SqlCommand("ALTER TABLE PUNTOS_VENTAS_CIERRES_Z ALTER COLUMN TIPO_TIQUE SMALLINT", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using

            ' From here on the column is TIPO_COMPROBANTE, which is the name both UPDATEs use.
            Using cmd As New SqlClient.SqlCommand("EXEC SP_RENAME 'PUNTOS_VENTAS_CIERRES_Z.TIPO_TIQUE', 'TIPO_COMPROBANTE'", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using

            ' 1→38 runs before 2→1001, and neither target is 1 or 2, so no row is remapped twice.
            ' For example, 2 becomes 1001 and 38 stays 38. ExecuteScalar's result is discarded.
            Using cmd As New SqlClient.SqlCommand("UPDATE PUNTOS_VENTAS_CIERRES_Z SET TIPO_COMPROBANTE = " & 38 & " WHERE TIPO_COMPROBANTE = 1", trs.Connection, trs)
                cmd.ExecuteScalar()
            End Using

            Using cmd As New SqlClient.SqlCommand("UPDATE PUNTOS_VENTAS_CIERRES_Z SET TIPO_COMPROBANTE = " & 1001 & " WHERE TIPO_COMPROBANTE = 2", trs.Connection, trs)
                cmd.ExecuteScalar()
            End Using

            ' The literal 1027 equals numero_version, so the guard above skips this table on the
            ' next run.
            oGT_TABLAS.UPDATE(trs, "PUNTOS_VENTAS_CIERRES_Z", 1027, fecha_version)

        End If

        If oGT_TABLAS.SELECT_VERSION(trs, "PUNTOS_VENTAS_TIQUES") < numero_version Then

            Using cmd As New SqlClient.SqlCommand("ALTER TABLE PUNTOS_VENTAS_TIQUES ALTER COLUMN TIPO_TIQUE SMALLINT", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using

            Using cmd As New SqlClient.SqlCommand("EXEC SP_RENAME 'PUNTOS_VENTAS_TIQUES.TIPO_TIQUE', 'TIPO_COMPROBANTE'", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using

            Using cmd As New SqlClient.SqlCommand("UPDATE PUNTOS_VENTAS_TIQUES SET TIPO_COMPROBANTE = " & 38 & " WHERE TIPO_COMPROBANTE = 1", trs.Connection, trs)
                cmd.ExecuteScalar()
            End Using

            Using cmd As New SqlClient.SqlCommand("UPDATE PUNTOS_VENTAS_TIQUES SET TIPO_COMPROBANTE = " & 1001 & " WHERE TIPO_COMPROBANTE = 2", trs.Connection, trs)
                cmd.ExecuteScalar()
            End Using

            oGT_TABLAS.UPDATE(trs, "PUNTOS_VENTAS_TIQUES", numero_version, fecha_version)

        End If

        If oGT_TABLAS.SELECT_VERSION(trs, "ASIENTOS_TESORERIA") < numero_version Then

            ' Only TIPO_MOVIMIENTO 6 rows change here. TIPO_COMPROBANTE is neither renamed nor
            ' retyped on this table.
            Using cmd As New SqlClient.SqlCommand("UPDATE ASIENTOS_TESORERIA SET TIPO_COMPROBANTE = 38 WHERE TIPO_MOVIMIENTO = 6 AND TIPO_COMPROBANTE = 1", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using

            Using cmd As New SqlClient.SqlCommand("UPDATE ASIENTOS_TESORERIA SET TIPO_COMPROBANTE = 1001 WHERE TIPO_MOVIMIENTO = 6 AND TIPO_COMPROBANTE = 2", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using

            oGT_TABLAS.UPDATE(trs, "ASIENTOS_TESORERIA", numero_version, fecha_version)

        End If

        oVERSION.UPDATE_VERSION(trs, numero_version, fecha_version)
        oVERSION.INSERT_HISTORIAL_VERSION(trs, numero_version, Application.ProductVersion, fecha_version, comentarios)
    End Sub
End Module

' Brings the schema to version 1039 by adding one INT column to each of two tables, each guarded
' by that table's own version stamp. It then records 1039 as the global version and appends a
' history row.
Imports Fenix_Datos_GT

Module VERSION1039

    Public Sub ActualizaVersionBase1039(trs As SqlClient.SqlTransaction)

        Dim numero_version As Integer = 1039
        Dim fecha_version As Date = #7/11/2018#
        Dim comentarios As String = "Elimina campo % alicuota exentos."

        '--------------------------------   
        ' VENTAS_PRESUPUESTOS.NUMERO_TRANSMISION
        '--------------------------------
        If oGT_TABLAS.SELECT_VERSION(trs, "VENTAS_PRESUPUESTOS") < numero_version Then
            Try
                ' Passing trs.Connection and trs enlists the command in the caller's transaction.
                ' Any error here, such as the column already existing, is swallowed, and the table
                ' is stamped anyway.
                Using oCmd As New SqlClient.SqlCommand("ALTER TABLE VENTAS_PRESUPUESTOS ADD NUMERO_TRANSMISION INT", trs.Connection, trs)
                    oCmd.ExecuteNonQuery()
                End Using
            Catch ex As Exception
                'Nada
            End Try
            oGT_TABLAS.UPDATE(trs, "VENTAS_PRESUPUESTOS", numero_version, fecha_version)
        End If

        '--------------------------------   
        ' TABLA_FAMILIAS_ITEMS.REGISTRO_CUENTA_COSTO
        '--------------------------------
        If oGT_TABLAS.SELECT_VERSION(trs, "TABLA_FAMILIAS_ITEMS") < numero_version Then
            ' There is no Try here, so a failure propagates and skips the table stamp and the
            ' global version update below.
            Using oCmd As New SqlClient.SqlCommand("ALTER TABLE TABLA_FAMILIAS_ITEMS ADD REGISTRO_CUENTA_COSTO INT", trs.Connection, trs)
                oCmd.ExecuteNonQuery()
            End Using
            oGT_TABLAS.UPDATE(trs, "TABLA_FAMILIAS_ITEMS", numero_version, fecha_version)
        End If

        oVERSION.UPDATE_VERSION(trs, numero_version, fecha_version)
        oVERSION.INSERT_HISTORIAL_VERSION(trs, numero_version, Application.ProductVersion, fecha_version, comentarios)

    End Sub

End Module

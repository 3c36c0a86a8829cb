''' <summary>
''' Adds two columns for database version 1117 and fills them for existing rows. The TABLA_CUITS
''' flag is set to 1 everywhere, and TIPO_PORCENTAJE_IVA_CF on TABLA_ITEMS_VENTA is copied from
''' TIPO_PORCENTAJE_IVA. Each step is guarded and stamped by its table's stored version, and the
''' database version and history are recorded last.
''' </summary>
Module VERSION01117

    Dim numero_version As Integer = 1117
    Dim fecha_version As Date = #8/19/2019#
    Dim comentarios As String = "Nuevo campo TIPO_PORCENTAJE_IVA_CF"

    '11072 version
    Public Sub ACTUALIZAR1117(ByVal trs As SqlClient.SqlTransaction)
        TABLA_CUITS(trs)
        TABLA_ITEMS_VENTA(trs)
        'fin 11072 version

        Fenix_Datos_GT.oVERSION.UPDATE_VERSION(trs, numero_version, fecha_version)
        Fenix_Datos_GT.oVERSION.INSERT_HISTORIAL_VERSION(trs, numero_version, Application.ProductVersion, fecha_version, comentarios)
    End Sub
    '11072 version
    Private Sub TABLA_ITEMS_VENTA(ByVal trs As SqlClient.SqlTransaction)
        If Fenix_Datos_GT.oGT_TABLAS.SELECT_VERSION(trs, "TABLA_ITEMS_VENTA") < numero_version Then

            Using cmd As New SqlClient.SqlCommand("ALTER TABLE TABLA_ITEMS_VENTA ADD TIPO_PORCENTAJE_IVA_CF TINYINT", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using

            ' Sent as a separate command after the ALTER, since SQL Server rejects a batch that
            ' names a column not yet existing at compile time. Copying gives every existing item
            ' the same value in both columns.
            Using cmd As New SqlClient.SqlCommand("UPDATE TABLA_ITEMS_VENTA SET TIPO_PORCENTAJE_IVA_CF = TIPO_PORCENTAJE_IVA", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using

            Fenix_Datos_GT.oGT_TABLAS.UPDATE(trs, "TABLA_ITEMS_VENTA", numero_version, fecha_version)

        End If
    End Sub
    '11072 version
    Private Sub TABLA_CUITS(ByVal trs As SqlClient.SqlTransaction)
        If Fenix_Datos_GT.oGT_TABLAS.SELECT_VERSION(trs, "TABLA_CUITS") < numero_version Then

            Using cmd As New SqlClient.SqlCommand("ALTER TABLE TABLA_CUITS ADD IVA_CONSUMIDOR_FINAL_ACTIVADO BIT", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using

            ' Without this, the new column would be NULL on every existing row.
            Using cmd As New SqlClient.SqlCommand("UPDATE TABLA_CUITS SET IVA_CONSUMIDOR_FINAL_ACTIVADO = 1", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using

            Fenix_Datos_GT.oGT_TABLAS.UPDATE(trs, "TABLA_CUITS", numero_version, fecha_version)

        End If
    End Sub
    'Fin 11072 version

End Module

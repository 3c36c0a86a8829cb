''' <summary>
''' Brings the database to version 1111 within the caller's transaction trs. It adds a BIT column
''' ITEM_DEPARTAMENTO to TABLA_ITEMS_VENTA, sets it to 0 on every existing row, then writes 1111 to
''' the version table and history.
''' </summary>
Module VERSION01111

    Dim numero_version As Int32 = 1111
    Dim fecha_version As Date = #06/15/2019#
    Dim comentarios As String = "Nuevo tipo de Item de departamento."

    Public Sub ACTUALIZAR1111(ByVal trs As SqlClient.SqlTransaction)

        '/// ACTUALIZO TABLA_ITEMS_VENTA
        TABLA_ITEMS_VENTA(trs)

        '/// ACTUALIZAR TABLA VERSION 
        Fenix_Datos_GT.oVERSION.UPDATE_VERSION(trs, numero_version, fecha_version)
        Fenix_Datos_GT.oVERSION.INSERT_HISTORIAL_VERSION(trs, numero_version, Application.ProductVersion, fecha_version, comentarios)
    End Sub

    Private Sub TABLA_ITEMS_VENTA(ByVal trs As SqlClient.SqlTransaction)
        Dim NRegistros As Int32 = Fenix_Datos_GT.oGT_TABLAS.SELECT_VERSION(trs, "TABLA_ITEMS_VENTA")
        If NRegistros < numero_version Then

            Using cmd As New SqlClient.SqlCommand("ALTER TABLE TABLA_ITEMS_VENTA ADD ITEM_DEPARTAMENTO BIT", trs.Connection, trs)
                cmd.ExecuteScalar()
            End Using
            ' Runs after the ADD because the new column holds NULL on existing rows; setting it to
            ' 0 gives every current item a definite false value.
            Using cmd As New SqlClient.SqlCommand("UPDATE TABLA_ITEMS_VENTA SET ITEM_DEPARTAMENTO = 0", trs.Connection, trs)
                cmd.ExecuteScalar()
            End Using

            Fenix_Datos_GT.oGT_TABLAS.UPDATE(trs, "TABLA_ITEMS_VENTA", numero_version, fecha_version)

        End If
    End Sub

End Module

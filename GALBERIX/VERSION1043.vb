' Upgrades the database to version 1043 within the given transaction. If TABLA_CUITS is recorded
' below 1043, it gains the SOLICITAR_DESTINO_COSTO_FACTURA_COMPRA flag. The global version and
' history are then written.
Imports Fenix_Datos_GT

Module VERSION1043

    Public Sub ActualizaVersionBase1043(trs As SqlClient.SqlTransaction)

        Dim numero_version As Integer = 1043
        Dim fecha_version As Date = #7/17/2018#
        Dim comentarios As String = "Elimina campo % alicuota exentos."

        '--------------------------------   
        ' TABLA_CUITS.SOLICITAR_DESTINO_COSTO_FACTURA_COMPRA
        '--------------------------------
        If oGT_TABLAS.SELECT_VERSION(trs, "TABLA_CUITS") < numero_version Then
            ' Adds a BIT flag on each CUIT and sets existing rows to 0 rather than leaving them
            ' NULL.
            Using oCmd As New SqlClient.SqlCommand("ALTER TABLE TABLA_CUITS ADD SOLICITAR_DESTINO_COSTO_FACTURA_COMPRA BIT", trs.Connection, trs)
                oCmd.ExecuteNonQuery()
            End Using
            ' This is a separate batch from the ALTER because SQL Server compiles a batch before
            ' running it, so the new column must already exist before this UPDATE can reference
            ' it.
            Using oCmd As New SqlClient.SqlCommand("UPDATE TABLA_CUITS SET SOLICITAR_DESTINO_COSTO_FACTURA_COMPRA = 0", trs.Connection, trs)
                oCmd.ExecuteNonQuery()
            End Using
            ' Reached only if both commands complete without an exception; otherwise the exception
            ' leaves this method and the table version is not bumped.
            oGT_TABLAS.UPDATE(trs, "TABLA_CUITS", numero_version, fecha_version)
        End If

        oVERSION.UPDATE_VERSION(trs, numero_version, fecha_version)
        oVERSION.INSERT_HISTORIAL_VERSION(trs, numero_version, Application.ProductVersion, fecha_version, comentarios)

    End Sub

End Module

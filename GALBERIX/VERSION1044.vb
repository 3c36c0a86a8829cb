' Upgrades the database to version 1044 within the given transaction. It adds a
' NUMERO_ESTABLECIMIENTO SMALLINT column, backfilled with 1, to the points of sale, invoices and
' delivery notes tables, and creates TABLA_ESTABLECIMIENTOS. Each of the four steps is guarded by
' its own table's recorded version, so a step is skipped when its table already reads 1044 or
' more. Every ALTER and UPDATE is a separate command bound to trs. The global version and history
' are written last, outside all guards.
Imports Fenix_Datos_GT

Module VERSION1044

    Public Sub ActualizaVersionBase1044(trs As SqlClient.SqlTransaction)

        Dim numero_version As Integer = 1044
        Dim fecha_version As Date = #7/21/2018#
        Dim comentarios As String = "Elimina campo % alicuota exentos."

        '--------------------------------   
        ' TABLA_PUNTOS_VENTA.NUMERO_ESTABLECIMIENTO
        '--------------------------------
        If oGT_TABLAS.SELECT_VERSION(trs, "TABLA_PUNTOS_VENTA") < numero_version Then
            ' This ALTER has no error handling, so a column that already exists while the table
            ' version is still below 1044 raises an exception that propagates out of this method.
            Using oCmd As New SqlClient.SqlCommand("ALTER TABLE TABLA_PUNTOS_VENTA ADD NUMERO_ESTABLECIMIENTO SMALLINT", trs.Connection, trs)
                oCmd.ExecuteNonQuery()
            End Using
            ' Every existing point of sale is assigned establishment 1.
            Using oCmd As New SqlClient.SqlCommand("UPDATE TABLA_PUNTOS_VENTA SET NUMERO_ESTABLECIMIENTO = 1", trs.Connection, trs)
                oCmd.ExecuteNonQuery()
            End Using
            oGT_TABLAS.UPDATE(trs, "TABLA_PUNTOS_VENTA", numero_version, fecha_version)
        End If
        '--------------------------------   
        ' VENTAS_FACTURAS.NUMERO_ESTABLECIMIENTO
        '--------------------------------
        If oGT_TABLAS.SELECT_VERSION(trs, "VENTAS_FACTURAS") < numero_version Then
            ' Same ALTER-then-UPDATE pattern as TABLA_PUNTOS_VENTA, in its own guard, so it runs
            ' even if the points of sale table is already at 1044.
            Using oCmd As New SqlClient.SqlCommand("ALTER TABLE VENTAS_FACTURAS ADD NUMERO_ESTABLECIMIENTO SMALLINT", trs.Connection, trs)
                oCmd.ExecuteNonQuery()
            End Using
            ' Existing invoices are assigned establishment 1, matching the points of sale above.
            Using oCmd As New SqlClient.SqlCommand("UPDATE VENTAS_FACTURAS SET NUMERO_ESTABLECIMIENTO = 1", trs.Connection, trs)
                oCmd.ExecuteNonQuery()
            End Using
            ' Runs only when both preceding commands complete without an exception.
            oGT_TABLAS.UPDATE(trs, "VENTAS_FACTURAS", numero_version, fecha_version)
        End If
        '--------------------------------   
        ' VENTAS_REMITOS.NUMERO_ESTABLECIMIENTO
        '--------------------------------
        If oGT_TABLAS.SELECT_VERSION(trs, "VENTAS_REMITOS") < numero_version Then
            Using oCmd As New SqlClient.SqlCommand("ALTER TABLE VENTAS_REMITOS ADD NUMERO_ESTABLECIMIENTO SMALLINT", trs.Connection, trs)
                oCmd.ExecuteNonQuery()
            End Using
            ' Existing delivery notes are likewise assigned establishment 1.
            Using oCmd As New SqlClient.SqlCommand("UPDATE VENTAS_REMITOS SET NUMERO_ESTABLECIMIENTO = 1", trs.Connection, trs)
                oCmd.ExecuteNonQuery()
            End Using
            oGT_TABLAS.UPDATE(trs, "VENTAS_REMITOS", numero_version, fecha_version)
        End If
        '--------------------------------   
        ' TABLA ESTABLECIMIENTOS
        '--------------------------------
        If oGT_TABLAS.SELECT_VERSION(trs, "TABLA_ESTABLECIMIENTOS") < numero_version Then
            ' The table is new in this step, so its version is registered with INSERT rather than
            ' UPDATE.
            oTABLA_ESTABLECIMIENTOS.CREATE(trs)
            oGT_TABLAS.INSERT(trs, "TABLA_ESTABLECIMIENTOS", numero_version, fecha_version)
        End If

        ' Comes after the table creation, so the global 1044 is written only after every guarded
        ' step above has finished.
        oVERSION.UPDATE_VERSION(trs, numero_version, fecha_version)
        oVERSION.INSERT_HISTORIAL_VERSION(trs, numero_version, Application.ProductVersion, fecha_version, comentarios)

    End Sub

End Module

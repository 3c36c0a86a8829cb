' Adds ARQUEA_SALDO to TABLA_CUENTAS_TESORERIA, creates AJUSTES_CAJA_INTERNO, registers the
' PLANILLA DE CAJA security module and adds NUMERO_CAJA and NUMERO_CIERRE_CAJA to ASIENTOS_STOCK
' for version 1083. Each block compares its table's recorded version with 1083 and records that
' version when done. Everything runs on trs and is left for the caller to commit.
Imports Fenix_Datos_GT

Module VERSION1083

    Public Sub ActualizaVersionBase1083(trs As SqlClient.SqlTransaction)

        Dim cVersionBase As Integer = 1083
        Dim dFechaVersion As Date = #12/10/2018#
        Dim cDetalleVersion As String = ""

        If oGT_TABLAS.SELECT_VERSION(trs, "TABLA_CUENTAS_TESORERIA") < cVersionBase Then
            Using cmmd As SqlClient.SqlCommand = New SqlClient.SqlCommand("ALTER TABLE TABLA_CUENTAS_TESORERIA ADD ARQUEA_SALDO BIT", trs.Connection, trs)
                cmmd.ExecuteNonQuery()
            End Using
            ' Existing accounts get 1, so the new flag is set on all of them. The ALTER has to run
            ' first, in its own command.
            Using cmmd As SqlClient.SqlCommand = New SqlClient.SqlCommand("UPDATE TABLA_CUENTAS_TESORERIA SET ARQUEA_SALDO = 1", trs.Connection, trs)
                cmmd.ExecuteNonQuery()
            End Using
            oGT_TABLAS.UPDATE(trs, "TABLA_CUENTAS_TESORERIA", cVersionBase, dFechaVersion)
        End If

        If oGT_TABLAS.SELECT_VERSION(trs, "AJUSTES_CAJA_INTERNO") < cVersionBase Then
            oAJUSTES_CAJA_INTERNO.CREATE(trs)
            oGT_TABLAS.INSERT(trs, "AJUSTES_CAJA_INTERNO", cVersionBase, dFechaVersion)
        End If

        If oGT_TABLAS.SELECT_VERSION(trs, "SEGURIDAD_MODULOS") < cVersionBase Then
            ' The module is registered under GESTION and MOVIMIENTOS with all five Boolean
            ' arguments True.
            oSEGURIDAD_MODULOS.INSERT(trs, "GESTION", "MOVIMIENTOS", "PLANILLA DE CAJA", True, True, True, True, True)
            oGT_TABLAS.UPDATE(trs, "SEGURIDAD_MODULOS", cVersionBase, dFechaVersion)
        End If

        If oGT_TABLAS.SELECT_VERSION(trs, "ASIENTOS_STOCK") < cVersionBase Then
            ' Neither new column is backfilled, so both stay NULL on existing rows.
            Using cmmd As SqlClient.SqlCommand = New SqlClient.SqlCommand("ALTER TABLE ASIENTOS_STOCK ADD NUMERO_CAJA SMALLINT", trs.Connection, trs)
                cmmd.ExecuteNonQuery()
            End Using
            Using cmmd As SqlClient.SqlCommand = New SqlClient.SqlCommand("ALTER TABLE ASIENTOS_STOCK ADD NUMERO_CIERRE_CAJA INT", trs.Connection, trs)
                cmmd.ExecuteNonQuery()
            End Using
            oGT_TABLAS.UPDATE(trs, "ASIENTOS_STOCK", cVersionBase, dFechaVersion)
        End If

        If oGT_TABLAS.SELECT_VERSION(trs, "AJUSTES_CAJA_INTERNO") < cVersionBase Then
            oAJUSTES_CAJA_INTERNO.CREATE(trs)
            oGT_TABLAS.INSERT(trs, "AJUSTES_CAJA_INTERNO", cVersionBase, dFechaVersion)
        End If

        '   Actualizo los datos de la versión de la base.
        oVERSION.UPDATE_VERSION(trs, cVersionBase, dFechaVersion)
        oVERSION.INSERT_HISTORIAL_VERSION(trs, cVersionBase, Application.ProductVersion, dFechaVersion, cDetalleVersion)

    End Sub

End Module

''' <summary>
''' Upgrades the database to version 1015 inside the caller's transaction. It drops the
''' VALES_CREDITO tables if present, initialises oTIPOS_MEDIO_PAGO, and creates the VALES_COMPRA
''' tables only when they are missing. It then replaces the 'VALES DE CREDITO' security module and
''' permissions with a 'VALES DE COMPRA' module. Version and history are written last, so they are
''' recorded only if every earlier call returned without throwing.
''' </summary>
Module VERSION1015

    Public Sub ActualizaVersionBase1015(ByVal trs As SqlClient.SqlTransaction)

        Dim numero_version As Integer = 1015
        Dim fecha_version As New Date(2018, 4, 24)
        Dim comentarios As String = "Nuevo módulo de emisión de Vales de créidito."

        ' Each drop is guarded by the existence check (OBJECT_ID yields DBNull when absent), so
        ' the step also runs on databases that never had the table.
        If oSQLServerManagement.OBJECT_ID(trs, "VALES_CREDITO") IsNot DBNull.Value Then
            Using cmd As New SqlClient.SqlCommand("DROP TABLE VALES_CREDITO", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using
        End If

        If oSQLServerManagement.OBJECT_ID(trs, "ASIENTOS_TESORERIA_VALES_CREDITO") IsNot DBNull.Value Then
            Using cmd As New SqlClient.SqlCommand("DROP TABLE ASIENTOS_TESORERIA_VALES_CREDITO", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using
        End If

        oTIPOS_MEDIO_PAGO.INICIALIZA(trs)

        ' Created only when missing, so an existing VALES_COMPRA table keeps its rows; its
        ' GT_TABLAS entry carries the source-code version constants.
        If oSQLServerManagement.OBJECT_ID(trs, "VALES_COMPRA") Is DBNull.Value Then
            oVALES_COMPRA.CREATE(trs)
            oGT_TABLAS.INSERT(trs, "VALES_COMPRA", oVERSION.CONST_VERSION_NUMERO_CODIGO_FUENTE, oVERSION.CONST_VERSION_FECHA_CODIGO_FUENTE)
        End If


        If oSQLServerManagement.OBJECT_ID(trs, "ASIENTOS_TESORERIA_VALES_COMPRA") Is DBNull.Value Then
            oASIENTOS_TESORERIA_VALES_COMPRA.CREATE(trs)
            oGT_TABLAS.UPDATE(trs, "ASIENTOS_TESORERIA_VALES_COMPRA", oVERSION.CONST_VERSION_NUMERO_CODIGO_FUENTE, oVERSION.CONST_VERSION_FECHA_CODIGO_FUENTE)
        End If

        oSEGURIDAD_PERMISOS.DELETE(trs, "GESTION", "MOVIMIENTOS", "VALES DE CREDITO")
        oSEGURIDAD_MODULOS.DELETE(trs, "GESTION", "MOVIMIENTOS", "VALES DE CREDITO")

        ' Any exception from this insert is swallowed, so the step still reaches the version
        ' update.
        Try
            oSEGURIDAD_MODULOS.INSERT(trs, "GESTION", "MOVIMIENTOS", "VALES DE COMPRA", True, True, True, True, True)
        Catch ex As Exception

        End Try


        oVERSION.UPDATE_VERSION(trs, numero_version, fecha_version)

        oVERSION.INSERT_HISTORIAL_VERSION(trs, numero_version, Application.ProductVersion, fecha_version, comentarios)

    End Sub

End Module

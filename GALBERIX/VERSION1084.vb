' Creates TIPOS_CUENTA_CORRIENTE, then adds a TINYINT TIPO_CUENTA_CORRIENTE column to
' TABLA_CLIENTES and gives every existing customer the value 2. Each step is gated by its table's
' recorded version. The base version and a history row, which carries the non-empty
' cDetalleVersion text, are recorded last.
Imports Fenix_Datos_GT

Module VERSION1084

    Public Sub ActualizaVersionBase1084(trs As SqlClient.SqlTransaction)

        Dim cVersionBase As Integer = 1084
        Dim dFechaVersion As Date = #1/31/2019#
        Dim cDetalleVersion As String = "Se agregó el campo TIPO CUENTA CORRIENTE y se habilitó la venta si límite de crédito. " &
            "El usuario deberá realizar la actualización para limitar las ventas de este tipo."

        If oGT_TABLAS.SELECT_VERSION(trs, "TIPOS_CUENTA_CORRIENTE") < cVersionBase Then

            oTIPOS_CUENTA_CORRIENTE.CREATE(trs)
            oGT_TABLAS.INSERT(trs, "TIPOS_CUENTA_CORRIENTE", cVersionBase, dFechaVersion)

        End If

        If oGT_TABLAS.SELECT_VERSION(trs, "TABLA_CLIENTES") < cVersionBase Then

            Using cmmd As SqlClient.SqlCommand = New SqlClient.SqlCommand("ALTER TABLE TABLA_CLIENTES ADD TIPO_CUENTA_CORRIENTE TINYINT", trs.Connection, trs)
                cmmd.ExecuteNonQuery()
            End Using
            ' The concatenation sends "SET TIPO_CUENTA_CORRIENTE = 2". The ALTER must already have
            ' run as its own command.
            Using cmmd As SqlClient.SqlCommand = New SqlClient.SqlCommand("UPDATE TABLA_CLIENTES SET TIPO_CUENTA_CORRIENTE = " & CByte(2), trs.Connection, trs)
                cmmd.ExecuteNonQuery()
            End Using

            oGT_TABLAS.UPDATE(trs, "TABLA_CLIENTES", cVersionBase, dFechaVersion)

        End If

        '   Actualizo los datos de la versión de la base.
        oVERSION.UPDATE_VERSION(trs, cVersionBase, dFechaVersion)
        oVERSION.INSERT_HISTORIAL_VERSION(trs, cVersionBase, Application.ProductVersion, dFechaVersion, cDetalleVersion)

    End Sub

End Module

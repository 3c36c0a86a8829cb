' Adds NUMERO_VENDEDOR, NUMERO_CAJA and NUMERO_CIERRE_CAJA columns to VENTAS_CANCELADAS and
' zero-fills the last two, then registers a SEGURIDAD_MODULOS entry. It stamps 1055 globally with
' an empty comment, so the history row carries no description.
Imports Fenix_Datos_GT

Module VERSION1055

    Public Sub ActualizaVersionBase1055(trs As SqlClient.SqlTransaction)

        Dim numero_version As Integer = 1055
        Dim fecha_version As Date = #7/30/2018#
        Dim comentarios As String = ""

        '--------------------------------   
        ' VENTAS_CANCELADAS.NUMERO_VENDEDOR  
        '--------------------------------
        If oGT_TABLAS.SELECT_VERSION(trs, "VENTAS_CANCELADAS") < numero_version Then
            ' Existing rows keep NULL in NUMERO_VENDEDOR, because no UPDATE follows for this
            ' column.
            Using oCmd As New SqlClient.SqlCommand("ALTER TABLE VENTAS_CANCELADAS ADD NUMERO_VENDEDOR INT", trs.Connection, trs)
                oCmd.ExecuteNonQuery()
            End Using

            '--------------------------------   
            ' VENTAS_CANCELADAS.NUMERO_CAJA  
            '--------------------------------
            Using oCmd As New SqlClient.SqlCommand("ALTER TABLE VENTAS_CANCELADAS ADD NUMERO_CAJA SMALLINT", trs.Connection, trs)
                oCmd.ExecuteScalar()
            End Using
            ' Existing rows get 0 instead of the NULL a nullable added column starts with. The
            ' UPDATE is a separate command, so the column exists when it compiles.
            Using oCmd As New SqlClient.SqlCommand("UPDATE VENTAS_CANCELADAS SET NUMERO_CAJA = 0", trs.Connection, trs)
                oCmd.ExecuteNonQuery()
            End Using

            '--------------------------------   
            ' VENTAS_CANCELADAS.NUMERO_CIERRE_CAJA 
            '--------------------------------
            Using oCmd As New SqlClient.SqlCommand("ALTER TABLE VENTAS_CANCELADAS ADD NUMERO_CIERRE_CAJA INT", trs.Connection, trs)
                oCmd.ExecuteNonQuery()
            End Using
            ' Same zero fill for NUMERO_CIERRE_CAJA. Rows inserted later are not covered, since
            ' the column is added without a default.
            Using oCmd As New SqlClient.SqlCommand("UPDATE VENTAS_CANCELADAS SET NUMERO_CIERRE_CAJA = 0", trs.Connection, trs)
                oCmd.ExecuteNonQuery()
            End Using
            oGT_TABLAS.UPDATE(trs, "VENTAS_CANCELADAS", numero_version, fecha_version)
        End If

        '--------------------------------   
        ' SEGURIDAD_MODULOS
        '--------------------------------
        If oGT_TABLAS.SELECT_VERSION(trs, "SEGURIDAD_MODULOS") < numero_version Then
            ' Inserts one entry for GESTION, HERRAMIENTAS, VENTAS CANCELADAS with the first flag
            ' True and the other four False. It is gated by the SEGURIDAD_MODULOS version, so a
            ' rerun after stamping does not insert it again.
            oSEGURIDAD_MODULOS.INSERT(trs, "GESTION", "HERRAMIENTAS", "VENTAS CANCELADAS",
                                      True, False, False,
                                      False, False)
            oGT_TABLAS.UPDATE(trs, "SEGURIDAD_MODULOS", numero_version, fecha_version)
        End If

        oVERSION.UPDATE_VERSION(trs, numero_version, fecha_version)
        oVERSION.INSERT_HISTORIAL_VERSION(trs, numero_version, Application.ProductVersion, fecha_version, comentarios)

    End Sub

End Module

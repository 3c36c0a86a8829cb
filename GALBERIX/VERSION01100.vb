' Applies database step 1100 inside the caller's transaction: it renames a column in
' ASIENTOS_TESORERIA_VALES_COMPRA, then records the new database version and a history row. The
' table change is guarded by that table's own stored version read through oGT_TABLAS, so on a
' table already at 1100 or later the DDL is skipped. The database-wide version update and history
' insert still run on every call.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT


Module VERSION01100

    Private numero_version As Integer = 1100
    Private fecha_version As Date = #6/2/2019#
    Private comentarios As String = "Nueva tabla de motivos para la percepción RG 44/2018."

    Public Sub ACTUALIZAR1100(ByVal trs As SqlTransaction)

        '*) Se modifica la tabla ASIENTOS_TESORERIA_VALES_COMPRA
        ASIENTOS_TESORERIA_VALES_COMPRA(trs)

        '*) actualizamos la version de la base
        oVERSION.UPDATE_VERSION(trs, numero_version, fecha_version)
        oVERSION.INSERT_HISTORIAL_VERSION(trs, numero_version, Application.ProductVersion, fecha_version, comentarios)
    End Sub

    Private Sub ASIENTOS_TESORERIA_VALES_COMPRA(ByVal trs As SqlTransaction)
        If Not oGT_TABLAS.SELECT_VERSION(trs, "ASIENTOS_TESORERIA_VALES_COMPRA") >= numero_version Then

            ' The existing index covers REGISTRO_VALE_CREDITO, so it is dropped before the rename
            ' and rebuilt on the new column name afterwards.
            Using oCmd As New SqlCommand("DROP INDEX IX_ASIENTOS_TESORERIA_VALES_COMPRA ON ASIENTOS_TESORERIA_VALES_COMPRA", trs.Connection, trs)
                oCmd.ExecuteNonQuery()
            End Using

            Using oCmd As New SqlCommand("EXECUTE SP_RENAME 'ASIENTOS_TESORERIA_VALES_COMPRA.REGISTRO_VALE_CREDITO', 'REGISTRO_VALE_COMPRA', 'COLUMN'", trs.Connection, trs)
                oCmd.ExecuteNonQuery()
            End Using

            Using oCmd As New SqlCommand("CREATE NONCLUSTERED INDEX IX_ASIENTOS_TESORERIA_VALES_COMPRA ON ASIENTOS_TESORERIA_VALES_COMPRA (REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO, REGISTRO_VALE_COMPRA) ON [PRIMARY]", trs.Connection, trs)
                oCmd.ExecuteNonQuery()
            End Using

            oGT_TABLAS.UPDATE(trs, "ASIENTOS_TESORERIA_VALES_COMPRA", numero_version, fecha_version)
        End If
    End Sub

End Module

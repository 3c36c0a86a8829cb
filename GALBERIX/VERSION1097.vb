' Applies version 1097 in the supplied transaction, changing three tables used for supplier and
' IIBB retention data, then recording the database version and a history row. Each table step is
' independent and guarded by that table's stored version, so a table already at 1097 or later is
' skipped while the others still run. Where a step adds a column, it then gives every existing row
' a starting value. Each table's version marker is updated only after its statements have run.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT


Module VERSION1097

    Private numero_version As Integer = 1097
    Private fecha_version As Date = #5/3/2019#
    Private comentarios As String = ""

    Public Sub ACTUALIZAR1097(ByVal trs As SqlTransaction)

        '*) Se modifica la tabla TABLA_PROVEEDORES
        TABLA_PROVEEDORES(trs)

        '*) Se modifica la tabla TABLA_MEDIOS_PAGO_RETENCION_IIBB
        TABLA_MEDIOS_PAGO_RETENCION_IIBB(trs)

        '*) Se modifica la tabla ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBB
        ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBB(trs)

        '*) actualizamos la version de la base
        oVERSION.UPDATE_VERSION(trs, numero_version, fecha_version)
        oVERSION.INSERT_HISTORIAL_VERSION(trs, numero_version, Application.ProductVersion, fecha_version, comentarios)
    End Sub

    Private Sub TABLA_PROVEEDORES(ByVal trs As SqlTransaction)
        If Not oGT_TABLAS.SELECT_VERSION(trs, "TABLA_PROVEEDORES") >= numero_version Then

            Using oCmd As New SqlCommand("ALTER TABLE TABLA_PROVEEDORES ADD INSCRIPTO_CONVENIO_MULTILATERAL BIT", trs.Connection, trs)
                oCmd.ExecuteNonQuery()
            End Using

            ' Existing suppliers start at 0 rather than null.
            Using oCmd As New SqlCommand("UPDATE TABLA_PROVEEDORES SET INSCRIPTO_CONVENIO_MULTILATERAL = 0", trs.Connection, trs)
                oCmd.ExecuteNonQuery()
            End Using

            oGT_TABLAS.UPDATE(trs, "TABLA_PROVEEDORES", numero_version, fecha_version)
        End If
    End Sub

    Private Sub TABLA_MEDIOS_PAGO_RETENCION_IIBB(ByVal trs As SqlTransaction)
        If Not oGT_TABLAS.SELECT_VERSION(trs, "TABLA_MEDIOS_PAGO_RETENCION_IIBB") >= numero_version Then

            Using oCmd As New SqlCommand("ALTER TABLE TABLA_MEDIOS_PAGO_RETENCION_IIBB ADD CODIGO_JURISDICCION SMALLINT", trs.Connection, trs)
                oCmd.ExecuteNonQuery()
            End Using

            ' Every existing row gets jurisdiction 914, the same code that the
            ' ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBB step writes.
            Using oCmd As New SqlCommand("UPDATE TABLA_MEDIOS_PAGO_RETENCION_IIBB SET CODIGO_JURISDICCION = 914", trs.Connection, trs)
                oCmd.ExecuteNonQuery()
            End Using

            Using oCmd As New SqlCommand("ALTER TABLE TABLA_MEDIOS_PAGO_RETENCION_IIBB ADD CODIGO_REGIMEN NVARCHAR(10)", trs.Connection, trs)
                oCmd.ExecuteScalar()
            End Using

            ' Existing rows get an empty regime code instead of null.
            Using oCmd As New SqlCommand("UPDATE TABLA_MEDIOS_PAGO_RETENCION_IIBB SET CODIGO_REGIMEN = ''", trs.Connection, trs)
                oCmd.ExecuteScalar()
            End Using

            oGT_TABLAS.UPDATE(trs, "TABLA_MEDIOS_PAGO_RETENCION_IIBB", numero_version, fecha_version)
        End If
    End Sub

    Private Sub ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBB(ByVal trs As SqlTransaction)
        If Not oGT_TABLAS.SELECT_VERSION(trs, "ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBB") >= numero_version Then

            ' No column is added here: only rows whose CODIGO_JURISDICCION is 0 are rewritten to
            ' 914, and rows holding any other code are left unchanged.
            Using oCmd As New SqlCommand("UPDATE ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBB SET CODIGO_JURISDICCION = 914 WHERE CODIGO_JURISDICCION = 0", trs.Connection, trs)
                oCmd.ExecuteNonQuery()
            End Using

            oGT_TABLAS.UPDATE(trs, "ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBB", numero_version, fecha_version)
        End If
    End Sub

End Module

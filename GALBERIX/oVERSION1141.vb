' Upgrades the database schema to version 1141 inside one SQL transaction opened by ACTUALIZAR.
' Each per-table step reads that table's stored version. Only when that version is below 1141 does
' the step change the table and stamp it with 1141, so a rerun skips finished tables. After the
' steps, the global version and a history entry are written, and then everything commits together.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT
Public Class oVERSION1141
    Private Shared trs As SqlTransaction
    Const numero_version = 1141
    Const fecha_version = #7/28/2020#
    Const comentarios = ""

    Public Shared Sub ACTUALIZAR(ByVal cnn As SqlConnection)

        ' Every command below is bound to this transaction, because SqlClient refuses to run
        ' commands on a connection with a pending local transaction unless they carry it.
        trs = cnn.BeginTransaction()

        'CONTROL DE VERSIONES POR TABLAS

        ASIENTOS_TESORERIA_CHEQUES_TERCEROS(trs)
        TABLA_MEDIOS_PAGO_RETENCION_IIBB(trs)

        'hasta acá

        oVERSION.UPDATE_VERSION(trs, numero_version, fecha_version)

        oVERSION.INSERT_HISTORIAL_VERSION(trs, numero_version, Application.ProductVersion, fecha_version, comentarios)

        trs.Commit()

    End Sub

    Private Shared Sub ASIENTOS_TESORERIA_CHEQUES_TERCEROS(ByVal trs As SqlTransaction)
        ' For example, a stored version of 1140 runs this step, while 1141 or higher skips it.
        If oGT_TABLAS.SELECT_VERSION(trs, "ASIENTOS_TESORERIA_CHEQUES_TERCEROS") < numero_version Then
            Using cmd As New SqlCommand("ALTER TABLE ASIENTOS_TESORERIA_CHEQUES_TERCEROS ADD HABILITADO_PARA_PAGO BIT", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using
            ' Existing rows get NULL in the newly added BIT column, so this marks all of them
            ' enabled; it must follow the ALTER so the column exists.
            Using cmd As New SqlCommand("UPDATE ASIENTOS_TESORERIA_CHEQUES_TERCEROS SET HABILITADO_PARA_PAGO = 1", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using

            oGT_TABLAS.UPDATE(trs, "ASIENTOS_TESORERIA_CHEQUES_TERCEROS", numero_version, fecha_version)
        End If
    End Sub

    Private Shared Sub TABLA_MEDIOS_PAGO_RETENCION_IIBB(ByVal trs As SqlTransaction)
        If oGT_TABLAS.SELECT_VERSION(trs, "TABLA_MEDIOS_PAGO_RETENCION_IIBB") < numero_version Then
            ' The drop is guarded so it does not fail when the column is already absent.
            If oSQLServerManagement.COLUMNA_EXISTE(trs, "TABLA_MEDIOS_PAGO_RETENCION_IIBB", "CODIGO_REGIMEN") Then
                Using cmd As New SqlCommand("ALTER TABLE TABLA_MEDIOS_PAGO_RETENCION_IIBB DROP COLUMN CODIGO_REGIMEN", trs.Connection, trs)
                    cmd.ExecuteNonQuery()
                End Using
            End If

            oGT_TABLAS.UPDATE(trs, "TABLA_MEDIOS_PAGO_RETENCION_IIBB", numero_version, fecha_version)
        End If
    End Sub

End Class

' Upgrades the database to version 1161 in one transaction by adding currency columns to the two
' ENVIANDO_ASIENTOS_TESORERIA tables. Each step acts only when its table's stored version is below
' 1161 and then stamps the table with 1161. The global version and history row are written last,
' just before the commit.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT
Public Class oVERSION1161
    Private Shared trs As SqlTransaction
    Const numero_version = 1161
    Const fecha_version = #9/10/2020#
    Const comentarios = ""

    Public Shared Sub ACTUALIZAR(ByVal cnn As SqlConnection)

        trs = cnn.BeginTransaction()

        'CONTROL DE VERSIONES POR TABLAS

        ENVIANDO_ASIENTOS_TESORERIA(trs)
        ENVIANDO_ASIENTOS_TESORERIA_IMPUTACIONES(trs)

        'hasta acá

        oVERSION.UPDATE_VERSION(trs, numero_version, fecha_version)

        oVERSION.INSERT_HISTORIAL_VERSION(trs, numero_version, Application.ProductVersion, fecha_version, comentarios)

        trs.Commit()

    End Sub
    Private Shared Sub ENVIANDO_ASIENTOS_TESORERIA(ByVal trs As SqlTransaction)
        If oGT_TABLAS.SELECT_VERSION(trs, "ENVIANDO_ASIENTOS_TESORERIA") < numero_version Then
            Using cmd As New SqlCommand("ALTER TABLE ENVIANDO_ASIENTOS_TESORERIA ADD TIPO_MONEDA SMALLINT", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using
            ' The new column starts as NULL on existing rows, so they are set to 1. This runs as a
            ' separate command after the ALTER so the column already exists when this statement is
            ' compiled.
            Using cmd As New SqlCommand("UPDATE ENVIANDO_ASIENTOS_TESORERIA SET TIPO_MONEDA = 1", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using

            Using cmd As New SqlCommand("ALTER TABLE ENVIANDO_ASIENTOS_TESORERIA ADD COTIZACION_MONEDA MONEY", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using
            ' Existing rows get a rate of 1, following the same ALTER-then-UPDATE order as the
            ' currency type.
            Using cmd As New SqlCommand("UPDATE ENVIANDO_ASIENTOS_TESORERIA SET COTIZACION_MONEDA = 1", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using

            oGT_TABLAS.UPDATE(trs, "ENVIANDO_ASIENTOS_TESORERIA", numero_version, fecha_version)
        End If
    End Sub
    Private Shared Sub ENVIANDO_ASIENTOS_TESORERIA_IMPUTACIONES(ByVal trs As SqlTransaction)
        If oGT_TABLAS.SELECT_VERSION(trs, "ENVIANDO_ASIENTOS_TESORERIA_IMPUTACIONES") < numero_version Then
            ' Only the column is added here; no backfill follows, so existing rows keep NULL.
            Using cmd As New SqlCommand("ALTER TABLE ENVIANDO_ASIENTOS_TESORERIA_IMPUTACIONES ADD TIPO_MONEDA SMALLINT", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using


            oGT_TABLAS.UPDATE(trs, "ENVIANDO_ASIENTOS_TESORERIA_IMPUTACIONES", numero_version, fecha_version)
        End If
    End Sub

End Class

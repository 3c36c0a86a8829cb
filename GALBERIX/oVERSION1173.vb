' Upgrades the database to version 1173 in one transaction. It adds the IMAGE column
' FIRMA_DIGITAL_RECIBOS to TABLA_CUITS when that table's stored version is below 1173, then
' records the global version and history before committing.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT
Public Class oVERSION1173
    Private Shared trs As SqlTransaction
    Const numero_version = 1173
    Const fecha_version = #11/17/2020#
    Const comentarios = ""

    Public Shared Sub ACTUALIZAR(ByVal cnn As SqlConnection)

        trs = cnn.BeginTransaction()

        'CONTROL DE VERSIONES POR TABLAS

        TABLA_CUITS(trs)



        'hasta acá

        oVERSION.UPDATE_VERSION(trs, numero_version, fecha_version)

        oVERSION.INSERT_HISTORIAL_VERSION(trs, numero_version, Application.ProductVersion, fecha_version, comentarios)

        trs.Commit()

    End Sub

    Private Shared Sub TABLA_CUITS(ByVal trs As SqlTransaction)
        If oGT_TABLAS.SELECT_VERSION(trs, "TABLA_CUITS") < numero_version Then

            ' No backfill follows, so existing CUIT rows hold NULL until an image is stored.
            Using cmd As New SqlCommand("ALTER TABLE TABLA_CUITS ADD FIRMA_DIGITAL_RECIBOS IMAGE", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using


            oGT_TABLAS.UPDATE(trs, "TABLA_CUITS", numero_version, fecha_version)
        End If
    End Sub



End Class

' Upgrades the database to schema version 1139 inside one transaction. ACTUALIZAR opens the
' transaction on the given connection and runs the COMPRAS_FACTURAS step, which changes the FECHA
' and FECHA_CONTABLE columns to DATETIME. It then records the version number and date through
' oVERSION and commits.
Imports Fenix_Datos_GT
Imports System.Data.SqlClient

Public Class oVERSION1139

    Private Shared trs As SqlTransaction
    Private Shared numero_version As Integer = 1139
    Private Shared fecha_version As DateTime = #5/7/2020#
    Private Shared comentarios As String = ""

    Public Shared Sub ACTUALIZAR(ByVal cnn As SqlConnection)
        trs = cnn.BeginTransaction

        'Aca vienen los cambios.
        COMPRAS_FACTURAS(trs)

        oVERSION.UPDATE_VERSION(trs, numero_version, fecha_version)

        oVERSION.INSERT_HISTORIAL_VERSION(trs, numero_version, Application.ProductVersion, fecha_version, comentarios)

        trs.Commit()
    End Sub

    Private Shared Sub COMPRAS_FACTURAS(ByVal trs As SqlTransaction)
        ' The step runs only when the version recorded for COMPRAS_FACTURAS is below 1139, and its
        ' last call passes 1139 and the version date to oGT_TABLAS.UPDATE.
        If oGT_TABLAS.SELECT_VERSION(trs, "COMPRAS_FACTURAS") < numero_version Then
            Using cmd As New SqlCommand("ALTER TABLE COMPRAS_FACTURAS ALTER COLUMN FECHA DATETIME", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using

            ' The index on FECHA_CONTABLE is dropped first because SQL Server refuses to alter a
            ' column that an index depends on. It is recreated right after the type change.
            Using cmd As New SqlCommand("DROP INDEX IX_COMPRAS_FACTURAS_FECHA_CONTABLE ON COMPRAS_FACTURAS", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using


            Using cmd As New SqlCommand("ALTER TABLE COMPRAS_FACTURAS ALTER COLUMN FECHA_CONTABLE DATETIME", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using

            Using cmd As New SqlCommand("CREATE NONCLUSTERED INDEX IX_COMPRAS_FACTURAS_FECHA_CONTABLE ON COMPRAS_FACTURAS (FECHA_CONTABLE)", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using

            oGT_TABLAS.UPDATE(trs, "COMPRAS_FACTURAS", numero_version, fecha_version)

        End If
    End Sub


End Class

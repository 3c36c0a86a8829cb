' Adds the NOMBRE_GRUPO1 column to TABLA_PROVEEDORES for version 1225 in one transaction, then
' records the global version and history and commits.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT.oGT_TABLAS
Imports Fenix_Datos_GT.oTIPOS_MEDIO_PAGO
Imports Fenix_Datos_GT.oVERSION

Public Class oVERSION1225
    Private Shared trs As SqlTransaction
    Private Shared numero_version As Integer = 1225
    Private Shared fecha_version As DateTime = #5/3/2022#
    Private Shared comentarios As String = ""

    Public Shared Sub ACTUALIZAR(ByVal cnn As SqlConnection)
        trs = cnn.BeginTransaction()

        TABLA_PROVEEDORES(trs)

        UPDATE_VERSION(trs, numero_version, fecha_version)
        INSERT_HISTORIAL_VERSION(trs, numero_version, Application.ProductVersion, fecha_version, comentarios)

        trs.Commit()
    End Sub

    Private Shared Sub TABLA_PROVEEDORES(ByVal trs As SqlTransaction)
        If oGT_TABLAS.SELECT_VERSION(trs, "TABLA_PROVEEDORES") < numero_version Then
            ' The new NVARCHAR(50) column is NULL for existing rows; stamping the table 1225
            ' afterwards keeps a later run from repeating the ALTER.
            Using cmd As New SqlCommand("ALTER TABLE TABLA_PROVEEDORES ADD NOMBRE_GRUPO1 NVARCHAR(50)", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using

            UPDATE(trs, "TABLA_PROVEEDORES", numero_version, fecha_version)
        End If
    End Sub

End Class

' Upgrades the database to version 1457 in one transaction. It adds a NOMBRE_IMAGEN NVARCHAR(80)
' column to TABLA_ITEMS_VENTA when that table's recorded version is below 1457, then stamps the
' global version, writes a history row and commits.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT

Public Class oVERSION1457

    Private Shared trs As SqlTransaction
    Private Shared numero_version As Int32 = 1457
    Private Shared fecha_version As Date = #4/26/2023#
    Private Shared comentarios As String = ""


    Public Shared Sub ACTUALIZAR(ByVal cnn As SqlConnection)
        trs = cnn.BeginTransaction

        TABLA_ITEMS_VENTA(trs)

        oVERSION.UPDATE_VERSION(trs, numero_version, fecha_version)
        oVERSION.INSERT_HISTORIAL_VERSION(trs, numero_version, Application.ProductVersion, fecha_version, comentarios)

        trs.Commit()

    End Sub


    Private Shared Sub TABLA_ITEMS_VENTA(ByVal trs As SqlClient.SqlTransaction)
        If oGT_TABLAS.SELECT_VERSION(trs, "TABLA_ITEMS_VENTA") < numero_version Then


            ' No UPDATE follows, so existing rows keep NULL in the new column.
            Using oCMD As New SqlCommand("ALTER TABLE TABLA_ITEMS_VENTA ADD NOMBRE_IMAGEN NVARCHAR(80)", trs.Connection, trs)
                oCMD.ExecuteNonQuery()
            End Using

            oGT_TABLAS.UPDATE(trs, "TABLA_ITEMS_VENTA", numero_version, fecha_version)
        End If
    End Sub



End Class

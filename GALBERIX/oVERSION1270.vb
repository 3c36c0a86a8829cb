' Adds an integer delivery-order column to the points-of-sale table and sets it to 0 on every
' existing row. It then records database version 1270 and a history entry, all inside one
' transaction committed at the end. The per-table registry guard means a rerun skips the column
' change and repeats only the version bookkeeping.
Imports System.Data.SqlClient

Public Class oVERSION1270
    Private Shared trs As SqlClient.SqlTransaction

    Private Shared numero_version As Integer = 1270
    Private Shared fecha_version As DateTime = #10/4/2022#

    Private Shared comentarios As String = ""

    Public Shared Sub ACTUALIZAR(ByVal cnn As SqlConnection)
        trs = cnn.BeginTransaction
        Call TABLA_CONSTANTES(trs)
        Call Fenix_Datos_GT.oVERSION.UPDATE_VERSION(trs, numero_version, fecha_version)
        Call Fenix_Datos_GT.oVERSION.INSERT_HISTORIAL_VERSION(trs, numero_version, System.Windows.Forms.Application.ProductVersion, fecha_version, comentarios)
        trs.Commit()
    End Sub

    Private Shared Sub TABLA_CONSTANTES(ByVal trs As SqlTransaction)
        ' A table stamped 1269 passes this check, and once UPDATE below stamps it 1270 every later
        ' run skips the block.
        If Fenix_Datos_GT.oGT_TABLAS.SELECT_VERSION(trs, "TABLA_PUNTOS_VENTA") < numero_version Then
            Using cmd As New SqlClient.SqlCommand("ALTER TABLE TABLA_PUNTOS_VENTA ADD NUMERO_ORDEN_REPARTO INTEGER", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using

            ' Without this, existing points of sale would hold NULL in the new column.
            Using cmd As New SqlClient.SqlCommand("UPDATE TABLA_PUNTOS_VENTA SET NUMERO_ORDEN_REPARTO = 0", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using

            Call Fenix_Datos_GT.oGT_TABLAS.UPDATE(trs, "TABLA_PUNTOS_VENTA", numero_version, fecha_version)
        End If
    End Sub
End Class

' Adds a deleted flag and a deletion timestamp to the sales-invoice table and sets the flag to 0
' on every existing row. It then stamps the table and the database as version 1300, all inside one
' transaction committed at the end.
Imports System.Data.SqlClient

Public Class oVERSION1300
    Private Shared trs As SqlClient.SqlTransaction

    Private Shared numero_version As Integer = 1300
    Private Shared fecha_version As DateTime = #10/19/2022#

    Private Shared comentarios As String = ""

    Public Shared Sub ACTUALIZAR(ByVal cnn As SqlConnection)
        trs = cnn.BeginTransaction
        Call VENTAS_FACTURAS(trs)
        Call Fenix_Datos_GT.oVERSION.UPDATE_VERSION(trs, numero_version, fecha_version)
        Call Fenix_Datos_GT.oVERSION.INSERT_HISTORIAL_VERSION(trs, numero_version, System.Windows.Forms.Application.ProductVersion, fecha_version, comentarios)
        trs.Commit()
    End Sub

    Private Shared Sub VENTAS_FACTURAS(ByVal trs As SqlTransaction)
        If Fenix_Datos_GT.oGT_TABLAS.SELECT_VERSION(trs, "VENTAS_FACTURAS") < numero_version Then
            Using cmd As New SqlClient.SqlCommand("ALTER TABLE VENTAS_FACTURAS ADD BORRADO BIT", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using

            Using cmd As New SqlClient.SqlCommand("ALTER TABLE VENTAS_FACTURAS ADD F_BORR DATETIME", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using

            ' This must follow the first ALTER so that BORRADO exists; without it, existing
            ' invoices would hold NULL in the flag. F_BORR stays NULL.
            Using cmd As New SqlClient.SqlCommand("UPDATE VENTAS_FACTURAS SET BORRADO = 0", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using

            ' Stamping 1300 here makes a rerun skip both ALTERs and the UPDATE.
            Call Fenix_Datos_GT.oGT_TABLAS.UPDATE(trs, "VENTAS_FACTURAS", numero_version, fecha_version)
        End If
    End Sub
End Class

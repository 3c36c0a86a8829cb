' Adds a composite index on VENTAS_FACTURAS for version 1223 within one transaction, then writes
' the global version and history and commits.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT.oGT_TABLAS
Imports Fenix_Datos_GT.oVERSION
Imports Fenix_Datos_GT.oSQLServerManagement

Public Class oVERSION1223
    Private Shared trs As SqlTransaction
    Private Shared numero_version As Integer = 1223
    Private Shared fecha_version As DateTime = #3/25/2022#
    Private Shared comentarios As String = ""

    Public Shared Sub ACTUALIZAR(ByVal cnn As SqlConnection)
        trs = cnn.BeginTransaction()

        VENTAS_FACTURAS(trs)

        UPDATE_VERSION(trs, numero_version, fecha_version)
        INSERT_HISTORIAL_VERSION(trs, numero_version, Application.ProductVersion, fecha_version, comentarios)

        trs.Commit()
    End Sub

    Private Shared Sub VENTAS_FACTURAS(trs As SqlTransaction)
        If oGT_TABLAS.SELECT_VERSION(trs, "VENTAS_FACTURAS") < numero_version Then
            ' INDICES_EXISTE skips the CREATE INDEX when an index with that name is already on the
            ' table, since SQL Server rejects a duplicate index name on the same table.
            If oGT_TABLAS.SELECT_VERSION(trs, "VENTAS_FACTURAS") < numero_version AndAlso Not INDICES_EXISTE(trs, "VENTAS_FACTURAS", "IX_VENTAS_FACTURAS_NUMERO_CAJA_NUMERO_CIERRE_CAJA") Then
                Using cmd As New SqlCommand("CREATE INDEX " + "IX_VENTAS_FACTURAS_NUMERO_CAJA_NUMERO_CIERRE_CAJA" + " ON VENTAS_FACTURAS (REGISTRO_CUIT, NUMERO_CAJA, NUMERO_CIERRE_CAJA)", trs.Connection, trs)
                    cmd.ExecuteNonQuery()
                End Using
            End If
            ' Runs whether or not the index was created here, so a table that already had the
            ' index is still stamped 1224's predecessor value 1223.
            UPDATE(trs, "VENTAS_FACTURAS", numero_version, fecha_version)
        End If
    End Sub
End Class

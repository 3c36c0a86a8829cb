' Adds a per-item discount amount to purchase invoice items for version 1214. ACTUALIZAR opens a
' transaction and runs the gated column step. It then stamps the global version and history and
' commits, so the column and the stamps persist together.
Imports Fenix_Datos_GT

Public Class oVERSION1214
    ' ************************************************************
    ' Nuevo campo ´deImporte de Bonificación por Item
    ' ************************************************************

    Private Shared trs As SqlClient.SqlTransaction
    Private Shared numero_version As Integer = 1214
    Private Shared fecha_version As Date = #12/10/2021#
    Private Shared comentarios As String = ""

    Public Shared Sub ACTUALIZAR(cnn As SqlClient.SqlConnection)

        trs = cnn.BeginTransaction()

        COMPRAS_FACTURAS_ITEMS(trs)

        oVERSION.UPDATE_VERSION(trs, numero_version, fecha_version)
        oVERSION.INSERT_HISTORIAL_VERSION(trs, numero_version, Application.ProductVersion, fecha_version, comentarios)

        trs.Commit()

    End Sub

    Private Shared Sub COMPRAS_FACTURAS_ITEMS(trs As SqlClient.SqlTransaction)

        ' Runs only while the table's stamp is below 1214, which keeps the ALTER from failing on a
        ' second call.
        If oGT_TABLAS.SELECT_VERSION(trs, "COMPRAS_FACTURAS_ITEMS") < numero_version Then
            Using cmd = New SqlClient.SqlCommand("ALTER TABLE COMPRAS_FACTURAS_ITEMS ADD IMPORTE_BONIFICACION FLOAT", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using
            ' ADD leaves existing items NULL, and this sets them all to 0. Rows inserted later
            ' still get NULL unless their insert supplies a value.
            Using cmd = New SqlClient.SqlCommand("UPDATE COMPRAS_FACTURAS_ITEMS SET IMPORTE_BONIFICACION = 0", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using
            oGT_TABLAS.UPDATE(trs, "COMPRAS_FACTURAS_ITEMS", numero_version, fecha_version)
        End If

    End Sub


End Class

' Converts the date columns of purchase invoices to DATETIME for version 1215, inside one
' transaction committed at the end. The index on FECHA_CONTABLE is dropped, the columns are
' altered, and the index is rebuilt. ORDENES_PAGO converts its FECHA column the same way, under
' its own table stamp.
Imports Fenix_Datos_GT

Public Class oVERSION1215
    ' ************************************************************
    ' FECHA contable actualizada de string a DAtetime (sincro SQL y IMS y FW)
    ' ************************************************************

    Private Shared trs As SqlClient.SqlTransaction
    Private Shared numero_version As Integer = 1215
    Private Shared fecha_version As Date = #12/14/2021#
    Private Shared comentarios As String = ""

    Public Shared Sub ACTUALIZAR(cnn As SqlClient.SqlConnection)

        trs = cnn.BeginTransaction()

        COMPRAS_FACTURAS(trs)

        oVERSION.UPDATE_VERSION(trs, numero_version, fecha_version)
        oVERSION.INSERT_HISTORIAL_VERSION(trs, numero_version, Application.ProductVersion, fecha_version, comentarios)

        trs.Commit()

    End Sub

    Private Shared Sub COMPRAS_FACTURAS(trs As SqlClient.SqlTransaction)

        If oGT_TABLAS.SELECT_VERSION(trs, "COMPRAS_FACTURAS") < numero_version Then
            ' DROP INDEX throws when the index is absent. The exception is discarded, so the
            ' conversion goes ahead whether or not the index existed.
            Try
                Using cmd = New SqlClient.SqlCommand("DROP INDEX COMPRAS_FACTURAS.IX_COMPRAS_FACTURAS_FECHA_CONTABLE", trs.Connection, trs)
                    cmd.ExecuteNonQuery()
                End Using
            Catch ex As Exception

            End Try

            ' SQL Server refuses to alter a column that an index depends on, which is why the drop
            ' comes first. Any stored text that cannot convert to DATETIME makes this ALTER fail.
            Using cmd = New SqlClient.SqlCommand("ALTER TABLE COMPRAS_FACTURAS ALTER COLUMN FECHA DATETIME", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using

            Using cmd = New SqlClient.SqlCommand("ALTER TABLE COMPRAS_FACTURAS ALTER COLUMN FECHA_CONTABLE DATETIME", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using

            ' Rebuilt only after FECHA_CONTABLE has its new type, so the index covers DATETIME
            ' values.
            Using cmd = New SqlClient.SqlCommand("CREATE INDEX IX_COMPRAS_FACTURAS_FECHA_CONTABLE ON COMPRAS_FACTURAS (FECHA_CONTABLE)", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using
            oGT_TABLAS.UPDATE(trs, "COMPRAS_FACTURAS", numero_version, fecha_version)
        End If

    End Sub
    Private Shared Sub ORDENES_PAGO(trs As SqlClient.SqlTransaction)

        ' Gated by the ORDENES_PAGO stamp, independently of COMPRAS_FACTURAS.
        If oGT_TABLAS.SELECT_VERSION(trs, "ORDENES_PAGO") < numero_version Then
            Using cmd = New SqlClient.SqlCommand("ALTER TABLE ORDENES_PAGO ALTER COLUMN FECHA DATETIME", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using
            oGT_TABLAS.UPDATE(trs, "ORDENES_PAGO", numero_version, fecha_version)
        End If


    End Sub

End Class

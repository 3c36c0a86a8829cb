' Upgrades the database to version 1459 in one transaction by adding one column to each of three
' tables. Each addition is guarded by that table's recorded version and followed by an UPDATE that
' fills the new column for existing rows. The steps run in the order called in ACTUALIZAR, then
' the global version and a history row are written and the transaction is committed.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT

Public Class oVERSION1459

    Private Shared trs As SqlTransaction
    Private Shared numero_version As Int32 = 1459
    Private Shared fecha_version As Date = #7/27/2023#
    Private Shared comentarios As String = ""


    Public Shared Sub ACTUALIZAR(ByVal cnn As SqlConnection)
        trs = cnn.BeginTransaction

        TABLA_CUITS(trs)

        TABLA_ITEMS_VENTA(trs)

        TABLA_ITEMS_VENTA_PRECIOS(trs)

        oVERSION.UPDATE_VERSION(trs, numero_version, fecha_version)
        oVERSION.INSERT_HISTORIAL_VERSION(trs, numero_version, Application.ProductVersion, fecha_version, comentarios)

        trs.Commit()

    End Sub


    Private Shared Sub TABLA_ITEMS_VENTA(ByVal trs As SqlClient.SqlTransaction)
        ' Example: a table recorded at 1457 still passes here, since 1457 < 1459, and receives the
        ' new column; once it is recorded at 1459 the step is skipped.
        If oGT_TABLAS.SELECT_VERSION(trs, "TABLA_ITEMS_VENTA") < numero_version Then


            Using oCMD As New SqlCommand("ALTER TABLE TABLA_ITEMS_VENTA ADD CODIGO_LISTA_PRECIOS_POR_CANTIDAD BIT", trs.Connection, trs)
                oCMD.ExecuteNonQuery()
            End Using

            ' Sets the new flag to 0 on every existing row so none is left NULL; it is a separate
            ' command so the column exists when this statement is compiled.
            Using oCMD As New SqlCommand("UPDATE TABLA_ITEMS_VENTA SET CODIGO_LISTA_PRECIOS_POR_CANTIDAD = 0", trs.Connection, trs)
                oCMD.ExecuteNonQuery()
            End Using


            oGT_TABLAS.UPDATE(trs, "TABLA_ITEMS_VENTA", numero_version, fecha_version)
        End If
    End Sub

    Private Shared Sub TABLA_ITEMS_VENTA_PRECIOS(ByVal trs As SqlClient.SqlTransaction)
        If oGT_TABLAS.SELECT_VERSION(trs, "TABLA_ITEMS_VENTA_PRECIOS") < numero_version Then


            Using oCMD As New SqlCommand("ALTER TABLE TABLA_ITEMS_VENTA_PRECIOS ADD CANTIDAD REAL", trs.Connection, trs)
                oCMD.ExecuteNonQuery()
            End Using

            Using oCMD As New SqlCommand("UPDATE TABLA_ITEMS_VENTA_PRECIOS SET CANTIDAD = 0", trs.Connection, trs)
                oCMD.ExecuteNonQuery()
            End Using

            oGT_TABLAS.UPDATE(trs, "TABLA_ITEMS_VENTA_PRECIOS", numero_version, fecha_version)
        End If
    End Sub

    Private Shared Sub TABLA_CUITS(ByVal trs As SqlClient.SqlTransaction)
        If oGT_TABLAS.SELECT_VERSION(trs, "TABLA_CUITS") < numero_version Then


            Using oCMD As New SqlCommand("ALTER TABLE TABLA_CUITS ADD LEYENDA_OBLIGADA_FACTURA_A NVARCHAR(50)", trs.Connection, trs)
                oCMD.ExecuteNonQuery()
            End Using

            ' Fills the new column on existing rows so none of them is left NULL.
            Using oCMD As New SqlCommand("UPDATE TABLA_CUITS SET LEYENDA_OBLIGADA_FACTURA_A = ''", trs.Connection, trs)
                oCMD.ExecuteNonQuery()
            End Using

            oGT_TABLAS.UPDATE(trs, "TABLA_CUITS", numero_version, fecha_version)
        End If
    End Sub

End Class

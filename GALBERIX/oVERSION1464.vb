' Applies schema upgrade 1464 in one transaction. It adds a price-list code column to the draft
' invoice items table when that table's recorded version is below 1464, then records 1464 as the
' current version and in the history, and commits.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT

Public Class oVERSION1464
    Private Shared trs As SqlTransaction
    Private Shared numero_version As Integer = 1464
    Private Shared fecha_version As Date = #7/27/2023#
    Private Shared comentarios As String = ""

    Public Shared Sub ACTUALIZAR(ByVal cnn As SqlConnection)
        ' Every command below is bound to this transaction, so the column add and version stamps
        ' stay uncommitted until Commit runs.
        trs = cnn.BeginTransaction

        BORRADOR_FACTURAS_ITEMS(trs)

        oVERSION.UPDATE_VERSION(trs, numero_version, fecha_version)
        oVERSION.INSERT_HISTORIAL_VERSION(trs, numero_version, Application.ProductVersion, fecha_version, comentarios)

        trs.Commit()
    End Sub

    ''' <summary>
    ''' The version is tracked under BORRADOR_VENTAS_FACTURAS_ITEMS, not under the method's name.
    ''' </summary>
    Private Shared Sub BORRADOR_FACTURAS_ITEMS(ByVal trs As SqlTransaction)
        If oGT_TABLAS.SELECT_VERSION(trs, "BORRADOR_VENTAS_FACTURAS_ITEMS") < numero_version Then


            ' Nullable INT, so existing draft items get NULL for CODIGO_LISTA_PRECIOS.
            Using cmd As New SqlCommand("ALTER TABLE BORRADOR_VENTAS_FACTURAS_ITEMS ADD CODIGO_LISTA_PRECIOS INT", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using

            ' For a table at 1462, 1462 < 1464, so the column is added and the table moves to
            ' 1464; a later run sees 1464 and skips, so the column is never added twice.
            oGT_TABLAS.UPDATE(trs, "BORRADOR_VENTAS_FACTURAS_ITEMS", numero_version, fecha_version)
        End If
    End Sub

End Class

' Upgrades the database to version 1162 in one transaction. TABLA_ITEMS_VENTA_OPCIONES is only
' restamped with 1162, and TABLA_ITEMS_VENTA_CLASES is dropped if present. The global version and
' history are then recorded and committed.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT
Public Class oVERSION1162
    Private Shared trs As SqlTransaction
    Const numero_version = 1162
    Const fecha_version = #10/10/2020#
    Const comentarios = ""

    Public Shared Sub ACTUALIZAR(ByVal cnn As SqlConnection)

        trs = cnn.BeginTransaction()

        'CONTROL DE VERSIONES POR TABLAS

        TABLA_ITEMS_VENTA_OPCIONES(trs)
        TABLA_ITEMS_VENTA_CLASES(trs)

        'hasta acá

        oVERSION.UPDATE_VERSION(trs, numero_version, fecha_version)

        oVERSION.INSERT_HISTORIAL_VERSION(trs, numero_version, Application.ProductVersion, fecha_version, comentarios)

        trs.Commit()

    End Sub

    Private Shared Sub TABLA_ITEMS_VENTA_OPCIONES(ByVal trs As SqlTransaction)
        If oGT_TABLAS.SELECT_VERSION(trs, "TABLA_ITEMS_VENTA_OPCIONES") < numero_version Then

            ' No schema change is made here; only the table's stored version moves to 1162.
            oGT_TABLAS.UPDATE(trs, "TABLA_ITEMS_VENTA_OPCIONES", numero_version, fecha_version)

        End If
    End Sub
    Private Shared Sub TABLA_ITEMS_VENTA_CLASES(ByVal trs As SqlTransaction)
        ' This step is keyed on existence rather than version, so once the table is gone later
        ' runs do nothing.
        If oGT_TABLAS.EXISTE(trs, "TABLA_ITEMS_VENTA_CLASES") Then
            Using cmd As New SqlCommand("DROP TABLE TABLA_ITEMS_VENTA_CLASES", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using
            ' Removes the dropped table's entry from the version registry.
            oGT_TABLAS.DELETE(trs, "TABLA_ITEMS_VENTA_CLASES")

        End If
    End Sub

End Class

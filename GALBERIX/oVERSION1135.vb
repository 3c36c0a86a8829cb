''' <summary>
''' Moves the database to version 1135 within the caller's transaction, which ACTUALIZAR leaves
''' uncommitted, by changing the type of the invoice item price column and then recording the new
''' version and a history row.
''' </summary>
Public Class oVERSION1135

    Private Shared numero_version As Integer = 1135
    Private Shared fecha_version As Date = #5/2/2020#
    Private Shared comentarios As String = ""

    Public Shared Sub ACTUALIZAR(ByVal trs As SqlClient.SqlTransaction)

        VENTAS_FACTURAS_ITEMS(trs)

        Fenix_Datos_GT.oVERSION.UPDATE_VERSION(trs, numero_version, fecha_version)
        Fenix_Datos_GT.oVERSION.INSERT_HISTORIAL_VERSION(trs, numero_version, Application.ProductVersion, fecha_version, comentarios)

    End Sub

    Private Shared Sub VENTAS_FACTURAS_ITEMS(trs As SqlClient.SqlTransaction)

        ' Runs only while the registry holds a version below 1135; the ALTER converts existing
        ' values in place, so no data step follows.
        If Fenix_Datos_GT.oGT_TABLAS.SELECT_VERSION(trs, "VENTAS_FACTURAS_ITEMS") < numero_version Then
            Using cmd As New SqlClient.SqlCommand("ALTER TABLE VENTAS_FACTURAS_ITEMS ALTER COLUMN PRECIO FLOAT", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using
            Fenix_Datos_GT.oGT_TABLAS.UPDATE(trs, "VENTAS_FACTURAS_ITEMS", numero_version, fecha_version)
        End If


    End Sub

End Class

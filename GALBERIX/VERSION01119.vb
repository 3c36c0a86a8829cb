''' <summary>
''' Adds FECHA_INICIO to TABLA_ITEMS_VENTA_ALMACENES for database version 1119, gives every existing
''' row the same fixed start date, then records the version and history.
''' </summary>
Module VERSION01119

    Private numero_version As Integer = 1119
    Private fecha_version As Date = #8/30/2019#
    Private comentarios As String = ""

    '11106 version
    Public Sub ACTUALIZAR1119(ByVal trs As SqlClient.SqlTransaction)

        TABLA_ITEMS_VENTA_ALMACENES(trs)

        Fenix_Datos_GT.oVERSION.UPDATE_VERSION(trs, numero_version, fecha_version)
        Fenix_Datos_GT.oVERSION.INSERT_HISTORIAL_VERSION(trs, numero_version, Application.ProductVersion, fecha_version, comentarios)

    End Sub

    '11106 version
    Private Sub TABLA_ITEMS_VENTA_ALMACENES(ByVal trs As SqlClient.SqlTransaction)
        If Fenix_Datos_GT.oGT_TABLAS.SELECT_VERSION(trs, "TABLA_ITEMS_VENTA_ALMACENES") < numero_version Then

            ' The column is nullable with no default, so it holds NULL until the UPDATE below
            ' runs.
            Using cmd As New SqlClient.SqlCommand("ALTER TABLE TABLA_ITEMS_VENTA_ALMACENES ADD FECHA_INICIO DATETIME", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using

            Using cmd As New SqlClient.SqlCommand("UPDATE TABLA_ITEMS_VENTA_ALMACENES SET FECHA_INICIO = @FECHA_INICIO", trs.Connection, trs)
                ' A VB Date literal, so AddWithValue sends it as a DateTime parameter. Rows
                ' inserted later are not touched by this one-off fill.
                cmd.Parameters.AddWithValue("@FECHA_INICIO", #1/1/2018#)
                cmd.ExecuteNonQuery()
            End Using

            Fenix_Datos_GT.oGT_TABLAS.UPDATE(trs, "TABLA_ITEMS_VENTA_ALMACENES", numero_version, fecha_version)
        End If
    End Sub
    'Fin 11106 version

End Module

' Upgrades the database to version 1030 inside the caller's transaction: adds CODIGO_GONDOLA to
' TABLA_ITEMS_VENTA while that table's recorded version is below 1030, then records the global
' version and a history entry.
Imports Fenix_Datos_GT

Module VERSION1030
    Public Sub ActualizaVersionBase1030(ByVal trs As SqlClient.SqlTransaction)
        Dim VERSION As Integer = 1030
        Dim FECHA_VERSION As DateTime = #6/9/2018#
        Dim DESCRIPCION__VERSION As String = "Campo número de unidad de negocion en recibos."

        ' CODIGO_GONDOLA is added without a default, so existing rows keep NULL. SMALLINT limits
        ' codes to -32768..32767.
        If oGT_TABLAS.SELECT_VERSION(trs, "TABLA_ITEMS_VENTA") < VERSION Then
            'Agregado
            Using command As New SqlClient.SqlCommand("ALTER TABLE TABLA_ITEMS_VENTA ADD CODIGO_GONDOLA SMALLINT", trs.Connection, trs)
                command.ExecuteNonQuery()
            End Using
            ' Stamping the table after the ALTER makes a rerun skip it rather than add the column
            ' twice.
            oGT_TABLAS.UPDATE(trs, "TABLA_ITEMS_VENTA", VERSION, FECHA_VERSION)
        End If

        oVERSION.UPDATE_VERSION(trs, VERSION, FECHA_VERSION)
        oVERSION.INSERT_HISTORIAL_VERSION(trs, VERSION, Application.ProductVersion, FECHA_VERSION, DESCRIPCION__VERSION)
    End Sub

End Module

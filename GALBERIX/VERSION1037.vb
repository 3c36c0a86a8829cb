' Upgrades TABLA_ACTIVIDADES to version 1037 by dropping PORCENTAJE_IIBB_EXENTO, then records the
' version for the table and globally.
Imports Fenix_Datos_GT

Module VERSION1037
    Public Sub ActualizaVersionBase1037(ByVal trs As SqlClient.SqlTransaction)
        Dim VERSION As Integer = 1037
        Dim FECHA_VERSION As DateTime = #6/25/2018#
        Dim DESCRIPCION__VERSION As String = "Elimina campo % alicuota exentos."

        If oGT_TABLAS.SELECT_VERSION(trs, "TABLA_ACTIVIDADES") < VERSION Then
            ' There is no existence check or Catch here. If the column is missing, or an index or
            ' constraint depends on it, the DROP throws and the Sub exits before any version is
            ' recorded.
            Using command As New SqlClient.SqlCommand("ALTER TABLE TABLA_ACTIVIDADES DROP COLUMN PORCENTAJE_IIBB_EXENTO", trs.Connection, trs)
                command.ExecuteNonQuery()
            End Using
            oGT_TABLAS.UPDATE(trs, "TABLA_ACTIVIDADES", VERSION, FECHA_VERSION)
        End If

        oVERSION.UPDATE_VERSION(trs, VERSION, FECHA_VERSION)
        oVERSION.INSERT_HISTORIAL_VERSION(trs, VERSION, Application.ProductVersion, FECHA_VERSION, DESCRIPCION__VERSION)
    End Sub

End Module

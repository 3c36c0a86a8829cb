' Adds the MOLINERO_FRACCIONADOR row to TIPOS_OPERADOR_INYM when that table's recorded version is
' below 1082. It records the table's new version, the base version and a history row, so the row
' is not added again on a later run.
Imports Fenix_Datos_GT

Module VERSION1082

    Public Sub ActualizaVersionBase1082(trs As SqlClient.SqlTransaction)

        Dim cVersionBase As Integer = 1082
        Dim dFechaVersion As Date = #12/7/2018#
        Dim cDetalleVersion As String = ""

        If oGT_TABLAS.SELECT_VERSION(trs, "TIPOS_OPERADOR_INYM") < cVersionBase Then
            ' The key comes from the TiposOperadorINYM enum, and an empty string is passed as the
            ' last value.
            oTIPOS_OPERADOR_INYM.INSERT(trs, mTiposGeneral.TiposOperadorINYM.MOLINERO_FRACCIONADOR, "MOLINERO FRACCIONADOR", "")
            oGT_TABLAS.UPDATE(trs, "TIPOS_OPERADOR_INYM", cVersionBase, dFechaVersion)
        End If

        '   Actualizo los datos de la versión de la base.
        oVERSION.UPDATE_VERSION(trs, cVersionBase, dFechaVersion)
        oVERSION.INSERT_HISTORIAL_VERSION(trs, cVersionBase, Application.ProductVersion, dFechaVersion, cDetalleVersion)
    End Sub

End Module

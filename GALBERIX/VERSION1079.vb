' Advances only the recorded version of TIPOS_COMPROBANTE to 1079, with no change to its data. It
' then stamps the base version and a history row in the caller's transaction.
Imports Fenix_Datos_GT

Module VERSION1079

    Public Sub ActualizaVersionBase1079(trs As SqlClient.SqlTransaction)

        Dim cVersionBase As Integer = 1079
        Dim dFechaVersion As Date = #11/20/2018#
        Dim cDetalleVersion As String = ""

        If oGT_TABLAS.SELECT_VERSION(trs, "TIPOS_COMPROBANTE") < cVersionBase Then
            oGT_TABLAS.UPDATE(trs, "TIPOS_COMPROBANTE", cVersionBase, dFechaVersion)
        End If

        '   Actualizo los datos de la versión de la base.
        oVERSION.UPDATE_VERSION(trs, cVersionBase, dFechaVersion)
        oVERSION.INSERT_HISTORIAL_VERSION(trs, cVersionBase, Application.ProductVersion, dFechaVersion, cDetalleVersion)

    End Sub

End Module

' Runs INICIALIZA on TIPOS_IMPUTACION_CONTABLE_ORDENES_PAGO and on
' TIPOS_IMPUTACION_CONTABLE_RECIBOS, each only when that table's recorded version is below 1072.
' It then stamps the base version and a history row, all within the caller's transaction.
Imports Fenix_Datos_GT

Module VERSION1072

    Public Sub ActualizaVersionBase1072(trs As SqlClient.SqlTransaction)

        Dim cVersionBase As Integer = 1072
        Dim dFechaVersion As Date = #10/25/2018#
        Dim cDetalleVersion As String = ""

        If oGT_TABLAS.SELECT_VERSION(trs, "TIPOS_IMPUTACION_CONTABLE_ORDENES_PAGO") < cVersionBase Then
            ' No table is created in this block, so the table's version row is moved forward with
            ' UPDATE rather than added with INSERT.
            oTIPOS_IMPUTACION_CONTABLE_ORDENES_PAGO.INICIALIZA(trs)
            oGT_TABLAS.UPDATE(trs, "TIPOS_IMPUTACION_CONTABLE_ORDENES_PAGO", cVersionBase, dFechaVersion)
        End If

        If oGT_TABLAS.SELECT_VERSION(trs, "TIPOS_IMPUTACION_CONTABLE_RECIBOS") < cVersionBase Then
            oTIPOS_IMPUTACION_CONTABLE_RECIBOS.INICIALIZA(trs)
            oGT_TABLAS.UPDATE(trs, "TIPOS_IMPUTACION_CONTABLE_RECIBOS", cVersionBase, dFechaVersion)
        End If

        '   Actualizo los datos de la versión de la base.
        oVERSION.UPDATE_VERSION(trs, cVersionBase, dFechaVersion)
        oVERSION.INSERT_HISTORIAL_VERSION(trs, cVersionBase, Application.ProductVersion, dFechaVersion, cDetalleVersion)

    End Sub

End Module

' Creates TIPOS_IMPUTACION_CONTABLE_VALES_COMPRA and TABLA_IMPUTACIONES_CONTABLES_VALES_COMPRA,
' each only when its recorded version is below 1073, and then stamps the base version and a
' history row on the same transaction.
Imports Fenix_Datos_GT

Module VERSION1073

    Public Sub ActualizaVersionBase1073(trs As SqlClient.SqlTransaction)

        Dim cVersionBase As Integer = 1073
        Dim dFechaVersion As Date = #10/26/2018#
        Dim cDetalleVersion As String = ""

        If oGT_TABLAS.SELECT_VERSION(trs, "TIPOS_IMPUTACION_CONTABLE_VALES_COMPRA") < cVersionBase Then
            oTIPOS_IMPUTACION_CONTABLE_VALES_COMPRA.CREATE(trs)
            ' A table created in this step gets a new version row through INSERT, while tables
            ' that already exist are moved forward with UPDATE.
            oGT_TABLAS.INSERT(trs, "TIPOS_IMPUTACION_CONTABLE_VALES_COMPRA", cVersionBase, dFechaVersion)
        End If

        If oGT_TABLAS.SELECT_VERSION(trs, "TABLA_IMPUTACIONES_CONTABLES_VALES_COMPRA") < cVersionBase Then
            oTABLA_IMPUTACIONES_CONTABLES_VALES_COMPRA.CREATE(trs)
            oGT_TABLAS.INSERT(trs, "TABLA_IMPUTACIONES_CONTABLES_VALES_COMPRA", cVersionBase, dFechaVersion)
        End If

        '   Actualizo los datos de la versión de la base.
        oVERSION.UPDATE_VERSION(trs, cVersionBase, dFechaVersion)
        oVERSION.INSERT_HISTORIAL_VERSION(trs, cVersionBase, Application.ProductVersion, dFechaVersion, cDetalleVersion)

    End Sub

End Module

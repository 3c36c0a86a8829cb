' Creates TIPOS_IMPUTACION_CONTABLE_IMPUESTOS and TABLA_IMPUTACIONES_CONTABLES_IMPUESTOS and
' removes one TIPOS_COMPROBANTE row for version 1078. Each step is gated by its table's recorded
' version, and the sub then stamps the base version and a history row.
Imports Fenix_Datos_GT

Module VERSION1078

    Public Sub ActualizaVersionBase1078(trs As SqlClient.SqlTransaction)

        Dim cVersionBase As Integer = 1078
        Dim dFechaVersion As Date = #11/10/2018#
        Dim cDetalleVersion As String = ""

        If oGT_TABLAS.SELECT_VERSION(trs, "TIPOS_IMPUTACION_CONTABLE_IMPUESTOS") < cVersionBase Then
            oTIPOS_IMPUTACION_CONTABLE_IMPUESTOS.CREATE(trs)
            oGT_TABLAS.INSERT(trs, "TIPOS_IMPUTACION_CONTABLE_IMPUESTOS", cVersionBase, dFechaVersion)
        End If

        If oGT_TABLAS.SELECT_VERSION(trs, "TABLA_IMPUTACIONES_CONTABLES_IMPUESTOS") < cVersionBase Then
            oTABLA_IMPUTACIONES_CONTABLES_IMPUESTOS.CREATE(trs)
            oGT_TABLAS.INSERT(trs, "TABLA_IMPUTACIONES_CONTABLES_IMPUESTOS", cVersionBase, dFechaVersion)
        End If

        If oGT_TABLAS.SELECT_VERSION(trs, "TIPOS_COMPROBANTE") < cVersionBase Then
            ' The code 2001 is converted to Short before the call. Afterwards the table's existing
            ' version row is moved to 1078 with UPDATE, not INSERT.
            oTIPOS_COMPROBANTE.DELETE(trs, CShort(2001))
            oGT_TABLAS.UPDATE(trs, "TIPOS_COMPROBANTE", cVersionBase, dFechaVersion)
        End If

        '   Actualizo los datos de la versión de la base.
        oVERSION.UPDATE_VERSION(trs, cVersionBase, dFechaVersion)
        oVERSION.INSERT_HISTORIAL_VERSION(trs, cVersionBase, Application.ProductVersion, dFechaVersion, cDetalleVersion)

    End Sub

End Module

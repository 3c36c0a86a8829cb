' Applies version 1049 without changing any schema: it only raises the TIPOS_COMPROBANTE version
' marker to 1049 when it is lower, then records the database version and a history row with an
' empty comment.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT


Module VERSION1049
    Public Sub ActualizaVersionBase1049(ByVal trs As SqlTransaction)
        Dim nro_version As Integer = 1049
        Dim fecha_version As Date = #7/30/2018#
        Dim comentarios As String = ""

        If Not oGT_TABLAS.SELECT_VERSION(trs, "TIPOS_COMPROBANTE") >= nro_version Then
            oGT_TABLAS.UPDATE(trs, "TIPOS_COMPROBANTE", nro_version, fecha_version)
        End If


        '15) actualizamos la version de la base
        oVERSION.UPDATE_VERSION(trs, nro_version, fecha_version)
        oVERSION.INSERT_HISTORIAL_VERSION(trs, nro_version, Application.ProductVersion, fecha_version, comentarios)
    End Sub

End Module

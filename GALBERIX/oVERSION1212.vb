' Brings the database to 1212 by creating the table of print formats for X sales, inside one
' transaction that ACTUALIZAR opens. The table step runs first and the global version stamp and
' history row come after it. ACTUALIZAR commits only if every step succeeds.
Imports Fenix_Datos_GT

Public Class oVERSION1212
    ' ************************************************************
    ' INSERT de tipos de formatos de impresion ventas X en sinc y de base de datos
    ' ************************************************************

    Private Shared trs As SqlClient.SqlTransaction
    Private Shared numero_version As Integer = 1212
    Private Shared fecha_version As Date = #11/26/2021#
    Private Shared comentarios As String = ""

    Public Shared Sub ACTUALIZAR(cnn As SqlClient.SqlConnection)

        trs = cnn.BeginTransaction()

        TIPOS_FORMATO_IMPRESION_VENTAS_X(trs)

        oVERSION.UPDATE_VERSION(trs, numero_version, fecha_version)
        oVERSION.INSERT_HISTORIAL_VERSION(trs, numero_version, Application.ProductVersion, fecha_version, comentarios)

        trs.Commit()

    End Sub
    Private Shared Sub TIPOS_FORMATO_IMPRESION_VENTAS_X(trs As SqlClient.SqlTransaction)

        If oGT_TABLAS.SELECT_VERSION(trs, "TIPOS_FORMATO_IMPRESION_VENTAS_X") < numero_version Then
            oTIPOS_FORMATO_IMPRESION_VENTAS_X.CREATE(trs)
            ' The table is registered with INSERT rather than UPDATE. It is stamped with
            ' oVERSION's source-code version constants instead of 1212, and the gate above
            ' compares against that stamp on later runs.
            oGT_TABLAS.INSERT(trs, "TIPOS_FORMATO_IMPRESION_VENTAS_X", oVERSION.CONST_VERSION_NUMERO_CODIGO_FUENTE, oVERSION.CONST_VERSION_FECHA_CODIGO_FUENTE)
        End If

    End Sub

End Class

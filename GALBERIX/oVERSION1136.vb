''' <summary>
''' Unlike the earlier versions, opens its own transaction on the given connection, re-creates one
''' document type entry, records version 1136 and commits. Commit is reached only if every call
''' before it succeeds; an exception leaves the method before it.
''' </summary>
Public Class oVERSION1136

    Private Shared numero_version As Integer = 1136
    Private Shared fecha_version As Date = #5/5/2020#
    Private Shared comentarios As String = ""

    Public Shared Sub ACTUALIZAR(ByVal cnn As SqlClient.SqlConnection)
        Dim trs As SqlClient.SqlTransaction

        trs = cnn.BeginTransaction

        TIPOS_COMPROBANTE(trs)

        Fenix_Datos_GT.oVERSION.UPDATE_VERSION(trs, numero_version, fecha_version)
        Fenix_Datos_GT.oVERSION.INSERT_HISTORIAL_VERSION(trs, numero_version, Application.ProductVersion, fecha_version, comentarios)

        trs.Commit()

    End Sub

    Private Shared Sub TIPOS_COMPROBANTE(trs As SqlClient.SqlTransaction)
        If Fenix_Datos_GT.oGT_TABLAS.SELECT_VERSION(trs, "TIPOS_COMPROBANTE") < numero_version Then
            ' Deleting code 70 first lets the insert replace any existing entry rather than add a
            ' second one with the same code.
            Fenix_Datos_GT.oTIPOS_COMPROBANTE.DELETE(trs, 70)
            Fenix_Datos_GT.oTIPOS_COMPROBANTE.INSERT(trs, 70, "DESPACHO DE IMPORTACION", True, False, False, False, "FA", "", "DI", True, 1, 66, False, False, False, False, True)

            Fenix_Datos_GT.oGT_TABLAS.UPDATE(trs, "TIPOS_COMPROBANTE", numero_version, fecha_version)
        End If

    End Sub

End Class

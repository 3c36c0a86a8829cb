''' <summary>
''' Version 1016 step: removes the security permissions for ITEM DE STOCK, MATERIA PRIMA and CLASES
''' DE ITEMS under GESTION/ARCHIVOS, then records version 1016 and its history row in the same
''' transaction.
''' </summary>
Module VERSION1016

    Public Sub ActualizaVersionBase1016(ByVal trs As SqlClient.SqlTransaction)

        Dim numero_version As Integer = 1016
        Dim fecha_version As New Date(2018, 4, 24)
        Dim comentarios As String = "Nuevo módulo de emisión de Vales de créidito."

        oSEGURIDAD_PERMISOS.DELETE(trs, "GESTION", "ARCHIVOS", "ITEM DE STOCK")
        oSEGURIDAD_PERMISOS.DELETE(trs, "GESTION", "ARCHIVOS", "MATERIA PRIMA")
        oSEGURIDAD_PERMISOS.DELETE(trs, "GESTION", "ARCHIVOS", "CLASES DE ITEMS")

        oVERSION.UPDATE_VERSION(trs, numero_version, fecha_version)

        oVERSION.INSERT_HISTORIAL_VERSION(trs, numero_version, Application.ProductVersion, fecha_version, comentarios)

    End Sub

End Module

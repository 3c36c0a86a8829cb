' Upgrades the database to version 1058 within the given transaction. When SEGURIDAD_MODULOS is
' below 1058, it registers a GESTION/LISTADOS/ESTADISTICAS security module. It then records the
' global version with an empty history comment.
Imports Fenix_Datos_GT

Module VERSION1058

    Public Sub ActualizaVersionBase1058(trs As SqlClient.SqlTransaction)

        Dim numero_version As Integer = 1058
        Dim fecha_version As Date = #8/10/2018#
        Dim comentarios As String = ""

        '--------------------------------   
        ' SEGURIDAD_MODULOS   
        '--------------------------------
        If oGT_TABLAS.SELECT_VERSION(trs, "SEGURIDAD_MODULOS") < numero_version Then
            ' The version check on SEGURIDAD_MODULOS stops a rerun from inserting the
            ' GESTION/LISTADOS/ESTADISTICAS module a second time.
            oSEGURIDAD_MODULOS.INSERT(trs, "GESTION", "LISTADOS", "ESTADISTICAS",
                                      True, False, False,
                                      False, False)
            oGT_TABLAS.UPDATE(trs, "SEGURIDAD_MODULOS", numero_version, fecha_version)
        End If

        ' This executes outside the guard, so 1058 is recorded even when the module was inserted
        ' by an earlier run.
        oVERSION.UPDATE_VERSION(trs, numero_version, fecha_version)
        oVERSION.INSERT_HISTORIAL_VERSION(trs, numero_version, Application.ProductVersion, fecha_version, comentarios)

    End Sub

End Module

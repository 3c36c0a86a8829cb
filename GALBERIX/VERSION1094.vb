' Applies database upgrade 1094 inside the caller's SQL transaction. It adds two list permissions
' to the module-security table and then records the new version. ACTUALIZAR1094 runs the table
' step first and then writes the version and history rows with the same number and date. All of
' this shares trs, so the caller can roll everything back together.
Option Strict On
Option Explicit On

Imports Fenix_Datos_GT

Module VERSION1094

    Private numero_version As Integer = 1094
    Private fecha_version As Date = #4/7/2019#
    Private comentarios As String = ""

    Public Sub ACTUALIZAR1094(ByVal trs As SqlClient.SqlTransaction)

        SEGURIDAD_MODULOS(trs)

        oVERSION.UPDATE_VERSION(trs, numero_version, fecha_version)

        oVERSION.INSERT_HISTORIAL_VERSION(trs, numero_version, Application.ProductVersion, fecha_version, comentarios)

    End Sub

    Private Sub SEGURIDAD_MODULOS(ByVal trs As SqlClient.SqlTransaction)

        ' Guarded by the shared permission-table version, so these two list permissions are
        ' inserted only where that table is still below 1094.
        If oGT_TABLAS.SELECT_VERSION(trs, oSEGURIDAD_MODULOS.TABLE_NAME) < numero_version Then
            oSEGURIDAD_MODULOS.INSERT(trs, "GESTION", "LISTADOS", "LISTADO DE SALDOS DE PROVEEDORES", False, False, False, False, True)
            oSEGURIDAD_MODULOS.INSERT(trs, "GESTION", "LISTADOS", "LISTADO DE SALDOS DE CLIENTES", False, False, False, False, True)
            ' Stamping the table with 1094 makes a later run skip these inserts, so the two
            ' permissions are not added twice.
            oGT_TABLAS.UPDATE(trs, oSEGURIDAD_MODULOS.TABLE_NAME, numero_version, fecha_version)
        End If

    End Sub

End Module

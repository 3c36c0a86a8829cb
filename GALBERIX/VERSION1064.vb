' Registers an AUDITORIA module under GESTION and HERRAMIENTAS in SEGURIDAD_MODULOS the first time
' it runs, then stamps the database at version 1064.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT

Module VERSION1064

    Public Sub ActualizaVersionBase1064(ByVal trs As SqlTransaction)

        Dim Version As Integer = 1064
        Dim FechaVersion As Date = #9/2/2018#
        Dim Descripcion As String = "Nuevo modulo de auditoría."

        If oGT_TABLAS.SELECT_VERSION(trs, "SEGURIDAD_MODULOS") < Version Then
			oSEGURIDAD_MODULOS.INSERT(trs, "GESTION", "HERRAMIENTAS", "AUDITORIA", True, False, False, False, False)

			' Stamping SEGURIDAD_MODULOS at 1064 keeps a rerun from inserting the module a second
			' time.
			oGT_TABLAS.UPDATE(trs, "SEGURIDAD_MODULOS", Version, FechaVersion)
		End If

        'siempre al final
        oVERSION.UPDATE_VERSION(trs, Version, FechaVersion)
        oVERSION.INSERT_HISTORIAL_VERSION(trs, Version, Application.ProductVersion, FechaVersion, Descripcion)

    End Sub

End Module

' Creates the TIPOS_CENTRO_COSTO table and gives TABLA_CENTROS_COSTO a TIPO column, each step
' guarded by its own table's stored version, then records database version 1066.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT

Module VERSION1066

    Public Sub ActualizaVersionBase1066(ByVal trs As SqlTransaction)

        Dim Version As Integer = 1066
		Dim FechaVersion As Date = #10/3/2018#
		Dim Descripcion As String = ""

		If oGT_TABLAS.SELECT_VERSION(trs, "TIPOS_CENTRO_COSTO") < Version Then
			' Created before TABLA_CENTROS_COSTO gains its TIPO column.
			oTIPOS_CENTRO_COSTO.CREATE(trs)

			oGT_TABLAS.UPDATE(trs, "TIPOS_CENTRO_COSTO", Version, FechaVersion)
		End If

		If oGT_TABLAS.SELECT_VERSION(trs, "TABLA_CENTROS_COSTO") < Version Then
			Using Command As New SqlCommand("ALTER TABLE TABLA_CENTROS_COSTO ADD TIPO TINYINT", trs.Connection, trs)
				Command.ExecuteNonQuery()
			End Using

			' The ALTER runs as its own command first so this UPDATE can reference the new column;
			' every existing center is set to the Parcial type's byte value.
			Using Command As New SqlCommand("UPDATE TABLA_CENTROS_COSTO SET TIPO = " & CByte(mTiposCentroCosto.TiposCentroCostoENUM.Parcial), trs.Connection, trs)
				Command.ExecuteNonQuery()
			End Using

			oGT_TABLAS.UPDATE(trs, "TABLA_CENTROS_COSTO", Version, FechaVersion)

		End If

		'siempre al final
		oVERSION.UPDATE_VERSION(trs, Version, FechaVersion)
		oVERSION.INSERT_HISTORIAL_VERSION(trs, Version, Application.ProductVersion, FechaVersion, Descripcion)

    End Sub

End Module

' Adds ADMITE_VUELTO to TABLA_MEDIOS_PAGO and turns it on for every existing payment method, then
' records database version 1067.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT

Module VERSION1067

    Public Sub ActualizaVersionBase1067(ByVal trs As SqlTransaction)

        Dim Version As Integer = 1067
		Dim FechaVersion As Date = #10/3/2018#
		Dim Descripcion As String = ""

		If oGT_TABLAS.SELECT_VERSION(trs, "TABLA_MEDIOS_PAGO") < Version Then
			Using Command As New SqlCommand("ALTER TABLE TABLA_MEDIOS_PAGO ADD ADMITE_VUELTO BIT", trs.Connection, trs)
				Command.ExecuteNonQuery()
			End Using

			' Every payment method stored at upgrade time gets 1; the column was added with no
			' default, so this UPDATE is what fills it.
			Using Command As New SqlCommand("UPDATE TABLA_MEDIOS_PAGO SET ADMITE_VUELTO = 1", trs.Connection, trs)
				Command.ExecuteNonQuery()
			End Using

			oGT_TABLAS.UPDATE(trs, "TABLA_MEDIOS_PAGO", Version, FechaVersion)

            oGT_TABLAS.UPDATE(trs, "TABLA_CENTROS_COSTO", Version, FechaVersion)
        End If


        'siempre al final
        oVERSION.UPDATE_VERSION(trs, Version, FechaVersion)
        oVERSION.INSERT_HISTORIAL_VERSION(trs, Version, Application.ProductVersion, FechaVersion, Descripcion)

    End Sub

End Module

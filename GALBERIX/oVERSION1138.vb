' Upgrades to version 1138 in a transaction it opens on the given connection and commits after the
' version rows are written. Its one step redefines CODIGO_ESTADO on VENTAS_FACTURAS and drops
' NUMERO_CBU only if that column is present.
#Region "S I G U I E N T E   V E R S I O N"
Public Class oVERSION1138

	Private Shared trs As SqlClient.SqlTransaction

	Private Shared numero_version As Integer = 1138
	Private Shared fecha_version As New Date(2020, 5, 7)
	Private Shared comentarios As String = ""

	Public Shared Sub ACTUALIZAR(ByVal cnn As SqlClient.SqlConnection)

		trs = cnn.BeginTransaction

		VENTAS_FACTURAS(trs)

		Fenix_Datos_GT.oVERSION.UPDATE_VERSION(trs, numero_version, fecha_version)
		Fenix_Datos_GT.oVERSION.INSERT_HISTORIAL_VERSION(trs, numero_version, Application.ProductVersion, fecha_version, comentarios)

		trs.Commit()

	End Sub

#Region "Modificaciones Tablas"

	''' <summary>
	''' The parameter shadows the shared trs field; ACTUALIZAR passes that same transaction in.
	''' </summary>
	Private Shared Sub VENTAS_FACTURAS(ByVal trs As SqlClient.SqlTransaction)
		If Fenix_Datos_GT.oGT_TABLAS.SELECT_VERSION(trs, "VENTAS_FACTURAS") < numero_version Then

			Using cmd As New SqlClient.SqlCommand("ALTER TABLE VENTAS_FACTURAS ALTER COLUMN CODIGO_ESTADO SMALLINT", trs.Connection, trs)
				cmd.ExecuteNonQuery()
			End Using

			' The existence check lets the step work on databases with or without NUMERO_CBU,
			' where an unconditional DROP COLUMN would fail.
			If Fenix_Datos_GT.oSQLServerManagement.COLUMNA_EXISTE(trs, "VENTAS_FACTURAS", "NUMERO_CBU") Then
				Using cmd As New SqlClient.SqlCommand("ALTER TABLE VENTAS_FACTURAS DROP COLUMN NUMERO_CBU", trs.Connection, trs)
					cmd.ExecuteNonQuery()
				End Using
			End If

			Fenix_Datos_GT.oGT_TABLAS.UPDATE(trs, "VENTAS_FACTURAS", numero_version, fecha_version)
		End If
	End Sub

#End Region

End Class
#End Region

' Upgrades to version 1137 and, unlike the earlier upgrades, opens and commits its own transaction
' on the given connection. The transaction is kept in a shared field that the parameterless steps
' read. Commit is reached only if every step returns without throwing.
#Region "S I G U I E N T E   V E R S I O N"
Public Class oVERSION1137

	''' <summary>
	''' ACTUALIZAR must set this before any step runs, since the steps take no transaction argument.
	''' </summary>
	Private Shared trs As SqlClient.SqlTransaction

	Private Shared numero_version As Integer = 1137
	Private Shared fecha_version As New Date(2020, 5, 7)
	Private Shared comentarios As String = ""

	Public Shared Sub ACTUALIZAR(ByVal cnn As SqlClient.SqlConnection)

		trs = cnn.BeginTransaction

		TIPOS_PROVEEDOR_PROVISION_INTERNA_RODADOS()
		PROVISIONES_RODADOS()
		TABLA_RODADOS()

		Fenix_Datos_GT.oVERSION.UPDATE_VERSION(trs, numero_version, fecha_version)
		Fenix_Datos_GT.oVERSION.INSERT_HISTORIAL_VERSION(trs, numero_version, Application.ProductVersion, fecha_version, comentarios)

		trs.Commit()

	End Sub

#Region "Modificaciones Tablas"

	Private Shared Sub TIPOS_PROVEEDOR_PROVISION_INTERNA_RODADOS()
		If Fenix_Datos_GT.oGT_TABLAS.SELECT_VERSION(trs, "TIPOS_PROVEEDOR_PROVISION_INTERNA_RODADOS") < numero_version Then

			Fenix_Datos_GT.oTIPOS_PROVEEDOR_PROVISION_INTERNA_RODADOS.CREATE(trs)
			Fenix_Datos_GT.oGT_TABLAS.INSERT(trs, "TIPOS_PROVEEDOR_PROVISION_INTERNA_RODADOS", numero_version, fecha_version)

		End If
	End Sub

	Private Shared Sub PROVISIONES_RODADOS()
		If Fenix_Datos_GT.oGT_TABLAS.SELECT_VERSION(trs, "PROVISIONES_RODADOS") < numero_version Then
		
			Try
				' Any exception, such as the column already existing, is swallowed. The version is
				' then recorded whether or not the column was added.
				Using cmd As New SqlClient.SqlCommand("ALTER TABLE PROVISIONES_RODADOS ADD TIPO_PROVEEDOR TINYINT", trs.Connection, trs)
					cmd.ExecuteNonQuery()
				End Using
			Catch ex As Exception
			End Try

			Fenix_Datos_GT.oGT_TABLAS.UPDATE(trs, "PROVISIONES_RODADOS", numero_version, fecha_version)
		End If
	End Sub

	Private Shared Sub TABLA_RODADOS()
		If Fenix_Datos_GT.oGT_TABLAS.SELECT_VERSION(trs, "TABLA_RODADOS") < numero_version Then

			' Rows in TABLA_RODADOS are discarded by the drop. TABLA_RODADOS_ITEMS is neither
			' dropped nor recreated here.
			Using cmd As New SqlClient.SqlCommand("DROP TABLE TABLA_RODADOS", trs.Connection, trs)
				cmd.ExecuteNonQuery()
			End Using

			Fenix_Datos_GT.oTABLA_RODADOS.CREATE(trs)

			' UPDATE is used because TABLA_RODADOS was registered at 1133 when it was first
			' created.
			Fenix_Datos_GT.oGT_TABLAS.UPDATE(trs, "TABLA_RODADOS", numero_version, fecha_version)

		End If
	End Sub

#End Region


End Class
#End Region

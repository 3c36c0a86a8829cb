' Brings the schema to version 1133 within a transaction the caller supplies. It uses the same
' guarded pattern: compare each table's GT_TABLAS version with 1133, apply the change, then record
' 1133. Altered tables get an UPDATE on their registry row. New tables are created through their
' data classes and registered with INSERT. Where a step creates a header and an items table, only
' the header's version is checked, and both rows are written together. The global version and
' history rows are written after the table steps.
#Region "S I G U I E N T E   V E R S I O N"
Public Class oVERSION1133

	Private Shared numero_version As Integer = 1133
	Private Shared fecha_version As New Date(2020, 3, 20)
	Private Shared comentarios As String = ""

	''' <summary>
	''' Sequence matters. TIPOS_CONTROL_FACTURACION_TIQUES_BASCULA is created before TIQUES_BASCULA
	''' gains the column that holds one of its codes. The emission, destination and rodados tables
	''' come ahead of the provision tables.
	''' </summary>
	Public Shared Sub ACTUALIZAR(ByVal trs As SqlClient.SqlTransaction)

		SEGURIDAD_MODULOS(trs)

		TIPOS_CONTROL_FACTURACION_TIQUES_BASCULA(trs)

		TIPOS_MOVIMIENTO_STOCK(trs)
		TIPOS_DESTINO_PROVISION_INTERNA(trs)
		TIPOS_FORMA_EMISION_PROVISIONES_RODADOS(trs)
		TIPOS_FORMA_EMISION_PROVISIONES_INTERNAS(trs)
		TABLA_RODADOS(trs)
		COMPRAS_FACTURAS_ITEMS(trs)
		COMPRAS_FACTURAS_TIQUES_BASCULA(trs)
		TIQUES_BASCULA(trs)
		PRODUCCION_INFORMES_DESPERDICIOS(trs)
		PROVISIONES_INTERNAS(trs)
		PROVISIONES_RODADOS(trs)

		' Written only if all the calls above returned without throwing.
		Fenix_Datos_GT.oVERSION.UPDATE_VERSION(trs, numero_version, fecha_version)
		Fenix_Datos_GT.oVERSION.INSERT_HISTORIAL_VERSION(trs, numero_version, Application.ProductVersion, fecha_version, comentarios)

	End Sub

#Region "Modificaciones Tablas"

	Private Shared Sub SEGURIDAD_MODULOS(ByVal trs As SqlClient.SqlTransaction)
		' si la version actual de la tabla es menor se actualiza
		If Fenix_Datos_GT.oGT_TABLAS.SELECT_VERSION(trs, "SEGURIDAD_MODULOS") < numero_version Then

			' Adds two module rows in one guarded step, so both are inserted together or both are
			' skipped.
			Fenix_Datos_GT.oSEGURIDAD_MODULOS.INSERT(trs, "GESTION", "ARCHIVOS", "RODADOS", True, True, True, True, False)
			Fenix_Datos_GT.oSEGURIDAD_MODULOS.INSERT(trs, "GESTION", "MOVIMIENTOS", "PROVISION INTERNA", True, True, True, True, False)

			Fenix_Datos_GT.oGT_TABLAS.UPDATE(trs, "SEGURIDAD_MODULOS", numero_version, fecha_version)
		End If
	End Sub

	Private Shared Sub COMPRAS_FACTURAS_ITEMS(ByVal trs As SqlClient.SqlTransaction)
		If Fenix_Datos_GT.oGT_TABLAS.SELECT_VERSION(trs, "COMPRAS_FACTURAS_ITEMS") < numero_version Then

			' Each new column is added and then zeroed in a separate statement, because the ADD
			' leaves NULL in existing rows.
			Using cmd As New SqlClient.SqlCommand("ALTER TABLE COMPRAS_FACTURAS_ITEMS ADD CANTIDAD_ANULADO FLOAT", trs.Connection, trs)
				cmd.ExecuteNonQuery()
			End Using

			Using cmd As New SqlClient.SqlCommand("UPDATE COMPRAS_FACTURAS_ITEMS SET CANTIDAD_ANULADO = 0", trs.Connection, trs)
				cmd.ExecuteNonQuery()
			End Using

			Using cmd As New SqlClient.SqlCommand("ALTER TABLE COMPRAS_FACTURAS_ITEMS ADD CANTIDAD_REMITIDO FLOAT", trs.Connection, trs)
				cmd.ExecuteNonQuery()
			End Using

			Using cmd As New SqlClient.SqlCommand("UPDATE COMPRAS_FACTURAS_ITEMS SET CANTIDAD_REMITIDO = 0", trs.Connection, trs)
				cmd.ExecuteNonQuery()
			End Using

			Fenix_Datos_GT.oGT_TABLAS.UPDATE(trs, "COMPRAS_FACTURAS_ITEMS", numero_version, fecha_version)
		End If
	End Sub

	Private Shared Sub COMPRAS_FACTURAS_TIQUES_BASCULA(ByVal trs As SqlClient.SqlTransaction)
		If Fenix_Datos_GT.oGT_TABLAS.SELECT_VERSION(trs, "COMPRAS_FACTURAS_TIQUES_BASCULA") < numero_version Then

			' PESO is filled with 0 for existing rows in the UPDATE that follows.
			Using cmd As New SqlClient.SqlCommand("ALTER TABLE COMPRAS_FACTURAS_TIQUES_BASCULA ADD PESO FLOAT", trs.Connection, trs)
				cmd.ExecuteNonQuery()
			End Using

			Using cmd As New SqlClient.SqlCommand("UPDATE COMPRAS_FACTURAS_TIQUES_BASCULA SET PESO = 0", trs.Connection, trs)
				cmd.ExecuteNonQuery()
			End Using

			Fenix_Datos_GT.oGT_TABLAS.UPDATE(trs, "COMPRAS_FACTURAS_TIQUES_BASCULA", numero_version, fecha_version)
		End If
	End Sub

	Private Shared Sub TIQUES_BASCULA(ByVal trs As SqlClient.SqlTransaction)
		If Fenix_Datos_GT.oGT_TABLAS.SELECT_VERSION(trs, "TIQUES_BASCULA") < numero_version Then

			' Existing tickets get control type 2 next. CByte(2) concatenates into the SQL text as
			' "= 2".
			Using cmd As New SqlClient.SqlCommand("ALTER TABLE TIQUES_BASCULA ADD TIPO_CONTROL_FACTURACION TINYINT", trs.Connection, trs)
				cmd.ExecuteNonQuery()
			End Using

			' Every existing row is given the same control type, with no per-row condition.
			Using cmd As New SqlClient.SqlCommand("UPDATE TIQUES_BASCULA SET TIPO_CONTROL_FACTURACION = " & CByte(2), trs.Connection, trs)
				cmd.ExecuteNonQuery()
			End Using

			Using cmd As New SqlClient.SqlCommand("ALTER TABLE TIQUES_BASCULA ADD PESO_FACTURADO FLOAT", trs.Connection, trs)
				cmd.ExecuteNonQuery()
			End Using

			Using cmd As New SqlClient.SqlCommand("UPDATE TIQUES_BASCULA SET PESO_FACTURADO = 0", trs.Connection, trs)
				cmd.ExecuteNonQuery()
			End Using

			Fenix_Datos_GT.oGT_TABLAS.UPDATE(trs, "TIQUES_BASCULA", numero_version, fecha_version)
		End If
	End Sub

	Private Shared Sub TIQUES_BASCULA_INTERNOS(ByVal trs As SqlClient.SqlTransaction)
		If Fenix_Datos_GT.oGT_TABLAS.SELECT_VERSION(trs, "TIQUES_BASCULA_INTERNOS") < numero_version Then

			' The new column is filled from CODIGO_MATERIA_PRIMA in the next statement, so each
			' existing ticket's destination starts equal to its current material.
			Using cmd As New SqlClient.SqlCommand("ALTER TABLE TIQUES_BASCULA_INTERNOS ADD CODIGO_MATERIA_PRIMA_DESTINO NVARCHAR(12)", trs.Connection, trs)
				cmd.ExecuteNonQuery()
			End Using

			Using cmd As New SqlClient.SqlCommand("UPDATE TIQUES_BASCULA_INTERNOS SET CODIGO_MATERIA_PRIMA_DESTINO = CODIGO_MATERIA_PRIMA", trs.Connection, trs)
				cmd.ExecuteNonQuery()
			End Using

			Fenix_Datos_GT.oGT_TABLAS.UPDATE(trs, "TIQUES_BASCULA_INTERNOS", numero_version, fecha_version)
		End If
	End Sub

	''' <summary>
	''' Checks and stamps the same TIQUES_BASCULA_INTERNOS registry row as the method above. It
	''' fills the new column with an empty string instead of copying the existing code.
	''' </summary>
	Private Shared Sub TIQUES_BASCULA_INTERNOS_INTERNOS(ByVal trs As SqlClient.SqlTransaction)
		If Fenix_Datos_GT.oGT_TABLAS.SELECT_VERSION(trs, "TIQUES_BASCULA_INTERNOS") < numero_version Then

			Using cmd As New SqlClient.SqlCommand("ALTER TABLE TIQUES_BASCULA_INTERNOS ADD CODIGO_MATERIA_PRIMA_DESTINO NVARCHAR(12)", trs.Connection, trs)
				cmd.ExecuteNonQuery()
			End Using

			Using cmd As New SqlClient.SqlCommand("UPDATE TIQUES_BASCULA_INTERNOS SET CODIGO_MATERIA_PRIMA_DESTINO = ''", trs.Connection, trs)
				cmd.ExecuteNonQuery()
			End Using

			Fenix_Datos_GT.oGT_TABLAS.UPDATE(trs, "TIQUES_BASCULA_INTERNOS", numero_version, fecha_version)
		End If
	End Sub
#End Region

#Region "Tablas Minimas"
	Private Shared Sub TIPOS_FORMA_EMISION_PROVISIONES_INTERNAS(ByVal trs As SqlClient.SqlTransaction)
		If Fenix_Datos_GT.oGT_TABLAS.SELECT_VERSION(trs, "TIPOS_FORMA_EMISION_PROVISIONES_INTERNAS") < numero_version Then
			
			' Creates the table and then inserts its GT_TABLAS row. A row for this name that
			' already existed would have to be handled by INSERT.
			Fenix_Datos_GT.oTIPOS_FORMA_EMISION_PROVISIONES_INTERNAS.CREATE(trs)
			Fenix_Datos_GT.oGT_TABLAS.INSERT(trs, "TIPOS_FORMA_EMISION_PROVISIONES_INTERNAS", numero_version, fecha_version)

		End If
	End Sub
	Private Shared Sub TIPOS_FORMA_EMISION_PROVISIONES_RODADOS(ByVal trs As SqlClient.SqlTransaction)
		If Fenix_Datos_GT.oGT_TABLAS.SELECT_VERSION(trs, "TIPOS_FORMA_EMISION_PROVISIONES_RODADOS") < numero_version Then

			Fenix_Datos_GT.oTIPOS_FORMA_EMISION_PROVISIONES_RODADOS.CREATE(trs)
			Fenix_Datos_GT.oGT_TABLAS.INSERT(trs, "TIPOS_FORMA_EMISION_PROVISIONES_RODADOS", numero_version, fecha_version)

		End If
	End Sub

	''' <summary>
	''' Runs before TIQUES_BASCULA in ACTUALIZAR, so the code table exists when tickets receive
	''' control type 2.
	''' </summary>
	Private Shared Sub TIPOS_CONTROL_FACTURACION_TIQUES_BASCULA(ByVal trs As SqlClient.SqlTransaction)
		If Fenix_Datos_GT.oGT_TABLAS.SELECT_VERSION(trs, "TIPOS_CONTROL_FACTURACION_TIQUES_BASCULA") < numero_version Then

			Fenix_Datos_GT.oTIPOS_CONTROL_FACTURACION_TIQUES_BASCULA.CREATE(trs)
			Fenix_Datos_GT.oGT_TABLAS.INSERT(trs, "TIPOS_CONTROL_FACTURACION_TIQUES_BASCULA", numero_version, fecha_version)

		End If
	End Sub

	Private Shared Sub TIPOS_MOVIMIENTO_STOCK(ByVal trs As SqlClient.SqlTransaction)
		If Fenix_Datos_GT.oGT_TABLAS.SELECT_VERSION(trs, "TIPOS_MOVIMIENTO_STOCK") < numero_version Then

			' Repeats the 1132 initialisation with the newer version number, so this runs again
			' for a database that is already at 1132.
			Fenix_Datos_GT.oTIPOS_MOVIMIENTO_STOCK.INICIALIZA(trs)
			Fenix_Datos_GT.oGT_TABLAS.UPDATE(trs, "TIPOS_MOVIMIENTO_STOCK", numero_version, fecha_version)

		End If
	End Sub

	Private Shared Sub TIPOS_DESTINO_PROVISION_INTERNA(ByVal trs As SqlClient.SqlTransaction)
		If Fenix_Datos_GT.oGT_TABLAS.SELECT_VERSION(trs, "TIPOS_DESTINO_PROVISION_INTERNA") < numero_version Then
			
			Fenix_Datos_GT.oTIPOS_DESTINO_PROVISION_INTERNA.CREATE(trs)
			Fenix_Datos_GT.oGT_TABLAS.INSERT(trs, "TIPOS_DESTINO_PROVISION_INTERNA", numero_version, fecha_version)

		End If
	End Sub

	''' <summary>
	''' Only TABLA_RODADOS is version-checked. TABLA_RODADOS_ITEMS is created and registered under
	''' the same guard, so the two cannot be upgraded separately here.
	''' </summary>
	Private Shared Sub TABLA_RODADOS(ByVal trs As SqlClient.SqlTransaction)
		If Fenix_Datos_GT.oGT_TABLAS.SELECT_VERSION(trs, "TABLA_RODADOS") < numero_version Then

			Fenix_Datos_GT.oTABLA_RODADOS.CREATE(trs)
			Fenix_Datos_GT.oTABLA_RODADOS_ITEMS.CREATE(trs)

			Fenix_Datos_GT.oGT_TABLAS.INSERT(trs, "TABLA_RODADOS", numero_version, fecha_version)
			Fenix_Datos_GT.oGT_TABLAS.INSERT(trs, "TABLA_RODADOS_ITEMS", numero_version, fecha_version)

		End If
	End Sub
	''' <summary>
	''' Creates the header and items tables together and registers both at 1133, guarded by the
	''' header's version only.
	''' </summary>
	Private Shared Sub PROVISIONES_INTERNAS(ByVal trs As SqlClient.SqlTransaction)
		If Fenix_Datos_GT.oGT_TABLAS.SELECT_VERSION(trs, "PROVISIONES_INTERNAS") < numero_version Then

			Fenix_Datos_GT.oPROVISIONES_INTERNAS.CREATE(trs)
			Fenix_Datos_GT.oPROVISIONES_INTERNAS_ITEMS.CREATE(trs)

			Fenix_Datos_GT.oGT_TABLAS.INSERT(trs, "PROVISIONES_INTERNAS", numero_version, fecha_version)
			Fenix_Datos_GT.oGT_TABLAS.INSERT(trs, "PROVISIONES_INTERNAS_ITEMS", numero_version, fecha_version)

		End If
	End Sub
	''' <summary>
	''' Creates the header and items tables and registers both, guarded by the header's version
	''' only.
	''' </summary>
	Private Shared Sub PROVISIONES_RODADOS(ByVal trs As SqlClient.SqlTransaction)
		If Fenix_Datos_GT.oGT_TABLAS.SELECT_VERSION(trs, "PROVISIONES_RODADOS") < numero_version Then

			Fenix_Datos_GT.oPROVISIONES_RODADOS.CREATE(trs)
			Fenix_Datos_GT.oPROVISIONES_RODADOS_ITEMS.CREATE(trs)

			Fenix_Datos_GT.oGT_TABLAS.INSERT(trs, "PROVISIONES_RODADOS", numero_version, fecha_version)
			Fenix_Datos_GT.oGT_TABLAS.INSERT(trs, "PROVISIONES_RODADOS_ITEMS", numero_version, fecha_version)

		End If
	End Sub

	''' <summary>
	''' Creates both report tables and registers both under one guard on the header table's version.
	''' </summary>
	Private Shared Sub PRODUCCION_INFORMES_DESPERDICIOS(ByVal trs As SqlClient.SqlTransaction)
		If Fenix_Datos_GT.oGT_TABLAS.SELECT_VERSION(trs, "PRODUCCION_INFORMES_DESPERDICIOS") < numero_version Then

			Fenix_Datos_GT.oPRODUCCION_INFORMES_DESPERDICIOS.CREATE(trs)
			Fenix_Datos_GT.oPRODUCCION_INFORMES_DESPERDICIOS_ITEMS.CREATE(trs)

			Fenix_Datos_GT.oGT_TABLAS.INSERT(trs, "PRODUCCION_INFORMES_DESPERDICIOS", numero_version, fecha_version)
			Fenix_Datos_GT.oGT_TABLAS.INSERT(trs, "PRODUCCION_INFORMES_DESPERDICIOS_ITEMS", numero_version, fecha_version)

		End If
	End Sub

#End Region

End Class
#End Region

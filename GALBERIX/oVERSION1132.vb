' Upgrades the database schema and seed data to version 1132 inside a transaction the caller
' supplies and commits. ACTUALIZAR calls a fixed sequence of per-table steps. Each step reads that
' table's version from the GT_TABLAS registry and acts only when it is below 1132. It then records
' 1132 for that table, so a rerun skips steps already applied. The global version row and a
' history entry are written only after every step has returned, all in the same transaction.
#Region "S I G U I E N T E   V E R S I O N"
Public Class oVERSION1132

	''' <summary>
	''' Used both as the threshold and as the value written back. For example, a table registered at
	''' 1131 is upgraded and set to 1132, while one at 1132 or above is left alone.
	''' </summary>
	Private Shared numero_version As Integer = 1132
	Private Shared fecha_version As New Date(2020, 3, 19)
	Private Shared comentarios As String = ""

	''' <summary>
	''' Does not begin or commit the transaction; the caller does. An exception from any step
	''' propagates out before the version rows below are written.
	''' </summary>
	Public Shared Sub ACTUALIZAR(ByVal trs As SqlClient.SqlTransaction)

		SEGURIDAD_MODULOS(trs)

		TIPOS_MOVIMIENTO_STOCK(trs)

		TABLA_ITEMS_VENTA(trs)

		TABLA_ESTADOS_FACTURAS_VENTA(trs)

		VENTAS_FACTURAS(trs)
		VENTAS_FACTURAS_ITEMS(trs)
		ENVIANDO_FE_ITEMS(trs)
		COMPRAS_FACTURAS_VENDEDORES(trs)
		COMPRAS_FACTURAS_ITEMS(trs)
		PRODUCCION_CENTROS_PRODUCCION(trs)
		TIQUES_BASCULA_INTERNOS(trs)
		ASIENTOS_STOCK_ITEMS(trs)
		
		' Runs last, so the global version moves to 1132 only once all the per-table steps have
		' completed without throwing.
		Fenix_Datos_GT.oVERSION.UPDATE_VERSION(trs, numero_version, fecha_version)
		Fenix_Datos_GT.oVERSION.INSERT_HISTORIAL_VERSION(trs, numero_version, Application.ProductVersion, fecha_version, comentarios)

	End Sub

#Region "Modificaciones Tablas"

	Private Shared Sub SEGURIDAD_MODULOS(ByVal trs As SqlClient.SqlTransaction)
		' si la version actual de la tabla es menor se actualiza
		If Fenix_Datos_GT.oGT_TABLAS.SELECT_VERSION(trs, "SEGURIDAD_MODULOS") < numero_version Then

			' The surrounding version check keeps this module row from being inserted again on
			' later runs once SEGURIDAD_MODULOS is registered at 1132.
			Fenix_Datos_GT.oSEGURIDAD_MODULOS.INSERT(trs, "GESTION", "ARCHIVOS", "TABLA DE ESTADOS DE COMPROBANTE DE VENTA", True, True, True, True, False)

			Fenix_Datos_GT.oGT_TABLAS.UPDATE(trs, "SEGURIDAD_MODULOS", numero_version, fecha_version)
		End If
	End Sub

	Private Shared Sub TABLA_ITEMS_VENTA(ByVal trs As SqlClient.SqlTransaction)
		If Fenix_Datos_GT.oGT_TABLAS.SELECT_VERSION(trs, "TABLA_ITEMS_VENTA") < numero_version Then

			' SQL Server gives a column added this way NULL in existing rows. The UPDATE that
			' follows sets them to 0.
			Using cmd As New SqlClient.SqlCommand("ALTER TABLE TABLA_ITEMS_VENTA ADD STOCK_POR_PROVEEDOR INTEGER", trs.Connection, trs)
				cmd.ExecuteNonQuery()
			End Using

			Using cmd As New SqlClient.SqlCommand("UPDATE TABLA_ITEMS_VENTA SET STOCK_POR_PROVEEDOR = 0", trs.Connection, trs)
				cmd.ExecuteNonQuery()
			End Using

			Fenix_Datos_GT.oGT_TABLAS.UPDATE(trs, "TABLA_ITEMS_VENTA", numero_version, fecha_version)
		End If
	End Sub

	Private Shared Sub VENTAS_FACTURAS_ITEMS(ByVal trs As SqlClient.SqlTransaction)
		If Fenix_Datos_GT.oGT_TABLAS.SELECT_VERSION(trs, "VENTAS_FACTURAS_ITEMS") < numero_version Then

			' No backfill follows, so existing rows keep NULL in NUMERO_LOTE.
			Using cmd As New SqlClient.SqlCommand("ALTER TABLE VENTAS_FACTURAS_ITEMS ADD NUMERO_LOTE NVARCHAR(12)", trs.Connection, trs)
				cmd.ExecuteNonQuery()
			End Using

			Fenix_Datos_GT.oGT_TABLAS.UPDATE(trs, "VENTAS_FACTURAS_ITEMS", numero_version, fecha_version)
		End If
	End Sub

	Private Shared Sub VENTAS_FACTURAS(ByVal trs As SqlClient.SqlTransaction)
		If Fenix_Datos_GT.oGT_TABLAS.SELECT_VERSION(trs, "VENTAS_FACTURAS") < numero_version Then

			' CODIGO_ESTADO is not backfilled and stays NULL in existing rows. Only the two amount
			' columns below are set to 0.
			Using cmd As New SqlClient.SqlCommand("ALTER TABLE VENTAS_FACTURAS ADD CODIGO_ESTADO SMALLINT", trs.Connection, trs)
				cmd.ExecuteNonQuery()
			End Using

			Using cmd As New SqlClient.SqlCommand("ALTER TABLE VENTAS_FACTURAS ADD VENDEDOR_NUMERO_PROVEEDOR INTEGER", trs.Connection, trs)
				cmd.ExecuteNonQuery()
			End Using

			Using cmd As New SqlClient.SqlCommand("ALTER TABLE VENTAS_FACTURAS ADD VENDEDOR_IMPORTE_TOTAL MONEY", trs.Connection, trs)
				cmd.ExecuteNonQuery()
			End Using

			Using cmd As New SqlClient.SqlCommand("UPDATE VENTAS_FACTURAS SET VENDEDOR_IMPORTE_TOTAL = 0", trs.Connection, trs)
				cmd.ExecuteNonQuery()
			End Using

			Using cmd As New SqlClient.SqlCommand("ALTER TABLE VENTAS_FACTURAS ADD VENDEDOR_IMPORTE_FACTURADO MONEY", trs.Connection, trs)
				cmd.ExecuteNonQuery()
			End Using

			Using cmd As New SqlClient.SqlCommand("UPDATE VENTAS_FACTURAS SET VENDEDOR_IMPORTE_FACTURADO = 0", trs.Connection, trs)
				cmd.ExecuteNonQuery()
			End Using

			Fenix_Datos_GT.oGT_TABLAS.UPDATE(trs, "VENTAS_FACTURAS", numero_version, fecha_version)
		End If
	End Sub

	Private Shared Sub ENVIANDO_FE_ITEMS(ByVal trs As SqlClient.SqlTransaction)
		If Fenix_Datos_GT.oGT_TABLAS.SELECT_VERSION(trs, "ENVIANDO_FE_ITEMS") < numero_version Then

			Using cmd As New SqlClient.SqlCommand("ALTER TABLE ENVIANDO_FE_ITEMS ADD NUMERO_LOTE NVARCHAR(12)", trs.Connection, trs)
				cmd.ExecuteNonQuery()
			End Using

			' Existing rows get an empty string here, where the matching column on
			' VENTAS_FACTURAS_ITEMS is left NULL.
			Using cmd As New SqlClient.SqlCommand("UPDATE ENVIANDO_FE_ITEMS SET NUMERO_LOTE = ''", trs.Connection, trs)
				cmd.ExecuteNonQuery()
			End Using

			Fenix_Datos_GT.oGT_TABLAS.UPDATE(trs, "ENVIANDO_FE_ITEMS", numero_version, fecha_version)
		End If
	End Sub

	Private Shared Sub TIQUES_BASCULA_INTERNOS(ByVal trs As SqlClient.SqlTransaction)
		If Fenix_Datos_GT.oGT_TABLAS.SELECT_VERSION(trs, "TIQUES_BASCULA_INTERNOS") < numero_version Then

			' Any exception from the ALTER is caught, so the step goes on and records the version
			' either way.
			Try
				Using cmd As New SqlClient.SqlCommand("ALTER TABLE TIQUES_BASCULA_INTERNOS ADD NUMERO_PROVEEDOR INTEGER", trs.Connection, trs)
					cmd.ExecuteNonQuery()
				End Using
			Catch ex As Exception
				' On failure, the GT_TABLAS row is inserted if it is absent, so the UPDATE below
				' has a row to change.
				If Not Fenix_Datos_GT.oGT_TABLAS.EXISTE(trs, "TIQUES_BASCULA_INTERNOS") Then
					Fenix_Datos_GT.oGT_TABLAS.INSERT(trs, "TIQUES_BASCULA_INTERNOS", numero_version, fecha_version)
				End If
			End Try

			' Reached on both the success and the failure path, leaving the table registered at
			' 1132.
			Fenix_Datos_GT.oGT_TABLAS.UPDATE(trs, "TIQUES_BASCULA_INTERNOS", numero_version, fecha_version)
		End If
	End Sub

	Private Shared Sub ASIENTOS_STOCK_ITEMS(ByVal trs As SqlClient.SqlTransaction)
		If Fenix_Datos_GT.oGT_TABLAS.SELECT_VERSION(trs, "ASIENTOS_STOCK_ITEMS") < numero_version Then

			Using cmd As New SqlClient.SqlCommand("ALTER TABLE ASIENTOS_STOCK_ITEMS ADD NUMERO_PROVEEDOR INTEGER", trs.Connection, trs)
				cmd.ExecuteNonQuery()
			End Using

			Fenix_Datos_GT.oGT_TABLAS.UPDATE(trs, "ASIENTOS_STOCK_ITEMS", numero_version, fecha_version)
		End If
	End Sub

#End Region

#Region "Tablas Minimas"

	Private Shared Sub TABLA_ESTADOS_FACTURAS_VENTA(ByVal trs As SqlClient.SqlTransaction)
		If Fenix_Datos_GT.oGT_TABLAS.SELECT_VERSION(trs, "TABLA_ESTADOS_FACTURAS_VENTA") < numero_version Then

			' Creates the table through oTABLA_ESTADOS_VENTAS_FACTURAS, then deletes the registry
			' row under this name instead of recording a version for it.
			Fenix_Datos_GT.oTABLA_ESTADOS_VENTAS_FACTURAS.CREATE(trs)
			Fenix_Datos_GT.oGT_TABLAS.DELETE(trs, "TABLA_ESTADOS_FACTURAS_VENTA")

		End If
	End Sub

	Private Shared Sub COMPRAS_FACTURAS_VENDEDORES(ByVal trs As SqlClient.SqlTransaction)
		If Fenix_Datos_GT.oGT_TABLAS.SELECT_VERSION(trs, "COMPRAS_FACTURAS_VENDEDORES") < numero_version Then

			' Only registers the table in GT_TABLAS; this step runs no DDL.
			Fenix_Datos_GT.oGT_TABLAS.INSERT(trs, "COMPRAS_FACTURAS_VENDEDORES", numero_version, fecha_version)

		End If
	End Sub

	Private Shared Sub PRODUCCION_CENTROS_PRODUCCION(ByVal trs As SqlClient.SqlTransaction)
		If Fenix_Datos_GT.oGT_TABLAS.SELECT_VERSION(trs, "PRODUCCION_CENTROS_PRODUCCION") < numero_version Then

			' The table is created first, then a new registry row is inserted, whereas the altered
			' tables call UPDATE on an existing row.
			Fenix_Datos_GT.oPRODUCCION_CENTROS_PRODUCCION.CREATE(trs)
			Fenix_Datos_GT.oGT_TABLAS.INSERT(trs, "PRODUCCION_CENTROS_PRODUCCION", numero_version, fecha_version)

		End If
	End Sub

	Private Shared Sub TIPOS_MOVIMIENTO_STOCK(ByVal trs As SqlClient.SqlTransaction)
		If Fenix_Datos_GT.oGT_TABLAS.SELECT_VERSION(trs, "TIPOS_MOVIMIENTO_STOCK") < numero_version Then

			' Runs the shared initialisation of the stock movement types, then stamps the registry
			' row with 1132.
			Fenix_Datos_GT.oTIPOS_MOVIMIENTO_STOCK.INICIALIZA(trs)
			Fenix_Datos_GT.oGT_TABLAS.UPDATE(trs, "TIPOS_MOVIMIENTO_STOCK", numero_version, fecha_version)

		End If
	End Sub

	Private Shared Sub COMPRAS_FACTURAS_ITEMS(ByVal trs As SqlClient.SqlTransaction)
		If Fenix_Datos_GT.oGT_TABLAS.SELECT_VERSION(trs, "COMPRAS_FACTURAS_ITEMS") < numero_version Then

			' Changes the type of the existing PRECIO column in place instead of adding a new
			' column.
			Using cmd As New SqlClient.SqlCommand("ALTER TABLE COMPRAS_FACTURAS_ITEMS ALTER COLUMN PRECIO FLOAT", trs.Connection, trs)
				cmd.ExecuteNonQuery()
			End Using

			Fenix_Datos_GT.oGT_TABLAS.UPDATE(trs, "COMPRAS_FACTURAS_ITEMS", numero_version, fecha_version)
		End If
	End Sub

#End Region

End Class
#End Region

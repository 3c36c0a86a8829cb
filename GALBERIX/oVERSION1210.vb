' Upgrades the database to version 1210 in one SQL transaction. It registers a new listing
' permission entry, rewrites voucher type 47, and reshapes TABLA_CONSTANTES by dropping one amount
' column and adding five new amount columns with fixed starting values. Each step compares the
' version recorded for its table in oGT_TABLAS with 1210 and records 1210 when done. ACTUALIZAR
' then stamps the global version and history and commits last.
Imports Fenix_Datos_GT

Public Class oVERSION1210

    Private Shared trs As SqlClient.SqlTransaction

    Private Shared numero_version As Integer = 1210
	Private Shared fecha_version As DateTime = #11/9/2021#
    Private Shared comentarios As String = ""

    Public Shared Sub ACTUALIZAR(ByVal cnn As SqlClient.SqlConnection)

        trs = cnn.BeginTransaction()

        SEGURIDAD_MODULOS(trs)
		TIPOS_COMPROBANTE(trs)
		TABLA_CONSTANTES(trs)

        oVERSION.UPDATE_VERSION(trs, numero_version, fecha_version)
        oVERSION.INSERT_HISTORIAL_VERSION(trs, numero_version, Application.ProductVersion, fecha_version, comentarios)

        trs.Commit()

    End Sub

    Private Shared Sub SEGURIDAD_MODULOS(ByVal trs As SqlClient.SqlTransaction)
        Dim version_actual As Integer = oGT_TABLAS.SELECT_VERSION(trs, "SEGURIDAD_MODULOS")
        If version_actual < numero_version Then

            ' The existence check is called without trs, while the insert runs inside the
            ' transaction. The check keeps a rerun from inserting the same permission entry twice.
            If oSEGURIDAD_MODULOS.EXISTE("GESTION", "LISTADOS", "LISTADO DE PEDIDOS POR APP POR ITEM DE VENTA") = False Then
                oSEGURIDAD_MODULOS.INSERT(trs, "GESTION", "LISTADOS", "LISTADO DE PEDIDOS POR APP POR ITEM DE VENTA", True, False, False, False, True)
            End If

            oGT_TABLAS.UPDATE(trs, "SEGURIDAD_MODULOS", numero_version, fecha_version)

        End If
    End Sub

	Private Shared Sub TIPOS_COMPROBANTE(ByVal trs As SqlClient.SqlTransaction)
		Dim version_actual As Integer = oGT_TABLAS.SELECT_VERSION(trs, "TIPOS_COMPROBANTE")
		If version_actual < numero_version Then

			' Rewrites voucher type 47. This passes the guard even after oVERSION1197 recorded
			' 1197 for TIPOS_COMPROBANTE, since 1197 < 1210.
			oTIPOS_COMPROBANTE.UPDATE(trs, 47, "LIQUIDACION PRIMARIA DE GRANOS", False, False, False, False, "FA", "", "LPG", True, 1, 33, False, False, False, False, True)

			oGT_TABLAS.UPDATE(trs, "TIPOS_COMPROBANTE", numero_version, fecha_version)

		End If
	End Sub

	Private Shared Sub TABLA_CONSTANTES(ByVal trs As SqlClient.SqlTransaction)
		Dim version_actual As Integer = oGT_TABLAS.SELECT_VERSION(trs, "TABLA_CONSTANTES")
		If version_actual < numero_version Then

			' Checks both the table and the column first, so the DROP COLUMN only runs where the
			' old column is actually present.
			If oSQLServerManagement.EXISTE_TABLA(trs, "TABLA_CONSTANTES") AndAlso oSQLServerManagement.COLUMNA_EXISTE(trs, "TABLA_CONSTANTES", "IMPORTE_MAXIMO_CONSUMIDOR_FINAL_SIN_IDENTIFICAR") Then
				Using cmd As New SqlClient.SqlCommand("ALTER TABLE TABLA_CONSTANTES DROP COLUMN IMPORTE_MAXIMO_CONSUMIDOR_FINAL_SIN_IDENTIFICAR", trs.Connection, trs)
					cmd.ExecuteNonQuery()
				End Using
			End If


			' Each new column is added only when missing, but the UPDATE after it always runs.
			' Every row is reset to the fixed amount even if the column already held other values:
			' an existing IMPORTE_MAXIMO_TIQUE of 5000 becomes 10000. Add and update stay separate
			' commands because SQL Server rejects a batch that references a column added within
			' it.
			If Not oSQLServerManagement.COLUMNA_EXISTE(trs, "TABLA_CONSTANTES", "IMPORTE_MAXIMO_TIQUE") Then
				Using cmd As New SqlClient.SqlCommand("ALTER TABLE TABLA_CONSTANTES ADD IMPORTE_MAXIMO_TIQUE MONEY", trs.Connection, trs)
					cmd.ExecuteNonQuery()
				End Using
			End If
			Using cmd As New SqlClient.SqlCommand("UPDATE TABLA_CONSTANTES SET IMPORTE_MAXIMO_TIQUE = 10000", trs.Connection, trs)
				cmd.ExecuteNonQuery()
			End Using

			If Not oSQLServerManagement.COLUMNA_EXISTE(trs, "TABLA_CONSTANTES", "IMPORTE_MAXIMO_TIQUE_FACTURA_B") Then
				Using cmd As New SqlClient.SqlCommand("ALTER TABLE TABLA_CONSTANTES ADD IMPORTE_MAXIMO_TIQUE_FACTURA_B MONEY", trs.Connection, trs)
					cmd.ExecuteNonQuery()
				End Using
			End If
			Using cmd As New SqlClient.SqlCommand("UPDATE TABLA_CONSTANTES SET IMPORTE_MAXIMO_TIQUE_FACTURA_B = 10000", trs.Connection, trs)
				cmd.ExecuteNonQuery()
			End Using

			If Not oSQLServerManagement.COLUMNA_EXISTE(trs, "TABLA_CONSTANTES", "IMPORTE_MAXIMO_TIQUE_FACTURA_A") Then
				Using cmd As New SqlClient.SqlCommand("ALTER TABLE TABLA_CONSTANTES ADD IMPORTE_MAXIMO_TIQUE_FACTURA_A MONEY", trs.Connection, trs)
					cmd.ExecuteNonQuery()
				End Using
			End If
			' This column starts at 25000, while the other maximum columns above start at 10000.
			Using cmd As New SqlClient.SqlCommand("UPDATE TABLA_CONSTANTES SET IMPORTE_MAXIMO_TIQUE_FACTURA_A = 25000", trs.Connection, trs)
				cmd.ExecuteNonQuery()
			End Using



			If Not oSQLServerManagement.COLUMNA_EXISTE(trs, "TABLA_CONSTANTES", "IMPORTE_MAXIMO_PUNTO_VENTA_MINORISTA") Then
				Using cmd As New SqlClient.SqlCommand("ALTER TABLE TABLA_CONSTANTES ADD IMPORTE_MAXIMO_PUNTO_VENTA_MINORISTA MONEY", trs.Connection, trs)
					cmd.ExecuteNonQuery()
				End Using
			End If
			Using cmd As New SqlClient.SqlCommand("UPDATE TABLA_CONSTANTES SET IMPORTE_MAXIMO_PUNTO_VENTA_MINORISTA = 10000", trs.Connection, trs)
				cmd.ExecuteNonQuery()
			End Using

			If Not oSQLServerManagement.COLUMNA_EXISTE(trs, "TABLA_CONSTANTES", "IMPORTE_PROHIBIDO_PUNTO_VENTA_MINORISTA") Then
				Using cmd As New SqlClient.SqlCommand("ALTER TABLE TABLA_CONSTANTES ADD IMPORTE_PROHIBIDO_PUNTO_VENTA_MINORISTA MONEY", trs.Connection, trs)
					cmd.ExecuteNonQuery()
				End Using
			End If
			Using cmd As New SqlClient.SqlCommand("UPDATE TABLA_CONSTANTES SET IMPORTE_PROHIBIDO_PUNTO_VENTA_MINORISTA = 100000", trs.Connection, trs)
				cmd.ExecuteNonQuery()
			End Using

			' Recorded only after all five columns exist and are filled, so an exception partway
			' through leaves this table's version below 1210.
			oGT_TABLAS.UPDATE(trs, "TABLA_CONSTANTES", numero_version, fecha_version)

		End If
	End Sub

End Class

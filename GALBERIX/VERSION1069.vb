' Widens the first comprobante number column to INT across the accounting, purchase, treasury,
' electronic invoice, production and sales tables, then records database version 1069. Each table
' has its own gate on its stored version and is stamped right after its ALTER, so a table already
' at 1069 or above is skipped while the rest still run. The column name differs per table
' (NUMERO1, NUMERO1_COMPROBANTE or COMPROBANTE_NUMERO1), and each ALTER names it as that table has
' it. All commands share the caller's transaction and connection.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT

Module VERSION1069

    Public Sub ActualizaVersionBase1069(ByVal trs As SqlTransaction)

        Dim Version As Integer = 1069
        Dim FechaVersion As Date = #10/10/2018#
        Dim Descripcion As String = ""

        ' Example: a table whose stored version is 1068 passes 1068 < 1069 and is altered; once
        ' UPDATE stamps 1069, the same check is false on a rerun.
        If oGT_TABLAS.SELECT_VERSION(trs, "ASIENTOS_COSTOS_CONCEPTOS") < Version Then
			Using Command As New SqlCommand("ALTER TABLE ASIENTOS_COSTOS_CONCEPTOS ALTER COLUMN NUMERO1_COMPROBANTE INT", trs.Connection, trs)
				Command.ExecuteNonQuery()
			End Using

			oGT_TABLAS.UPDATE(trs, "ASIENTOS_COSTOS_CONCEPTOS", Version, FechaVersion)
        End If

        ' ASIENTOS_COSTOS_DESTINOS was stamped 1068 by the previous step, so it passes this gate
        ' as well; this ALTER changes a different column from the DESCRIPCION_COMPROBANTE widened
        ' there.
        If oGT_TABLAS.SELECT_VERSION(trs, "ASIENTOS_COSTOS_DESTINOS") < Version Then
			Using Command As New SqlCommand("ALTER TABLE ASIENTOS_COSTOS_DESTINOS ALTER COLUMN NUMERO1_COMPROBANTE INT", trs.Connection, trs)
				Command.ExecuteNonQuery()
			End Using

			oGT_TABLAS.UPDATE(trs, "ASIENTOS_COSTOS_DESTINOS", Version, FechaVersion)
		End If

		' In the stock and treasury tables the column is named COMPROBANTE_NUMERO1 rather than
		' NUMERO1.
		If oGT_TABLAS.SELECT_VERSION(trs, "ASIENTOS_STOCK") < Version Then
			Using Command As New SqlCommand("ALTER TABLE ASIENTOS_STOCK ALTER COLUMN COMPROBANTE_NUMERO1 INT", trs.Connection, trs)
				Command.ExecuteNonQuery()
			End Using

			oGT_TABLAS.UPDATE(trs, "ASIENTOS_STOCK", Version, FechaVersion)
		End If

		' No block here has a Try, so a failing ALTER ends the method before UPDATE_VERSION and
		' the history row are written; what then happens to the earlier changes depends on how the
		' caller ends trs.
		If oGT_TABLAS.SELECT_VERSION(trs, "ASIENTOS_TESORERIA") < Version Then
			Using Command As New SqlCommand("ALTER TABLE ASIENTOS_TESORERIA ALTER COLUMN COMPROBANTE_NUMERO1 INT", trs.Connection, trs)
				Command.ExecuteNonQuery()
			End Using

			oGT_TABLAS.UPDATE(trs, "ASIENTOS_TESORERIA", Version, FechaVersion)
		End If

		If oGT_TABLAS.SELECT_VERSION(trs, "COMPRAS_FACTURAS") < Version Then
			Using Command As New SqlCommand("ALTER TABLE COMPRAS_FACTURAS ALTER COLUMN NUMERO1 INT", trs.Connection, trs)
				Command.ExecuteNonQuery()
			End Using

			oGT_TABLAS.UPDATE(trs, "COMPRAS_FACTURAS", Version, FechaVersion)
		End If

		' COMPRAS_ORDENES_COMPRA and COMPRAS_RECEPCION are checked separately, so one can be
		' altered while the other, already stamped, is skipped.
		If oGT_TABLAS.SELECT_VERSION(trs, "COMPRAS_ORDENES_COMPRA") < Version Then
			Using Command As New SqlCommand("ALTER TABLE COMPRAS_ORDENES_COMPRA ALTER COLUMN NUMERO1 INT", trs.Connection, trs)
				Command.ExecuteNonQuery()
			End Using

			oGT_TABLAS.UPDATE(trs, "COMPRAS_ORDENES_COMPRA", Version, FechaVersion)
		End If

		If oGT_TABLAS.SELECT_VERSION(trs, "COMPRAS_RECEPCION") < Version Then
			Using Command As New SqlCommand("ALTER TABLE COMPRAS_RECEPCION ALTER COLUMN NUMERO1 INT", trs.Connection, trs)
				Command.ExecuteNonQuery()
			End Using

			oGT_TABLAS.UPDATE(trs, "COMPRAS_RECEPCION", Version, FechaVersion)
		End If

		If oGT_TABLAS.SELECT_VERSION(trs, "DIARIO_TESORERIA") < Version Then
			Using Command As New SqlCommand("ALTER TABLE DIARIO_TESORERIA ALTER COLUMN COMPROBANTE_NUMERO1 INT", trs.Connection, trs)
				Command.ExecuteNonQuery()
			End Using

			oGT_TABLAS.UPDATE(trs, "DIARIO_TESORERIA", Version, FechaVersion)
		End If

		If oGT_TABLAS.SELECT_VERSION(trs, "ENVIANDO_ASIENTOS_TESORERIA") < Version Then
			Using Command As New SqlCommand("ALTER TABLE ENVIANDO_ASIENTOS_TESORERIA ALTER COLUMN COMPROBANTE_NUMERO1 INT", trs.Connection, trs)
				Command.ExecuteNonQuery()
			End Using

			oGT_TABLAS.UPDATE(trs, "ENVIANDO_ASIENTOS_TESORERIA", Version, FechaVersion)
		End If

		If oGT_TABLAS.SELECT_VERSION(trs, "ENVIANDO_FE") < Version Then
			Using Command As New SqlCommand("ALTER TABLE ENVIANDO_FE ALTER COLUMN NUMERO1 INT", trs.Connection, trs)
				Command.ExecuteNonQuery()
			End Using

			oGT_TABLAS.UPDATE(trs, "ENVIANDO_FE", Version, FechaVersion)
		End If

		If oGT_TABLAS.SELECT_VERSION(trs, "ENVIANDO_FE") < Version Then
			Using Command As New SqlCommand("ALTER TABLE ENVIANDO_FE ALTER COLUMN NUMERO1 INT", trs.Connection, trs)
				Command.ExecuteNonQuery()
			End Using

			oGT_TABLAS.UPDATE(trs, "ENVIANDO_FE", Version, FechaVersion)
		End If

		If oGT_TABLAS.SELECT_VERSION(trs, "ORDENES_PAGO") < Version Then
			Using Command As New SqlCommand("ALTER TABLE ORDENES_PAGO ALTER COLUMN NUMERO1 INT", trs.Connection, trs)
				Command.ExecuteNonQuery()
			End Using

			oGT_TABLAS.UPDATE(trs, "ORDENES_PAGO", Version, FechaVersion)
		End If

		' PRODUCCION_INFORMADA uses NUMERO1_COMPROBANTE, like ASIENTOS_COSTOS_CONCEPTOS.
		If oGT_TABLAS.SELECT_VERSION(trs, "PRODUCCION_INFORMADA") < Version Then
			Using Command As New SqlCommand("ALTER TABLE PRODUCCION_INFORMADA ALTER COLUMN NUMERO1_COMPROBANTE INT", trs.Connection, trs)
				Command.ExecuteNonQuery()
			End Using

			oGT_TABLAS.UPDATE(trs, "PRODUCCION_INFORMADA", Version, FechaVersion)
		End If

		If oGT_TABLAS.SELECT_VERSION(trs, "PUNTOS_VENTAS_CIERRES_Z") < Version Then
			Using Command As New SqlCommand("ALTER TABLE PUNTOS_VENTAS_CIERRES_Z ALTER COLUMN NUMERO1 INT", trs.Connection, trs)
				Command.ExecuteNonQuery()
			End Using

			oGT_TABLAS.UPDATE(trs, "PUNTOS_VENTAS_CIERRES_Z", Version, FechaVersion)
		End If

		If oGT_TABLAS.SELECT_VERSION(trs, "RECHAZADOS_FE") < Version Then
			Using Command As New SqlCommand("ALTER TABLE RECHAZADOS_FE ALTER COLUMN NUMERO1 INT", trs.Connection, trs)
				Command.ExecuteNonQuery()
			End Using

			oGT_TABLAS.UPDATE(trs, "RECHAZADOS_FE", Version, FechaVersion)
		End If

		If oGT_TABLAS.SELECT_VERSION(trs, "RECIBOS") < Version Then
			Using Command As New SqlCommand("ALTER TABLE RECIBOS ALTER COLUMN NUMERO1 INT", trs.Connection, trs)
				Command.ExecuteNonQuery()
			End Using

			oGT_TABLAS.UPDATE(trs, "RECIBOS", Version, FechaVersion)
		End If

		If oGT_TABLAS.SELECT_VERSION(trs, "VENTAS_CANCELADAS") < Version Then
			' SQL Server will not alter a column that an index depends on, so the index is dropped
			' first, the column widened, and the index rebuilt.
			Using Command As New SqlCommand("DROP INDEX IX_VENTAS_CANCELADAS_NUMERO1_TIPO_COMPROBANTE_NUMERO2 ON VENTAS_CANCELADAS", trs.Connection, trs)
				Command.ExecuteNonQuery()
			End Using

			Using Command As New SqlCommand("ALTER TABLE VENTAS_CANCELADAS ALTER COLUMN NUMERO1 INT", trs.Connection, trs)
				Command.ExecuteNonQuery()
			End Using

			' Dropping and creating in the same transaction means a rollback also restores the
			' original index.
			Using Command As New SqlCommand("CREATE INDEX IX_VENTAS_CANCELADAS_NUMERO1_TIPO_COMPROBANTE_NUMERO2 ON VENTAS_CANCELADAS (REGISTRO_CUIT, NUMERO1, TIPO_COMPROBANTE, NUMERO2)", trs.Connection, trs)
				Command.ExecuteNonQuery()
			End Using

			oGT_TABLAS.UPDATE(trs, "VENTAS_CANCELADAS", Version, FechaVersion)
		End If

		' VENTAS_FACTURAS was stamped 1065 by the backfill step, so it is altered here on a
		' database coming from that step.
		If oGT_TABLAS.SELECT_VERSION(trs, "VENTAS_FACTURAS") < Version Then
			Using Command As New SqlCommand("ALTER TABLE VENTAS_FACTURAS ALTER COLUMN NUMERO1 INT", trs.Connection, trs)
				Command.ExecuteNonQuery()
			End Using

			oGT_TABLAS.UPDATE(trs, "VENTAS_FACTURAS", Version, FechaVersion)
		End If

		If oGT_TABLAS.SELECT_VERSION(trs, "VENTAS_PEDIDOS") < Version Then
			Using Command As New SqlCommand("ALTER TABLE VENTAS_PEDIDOS ALTER COLUMN NUMERO1 INT", trs.Connection, trs)
				Command.ExecuteNonQuery()
			End Using

			oGT_TABLAS.UPDATE(trs, "VENTAS_PEDIDOS", Version, FechaVersion)
		End If

		If oGT_TABLAS.SELECT_VERSION(trs, "VENTAS_PRESUPUESTOS") < Version Then
			Using Command As New SqlCommand("ALTER TABLE VENTAS_PRESUPUESTOS ALTER COLUMN NUMERO1 INT", trs.Connection, trs)
				Command.ExecuteNonQuery()
			End Using

			oGT_TABLAS.UPDATE(trs, "VENTAS_PRESUPUESTOS", Version, FechaVersion)
		End If

		' VENTAS_REMITOS, stamped 1068 when NUMERO_UNIDAD_NEGOCIO was added, is altered now; its
		' NUMERO1 is the column that step matched against TABLA_PUNTOS_VENTA.NUMERO.
		If oGT_TABLAS.SELECT_VERSION(trs, "VENTAS_REMITOS") < Version Then
			Using Command As New SqlCommand("ALTER TABLE VENTAS_REMITOS ALTER COLUMN NUMERO1 INT", trs.Connection, trs)
				Command.ExecuteNonQuery()
			End Using

			oGT_TABLAS.UPDATE(trs, "VENTAS_REMITOS", Version, FechaVersion)
		End If

		'siempre al final
		oVERSION.UPDATE_VERSION(trs, Version, FechaVersion)
        oVERSION.INSERT_HISTORIAL_VERSION(trs, Version, Application.ProductVersion, FechaVersion, Descripcion)

    End Sub

End Module

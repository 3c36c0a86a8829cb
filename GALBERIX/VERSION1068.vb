' Adds NUMERO_UNIDAD_NEGOCIO to VENTAS_REMITOS and fills it, along with missing
' NUMERO_ESTABLECIMIENTO values, from the matching point of sale, widens DESCRIPCION_COMPROBANTE
' in ASIENTOS_COSTOS_DESTINOS to 160 characters, then records version 1068.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT

Module VERSION1068

    Public Sub ActualizaVersionBase1068(ByVal trs As SqlTransaction)

        Dim Version As Integer = 1068
		Dim FechaVersion As Date = #10/9/2018#
		Dim Descripcion As String = ""

		If oGT_TABLAS.SELECT_VERSION(trs, "VENTAS_REMITOS") < Version Then
			Using Command As New SqlCommand("ALTER TABLE VENTAS_REMITOS ADD NUMERO_UNIDAD_NEGOCIO TINYINT", trs.Connection, trs)
				Command.ExecuteNonQuery()
			End Using

			' Matches each remito to the TABLA_PUNTOS_VENTA row with the same REGISTRO_CUIT and a
			' NUMERO equal to the remito's NUMERO1; a remito with no match gets NULL, and more
			' than one match makes the statement fail.
			Using Command As New SqlCommand("UPDATE VENTAS_REMITOS SET NUMERO_UNIDAD_NEGOCIO = (SELECT NUMERO_UNIDAD_NEGOCIO FROM TABLA_PUNTOS_VENTA WHERE TABLA_PUNTOS_VENTA.REGISTRO_CUIT = VENTAS_REMITOS.REGISTRO_CUIT AND TABLA_PUNTOS_VENTA.NUMERO = VENTAS_REMITOS.NUMERO1)", trs.Connection, trs)
				Command.ExecuteNonQuery()
			End Using

			' Only remitos whose NUMERO_ESTABLECIMIENTO is 0 are refilled; a remito that already
			' has, say, 2 keeps it.
			Using Command As New SqlCommand("UPDATE VENTAS_REMITOS SET NUMERO_ESTABLECIMIENTO = (SELECT NUMERO_ESTABLECIMIENTO FROM TABLA_PUNTOS_VENTA WHERE TABLA_PUNTOS_VENTA.REGISTRO_CUIT = VENTAS_REMITOS.REGISTRO_CUIT AND TABLA_PUNTOS_VENTA.NUMERO = VENTAS_REMITOS.NUMERO1) WHERE NUMERO_ESTABLECIMIENTO = 0", trs.Connection, trs)
				Command.ExecuteNonQuery()
			End Using

			oGT_TABLAS.UPDATE(trs, "VENTAS_REMITOS", Version, FechaVersion)
		End If

		If oGT_TABLAS.SELECT_VERSION(trs, "ASIENTOS_COSTOS_DESTINOS") < Version Then
			Using Command As New SqlCommand("ALTER TABLE ASIENTOS_COSTOS_DESTINOS ALTER COLUMN DESCRIPCION_COMPROBANTE NVARCHAR(160)", trs.Connection, trs)
				Command.ExecuteNonQuery()
			End Using

			oGT_TABLAS.UPDATE(trs, "ASIENTOS_COSTOS_DESTINOS", Version, FechaVersion)
		End If

		'siempre al final
		oVERSION.UPDATE_VERSION(trs, Version, FechaVersion)
		oVERSION.INSERT_HISTORIAL_VERSION(trs, Version, Application.ProductVersion, FechaVersion, Descripcion)

    End Sub

End Module

''' <summary>
''' Loops between a filter dialog and a results dialog. Each round loads vales de compra for the
''' current REGISTRO_CUIT plus the filter's WHERE text, sorted by NOMBRE. Picking a row returns its
''' registro, cancelling the results reopens the filter, and cancelling the filter returns 0.
''' </summary>
Public Class oBuscar_tesoreria_vales_compra
	Public Shared Function Buscar() As Long

		Dim sql As String
		Dim dt As DataTable
		Dim bs As BindingSource
		Dim salir As Boolean = False
		Const campo_orden As String = "NOMBRE"

		Do

			With frmBuscar_tesoreria_vales_compra1
				.ShowDialog()
				If Not .CANCELADO Then

					Using d As New SqlClient.SqlConnection(Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
						d.Open()


						sql = Fenix_Datos_GT.oVALES_COMPRA.SQL + " WHERE REGISTRO_CUIT = " & Fenix_Datos_GT.mDB.REGISTRO_CUIT & " AND " +
						.PARAMETRO_WHERE

						Using da As New SqlClient.SqlDataAdapter(sql, d)

							dt = New DataTable
							da.Fill(dt)

							With frmBuscar_tesoreria_vales_compra2
								bs = New BindingSource
								bs.DataSource = dt
								bs.Sort = campo_orden
								.dg.AutoGenerateColumns = False
								.dg.DataSource = bs

								.ShowDialog()

								If Not .cancelado Then
									Buscar = .registro
									salir = True
								End If

								' Disposing the default instance gives the next round a fresh
								' form, with cancelado back to True.
								.Dispose()
							End With


						End Using

					End Using

				Else
					salir = True
					Buscar = 0
				End If

			End With

		Loop While Not salir


		frmBuscar_tesoreria_vales_compra1.Dispose()



	End Function
End Class

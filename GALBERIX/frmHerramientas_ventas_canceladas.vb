' Shows the cancelled sales stored for the current REGISTRO_CUIT in a grid, reading them from SQL
' Server by adding WHERE clauses to oVENTAS_CANCELADAS.SQL. The constructor loads every matching
' row into dtREGISTROS and binds it to the grid through bsRegistros. Each filter menu item then
' clears that same table and refills it for one date range. Every load ends in TOTALIZA, which
' puts the row count in the status bar.
Imports Fenix_Datos_GT
Imports ZenlaNix

Public Class frmHerramientas_ventas_canceladas
	''' <summary>
	''' Shared by the constructor and every filter. The constructor swaps in a keyed clone, and the
	''' filters then fill that instance in place, so the binding set up in the constructor stays
	''' valid.
	''' </summary>
	Dim dtREGISTROS As New DataTable
	''' <summary>
	''' Sits between dtREGISTROS and the grid. Its Sort also applies after each filter refill, so
	''' the grid order comes from this Sort rather than from the query's ORDER BY.
	''' </summary>
	Dim bsRegistros As New BindingSource

#Region "EVENTOS"
	Public Sub New()
		' Llamada al Diseñador de Windows Forms.
		InitializeComponent()

		' Only members of the SUPERVISORES group see the creation date, modification date and user
		' columns.
		If oSEGURIDAD_USUARIOS_GRUPOS.EXISTE(mDB.USUARIO, "SUPERVISORES") Then
			dgcF_alta.Visible = True
			dgcF_modi.Visible = True
			dgcUsuario.Visible = True
		Else
			dgcF_alta.Visible = False
			dgcF_modi.Visible = False
			dgcUsuario.Visible = False
		End If

		' In MDI mode the form sits at the parent's origin. Otherwise it takes the fixed window
		' size and opens 110 pixels below the menu form.
		If oConfiguracionLocal.INTERFAZ_MDI Then
			Me.Top = 0
			Me.Left = 0
			If oConfiguracionLocal.FORMS_MAXIMIZED Then Me.WindowState = FormWindowState.Maximized
		Else
			Me.Height = mCONSTANTES._HEIGHT_VENTANA
			Me.Width = mCONSTANTES._WIDTH_VENTANA
			Me.Top = My.Forms.frmMenu.Top + 110
			Me.Left = My.Forms.frmMenu.Left
		End If

		' The flag is written into the SQL as a literal. When it is off, the test becomes "0 = 1",
		' so only rows with TIPO_COMPROBANTE other than 1001 pass; when it is on, "1 = 1" lets
		' every row through.
		Dim sSql As String = oVENTAS_CANCELADAS.SQL & " WHERE VENTAS_CANCELADAS.REGISTRO_CUIT = @REGISTRO_CUIT" &
			" AND (VENTAS_CANCELADAS.TIPO_COMPROBANTE <> " & 1001 & " OR " & IIf(PUBLIC_FLAG_COMPROBANTES_1001, 1, 0).ToString & " = 1)" &
			" ORDER BY VENTAS_CANCELADAS.F_ALTA, VENTAS_CANCELADAS.NUMERO1, VENTAS_CANCELADAS.TIPO_COMPROBANTE, VENTAS_CANCELADAS.NUMERO2"

		Using da As New SqlClient.SqlDataAdapter(sSql, mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
			da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
			dtREGISTROS.Rows.Clear()
			Dim dtTMP As New DataTable
			da.Fill(dtTMP)
			' Clone copies only the schema. The key is set on the empty table, and Merge then adds
			' the rows, so rows that share NUMERO_LOCAL and REGISTRO collapse into one row.
			dtREGISTROS = dtTMP.Clone()

			dtREGISTROS.PrimaryKey = New DataColumn() {dtREGISTROS.Columns("NUMERO_LOCAL"), dtREGISTROS.Columns("REGISTRO")}
			dtREGISTROS.Merge(dtTMP)
			bsRegistros.DataSource = dtREGISTROS
			' The sort uses DESCRIPCION_TIPO_COMPROBANTE, so within a number the grid orders by
			' description, while the SQL orders by the numeric type.
			bsRegistros.Sort = "F_ALTA, NUMERO1, DESCRIPCION_TIPO_COMPROBANTE, NUMERO2"

			' With automatic columns off, only the columns defined on the grid are shown,
			' including the three supervisor columns toggled above.
			dg.AutoGenerateColumns = False
			dg.DataSource = bsRegistros
		End Using

		TOTALIZA()
	End Sub

	Private Sub TOTALIZA()
		' Counts the rows exposed by the binding source, which are the rows of the current load.
		RegistrosToolStripStatusLabel.Text = bsRegistros.Count.ToString
	End Sub

	Private Sub SalirToolStripButton_Click(sender As Object, e As EventArgs) Handles SalirToolStripButton.Click
		Me.Close()
	End Sub

	Private Sub frmHerramientas_ventas_canceladas_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
		If e.KeyCode = Keys.Escape Then SalirToolStripButton_Click(sender, e)
	End Sub

	Private Sub FiltroHoyToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FiltroHoyToolStripMenuItem.Click
		FiltroHoy()
		' Among the filters, only this one warns when the result is empty.
		If dg.Rows.Count = 0 Then MessageBox.Show("No se encontraron registros.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
	End Sub

	Private Sub FiltroHoy()
		Using cn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
			cn.Open()

			' CONVERT(DATE, ...) drops the time of F_ALTA, so a row created at any hour today
			' equals @FECHA.
			Dim sSql As String = oVENTAS_CANCELADAS.SQL & " WHERE VENTAS_CANCELADAS.REGISTRO_CUIT = @REGISTRO_CUIT" &
					" AND CONVERT(DATE, VENTAS_CANCELADAS.F_ALTA) = @FECHA" &
					" AND (VENTAS_CANCELADAS.TIPO_COMPROBANTE <> " & 1001 & " OR " & IIf(PUBLIC_FLAG_COMPROBANTES_1001, 1, 0).ToString & " = 1)" &
					" ORDER BY CONVERT(DATE, VENTAS_CANCELADAS.F_ALTA), VENTAS_CANCELADAS.NUMERO1, VENTAS_CANCELADAS.TIPO_COMPROBANTE, VENTAS_CANCELADAS.NUMERO2"

			Using da As New SqlClient.SqlDataAdapter(sSql, cn)
				da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
				da.SelectCommand.Parameters.Add("@FECHA", SqlDbType.Date).Value = Date.Today
				dtREGISTROS.Rows.Clear()
				da.Fill(dtREGISTROS)

				TOTALIZA()
			End Using
		End Using
	End Sub

	Private Sub FiltroEstaSemanaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FiltroEstaSemanaToolStripMenuItem.Click
		dtREGISTROS.Rows.Clear()

		Dim sSql As String = oVENTAS_CANCELADAS.SQL & " WHERE VENTAS_CANCELADAS.REGISTRO_CUIT = @REGISTRO_CUIT" &
				" AND CONVERT(DATE, VENTAS_CANCELADAS.F_ALTA) >= @DESDE" &
				" AND CONVERT(DATE, VENTAS_CANCELADAS.F_ALTA) <= @HASTA" &
				" AND (VENTAS_CANCELADAS.TIPO_COMPROBANTE <> " & 1001 & " OR " & IIf(PUBLIC_FLAG_COMPROBANTES_1001, 1, 0).ToString & " = 1)" &
				" ORDER BY CONVERT(DATE, VENTAS_CANCELADAS.F_ALTA), VENTAS_CANCELADAS.NUMERO1, VENTAS_CANCELADAS.TIPO_COMPROBANTE, VENTAS_CANCELADAS.NUMERO2"

		Using da As New SqlClient.SqlDataAdapter(sSql, mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
			da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
			' DayOfWeek counts from Sunday = 0, so the week starts on Sunday. A day of zero or
			' less rolls back into the previous month: on Tuesday the 2nd, 2 - 2 = 0 gives the
			' last day of the previous month, which is that Sunday.
			da.SelectCommand.Parameters.Add("@DESDE", SqlDbType.Date).Value = DateSerial(Date.Today.Year, Date.Today.Month, Date.Today.Day - Date.Today.DayOfWeek)
			' HASTA is DESDE plus 6. For Wednesday the 10th, DESDE is Sunday the 7th and HASTA is
			' Saturday the 13th, both included by "<=".
			da.SelectCommand.Parameters.Add("@HASTA", SqlDbType.Date).Value = DateSerial(Date.Today.Year, Date.Today.Month, Date.Today.Day - Date.Today.DayOfWeek + 6)
			dtREGISTROS.Rows.Clear()
			da.Fill(dtREGISTROS)

			TOTALIZA()
		End Using
	End Sub

	Private Sub FiltroEsteMesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FiltroEsteMesToolStripMenuItem.Click
		dtREGISTROS.Rows.Clear()

		Dim sSql As String = oVENTAS_CANCELADAS.SQL & " WHERE VENTAS_CANCELADAS.REGISTRO_CUIT = @REGISTRO_CUIT" &
				" AND CONVERT(DATE, VENTAS_CANCELADAS.F_ALTA) >= @DESDE" &
				" AND CONVERT(DATE, VENTAS_CANCELADAS.F_ALTA) <= @HASTA" &
				" AND (VENTAS_CANCELADAS.TIPO_COMPROBANTE <> " & 1001 & " OR " & IIf(PUBLIC_FLAG_COMPROBANTES_1001, 1, 0).ToString & " = 1)" &
				" ORDER BY CONVERT(DATE, VENTAS_CANCELADAS.F_ALTA), VENTAS_CANCELADAS.NUMERO1, VENTAS_CANCELADAS.TIPO_COMPROBANTE, VENTAS_CANCELADAS.NUMERO2"

		Using da As New SqlClient.SqlDataAdapter(sSql, mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
			da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
			' The month runs from day 1 to the day computed on the next line.
			da.SelectCommand.Parameters.Add("@DESDE", SqlDbType.Date).Value = DateSerial(Date.Today.Year, Date.Today.Month, 1)
			' Day 0 of the next month is the last day of this month; in a leap year February gives
			' the 29th. In December, month 13 rolls into January, and day 0 of it is December 31.
			da.SelectCommand.Parameters.Add("@HASTA", SqlDbType.Date).Value = DateSerial(Date.Today.Year, Date.Today.Month + 1, 0)
			dtREGISTROS.Rows.Clear()
			da.Fill(dtREGISTROS)

			TOTALIZA()
		End Using
	End Sub

	Private Sub FiltroEsteAñoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FiltroEsteAñoToolStripMenuItem.Click
		dtREGISTROS.Rows.Clear()

		Dim sSql As String = oVENTAS_CANCELADAS.SQL & " WHERE VENTAS_CANCELADAS.REGISTRO_CUIT = @REGISTRO_CUIT" &
				" AND CONVERT(DATE, VENTAS_CANCELADAS.F_ALTA) >= @DESDE" &
				" AND CONVERT(DATE, VENTAS_CANCELADAS.F_ALTA) <= @HASTA" &
				" AND (VENTAS_CANCELADAS.TIPO_COMPROBANTE <> " & 1001 & " OR " & IIf(PUBLIC_FLAG_COMPROBANTES_1001, 1, 0).ToString & " = 1)" &
				" ORDER BY CONVERT(DATE, VENTAS_CANCELADAS.F_ALTA), VENTAS_CANCELADAS.NUMERO1, VENTAS_CANCELADAS.TIPO_COMPROBANTE, VENTAS_CANCELADAS.NUMERO2"

		Using da As New SqlClient.SqlDataAdapter(sSql, mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
			da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
			' Covers the whole calendar year of today, January 1 through December 31 inclusive.
			da.SelectCommand.Parameters.Add("@DESDE", SqlDbType.Date).Value = DateSerial(Date.Today.Year, 1, 1)
			da.SelectCommand.Parameters.Add("@HASTA", SqlDbType.Date).Value = DateSerial(Date.Today.Year, 12, 31)
			dtREGISTROS.Rows.Clear()
			da.Fill(dtREGISTROS)

			TOTALIZA()
		End Using
	End Sub

	Private Sub BuscarElMesPasadoToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles BuscarElMesPasadoToolStripMenuItem1.Click
		dtREGISTROS.Rows.Clear()

		Dim sSql As String = oVENTAS_CANCELADAS.SQL & " WHERE VENTAS_CANCELADAS.REGISTRO_CUIT = @REGISTRO_CUIT" &
				" AND CONVERT(DATE, VENTAS_CANCELADAS.F_ALTA) >= @DESDE" &
				" AND CONVERT(DATE, VENTAS_CANCELADAS.F_ALTA) <= @HASTA" &
				" AND (VENTAS_CANCELADAS.TIPO_COMPROBANTE <> " & 1001 & " OR " & IIf(PUBLIC_FLAG_COMPROBANTES_1001, 1, 0).ToString & " = 1)" &
				" ORDER BY CONVERT(DATE, VENTAS_CANCELADAS.F_ALTA), VENTAS_CANCELADAS.NUMERO1, VENTAS_CANCELADAS.TIPO_COMPROBANTE, VENTAS_CANCELADAS.NUMERO2"

		Using da As New SqlClient.SqlDataAdapter(sSql, mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
			da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
			' In January, Month - 1 is 0, which DateSerial rolls back to December of the previous
			' year.
			da.SelectCommand.Parameters.Add("@DESDE", SqlDbType.Date).Value = DateSerial(Date.Today.Year, Date.Today.Month - 1, 1)
			' Day 0 of the current month is the last day of the previous month, so the range
			' covers all of last month.
			da.SelectCommand.Parameters.Add("@HASTA", SqlDbType.Date).Value = DateSerial(Date.Today.Year, Date.Today.Month, 0)
			dtREGISTROS.Rows.Clear()
			da.Fill(dtREGISTROS)

			TOTALIZA()
		End Using
	End Sub
#End Region


End Class

' Loads the sales invoices of the current REGISTRO_CUIT into dtREGISTROS, which bsREGISTROS binds
' to the grid dg, and reloads it from menu filters for today, this week, this month, last month,
' this year or a condition built in a search dialog. Every load clears dtREGISTROS, fills it from
' oVENTAS_FACTURAS.SQL plus a WHERE clause and then calls TOTALIZA, so the total boxes match the
' new rows. The startup load also sets the table key, the sort and the grid binding that all later
' filters reuse. Keyboard shortcuts open the commission dialog or start a new type 1001 voucher,
' and the print button sends the selected invoice to a chosen printer.
Imports GALBERIX.Firmar_Archivos.GeneraFacturaElectronica
Imports CrystalDecisions.CrystalReports.Engine
Imports GALBERIX.Generales
Imports GALBERIX.DataSetReportes
Imports Fenix_Generacion_Factuas_Borrador_GT.FacturasBorradorGT
Imports Fenix_Datos_GT.TiposFelEsValido
Imports Fenix_Datos_GT
Imports ZenlaNix

Partial Public Class frmMovimientos_ventas_facturacion
    Inherits System.Windows.Forms.Form


    Private Sub frmMovimientos_ventas_facturas_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' CONVERT(DATE, ...) on both sides compares only the calendar day, so a FECHA that carries
        ' a time of day still matches today. The type 1001 and HOJA tests here are repeated in
        ' every filter below.
        Dim strSQL As String = oVENTAS_FACTURAS.SQL & " WHERE VENTAS_FACTURAS.REGISTRO_CUIT = @REGISTRO_CUIT AND (VENTAS_FACTURAS.TIPO_COMPROBANTE <> " & TiposComprobanteENUM._1001_COMPROBANTE_INTERNO_COMPRAS_SIMPLIFICADAS & " OR " & IIf(PUBLIC_FLAG_COMPROBANTES_1001, 1, 0).ToString & " = 1) AND CONVERT(DATE, VENTAS_FACTURAS.FECHA) = CONVERT(DATE, @FECHA) AND VENTAS_FACTURAS.HOJA = 1 ORDER BY VENTAS_FACTURAS.FECHA, VENTAS_FACTURAS.NUMERO1, VENTAS_FACTURAS.TIPO_COMPROBANTE, VENTAS_FACTURAS.NUMERO2"

        Using da As New SqlClient.SqlDataAdapter(strSQL, CADENA_CONEXION_SQLSERVER)
            da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
            da.SelectCommand.Parameters.AddWithValue("@FECHA", Date.Today)

            dtREGISTROS.Rows.Clear()
            da.Fill(dtREGISTROS)
            ' The key pairs NUMERO_LOCAL with REGISTRO, the same pair every handler reads from the
            ' selected row. It is set after the first Fill and stays on dtREGISTROS for every
            ' later fill.
            dtREGISTROS.PrimaryKey = New DataColumn() {dtREGISTROS.Columns.Item("NUMERO_LOCAL"), dtREGISTROS.Columns.Item("REGISTRO")}

            bsREGISTROS.DataSource = dtREGISTROS
            ' This sort stays on the binding source, so the grid always shows rows by F_ALTA,
            ' whatever ORDER BY the query used.
            bsREGISTROS.Sort = "F_ALTA"

            ' With AutoGenerateColumns off, only the columns defined on dg appear. Handlers read
            ' cells by the names of dgcNumero_local and dgcRegistro, so those columns must stay.
            dg.AutoGenerateColumns = False
            dg.DataSource = bsREGISTROS
        End Using

        ' TOTALIZA runs after the binding is in place because it counts the grid's rows as well as
        ' summing the table.
        TOTALIZA()

        ' In MDI mode the form is pinned to the top-left corner. Otherwise it takes the stored
        ' window size and sits 110 pixels below the top of frmMenu.
        If oConfiguracionLocal.INTERFAZ_MDI Then
            Me.Top = 0
            Me.Left = 0
            If oConfiguracionLocal.FORMS_MAXIMIZED Then
                WindowState = FormWindowState.Maximized
            End If
        Else
            Me.Height = _HEIGHT_VENTANA
            Me.Width = _WIDTH_VENTANA

            Me.Top = frmMenu.Top + 110
            Me.Left = frmMenu.Left
        End If

        ' This stores the grid's view under the name "DEFAULT" on every load. That is the same
        ' name the predetermined-view menu passes to RestablecerVista.
        GuardarVista(dg, NOMBRE_VISTA, "DEFAULT")

    End Sub


    ''' <summary>
    ''' Without Ctrl, F11 opens the commission dialog. With Ctrl, F1 starts a new type 1001 voucher.
    ''' KeyValue equals the key code without modifiers, so comparing it with Keys.F1 works while
    ''' Ctrl is held.
    ''' </summary>
    Private Sub frmMovimientos_ventas_facturacion_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If Not e.Control Then
            Select Case e.KeyCode
                Case System.Windows.Forms.Keys.F11
                    LiquidaciónDeComisiónPorVentaToolStripMenuItem_Click(sender, e)
            End Select
        Else
            Select Case e.KeyValue
                Case Keys.F1
                    ' The reference fields are reset before Nuevo runs. NUMERO_LOCAL_FACTURA
                    ' becomes 0 and the others become Integer.MinValue, the value the commission
                    ' code also treats as no record.
                    oMovimientosVentasFacturacion.NUMERO_LOCAL_FACTURA = 0
                    oMovimientosVentasFacturacion.REGISTRO_FACTURA = Integer.MinValue
                    oMovimientosVentasFacturacion.REFERENCIA_REGISTRO_PEDIDO = Integer.MinValue

                    oMovimientosVentasFacturacion.REFERENCIA_NUMERO_LOCAL_PRESUPUESTO = Integer.MinValue
                    oMovimientosVentasFacturacion.REFERENCIA_REGISTRO_PRESUPUESTO = Integer.MinValue

                    oMovimientosVentasFacturacion.Nuevo(TiposComprobanteENUM._1001_COMPROBANTE_INTERNO_COMPRAS_SIMPLIFICADAS)

            End Select

        End If
    End Sub


    Private Sub cmdSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSalir.Click
        Me.Close()
    End Sub

    Private Sub SalirToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalirToolStripButton.Click
        Call cmdSalir_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Only today's rows are reloaded here. Clearing txtBuscar and the empty-result message are
    ''' left to the caller.
    ''' </summary>
    Private Sub FiltroHoy()
        Using cn As New SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER)
            cn.Open()

            ' Unlike the startup query, the date is inlined as a yyyyMMdd literal, which SQL
            ' Server reads the same under any language setting. FECHA is compared by plain
            ' equality instead of through CONVERT(DATE).
            Dim strSQL As String = oVENTAS_FACTURAS.SQL & " WHERE VENTAS_FACTURAS.REGISTRO_CUIT = @REGISTRO_CUIT AND (VENTAS_FACTURAS.TIPO_COMPROBANTE <> " & TiposComprobanteENUM._1001_COMPROBANTE_INTERNO_COMPRAS_SIMPLIFICADAS & " OR " & IIf(PUBLIC_FLAG_COMPROBANTES_1001, 1, 0).ToString & " = 1) AND VENTAS_FACTURAS.FECHA = '" & Format(Date.Today, "yyyyMMdd") & "' AND VENTAS_FACTURAS.HOJA = 1 ORDER BY VENTAS_FACTURAS.FECHA, VENTAS_FACTURAS.NUMERO1, VENTAS_FACTURAS.TIPO_COMPROBANTE, VENTAS_FACTURAS.NUMERO2"

            Using da As New SqlClient.SqlDataAdapter(strSQL, cn)
                da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)

                dtREGISTROS.Rows.Clear()
                da.Fill(dtREGISTROS)
                TOTALIZA()

            End Using
        End Using
    End Sub

    Private Sub FiltroHoyToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FiltroHoyToolStripMenuItem.Click
        txtBuscar.Text = ""
        FiltroHoy()
        ' dg.Rows counts rows after the binding source's filter, so this check reflects what the
        ' user actually sees.
        If dg.Rows.Count = 0 Then
            MessageBox.Show("No se encontraron registros.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    Private Sub FiltroEstaSemanaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FiltroEstaSemanaToolStripMenuItem.Click
        txtBuscar.Text = ""
        dtREGISTROS.Rows.Clear()
        Using cn As New SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER)
            cn.Open()
            ' The week runs Sunday to Saturday because DayOfWeek is 0 on Sunday. DateSerial rolls
            ' day numbers outside the month into the neighbouring month. Example: on Wednesday the
            ' 3rd, DayOfWeek is 3 and the start day is 0, which becomes the last day of the
            ' previous month; the end day is 6.
            Dim strSQL As String = oVENTAS_FACTURAS.SQL & " WHERE VENTAS_FACTURAS.REGISTRO_CUIT = " & REGISTRO_CUIT & " AND (VENTAS_FACTURAS.TIPO_COMPROBANTE <> " & TiposComprobanteENUM._1001_COMPROBANTE_INTERNO_COMPRAS_SIMPLIFICADAS & " OR " & IIf(PUBLIC_FLAG_COMPROBANTES_1001, 1, 0).ToString & " = 1) AND CAST(VENTAS_FACTURAS.FECHA AS DATE) >= '" & Format(DateSerial(Date.Today.Year, Date.Today.Month, Date.Today.Day - Date.Today.DayOfWeek), "yyyyMMdd") & "' AND CAST(VENTAS_FACTURAS.FECHA AS DATE) <= '" & Format(DateSerial(Date.Today.Year, Date.Today.Month, Date.Today.Day - Date.Today.DayOfWeek + 6), "yyyyMMdd") & "' AND VENTAS_FACTURAS.HOJA = 1 ORDER BY VENTAS_FACTURAS.FECHA, VENTAS_FACTURAS.NUMERO1, VENTAS_FACTURAS.TIPO_COMPROBANTE, VENTAS_FACTURAS.NUMERO2"
            Using da As New SqlClient.SqlDataAdapter(strSQL, cn)
                dtREGISTROS.Rows.Clear()
                da.Fill(dtREGISTROS)
                TOTALIZA()
                If dg.Rows.Count = 0 Then
                    MessageBox.Show("No se encontraron registros.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            End Using
        End Using
    End Sub

    Private Sub FiltroEsteMesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FiltroEsteMesToolStripMenuItem.Click
        txtBuscar.Text = ""
        dtREGISTROS.Rows.Clear()
        Cursor = Cursors.WaitCursor
        Using cn As New SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER)
            cn.Open()
            ' Day 0 of the next month is the last day of this one. Example: in month 12,
            ' DateSerial(Year, 13, 0) rolls over to 31 December of the same year.
            Dim strSQL As String = oVENTAS_FACTURAS.SQL & " WHERE VENTAS_FACTURAS.REGISTRO_CUIT = " & REGISTRO_CUIT & " AND (VENTAS_FACTURAS.TIPO_COMPROBANTE <> " & TiposComprobanteENUM._1001_COMPROBANTE_INTERNO_COMPRAS_SIMPLIFICADAS & " OR " & IIf(PUBLIC_FLAG_COMPROBANTES_1001, 1, 0).ToString & " = 1) AND CAST(VENTAS_FACTURAS.FECHA AS DATE) >= '" & Format(DateSerial(Date.Today.Year, Date.Today.Month, 1), "yyyyMMdd") & "' AND CAST(VENTAS_FACTURAS.FECHA AS DATE) <= '" & Format(DateSerial(Date.Today.Year, Date.Today.Month + 1, 0), "yyyyMMdd") & "' AND VENTAS_FACTURAS.HOJA = 1 ORDER BY VENTAS_FACTURAS.FECHA, VENTAS_FACTURAS.NUMERO1, VENTAS_FACTURAS.TIPO_COMPROBANTE, VENTAS_FACTURAS.NUMERO2"
            Using da As New SqlClient.SqlDataAdapter(strSQL, cn)
                dtREGISTROS.Rows.Clear()
                da.Fill(dtREGISTROS)
                TOTALIZA()
                If dg.Rows.Count = 0 Then
                    MessageBox.Show("No se encontraron registros.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            End Using
        End Using
        ' The wait cursor is used only by this filter and is restored after both Using blocks
        ' close.
        Cursor = Cursors.Default

    End Sub

    Private Sub BuscarElMesPasadoToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BuscarElMesPasadoToolStripMenuItem1.Click
        txtBuscar.Text = ""
        dtREGISTROS.Rows.Clear()
        Using cn As New SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER)
            cn.Open()
            ' Month - 1 rolls back a year in January: DateSerial(Year, 0, 1) is 1 December of the
            ' previous year. Day 0 of the current month is the last day of the previous month.
            Dim strSQL As String = oVENTAS_FACTURAS.SQL & " WHERE VENTAS_FACTURAS.REGISTRO_CUIT = " & REGISTRO_CUIT & " AND (VENTAS_FACTURAS.TIPO_COMPROBANTE <> " & TiposComprobanteENUM._1001_COMPROBANTE_INTERNO_COMPRAS_SIMPLIFICADAS & " OR " & IIf(PUBLIC_FLAG_COMPROBANTES_1001, 1, 0).ToString & " = 1) AND CAST(VENTAS_FACTURAS.FECHA AS DATE) >= '" & Format(DateSerial(Date.Today.Year, Date.Today.Month - 1, 1), "yyyyMMdd") & "' AND CAST(VENTAS_FACTURAS.FECHA AS DATE) <= '" & Format(DateSerial(Date.Today.Year, Date.Today.Month, 0), "yyyyMMdd") & "' AND VENTAS_FACTURAS.HOJA = 1 ORDER BY VENTAS_FACTURAS.FECHA, VENTAS_FACTURAS.NUMERO1, VENTAS_FACTURAS.TIPO_COMPROBANTE, VENTAS_FACTURAS.NUMERO2"
            Using da As New SqlClient.SqlDataAdapter(strSQL, cn)
                dtREGISTROS.Rows.Clear()
                da.Fill(dtREGISTROS)
                TOTALIZA()
                If dg.Rows.Count = 0 Then
                    MessageBox.Show("No se encontraron registros.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            End Using
        End Using
    End Sub

    Private Sub FiltroEsteAñoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FiltroEsteAñoToolStripMenuItem.Click
        txtBuscar.Text = ""
        dtREGISTROS.Rows.Clear()
        Using cn As New SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER)
            cn.Open()
            ' The range is 1 January to 31 December of the current year. The type test comes
            ' before the CUIT test here, which gives the same rows.
            Dim strSQL As String = oVENTAS_FACTURAS.SQL & " WHERE (VENTAS_FACTURAS.TIPO_COMPROBANTE <> " & TiposComprobanteENUM._1001_COMPROBANTE_INTERNO_COMPRAS_SIMPLIFICADAS & " OR " & IIf(PUBLIC_FLAG_COMPROBANTES_1001, 1, 0).ToString & " = 1) AND VENTAS_FACTURAS.REGISTRO_CUIT = " & REGISTRO_CUIT & " AND CAST(VENTAS_FACTURAS.FECHA AS DATE) >= '" & Format(DateSerial(Date.Today.Year, 1, 1), "yyyyMMdd") & "' AND CAST(VENTAS_FACTURAS.FECHA AS DATE) <= '" & Format(DateSerial(Date.Today.Year, 12, 31), "yyyyMMdd") & "' AND VENTAS_FACTURAS.HOJA = 1 ORDER BY VENTAS_FACTURAS.FECHA, VENTAS_FACTURAS.NUMERO1, VENTAS_FACTURAS.TIPO_COMPROBANTE, VENTAS_FACTURAS.NUMERO2"
            Using da As New SqlClient.SqlDataAdapter(strSQL, cn)
                dtREGISTROS.Rows.Clear()
                da.Fill(dtREGISTROS)
                TOTALIZA()
                If dg.Rows.Count = 0 Then
                    MessageBox.Show("No se encontraron registros.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            End Using
        End Using
    End Sub

    Private Sub EstablecerFiltroToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BuscarParametrizadoToolStripMenuItem.Click
        Dim frmBuscar As New frmBuscar_ventas_factura1

        ' ShowDialog blocks until the search form closes. CANCELADO and SQL_WHERE are read from it
        ' afterwards, so it is disposed only at the end.
        frmBuscar.ShowDialog()
        If Not frmBuscar.CANCELADO Then
            txtBuscar.Text = ""
            dtREGISTROS.Rows.Clear()
            ' SQL_WHERE is appended after AND as it stands, so it must be a complete condition. No
            ' ORDER BY is added; the row order comes from bsREGISTROS.Sort.
            Dim strSQL As String = oVENTAS_FACTURAS.SQL & " WHERE VENTAS_FACTURAS.REGISTRO_CUIT = " & REGISTRO_CUIT & " AND (VENTAS_FACTURAS.TIPO_COMPROBANTE <> " & TiposComprobanteENUM._1001_COMPROBANTE_INTERNO_COMPRAS_SIMPLIFICADAS & " OR " & IIf(PUBLIC_FLAG_COMPROBANTES_1001, 1, 0).ToString & " = 1) AND VENTAS_FACTURAS.HOJA = 1 AND " & frmBuscar.SQL_WHERE
            Using da As New SqlClient.SqlDataAdapter(strSQL, CADENA_CONEXION_SQLSERVER)
                dtREGISTROS.Rows.Clear()
                da.Fill(dtREGISTROS)
                TOTALIZA()
                If dg.Rows.Count = 0 Then
                    MessageBox.Show("No se encontraron registros.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            End Using

        End If


        ' The dialog is disposed whether or not it was cancelled.
        frmBuscar.Dispose()
        frmBuscar = Nothing

    End Sub

    Private Sub ImprimirToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImprimirToolStripButton.Click

        ' When IMPRIMIR returns False, this handler does nothing further.
        If Fenix_Seguridad_SQLServer_GT.oSeguridad.IMPRIMIR(USUARIO, "GESTION", "MOVIMIENTOS", "FACTURAS DE VENTA") Then
            If IsNothing(dg.CurrentRow) Then
                MessageBox.Show("Seleccione la factura que desea imprimir.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)

            Else
                ' CType to Byte throws if the local number falls outside 0 to 255.
                Dim NUMERO_LOCAL As Byte = CType(dg.CurrentRow.Cells(dgcNumero_local.Name).Value, Byte)
                Dim REGISTRO As Integer = Convert.ToInt32(dg.CurrentRow.Cells(dgcRegistro.Name).Value)

                ' The configured electronic-invoice printer is passed to the dialog. An empty name
                ' back is treated as no choice, and nothing is printed.
                Dim PRINTER_NAME As String = oMovimientosVentasFacturacion.ShowDialogoPrinterName(oConfiguracionLocalEmpresa.IMPRESORA_FACTURAS_ELECTRONICAS)

                If PRINTER_NAME <> "" Then
                    oMovimientosVentasFacturacion.imprimir(NUMERO_LOCAL, REGISTRO, PRINTER_NAME)

                End If

            End If

        End If

    End Sub

End Class

''' <summary>
''' Lists the customers that have sales debt movements and lets the user show, print or export a
''' debt summary for the checked ones. Filters are a date range, a business unit, a currency type
''' and an exclude-uncollectible flag. PoblarLV rebuilds the customer list from a grouped query over
''' the union SQL returned by oListados_movimientos_ventas_resumen_deuda.CONSULTA_UNION. The screen,
''' printer and Excel paths each re-read the same filter controls and run that union query again for
''' every checked customer. Editing a date clears the list, and it is refilled on focus loss, on
''' business unit, currency or tab changes, or after a date is picked from a calendar.
''' </summary>
Public Class frmListados_movimientos_ventas_resumen_deuda

    Public Sub New()
        InitializeComponent()


        ' Loads the business units of the current REGISTRO_CUIT in NUMERO order to fill the
        ' toolbar combo box.
        Using _DATOS As New SqlClient.SqlDataAdapter("SELECT * FROM TABLA_UNIDADES_NEGOCIO WHERE REGISTRO_CUIT = @REGISTRO_CUIT ORDER BY NUMERO", CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            _DATOS.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
            Dim dt As New DataTable
            _DATOS.Fill(dt)
            ' Index 0 is the "all units" entry, which is why every filter reader treats
            ' SelectedIndex 0 as no unit filter and leaves the unit number at 0.
            txtUnidadNegocioToolStripComboBox1.Items.Add("(todas las unidades de negocio)")
            For n = 0 To dt.Rows.Count - 1
                ' Each entry is formatted "NUMERO - DESCRIPCION". The unit parsers rely on this
                ' and take the text before the first "-".
                txtUnidadNegocioToolStripComboBox1.Items.Add(dt.Rows(n).Item("NUMERO").ToString & " - " & dt.Rows(n).Item("DESCRIPCION").ToString)
            Next
            txtUnidadNegocioToolStripComboBox1.SelectedIndex = 0
        End Using

        '*** Moneda.
        txtTipo_moneda.Text = "1"
        txtSigno_moneda.Text = oTIPOS_MONEDA.SELECT_SIGNO(1)
        txtCotizacion_moneda.Text = Format(1, "0.0000")

    End Sub


    ''' <summary>
    ''' In MDI mode the form goes to the parent's top-left corner and may be maximized. Otherwise it
    ''' takes the shared window size and sits 110 pixels below the top of the menu form. Either way
    ''' the customer list is filled at load.
    ''' </summary>
    Private Sub frmListadosMovimientosVentasResumenDeuda_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        If oConfiguracionLocal.INTERFAZ_MDI Then
            Me.Top = 0
            Me.Left = 0
            If oConfiguracionLocal.FORMS_MAXIMIZED Then
                Me.WindowState = FormWindowState.Maximized
            End If
        Else
            Me.Height = _HEIGHT_VENTANA
            Me.Width = _WIDTH_VENTANA
            Me.Top = frmMenu.Top + 110
            Me.Left = frmMenu.Left
        End If

        PoblarLV()

    End Sub

    ''' <summary>
    ''' Needs at least one checked customer. It hands the current filters and the list view to the
    ''' per-customer screen form, shows that form modally and disposes it once it closes.
    ''' </summary>
    Private Sub PantallaToolStripButton_Click(sender As Object, e As EventArgs) Handles PantallaToolStripButton.Click

        If lvClientes.CheckedItems.Count = 0 Then
            MessageBox.Show("Marque uno o más clientes.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        Dim FECHA_DESDE As DateTime
        ' A box still showing its bare mask "  /  /" counts as empty and leaves the date as
        ' Nothing, which is DateTime.MinValue. Any other text goes to DateTime.Parse, which throws
        ' if the text is not a valid date.
        If (Not txtFecha_desde.Text = "  /  /") Then
            FECHA_DESDE = DateTime.Parse(txtFecha_desde.Text)
        Else
            FECHA_DESDE = Nothing
        End If
        Dim FECHA_HASTA As DateTime
        If (Not txtFecha_hasta.Text = "  /  /") Then
            FECHA_HASTA = DateTime.Parse(txtFecha_hasta.Text)
        Else
            FECHA_HASTA = Nothing
        End If
        Dim numero_unidad_negocio As Byte
        ' The unit number is the text before " - ". For "12 - Centro", IndexOf("-") is 3,
        ' Substring(0, 2) gives "12", and Byte.Parse returns 12. Numbers above 255 would make
        ' Byte.Parse throw.
        If Not txtUnidadNegocioToolStripComboBox1.SelectedIndex = 0 Then
            numero_unidad_negocio = Byte.Parse(txtUnidadNegocioToolStripComboBox1.Text.Substring(0, txtUnidadNegocioToolStripComboBox1.Text.IndexOf("-") - 1))
        End If


        With frmListados_movimientos_ventas_resumen_deuda_pantalla_por_cliente
            '*** Parámetros de ingreso.
            .lv = lvClientes
            .PARAMETRO_FECHA_DESDE = FECHA_DESDE
            .PARAMETRO_FECHA_HASTA = FECHA_HASTA
            ' The unit is 0 when "all units" is selected, because the Byte keeps its default
            ' value.
            .PARAMETRO_NUMERO_UNIDAD_NEGOCIO = numero_unidad_negocio
            .PARAMETRO_EXCLUIR_INCOBRABLES = chkExcluirIncobrables.Checked
            .txtTipo_moneda.Text = txtTipo_moneda.Text

            .ShowDialog()
            .Dispose()
        End With
    End Sub

    Private Sub ImpresoraToolStripButton_Click(sender As Object, e As EventArgs) Handles ImpresoraToolStripButton.Click
        ImprimirPorCliente()
    End Sub

    ''' <summary>
    ''' Rebuilds the checkable customer list from the current filters. The union query is wrapped in
    ''' a GROUP BY so each customer number/name pair appears once, sorted by name.
    ''' </summary>
    Private Sub PoblarLV()

        Dim FECHA_DESDE As DateTime
        If (Not txtFecha_desde.Text = "  /  /") Then
            FECHA_DESDE = DateTime.Parse(txtFecha_desde.Text)
        Else
            FECHA_DESDE = Nothing
        End If
        Dim FECHA_HASTA As DateTime
        If (Not txtFecha_hasta.Text = "  /  /") Then
            FECHA_HASTA = DateTime.Parse(txtFecha_hasta.Text)
        Else
            FECHA_HASTA = Nothing
        End If
        Dim numero_unidad_negocio As Byte
        If Not txtUnidadNegocioToolStripComboBox1.SelectedIndex = 0 Then
            numero_unidad_negocio = Byte.Parse(txtUnidadNegocioToolStripComboBox1.Text.Substring(0, txtUnidadNegocioToolStripComboBox1.Text.IndexOf("-") - 1))
        End If

        '*** Armo  consulta.
        Dim dtclientes As New DataSetListados_movimientos_ventas_resumen_deuda.CLIENTESDataTable
        ' The union SQL is spliced in as text. Only the outer grouping and ordering are written
        ' here.
        Dim sql As String = "SELECT NUMERO_CLIENTE AS NUMERO, NOMBRE_CLIENTE AS NOMBRE FROM (" & oListados_movimientos_ventas_resumen_deuda.CONSULTA_UNION(txtTipo_moneda.Text, FECHA_DESDE, FECHA_HASTA, chkExcluirIncobrables.Checked, numero_unidad_negocio) & _
                           ") AS SUBCONSULTA_RECIBOS GROUP BY NUMERO_CLIENTE, NOMBRE_CLIENTE ORDER BY NOMBRE_CLIENTE"
        Using _Daclientes As New SqlClient.SqlDataAdapter(sql, CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            _Daclientes.Fill(dtclientes)
        End Using

        ' Clears before refilling, so calling this repeatedly from several event handlers never
        ' duplicates customers.
        lvClientes.Items.Clear()
        For Each oDataRow As DataRow In dtclientes.Rows
            ' The first column stays blank for the checkbox. SubItems(1) holds the customer number
            ' and SubItems(2) the name, and the print and Excel paths read these positions back.
            Dim oListviewItemTemp As ListViewItem = lvClientes.Items.Add("")

            oListviewItemTemp.SubItems.Add(oDataRow.Item("NUMERO").ToString)
            oListviewItemTemp.SubItems.Add(oDataRow.Item("NOMBRE").ToString)
            ' Every customer starts checked, so a fresh list prints everyone unless the user
            ' unchecks some.
            oListviewItemTemp.Checked = True
        Next

    End Sub

    ''' <summary>
    ''' Builds one COMPROBANTES table that holds, for each checked customer, an opening-balance row
    ''' followed by that customer's movements. The same table feeds a detailed and a summary Crystal
    ''' report, shown together in a two-viewer form.
    ''' </summary>
    Private Sub ImprimirPorCliente()

        If lvClientes.CheckedItems.Count = 0 Then
            MessageBox.Show("Seleccione los grupos.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        Dim FECHA_DESDE As DateTime
        If (Not txtFecha_desde.Text = "  /  /") Then
            FECHA_DESDE = DateTime.Parse(txtFecha_desde.Text)
        Else
            FECHA_DESDE = Nothing
        End If
        Dim FECHA_HASTA As DateTime
        If (Not txtFecha_hasta.Text = "  /  /") Then
            FECHA_HASTA = DateTime.Parse(txtFecha_hasta.Text)
        Else
            FECHA_HASTA = Nothing
        End If
        Dim numero_unidad_negocio As Byte
        If Not txtUnidadNegocioToolStripComboBox1.SelectedIndex = 0 Then
            numero_unidad_negocio = Byte.Parse(txtUnidadNegocioToolStripComboBox1.Text.Substring(0, txtUnidadNegocioToolStripComboBox1.Text.IndexOf("-") - 1))
        End If

        Me.Cursor = Cursors.WaitCursor

        Dim crReporte_detallado As New crListados_movimientos_ventas_resumen_deuda_por_cliente_detallado
        Dim crReporte_resumido As New crListados_movimientos_ventas_resumen_deuda_por_cliente_resumido

        Dim DT As New DataSetListados_movimientos_ventas_resumen_deuda.COMPROBANTESDataTable
        For Each oListViewItem As ListViewItem In lvClientes.CheckedItems
            Dim oDataRowDT As DataSetListados_movimientos_ventas_resumen_deuda.COMPROBANTESRow

            '*** Agrego el SALDO ANTERIOR.
            oDataRowDT = DT.NewCOMPROBANTESRow
            oDataRowDT.REGISTRO_CUIT = REGISTRO_CUIT
            oDataRowDT.NUMERO_CLIENTE = Integer.Parse(oListViewItem.SubItems(1).Text)
            oDataRowDT.NOMBRE = oTABLA_CLIENTES.SELECT_NOMBRE(Integer.Parse(oListViewItem.SubItems(1).Text))
            oDataRowDT.DESCRIPCION_CORTA_TIPO_COMPROBANTE = ""
            oDataRowDT.NOMBRE = "SALDO INICIAL"
            ' The opening balance is computed only when a start date exists. It is invoices plus
            ' vales minus receipts, each summed up to the day before FECHA_DESDE. For example,
            ' with a start of 01/03, invoices of 1000, vales of 200 and receipts of 700 up to the
            ' last day of February, the balance is 1000 + 200 - 700 = 500.
            If (Not FECHA_DESDE = Nothing) Then
                ' The invoice and receipt sums are filtered by the selected currency type. The
                ' vales sum gets no currency argument. Nothing is passed as the lower date bound.
                oDataRowDT.MONTO_TOTAL = oTABLA_CLIENTES.SELECT_SALDO_DEUDA_VENTAS_FACTURAS(oDataRowDT.NUMERO_CLIENTE, _
                                                                                            numero_unidad_negocio, _
                                                                                            Nothing, _
                                                                                            FECHA_DESDE.AddDays(-1), _
                                                                                            PUBLIC_FLAG_COMPROBANTES_1001, _
                                                                                            Byte.Parse(txtTipo_moneda.Text)) + _
                                         oTABLA_CLIENTES.SELECT_SALDO_DEUDA_VALES(Integer.Parse(oListViewItem.SubItems(1).Text), _
                                                                                  numero_unidad_negocio, _
                                                                                  Nothing, _
                                                                                  FECHA_DESDE.AddDays(-1)) - _
                                         oTABLA_CLIENTES.SELECT_SALDO_DEUDA_RECIBOS(Integer.Parse(oListViewItem.SubItems(1).Text), _
                                                                                    numero_unidad_negocio, _
                                                                                    Nothing, _
                                                                                    FECHA_DESDE.AddDays(-1), _
                                                                                    CByte(txtTipo_moneda.Text))
            Else
                ' With no start date the opening row is still added, carrying zero, so each
                ' customer's block begins with one.
                oDataRowDT.MONTO_TOTAL = 0
            End If
            ' The row is added before Fill runs, so it comes ahead of that customer's movements in
            ' the table. Fill then appends to the same DT, which gathers every customer's rows
            ' across the loop.
            DT.AddCOMPROBANTESRow(oDataRowDT)

            '*** Armo consulta.
            Dim sql As String = "SELECT * FROM (" & oListados_movimientos_ventas_resumen_deuda.CONSULTA_UNION(txtTipo_moneda.Text, FECHA_DESDE, FECHA_HASTA, chkExcluirIncobrables.Checked, numero_unidad_negocio) & _
                           ") AS SUBCONSULTA_UNION WHERE NUMERO_CLIENTE = @NUMERO_CLIENTE ORDER BY FECHA, F_ALTA"
            ' The union is filtered to a single customer through the @NUMERO_CLIENTE parameter and
            ' ordered by FECHA and then F_ALTA.
            Using _DaComprobantes As New SqlClient.SqlDataAdapter(sql, CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                _DaComprobantes.SelectCommand.Parameters.AddWithValue("@NUMERO_CLIENTE", oDataRowDT.NUMERO_CLIENTE)
                _DaComprobantes.Fill(DT)
            End Using

        Next

        ' Each report gets its connection and logon, then has its COMPROBANTES table replaced by
        ' the in-memory DT and is verified. The title parameter comes from the status-bar label
        ' and the software name from the application product name.
        crReporte_detallado.DataSourceConnections.Item(0).SetConnection(SERVIDOR_SET_CONECTION_CRYSTAL, NOMBRE_BASE_DATOS, INTEGRATED_SECURITY)
        crReporte_detallado.DataSourceConnections.Item(0).SetLogon(LOGIN_NAME_SQLSERVER, PASSWORD_SQLSERVER)
        crReporte_detallado.Database.Tables("COMPROBANTES").SetDataSource(DT)
        crReporte_detallado.VerifyDatabase()
        crReporte_detallado.SetParameterValue("TITULO", TituloToolStripStatusLabel.Text)
        crReporte_detallado.SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)

        crReporte_resumido.DataSourceConnections.Item(0).SetConnection(SERVIDOR_SET_CONECTION_CRYSTAL, NOMBRE_BASE_DATOS, INTEGRATED_SECURITY)
        crReporte_resumido.DataSourceConnections.Item(0).SetLogon(LOGIN_NAME_SQLSERVER, PASSWORD_SQLSERVER)
        crReporte_resumido.Database.Tables("COMPROBANTES").SetDataSource(DT)
        crReporte_resumido.VerifyDatabase()
        crReporte_resumido.SetParameterValue("TITULO", TituloToolStripStatusLabel.Text)
        crReporte_resumido.SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)

        ' The reports are closed and disposed only after the modal viewer returns, because both
        ' viewers hold them as their sources until then.
        With frmReportesViewerConResumen
            .crv1.ReportSource = crReporte_detallado
            .crv2.ReportSource = crReporte_resumido
            .Text = Me.Text
            .ShowDialog()
            .Dispose()
        End With
        crReporte_detallado.Close()
        crReporte_detallado.Dispose()
        crReporte_resumido.Close()
        crReporte_resumido.Dispose()

        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Checks every customer in the list.
    ''' </summary>
    Private Sub SeleccionarTodoToolStripButton_Click(sender As Object, e As EventArgs) Handles SeleccionarTodoToolStripButton.Click
        For Each oListViewItem As ListViewItem In lvClientes.Items
            oListViewItem.Checked = True
        Next
    End Sub

    ''' <summary>
    ''' Unchecks every customer in the list.
    ''' </summary>
    Private Sub DeseleccionarTodoToolStripButton_Click(sender As Object, e As EventArgs) Handles DeseleccionarTodoToolStripButton.Click
        For Each oListViewItem As ListViewItem In lvClientes.Items
            oListViewItem.Checked = False
        Next
    End Sub

    Private Sub ExcelToolStripButton_Click(sender As Object, e As EventArgs) Handles ExcelToolStripButton.Click
        Excel_por_cliente()
    End Sub
    ''' <summary>
    ''' Asks for a file name, then uses Excel Interop to build one worksheet per checked customer,
    ''' named 1, 2, 3 and so on. Each sheet has company header lines, a title and the customer line
    ''' in rows 1-8, column captions in row 9, movements from row 10 and a totals row below them.
    ''' The workbook is saved, closed, Excel quits, and the file is opened if it saved.
    ''' </summary>
    Private Sub Excel_por_cliente()

        If lvClientes.CheckedItems.Count = 0 Then
            MessageBox.Show("Seleccione los clientes.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        Dim FECHA_DESDE As DateTime
        If (Not txtFecha_desde.Text = "  /  /") Then
            FECHA_DESDE = DateTime.Parse(txtFecha_desde.Text)
        Else
            FECHA_DESDE = Nothing
        End If
        Dim FECHA_HASTA As DateTime
        If (Not txtFecha_hasta.Text = "  /  /") Then
            FECHA_HASTA = DateTime.Parse(txtFecha_hasta.Text)
        Else
            FECHA_HASTA = Nothing
        End If
        Dim numero_unidad_negocio As Byte
        If Not txtUnidadNegocioToolStripComboBox1.SelectedIndex = 0 Then
            numero_unidad_negocio = Byte.Parse(txtUnidadNegocioToolStripComboBox1.Text.Substring(0, txtUnidadNegocioToolStripComboBox1.Text.IndexOf("-") - 1))
        End If

        Dim excels_ok As Boolean = True

        Dim nombre_reporte As String = ""

        nombre_reporte = "RESUMEN DE DEUDA POR CLIENTE"

        SaveDlg.Filter = "Archivo de Microsoft Excel (*.XLSX)|*.XLSX"
        SaveDlg.DefaultExt = "XLSX"
        SaveDlg.FileName = nombre_reporte
        SaveDlg.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
        ' Cancelling the dialog leaves before Excel is started, so nothing needs cleaning up.
        If SaveDlg.ShowDialog() = Windows.Forms.DialogResult.Cancel Then
            Exit Sub
        Else
            nombre_reporte = SaveDlg.FileName
        End If

        ProcesandoToolStripStatusLabel.Text = "Procesando..."
        Me.Cursor = Cursors.WaitCursor

        Dim appExcel As New Microsoft.Office.Interop.Excel.Application
        Dim libroExcel As Microsoft.Office.Interop.Excel.Workbook
        Dim hojaExcel As Microsoft.Office.Interop.Excel.Worksheet

        libroExcel = appExcel.Workbooks.Add

        Try
        ' Turning alerts off lets SaveAs overwrite an existing file without an Excel prompt.
        appExcel.DisplayAlerts = False

        For n = 0 To lvClientes.CheckedItems.Count - 1
            Dim oListViewItem As ListViewItem = lvClientes.CheckedItems.Item(n)
            '*** Añado hoja.
            If libroExcel.Worksheets.Count >= n + 1 Then
                hojaExcel = libroExcel.Worksheets.Item(n + 1)
            Else
                hojaExcel = libroExcel.Worksheets.Add(Type.Missing, libroExcel.Worksheets.Item(n), Type.Missing, Type.Missing)
            End If
            With hojaExcel
                .Name = (n + 1).ToString
                .Cells(1, 1) = oTABLA_CUITS.SELECT_NOMBRE(REGISTRO_CUIT)
                .Cells(2, 1) = oTABLA_CUITS.SELECT_CALLE(REGISTRO_CUIT) & " - " & oTABLA_CUITS.SELECT_LOCALIDAD(REGISTRO_CUIT) & " -  " & oTIPOS_PROVINCIA.SELECT_NOMBRE(oTABLA_CUITS.SELECT_CODIGO_PROVINCIA(REGISTRO_CUIT))
                ' The leading apostrophe makes Excel keep the CUIT line as literal text.
                .Cells(3, 1) = "'" & "CUIT " & oTABLA_CUITS.SELECT_CUIT(REGISTRO_CUIT)

                .Cells(5, 1) = "RESUMEN DE DEUDA POR CLIENTE"
                .Range(.Cells(5, 1), .Cells(5, 1)).Font.Underline = Microsoft.Office.Interop.Excel.XlUnderlineStyle.xlUnderlineStyleSingle
                If Not TituloToolStripStatusLabel.Text.Trim = "" Then
                    .Cells(7, 1) = TituloToolStripStatusLabel.Text
                End If
                .Cells(8, 1) = "CLIENTE: " & oListViewItem.SubItems(1).Text & " - " & oListViewItem.SubItems(2).Text


                ' Unlike the printed report, each sheet holds only the customer's movements from
                ' the union query, with no opening-balance row.
                Dim DT As New DataSetListados_movimientos_ventas_resumen_deuda.COMPROBANTESDataTable
                Dim numero_cliente As Integer = Integer.Parse(oListViewItem.SubItems(1).Text)

                '*** Armo consulta.
                Dim sql As String = "SELECT * FROM (" & oListados_movimientos_ventas_resumen_deuda.CONSULTA_UNION(txtTipo_moneda.Text, FECHA_DESDE, FECHA_HASTA, chkExcluirIncobrables.Checked, numero_unidad_negocio) & _
                               ") AS SUBCONSULTA_UNION WHERE NUMERO_CLIENTE = @NUMERO_CLIENTE ORDER BY FECHA, F_ALTA"
                Using _DaComprobantes As New SqlClient.SqlDataAdapter(sql, CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                    _DaComprobantes.SelectCommand.Parameters.AddWithValue("@NUMERO_CLIENTE", numero_cliente)
                    _DaComprobantes.Fill(DT)
                End Using

                ' Captions go in row 9 and data starts in row 10. With 5 rows, the data fills rows
                ' 10-14 and the totals land in row 15, which is fila_actual_excel + Count + 1.
                Dim fila_actual_excel As Integer = 9
                For columnas = 0 To DT.Columns.Count - 1
                    .Cells(fila_actual_excel, columnas + 1) = DT.Columns.Item(columnas).Caption
                Next
                With .Range(.Cells(fila_actual_excel, 1), .Cells(fila_actual_excel, DT.Columns.Count))
                    .VerticalAlignment = Microsoft.Office.Interop.Excel.XlVAlign.xlVAlignTop
                    With .Borders(Microsoft.Office.Interop.Excel.XlBordersIndex.xlEdgeTop)
                        .LineStyle = Microsoft.Office.Interop.Excel.XlLineStyle.xlContinuous
                        .ColorIndex = Microsoft.Office.Interop.Excel.XlColorIndex.xlColorIndexAutomatic
                    End With
                    With .Borders(Microsoft.Office.Interop.Excel.XlBordersIndex.xlEdgeBottom)
                        .LineStyle = Microsoft.Office.Interop.Excel.XlLineStyle.xlContinuous
                        .ColorIndex = Microsoft.Office.Interop.Excel.XlColorIndex.xlColorIndexAutomatic
                    End With
                End With

                Dim oDataRowDT As DataRow()
                oDataRowDT = DT.Select("", "FECHA, NUMERO1, DESCRIPCION_CORTA_TIPO_COMPROBANTE, NUMERO2")

                For fila = 0 To DT.Rows.Count - 1
                    For columna = 0 To DT.Columns.Count - 1
                        ' Cells receive the values of DT in the order Fill returned them.
                        .Cells(fila_actual_excel + 1 + fila, columna + 1) = DT.Rows(fila).Item(columna)
                    Next
                Next
                For columnas = 0 To DT.Columns.Count - 1
                    ' Only Decimal columns get the thousands format and right alignment for the
                    ' data rows.
                    If DT.Columns.Item(columnas).DataType Is GetType(Decimal) Then
                        With .Range(.Cells(fila_actual_excel + 1, columnas + 1), .Cells(fila_actual_excel + DT.Rows.Count, columnas + 1))
                            .NumberFormat = "#,###,###,##0.00"
                            .HorizontalAlignment = Microsoft.Office.Interop.Excel.XlHAlign.xlHAlignRight
                        End With
                    End If
                Next
                '*** CALCULO TOTALES.
                For columnas = 0 To DT.Columns.Count - 1
                    ' Decimal and Double columns get a relative SUM in the totals row. With 5
                    ' rows, "=SUM(R[-5]C:R[-1]C)" written in row 15 adds rows 10-14 of the same
                    ' column.
                    If DT.Columns.Item(columnas).DataType = GetType(Decimal) Or DT.Columns.Item(columnas).DataType = GetType(Double) Then
                        With .Range(.Cells(fila_actual_excel + DT.Rows.Count + 1, columnas + 1), .Cells(fila_actual_excel + DT.Rows.Count + 1, columnas + 1))
                            .FormulaR1C1 = "=SUM(R[-" & DT.Rows.Count & "]C:R[-1]C)"
                        End With
                        With .Range(.Cells(fila_actual_excel + DT.Rows.Count + 1, columnas + 1), .Cells(fila_actual_excel + DT.Rows.Count + 1, columnas + 1))
                            .NumberFormat = "#,###,###,##0.00"
                        End With
                    End If
                Next
                ' Draws a line under the last data row and another under the totals row.
                With .Range(.Cells(fila_actual_excel + DT.Rows.Count, 1), .Cells(fila_actual_excel + DT.Rows.Count, DT.Columns.Count)).Borders(Microsoft.Office.Interop.Excel.XlBordersIndex.xlEdgeBottom)
                    .LineStyle = Microsoft.Office.Interop.Excel.XlLineStyle.xlContinuous
                    .ColorIndex = Microsoft.Office.Interop.Excel.XlColorIndex.xlColorIndexAutomatic
                End With
                With .Range(.Cells(fila_actual_excel + DT.Rows.Count + 1, 1), .Cells(fila_actual_excel + DT.Rows.Count + 1, DT.Columns.Count)).Borders(Microsoft.Office.Interop.Excel.XlBordersIndex.xlEdgeBottom)
                    .LineStyle = Microsoft.Office.Interop.Excel.XlLineStyle.xlContinuous
                    .ColorIndex = Microsoft.Office.Interop.Excel.XlColorIndex.xlColorIndexAutomatic
                End With

                ' AutoFits every worksheet column across the range from the caption row down to
                ' the totals row. The selected array has the same row count as DT, since its
                ' filter is empty.
                .Range(.Cells(fila_actual_excel, 1), .Cells(fila_actual_excel + oDataRowDT.Count + 1, .Columns.Count)).Columns.AutoFit()
            End With

        Next

        Me.Cursor = Cursors.Default

        Try
            ' If the save fails, the error is shown and excels_ok stops the file from being opened
            ' afterwards.
            libroExcel.SaveAs(nombre_reporte)
            excels_ok = True
        Catch ex As Exception
            excels_ok = False
            MessageBox.Show(ex.Message, "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        Finally
        ' The Finally block closes the workbook and quits Excel even when building a sheet or
        ' saving throws. Such an exception still propagates after this cleanup.
        Me.Cursor = Cursors.Default
        libroExcel.Close()
        appExcel.Quit()
        End Try

        appExcel = Nothing

        If excels_ok Then
            ' Opens the saved file with the program the system associates with it.
            Process.Start(nombre_reporte)
        End If
        ProcesandoToolStripStatusLabel.Text = ""
    End Sub

    ''' <summary>
    ''' Changing the selected index here rebuilds the customer list.
    ''' </summary>
    Private Sub tc_SelectedIndexChanged(sender As Object, e As EventArgs) Handles tc.SelectedIndexChanged

        PoblarLV()

    End Sub

    Private Sub SalirToolStripButton_Click(sender As Object, e As EventArgs) Handles SalirToolStripButton.Click
        Me.Close()

    End Sub

    Private Sub cmdSalir_Click(sender As Object, e As EventArgs) Handles cmdSalir.Click
        Me.Close()
    End Sub


    ''' <summary>
    ''' Selecting all text on focus lets a new date overwrite the old one.
    ''' </summary>
    Private Sub txtFecha_desde_GotFocus(sender As Object, e As EventArgs) Handles txtFecha_desde.GotFocus
        txtFecha_desde.SelectAll()
    End Sub

    Private Sub txtFecha_hasta_GotFocus(sender As Object, e As EventArgs) Handles txtFecha_hasta.GotFocus
        txtFecha_hasta.SelectAll()
    End Sub

    ''' <summary>
    ''' Each key press goes through the shared KeyPressed filter in its NUMEROS mode.
    ''' </summary>
    Private Sub txtFecha_desde_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtFecha_desde.KeyPress
        KeyPressed(e, KeyPressedENUM.NUMEROS)
    End Sub

    Private Sub txtFecha_hasta_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtFecha_hasta.KeyPress
        KeyPressed(e, KeyPressedENUM.NUMEROS)
    End Sub

    ''' <summary>
    ''' Copies the picked date as dd/MM/yyyy, which changes the text and clears the list. It then
    ''' calls the focus-loss handler directly so the list is refilled, and returns focus to the box.
    ''' </summary>
    Private Sub dtpHasta_CloseUp(sender As Object, e As EventArgs) Handles dtpFecha_hasta.CloseUp
        txtFecha_hasta.Text = Format(dtpFecha_hasta.Value, "dd/MM/yyyy")
        txtFecha_hasta_LostFocus(sender, e)
        txtFecha_hasta.Focus()
    End Sub

    Private Sub dtpDesde_CloseUp(sender As Object, e As EventArgs) Handles dtpFecha_desde.CloseUp
        txtFecha_desde.Text = Format(dtpFecha_desde.Value, "dd/MM/yyyy")
        txtFecha_desde_LostFocus(sender, e)
        txtFecha_desde.Focus()
    End Sub

    ''' <summary>
    ''' The list is refilled only when it is empty, which is the state a text change leaves it in.
    ''' Both dates must also be blank or parseable, so PoblarLV never reaches DateTime.Parse with an
    ''' invalid date.
    ''' </summary>
    Private Sub txtFecha_desde_LostFocus(sender As Object, e As EventArgs) Handles txtFecha_desde.LostFocus
        If lvClientes.Items.Count <= 0 Then
            Dim Date_TEMP As Date
            If (txtFecha_desde.Text = "  /  /" OrElse Date.TryParse(txtFecha_desde.Text, Date_TEMP)) Then
                If (txtFecha_hasta.Text = "  /  /" OrElse Date.TryParse(txtFecha_hasta.Text, Date_TEMP)) Then
                    PoblarLV()
                End If
            End If
        End If
    End Sub
    Private Sub txtFecha_hasta_LostFocus(sender As Object, e As EventArgs) Handles txtFecha_hasta.LostFocus
        If lvClientes.Items.Count <= 0 Then
            Dim Date_TEMP As Date
            If (txtFecha_desde.Text = "  /  /" OrElse Date.TryParse(txtFecha_desde.Text, Date_TEMP)) Then
                If (txtFecha_hasta.Text = "  /  /" OrElse Date.TryParse(txtFecha_hasta.Text, Date_TEMP)) Then
                    PoblarLV()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Changing the business unit rebuilds the customer list. This also fires when the constructor
    ''' sets index 0.
    ''' </summary>
    Private Sub txtUnidadNegocioToolStripComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles txtUnidadNegocioToolStripComboBox1.SelectedIndexChanged
        PoblarLV()
    End Sub

    ''' <summary>
    ''' Switches to the local currency type and its sign, then rebuilds the list for that currency.
    ''' </summary>
    Private Sub TipoMonedaLocalToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TipoMonedaLocalToolStripMenuItem.Click
        txtTipo_moneda.Text = CByte(MONEDA_LOCAL).ToString
        txtSigno_moneda.Text = oTIPOS_MONEDA.SELECT_SIGNO(CByte(MONEDA_LOCAL))
        PoblarLV()
    End Sub

    Private Sub TipoMonedaExtranjeraToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TipoMonedaExtranjeraToolStripMenuItem.Click
        ' When the currency search returns Nothing, the current currency and list stay as they
        ' are.
        Dim tipo_moneda_TEMP = oBuscar_tipos_moneda.Buscar(True, Nothing)
        If Not tipo_moneda_TEMP = Nothing Then
            txtTipo_moneda.Text = CByte(tipo_moneda_TEMP).ToString
            txtSigno_moneda.Text = oTIPOS_MONEDA.SELECT_SIGNO(CByte(tipo_moneda_TEMP))
            PoblarLV()
        End If
    End Sub

    ''' <summary>
    ''' Any edit to a date clears the list, so customers chosen under the old range cannot be
    ''' printed or exported with the new one.
    ''' </summary>
    Private Sub txtFecha_desde_TextChanged(sender As Object, e As EventArgs) Handles txtFecha_desde.TextChanged
        lvClientes.Items.Clear()
    End Sub

    Private Sub txtFecha_hasta_TextChanged(sender As Object, e As EventArgs) Handles txtFecha_hasta.TextChanged
        lvClientes.Items.Clear()
    End Sub

    ''' <summary>
    ''' Shows the help text for this form by passing ComoTrabaja a file name that matches the form's
    ''' name.
    ''' </summary>
    Private Sub ComoToolStripButton1_Click(sender As Object, e As EventArgs) Handles ComoToolStripButton1.Click
        ComoTrabaja("frmListados_movimientos_ventas_resumen_deuda.txt")
    End Sub
End Class

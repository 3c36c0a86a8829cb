' Windows form that shows one customer's sales account statement for a date range and currency. It
' can show the statement on screen, print it through a Crystal report, export it to an Excel
' workbook, or mail it as a PDF. Every output action validates the customer number and the two
' masked date boxes the same way, fills in defaults for blank dates, and fetches a new
' RESUMEN_CUENTA table from oVentasResumenCuenta.Calcular into dtRESUMEN2. The calculate and mail
' actions go through the local Calcular, which binds the grid, writes the totals and records
' cliente_mostrado; print and Excel fetch directly and leave the screen alone. Leaving the
' customer box with a different number clears the display, and the Excel layout is driven by the
' column map built in the constructor.
Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.mTiposGeneral
Imports ZenlaNix
Imports Fenix_Mensajes_Pantalla
Imports AlsaTro
Public Class frmListados_movimientos_ventas_resumen_cuenta

    ''' <summary>
    ''' Holds the last statement table fetched by any action. The grid stays bound to the table
    ''' object that existed when Calcular ran, so print, Excel or mail can replace this field
    ''' without changing what the grid shows.
    ''' </summary>
    Private dtRESUMEN2 As New DataSetListados_movimientos_ventas_resumen_cuenta.RESUMEN_CUENTADataTable
    ''' <summary>
    ''' Number of the customer whose statement is in the grid; it is 0 until the first Calcular.
    ''' txtNumero_cliente_LostFocus compares the typed number against it to decide whether the grid
    ''' and totals are stale.
    ''' </summary>
    Private cliente_mostrado As Integer = 0
    ''' <summary>
    ''' Column map for the Excel export, one row per sheet column in left-to-right order. campo
    ''' names the RESUMEN_CUENTA column to read and leyenda is the header text. alineado DERECHA
    ''' right-aligns the column, totaliza adds a SUM row under it, and formato, when set, is its
    ''' number format.
    ''' </summary>
    Private dtEncabezadoXLSX As New DataSetLISTADOS_ENCABEZADOS_XLSX.ENCABEZADODataTable
    ''' <summary>
    ''' InitializeComponent must run first so the currency text boxes exist before the end of the
    ''' constructor fills them. The map rows are added in sheet order, so FECHA lands in column A
    ''' through SALDO_ACUMULADO in column F.
    ''' </summary>
    Public Sub New()
        InitializeComponent()

        Dim drEncabezadoXLSX As DataSetLISTADOS_ENCABEZADOS_XLSX.ENCABEZADORow

        drEncabezadoXLSX = dtEncabezadoXLSX.NewENCABEZADORow
        ' The three text columns never set formato. Reading it later gives DBNull, whose ToString
        ' is empty, so the format loop in the export skips them.
        drEncabezadoXLSX.Item("campo") = "FECHA"
        drEncabezadoXLSX.Item("leyenda") = "FECHA"
        drEncabezadoXLSX.Item("alineado") = "IZQUIERDA"
        drEncabezadoXLSX.Item("totaliza") = False
        dtEncabezadoXLSX.Rows.Add(drEncabezadoXLSX)
        drEncabezadoXLSX = dtEncabezadoXLSX.NewENCABEZADORow
        drEncabezadoXLSX.Item("campo") = "NUMERO COMPROBANTE"
        drEncabezadoXLSX.Item("leyenda") = "Nº COMPROBANTE"
        drEncabezadoXLSX.Item("alineado") = "IZQUIERDA"
        drEncabezadoXLSX.Item("totaliza") = False
        dtEncabezadoXLSX.Rows.Add(drEncabezadoXLSX)
        drEncabezadoXLSX = dtEncabezadoXLSX.NewENCABEZADORow
        drEncabezadoXLSX.Item("campo") = "DESCRIPCION"
        drEncabezadoXLSX.Item("leyenda") = "DESCRIPCION"
        drEncabezadoXLSX.Item("alineado") = "IZQUIERDA"
        drEncabezadoXLSX.Item("totaliza") = False
        dtEncabezadoXLSX.Rows.Add(drEncabezadoXLSX)
        drEncabezadoXLSX = dtEncabezadoXLSX.NewENCABEZADORow
        drEncabezadoXLSX.Item("campo") = "IMPORTE_DEBE"
        drEncabezadoXLSX.Item("leyenda") = "DEBE"
        drEncabezadoXLSX.Item("alineado") = "DERECHA"
        drEncabezadoXLSX.Item("totaliza") = True
        ' This is Excel's three-section positive;negative;zero format. Negatives display without a
        ' minus sign, and zero shows as a single space so an empty debit or credit cell looks
        ' blank. For example, 1234.5 shows as 1,234.50 and 0 shows as blank.
        drEncabezadoXLSX.Item("formato") = "#,###,##0.00;#,###,##0.00; "
        dtEncabezadoXLSX.Rows.Add(drEncabezadoXLSX)
        drEncabezadoXLSX = dtEncabezadoXLSX.NewENCABEZADORow
        drEncabezadoXLSX.Item("campo") = "IMPORTE_HABER"
        drEncabezadoXLSX.Item("leyenda") = "HABER"
        drEncabezadoXLSX.Item("alineado") = "DERECHA"
        drEncabezadoXLSX.Item("totaliza") = True
        drEncabezadoXLSX.Item("formato") = "#,###,##0.00;#,###,##0.00; "
        dtEncabezadoXLSX.Rows.Add(drEncabezadoXLSX)
        drEncabezadoXLSX = dtEncabezadoXLSX.NewENCABEZADORow
        drEncabezadoXLSX.Item("campo") = "SALDO_ACUMULADO"
        drEncabezadoXLSX.Item("leyenda") = "SALDO ACUMULADO"
        drEncabezadoXLSX.Item("alineado") = "DERECHA"
        drEncabezadoXLSX.Item("totaliza") = False
        ' totaliza is False, so no SUM is written under the balance. The single-section format
        ' keeps the minus sign on negatives, so -250 shows as -250.00.
        drEncabezadoXLSX.Item("formato") = "###,###,##0.00"
        dtEncabezadoXLSX.Rows.Add(drEncabezadoXLSX)


        ' Starts in local currency. txtTipo_moneda holds the numeric currency code that every
        ' fetch reads back with CByte; txtSigno_moneda only shows its symbol.
        txtTipo_moneda.Text = CByte(mVariablesGlobales.MONEDA_LOCAL).ToString
        txtSigno_moneda.Text = oTIPOS_MONEDA.SELECT_SIGNO(CByte(mVariablesGlobales.MONEDA_LOCAL))

    End Sub
    ''' <summary>
    ''' The search returns 0 when nothing is picked, and then the box is left unchanged. On a pick,
    ''' the LostFocus handler is called directly so the name is looked up and a stale grid cleared,
    ''' as if the user had typed the number and tabbed away.
    ''' </summary>
    Private Sub cmdBuscarCliente_Click(sender As System.Object, e As System.EventArgs) Handles cmdBuscarCliente.Click

        Dim numero_cliente As Integer = oBuscar_cliente.Buscar()
        If numero_cliente <> 0 Then
            txtNumero_cliente.Text = numero_cliente.ToString
            txtNumero_cliente_LostFocus(sender, e)
        End If

    End Sub

    ''' <summary>
    ''' F3 in the customer box is a shortcut to the same search as the button.
    ''' </summary>
    Private Sub txtNumero_cliente_KeyDown(sender As Object, e As KeyEventArgs) Handles txtNumero_cliente.KeyDown
        If e.KeyCode = Keys.F3 Then
            cmdBuscarCliente_Click(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' Keystrokes go through the shared KeyPressed helper in NUMERO mode; both date boxes use the
    ''' same call.
    ''' </summary>
    Private Sub txtNumero_cliente_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtNumero_cliente.KeyPress
        KeyPressed(e, KeyPressedENUM.NUMERO)
    End Sub

    Private Sub txtNumero_cliente_LostFocus(sender As Object, e As EventArgs) Handles txtNumero_cliente.LostFocus
        Dim codigo_integer As Integer
        txtNumero_cliente.Text = txtNumero_cliente.Text.Trim
        ' An empty or non-numeric entry leaves codigo_integer at 0, and the name lookup is still
        ' made with 0.
        Integer.TryParse(txtNumero_cliente.Text, codigo_integer)

        txtNombre.Text = oTABLA_CLIENTES.SELECT_NOMBRE(codigo_integer)
        ' Example: the grid shows customer 15 and the user types 20. Because 20 differs from
        ' cliente_mostrado, the grid is unbound and the three totals reset to 0.00. Retyping 15
        ' keeps the grid as it is.
        If cliente_mostrado <> codigo_integer Then
            dg.DataSource = Nothing
            txtImporte_debe.Text = Format(0, "#,###,##0.00")
            txtImporte_haber.Text = Format(0, "#,###,##0.00")
            txtImporte_saldo.Text = Format(0, "#,###,##0.00")
        End If

    End Sub
    ''' <summary>
    ''' Callers must validate the customer and resolve the dates first. The method fetches the
    ''' statement, binds it to the grid, and writes the debit, credit and balance totals plus the
    ''' row count. It always returns True.
    ''' </summary>
    Private Function Calcular(ByVal numero_cliente As Integer, ByVal fecha_desde As DateTime, ByVal fecha_hasta As DateTime) As Boolean

        ' Amounts are requested with local conversion in the currency whose code is in
        ' txtTipo_moneda, together with the state of chkExcluir_incobrables.
        dtRESUMEN2 = oVentasResumenCuenta.Calcular(numero_cliente, TiposConversionMonetariaENUM.ConversionLocal, CByte(txtTipo_moneda.Text), fecha_desde, fecha_hasta, chkExcluir_incobrables.Checked)

        ' The sort is set on the BindingSource, so only the grid view is ordered by RENGLON.
        ' dtRESUMEN2 itself keeps the order it was returned in.
        Dim cbsData As New BindingSource
        cbsData.DataSource = dtRESUMEN2
        cbsData.Sort = "RENGLON"
        ' Columns come from the designer, not the table. The compact and extended toggles rely on
        ' their index positions.
        dg.AutoGenerateColumns = False
        dg.DataSource = cbsData

        ' Totals are summed over the table rows, not the grid. Example: debits of 1,500.00 and
        ' 200.00 with one credit of 400.00 give DEBE 1,700.00, HABER 400.00 and SALDO 1,300.00.
        ' When credits exceed debits the balance is negative.
        Dim importe_debe As Decimal = 0
        Dim importe_haber As Decimal = 0
        For Each dr As DataSetListados_movimientos_ventas_resumen_cuenta.RESUMEN_CUENTARow In dtRESUMEN2.Rows
            importe_debe = importe_debe + dr.IMPORTE_DEBE
            importe_haber = importe_haber + dr.IMPORTE_HABER
        Next

        txtImporte_debe.Text = Format(importe_debe, "#,###,##0.00")
        txtImporte_haber.Text = Format(importe_haber, "#,###,##0.00")
        txtImporte_saldo.Text = Format(importe_debe - importe_haber, "#,###,##0.00")
        RegistrosToolStripStatusLabel.Text = dtRESUMEN2.Rows.Count.ToString
        ' Set last, so the LostFocus check knows that this customer's data is now on screen.
        cliente_mostrado = numero_cliente
        Return True

    End Function

    ''' <summary>
    ''' In MDI mode the form is placed at the top-left corner and maximized if the configuration
    ''' asks for it. Otherwise it gets the fixed window size and sits 110 pixels below the menu
    ''' form's top edge, aligned with its left edge.
    ''' </summary>
    Private Sub frmListadosMovimientosVentasResumenCuenta_Load(sender As System.Object, e As EventArgs) Handles MyBase.Load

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

        ' Header clicks must not reorder rows, so the grid keeps the RENGLON order set in
        ' Calcular.
        For l As Integer = 0 To dg.Columns.Count - 1
            dg.Columns(l).SortMode = DataGridViewColumnSortMode.NotSortable
        Next

        ' Starts in compact view, which hides grid columns from index 9 on.
        CompactoToolStripMenuItem_Click(sender, e)

    End Sub

    ''' <summary>
    ''' Validates, fetches a new table and shows it in the shared report viewer. It does not go
    ''' through Calcular, so the grid, the totals and cliente_mostrado keep their previous values.
    ''' </summary>
    Private Sub ImpresoraToolStripButton_Click(sender As System.Object, e As System.EventArgs) Handles ImpresoraToolStripButton.Click


        Dim codigo_integer As Integer
        ' Every output action repeats these checks in this order: numeric customer number,
        ' existing customer, then each date that is not blank. Any failure shows a message and
        ' stops before data is fetched.
        If Integer.TryParse(txtNumero_cliente.Text, codigo_integer) = False Then
            MessageBox.Show("Número de cliente inválido.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtNumero_cliente.Focus()
            Exit Sub
        End If
        If oTABLA_CLIENTES.EXISTE(codigo_integer) = False Then
            MessageBox.Show("Número de cliente inexistente.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtNumero_cliente.Focus()
            Exit Sub
        End If

        Dim fecha_desde As DateTime
        ' "  /  /" is the text of an untouched masked date box, meaning no date was typed. Any
        ' other text must parse with DateTime.TryParse under the current culture.
        If txtFecha_desde.Text <> "  /  /" Then
            If DateTime.TryParse(txtFecha_desde.Text, fecha_desde) = False Then
                MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
        End If

        Dim fecha_hasta As DateTime
        If txtFecha_hasta.Text <> "  /  /" Then
            If DateTime.TryParse(txtFecha_hasta.Text, fecha_hasta) = False Then
                MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
        End If

        ' Blank bounds make the range open-ended, from 1 January 1950 up to today. Example: both
        ' boxes empty gives 01/01/1950 to the current date. Only the end date filled gives
        ' 01/01/1950 to that date.
        If txtFecha_desde.Text = "  /  /" Then
            fecha_desde = #1/1/1950#
        End If
        If txtFecha_hasta.Text = "  /  /" Then
            fecha_hasta = Date.Today
        End If

        ' Fetched with the same arguments Calcular would use: the current currency code and the
        ' state of the checkbox.
        dtRESUMEN2 = oVentasResumenCuenta.Calcular(codigo_integer, TiposConversionMonetariaENUM.ConversionLocal, CByte(txtTipo_moneda.Text), fecha_desde, fecha_hasta, chkExcluir_incobrables.Checked)

        '* *************************************************************************************************************
        '* LIMPIO EL PDF
        '* *************************************************************************************************************
        frmReportesViewer.crv.ReportSource = Nothing


        '* *************************************************************************************************************
        '* LLAMO AL REPORTE
        '* *************************************************************************************************************
        Dim report As New crListados_movimientos_ventas_resumen_cuenta
        report.Database.Tables(0).SetDataSource(dtRESUMEN2)
        report.VerifyDatabase()
        ' Header parameters come from the company record at REGISTRO_CUIT and from the customer
        ' table. The dates passed are the resolved ones, so blank boxes print as 01/01/1950 and
        ' today.
        report.SetParameterValue("NOMBRE_EMPRESA", oTABLA_CUITS.SELECT_NOMBRE(REGISTRO_CUIT))
        report.SetParameterValue("CUIT_EMPRESA", oTABLA_CUITS.SELECT_CUIT(REGISTRO_CUIT))
        report.SetParameterValue("NUMERO_CLIENTE", codigo_integer)
        report.SetParameterValue("NOMBRE_CLIENTE", oTABLA_CLIENTES.SELECT_NOMBRE(codigo_integer))
        report.SetParameterValue("FECHA_DESDE", fecha_desde)
        report.SetParameterValue("FECHA_HASTA", fecha_hasta)
        report.SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)
        frmReportesViewer.crv.ReportSource = report
        frmReportesViewer.Text = Me.Text
        ' The viewer is modal, so the report stays in use until it closes. Disposing the default
        ' form instance makes the next access to frmReportesViewer create a new one; the report is
        ' then closed and disposed.
        frmReportesViewer.ShowDialog()
        frmReportesViewer.Dispose()
        report.Close()
        report.Dispose()

    End Sub

    ''' <summary>
    ''' Exports the statement to a new workbook through Excel interop, so Excel must be installed.
    ''' The saved file is then opened.
    ''' </summary>
    Private Sub ExcelToolStripButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ExcelToolStripButton.Click

        Dim numero_cliente As Integer
        If Int32.TryParse(txtNumero_cliente.Text, numero_cliente) = False Then
            MessageBox.Show("Número de cliente inválido.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtNumero_cliente.Focus()
            Exit Sub
        End If
        If oTABLA_CLIENTES.EXISTE(numero_cliente) = False Then
            MessageBox.Show("Número de cliente inexistente.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtNumero_cliente.Focus()
            Exit Sub
        End If

        Dim fecha_desde As DateTime
        If txtFecha_desde.Text <> "  /  /" Then
            If DateTime.TryParse(txtFecha_desde.Text, fecha_desde) = False Then
                MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
        End If

        Dim fecha_hasta As DateTime
        If txtFecha_hasta.Text <> "  /  /" Then
            If DateTime.TryParse(txtFecha_hasta.Text, fecha_hasta) = False Then
                MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
        End If

        If txtFecha_desde.Text = "  /  /" Then
            fecha_desde = #1/1/1950#
        End If
        If txtFecha_hasta.Text = "  /  /" Then
            fecha_hasta = Date.Today
        End If

        ' Fetched before the save dialog, so the query runs even if the user then cancels.
        dtRESUMEN2 = oVentasResumenCuenta.Calcular(numero_cliente, TiposConversionMonetariaENUM.ConversionLocal, CByte(txtTipo_moneda.Text), fecha_desde, fecha_hasta, chkExcluir_incobrables.Checked)

        'VERIFICO SI EXISTE ALGUN ARCHIVO generado
        Dim todo_ok As Boolean = True
        Dim f As String = ""
        ' The suggested name is RESUMEN DE CUENTA followed by the customer name shown in
        ' txtNombre, in the user's Documents folder.
        f = "RESUMEN DE CUENTA " & txtNombre.Text
        SaveDlg.Filter = "Archivo de Microsoft Excel (*.XLSX)|*.XLSX"
        SaveDlg.DefaultExt = "XLSX"
        SaveDlg.FileName = f
        SaveDlg.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
        If SaveDlg.ShowDialog <> Windows.Forms.DialogResult.Cancel Then

            f = SaveDlg.FileName
            Me.Cursor = Cursors.WaitCursor

            ' Excel and the workbook are created before the Try, so the Finally below always has
            ' both to close.
            Dim appl As New Microsoft.Office.Interop.Excel.Application
            Dim wb As Microsoft.Office.Interop.Excel.Workbook = appl.Workbooks.Add()
            Try
            ' Excel's own prompts, such as the one SaveAs raises for an existing file, are
            ' suppressed for this session.
            appl.DisplayAlerts = False
            Dim ws As Microsoft.Office.Interop.Excel.Worksheet
            ws = wb.Worksheets(1)

            ws.Cells(1, 1) = oTABLA_CUITS.SELECT_NOMBRE(REGISTRO_CUIT)
            ws.Cells(2, 1) = oTABLA_CUITS.SELECT_CALLE(REGISTRO_CUIT) & " - " & oTABLA_CUITS.SELECT_LOCALIDAD(REGISTRO_CUIT) & " -  " & oTIPOS_PROVINCIA.SELECT_NOMBRE(oTABLA_CUITS.SELECT_CODIGO_PROVINCIA(REGISTRO_CUIT))
            ' The leading apostrophe makes Excel keep the line as text.
            ws.Cells(3, 1) = "'CUIT " & oTABLA_CUITS.SELECT_CUIT(REGISTRO_CUIT)

            'TITULO DE ROPORTE
            ws.Cells(6, 1) = "RESUMEN DE CUENTA"
            ws.Range(ws.Cells(6, 1), ws.Cells(6, 1)).Font.Underline = Microsoft.Office.Interop.Excel.XlUnderlineStyle.xlUnderlineStyleSingle

            'FILTROS UTILIZADOS
            ws.Cells(7, 1) = "CLIENTE: " & txtNumero_cliente.Text & " - " & txtNombre.Text
            ' The filter line uses the raw box text, so blank dates appear as the empty mask, not
            ' as the 1950 and today defaults used in the query.
            ws.Cells(8, 1) = "DESDE: " & txtFecha_desde.Text & " - HASTA: " & txtFecha_hasta.Text

            'ENCABEZADOS
            Dim fila_excel As Integer = 9
            For columna_grilla As Integer = 0 To dtEncabezadoXLSX.Rows.Count - 1
                ws.Cells(fila_excel, columna_grilla + 1) = dtEncabezadoXLSX.Rows(columna_grilla).Item("leyenda")
            Next

            ' Puts a top and bottom border on the header row across all mapped columns.
            With ws.Range(ws.Cells(fila_excel, 1), ws.Cells(fila_excel, dtEncabezadoXLSX.Rows.Count))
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

            '* *************************************************************************************************************
            '* PASO LOS DATOS A EXCEL
            '* *************************************************************************************************************
            ProgresoToolStripProgressBar.Visible = True
            ProgresoToolStripProgressBar.Minimum = 0
            ' Maximum is the row count minus one because Value is set to the zero-based row index;
            ' Math.Max keeps it at 0 when there are no rows.
            ProgresoToolStripProgressBar.Maximum = Math.Max(0, dtRESUMEN2.Rows.Count - 1)

            For posicion_fila_grilla As Integer = 0 To dtRESUMEN2.Rows.Count - 1
                For posicion_columna_grilla As Integer = 0 To dtEncabezadoXLSX.Rows.Count - 1
                    ' Cells are written one at a time: table row r goes to sheet row 10 + r, and
                    ' column c reads the campo of map row c. Example: the third row's
                    ' IMPORTE_HABER lands in row 12, column E.
                    ws.Cells(fila_excel + 1 + posicion_fila_grilla, posicion_columna_grilla + 1) = dtRESUMEN2.Rows(posicion_fila_grilla).Item(dtEncabezadoXLSX.Rows(posicion_columna_grilla).Item("campo").ToString)
                    ProgresoToolStripProgressBar.Value = posicion_fila_grilla
                Next
            Next
            ProgresoToolStripProgressBar.Visible = False

            '* FORMATO DE LOS TOTALES SUPERIORES
            For posicion_columna_grilla As Integer = 0 To dtEncabezadoXLSX.Rows.Count - 1
                If dtEncabezadoXLSX.Rows(posicion_columna_grilla).Item("totaliza") Then
                    ' An R1C1 relative SUM goes one row below the data. Example with 3 data rows:
                    ' the total sits in row 13, and R[-3]C:R[-1]C covers rows 10 to 12 of the same
                    ' column. Only DEBE and HABER get it.
                    ws.Range(ws.Cells(fila_excel + dtRESUMEN2.Rows.Count + 1, posicion_columna_grilla + 1), ws.Cells(fila_excel + dtRESUMEN2.Rows.Count + 1, posicion_columna_grilla + 1)).FormulaR1C1 = "=SUM(R[-" & dtRESUMEN2.Rows.Count & "]C:R[-1]C)"
                    ' Only the total cell is formatted here; the data cells are formatted in the
                    ' next loop.
                    ws.Range(ws.Cells(fila_excel + dtRESUMEN2.Rows.Count + 1, posicion_columna_grilla + 1), ws.Cells(fila_excel + dtRESUMEN2.Rows.Count + 1, posicion_columna_grilla + 1)).NumberFormat = dtEncabezadoXLSX.Rows(posicion_columna_grilla).Item("formato").ToString
                End If
            Next

            '*     Trucha solucion para el formato del abecen.
            For posicion_columna_grilla As Integer = 0 To dtEncabezadoXLSX.Rows.Count - 1
                If dtEncabezadoXLSX.Rows(posicion_columna_grilla).Item("formato").ToString <> "" Then
                    ' The format covers rows 10 through the last data row.
                    ws.Range(ws.Cells(fila_excel + 1, posicion_columna_grilla + 1), ws.Cells(fila_excel + dtRESUMEN2.Rows.Count, posicion_columna_grilla + 1)).NumberFormat = dtEncabezadoXLSX.Rows(posicion_columna_grilla).Item("formato").ToString
                End If
            Next

            For posicion_columna_grilla As Integer = 0 To dtEncabezadoXLSX.Rows.Count - 1
                Select Case dtEncabezadoXLSX.Rows(posicion_columna_grilla).Item("alineado").ToString
                    Case "DERECHA"
                        ' Right alignment spans the header row and the data rows of each DERECHA
                        ' column, but not the total row.
                        ws.Range(ws.Cells(fila_excel, posicion_columna_grilla + 1), ws.Cells(fila_excel + dtRESUMEN2.Rows.Count, posicion_columna_grilla + 1)).HorizontalAlignment = Microsoft.Office.Interop.Excel.XlHAlign.xlHAlignRight
                End Select
            Next

            ' Bottom border under the last data row, separating the data from the totals.
            With ws.Range(ws.Cells(fila_excel + dtRESUMEN2.Rows.Count, 1), ws.Cells(fila_excel + dtRESUMEN2.Rows.Count, dtEncabezadoXLSX.Rows.Count))
                With .Borders(Microsoft.Office.Interop.Excel.XlBordersIndex.xlEdgeBottom)
                    .LineStyle = Microsoft.Office.Interop.Excel.XlLineStyle.xlContinuous
                    .ColorIndex = Microsoft.Office.Interop.Excel.XlColorIndex.xlColorIndexAutomatic
                End With
            End With


            'ajusto las columnas
            ws.Range(ws.Cells(fila_excel, 1), ws.Cells(fila_excel + dtRESUMEN2.Rows.Count + 1, ws.Columns.Count)).Columns.AutoFit()

            Me.Cursor = Cursors.Default

            Try
                wb.SaveAs(f)
                todo_ok = True
            Catch ex As Exception
                todo_ok = False
                MessageBox.Show(ex.Message, "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try

            Finally
            ' Runs whether the export succeeded or not: it restores the cursor, closes the
            ' workbook and quits the Excel process.
            Me.Cursor = Cursors.Default
            wb.Close()
            appl.Quit()
            appl = Nothing
            End Try

            ' Opens the saved workbook with whatever program the system associates with XLSX
            ' files.
            If todo_ok = True Then Process.Start(f)

        End If

    End Sub


    ''' <summary>
    ''' Selecting the whole text on focus lets a new date be typed over the old one at once.
    ''' </summary>
    Private Sub txtFecha_desde_GotFocus(sender As System.Object, e As System.EventArgs) Handles txtFecha_desde.GotFocus
        txtFecha_desde.SelectAll()
    End Sub

    Private Sub txtFecha_hasta_GotFocus(sender As Object, e As EventArgs) Handles txtFecha_hasta.GotFocus
        txtFecha_hasta.SelectAll()
    End Sub

    Private Sub txtFecha_hasta_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtFecha_hasta.KeyPress
        KeyPressed(e, KeyPressedENUM.NUMERO)
    End Sub

    Private Sub txtFecha_desde_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtFecha_desde.KeyPress
        KeyPressed(e, KeyPressedENUM.NUMERO)
    End Sub

    ''' <summary>
    ''' A calendar pick is written into the masked box as dd/MM/yyyy, and the later validation
    ''' parses that text.
    ''' </summary>
    Private Sub dtpHasta_CloseUp(sender As Object, e As EventArgs) Handles dtpHasta.CloseUp
        txtFecha_hasta.Text = Format(dtpHasta.Value, "dd/MM/yyyy")
    End Sub

    Private Sub dtpDesde_CloseUp(sender As Object, e As EventArgs) Handles dtpDesde.CloseUp
        txtFecha_desde.Text = Format(dtpDesde.Value, "dd/MM/yyyy")
    End Sub

    Private Sub SalirToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalirToolStripButton.Click
        Me.Close()
    End Sub

    Private Sub cmdSalir_Click(sender As Object, e As EventArgs) Handles cmdSalir.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Shows the grid columns from index 9 on. The compact and extended menu items are kept as a
    ''' mutually exclusive checked pair.
    ''' </summary>
    Private Sub ExtedidoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ExtendidoToolStripMenuItem.Click

        CompactoToolStripMenuItem.Checked = False
        ExtendidoToolStripMenuItem.Checked = True
        For i As Integer = 9 To dg.Columns.Count - 1
            dg.Columns(i).Visible = True
        Next

    End Sub

    ''' <summary>
    ''' Hides the same columns, and Load also calls it for the starting layout. The indexes refer to
    ''' designer column positions, so adding or reordering grid columns changes which ones are
    ''' hidden.
    ''' </summary>
    Private Sub CompactoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CompactoToolStripMenuItem.Click

        CompactoToolStripMenuItem.Checked = True
        ExtendidoToolStripMenuItem.Checked = False
        For i As Integer = 9 To dg.Columns.Count - 1
            dg.Columns(i).Visible = False
        Next

    End Sub

    ''' <summary>
    ''' Only the text boxes change, so the grid keeps its previous amounts until the next
    ''' calculation.
    ''' </summary>
    Private Sub TipoMonedaLocalToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TipoMonedaLocalToolStripMenuItem.Click
        txtTipo_moneda.Text = CByte(mVariablesGlobales.MONEDA_LOCAL).ToString
        txtSigno_moneda.Text = oTIPOS_MONEDA.SELECT_SIGNO(CByte(mVariablesGlobales.MONEDA_LOCAL))

    End Sub

    Private Sub TipoMonedaExtranjeraToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TipoMonedaExtranjeraToolStripMenuItem.Click
        Dim tipoMoneda As mTiposGeneral.TiposMonedaENUM
        tipoMoneda = oBuscar_tipos_moneda.Buscar(True, 0)
        ' A search result of 0 means nothing was chosen, and the current currency stays.
        If tipoMoneda <> 0 Then
            txtTipo_moneda.Text = CByte(tipoMoneda).ToString
            txtSigno_moneda.Text = oTIPOS_MONEDA.SELECT_SIGNO(CByte(tipoMoneda))
        End If

    End Sub

    ''' <summary>
    ''' Recalculates the screen, exports the statement to a PDF, lets the user review the message,
    ''' then sends it with the company's mail settings and records the send date on the customer.
    ''' </summary>
    Private Sub EnviarMailToolStripLabel1_Click(sender As Object, e As EventArgs) Handles EnviarMailToolStripLabel1.Click

        Dim numero_cliente As Integer
        If Int32.TryParse(txtNumero_cliente.Text, numero_cliente) = False Then
            MessageBox.Show("Número cliente incorrecto.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtNumero_cliente.Focus()
            Exit Sub
        End If
        If oTABLA_CLIENTES.EXISTE(numero_cliente) = False Then
            MessageBox.Show("Número cliente inexistente.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtNumero_cliente.Focus()
            Exit Sub
        End If

        Dim fecha_desde As DateTime
        If txtFecha_desde.Text <> "  /  /" Then
            If DateTime.TryParse(txtFecha_desde.Text, fecha_desde) = False Then
                MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtFecha_desde.Focus()
                Exit Sub
            End If
        End If

        Dim fecha_hasta As DateTime
        If txtFecha_hasta.Text <> "  /  /" Then
            If DateTime.TryParse(txtFecha_hasta.Text, fecha_hasta) = False Then
                MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtFecha_hasta.Focus()
                Exit Sub
            End If
        End If

        If txtFecha_desde.Text = "  /  /" Then
            fecha_desde = #1/1/1950#
        End If
        If txtFecha_hasta.Text = "  /  /" Then
            fecha_hasta = Date.Today
        End If

        Dim archivo_pdf As String
        Dim cuenta_mail_hasta As String
        Dim cuenta_mail_asunto As String
        Dim cuenta_mail_cuerpo As String
        Dim archivos_adjuntos() As String

        ' Calcular refreshes the grid and totals first. Since it always returns True, this block
        ' runs whenever validation passed.
        If Calcular(numero_cliente, fecha_desde, fecha_hasta) Then

            ' The PDF has a fixed name in the application data folder, so each export overwrites
            ' the previous one.
            archivo_pdf = CONST_CARPETA_APPLICATION_DATA & "\RESUMEN DE CUENTA.PDF"
            archivos_adjuntos = {archivo_pdf}

            Me.Cursor = Cursors.WaitCursor
            ProcesandoToolStripStatusLabel.Text = "Preparando adjuntos ..."
            StatusStrip1.Refresh()
            cuenta_mail_hasta = oTABLA_CLIENTES.SELECT_MAIL(numero_cliente)
            cuenta_mail_asunto = "RESUMEN DE CUENTA " & oTABLA_CLIENTES.SELECT_NOMBRE(numero_cliente)
            cuenta_mail_cuerpo = "Buenos días, " & vbNewLine & vbNewLine & "Adjunto RESUMEN DE CUENTA " & oTABLA_CLIENTES.SELECT_NOMBRE(numero_cliente) & vbNewLine & "Atte" & vbNewLine & vbNewLine & "Enviado automáticamente desde Nimbo Sistemas Gestión Total (GT)" & vbNewLine

            ' With no mail address on file, the cursor and status text are reset and the action
            ' stops before any report is built, although the grid has already been refreshed.
            If cuenta_mail_hasta = "" Then
                oMessageBox.MostrarError("No se estableció el Mail del cliente.", "LISTADOS > MOVIMIENTOS > VENTAS > Resúmen de cuenta.", "", Nothing)
                Me.Cursor = Cursors.Default
                ProcesandoToolStripStatusLabel.Text = ""
                StatusStrip1.Refresh()
                Exit Sub
            End If

            '* *************************************************************************************************************
            '* LIMPIO EL PDF
            '* *************************************************************************************************************
            frmReportesViewer.crv.ReportSource = Nothing
            ' The report gets its own fetch with the same arguments Calcular used.
            dtRESUMEN2 = oVentasResumenCuenta.Calcular(numero_cliente, TiposConversionMonetariaENUM.ConversionLocal, CByte(txtTipo_moneda.Text), fecha_desde, fecha_hasta, chkExcluir_incobrables.Checked)

            '* *************************************************************************************************************
            '* LLAMO AL REPORTE
            '* *************************************************************************************************************
            Dim report As New crListados_movimientos_ventas_resumen_cuenta
            report.Database.Tables(0).SetDataSource(dtRESUMEN2)
            report.VerifyDatabase()
            report.SetParameterValue("NOMBRE_EMPRESA", oTABLA_CUITS.SELECT_NOMBRE(REGISTRO_CUIT))
            report.SetParameterValue("CUIT_EMPRESA", oTABLA_CUITS.SELECT_CUIT(REGISTRO_CUIT))
            ' The box text already passed TryParse above, so this parse yields the same value as
            ' numero_cliente.
            report.SetParameterValue("NUMERO_CLIENTE", Integer.Parse(txtNumero_cliente.Text))
            report.SetParameterValue("NOMBRE_CLIENTE", oTABLA_CLIENTES.SELECT_NOMBRE(numero_cliente))
            report.SetParameterValue("FECHA_DESDE", fecha_desde)
            report.SetParameterValue("FECHA_HASTA", fecha_hasta)
            report.SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)
            '* *************************************************************************************************************
            '* GENERO EL PDF
            '* *************************************************************************************************************
            'VARIABLES NECESARIAS PARA EXPORTAR PDF
            Dim DiskOpts As New CrystalDecisions.Shared.DiskFileDestinationOptions
            ' The export is set to write a PDF straight to archivo_pdf with default PDF options.
            Dim FormatOpt As New CrystalDecisions.Shared.PdfRtfWordFormatOptions
            Me.Cursor = Cursors.WaitCursor
            DiskOpts.DiskFileName = archivo_pdf
            With report.ExportOptions
                .ExportDestinationType = CrystalDecisions.Shared.ExportDestinationType.DiskFile
                .ExportFormatType = CrystalDecisions.Shared.ExportFormatType.PortableDocFormat
                .DestinationOptions = DiskOpts
                .FormatOptions = FormatOpt
            End With
            Dim genero_pdf As Boolean = True
            ' An export failure is reported and cancels sending. The report is closed and disposed
            ' either way.
            Try
                report.Export()
            Catch ex As Exception
                oMessageBox.MostrarExepcion("No se pudo generar el archivo PDF.", "Enviar recibo por e-mail.", ex, "")
                genero_pdf = False
            End Try
            report.Close()
            report.Dispose()
            ProcesandoToolStripStatusLabel.Text = ""
            StatusStrip1.Refresh()
            '* *************************************************************************************************************
            'ENVIO EL MAIL
            '* *************************************************************************************************************
            If genero_pdf Then
                Me.Cursor = Cursors.WaitCursor
                Dim cuenta_mail_con_copia As String = ""
                ' Show gets the address, an empty CC, the subject, the body and the attachment.
                ' The mail is sent only when Show returns True, using the SMTP user, password,
                ' host, port, SSL flag, sender address and company name stored at REGISTRO_CUIT.
                If oMail.Show(cuenta_mail_hasta, cuenta_mail_con_copia, cuenta_mail_asunto, cuenta_mail_cuerpo, archivos_adjuntos) Then
                    oMail.Send(oTABLA_CUITS.SELECT_FE_MAIL_SMTP_USERNAME(REGISTRO_CUIT), oTABLA_CUITS.SELECT_FE_MAIL_SMTP_PASSWORD(REGISTRO_CUIT), oTABLA_CUITS.SELECT_FE_MAIL_SMTP_HOST(REGISTRO_CUIT), oTABLA_CUITS.SELECT_FE_MAIL_SMTP_PORT(REGISTRO_CUIT), oTABLA_CUITS.SELECT_FE_MAIL_SMTP_ENABLE_SSL(REGISTRO_CUIT), oTABLA_CUITS.SELECT_FE_MAIL_SMTP_MAIL(REGISTRO_CUIT), oTABLA_CUITS.SELECT_NOMBRE(REGISTRO_CUIT), cuenta_mail_hasta, "", cuenta_mail_asunto, cuenta_mail_cuerpo, archivos_adjuntos)
                    Me.Cursor = Cursors.Default
                    '* *************************************************************************************************************
                    '* ACTUALIZO LA TABLA CLIENTES
                    '* *************************************************************************************************************
                    Using cn2 As New SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                        cn2.Open()
                        Dim tr2 As SqlClient.SqlTransaction = cn2.BeginTransaction
                        oTABLA_CLIENTES.UPDATE_FECHA_MAIL_RESUMEN(tr2, numero_cliente, Date.Now)
                        tr2.Commit()
                    End Using
                    '* *************************************************************************************************************
                    '* BORRO EL ARCHIVO PDF
                    '* *************************************************************************************************************
                    Try
                        ' The temporary PDF is deleted only on the send path; when Show returns
                        ' False, the file stays until the next export overwrites it.
                        System.IO.File.Delete(archivo_pdf)
                    Catch ex As Exception
                        oMessageBox.MostrarExepcion("Error al borrar el archivo PDF.", "LISTADOS > MOVIMIENTOS > VENTAS > Resúmen de cuenta.", ex, Nothing)
                    End Try
                    Me.Cursor = Cursors.Default
                End If
            End If
            ' Final cursor reset for the paths where nothing was sent.
            Me.Cursor = Cursors.Default
        End If

    End Sub

    ''' <summary>
    ''' Uses the same validation and date defaults as the other actions, then hands the resolved
    ''' range to Calcular, which fills the grid and totals. Example: customer 42 with both dates
    ''' blank shows the statement from 01/01/1950 to today.
    ''' </summary>
    Private Sub CalcularToolStripButton_Click(sender As System.Object, e As System.EventArgs) Handles CalcularToolStripButton.Click

        Dim numero_cliente As Integer
        If Int32.TryParse(txtNumero_cliente.Text, numero_cliente) = False Then
            MessageBox.Show("Número cliente incorrecto.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtNumero_cliente.Focus()
            Exit Sub
        End If
        If oTABLA_CLIENTES.EXISTE(numero_cliente) = False Then
            MessageBox.Show("Número cliente inexistente.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtNumero_cliente.Focus()
            Exit Sub
        End If

        Dim fecha_desde As DateTime
        If txtFecha_desde.Text <> "  /  /" Then
            If DateTime.TryParse(txtFecha_desde.Text, fecha_desde) = False Then
                MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtFecha_desde.Focus()
                Exit Sub
            End If
        End If

        Dim fecha_hasta As DateTime
        If txtFecha_hasta.Text <> "  /  /" Then
            If DateTime.TryParse(txtFecha_hasta.Text, fecha_hasta) = False Then
                MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtFecha_hasta.Focus()
                Exit Sub
            End If
        End If

        If txtFecha_desde.Text = "  /  /" Then
            fecha_desde = #1/1/1950#
        End If
        If txtFecha_hasta.Text = "  /  /" Then
            fecha_hasta = Date.Today
        End If

        Calcular(numero_cliente, fecha_desde, fecha_hasta)

    End Sub

    Private Sub FormatoToolStripDropDownButton1_Click(sender As System.Object, e As System.EventArgs) Handles FormatoToolStripDropDownButton1.Click

    End Sub
End Class

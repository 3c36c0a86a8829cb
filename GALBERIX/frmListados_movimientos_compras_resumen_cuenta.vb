' Shows one supplier's account summary (debits, credits, balance and advance payments) for a date
' range in a grid, and can also print it as a report or export it to an XLSX workbook. The show,
' print and export handlers each validate the supplier number and both dates the same way, then
' call oListadosComprasResumenCuenta.Calcular to refill dtResumenCuenta. Only the show handler
' binds the grid and records proveedor_mostrado, which the supplier box's LostFocus handler
' compares against to clear stale results. The constructor builds dtEncabezadoXLSX, a column map
' that alone drives the export's layout: field, header text, alignment, number format and whether
' a SUM row is written.
Imports Fenix_Datos_GT
Imports ZenlaNix

Public Class frmListados_movimientos_compras_resumen_cuenta

    ''' <summary>
    ''' Latest result of Calcular. Print and export replace it without rebinding the grid, so
    ''' afterwards the field can differ from the table the grid is showing.
    ''' </summary>
    Private dtResumenCuenta As DataSetListados_movimientos_compras_resumen_cuenta.RESUMEN_CUENTADataTable = New DataSetListados_movimientos_compras_resumen_cuenta.RESUMEN_CUENTADataTable
    ''' <summary>
    ''' Supplier whose results are in the grid; zero until the first successful show. LostFocus
    ''' clears the grid only when the typed number differs from this value.
    ''' </summary>
    Dim proveedor_mostrado As Long = 0
    ''' <summary>
    ''' Export column map: row order is column order in the sheet (row 0 is column A), and each
    ''' "campo" is used as a column name to read values from the result rows.
    ''' </summary>
    Private dtEncabezadoXLSX As New DataSetLISTADOS_ENCABEZADOS_XLSX.ENCABEZADODataTable

    ''' <summary>
    ''' Adds six map rows in the order they should appear in the sheet. "formato" is set only for
    ''' the three amount columns; the export applies a number format only where it is non-empty.
    ''' </summary>
    Sub New()
        MyBase.New()
        Me.InitializeComponent()
        Dim dr As DataSetLISTADOS_ENCABEZADOS_XLSX.ENCABEZADORow

        dr = dtEncabezadoXLSX.NewENCABEZADORow
        dr("campo") = "FECHA_CONTABLE"
        dr("leyenda") = "FECHA CONTABLE"
        dr("alineado") = "IZQUIERDA"
        dr("totaliza") = False
        dtEncabezadoXLSX.Rows.Add(dr)

        dr = dtEncabezadoXLSX.NewENCABEZADORow
        dr("campo") = "NUMERO COMPROBANTE"
        dr("leyenda") = "Nº COMPROBANTE"
        dr("alineado") = "IZQUIERDA"
        dr("totaliza") = False
        dtEncabezadoXLSX.Rows.Add(dr)

        dr = dtEncabezadoXLSX.NewENCABEZADORow
        dr("campo") = "DESCRIPCION"
        dr("leyenda") = "DESCRIPCION"
        dr("alineado") = "IZQUIERDA"
        dr("totaliza") = False
        dtEncabezadoXLSX.Rows.Add(dr)

        dr = dtEncabezadoXLSX.NewENCABEZADORow
        dr("campo") = "IMPORTE_DEBE"
        dr("leyenda") = "DEBE"
        dr("alineado") = "DERECHA"
        ' DEBE and HABER are the only columns with totaliza True, so only they get a SUM formula
        ' under the data. SALDO ACUMULADO is formatted but not totalled.
        dr("totaliza") = True
        dr("formato") = "###,###,##0.00"
        dtEncabezadoXLSX.Rows.Add(dr)

        dr = dtEncabezadoXLSX.NewENCABEZADORow
        dr("campo") = "IMPORTE_HABER"
        dr("leyenda") = "HABER"
        dr("alineado") = "DERECHA"
        dr("totaliza") = True
        dr("formato") = "###,###,##0.00"
        dtEncabezadoXLSX.Rows.Add(dr)

        dr = dtEncabezadoXLSX.NewENCABEZADORow
        dr("campo") = "SALDO ACUMULADO"
        dr("leyenda") = "SALDO"
        dr("alineado") = "DERECHA"
        dr("totaliza") = False
        dr("formato") = "###,###,##0.00"
        dtEncabezadoXLSX.Rows.Add(dr)

    End Sub

    ''' <summary>
    ''' In MDI mode the form goes to the top-left corner and may be maximized by configuration;
    ''' otherwise it gets a fixed size and sits 110 pixels below the menu form's top. Grid sorting
    ''' is then disabled so rows stay in the RENGLON order that the show handler's BindingSource
    ''' imposes.
    ''' </summary>
    Private Sub frmListadosMovimientosComprasResumenCuenta_Load(sender As Object, e As EventArgs) Handles Me.Load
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
        For i As Integer = 0 To dg.Columns.Count - 1 Step 1
            dg.Columns(i).SortMode = DataGridViewColumnSortMode.NotSortable
        Next

    End Sub


    ''' <summary>
    ''' A zero result from the lookup means nothing was chosen, and the box is left as it was. The
    ''' LostFocus handler is called directly because setting Text in code does not fire LostFocus,
    ''' and the name and stale results still need refreshing.
    ''' </summary>
    Private Sub cmdBuscarProveedor_Click(sender As Object, e As EventArgs) Handles cmdBuscarProveedor.Click
        Dim nProveedor As Integer = 0
        nProveedor = oBuscar_proveedor.Buscar()
        If nProveedor = 0 Then Exit Sub
        txtNumero_proveedor.Text = nProveedor.ToString
        Call txtNumero_proveedor_LostFocus(sender, e)
    End Sub

    ''' <summary>
    ''' F3 in the supplier box opens the same lookup as the button.
    ''' </summary>
    Private Sub txtNumero_proveedor_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNumero_proveedor.KeyDown
        If e.KeyCode = Keys.F3 Then
            Call cmdBuscarProveedor_Click(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' Keystrokes are filtered by the shared KeyPressed helper in its CON_PUNTO mode; the date
    ''' boxes use the same call.
    ''' </summary>
    Private Sub txtNumero_proveedor_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNumero_proveedor.KeyPress
        KeyPressed(e, KeyPressedENUM.CON_PUNTO)
    End Sub

    ''' <summary>
    ''' Trims the box and resolves the supplier name. Text that does not parse clears only the name,
    ''' and the grid and totals stay. When the number parses and differs from proveedor_mostrado,
    ''' the grid and three totals reset to 0.00. For example, if 15 is shown and 15 is typed again,
    ''' nothing is cleared; typing 20 clears it.
    ''' </summary>
    Private Sub txtNumero_proveedor_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNumero_proveedor.LostFocus
        txtNumero_proveedor.Text = txtNumero_proveedor.Text.Trim
        Dim nProveedor As Integer = 0
        If Not Integer.TryParse(txtNumero_proveedor.Text, nProveedor) Then
            txtNombre.Text = ""
            Exit Sub
        Else
            txtNombre.Text = oTABLA_PROVEEDORES.SELECT_NOMBRE(nProveedor)
            If proveedor_mostrado <> nProveedor Then
                dg.DataSource = Nothing
                txtImporte_debe.Text = Format(0, "#,###,##0.00")
                txtImporte_haber.Text = Format(0, "#,###,##0.00")
                txtImporte_saldo.Text = Format(0, "#,###,##0.00")
            End If
        End If
    End Sub

    ''' <summary>
    ''' The supplier must parse and pass EXISTE, then both dates must parse. Any failure shows a
    ''' message and stops; supplier errors also return focus to the box, but date errors do not. The
    ''' order of the two dates is not checked.
    ''' </summary>
    Private Sub MostrarToolStripButton_Click(sender As Object, e As EventArgs) Handles CalculosToolStripButton.Click
        Dim nProveedor As Integer = 0
        If Not Integer.TryParse(txtNumero_proveedor.Text, nProveedor) Then
            MessageBox.Show("Número proveedor incorrecto.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtNumero_proveedor.Focus()
            Exit Sub
        ElseIf Not oTABLA_PROVEEDORES.EXISTE(nProveedor) Then
            MessageBox.Show("Número proveedor inexistente.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtNumero_proveedor.Focus()
            Exit Sub
        End If
        Dim dFecha_desde As Date
        If Not Date.TryParse(txtFecha_desde.Text, dFecha_desde) Then
            MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        Dim dFecha_hasta As Date
        If Not Date.TryParse(txtFecha_hasta.Text, dFecha_hasta) Then
            MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        dtResumenCuenta = oListadosComprasResumenCuenta.Calcular(nProveedor, dFecha_desde, dFecha_hasta)

        ' The BindingSource sorts by RENGLON, so the grid follows line order whatever the table's
        ' row order. AutoGenerateColumns False limits the grid to the columns defined in the
        ' designer.
        Dim bs As New BindingSource
        bs.DataSource = dtResumenCuenta
        bs.Sort = "RENGLON"
        dg.AutoGenerateColumns = False
        dg.DataSource = bs

        Dim nImporteDebe As Decimal = 0
        Dim nImporteHaber As Decimal = 0
        Dim nImporteAdelantos As Decimal = 0

        ' Saldo is computed as debe minus haber, for example 1,500.00 − 400.00 = 1,100.00. Advance
        ' payments are summed into their own box and do not enter the saldo.
        For Each drResumen As DataSetListados_movimientos_compras_resumen_cuenta.RESUMEN_CUENTARow In dtResumenCuenta.Rows
            nImporteDebe += drResumen.IMPORTE_DEBE
            nImporteHaber += drResumen.IMPORTE_HABER
            nImporteAdelantos += drResumen.IMPORTE_PAGO_A_CUENTA
        Next
        txtImporte_debe.Text = Format(nImporteDebe, "###,###,##0.00")
        txtImporte_haber.Text = Format(nImporteHaber, "###,###,##0.00")
        txtImporte_saldo.Text = Format(nImporteDebe - nImporteHaber, "###,###,##0.00")
        txtImporte_adelantos.Text = Format(nImporteAdelantos, "###,###,##0.00")
        RegistrosToolStripStatusLabel.Text = "REGISTROS: " & dtResumenCuenta.Rows.Count
        ' Set only after a complete show, so a failed validation leaves the previous value for
        ' LostFocus to compare against.
        proveedor_mostrado = nProveedor

    End Sub

    ''' <summary>
    ''' Validates exactly as the show handler does and calls Calcular again rather than reusing the
    ''' grid, so the report reflects the current boxes even if Show was never pressed. The data
    ''' source is attached and verified before the parameters are set. Company name and CUIT come
    ''' from the REGISTRO_CUIT record. Finally closes and disposes the report whether or not the
    ''' viewer succeeded.
    ''' </summary>
    Private Sub ImpresoraToolStripButton_Click(sender As Object, e As EventArgs) Handles ImpresoraToolStripButton.Click


        Dim nProveedor As Integer = 0
        If Not Integer.TryParse(txtNumero_proveedor.Text, nProveedor) Then
            MessageBox.Show("Número de proveedor inválido.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtNumero_proveedor.Focus()
            Exit Sub
        ElseIf Not oTABLA_PROVEEDORES.EXISTE(nProveedor) Then
            MessageBox.Show("Número de proveedor inexistente.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtNumero_proveedor.Focus()
            Exit Sub
        End If

        Dim dFecha_desde As Date
        If Not Date.TryParse(txtFecha_desde.Text, dFecha_desde) Then
            MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        Dim dFecha_hasta As Date
        If Not Date.TryParse(txtFecha_hasta.Text, dFecha_hasta) Then
            MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        dtResumenCuenta = oListadosComprasResumenCuenta.Calcular(nProveedor, dFecha_desde, dFecha_hasta)
        Dim oReporte As New crListados_movimientos_compras_resumen_cuenta
        Try
            oReporte.Database.Tables(0).SetDataSource(dtResumenCuenta)
            oReporte.VerifyDatabase()
            oReporte.SetParameterValue("NOMBRE_EMPRESA", oTABLA_CUITS.SELECT_NOMBRE(REGISTRO_CUIT))
            oReporte.SetParameterValue("CUIT_EMPRESA", oTABLA_CUITS.SELECT_CUIT(REGISTRO_CUIT))
            oReporte.SetParameterValue("NUMERO_PROVEEDOR", nProveedor)
            oReporte.SetParameterValue("NOMBRE_PROVEEDOR", oTABLA_PROVEEDORES.SELECT_NOMBRE(nProveedor))
            oReporte.SetParameterValue("FECHA_DESDE", dFecha_desde)
            oReporte.SetParameterValue("FECHA_HASTA", dFecha_hasta)
            oReporte.SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)
            ' The viewer is used through its default form instance and disposed after the modal
            ' dialog closes, so the next access creates a new instance.
            frmReportesViewer.crv.ReportSource = oReporte
            frmReportesViewer.Text = Me.Text
            frmReportesViewer.ShowDialog()
            frmReportesViewer.Dispose()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            oReporte.Close()
            oReporte.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Same validation and recalculation as the other two actions. The default file name is built
    ''' from the supplier name shown. If the save dialog is cancelled nothing is written, although
    ''' Calcular has already run.
    ''' </summary>
    Private Sub ExcelToolStripButton_Click(sender As Object, e As EventArgs) Handles ExcelToolStripButton.Click
        Dim nProveedor As Integer = 0
        If Not Integer.TryParse(txtNumero_proveedor.Text, nProveedor) Then
            MessageBox.Show("Número de proveedor inválido.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtNumero_proveedor.Focus()
            Exit Sub
        ElseIf Not oTABLA_PROVEEDORES.EXISTE(nProveedor) Then
            MessageBox.Show("Número de proveedor inexistente.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtNumero_proveedor.Focus()
            Exit Sub
        End If

        Dim dFecha_desde As Date
        If Not Date.TryParse(txtFecha_desde.Text, dFecha_desde) Then
            MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        Dim dFecha_hasta As Date
        If Not Date.TryParse(txtFecha_hasta.Text, dFecha_hasta) Then
            MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        dtResumenCuenta = oListadosComprasResumenCuenta.Calcular(nProveedor, dFecha_desde, dFecha_hasta)

        Dim result As Boolean = True
        Dim sFile As String = ""
        sFile = "RESUMEN DE CUENTA " & txtNombre.Text

        SaveDlg.Filter = "Archivo de Microsoft Excel (*.XLSX)|*.XLSX"
        SaveDlg.DefaultExt = "XLSX"
        SaveDlg.FileName = sFile
        SaveDlg.InitialDirectory = System.Environment.GetFolderPath(Environment.SpecialFolder.Personal)

        If SaveDlg.ShowDialog <> Windows.Forms.DialogResult.Cancel Then

            sFile = SaveDlg.FileName
            Me.Cursor = Cursors.WaitCursor

            Dim ExcelApp As Microsoft.Office.Interop.Excel.Application
            Dim WorkBook As Microsoft.Office.Interop.Excel.Workbook
            Dim WorkSheet As Microsoft.Office.Interop.Excel.Worksheet
            Dim range As Microsoft.Office.Interop.Excel.Range
            Dim borderThick As Microsoft.Office.Interop.Excel.Border
            Dim nRenglon As Integer = 0
            Dim nColumna As Integer = 0
            ' Excel and the workbook are created before the Try, so Finally can always close the
            ' workbook and quit Excel. DisplayAlerts False lets Close run without an
            ' unsaved-changes prompt.
            ExcelApp = New Microsoft.Office.Interop.Excel.Application
            WorkBook = ExcelApp.Workbooks.Add
            Try
            ExcelApp.DisplayAlerts = False

            ' Column numbers used below are 1-based sheet columns: map row j goes to column j + 1.
            WorkSheet = WorkBook.Worksheets(1)

            ' TITULOS
            WorkSheet.Cells(1, 1) = oTABLA_CUITS.SELECT_NOMBRE(REGISTRO_CUIT)
            ' Rows 1–7 hold the title block: company, address line, CUIT, report title and the
            ' supplier and date range as typed. The leading apostrophe on the CUIT makes Excel
            ' keep it as text.
            WorkSheet.Cells(2, 1) = oTABLA_CUITS.SELECT_CALLE(REGISTRO_CUIT) & " - " & oTABLA_CUITS.SELECT_LOCALIDAD(REGISTRO_CUIT) & " -  " & oTIPOS_PROVINCIA.SELECT_NOMBRE(oTABLA_CUITS.SELECT_CODIGO_PROVINCIA(REGISTRO_CUIT))
            WorkSheet.Cells(3, 1) = "'CUIT " & oTABLA_CUITS.SELECT_CUIT(REGISTRO_CUIT)
            WorkSheet.Cells(5, 1) = "RESUMEN DE CUENTA"
            WorkSheet.Range(WorkSheet.Cells(5, 1), WorkSheet.Cells(5, 1)).Font.Underline = Microsoft.Office.Interop.Excel.XlUnderlineStyle.xlUnderlineStyleSingle
            WorkSheet.Cells(6, 1) = "PROVEEDOR: " & txtNumero_proveedor.Text & " - " & txtNombre.Text
            WorkSheet.Cells(7, 1) = "DESDE: " & txtFecha_desde.Text & " - HASTA: " & txtFecha_hasta.Text

            ' ENCABEZADOS
            nRenglon = 9
            ' Header is on row 9, and data rows start at row 10.
            For nColumna = 0 To dtEncabezadoXLSX.Rows.Count - 1 Step 1
                WorkSheet.Cells(nRenglon, nColumna + 1) = dtEncabezadoXLSX.Rows(nColumna).Item("leyenda")
            Next

            ' Top and bottom borders frame only the header cells, from column 1 to the last map
            ' column.
            range = WorkSheet.Range(WorkSheet.Cells(nRenglon, 1), WorkSheet.Cells(nRenglon, dtEncabezadoXLSX.Rows.Count))
            range.VerticalAlignment = Microsoft.Office.Interop.Excel.XlVAlign.xlVAlignTop
            borderThick = range.Borders(Microsoft.Office.Interop.Excel.XlBordersIndex.xlEdgeTop)
            borderThick.LineStyle = Microsoft.Office.Interop.Excel.XlLineStyle.xlContinuous
            borderThick.ColorIndex = Microsoft.Office.Interop.Excel.XlColorIndex.xlColorIndexAutomatic
            borderThick = range.Borders(Microsoft.Office.Interop.Excel.XlBordersIndex.xlEdgeBottom)
            borderThick.LineStyle = Microsoft.Office.Interop.Excel.XlLineStyle.xlContinuous
            borderThick.ColorIndex = Microsoft.Office.Interop.Excel.XlColorIndex.xlColorIndexAutomatic

            ProgresoToolStripProgressBar.Visible = True
            ProgresoToolStripProgressBar.Minimum = 0
            ' Clamped at zero so an empty result does not set Maximum to −1. Value runs from 0 to
            ' Count − 1 below.
            ProgresoToolStripProgressBar.Maximum = Math.Max(0, dtResumenCuenta.Rows.Count - 1)

            For i As Integer = 0 To dtResumenCuenta.Rows.Count - 1
                For j As Integer = 0 To dtEncabezadoXLSX.Rows.Count - 1
                    ' Each cell is read from the result row by the map's "campo" name, so the map
                    ' and the result table must agree on column names.
                    WorkSheet.Cells(nRenglon + 1 + i, j + 1) = dtResumenCuenta.Rows(i).Item(dtEncabezadoXLSX.Rows(j).Item("campo").ToString)
                    ProgresoToolStripProgressBar.Value = i
                Next
            Next
            ProgresoToolStripProgressBar.Visible = False

            For nColumna = 0 To dtEncabezadoXLSX.Rows.Count - 1 Step 1
                If CBool(dtEncabezadoXLSX.Rows(nColumna).Item("totaliza")) Then
                    ' The total row is nRenglon + Count + 1, and the R1C1 formula is relative to
                    ' it. With 25 data rows the totals land on row 35, and =SUM(R[-25]C:R[-1]C)
                    ' covers rows 10–34.
                    WorkSheet.Range(WorkSheet.Cells(nRenglon + dtResumenCuenta.Rows.Count + 1, nColumna + 1), WorkSheet.Cells(nRenglon + dtResumenCuenta.Rows.Count + 1, nColumna + 1)).FormulaR1C1 = "=SUM(R[-" & dtResumenCuenta.Rows.Count & "]C:R[-1]C)"
                    WorkSheet.Range(WorkSheet.Cells(nRenglon + dtResumenCuenta.Rows.Count + 1, nColumna + 1), WorkSheet.Cells(nRenglon + dtResumenCuenta.Rows.Count + 1, nColumna + 1)).NumberFormat = dtEncabezadoXLSX.Rows(nColumna).Item("formato").ToString
                End If
            Next

            For j As Integer = 0 To dtEncabezadoXLSX.Rows.Count - 1
                If dtEncabezadoXLSX.Rows(j).Item("formato").ToString <> "" Then
                    ' Number formats cover the data rows only, from 10 to 9 + Count; the total
                    ' cells got their format above.
                    WorkSheet.Range(WorkSheet.Cells(nRenglon + 1, j + 1), WorkSheet.Cells(nRenglon + dtResumenCuenta.Rows.Count, j + 1)).NumberFormat = dtEncabezadoXLSX.Rows(j).Item("formato").ToString
                End If
            Next

            For j As Integer = 0 To dtEncabezadoXLSX.Rows.Count - 1
                If dtEncabezadoXLSX.Rows(j).Item("alineado").ToString = "DERECHA" Then
                    ' Right alignment spans from the header row through the last data row; the
                    ' total row keeps Excel's default alignment.
                    WorkSheet.Range(WorkSheet.Cells(nRenglon, j + 1), WorkSheet.Cells(nRenglon + dtResumenCuenta.Rows.Count, j + 1)).HorizontalAlignment = Microsoft.Office.Interop.Excel.XlHAlign.xlHAlignRight
                End If
            Next

            ' Bottom border under the last data row separates the data from the totals. With no
            ' data rows it falls under the header instead.
            borderThick = WorkSheet.Range(WorkSheet.Cells(nRenglon + dtResumenCuenta.Rows.Count, 1), WorkSheet.Cells(nRenglon + dtResumenCuenta.Rows.Count, dtEncabezadoXLSX.Rows.Count)).Borders(Microsoft.Office.Interop.Excel.XlBordersIndex.xlEdgeBottom)
            borderThick.LineStyle = Microsoft.Office.Interop.Excel.XlLineStyle.xlContinuous
            borderThick.ColorIndex = Microsoft.Office.Interop.Excel.XlColorIndex.xlColorIndexAutomatic

            ' AutoFit starts at the header row, so the long title texts in rows 1–7 do not widen
            ' column A.
            WorkSheet.Range(WorkSheet.Cells(nRenglon, 1), WorkSheet.Cells(nRenglon + dtResumenCuenta.Rows.Count + 1, WorkSheet.Columns.Count)).Columns.AutoFit()
            Me.Cursor = Cursors.Default


            Try
                ' A save failure is caught here so the outer Finally still closes Excel. Setting
                ' result to False stops the file from being opened afterwards.
                WorkBook.SaveAs(sFile)
                result = True
            Catch ex As Exception
                result = False
                MessageBox.Show(ex.Message, "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try

            Finally
            Me.Cursor = Cursors.Default
            ProgresoToolStripProgressBar.Visible = False
            WorkBook.Close()
            ExcelApp.Quit()

            ExcelApp = Nothing
            End Try

            If result = True Then
                ' Opens the saved workbook with whatever program the system associates with the
                ' file.
                Process.Start(sFile)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Selecting all on focus lets a typed date replace the old one; the same applies to the
    ''' "hasta" box.
    ''' </summary>
    Private Sub txtFecha_desde_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFecha_desde.GotFocus
        txtFecha_desde.SelectAll()
    End Sub

    Private Sub txtFecha_hasta_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFecha_hasta.GotFocus
        txtFecha_hasta.SelectAll()
    End Sub


    Private Sub txtFecha_hasta_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFecha_hasta.KeyPress
        KeyPressed(e, KeyPressedENUM.CON_PUNTO)
    End Sub

    Private Sub txtFecha_desde_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFecha_desde.KeyPress
        KeyPressed(e, KeyPressedENUM.CON_PUNTO)
    End Sub

    Private Sub dtpHasta_CloseUp(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpHasta.CloseUp
        ' Only closing the picker copies its date into the box, in dd/MM/yyyy form. The box is
        ' later read with Date.TryParse using the current culture.
        txtFecha_hasta.Text = Format(dtpHasta.Value, "dd/MM/yyyy")

    End Sub

    Private Sub dtpDesde_CloseUp(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpDesde.CloseUp
        txtFecha_desde.Text = Format(dtpDesde.Value, "dd/MM/yyyy")
    End Sub

    ''' <summary>
    ''' The toolbar exit and the cmdSalir button both just close the form.
    ''' </summary>
    Private Sub SalirToolStripButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SalirToolStripButton.Click
        Me.Close()
    End Sub

    Private Sub cmdSalir_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdSalir.Click
        Me.Close()
    End Sub


    Private Sub dtpDesde_ValueChanged(sender As Object, e As EventArgs) Handles dtpDesde.ValueChanged

    End Sub
End Class

' Builds a treasury daily journal of movements for a date range and an optional filter. It shows
' the journal in one of three groupings, chosen by the selected tab: ungrouped, one block per
' checked sales point, or one block per checked cash box. The output goes to a screen dialog, a
' saved Excel workbook or an Excel print preview. SQL_PIVOT is the hub: it first reads which
' payment means occur (SQL_CUENTAS) and then builds a PIVOT query with one column per means, which
' the list views, the screen dialogs and the Excel generators all consume. SQL_FILTRO is shared
' state, set by the search dialog and spliced into every WHERE clause. Both date boxes must hold
' parseable dates before any SQL_* builder runs, because the builders call Date.Parse on them.
Option Strict On
Imports Fenix_Datos_GT
Imports ZenlaNix
Imports Fenix_Datos_GT.mTiposGeneral
Imports Fenix_Datos_GT.mTiposTesoreria
Imports Fenix_Datos_GT.mCONSTANTES
Public Class frmListados_movimientos_tesoreria_diario
    ''' <summary>
    ''' Appended verbatim after an "AND" in SQL, SQL_CUENTAS and SQL_PIVOT, so it must always be a
    ''' complete boolean SQL expression; BuscarToolStripDropDownButton_Click replaces it with the
    ''' search dialog's WHERE.
    ''' </summary>
    Private SQL_FILTRO As String = mCONSTANTES.CONST_FILTRO_NULO
    ''' <summary>
    ''' Set to False whenever either date text changes.
    ''' </summary>
    Private lvActualizados As Boolean = False

    ''' <summary>
    ''' In MDI mode the form is pinned to the parent's origin and optionally maximized; otherwise it
    ''' takes the fixed window size constants and sits 110 pixels below the top of the menu form,
    ''' aligned to its left edge.
    ''' </summary>
    Private Sub frmListados_movimientos_tesoreria_diario_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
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
    End Sub

    ''' <summary>
    ''' Both date boxes route keystrokes through the shared KeyPressed helper in short-date mode.
    ''' </summary>
    Private Sub txtFecha_desde_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFecha_desde.KeyPress
        KeyPressed(e, KeyPressedENUM._FECHA_CORTA)
    End Sub
    Private Sub txtFecha_hasta_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFecha_hasta.KeyPress
        KeyPressed(e, KeyPressedENUM._FECHA_CORTA)
    End Sub

    ''' <summary>
    ''' The TryParse checks act only as a gate: the parsed values are not used afterwards, but
    ''' SQL_CUENTAS and SQL_PIVOT re-read the same text with Date.Parse and would throw on an
    ''' invalid date.
    ''' </summary>
    Private Sub PantallaToolStripButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PantallaToolStripButton.Click
        Dim fecha_desde As Date
        If Not Date.TryParse(txtFecha_desde.Text, fecha_desde) Then
            MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.ERROR)
            txtFecha_desde.Focus()
            Exit Sub
        End If

        Dim fecha_hasta As Date
        If Not Date.TryParse(txtFecha_hasta.Text, fecha_hasta) Then
            MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.ERROR)
            txtFecha_hasta.Focus()
            Exit Sub
        End If

        ' The active tab is matched by comparing its Name with each page's Name, so designer
        ' renames stay consistent here; a tab with no matching case does nothing.
        Select Case tc.TabPages(tc.SelectedIndex).Name
            Case TabPageSinAgrupar.Name
                ' The screen forms receive SQL text, not data, and run the queries themselves.
                ' Building SQL_PIVOT costs one database round trip to discover its columns.
                With frmListados_movimientos_tesoreria_diario_no_agrupado_pantalla
                    .PARAMETRO_SQL_CUENTAS = SQL_CUENTAS()
                    .PARAMETRO_SQL_PIVOT = SQL_PIVOT()

                    ' The filter title is appended to the dialog caption. Disposing the default
                    ' instance after ShowDialog makes the next access create a fresh form, so the
                    ' suffix does not pile up across openings.
                    If TituloFiltroToolStripStatusLabel.Text.Trim <> "" Then
                        .Text = .Text & " - Conjunto : " & TituloFiltroToolStripStatusLabel.Text
                    End If
                    .ShowDialog()
                    .Dispose()
                End With

            Case TabPagePuntoVenta.Name
                ' Only checked sales points become rows, so with nothing checked the dialog
                ' receives an empty table. The number is read back from sub-item 1, which
                ' PoblarListViews wrote as five-digit text: for example, "00012" parses to 12.
                Dim ds As New DataSetListados_movimientos_tesoreria_diario 'ds con los puntos de venta checkeados
                For Each lvi As ListViewItem In lvPuntos_de_venta.CheckedItems
                    Dim r As DataSetListados_movimientos_tesoreria_diario.TABLA_PUNTOS_VENTARow
                    r = ds.TABLA_PUNTOS_VENTA.NewTABLA_PUNTOS_VENTARow
                    r.NUMERO1 = Integer.Parse(lvi.SubItems(1).Text)
                    ds.TABLA_PUNTOS_VENTA.AddTABLA_PUNTOS_VENTARow(r)
                Next
                With frmListados_movimientos_tesoreria_diario_por_punto_venta_pantalla
                    .PARAMETRO_DS_PUNTOS_VENTA = ds
                    .PARAMETRO_SQL_CUENTAS = SQL_CUENTAS()
                    .PARAMETRO_SQL_PIVOT = SQL_PIVOT()
                    .ShowDialog()
                    .Dispose()
                End With

            Case TabPageCaja.Name
                ' Same pattern for cash boxes, but parsed as Int16, so the list text must fit in
                ' that range or Parse throws.
                Dim ds As New DataSetListados_movimientos_tesoreria_diario 'ds con las cajas checkeadas
                For Each lvi As ListViewItem In lvCaja.CheckedItems
                    Dim r As DataSetListados_movimientos_tesoreria_diario.TABLA_CAJASRow
                    r = ds.TABLA_CAJAS.NewTABLA_CAJASRow
                    r.NUMERO = Int16.Parse(lvi.SubItems(1).Text)
                    ds.TABLA_CAJAS.AddTABLA_CAJASRow(r)
                Next
                With frmListados_movimientos_tesoreria_diario_por_numero_caja
                    .PARAMETRO_LISTADOS_MOVIMIENTOS_TESORERIA_DIARIO = ds
                    .PARAMETRO_SQL_CUENTAS = SQL_CUENTAS()
                    .PARAMETRO_SQL_PIVOT = SQL_PIVOT()
                    .ShowDialog()
                    .Dispose()
                End With
        End Select
    End Sub

    ''' <summary>
    ''' Choosing a date in the picker overwrites the text box in dd/MM/yyyy form and requeries the
    ''' lists at once.
    ''' </summary>
    Private Sub dtpHasta_CloseUp(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpHasta.CloseUp
        txtFecha_hasta.Text = Format(dtpHasta.Value, "dd/MM/yyyy")
        PoblarListViews()
    End Sub

    Private Sub dtpDesde_CloseUp(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpDesde.CloseUp
        txtFecha_desde.Text = Format(dtpDesde.Value, "dd/MM/yyyy")
        PoblarListViews()
    End Sub

    ''' <summary>
    ''' Repeats the date gate used for the screen output. The cases below match literal tab names,
    ''' which must stay equal to the designer Name of each tab page or the button silently does
    ''' nothing.
    ''' </summary>
    Private Sub ExcelToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExcelToolStripButton.Click
        Dim fecha_desde As Date
        If Not Date.TryParse(txtFecha_desde.Text, fecha_desde) Then
            MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.ERROR)
            txtFecha_desde.Focus()
            Exit Sub
        End If

        Dim fecha_hasta As Date
        If Not Date.TryParse(txtFecha_hasta.Text, fecha_hasta) Then
            MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.ERROR)
            txtFecha_hasta.Focus()
            Exit Sub
        End If

        Select Case tc.TabPages(tc.SelectedIndex).Name
            Case "TabPageSinAgrupar" : GrabarExcelNoAgrupado()
            Case "TabPagePuntoVenta" : GrabarExcelPuntoVenta()
            Case "TabPageCaja" : GrabarExcelCaja()
        End Select
    End Sub

    Private Sub SalirToolStripButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SalirToolStripButton.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Each time focus leaves a date box the lists are rebuilt from the database. Because
    ''' PoblarListViews re-checks every item, any unchecking the user did earlier is lost.
    ''' </summary>
    Private Sub txtFecha_hasta_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFecha_hasta.LostFocus
        PoblarListViews()
    End Sub

    ''' <summary>
    ''' Clears the refresh flag on every keystroke or programmatic change, including the copies made
    ''' from the picker and from the search dialog.
    ''' </summary>
    Private Sub txtFecha_hasta_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFecha_hasta.TextChanged
        lvActualizados = False
    End Sub

    Private Sub txtFecha_desde_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFecha_desde.LostFocus
        PoblarListViews()
    End Sub

    Private Sub txtFecha_desde_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFecha_desde.TextChanged
        lvActualizados = False
    End Sub

    Private Sub cmdSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSalir.Click
        Me.Close()
    End Sub

#Region "EXCEL"

    ''' <summary>
    ''' The generator leaves Excel hidden. Showing it and calling PrintPreview blocks until the user
    ''' closes the preview. Because the generator turned DisplayAlerts off, the following Quit
    ''' discards the unsaved workbook without asking to save.
    ''' </summary>
    Private Sub ImprimirExcelNoAgrupado()
        ProcesandoToolStripStatusLabel.Text = "Procesando..."
        Me.Cursor = Cursors.WaitCursor
        Dim wb = CType(GenerarExcelNoAgrupado(), Microsoft.Office.Interop.Excel._Workbook)
        Me.Cursor = Cursors.Default
        ProcesandoToolStripStatusLabel.Text = ""
        wb.Application.Visible = True 'se muestra el libro invisible
        wb.PrintPreview() 'usuario manda a imprimir o cancela la impresion
        wb.Application.Quit() 'el libro sale de modo de vista previa e invisible
        ProcesandoToolStripStatusLabel.Text = ""
    End Sub

    ''' <summary>
    ''' Same flow as the ungrouped preview, but the workbook holds one sheet per checked sales
    ''' point.
    ''' </summary>
    Private Sub ImprimirExcelPorPuntoVenta()
        ProcesandoToolStripStatusLabel.Text = "Procesando..."
        Me.Cursor = Cursors.WaitCursor
        Dim wb = CType(GenerarExcelPorPuntoVenta(), Microsoft.Office.Interop.Excel._Workbook)
        Me.Cursor = Cursors.Default
        ProcesandoToolStripStatusLabel.Text = ""
        wb.Application.Visible = True 'se muestra el libro invisible
        wb.PrintPreview() 'usuario manda a imprimir o cancela la impresion
        wb.Application.Quit() 'el libro sale de modo de vista previa e invisible
    End Sub

    ''' <summary>
    ''' Same flow again, with one sheet per checked cash box.
    ''' </summary>
    Private Sub ImprimirExcelPorCaja()
        ProcesandoToolStripStatusLabel.Text = "Procesando..."
        Me.Cursor = Cursors.WaitCursor
        Dim wb = CType(GenerarExcelPorCaja(), Microsoft.Office.Interop.Excel._Workbook)
        Me.Cursor = Cursors.Default
        ProcesandoToolStripStatusLabel.Text = ""
        wb.Application.Visible = True 'se muestra el libro invisible
        wb.PrintPreview() 'usuario manda a imprimir o cancela la impresion
        wb.Application.Quit() 'el libro sale de modo de vista previa e invisible
    End Sub

    ''' <summary>
    ''' Offers "DIARIO DE TESORERIA" in My Documents as the default name. Any dialog result other
    ''' than Cancel proceeds. A failed SaveAs shows the exception message and skips opening the
    ''' file. In both outcomes the workbook is closed and its Excel instance quits.
    ''' </summary>
    Private Sub GrabarExcelNoAgrupado()
        Dim BIEN As Boolean = True

        Dim NOMBRE_ARCHIVO As String = ""
        NOMBRE_ARCHIVO = "DIARIO DE TESORERIA"
        SaveDlg.Filter = "Archivo de Microsoft Excel (*.XLSX)|*.XLSX"
        SaveDlg.DefaultExt = "XLSX"
        SaveDlg.FileName = NOMBRE_ARCHIVO
        SaveDlg.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
        If SaveDlg.ShowDialog() <> DialogResult.Cancel Then
            NOMBRE_ARCHIVO = SaveDlg.FileName

            Me.Cursor = Cursors.WaitCursor
            ' Each call starts a new Excel instance, so this method owns that instance and must
            ' quit it itself.
            Dim wb = GenerarExcelNoAgrupado()
            Me.Cursor = Cursors.Default

            Try
                wb.SaveAs(NOMBRE_ARCHIVO)
                BIEN = True
            Catch ex As Exception
                BIEN = False
                MessageBox.Show(ex.Message, "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.ERROR)
            End Try
            ' The Application reference is taken before Close, while the workbook object can still
            ' reach it; afterwards Quit ends that instance.
            Dim xl = wb.Application
            wb.Close()
            xl.Quit() 'la aplicacion Excel creada para el libro no queda abierta
            wb = Nothing
            If BIEN Then
                ' Only reached when SaveAs succeeded, so the path handed to Process.Start refers
                ' to a file that exists.
                Process.Start(NOMBRE_ARCHIVO)
            End If

            ProcesandoToolStripStatusLabel.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Identical save-and-open flow to GrabarExcelNoAgrupado, using the per-sales-point workbook.
    ''' </summary>
    Private Sub GrabarExcelPuntoVenta()
        Dim BIEN As Boolean = True

        Dim NOMBRE_ARCHIVO As String = ""
        NOMBRE_ARCHIVO = "DIARIO DE TESORERIA"
        SaveDlg.Filter = "Archivo de Microsoft Excel (*.XLSX)|*.XLSX"
        SaveDlg.DefaultExt = "XLSX"
        SaveDlg.FileName = NOMBRE_ARCHIVO
        SaveDlg.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
        If SaveDlg.ShowDialog() <> DialogResult.Cancel Then
            NOMBRE_ARCHIVO = SaveDlg.FileName

            Me.Cursor = Cursors.WaitCursor
            Dim wb = GenerarExcelPorPuntoVenta()
            Me.Cursor = Cursors.Default

            Try
                wb.SaveAs(NOMBRE_ARCHIVO)
                BIEN = True
            Catch ex As Exception
                BIEN = False
                MessageBox.Show(ex.Message, "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.ERROR)
            End Try
            Dim xl = wb.Application
            wb.Close()
            xl.Quit() 'la aplicacion Excel creada para el libro no queda abierta
            wb = Nothing
            If BIEN Then
                Process.Start(NOMBRE_ARCHIVO)
            End If

            ProcesandoToolStripStatusLabel.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Identical save-and-open flow, using the per-cash-box workbook.
    ''' </summary>
    Private Sub GrabarExcelCaja()
        Dim BIEN As Boolean = True

        Dim NOMBRE_ARCHIVO As String = ""
        NOMBRE_ARCHIVO = "DIARIO DE TESORERIA"
        SaveDlg.Filter = "Archivo de Microsoft Excel (*.XLSX)|*.XLSX"
        SaveDlg.DefaultExt = "XLSX"
        SaveDlg.FileName = NOMBRE_ARCHIVO
        SaveDlg.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
        If SaveDlg.ShowDialog() <> DialogResult.Cancel Then
            NOMBRE_ARCHIVO = SaveDlg.FileName

            Me.Cursor = Cursors.WaitCursor
            Dim wb = GenerarExcelPorCaja()
            Me.Cursor = Cursors.Default

            Try
                wb.SaveAs(NOMBRE_ARCHIVO)
                BIEN = True
            Catch ex As Exception
                BIEN = False
                MessageBox.Show(ex.Message, "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.ERROR)
            End Try
            Dim xl = wb.Application
            wb.Close()
            xl.Quit() 'la aplicacion Excel creada para el libro no queda abierta
            wb = Nothing
            If BIEN Then
                Process.Start(NOMBRE_ARCHIVO)
            End If

            ProcesandoToolStripStatusLabel.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' One dialog shared by the three Grabar methods. Each of them resets the filter, extension,
    ''' folder and suggested name before showing it, so a previous choice is not carried over.
    ''' </summary>
    Private SaveDlg As New SaveFileDialog

    ''' <summary>
    ''' Sheet layout: rows 1–3 hold company name, address and tax id for mDB.REGISTRO_CUIT; row 5
    ''' the title; row 6 the filter title when one exists; row 7 the currency note; row 9 the date
    ''' range. The column header goes on row 10, data starts on row 11, and a totals row follows the
    ''' last data row. The caller receives the workbook with its hidden Excel instance still
    ''' running.
    ''' </summary>
    Private Function GenerarExcelNoAgrupado() As Microsoft.Office.Interop.Excel.Workbook
        Dim xl = New Microsoft.Office.Interop.Excel.Application
        Dim wb = xl.Workbooks.Add
        xl.DisplayAlerts = False

        Dim ws = CType(wb.Sheets(1), Microsoft.Office.Interop.Excel.Worksheet)

        'MASCARA
        'VOLCADO CABECERA
        ws.Cells(1, 1) = oTABLA_CUITS.SELECT_NOMBRE(mDB.REGISTRO_CUIT)
        ws.Cells(2, 1) = oTABLA_CUITS.SELECT_CALLE(mDB.REGISTRO_CUIT) & " - " & oTABLA_CUITS.SELECT_LOCALIDAD(mDB.REGISTRO_CUIT) & " - " & oTIPOS_PROVINCIA.SELECT_NOMBRE(oTABLA_CUITS.SELECT_CODIGO_PROVINCIA(mDB.REGISTRO_CUIT))
        ' The leading apostrophe makes Excel store the cell as text, so the tax id is not
        ' reinterpreted as a number or formula.
        ws.Cells(3, 1) = "'CUIT: " & oTABLA_CUITS.SELECT_CUIT(mDB.REGISTRO_CUIT)

        ws.Cells(5, 1) = "DIARIO DE TESORERIA"
        ws.Range(ws.Cells(5, 1), ws.Cells(5, 1)).Font.Underline = Microsoft.Office.Interop.Excel.XlUnderlineStyle.xlUnderlineStyleSingle
        If TituloFiltroToolStripStatusLabel.Text.Trim <> "" Then
            ws.Cells(6, 1) = "TITULO: " & TituloFiltroToolStripStatusLabel.Text
        End If
        ws.Cells(7, 1) = "NOTA: Los resultados se muestran en la moneda de origen."
        ws.Cells(9, 1) = "DESDE: " & txtFecha_desde.Text & " - " & "HASTA: " & txtFecha_hasta.Text
        ws.Range(ws.Cells(8, 1), ws.Cells(8, 1)).Font.Underline = Microsoft.Office.Interop.Excel.XlUnderlineStyle.xlUnderlineStyleSingle

        Dim inicio_fila As Integer = 10 'inicio fila datos

        'tabla 
        Dim TABLA As New DataTable
        ' The ORDER BY sits in an outer SELECT because SQL Server rejects ORDER BY inside a
        ' derived table without TOP. Rows come out by movement date, then by F_ALTA.
        Using da As New SqlClient.SqlDataAdapter("SELECT * FROM (" & SQL_PIVOT() & ") AS T ORDER BY FECHA, F_ALTA", CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            da.SelectCommand.CommandTimeout = oConfiguracionLocal.COMMAND_TIMEOUT
            da.Fill(TABLA)
        End Using

        'Columnas
        For i = 0 To TABLA.Columns.Count - 1
            ws.Cells(inicio_fila, i + 1) = TABLA.Columns(i).ColumnName
        Next

        With ws.Range(ws.Cells(inicio_fila, 1), ws.Cells(inicio_fila, TABLA.Columns.Count))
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

        'Filas
        For i = 0 To TABLA.Rows.Count - 1
            For j = 0 To TABLA.Columns.Count - 1
                ' Every cell is a separate interop call, so generation time grows with rows ×
                ' columns.
                ws.Cells(inicio_fila + 1 + i, j + 1) = TABLA.Rows.Item(i).Item(j)

            Next
        Next

        'creamos los totales y damos formato numerico a los datos numericos
        For j = 0 To TABLA.Columns.Count - 1
            ' Only Decimal-typed columns receive a total. With 4 data rows, data fills rows 11–14
            ' and the formula goes in row 15 as R[-4]C:R[-1]C, which covers rows 11 to 14 of the
            ' same column.
            If TABLA.Columns(j).DataType Is GetType(Decimal) Then
                ws.Range(ws.Cells(inicio_fila + TABLA.Rows.Count + 1, j + 1), ws.Cells(inicio_fila + TABLA.Rows.Count + 1, j + 1)).FormulaR1C1 = "=SUM(R[-" & TABLA.Rows.Count & "]C:R[-1]C)"
                ws.Range(ws.Cells(inicio_fila + TABLA.Rows.Count + 1, j + 1), ws.Cells(inicio_fila + TABLA.Rows.Count + 1, j + 1)).NumberFormat = "#,###,##0.00"
            End If
        Next

        'Filas
        ''Ultima fila
        With ws.Range(ws.Cells(inicio_fila + TABLA.Rows.Count, 1), ws.Cells(inicio_fila + TABLA.Rows.Count, TABLA.Columns.Count)).Borders(Microsoft.Office.Interop.Excel.XlBordersIndex.xlEdgeBottom)
            .LineStyle = Microsoft.Office.Interop.Excel.XlLineStyle.xlContinuous
            .ColorIndex = Microsoft.Office.Interop.Excel.XlColorIndex.xlColorIndexAutomatic
        End With
        'totales

        With ws.Range(ws.Cells(inicio_fila + TABLA.Rows.Count + 1, 1), ws.Cells(inicio_fila + TABLA.Rows.Count + 1, TABLA.Columns.Count)).Borders(Microsoft.Office.Interop.Excel.XlBordersIndex.xlEdgeBottom)
            .LineStyle = Microsoft.Office.Interop.Excel.XlLineStyle.xlContinuous
            .ColorIndex = Microsoft.Office.Interop.Excel.XlColorIndex.xlColorIndexAutomatic
        End With

        '""hacemos autofit de las columnas
        ws.Range(ws.Cells(inicio_fila, 1), ws.Cells(inicio_fila + TABLA.Rows.Count + 1, ws.Columns.Count)).Columns.AutoFit()

        ws.PageSetup.Orientation = Microsoft.Office.Interop.Excel.XlPageOrientation.xlLandscape

        Return wb
    End Function

    ''' <summary>
    ''' Produces one sheet per checked sales point, named "1", "2", … in check order. A new workbook
    ''' already contains Excel's default number of sheets: these are reused first, and each extra
    ''' sheet is added after the previous one. For example, with 1 default sheet and 3 checked
    ''' points, i=0 reuses sheet 1, i=1 adds a sheet after sheet 1, and i=2 adds one after sheet 2.
    ''' Default sheets left unused stay blank, and with nothing checked only those blank sheets are
    ''' returned.
    ''' </summary>
    Private Function GenerarExcelPorPuntoVenta() As Microsoft.Office.Interop.Excel.Workbook
        Dim xl = New Microsoft.Office.Interop.Excel.Application
        Dim wb = xl.Workbooks.Add
        xl.DisplayAlerts = False

        Dim ws As Microsoft.Office.Interop.Excel.Worksheet
        For i As Integer = 0 To lvPuntos_de_venta.CheckedItems.Count - 1
            Dim punto_venta As ListViewItem = lvPuntos_de_venta.CheckedItems(i)

            'MANEJO DE HOJAS DE MICROSOFT EXCEL
            If wb.Worksheets.Count >= i + 1 Then 'ya hay una hoja para este caso
                ws = CType(wb.Worksheets(i + 1), Microsoft.Office.Interop.Excel.Worksheet)
            Else 'agregamos una hoja mas
                ws = CType(wb.Worksheets.Add(, wb.Worksheets(i)), Microsoft.Office.Interop.Excel.Worksheet)
            End If
            ws.Name = (i + 1).ToString
            ' Reads sheet i+1 again through Sheets. Each added sheet sits right after the previous
            ' one, so this is the same sheet that was just named.
            ws = CType(wb.Sheets(i + 1), Microsoft.Office.Interop.Excel.Worksheet)

            'MASCARA
            'VOLCADO CABECERA
            ws.Cells(1, 1) = oTABLA_CUITS.SELECT_NOMBRE(mDB.REGISTRO_CUIT)
            ws.Cells(2, 1) = oTABLA_CUITS.SELECT_CALLE(mDB.REGISTRO_CUIT) & " - " & oTABLA_CUITS.SELECT_LOCALIDAD(mDB.REGISTRO_CUIT) & " - " & oTIPOS_PROVINCIA.SELECT_NOMBRE(oTABLA_CUITS.SELECT_CODIGO_PROVINCIA(mDB.REGISTRO_CUIT))
            ws.Cells(3, 1) = "'CUIT: " & oTABLA_CUITS.SELECT_CUIT(mDB.REGISTRO_CUIT)

            ws.Cells(5, 1) = "DIARIO DE TESORERIA"
            ws.Range(ws.Cells(5, 1), ws.Cells(5, 1)).Font.Underline = Microsoft.Office.Interop.Excel.XlUnderlineStyle.xlUnderlineStyleSingle
            If TituloFiltroToolStripStatusLabel.Text.Trim <> "" Then
                ws.Cells(6, 1) = "TITULO: " & TituloFiltroToolStripStatusLabel.Text
            End If
            ' Row 7 carries the sales point label here, so the currency note moves to row 8
            ' compared with the ungrouped layout.
            ws.Cells(7, 1) = "PUNTO DE VENTA: " & punto_venta.SubItems(1).Text
            ws.Cells(8, 1) = "NOTA: Los resultados se muestran en la moneda de origen."
            ws.Cells(9, 1) = "DESDE: " & txtFecha_desde.Text & " - " & "HASTA: " & txtFecha_hasta.Text
            ws.Range(ws.Cells(8, 1), ws.Cells(8, 1)).Font.Underline = Microsoft.Office.Interop.Excel.XlUnderlineStyle.xlUnderlineStyleSingle

            Dim inicio_fila As Integer = 10 'inicio fila datos

            'tabla 
            Dim TABLA As New DataTable
            ' Filters the pivot result by the "PUNTO VENTA" column through a parameter. The alias
            ' only names the derived table, and ordering is applied outside it as in the ungrouped
            ' sheet.
            Dim consulta As String = "SELECT * FROM (" & SQL_PIVOT() & ") AS PARAMETRO_SQL_PIVOT WHERE [PUNTO VENTA] = @PUNTO_VENTA ORDER BY FECHA, F_ALTA"
            Using da As New SqlClient.SqlDataAdapter(consulta, CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                da.SelectCommand.CommandTimeout = oConfiguracionLocal.COMMAND_TIMEOUT
                ' The parameter value comes from the zero-padded list text, for example "00003"
                ' becomes 3.
                da.SelectCommand.Parameters.AddWithValue("@PUNTO_VENTA", Integer.Parse(punto_venta.SubItems(1).Text))
                da.Fill(TABLA)
            End Using

            'Columnas
            For j As Integer = 0 To TABLA.Columns.Count - 1
                ws.Cells(inicio_fila, j + 1) = TABLA.Columns(j).ColumnName
            Next

            With ws.Range(ws.Cells(inicio_fila, 1), ws.Cells(inicio_fila, TABLA.Columns.Count))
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

            'Filas
            For j As Integer = 0 To TABLA.Rows.Count - 1
                For c As Integer = 0 To TABLA.Columns.Count - 1
                    ws.Cells(inicio_fila + 1 + j, c + 1) = TABLA.Rows.Item(j).Item(c)

                Next
            Next

            'creamos los totales y damos formato numerico a los datos numericos
            For j = 0 To TABLA.Columns.Count - 1
                If TABLA.Columns(j).DataType Is GetType(Decimal) Then
                    ws.Range(ws.Cells(inicio_fila + TABLA.Rows.Count + 1, j + 1), ws.Cells(inicio_fila + TABLA.Rows.Count + 1, j + 1)).FormulaR1C1 = "=SUM(R[-" & TABLA.Rows.Count & "]C:R[-1]C)"
                    ws.Range(ws.Cells(inicio_fila + TABLA.Rows.Count + 1, j + 1), ws.Cells(inicio_fila + TABLA.Rows.Count + 1, j + 1)).NumberFormat = "#,###,##0.00"
                End If
            Next

            'Filas
            ''Ultima fila
            With ws.Range(ws.Cells(inicio_fila + TABLA.Rows.Count, 1), ws.Cells(inicio_fila + TABLA.Rows.Count, TABLA.Columns.Count)).Borders(Microsoft.Office.Interop.Excel.XlBordersIndex.xlEdgeBottom)
                .LineStyle = Microsoft.Office.Interop.Excel.XlLineStyle.xlContinuous
                .ColorIndex = Microsoft.Office.Interop.Excel.XlColorIndex.xlColorIndexAutomatic
            End With
            'totales

            With ws.Range(ws.Cells(inicio_fila + TABLA.Rows.Count + 1, 1), ws.Cells(inicio_fila + TABLA.Rows.Count + 1, TABLA.Columns.Count)).Borders(Microsoft.Office.Interop.Excel.XlBordersIndex.xlEdgeBottom)
                .LineStyle = Microsoft.Office.Interop.Excel.XlLineStyle.xlContinuous
                .ColorIndex = Microsoft.Office.Interop.Excel.XlColorIndex.xlColorIndexAutomatic
            End With

            '""hacemos autofit de las columnas
            ws.Range(ws.Cells(inicio_fila, 1), ws.Cells(inicio_fila + TABLA.Rows.Count + 1, ws.Columns.Count)).Columns.AutoFit()

            ws.PageSetup.Orientation = Microsoft.Office.Interop.Excel.XlPageOrientation.xlLandscape

        Next

        Return wb
    End Function

    ''' <summary>
    ''' Same sheet-per-item scheme as GenerarExcelPorPuntoVenta, keyed on checked cash boxes. Each
    ''' sheet is filtered on "NUMERO CAJA" and ordered by date, movement type, sales point, voucher
    ''' type and number instead of by date and F_ALTA.
    ''' </summary>
    Private Function GenerarExcelPorCaja() As Microsoft.Office.Interop.Excel.Workbook
        Dim xl = New Microsoft.Office.Interop.Excel.Application
        Dim wb = xl.Workbooks.Add
        xl.DisplayAlerts = False

        Dim ws As Microsoft.Office.Interop.Excel.Worksheet
        For i As Integer = 0 To lvCaja.CheckedItems.Count - 1
            Dim CAJA As ListViewItem = lvCaja.CheckedItems(i)

            'MANEJO DE HOJAS DE MICROSOFT EXCEL
            If wb.Worksheets.Count >= i + 1 Then 'ya hay una hoja para este caso
                ws = CType(wb.Worksheets(i + 1), Microsoft.Office.Interop.Excel.Worksheet)
            Else 'agregamos una hoja mas
                ws = CType(wb.Worksheets.Add(, wb.Worksheets(i)), Microsoft.Office.Interop.Excel.Worksheet)
            End If
            ws.Name = (i + 1).ToString
            ws = CType(wb.Sheets(i + 1), Microsoft.Office.Interop.Excel.Worksheet)

            'MASCARA
            'VOLCADO CABECERA
            ws.Cells(1, 1) = oTABLA_CUITS.SELECT_NOMBRE(mDB.REGISTRO_CUIT)
            ws.Cells(2, 1) = oTABLA_CUITS.SELECT_CALLE(mDB.REGISTRO_CUIT) & " - " & oTABLA_CUITS.SELECT_LOCALIDAD(mDB.REGISTRO_CUIT) & " - " & oTIPOS_PROVINCIA.SELECT_NOMBRE(oTABLA_CUITS.SELECT_CODIGO_PROVINCIA(mDB.REGISTRO_CUIT))
            ws.Cells(3, 1) = "'CUIT: " & oTABLA_CUITS.SELECT_CUIT(mDB.REGISTRO_CUIT)

            ws.Cells(5, 1) = "DIARIO DE TESORERIA"
            ws.Range(ws.Cells(5, 1), ws.Cells(5, 1)).Font.Underline = Microsoft.Office.Interop.Excel.XlUnderlineStyle.xlUnderlineStyleSingle
            If TituloFiltroToolStripStatusLabel.Text.Trim <> "" Then
                ws.Cells(6, 1) = "TITULO: " & TituloFiltroToolStripStatusLabel.Text
            End If
            ' Row 7 holds the cash box number as shown in the list, including its zero padding.
            ws.Cells(7, 1) = "Nº DE CAJA: " & CAJA.SubItems(1).Text
            ws.Cells(8, 1) = "NOTA: Los resultados se muestran en la moneda de origen."
            ws.Cells(9, 1) = "DESDE: " & txtFecha_desde.Text & " - " & "HASTA: " & txtFecha_hasta.Text
            ws.Range(ws.Cells(8, 1), ws.Cells(8, 1)).Font.Underline = Microsoft.Office.Interop.Excel.XlUnderlineStyle.xlUnderlineStyleSingle

            Dim inicio_fila As Integer = 10 'inicio fila datos

            'tabla 
            Dim TABLA As New DataTable
            Dim consulta As String = "SELECT * FROM (" & SQL_PIVOT() & ") AS PARAMETRO_SQL_PIVOT WHERE [NUMERO CAJA] = @NUMERO_CAJA ORDER BY FECHA, [TIPO MOVIMIENTO], [PUNTO VENTA], [TIPO COMPROBANTE], NUMERO"
            Using da As New SqlClient.SqlDataAdapter(consulta, CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                da.SelectCommand.CommandTimeout = oConfiguracionLocal.COMMAND_TIMEOUT
                ' Parsed as Int16 to match the cash box numbering used by the list view and by
                ' oTABLA_CAJAS.SELECT_DESCRIPCION.
                da.SelectCommand.Parameters.AddWithValue("@NUMERO_CAJA", Int16.Parse(CAJA.SubItems(1).Text))
                da.Fill(TABLA)
            End Using

            'Columnas
            For j As Integer = 0 To TABLA.Columns.Count - 1
                ws.Cells(inicio_fila, j + 1) = TABLA.Columns(j).ColumnName
            Next

            With ws.Range(ws.Cells(inicio_fila, 1), ws.Cells(inicio_fila, TABLA.Columns.Count))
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

            'Filas
            For j As Integer = 0 To TABLA.Rows.Count - 1
                For c As Integer = 0 To TABLA.Columns.Count - 1
                    ws.Cells(inicio_fila + 1 + j, c + 1) = TABLA.Rows.Item(j).Item(c)

                Next
            Next

            'creamos los totales y damos formato numerico a los datos numericos
            For j = 0 To TABLA.Columns.Count - 1
                If TABLA.Columns(j).DataType Is GetType(Decimal) Then
                    ws.Range(ws.Cells(inicio_fila + TABLA.Rows.Count + 1, j + 1), ws.Cells(inicio_fila + TABLA.Rows.Count + 1, j + 1)).FormulaR1C1 = "=SUM(R[-" & TABLA.Rows.Count & "]C:R[-1]C)"
                    ws.Range(ws.Cells(inicio_fila + TABLA.Rows.Count + 1, j + 1), ws.Cells(inicio_fila + TABLA.Rows.Count + 1, j + 1)).NumberFormat = "#,###,##0.00"
                End If
            Next

            'Filas
            ''Ultima fila
            With ws.Range(ws.Cells(inicio_fila + TABLA.Rows.Count, 1), ws.Cells(inicio_fila + TABLA.Rows.Count, TABLA.Columns.Count)).Borders(Microsoft.Office.Interop.Excel.XlBordersIndex.xlEdgeBottom)
                .LineStyle = Microsoft.Office.Interop.Excel.XlLineStyle.xlContinuous
                .ColorIndex = Microsoft.Office.Interop.Excel.XlColorIndex.xlColorIndexAutomatic
            End With
            'totales

            With ws.Range(ws.Cells(inicio_fila + TABLA.Rows.Count + 1, 1), ws.Cells(inicio_fila + TABLA.Rows.Count + 1, TABLA.Columns.Count)).Borders(Microsoft.Office.Interop.Excel.XlBordersIndex.xlEdgeBottom)
                .LineStyle = Microsoft.Office.Interop.Excel.XlLineStyle.xlContinuous
                .ColorIndex = Microsoft.Office.Interop.Excel.XlColorIndex.xlColorIndexAutomatic
            End With

            '""hacemos autofit de las columnas
            ws.Range(ws.Cells(inicio_fila, 1), ws.Cells(inicio_fila + TABLA.Rows.Count + 1, ws.Columns.Count)).Columns.AutoFit()

            ws.PageSetup.Orientation = Microsoft.Office.Interop.Excel.XlPageOrientation.xlLandscape

        Next

        Return wb
    End Function


#End Region

    ''' <summary>
    ''' Builds a single-row aggregate with one column per TIPO_MEDIO_PAGO code, each summing debe
    ''' minus haber. Codes 5, 25 and 26 add into the same column, and IMPORTE_TOTAL is summed
    ''' alongside. FECHA is compared directly against the start date, but cast to DATE against the
    ''' end date, so movements carrying a time on the last day are still included. The yyyyMMdd
    ''' literals are read the same way by SQL Server whatever its language settings.
    ''' </summary>
    Function SQL() As String
        Return "SELECT SUM(CASE WHEN ASIENTOS_TESORERIA_IMPUTACIONES.TIPO_MEDIO_PAGO = 1 THEN IMPORTE_DEBE - IMPORTE_HABER ELSE 0 END) AS SUM_EFECTIVO, SUM(CASE WHEN ASIENTOS_TESORERIA_IMPUTACIONES.TIPO_MEDIO_PAGO = 2 THEN IMPORTE_DEBE - IMPORTE_HABER ELSE 0 END) AS SUM_TARJETA_DEBITO, SUM(CASE WHEN ASIENTOS_TESORERIA_IMPUTACIONES.TIPO_MEDIO_PAGO = 3 THEN IMPORTE_DEBE - IMPORTE_HABER ELSE 0 END) AS SUM_TARJETA_CREDITO, SUM(CASE WHEN ASIENTOS_TESORERIA_IMPUTACIONES.TIPO_MEDIO_PAGO = 4 THEN IMPORTE_DEBE - IMPORTE_HABER ELSE 0 END) AS SUM_CHEQUES_TERCEROS, SUM(CASE WHEN ASIENTOS_TESORERIA_IMPUTACIONES.TIPO_MEDIO_PAGO = 5 OR ASIENTOS_TESORERIA_IMPUTACIONES.TIPO_MEDIO_PAGO = 25 OR ASIENTOS_TESORERIA_IMPUTACIONES.TIPO_MEDIO_PAGO = 26 THEN IMPORTE_DEBE - IMPORTE_HABER ELSE 0 END) AS SUM_CHEQUES_PROPIOS, SUM(CASE WHEN ASIENTOS_TESORERIA_IMPUTACIONES.TIPO_MEDIO_PAGO = 6 THEN IMPORTE_DEBE - IMPORTE_HABER ELSE 0 END) AS SUM_BANCOS, SUM(CASE WHEN ASIENTOS_TESORERIA_IMPUTACIONES.TIPO_MEDIO_PAGO = 7  THEN IMPORTE_DEBE - IMPORTE_HABER ELSE 0 END) AS SUM_RETENCION_IVA_SUFRIDA, SUM(CASE WHEN ASIENTOS_TESORERIA_IMPUTACIONES.TIPO_MEDIO_PAGO = 8  THEN IMPORTE_DEBE - IMPORTE_HABER ELSE 0 END) AS SUM_RETENCION_IIBB_SUFRIDA, SUM(CASE WHEN ASIENTOS_TESORERIA_IMPUTACIONES.TIPO_MEDIO_PAGO = 9 THEN IMPORTE_DEBE - IMPORTE_HABER ELSE 0 END) AS SUM_RETENCION_GANANCIAS_SUFRIDA, SUM(CASE WHEN ASIENTOS_TESORERIA_IMPUTACIONES.TIPO_MEDIO_PAGO = 10 THEN IMPORTE_DEBE - IMPORTE_HABER ELSE 0 END) AS SUM_RETENCION_OTROS_SUFRIDAS, SUM(CASE WHEN ASIENTOS_TESORERIA_IMPUTACIONES.TIPO_MEDIO_PAGO = 11 THEN IMPORTE_DEBE - IMPORTE_HABER ELSE 0 END) AS SUM_RETENCION_MUNICIPAL_SUFRIDA, SUM(CASE WHEN ASIENTOS_TESORERIA_IMPUTACIONES.TIPO_MEDIO_PAGO = 20 THEN IMPORTE_DEBE - IMPORTE_HABER ELSE 0 END) AS SUM_RETENCION_IVA_PRACTICADA, SUM(CASE WHEN ASIENTOS_TESORERIA_IMPUTACIONES.TIPO_MEDIO_PAGO = 21 THEN IMPORTE_DEBE - IMPORTE_HABER ELSE 0 END) AS SUM_RETENCION_IIBB_PRACTICADA, SUM(CASE WHEN ASIENTOS_TESORERIA_IMPUTACIONES.TIPO_MEDIO_PAGO = 22 THEN IMPORTE_DEBE - IMPORTE_HABER ELSE 0 END) AS SUM_RETENCION_GANANCIAS_PRACTICADA, SUM(CASE WHEN ASIENTOS_TESORERIA_IMPUTACIONES.TIPO_MEDIO_PAGO = 23 THEN IMPORTE_DEBE - IMPORTE_HABER ELSE 0 END) AS SUM_RETENCION_MUNI_PRACTICADA, SUM(CASE WHEN ASIENTOS_TESORERIA_IMPUTACIONES.TIPO_MEDIO_PAGO = 24 THEN IMPORTE_DEBE - IMPORTE_HABER ELSE 0 END) AS SUM_RETENCION_OTROS_PRACTICADA, SUM(CASE WHEN ASIENTOS_TESORERIA_IMPUTACIONES.TIPO_MEDIO_PAGO = 27 THEN IMPORTE_DEBE - IMPORTE_HABER ELSE 0 END) AS SUM_VALES_COMPRA, SUM(CASE WHEN ASIENTOS_TESORERIA_IMPUTACIONES.TIPO_MEDIO_PAGO = 99 THEN IMPORTE_DEBE - IMPORTE_HABER ELSE 0 END) AS SUM_OTROS_VALORES, SUM(IMPORTE_TOTAL) AS SUM_IMPORTE_TOTAL" & _
            " FROM ASIENTOS_TESORERIA_IMPUTACIONES" & _
            " INNER JOIN ASIENTOS_TESORERIA ON ASIENTOS_TESORERIA.REGISTRO_CUIT = ASIENTOS_TESORERIA_IMPUTACIONES.REGISTRO_CUIT AND ASIENTOS_TESORERIA.NUMERO_LOCAL = ASIENTOS_TESORERIA_IMPUTACIONES.NUMERO_LOCAL AND ASIENTOS_TESORERIA.REGISTRO = ASIENTOS_TESORERIA_IMPUTACIONES.REGISTRO" & _
            " WHERE ASIENTOS_TESORERIA.REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & " AND ASIENTOS_TESORERIA.FECHA >= '" & Format(Date.Parse(txtFecha_desde.Text), "yyyyMMdd") & "' AND CAST(ASIENTOS_TESORERIA.FECHA AS DATE) <= '" & Format(Date.Parse(txtFecha_hasta.Text), "yyyyMMdd") & "' AND ASIENTOS_TESORERIA.ANULADO = 0 AND " & SQL_FILTRO
    End Function

    ''' <summary>
    ''' Lists the distinct payment-means columns the pivot will need, for the company, date range
    ''' and SQL_FILTRO. When the currency type is not 1, its sign is appended to the description, so
    ''' the same means in two currencies yields two columns. If the LEFT JOIN finds no currency,
    ''' TIPO is NULL, the CASE falls to '', and the description stays bare.
    ''' </summary>
    Private Function SQL_CUENTAS() As String
        Dim consulta As String = "
         SELECT 
         ASIENTOS_TESORERIA.REGISTRO_CUIT,
         ASIENTOS_TESORERIA.FECHA,
         TABLA_MEDIOS_PAGO.CODIGO, 
         TABLA_MEDIOS_PAGO.DESCRIPCION + (CASE WHEN TIPOS_MONEDA.TIPO <> 1 THEN TIPOS_MONEDA.SIGNO ELSE '' END) AS DESCRIPCION
         FROM ASIENTOS_TESORERIA_IMPUTACIONES
         INNER JOIN ASIENTOS_TESORERIA ON ASIENTOS_TESORERIA.REGISTRO_CUIT = ASIENTOS_TESORERIA_IMPUTACIONES.REGISTRO_CUIT AND ASIENTOS_TESORERIA.NUMERO_LOCAL = ASIENTOS_TESORERIA_IMPUTACIONES.NUMERO_LOCAL AND ASIENTOS_TESORERIA.REGISTRO = ASIENTOS_TESORERIA_IMPUTACIONES.REGISTRO 
         INNER JOIN TABLA_MEDIOS_PAGO ON TABLA_MEDIOS_PAGO.REGISTRO_CUIT = ASIENTOS_TESORERIA_IMPUTACIONES.REGISTRO_CUIT AND TABLA_MEDIOS_PAGO.CODIGO = ASIENTOS_TESORERIA_IMPUTACIONES.CODIGO_MEDIO_PAGO 
         LEFT JOIN TIPOS_MONEDA ON TIPOS_MONEDA.TIPO = ASIENTOS_TESORERIA_IMPUTACIONES.TIPO_MONEDA
         "
        ' The outer GROUP BY collapses repeated code/description pairs, so each becomes one
        ' column. Annulled movements are not excluded at this stage.
        Return "SELECT CODIGO, DESCRIPCION FROM (" & consulta & ") AS ASIENTOS_TESORERIA_IMPUTACIONES WHERE REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & " AND FECHA >= '" & Format(Date.Parse(txtFecha_desde.Text), "yyyyMMdd") & "' AND CAST(FECHA AS DATE) <= '" & Format(Date.Parse(txtFecha_hasta.Text), "yyyyMMdd") & "' AND " & SQL_FILTRO & " GROUP BY CODIGO, DESCRIPCION"
    End Function

    ''' <summary>
    ''' Reads the column list first, then builds the pivot over it. The labels built here in .NET
    ''' must equal the labels SQL builds from LTRIM(STR(CODIGO)) in the source query, or the
    ''' matching PIVOT column stays NULL. Each call opens its own connection.
    ''' </summary>
    Private Function SQL_PIVOT() As String
        Dim columnas_pivot As String = "("
        Using cn As New SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            cn.Open()
            Using cmd As New SqlClient.SqlCommand(SQL_CUENTAS, cn)
                cmd.CommandTimeout = oConfiguracionLocal.COMMAND_TIMEOUT
                cmd.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                Dim dr As SqlClient.SqlDataReader = cmd.ExecuteReader
                While dr.Read
                    ' Brackets make each label a valid column identifier, and any "]" inside a
                    ' description is doubled. For example, code 7 with description "A]B" becomes
                    ' "[7 A]]B], ".
                    columnas_pivot += "[" + dr.Item("CODIGO").ToString.Trim + " " + dr.Item("DESCRIPCION").ToString.Replace("]", "]]") + "], "
                End While
                ' With no rows the string is still "(", so a dummy [0] column keeps the PIVOT
                ' syntax valid and yields a column of NULLs. Otherwise the trailing ", " is cut
                ' and the list closed, so "([1 X], " becomes "([1 X])".
                If columnas_pivot.Length > 1 Then
                    columnas_pivot = columnas_pivot.Substring(0, columnas_pivot.Length - 2) + ")"
                Else
                    columnas_pivot = "([0])"
                End If
                dr.Close()
            End Using
        End Using

        ' Produces one row per imputation, with the means label and the movement header fields.
        ' Annulled movements keep their rows but contribute 0 to TOTAL and PIVOTE. The inner joins
        ' to sales points, movement types and cash boxes drop imputations without a matching row,
        ' which SQL_CUENTAS does not do, so a listed column can come out entirely empty.
        Dim consulta_origen As String = "SELECT LTRIM(STR(TABLA_MEDIOS_PAGO.CODIGO)) + ' ' + TABLA_MEDIOS_PAGO.DESCRIPCION + (CASE WHEN TIPOS_MONEDA.TIPO <> 1 THEN TIPOS_MONEDA.SIGNO ELSE '' END) AS CODIGO_DESCRIPCION_MEDIOS_PAGO, ASIENTOS_TESORERIA.REGISTRO, ASIENTOS_TESORERIA.ANULADO, ASIENTOS_TESORERIA.FECHA, ASIENTOS_TESORERIA.F_ALTA, TIPOS_MOVIMIENTO_TESORERIA.DESCRIPCION AS [TIPO MOVIMIENTO], ASIENTOS_TESORERIA.COMPROBANTE_TIPO AS [TIPO COMPROBANTE], ASIENTOS_TESORERIA.COMPROBANTE_LETRA AS LETRA, ASIENTOS_TESORERIA.COMPROBANTE_NUMERO1 AS [PUNTO VENTA], ASIENTOS_TESORERIA.COMPROBANTE_NUMERO2 AS NUMERO, ASIENTOS_TESORERIA.NOMBRE, ASIENTOS_TESORERIA.NUMERO_CAJA AS [NUMERO CAJA], TABLA_CAJAS.DESCRIPCION AS [DESCRIPCION CAJA], CASE WHEN ANULADO = 0 THEN ASIENTOS_TESORERIA.IMPORTE_TOTAL ELSE 0 END AS TOTAL, CASE WHEN ANULADO = 0 THEN ASIENTOS_TESORERIA_IMPUTACIONES.IMPORTE_DEBE - ASIENTOS_TESORERIA_IMPUTACIONES.IMPORTE_HABER ELSE 0 END AS PIVOTE FROM ASIENTOS_TESORERIA_IMPUTACIONES INNER JOIN ASIENTOS_TESORERIA ON ASIENTOS_TESORERIA.REGISTRO_CUIT = ASIENTOS_TESORERIA_IMPUTACIONES.REGISTRO_CUIT AND ASIENTOS_TESORERIA.NUMERO_LOCAL = ASIENTOS_TESORERIA_IMPUTACIONES.NUMERO_LOCAL AND ASIENTOS_TESORERIA.REGISTRO = ASIENTOS_TESORERIA_IMPUTACIONES.REGISTRO INNER JOIN TABLA_MEDIOS_PAGO ON TABLA_MEDIOS_PAGO.REGISTRO_CUIT = ASIENTOS_TESORERIA_IMPUTACIONES.REGISTRO_CUIT AND TABLA_MEDIOS_PAGO.CODIGO = ASIENTOS_TESORERIA_IMPUTACIONES.CODIGO_MEDIO_PAGO LEFT JOIN TIPOS_MONEDA ON TIPOS_MONEDA.TIPO = ASIENTOS_TESORERIA_IMPUTACIONES.TIPO_MONEDA INNER JOIN TABLA_PUNTOS_VENTA ON TABLA_PUNTOS_VENTA.REGISTRO_CUIT = ASIENTOS_TESORERIA.REGISTRO_CUIT AND TABLA_PUNTOS_VENTA.NUMERO = ASIENTOS_TESORERIA.COMPROBANTE_NUMERO1 INNER JOIN TIPOS_MOVIMIENTO_TESORERIA ON TIPOS_MOVIMIENTO_TESORERIA.TIPO = ASIENTOS_TESORERIA.TIPO_MOVIMIENTO INNER JOIN TABLA_CAJAS ON TABLA_CAJAS.REGISTRO_CUIT = ASIENTOS_TESORERIA.REGISTRO_CUIT AND TABLA_CAJAS.NUMERO = ASIENTOS_TESORERIA.NUMERO_CAJA WHERE ASIENTOS_TESORERIA.REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & " AND ASIENTOS_TESORERIA.FECHA >= '" & Format(Date.Parse(txtFecha_desde.Text), "yyyyMMdd") & "' AND CAST(ASIENTOS_TESORERIA.FECHA AS DATE) <= '" & Format(Date.Parse(txtFecha_hasta.Text), "yyyyMMdd") & "' AND " & SQL_FILTRO

        ' PIVOT groups by every source column other than the label and PIVOTE. Because REGISTRO is
        ' among them, each movement stays its own row, and each means column holds the summed debe
        ' minus haber for that movement, or NULL when it has no imputation in that means.
        Return "SELECT * FROM (" & consulta_origen & _
               " ) AS P" & _
               " PIVOT (SUM(PIVOTE) FOR CODIGO_DESCRIPCION_MEDIOS_PAGO IN " & columnas_pivot & ") AS T"
    End Function


    ''' <summary>
    ''' Only the sales point list is cleared unconditionally; the cash box list is cleared only
    ''' inside its own case. When both dates are valid, the list for the active tab is rebuilt from
    ''' the distinct values in the pivot result, and the ungrouped tab loads nothing. Each item has
    ''' an empty first column, the number padded to five digits, and a looked-up description, and
    ''' every item starts checked.
    ''' </summary>
    Private Sub PoblarListViews()
        lvPuntos_de_venta.Items.Clear()

        If IsDate(txtFecha_desde.Text) AndAlso IsDate(txtFecha_hasta.Text) Then
            Select Case tc.TabPages(tc.SelectedIndex).Name
                Case TabPagePuntoVenta.Name
                    lvPuntos_de_venta.Items.Clear()
                    Dim TABLA_PUNTOS_VENTA As New DataTable
                    Dim consulta As String = "
            SELECT 
            [PUNTO VENTA] FROM (" & SQL_PIVOT() & ") AS SQL_PIVOT 
            GROUP BY 
            [PUNTO VENTA] 
            ORDER BY [PUNTO VENTA]"
                    Using da As New SqlClient.SqlDataAdapter(consulta, CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                        da.SelectCommand.CommandTimeout = oConfiguracionLocal.COMMAND_TIMEOUT
                        da.Fill(TABLA_PUNTOS_VENTA)
                    End Using
                    For Each r As DataRow In TABLA_PUNTOS_VENTA.Rows
                        Dim LI As ListViewItem = lvPuntos_de_venta.Items.Add("")
                        ' Format with "00000" pads the number, for example 12 becomes "00012". The
                        ' output and Excel handlers parse this sub-item back to a number.
                        LI.SubItems.Add(Format(r.Item("PUNTO VENTA"), "00000"))
                        LI.SubItems.Add(oTABLA_PUNTOS_VENTA.SELECT_OBSERVACIONES(CShort(r.Item("PUNTO VENTA"))))

                        LI.Checked = True
                    Next
                Case TabPageCaja.Name 'aca hay que cargar las cajas
                    lvCaja.Items.Clear()
                    Dim TABLA_CAJAS As New DataTable
                    Dim consulta As String = "
            SELECT 
            [NUMERO CAJA] 
            FROM (" & SQL_PIVOT() & ") AS SQL_PIVOT 
            GROUP BY 
            [NUMERO CAJA] 
            ORDER BY [NUMERO CAJA]"
                    Using da As New SqlClient.SqlDataAdapter(consulta, CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                        da.SelectCommand.CommandTimeout = oConfiguracionLocal.COMMAND_TIMEOUT
                        da.Fill(TABLA_CAJAS)
                    End Using
                    ' Same construction as the sales point list, with the description taken from
                    ' oTABLA_CAJAS for the cash box number.
                    For Each r As DataRow In TABLA_CAJAS.Rows
                        Dim LI As ListViewItem = lvCaja.Items.Add("")
                        LI.SubItems.Add(Format(r.Item("NUMERO CAJA"), "00000"))
                        LI.SubItems.Add(oTABLA_CAJAS.SELECT_DESCRIPCION(CType(r.Item("NUMERO CAJA"), Int16)))

                        LI.Checked = True
                    Next
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Switching tabs reloads the list that belongs to the new tab.
    ''' </summary>
    Private Sub tc_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tc.SelectedIndexChanged
        PoblarListViews()
    End Sub

    ''' <summary>
    ''' Checks every item of the active tab's list. The ungrouped tab has no list and is ignored.
    ''' Literal tab names are used here, as in the Excel and print handlers.
    ''' </summary>
    Private Sub SeleccionarTodoToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SeleccionarTodoToolStripButton.Click
        Select Case tc.TabPages(tc.SelectedIndex).Name
            Case "TabPagePuntoVenta"
                For Each T As ListViewItem In lvPuntos_de_venta.Items
                    T.Checked = True
                Next
            Case "TabPageCaja"
                For Each T As ListViewItem In lvCaja.Items
                    T.Checked = True
                Next
        End Select
    End Sub

    ''' <summary>
    ''' Unchecks every item of the active tab's list, with the same tab matching as the select-all
    ''' handler.
    ''' </summary>
    Private Sub DeseleccionarTodoToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeseleccionarTodoToolStripButton.Click
        Select Case tc.TabPages(tc.SelectedIndex).Name
            Case "TabPagePuntoVenta"
                For Each T As ListViewItem In lvPuntos_de_venta.Items
                    T.Checked = False
                Next
            Case "TabPageCaja"
                For Each T As ListViewItem In lvCaja.Items
                    T.Checked = False
                Next
        End Select
    End Sub

    ''' <summary>
    ''' After a non-cancelled search, each date is copied only if it differs from the blank mask
    ''' text "  /  /", and the search WHERE replaces SQL_FILTRO. A real filter prompts for a title,
    ''' and cancelling that prompt clears the title. The lists are then rebuilt for the new
    ''' criteria. The dialog is disposed whether or not it was cancelled.
    ''' </summary>
    Private Sub BuscarToolStripDropDownButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BuscarToolStripDropDownButton.Click
        With frmBuscar_asientos_tesoreria1
            .ShowDialog()
            If Not .cancelado Then
                If .txtFecha_desde.Text <> "  /  /" Then
                    txtFecha_desde.Text = .txtFecha_desde.Text
                End If
                If .txtFecha_hasta.Text <> "  /  /" Then
                    txtFecha_hasta.Text = .txtFecha_hasta.Text
                End If
                SQL_FILTRO = .WHERE
                If .WHERE <> CONST_FILTRO_NULO Then
                    With frmTituloFiltro
                        .ShowDialog()
                        If Not .cancelado Then
                            TituloFiltroToolStripStatusLabel.Text = .txtTituloFiltro.Text
                        Else
                            TituloFiltroToolStripStatusLabel.Text = ""
                        End If
                        .Dispose()
                    End With
                Else
                    TituloFiltroToolStripStatusLabel.Text = ""
                End If

                PoblarListViews()
            End If
            .Dispose()
        End With
    End Sub

    ''' <summary>
    ''' Same date gate as the other outputs, then dispatches by literal tab name to the matching
    ''' Excel print preview.
    ''' </summary>
    Private Sub ImprimirToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImprimirToolStripButton1.Click
        Dim fecha_desde As Date
        If Not Date.TryParse(txtFecha_desde.Text, fecha_desde) Then
            MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.ERROR)
            txtFecha_desde.Focus()
            Exit Sub
        End If

        Dim fecha_hasta As Date
        If Not Date.TryParse(txtFecha_hasta.Text, fecha_hasta) Then
            MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.ERROR)
            txtFecha_hasta.Focus()
            Exit Sub
        End If
        Select Case tc.TabPages(tc.SelectedIndex).Name
            Case "TabPageSinAgrupar" : ImprimirExcelNoAgrupado()
            Case "TabPagePuntoVenta" : ImprimirExcelPorPuntoVenta()
            Case "TabPageCaja" : ImprimirExcelPorCaja()
        End Select
    End Sub
End Class

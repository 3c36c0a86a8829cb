' Builds a cash-sheet report for one cash box, given by PARAMETRO_NUMERO_CAJA, and lets the user
' keep that box's internal cash adjustments. Load fills dtAJUSTES_CAJA with every adjustment of
' the box, and the date boxes narrow that list whenever both dates parse. The screen, Excel and
' print buttons each check both dates and rebuild per-account balances with CalculaSaldosCuentas.
' The screen button then passes the balances and a pivot query to another form, while the Excel
' and print buttons build a two-sheet workbook in GenerarPlanillaExcel. New, modify and delete
' write to the database in a transaction and then patch dtAJUSTES_CAJA in place rather than
' reloading it.
Imports Fenix_Datos_GT
Imports ZenlaNix
Imports Fenix_Mensajes_Pantalla
Imports Fenix_Mensajes_Pantalla.oMessageBox
Public Class frmListados_movimientos_tesoreria_planilla_caja

    ''' <summary>
    ''' Cash box number set by the caller; every query in this form filters on it. Load reads it, so
    ''' it has to be set before the form is shown. The New button treats Short.MinValue as "not
    ''' set", while the field's default of 0 passes as an ordinary box number.
    ''' </summary>
    Public PARAMETRO_NUMERO_CAJA As Short

    ''' <summary>
    ''' Stays Nothing until a report button calls CalculaSaldosCuentas, which replaces it each time.
    ''' GenerarPlanillaExcel and the screen form both rely on that call having run first for the
    ''' current dates.
    ''' </summary>
    Private dsMovimientosTesoreriaPlanillaCaja As DataSetMovimientos_tesoreria_planilla_caja

    ''' <summary>
    ''' Adjustment rows shown through bs. Load, UpdateDataGridAjustesCaja, New, Modify and Delete
    ''' all change this same table in place, so the binding set up in Load is never replaced.
    ''' </summary>
    Private dtAJUSTES_CAJA As New DataTable
    ''' <summary>
    ''' Load sorts it by FECHA then F_ALTA, so rows that New and Modify import later fall into date
    ''' order rather than landing at the end.
    ''' </summary>
    Private bs As New BindingSource
    ''' <summary>
    ''' Shared by Load, UpdateDataGridAjustesCaja and Modificar, each of which overwrites
    ''' it before use.
    ''' </summary>
    Private SQL As String

    ''' <summary>
    ''' Reused across exports; GrabarPlanillaExcel resets its filter, file name and folder before
    ''' each use.
    ''' </summary>
    Private SaveDlg As New SaveFileDialog


    ''' <summary>
    ''' Positions the form, then loads every adjustment of the box with no date filter. The date
    ''' range only applies once UpdateDataGridAjustesCaja runs from a date event.
    ''' </summary>
    Private Sub frmListados_movimientos_tesoreria_diario_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' In MDI mode the form sits at the parent's top-left corner and may open maximised.
        ' Otherwise it takes the shared window size and opens 110 pixels below the top of frmMenu.
        If oConfiguracionLocal.INTERFAZ_MDI Then
            Me.Top = 0 : Me.Left = 0
            If oConfiguracionLocal.FORMS_MAXIMIZED Then Me.WindowState = FormWindowState.Maximized
        Else
            Me.Height = _HEIGHT_VENTANA : Me.Width = _WIDTH_VENTANA
            Me.Top = frmMenu.Top + 110 : Me.Left = frmMenu.Left
        End If

        ' Clearing first keeps a second load from duplicating rows, because Fill adds rows to a
        ' table that has no primary key.
        dtAJUSTES_CAJA.Rows.Clear()
        ' The base SELECT comes from oAJUSTES_CAJA_INTERNO.SQL and only has a WHERE clause
        ' appended, so that text must end where a WHERE can follow.
        SQL = oAJUSTES_CAJA_INTERNO.SQL & " WHERE 
                           REGISTRO_CUIT = @REGISTRO_CUIT AND 
                           NUMERO_CAJA = @NUMERO_CAJA"
        Using DA As New SqlClient.SqlDataAdapter(SQL, CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            DA.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
            DA.SelectCommand.Parameters.AddWithValue("@NUMERO_CAJA", Me.PARAMETRO_NUMERO_CAJA)
            DA.Fill(dtAJUSTES_CAJA)

            ' The table outlives the adapter, so disposing DA at End Using leaves the binding
            ' intact.
            bs.DataSource = dtAJUSTES_CAJA
            bs.Sort = "FECHA, F_ALTA"
            ' Column autogeneration is turned off before DataSource is assigned, so only the
            ' predefined dgc columns appear, and each must name a column of the query result.
            dg.AutoGenerateColumns = False
            dg.DataSource = bs
        End Using

    End Sub

    Public Sub New()

        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
    End Sub

    Private Sub txtFecha_desde_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFecha_desde.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.SOLO_NUMEROS_SIN_PUNTOS)
    End Sub

    Private Sub txtFecha_hasta_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFecha_hasta.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.SOLO_NUMEROS_SIN_PUNTOS)
    End Sub

    ''' <summary>
    ''' Shows the report on screen. It checks both dates, recomputes balances, and hands the
    ''' dataset, box number and pivot SQL to the display form.
    ''' </summary>
    Private Sub PantallaToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PantallaToolStripButton.Click

        Dim DESDE As Date
        ' Parsing follows the current culture. It matches the dd/MM/yyyy text the pickers write
        ' only when that culture reads day first. Only parseability is checked, and if the start
        ' date comes after the end date the range queries simply match no rows.
        If Not DateTime.TryParse(txtFecha_desde.Text, DESDE) Then
            MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtFecha_desde.Focus()
            Exit Sub
        End If

        Dim HASTA As Date
        If Not DateTime.TryParse(txtFecha_hasta.Text, HASTA) Then
            MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtFecha_hasta.Focus()
            Exit Sub
        End If

        ' Has to run before the display form opens, because it replaces
        ' dsMovimientosTesoreriaPlanillaCaja with balances for the dates just checked.
        CalculaSaldosCuentas()

        ' Used through the form's default instance. Disposing it after ShowDialog means the next
        ' access creates a fresh instance, with no values left over from the last run.
        With frmListados_movimientos_tesoreria_planilla_saldos_caja_pantalla
            .PARAMETRO_MOVIMIENTOS_TESORERIA_PLANILLA_CAJA = dsMovimientosTesoreriaPlanillaCaja
            .PARAMETRO_NUMERO_CAJA = Me.PARAMETRO_NUMERO_CAJA
            ' SQL_PIVOT reads the date text boxes again, so the pivot covers the same range that
            ' was just checked.
            .PARAMETRO_SQL_PIVOT = SQL_PIVOT()
            .ShowDialog()
            .Dispose()
        End With

    End Sub

    ''' <summary>
    ''' Copies the picked date into the text box as dd/MM/yyyy, then refreshes the adjustment list
    ''' once both texts parse. Every query reads the text boxes, not the pickers.
    ''' </summary>
    Private Sub dtpHasta_CloseUp(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpHasta.CloseUp
        txtFecha_hasta.Text = Format(dtpHasta.Value, "dd/MM/yyyy")
        Dim DESDE As Date
        Dim HASTA As Date
        If DateTime.TryParse(txtFecha_desde.Text, DESDE) AndAlso _
           DateTime.TryParse(txtFecha_hasta.Text, HASTA) Then
            UpdateDataGridAjustesCaja()
        End If
    End Sub

    ''' <summary>
    ''' Same handling as dtpHasta_CloseUp, applied to the start date.
    ''' </summary>
    Private Sub dtpDesde_CloseUp(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpDesde.CloseUp
        txtFecha_desde.Text = Format(dtpDesde.Value, "dd/MM/yyyy")
        Dim DESDE As Date
        Dim HASTA As Date
        If DateTime.TryParse(txtFecha_desde.Text, DESDE) AndAlso _
           DateTime.TryParse(txtFecha_hasta.Text, HASTA) Then
            UpdateDataGridAjustesCaja()
        End If
    End Sub

    ''' <summary>
    ''' Runs the same date checks and balance step as the screen button, then writes the workbook to
    ''' a file the user picks.
    ''' </summary>
    Private Sub ExcelToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExcelToolStripButton.Click

        Dim DESDE As Date
        If Not DateTime.TryParse(txtFecha_desde.Text, DESDE) Then
            MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtFecha_desde.Focus()
            Exit Sub
        End If

        Dim HASTA As Date
        If Not DateTime.TryParse(txtFecha_hasta.Text, HASTA) Then
            MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtFecha_hasta.Focus()
            Exit Sub
        End If

        CalculaSaldosCuentas()

        GrabarPlanillaExcel()
    End Sub

    Private Sub SalirToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalirToolStripButton.Click
        Me.Close()
    End Sub

    Private Sub cmdSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSalir.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Asks for a target path and builds the workbook. It then saves the file, closes the workbook
    ''' and quits that Excel instance. The saved file is opened with its associated program only
    ''' when the save worked. Cancelling the dialog returns before Excel is ever started.
    ''' </summary>
    Private Sub GrabarPlanillaExcel()

        Dim GUARDADO As Boolean = True
        Dim NOMBRE_LISTADO As String = ""

        NOMBRE_LISTADO = "PLANILLA DE CAJA"

        ' With DefaultExt set, a name typed without an extension gets .XLSX. The suggested name is
        ' the report title.
        SaveDlg.Filter = "Archivo de Microsoft Excel (*.XLSX)|*.XLSX"
        SaveDlg.DefaultExt = "XLSX"
        SaveDlg.FileName = NOMBRE_LISTADO
        SaveDlg.InitialDirectory = [Environment].GetFolderPath([Environment].SpecialFolder.MyDocuments)
        If SaveDlg.ShowDialog() = Windows.Forms.DialogResult.Cancel Then
            Exit Sub
        Else
            NOMBRE_LISTADO = SaveDlg.FileName
        End If

        Cursor = Cursors.WaitCursor

        ' GenerarPlanillaExcel returns the workbook still open in the Excel instance it created.
        ' This method therefore owns closing the workbook and quitting that instance.
        Dim EXCEL_WORKBOOK As Microsoft.Office.Interop.Excel.Workbook = GenerarPlanillaExcel()

        Cursor = Cursors.Default

        'Grabando el Libro 
        Try
            ' DisplayAlerts was turned off when the workbook was built, so an existing file is
            ' overwritten without an Excel prompt. Any other exception is shown to the user and
            ' clears GUARDADO, which skips the open step.
            EXCEL_WORKBOOK.SaveAs(NOMBRE_LISTADO)
            GUARDADO = True
        Catch ex As Exception
            GUARDADO = False
            MessageBox.Show(ex.Message, "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        'Liberando 
        Dim EXCEL_APP As Microsoft.Office.Interop.Excel.Application = EXCEL_WORKBOOK.Application
        ' Close runs with alerts still off, so Excel asks nothing about unsaved changes, even
        ' after a failed save.
        EXCEL_WORKBOOK.Close()
        EXCEL_WORKBOOK = Nothing
        ' Quit ends the Excel instance that GenerarPlanillaExcel started. EXCEL_APP was taken from
        ' the workbook before its variable was cleared.
        EXCEL_APP.Quit()

        'Llamo a Excel para ver el archivo 
        If GUARDADO Then
            ' Process.Start with a file path opens the file in the program registered for its
            ' extension.
            [System].Diagnostics.Process.Start(NOMBRE_LISTADO)
        End If

        ' Clears the status text; this method never sets it, whereas Imprimir sets it while
        ' building.
        ProcesandoToolStripStatusLabel.Text = ""

    End Sub

    ''' <summary>
    ''' Builds the workbook in a new Excel instance. The first sheet holds the movements pivoted
    ''' into one column per account. A second sheet, added after it, holds the per-account balances
    ''' from dsMovimientosTesoreriaPlanillaCaja. It expects CalculaSaldosCuentas to have run and
    ''' both date texts to parse. On success the caller receives the open workbook and must close
    ''' it.
    ''' </summary>
    Private Function GenerarPlanillaExcel() As Microsoft.Office.Interop.Excel.Workbook

        Dim EXCEL_APP As Microsoft.Office.Interop.Excel.Application
        Dim EXCEL_WORKBOOK As Microsoft.Office.Interop.Excel.Workbook
        Dim EXCEL_WORKSHEET As Microsoft.Office.Interop.Excel.Worksheet

        Dim CONTADOR_COLUMNAS As Integer
        Dim CONTADOR_FILAS As Integer


        'instancio los objetos principales de Excel 
        EXCEL_APP = New Microsoft.Office.Interop.Excel.Application

        'creo una hoja de calculo nueva 
        EXCEL_WORKBOOK = EXCEL_APP.Workbooks.Add

        ' Alerts are turned off before any sheet work. The setting stays on this instance, so it
        ' also governs the SaveAs, Close and Quit calls that callers make later.
        EXCEL_APP.DisplayAlerts = False
        Try

        'traigo la página excel activa
        EXCEL_WORKSHEET = EXCEL_WORKBOOK.Worksheets(1)

        EXCEL_WORKSHEET = EXCEL_WORKBOOK.Sheets(1)

        ' Rows 1 to 3 hold the company header looked up for the current REGISTRO_CUIT. Row 1 is
        ' the name, row 2 is street, town and province name joined by " - ", and row 3 is the
        ' CUIT.
        EXCEL_WORKSHEET.Cells(1, 1) = oTABLA_CUITS.SELECT_NOMBRE(mDB.REGISTRO_CUIT)
        EXCEL_WORKSHEET.Cells(2, 1) = oTABLA_CUITS.SELECT_CALLE(mDB.REGISTRO_CUIT) & " - " & oTABLA_CUITS.SELECT_LOCALIDAD(mDB.REGISTRO_CUIT) & " - " & oTIPOS_PROVINCIA.SELECT_NOMBRE(oTABLA_CUITS.SELECT_CODIGO_PROVINCIA(mDB.REGISTRO_CUIT))
        ' The leading apostrophe is Excel's text prefix and is not displayed in the cell.
        EXCEL_WORKSHEET.Cells(3, 1) = "'CUIT: " & oTABLA_CUITS.SELECT_CUIT(mDB.REGISTRO_CUIT)
        EXCEL_WORKSHEET.Cells(5, 1) = "PLANILLA DE CAJA"
        EXCEL_WORKSHEET.Range(EXCEL_WORKSHEET.Cells(5, 1), EXCEL_WORKSHEET.Cells(5, 1)).Font.Underline = Microsoft.Office.Interop.Excel.XlUnderlineStyle.xlUnderlineStyleSingle
        ' Row 6 holds the box number and row 7 the date range exactly as typed in the text boxes,
        ' not reformatted.
        EXCEL_WORKSHEET.Cells(6, 1) = "Nº DE CAJA: " & Me.PARAMETRO_NUMERO_CAJA.ToString
        EXCEL_WORKSHEET.Cells(7, 1) = "DESDE: " & txtFecha_desde.Text & " - HASTA: " & txtFecha_hasta.Text
        EXCEL_WORKSHEET.Range(EXCEL_WORKSHEET.Cells(7, 1), EXCEL_WORKSHEET.Cells(7, 1)).Font.Underline = Microsoft.Office.Interop.Excel.XlUnderlineStyle.xlUnderlineStyleSingle

        ' Row 8 is the header row; data starts at row 9, and the totals row follows the last data
        ' row.
        Dim FILA_EXCEL As Integer = 8
        Dim DT_SQL As New DataTable
        ' The outer SELECT lets the pivot result be ordered by FECHA and F_ALTA. The result has
        ' eleven grouping columns, REGISTRO through TOTAL, followed by one column per account.
        Dim SQL_DINAMICO As String = "SELECT * 
                           FROM (" & SQL_PIVOT() & ") AS PARAMETRO_SQL_PIVOT 
                           ORDER BY 
                           FECHA, 
                           F_ALTA"
        ' No parameters are bound here: the pivot text already carries the CUIT, box number and
        ' dates as literals.
        Using DA As New SqlClient.SqlDataAdapter(SQL_DINAMICO, CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            DA.Fill(DT_SQL)
        End Using

        'Exportar a Excel 
        For CONTADOR_COLUMNAS = 0 To DT_SQL.Columns.Count - 1
            ' Header cells use the query's column names, so each account column is titled "code -
            ' description" as built in SQL_PIVOT.
            EXCEL_WORKSHEET.Cells(FILA_EXCEL, CONTADOR_COLUMNAS + 1) = DT_SQL.Columns(CONTADOR_COLUMNAS).ColumnName
        Next

        ' Top and bottom borders frame the header row across exactly as many columns as the query
        ' returned.
        With EXCEL_WORKSHEET.Range(EXCEL_WORKSHEET.Cells(FILA_EXCEL, 1), EXCEL_WORKSHEET.Cells(FILA_EXCEL, DT_SQL.Columns.Count))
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

        'escribo los datosde las columnas 
        'cargo las filas 
        For CONTADOR_FILAS = 0 To DT_SQL.Rows.Count - 1
            'recorro las columnas 
            For CONTADOR_COLUMNAS = 0 To DT_SQL.Columns.Count - 1
                ' Each value goes to its own cell through COM; data row i lands in sheet row 9 +
                ' i. For example, three rows fill sheet rows 9, 10 and 11.
                EXCEL_WORKSHEET.Cells(FILA_EXCEL + 1 + CONTADOR_FILAS, CONTADOR_COLUMNAS + 1) = DT_SQL.Rows(CONTADOR_FILAS).Item(CONTADOR_COLUMNAS)
            Next
        Next

        'inserto registros de total para cada columna numerica
        EXCEL_WORKSHEET.Cells(FILA_EXCEL + DT_SQL.Rows.Count + 1, 8) = "TOTALES"
        ' The totals row is FILA_EXCEL + rows + 1. With three data rows that is row 12, with the
        ' label TOTALES in column 8. Only columns whose .NET type is Decimal get a total.
        For CONTADOR_COLUMNAS = 0 To DT_SQL.Columns.Count - 1
            If DT_SQL.Columns(CONTADOR_COLUMNAS).DataType Is GetType(Decimal) Then
                ' The R1C1 offsets are relative to the totals cell, running from n rows up to 1
                ' row up, so the sum covers exactly the data rows; with no rows the total is 0.
                EXCEL_WORKSHEET.Range(EXCEL_WORKSHEET.Cells(FILA_EXCEL + DT_SQL.Rows.Count + 1, CONTADOR_COLUMNAS + 1), EXCEL_WORKSHEET.Cells(FILA_EXCEL + DT_SQL.Rows.Count + 1, CONTADOR_COLUMNAS + 1)).FormulaR1C1 = If(DT_SQL.Rows.Count = 0, "=0", "=SUM(R[-" & DT_SQL.Rows.Count & "]C:R[-1]C)")
                EXCEL_WORKSHEET.Range(EXCEL_WORKSHEET.Cells(FILA_EXCEL + DT_SQL.Rows.Count + 1, CONTADOR_COLUMNAS + 1), EXCEL_WORKSHEET.Cells(FILA_EXCEL + DT_SQL.Rows.Count + 1, CONTADOR_COLUMNAS + 1)).NumberFormat = "#,###,##0.00"
            End If
        Next

        'pongo la linea final de totales 
        With EXCEL_WORKSHEET.Range(EXCEL_WORKSHEET.Cells(FILA_EXCEL + DT_SQL.Rows.Count, 1), EXCEL_WORKSHEET.Cells(FILA_EXCEL + DT_SQL.Rows.Count, DT_SQL.Columns.Count)).Borders(Microsoft.Office.Interop.Excel.XlBordersIndex.xlEdgeBottom)
            ' This first border goes under the last data row, row FILA_EXCEL + rows. With no rows
            ' that is the header row itself.
            .LineStyle = Microsoft.Office.Interop.Excel.XlLineStyle.xlContinuous
            .ColorIndex = Microsoft.Office.Interop.Excel.XlColorIndex.xlColorIndexAutomatic
        End With
        ' This second border closes the totals row.
        With EXCEL_WORKSHEET.Range(EXCEL_WORKSHEET.Cells(FILA_EXCEL + DT_SQL.Rows.Count + 1, 1), EXCEL_WORKSHEET.Cells(FILA_EXCEL + DT_SQL.Rows.Count + 1, DT_SQL.Columns.Count)).Borders(Microsoft.Office.Interop.Excel.XlBordersIndex.xlEdgeBottom)
            .LineStyle = Microsoft.Office.Interop.Excel.XlLineStyle.xlContinuous
            .ColorIndex = Microsoft.Office.Interop.Excel.XlColorIndex.xlColorIndexAutomatic
        End With

        ' Applies the number format to columns 10 through the last column, from the first data row
        ' down to the totals row.
        EXCEL_WORKSHEET.Range(EXCEL_WORKSHEET.Cells(FILA_EXCEL + 1, 10), EXCEL_WORKSHEET.Cells(FILA_EXCEL + DT_SQL.Rows.Count + 1, DT_SQL.Columns.Count)).NumberFormat = "#,###,##0.00"

        ' AutoFit covers every column from the header row down to the totals row. Rows 1 to 7 are
        ' outside the range, and the note is not yet written, so the long title texts do not widen
        ' column 1.
        EXCEL_WORKSHEET.Range(EXCEL_WORKSHEET.Cells(FILA_EXCEL, 1), EXCEL_WORKSHEET.Cells(FILA_EXCEL + DT_SQL.Rows.Count + 1, EXCEL_WORKSHEET.Columns.Count)).Columns.AutoFit()

        ' The note goes two rows below the last data row, directly under the totals row.
        EXCEL_WORKSHEET.Cells(FILA_EXCEL + DT_SQL.Rows.Count + 2, 1) = "NOTA: LAS MONEDAS EXTRANJERAS SE MUESTRAN EN FORMA NOMINAL"
        EXCEL_WORKSHEET.PageSetup.Orientation = Microsoft.Office.Interop.Excel.XlPageOrientation.xlLandscape

        ' The balance sheet is inserted after the first sheet and uses FILA_EXCEL = 9 as its
        ' header row, below the date range in row 8.
        EXCEL_WORKSHEET = EXCEL_WORKBOOK.Worksheets.Add(, EXCEL_WORKBOOK.Worksheets(1), , )
        FILA_EXCEL = 9

        'escribo los datos de los encabezados 
        EXCEL_WORKSHEET.Cells(1, 1) = oTABLA_CUITS.SELECT_NOMBRE(mDB.REGISTRO_CUIT)
        EXCEL_WORKSHEET.Cells(2, 1) = oTABLA_CUITS.SELECT_CALLE(mDB.REGISTRO_CUIT) & " - " & oTABLA_CUITS.SELECT_LOCALIDAD(mDB.REGISTRO_CUIT) & " - " & oTIPOS_PROVINCIA.SELECT_NOMBRE(oTABLA_CUITS.SELECT_CODIGO_PROVINCIA(mDB.REGISTRO_CUIT))
        EXCEL_WORKSHEET.Cells(3, 1) = "'CUIT: " & oTABLA_CUITS.SELECT_CUIT(mDB.REGISTRO_CUIT)
        EXCEL_WORKSHEET.Cells(5, 1) = "PLANILLA DE CAJA"
        EXCEL_WORKSHEET.Range(EXCEL_WORKSHEET.Cells(5, 1), EXCEL_WORKSHEET.Cells(5, 1)).Font.Underline = Microsoft.Office.Interop.Excel.XlUnderlineStyle.xlUnderlineStyleSingle
        ' Row 6 shows a title only when the status label has text. That is why this sheet's box
        ' number and date range sit one row lower than on the first sheet.
        If TituloFiltroToolStripStatusLabel.Text.Trim <> "" Then _
               EXCEL_WORKSHEET.Cells(6, 1) = "TITULO: " & TituloFiltroToolStripStatusLabel.Text

        EXCEL_WORKSHEET.Cells(7, 1) = "Nº DE CAJA: " & Me.PARAMETRO_NUMERO_CAJA.ToString
        EXCEL_WORKSHEET.Cells(8, 1) = "DESDE: " & txtFecha_desde.Text & " - HASTA: " & txtFecha_hasta.Text
        EXCEL_WORKSHEET.Range(EXCEL_WORKSHEET.Cells(8, 1), EXCEL_WORKSHEET.Cells(8, 1)).Font.Underline = Microsoft.Office.Interop.Excel.XlUnderlineStyle.xlUnderlineStyleSingle

        ' The six fixed headers match the six SALDOS_CUENTAS fields written below.
        EXCEL_WORKSHEET.Cells(FILA_EXCEL, 1) = "CODIGO"
        EXCEL_WORKSHEET.Cells(FILA_EXCEL, 2) = "DESCRIPCION"
        EXCEL_WORKSHEET.Cells(FILA_EXCEL, 3) = "SALDO INICIAL"
        EXCEL_WORKSHEET.Cells(FILA_EXCEL, 4) = "DEBE"
        EXCEL_WORKSHEET.Cells(FILA_EXCEL, 5) = "HABER"
        EXCEL_WORKSHEET.Cells(FILA_EXCEL, 6) = "SALDO FINAL"

        With EXCEL_WORKSHEET.Range(EXCEL_WORKSHEET.Cells(FILA_EXCEL, 1), EXCEL_WORKSHEET.Cells(FILA_EXCEL, 6))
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

        ' Writes one sheet row per SALDOS_CUENTAS row, in the CODIGO order that
        ' CalculaSaldosCuentas used; account i goes to row 10 + i.
        For CONTADOR_FILAS = 0 To dsMovimientosTesoreriaPlanillaCaja.SALDOS_CUENTAS.Count - 1
            EXCEL_WORKSHEET.Cells(FILA_EXCEL + 1 + CONTADOR_FILAS, 1) = dsMovimientosTesoreriaPlanillaCaja.SALDOS_CUENTAS.Item(CONTADOR_FILAS).CODIGO
            EXCEL_WORKSHEET.Cells(FILA_EXCEL + 1 + CONTADOR_FILAS, 2) = dsMovimientosTesoreriaPlanillaCaja.SALDOS_CUENTAS.Item(CONTADOR_FILAS).DESCRIPCION
            EXCEL_WORKSHEET.Cells(FILA_EXCEL + 1 + CONTADOR_FILAS, 3) = dsMovimientosTesoreriaPlanillaCaja.SALDOS_CUENTAS.Item(CONTADOR_FILAS).IMPORTE_SALDO_INICIAL
            ' A zero debit or credit total leaves its cell empty instead of showing 0. Both
            ' balance columns are always written.
            If dsMovimientosTesoreriaPlanillaCaja.SALDOS_CUENTAS.Item(CONTADOR_FILAS).IMPORTE_DEBE <> 0 Then _
                      EXCEL_WORKSHEET.Cells(FILA_EXCEL + 1 + CONTADOR_FILAS, 4) = dsMovimientosTesoreriaPlanillaCaja.SALDOS_CUENTAS.Item(CONTADOR_FILAS).IMPORTE_DEBE
            If dsMovimientosTesoreriaPlanillaCaja.SALDOS_CUENTAS.Item(CONTADOR_FILAS).IMPORTE_HABER <> 0 Then _
                      EXCEL_WORKSHEET.Cells(FILA_EXCEL + 1 + CONTADOR_FILAS, 5) = dsMovimientosTesoreriaPlanillaCaja.SALDOS_CUENTAS.Item(CONTADOR_FILAS).IMPORTE_HABER
            EXCEL_WORKSHEET.Cells(FILA_EXCEL + 1 + CONTADOR_FILAS, 6) = dsMovimientosTesoreriaPlanillaCaja.SALDOS_CUENTAS.Item(CONTADOR_FILAS).IMPORTE_SALDO_FINAL
        Next

        ' A border under the last account row, FILA_EXCEL + count. With no accounts it underlines
        ' the header row.
        With EXCEL_WORKSHEET.Range(EXCEL_WORKSHEET.Cells(FILA_EXCEL + dsMovimientosTesoreriaPlanillaCaja.SALDOS_CUENTAS.Count, 1), EXCEL_WORKSHEET.Cells(FILA_EXCEL + dsMovimientosTesoreriaPlanillaCaja.SALDOS_CUENTAS.Count, 6)).Borders(Microsoft.Office.Interop.Excel.XlBordersIndex.xlEdgeBottom)
            .LineStyle = Microsoft.Office.Interop.Excel.XlLineStyle.xlContinuous
            .ColorIndex = Microsoft.Office.Interop.Excel.XlColorIndex.xlColorIndexAutomatic
        End With

        ' The format range runs one row past the last account, which is the row that later
        ' receives the note.
        EXCEL_WORKSHEET.Range(EXCEL_WORKSHEET.Cells(FILA_EXCEL + 1, 3), EXCEL_WORKSHEET.Cells(FILA_EXCEL + 1 + dsMovimientosTesoreriaPlanillaCaja.SALDOS_CUENTAS.Count, 6)).NumberFormat = "#,###,##0.00"

        ' AutoFit runs before the note is written, so the note's length does not widen column 1.
        EXCEL_WORKSHEET.Range(EXCEL_WORKSHEET.Cells(FILA_EXCEL, 1), EXCEL_WORKSHEET.Cells(FILA_EXCEL + 1 + dsMovimientosTesoreriaPlanillaCaja.SALDOS_CUENTAS.Count, EXCEL_WORKSHEET.Columns.Count)).Columns.AutoFit()

        ' The note goes in the row right after the last account. For example, with 4 accounts in
        ' rows 10 to 13 it lands in row 14.
        EXCEL_WORKSHEET.Cells(FILA_EXCEL + dsMovimientosTesoreriaPlanillaCaja.SALDOS_CUENTAS.Count + 1, 1) = "NOTA: LAS MONEDAS EXTRANJERAS SE MUESTRAN EN FORMA NOMINAL"
        EXCEL_WORKSHEET.PageSetup.Orientation = Microsoft.Office.Interop.Excel.XlPageOrientation.xlLandscape

        Return EXCEL_WORKBOOK

        Catch
            ' A failed query or write quits this instance before the error goes on to the caller.
            EXCEL_APP.Quit()
            Throw
        End Try

    End Function

    ''' <summary>
    ''' Runs the same date checks and balance step as the other report buttons, then opens the
    ''' workbook in Excel's print preview.
    ''' </summary>
    Private Sub ImprimirToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImprimirToolStripButton1.Click

        Dim DESDE As Date
        If Not DateTime.TryParse(txtFecha_desde.Text, DESDE) Then
            MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtFecha_desde.Focus()
            Exit Sub
        End If

        Dim HASTA As Date
        If Not DateTime.TryParse(txtFecha_hasta.Text, HASTA) Then
            MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtFecha_hasta.Focus()
            Exit Sub
        End If

        CalculaSaldosCuentas()

        Imprimir()
    End Sub

    ''' <summary>
    ''' Builds the workbook and makes its Excel instance visible so the preview window can appear.
    ''' Quit runs once PrintPreview returns, and with alerts off the unsaved workbook is dropped
    ''' without a prompt.
    ''' </summary>
    Private Sub Imprimir()

        ProcesandoToolStripStatusLabel.Text = "Procesando..."

        Cursor = Cursors.WaitCursor

        Dim EXCEL_WORKBOOK As Microsoft.Office.Interop.Excel._Workbook = GenerarPlanillaExcel()

        Cursor = Cursors.Default

        ProcesandoToolStripStatusLabel.Text = ""

        EXCEL_WORKBOOK.Application.Visible = True

        EXCEL_WORKBOOK.PrintPreview()
        EXCEL_WORKBOOK.Application.Quit()

    End Sub

    ''' <summary>
    ''' Adds an internal cash adjustment. The dialog collects the values, the row is inserted in a
    ''' transaction, and then it is read back, imported into dtAJUSTES_CAJA and selected.
    ''' </summary>
    Private Sub NuevoToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NuevoToolStripButton1.Click

        ' Short.MinValue marks an unset box number; any other value, including 0, goes through.
        If Me.PARAMETRO_NUMERO_CAJA = Short.MinValue Then
            oMessageBox.MostrarError("No estableció el número de caja.", "MOVIMIENTOS > TESORERIA > CIERRES DE CAJA", "", Nothing)
            Return
        End If

        Dim FRM As frmMovimientos_tesoreria_planilla_caja_ajustes_caja

        ' Uses the dialog's default instance. It is disposed at label 1 on both the save path and
        ' the cancel path.
        FRM = frmMovimientos_tesoreria_planilla_caja_ajustes_caja
        With FRM
            .ShowDialog()
            ' CANCELADO is read after the dialog closes. When it is set, nothing is written and
            ' control jumps straight to disposal.
            If .CANCELADO Then GoTo 1
            ' These lines run after the dialog has closed, so the stored date is always today's,
            ' whatever the user entered.
            .txtFecha.Text = Format(Date.Today, "dd/MM/yyyy")
            .txtFecha.Enabled = False : .dtpFecha.Enabled = False

            ' Amounts and the exchange rate are parsed with the current culture.
            Dim TIPO_CAMBIO As Decimal = Decimal.Parse(.txtTipo_cambio.Text)
            Dim IMPORTE_DEBE As Decimal
            Dim IMPORTE_HABER As Decimal
            ' A non-empty debit text wins: the entry is stored as pure debit with zero credit, and
            ' otherwise as pure credit. For example, typing debit 100 and credit 40 saves 100 and
            ' 0.
            If .txtImporte_debe.Text <> "" Then
                IMPORTE_DEBE = Decimal.Parse(.txtImporte_debe.Text)
                IMPORTE_HABER = 0D
            Else
                IMPORTE_DEBE = 0D
                IMPORTE_HABER = Decimal.Parse(.txtImporte_haber.Text)
            End If

            Dim Nuevo_Registro As Integer

            Using oCon As New SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))

                oCon.Open()

                Dim oTrans As SqlClient.SqlTransaction
                ' The insert is committed before the read-back. The read-back uses a separate
                ' connection, so it sees the new row only once it is committed.
                oTrans = oCon.BeginTransaction

                ' INSERT returns the new REGISTRO, which keys the read-back together with the CUIT
                ' and local number. The account description and the box's closing number are
                ' looked up at save time and stored with the row.
                Nuevo_Registro = oAJUSTES_CAJA_INTERNO.INSERT(oTrans, mDB.P_NUMERO_LOCAL, Date.Parse(.txtFecha.Text), .txtNombre.Text, Short.Parse(.txtCodigo_cuenta.Text), oTABLA_CUENTAS_TESORERIA.SELECT_DESCRIPCION(Short.Parse(.txtCodigo_cuenta.Text)), IMPORTE_DEBE, IMPORTE_HABER, TIPO_CAMBIO, Me.PARAMETRO_NUMERO_CAJA, oTABLA_CAJAS.SELECT_NUMERO_CIERRE(Me.PARAMETRO_NUMERO_CAJA), .txtObservaciones.Text)

                oTrans.Commit()

                'Buscar y agregar registro al dataTable
                Dim SQL As String = oAJUSTES_CAJA_INTERNO.SQL & " 
                         WHERE 
                         REGISTRO_CUIT = @REGISTRO_CUIT AND 
                         NUMERO_LOCAL = @NUMERO_LOCAL AND 
                         REGISTRO = @REGISTRO"
                Using DA As New SqlClient.SqlDataAdapter(SQL, CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                    Dim dt As New DataTable
                    DA.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                    DA.SelectCommand.Parameters.AddWithValue("@NUMERO_LOCAL", mDB.P_NUMERO_LOCAL)
                    DA.SelectCommand.Parameters.AddWithValue("@REGISTRO", Nuevo_Registro)
                    DA.Fill(dt)
                    ' ImportRow copies the fetched row into the bound table. The sort on bs places
                    ' it by date, and Find moves the position to it. This relies on the committed
                    ' row being found, since dt.Rows(0) is read unconditionally.
                    dtAJUSTES_CAJA.ImportRow(dt.Rows(0))
                    bs.Position = bs.Find("REGISTRO", Nuevo_Registro)
                End Using

                MostrarInformacion("El registro ha sido grabado.", "MOVIMIENTOS > TESORERIA > CIERRES DE CAJA")

            End Using

        End With

1:      FRM.Dispose() : FRM = Nothing

    End Sub

    ''' <summary>
    ''' Edits the selected adjustment. Its values are loaded into the dialog; on confirmation the
    ''' old row leaves the list, the database row is updated, and the re-read row is imported so the
    ''' list shows what was stored.
    ''' </summary>
    Private Sub ModificarToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ModificarToolStripButton1.Click

        If dg.CurrentRow Is Nothing Then
            oMessageBox.MostrarError("Seleccione un registro.", "MOVIMIENTOS > TESORERIA > CIERRES DE CAJA", "", Nothing)
            Exit Sub
        End If

        ' The keys are read before the dialog opens, because the current row is removed before the
        ' update runs.
        Dim NUMERO_LOCAL As Byte = dg.CurrentRow.Cells(dgcNumero_local.Name).Value
        Dim REGISTRO As Integer = dg.CurrentRow.Cells(dgcRegistro.Name).Value
        ' FECHA is overwritten from the dialog before the update, so the value looked up here
        ' never reaches the database.
        Dim FECHA As Date = oAJUSTES_CAJA_INTERNO.SELECT_FECHA(NUMERO_LOCAL, REGISTRO)

        Dim FRM As frmMovimientos_tesoreria_planilla_caja_ajustes_caja

        FRM = frmMovimientos_tesoreria_planilla_caja_ajustes_caja
        With FRM
            ' Prefills use fixed formats: dd/MM/yyyy for the date, four decimals for the exchange
            ' rate and two for the amount. For example, a rate of 1.5 shows as 1.5000, with the
            ' culture's decimal sign.
            .txtFecha.Text = Format(CDate(dg.CurrentRow.Cells("dgcFecha").Value), "dd/MM/yyyy")
            .txtNombre.Text = dg.CurrentRow.Cells("dgcNombre").Value.ToString
            .txtObservaciones.Text = dg.CurrentRow.Cells("dgcObservaciones").Value.ToString
            .txtCodigo_cuenta.Text = dg.CurrentRow.Cells("dgcCodigo_cuenta").Value.ToString
            .txtDescripcion_cuenta.Text = dg.CurrentRow.Cells("dgcDescripcion_cuenta").Value.ToString
            .txtTipo_cambio.Text = Format(dg.CurrentRow.Cells("dgcTipo_cambio").Value, "0.0000")
            ' Only one amount box is filled: debit when it is non-zero, credit otherwise. This
            ' matches the debit-or-credit choice the save logic reads back below.
            If CDec(dg.CurrentRow.Cells("dgcImporte_debe").Value) <> 0 Then
                .txtImporte_debe.Text = Format(CDec(dg.CurrentRow.Cells("dgcImporte_debe").Value), "0.00")
            Else
                .txtImporte_haber.Text = Format(CDec(dg.CurrentRow.Cells("dgcImporte_haber").Value), "0.00")
            End If

            .ShowDialog()

            ' Cancel skips both the removal and the update, leaving the row as it was.
            If .CANCELADO Then GoTo 1

            ' The old row leaves the list before the update, and the re-read row is imported
            ' afterwards, so the list ends with one copy of the record. AcceptChanges clears
            ' pending row states in dtAJUSTES_CAJA.
            dg.Rows.Remove(dg.CurrentRow)
            dtAJUSTES_CAJA.AcceptChanges()

            ' Unlike New, the date typed in the dialog is used here.
            FECHA = Date.Parse(.txtFecha.Text)

            Dim IMPORTE_DEBE As Decimal
            Dim IMPORTE_HABER As Decimal
            If .txtImporte_debe.Text <> "" Then
                IMPORTE_DEBE = Decimal.Parse(.txtImporte_debe.Text)
                IMPORTE_HABER = 0D
            Else
                IMPORTE_DEBE = 0D
                IMPORTE_HABER = Decimal.Parse(.txtImporte_haber.Text)
            End If

            Dim TIPO_CAMBIO As Decimal = Decimal.Parse(.txtTipo_cambio.Text)

            Using oCon As New SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))

                oCon.Open()

                Dim oTrans As SqlClient.SqlTransaction
                oTrans = oCon.BeginTransaction

                ' The update keeps NUMERO_LOCAL and REGISTRO, so the read-back below can find the
                ' row by them. The box number and its current closing number are sent again.
                oAJUSTES_CAJA_INTERNO.UPDATE(oTrans, NUMERO_LOCAL, REGISTRO, FECHA, .txtNombre.Text, Short.Parse(.txtCodigo_cuenta.Text), oTABLA_CUENTAS_TESORERIA.SELECT_DESCRIPCION(Short.Parse(.txtCodigo_cuenta.Text)), IMPORTE_DEBE, IMPORTE_HABER, TIPO_CAMBIO, Me.PARAMETRO_NUMERO_CAJA, oTABLA_CAJAS.SELECT_NUMERO_CIERRE(Me.PARAMETRO_NUMERO_CAJA), .txtObservaciones.Text)

                oTrans.Commit()

                'Buscar y agregar registro al dataTable 
                SQL = oAJUSTES_CAJA_INTERNO.SQL & " 
               WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND 
               NUMERO_LOCAL = @NUMERO_LOCAL AND 
               REGISTRO = @REGISTRO"
                Using DA As New SqlClient.SqlDataAdapter(SQL, CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                    Dim dt As New DataTable
                    DA.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                    DA.SelectCommand.Parameters.AddWithValue("@NUMERO_LOCAL", NUMERO_LOCAL)
                    DA.SelectCommand.Parameters.AddWithValue("@REGISTRO", REGISTRO)
                    DA.Fill(dt)
                    ' The re-read row carries the stored values. The sort on bs moves it if the
                    ' date changed, and it is imported even when the new date falls outside the
                    ' current range.
                    dtAJUSTES_CAJA.ImportRow(dt.Rows(0))
                    bs.Position = bs.Find("REGISTRO", REGISTRO)
                End Using

                MostrarInformacion("El registro ha sido grabado.", "MOVIMIENTOS > TESORERIA > CIERRES DE CAJA")

            End Using

        End With

1:      FRM.Dispose() : FRM = Nothing

    End Sub

    ''' <summary>
    ''' Deletes the selected adjustment after a question whose default is the second button. Only a
    ''' No answer stops it.
    ''' </summary>
    Private Sub BorrarToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BorrarToolStripButton2.Click

        If dg.CurrentRow Is Nothing Then
            oMessageBox.MostrarError("Seleccione un registro.", "MOVIMIENTOS > TESORERIA > CIERRES DE CAJA", "", Nothing)
            Exit Sub
        End If

        If oMessageBox.MostrarPregunta("Está seguro que desea borrar el registro?", "MOVIMIENTOS > TESORERIA > CIERRES DE CAJA", MessageBoxDefaultButton.Button2, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then Exit Sub

        ' The keys are read first, because the current row leaves the list only after the commit.
        Dim NUMERO_LOCAL As Byte = dg.CurrentRow.Cells(dgcNumero_local.Name).Value
        Dim REGISTRO As Integer = dg.CurrentRow.Cells(dgcRegistro.Name).Value

        Using oCon As New SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))

            oCon.Open()

            Dim oTrans As SqlClient.SqlTransaction
            oTrans = oCon.BeginTransaction

            ' The delete is committed before the list changes, so if the database call throws, the
            ' row stays listed.
            Call oAJUSTES_CAJA_INTERNO.DELETE(oTrans, NUMERO_LOCAL, REGISTRO)

            oTrans.Commit()

        End Using

        ' Removing the row and then calling AcceptChanges drops it from dtAJUSTES_CAJA without a
        ' reload.
        dg.Rows.Remove(dg.CurrentRow)
        dtAJUSTES_CAJA.AcceptChanges()

        MostrarInformacion("El registro ha sido borrado.", "MOVIMIENTOS > TESORERIA > CIERRES DE CAJA")

    End Sub

    ''' <summary>
    ''' Selecting all text on focus lets a typed date replace the old one in one go.
    ''' </summary>
    Private Sub txtFecha_desde_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFecha_desde.GotFocus
        txtFecha_desde.SelectAll()
    End Sub

    ''' <summary>
    ''' Leaving the start date refreshes the list when both dates parse. An unparseable pair leaves
    ''' the list as it was.
    ''' </summary>
    Private Sub txtFecha_desde_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFecha_desde.LostFocus
        Dim DESDE As Date
        Dim HASTA As Date
        If DateTime.TryParse(txtFecha_desde.Text, DESDE) AndAlso _
           DateTime.TryParse(txtFecha_hasta.Text, HASTA) Then
            UpdateDataGridAjustesCaja()
        End If
    End Sub

    ''' <summary>
    ''' Reloads dtAJUSTES_CAJA with the box's adjustments inside the inclusive range in the two text
    ''' boxes. Callers check first that both dates parse, because Date.Parse here throws otherwise.
    ''' Refilling the same table keeps bs and its sort attached.
    ''' </summary>
    Private Sub UpdateDataGridAjustesCaja()
        dtAJUSTES_CAJA.Rows.Clear()
        SQL = oAJUSTES_CAJA_INTERNO.SQL & " WHERE 
            REGISTRO_CUIT = @REGISTRO_CUIT AND 
            NUMERO_CAJA = @NUMERO_CAJA AND 
            FECHA >= @FECHA_DESDE AND 
            FECHA <= @FECHA_HASTA"
        Using DA As New SqlClient.SqlDataAdapter(SQL, CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            DA.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
            DA.SelectCommand.Parameters.AddWithValue("@NUMERO_CAJA", Me.PARAMETRO_NUMERO_CAJA)
            DA.SelectCommand.Parameters.AddWithValue("@FECHA_DESDE", Date.Parse(txtFecha_desde.Text))
            DA.SelectCommand.Parameters.AddWithValue("@FECHA_HASTA", Date.Parse(txtFecha_hasta.Text))
            DA.Fill(dtAJUSTES_CAJA)
        End Using
    End Sub


    ''' <summary>
    ''' Same refresh rule as leaving the start date.
    ''' </summary>
    Private Sub txtFecha_hasta_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFecha_hasta.LostFocus
        Dim DESDE As Date
        Dim HASTA As Date
        If DateTime.TryParse(txtFecha_desde.Text, DESDE) AndAlso _
           DateTime.TryParse(txtFecha_hasta.Text, HASTA) Then
            UpdateDataGridAjustesCaja()
        End If
    End Sub

    ''' <summary>
    ''' Builds a PIVOT query with one column per account that this box used in the range. Column
    ''' names are "code - description" in brackets, with any "]" doubled so the name stays a valid
    ''' identifier. They must match the CODIGO_DESCRIPCION_CUENTA text from
    ''' SQL_ASIENTOS_TESORERIA_IMPUTACIONES; otherwise that account's amounts fall into no column.
    ''' </summary>
    Private Function SQL_PIVOT() As String

        'construyo las columnas para el PIVOT
        Dim COLUMNAS_PIVOT_IN As String = "("

        Using oCon As New SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            oCon.Open()

            Using CMD As New SqlClient.SqlCommand(SQL_CUENTAS(), oCon)
                Dim dr As SqlClient.SqlDataReader = CMD.ExecuteReader()

                ' Each code adds "[code - description], "; for example, account 3 described as D
                ' adds "[3 - D], ".
                While dr.Read()
                    COLUMNAS_PIVOT_IN &= "[" & (dr("CODIGO").ToString.Trim & " - " & oTABLA_CUENTAS_TESORERIA.SELECT_DESCRIPCION(dr("CODIGO"))).Replace("]", "]]") & "], "
                End While

                ' A length of 1 means only the opening "(" was written, so no accounts were found.
                ' The trailing ", " is cut and the list closed. With no accounts, a lone column
                ' named 0 keeps the IN list non-empty, which PIVOT syntax requires.
                If COLUMNAS_PIVOT_IN.Length > 1 Then
                    COLUMNAS_PIVOT_IN = COLUMNAS_PIVOT_IN.Substring(0, COLUMNAS_PIVOT_IN.Length - 2) & ")"
                Else
                    COLUMNAS_PIVOT_IN = "([0])"
                End If

                dr.Close()
            End Using

        End Using

        ' IMPORTE is summed per account name. Every other column of the inner query becomes a
        ' grouping column of the result.
        Return "SELECT * FROM (" & SQL_ASIENTOS_TESORERIA_IMPUTACIONES() & ") AS P PIVOT (SUM(IMPORTE) FOR CODIGO_DESCRIPCION_CUENTA IN " & COLUMNAS_PIVOT_IN & ") AS T"

    End Function

    ''' <summary>
    ''' Combines treasury entries and internal adjustments into one row shape, where IMPORTE is
    ''' debit minus credit. Values are written straight into the text, and dates go in as yyyyMMdd
    ''' strings, a form SQL Server reads the same under any language setting.
    ''' </summary>
    Private Function SQL_ASIENTOS_TESORERIA_IMPUTACIONES() As String

        ' Rows with a non-zero ANULADO stay listed but add 0 to TOTAL and IMPORTE. The inner join
        ' to TABLA_CAJAS keeps only entries whose box has a row in that table.
        Dim SQL1 As String = "SELECT ASIENTOS_TESORERIA.REGISTRO, ASIENTOS_TESORERIA.F_ALTA, ASIENTOS_TESORERIA.FECHA, LTRIM(STR(TABLA_CUENTAS_TESORERIA.CODIGO)) + ' - ' + TABLA_CUENTAS_TESORERIA.DESCRIPCION AS CODIGO_DESCRIPCION_CUENTA, TIPOS_MOVIMIENTO_TESORERIA.DESCRIPCION AS [TIPO MOVIMIENTO], ASIENTOS_TESORERIA.COMPROBANTE_TIPO AS [TIPO COMPROBANTE], ASIENTOS_TESORERIA.COMPROBANTE_LETRA AS LETRA, ASIENTOS_TESORERIA.COMPROBANTE_NUMERO1 AS [PUNTO VENTA], ASIENTOS_TESORERIA.COMPROBANTE_NUMERO2 AS NUMERO, ASIENTOS_TESORERIA.NOMBRE, ASIENTOS_TESORERIA.DESCRIPCION, CASE WHEN ANULADO = 0 THEN ASIENTOS_TESORERIA.IMPORTE_TOTAL ELSE 0 END AS TOTAL, CASE WHEN ANULADO = 0 THEN ASIENTOS_TESORERIA_IMPUTACIONES.IMPORTE_DEBE - ASIENTOS_TESORERIA_IMPUTACIONES.IMPORTE_HABER ELSE 0 END AS IMPORTE FROM ASIENTOS_TESORERIA_IMPUTACIONES INNER JOIN ASIENTOS_TESORERIA ON ASIENTOS_TESORERIA.REGISTRO_CUIT = ASIENTOS_TESORERIA_IMPUTACIONES.REGISTRO_CUIT AND ASIENTOS_TESORERIA.NUMERO_LOCAL = ASIENTOS_TESORERIA_IMPUTACIONES.NUMERO_LOCAL AND ASIENTOS_TESORERIA.REGISTRO = ASIENTOS_TESORERIA_IMPUTACIONES.REGISTRO INNER JOIN TABLA_CUENTAS_TESORERIA ON TABLA_CUENTAS_TESORERIA.REGISTRO_CUIT = ASIENTOS_TESORERIA_IMPUTACIONES.REGISTRO_CUIT AND TABLA_CUENTAS_TESORERIA.CODIGO = ASIENTOS_TESORERIA_IMPUTACIONES.CODIGO_CUENTA LEFT JOIN TABLA_PUNTOS_VENTA ON TABLA_PUNTOS_VENTA.REGISTRO_CUIT = ASIENTOS_TESORERIA.REGISTRO_CUIT AND TABLA_PUNTOS_VENTA.NUMERO = ASIENTOS_TESORERIA.COMPROBANTE_NUMERO1 LEFT JOIN TIPOS_MOVIMIENTO_TESORERIA ON TIPOS_MOVIMIENTO_TESORERIA.TIPO = ASIENTOS_TESORERIA.TIPO_MOVIMIENTO INNER JOIN TABLA_CAJAS ON TABLA_CAJAS.REGISTRO_CUIT = ASIENTOS_TESORERIA.REGISTRO_CUIT AND TABLA_CAJAS.NUMERO = ASIENTOS_TESORERIA.NUMERO_CAJA WHERE ASIENTOS_TESORERIA.REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & " AND ASIENTOS_TESORERIA.NUMERO_CAJA = " & Me.PARAMETRO_NUMERO_CAJA & " AND ASIENTOS_TESORERIA.FECHA >= '" & Format(Date.Parse(txtFecha_desde.Text), "yyyyMMdd") & "' AND ASIENTOS_TESORERIA.FECHA <= '" & Format(Date.Parse(txtFecha_hasta.Text), "yyyyMMdd") & "'"

        ' Adjustments have no ANULADO test and use debit minus credit for both TOTAL and IMPORTE.
        ' Their voucher columns are fixed strings, so all adjustments share the same voucher
        ' values.
        Dim SQL2 As String = "SELECT AJUSTES_CAJA_INTERNO.REGISTRO, AJUSTES_CAJA_INTERNO.F_ALTA, AJUSTES_CAJA_INTERNO.FECHA, LTRIM(STR(TABLA_CUENTAS_TESORERIA.CODIGO)) + ' - ' + TABLA_CUENTAS_TESORERIA.DESCRIPCION AS CODIGO_DESCRIPCION_CUENTA, 'AJUSTE' AS [TIPO MOVIMIENTO], 'AJUSTE' AS [TIPO COMPROBANTE], '' AS LETRA, '00000' AS [PUNTO VENTA], '00000000' AS NUMERO, AJUSTES_CAJA_INTERNO.NOMBRE, AJUSTES_CAJA_INTERNO.OBSERVACIONES AS DESCRIPCION, AJUSTES_CAJA_INTERNO.IMPORTE_DEBE - AJUSTES_CAJA_INTERNO.IMPORTE_HABER AS TOTAL, AJUSTES_CAJA_INTERNO.IMPORTE_DEBE - AJUSTES_CAJA_INTERNO.IMPORTE_HABER AS IMPORTE FROM AJUSTES_CAJA_INTERNO INNER JOIN TABLA_CUENTAS_TESORERIA ON TABLA_CUENTAS_TESORERIA.REGISTRO_CUIT = AJUSTES_CAJA_INTERNO.REGISTRO_CUIT AND TABLA_CUENTAS_TESORERIA.CODIGO = AJUSTES_CAJA_INTERNO.CODIGO_CUENTA INNER JOIN TABLA_CAJAS ON TABLA_CAJAS.REGISTRO_CUIT = AJUSTES_CAJA_INTERNO.REGISTRO_CUIT AND TABLA_CAJAS.NUMERO = AJUSTES_CAJA_INTERNO.NUMERO_CAJA WHERE AJUSTES_CAJA_INTERNO.REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & " AND AJUSTES_CAJA_INTERNO.NUMERO_CAJA = " & Me.PARAMETRO_NUMERO_CAJA & " AND AJUSTES_CAJA_INTERNO.FECHA >= '" & Format(Date.Parse(txtFecha_desde.Text), "yyyyMMdd") & "' AND AJUSTES_CAJA_INTERNO.FECHA <= '" & Format(Date.Parse(txtFecha_hasta.Text), "yyyyMMdd") & "'"

        ' UNION ALL matches columns by position, so both SELECT lists have to keep the same order
        ' and count; the names come from the first one.
        Return SQL1 & " UNION ALL " & SQL2

    End Function

    ''' <summary>
    ''' Returns the sorted, distinct account codes used by this box's entries or adjustments in the
    ''' range; GROUP BY merges codes that appear in both. No ANULADO filter applies, so an account
    ''' whose only entries are voided still gets a pivot column.
    ''' </summary>
    Private Function SQL_CUENTAS() As String

        Dim SQL1 As String = "SELECT ASIENTOS_TESORERIA_IMPUTACIONES.CODIGO_CUENTA AS CODIGO FROM ASIENTOS_TESORERIA_IMPUTACIONES INNER JOIN ASIENTOS_TESORERIA ON ASIENTOS_TESORERIA.REGISTRO_CUIT = ASIENTOS_TESORERIA_IMPUTACIONES.REGISTRO_CUIT AND ASIENTOS_TESORERIA.NUMERO_LOCAL = ASIENTOS_TESORERIA_IMPUTACIONES.NUMERO_LOCAL AND ASIENTOS_TESORERIA.REGISTRO = ASIENTOS_TESORERIA_IMPUTACIONES.REGISTRO WHERE ASIENTOS_TESORERIA.REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & " AND ASIENTOS_TESORERIA.NUMERO_CAJA = " & Me.PARAMETRO_NUMERO_CAJA & " AND ASIENTOS_TESORERIA.FECHA >= '" & Format(Date.Parse(txtFecha_desde.Text), "yyyyMMdd") & "' AND ASIENTOS_TESORERIA.FECHA <= '" & Format(Date.Parse(txtFecha_hasta.Text), "yyyyMMdd") & "'"

        Dim SQL2 As String = "SELECT AJUSTES_CAJA_INTERNO.CODIGO_CUENTA AS CODIGO FROM AJUSTES_CAJA_INTERNO WHERE AJUSTES_CAJA_INTERNO.REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & " AND AJUSTES_CAJA_INTERNO.NUMERO_CAJA = " & Me.PARAMETRO_NUMERO_CAJA & " AND AJUSTES_CAJA_INTERNO.FECHA >= '" & Format(Date.Parse(txtFecha_desde.Text), "yyyyMMdd") & "' AND AJUSTES_CAJA_INTERNO.FECHA <= '" & Format(Date.Parse(txtFecha_hasta.Text), "yyyyMMdd") & "'"

        Return "SELECT CODIGO FROM (" & SQL1 & " UNION ALL " & SQL2 & ") AS U GROUP BY CODIGO ORDER BY CODIGO"

    End Function


    ''' <summary>
    ''' For each account of this CUIT with ARQUEA_SALDO = 1, in code order, adds a SALDOS_CUENTAS
    ''' row that combines adjustments with entries whose ANULADO is 0. The opening balance is net
    ''' debit minus credit before the start date. Debit and credit are summed inside the range, and
    ''' the closing balance is opening + debit − credit. For example, opening 100, debit 50 and
    ''' credit 30 give 120. Accounts with all figures at zero are still listed.
    ''' </summary>
    Private Sub CalculaSaldosCuentas()

        ' A new dataset on each call, so repeated reports never carry rows from an earlier range.
        dsMovimientosTesoreriaPlanillaCaja = New DataSetMovimientos_tesoreria_planilla_caja()

        ' Only CODIGO is read from this query; descriptions are looked up again for each account.
        Dim SQL As String = "SELECT TABLA_CUENTAS_TESORERIA.*, TIPOS_CUENTA_TESORERIA.DESCRIPCION AS DESCRIPCION_TIPO, LTRIM(STR(TABLA_CUENTAS_TESORERIA.CODIGO)) + ' ' + TABLA_CUENTAS_TESORERIA.DESCRIPCION AS TEXTO_BUSCAR, TIPOS_MONEDA.DESCRIPCION AS DESCRIPCION_TIPO_MONEDA, TABLA_CUENTAS_CONTABLES.DESCRIPCION AS DESCRIPCION_IMPUTACION FROM TABLA_CUENTAS_TESORERIA LEFT JOIN TIPOS_CUENTA_TESORERIA ON TIPOS_CUENTA_TESORERIA.TIPO = TABLA_CUENTAS_TESORERIA.TIPO LEFT JOIN TABLA_CUENTAS_CONTABLES ON TABLA_CUENTAS_CONTABLES.REGISTRO_CUIT = TABLA_CUENTAS_TESORERIA.REGISTRO_CUIT AND TABLA_CUENTAS_CONTABLES.CODIGO = TABLA_CUENTAS_TESORERIA.CODIGO_IMPUTACION LEFT JOIN TIPOS_MONEDA ON TIPOS_MONEDA.TIPO = TABLA_CUENTAS_TESORERIA.TIPO_MONEDA 
                          WHERE 
                          TABLA_CUENTAS_TESORERIA.REGISTRO_CUIT = @REGISTRO_CUIT AND 
                          TABLA_CUENTAS_TESORERIA.ARQUEA_SALDO = 1 
                          ORDER BY CODIGO"
        Dim DT As New DataTable
        Using oDA As New SqlClient.SqlDataAdapter(SQL, CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            oDA.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
            oDA.Fill(DT)
        End Using

        ' One connection serves all four queries for every account. Each reader is closed before
        ' the next command runs on it.
        Using oCon As New SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))

            oCon.Open()

            For FILA As Integer = 0 To DT.Rows.Count - 1
                Dim CODIGO_CUENTA As Short = DT(FILA).Item("CODIGO")

                Dim DEBE_HABER_ANTERIOR As Decimal
                Dim IMPORTE_DEBE As Decimal
                Dim IMPORTE_HABER As Decimal
                Dim DEBE_HABER_ANTERIOR_ASIENTOS_TES As Decimal
                Dim IMPORTE_DEBE_TOTAL, IMPORTE_HABER_TOTAL As Decimal

                ' ISNULL turns an empty sum into 0, so an account with no earlier adjustments
                ' still yields a number.
                Dim SQL_DEBE_HABER_ANTERIOR As String = "SELECT ISNULL(SUM(IMPORTE_DEBE - IMPORTE_HABER), 0) FROM AJUSTES_CAJA_INTERNO WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_CAJA = @NUMERO_CAJA AND CODIGO_CUENTA = @CODIGO_CUENTA AND FECHA < @FECHA_DESDE"
                Using CMD_DEBE_HABER_ANTERIOR As New SqlClient.SqlCommand(SQL_DEBE_HABER_ANTERIOR, oCon)
                    CMD_DEBE_HABER_ANTERIOR.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                    CMD_DEBE_HABER_ANTERIOR.Parameters.AddWithValue("@NUMERO_CAJA", Me.PARAMETRO_NUMERO_CAJA)
                    CMD_DEBE_HABER_ANTERIOR.Parameters.AddWithValue("@CODIGO_CUENTA", CODIGO_CUENTA)
                    CMD_DEBE_HABER_ANTERIOR.Parameters.AddWithValue("@FECHA_DESDE", Date.Parse(txtFecha_desde.Text))
                    DEBE_HABER_ANTERIOR = CMD_DEBE_HABER_ANTERIOR.ExecuteScalar()
                End Using

                ' Adjustments inside the range, inclusive at both ends, summed as separate debit
                ' and credit.
                Dim SQL_MOVIMIENTOS_TESORERIA As String = "SELECT ISNULL(SUM(IMPORTE_DEBE), 0) AS SUM_DEBE, ISNULL(SUM(IMPORTE_HABER), 0) AS SUM_HABER FROM AJUSTES_CAJA_INTERNO WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_CAJA = @NUMERO_CAJA AND FECHA >= @FECHA_DESDE AND FECHA <= @FECHA_HASTA AND CODIGO_CUENTA = @CODIGO_CUENTA"
                Using CMD_MOVIMIENTOS_TESORERIA As New SqlClient.SqlCommand(SQL_MOVIMIENTOS_TESORERIA, oCon)
                    CMD_MOVIMIENTOS_TESORERIA.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                    CMD_MOVIMIENTOS_TESORERIA.Parameters.AddWithValue("@NUMERO_CAJA", Me.PARAMETRO_NUMERO_CAJA)
                    CMD_MOVIMIENTOS_TESORERIA.Parameters.AddWithValue("@CODIGO_CUENTA", CODIGO_CUENTA)
                    CMD_MOVIMIENTOS_TESORERIA.Parameters.AddWithValue("@FECHA_DESDE", Date.Parse(txtFecha_desde.Text))
                    CMD_MOVIMIENTOS_TESORERIA.Parameters.AddWithValue("@FECHA_HASTA", Date.Parse(txtFecha_hasta.Text))
                    ' An aggregate with no GROUP BY always returns exactly one row, so the result
                    ' of Read is not checked.
                    Dim dr As SqlClient.SqlDataReader = CMD_MOVIMIENTOS_TESORERIA.ExecuteReader
                    dr.Read()
                    IMPORTE_DEBE = dr("SUM_DEBE")
                    IMPORTE_HABER = dr("SUM_HABER")
                    dr.Close()
                End Using

                ' Entries before the start date, skipping those with a non-zero ANULADO. The box
                ' is matched on the entry header and the account on the imputation line.
                Dim SQL_DEBE_HABER_ANTERIOR_ASIENTOS_TES As String = "SELECT ISNULL(SUM(IMPORTE_DEBE - IMPORTE_HABER), 0) FROM ASIENTOS_TESORERIA_IMPUTACIONES INNER JOIN ASIENTOS_TESORERIA ON ASIENTOS_TESORERIA.REGISTRO_CUIT = ASIENTOS_TESORERIA_IMPUTACIONES.REGISTRO_CUIT AND ASIENTOS_TESORERIA.NUMERO_LOCAL = ASIENTOS_TESORERIA_IMPUTACIONES.NUMERO_LOCAL AND ASIENTOS_TESORERIA.REGISTRO = ASIENTOS_TESORERIA_IMPUTACIONES.REGISTRO WHERE ASIENTOS_TESORERIA.REGISTRO_CUIT = @REGISTRO_CUIT AND ASIENTOS_TESORERIA.ANULADO = 0 AND ASIENTOS_TESORERIA.NUMERO_CAJA = @NUMERO_CAJA AND ASIENTOS_TESORERIA_IMPUTACIONES.CODIGO_CUENTA = @CODIGO_CUENTA AND ASIENTOS_TESORERIA.FECHA < @FECHA_DESDE"
                Using CMD_DEBE_HABER_ANTERIOR_ASIENTOS_TES As New SqlClient.SqlCommand(SQL_DEBE_HABER_ANTERIOR_ASIENTOS_TES, oCon)
                    CMD_DEBE_HABER_ANTERIOR_ASIENTOS_TES.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                    CMD_DEBE_HABER_ANTERIOR_ASIENTOS_TES.Parameters.AddWithValue("@NUMERO_CAJA", Me.PARAMETRO_NUMERO_CAJA)
                    CMD_DEBE_HABER_ANTERIOR_ASIENTOS_TES.Parameters.AddWithValue("@CODIGO_CUENTA", CODIGO_CUENTA)
                    CMD_DEBE_HABER_ANTERIOR_ASIENTOS_TES.Parameters.AddWithValue("@FECHA_DESDE", Date.Parse(txtFecha_desde.Text))
                    DEBE_HABER_ANTERIOR_ASIENTOS_TES = CMD_DEBE_HABER_ANTERIOR_ASIENTOS_TES.ExecuteScalar()
                End Using

                Dim SQL_IMPUTACION_ASIENTOS As String = "SELECT ISNULL(SUM(IMPORTE_DEBE), 0) AS SUM_DEBE, ISNULL(SUM(IMPORTE_HABER), 0) AS SUM_HABER FROM ASIENTOS_TESORERIA_IMPUTACIONES INNER JOIN ASIENTOS_TESORERIA ON ASIENTOS_TESORERIA.REGISTRO_CUIT = ASIENTOS_TESORERIA_IMPUTACIONES.REGISTRO_CUIT AND ASIENTOS_TESORERIA.NUMERO_LOCAL = ASIENTOS_TESORERIA_IMPUTACIONES.NUMERO_LOCAL AND ASIENTOS_TESORERIA.REGISTRO = ASIENTOS_TESORERIA_IMPUTACIONES.REGISTRO WHERE ASIENTOS_TESORERIA.REGISTRO_CUIT = @REGISTRO_CUIT AND ASIENTOS_TESORERIA.ANULADO = 0 AND ASIENTOS_TESORERIA.NUMERO_CAJA = @NUMERO_CAJA AND ASIENTOS_TESORERIA.FECHA >= @FECHA_DESDE AND ASIENTOS_TESORERIA.FECHA <= @FECHA_HASTA AND ASIENTOS_TESORERIA_IMPUTACIONES.CODIGO_CUENTA = @CODIGO_CUENTA"
                Using CMD_IMPUTACION_ASIENTOS As New SqlClient.SqlCommand(SQL_IMPUTACION_ASIENTOS, oCon)
                    CMD_IMPUTACION_ASIENTOS.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                    CMD_IMPUTACION_ASIENTOS.Parameters.AddWithValue("@NUMERO_CAJA", Me.PARAMETRO_NUMERO_CAJA)
                    CMD_IMPUTACION_ASIENTOS.Parameters.AddWithValue("@CODIGO_CUENTA", CODIGO_CUENTA)
                    CMD_IMPUTACION_ASIENTOS.Parameters.AddWithValue("@FECHA_DESDE", Date.Parse(txtFecha_desde.Text))
                    CMD_IMPUTACION_ASIENTOS.Parameters.AddWithValue("@FECHA_HASTA", Date.Parse(txtFecha_hasta.Text))
                    Dim dr As SqlClient.SqlDataReader = CMD_IMPUTACION_ASIENTOS.ExecuteReader
                    dr.Read()
                    IMPORTE_DEBE_TOTAL = dr("SUM_DEBE")
                    IMPORTE_HABER_TOTAL = dr("SUM_HABER")
                    dr.Close()
                End Using

                Dim SCR As DataSetMovimientos_tesoreria_planilla_caja.SALDOS_CUENTASRow

                SCR = dsMovimientosTesoreriaPlanillaCaja.SALDOS_CUENTAS.NewSALDOS_CUENTASRow
                SCR.CODIGO = CODIGO_CUENTA
                SCR.DESCRIPCION = oTABLA_CUENTAS_TESORERIA.SELECT_DESCRIPCION(CODIGO_CUENTA)
                SCR.IMPORTE_SALDO_INICIAL = DEBE_HABER_ANTERIOR + DEBE_HABER_ANTERIOR_ASIENTOS_TES
                SCR.IMPORTE_DEBE = IMPORTE_DEBE + IMPORTE_DEBE_TOTAL
                SCR.IMPORTE_HABER = IMPORTE_HABER + IMPORTE_HABER_TOTAL
                ' Built from the same locals as the three fields above, so SALDO_FINAL always
                ' equals SALDO_INICIAL + DEBE − HABER.
                SCR.IMPORTE_SALDO_FINAL = DEBE_HABER_ANTERIOR + DEBE_HABER_ANTERIOR_ASIENTOS_TES + IMPORTE_DEBE + IMPORTE_DEBE_TOTAL - IMPORTE_HABER - IMPORTE_HABER_TOTAL
                dsMovimientosTesoreriaPlanillaCaja.SALDOS_CUENTAS.AddSALDOS_CUENTASRow(SCR)
            Next

        End Using

    End Sub

    ''' <summary>
    ''' Opens the summarized treasury ledger for the range with every account code found in entries
    ''' of this CUIT in that range. This query is not limited to the box and does not test ANULADO.
    ''' Invalid dates do nothing and show no message.
    ''' </summary>
    Private Sub MayorTesoreriaToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MayorTesoreriaToolStripButton1.Click

        Dim DESDE As Date
        Dim HASTA As Date
        If DateTime.TryParse(txtFecha_desde.Text, DESDE) AndAlso _
           DateTime.TryParse(txtFecha_hasta.Text, HASTA) Then
            Dim CODIGOS_CUENTAS() As Short
            Using oCon As New SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                Dim SQL As String = "SELECT ASIENTOS_TESORERIA_IMPUTACIONES.CODIGO_CUENTA AS CODIGO, TABLA_CUENTAS_TESORERIA.DESCRIPCION AS DESCRIPCION FROM ASIENTOS_TESORERIA_IMPUTACIONES INNER JOIN ASIENTOS_TESORERIA ON ASIENTOS_TESORERIA.REGISTRO_CUIT = ASIENTOS_TESORERIA_IMPUTACIONES.REGISTRO_CUIT AND ASIENTOS_TESORERIA.NUMERO_LOCAL = ASIENTOS_TESORERIA_IMPUTACIONES.NUMERO_LOCAL AND ASIENTOS_TESORERIA.REGISTRO = ASIENTOS_TESORERIA_IMPUTACIONES.REGISTRO INNER JOIN TABLA_CUENTAS_TESORERIA ON TABLA_CUENTAS_TESORERIA.REGISTRO_CUIT = ASIENTOS_TESORERIA_IMPUTACIONES.REGISTRO_CUIT AND TABLA_CUENTAS_TESORERIA.CODIGO = ASIENTOS_TESORERIA_IMPUTACIONES.CODIGO_CUENTA WHERE ASIENTOS_TESORERIA.REGISTRO_CUIT = @REGISTRO_CUIT AND ASIENTOS_TESORERIA.FECHA >= @FECHA_DESDE AND ASIENTOS_TESORERIA.FECHA <= @FECHA_HASTA GROUP BY ASIENTOS_TESORERIA_IMPUTACIONES.CODIGO_CUENTA, TABLA_CUENTAS_TESORERIA.DESCRIPCION ORDER BY ASIENTOS_TESORERIA_IMPUTACIONES.CODIGO_CUENTA"
                ' oCon was never opened, so the adapter opens and closes it itself during Fill.
                Using oDA As New SqlClient.SqlDataAdapter(SQL, oCon)
                    oDA.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                    oDA.SelectCommand.Parameters.AddWithValue("@FECHA_DESDE", DESDE)
                    oDA.SelectCommand.Parameters.AddWithValue("@FECHA_HASTA", HASTA)

                    Dim dt As New DataTable
                    oDA.Fill(dt)
                    ' With no matching rows this becomes ReDim(-1), which gives an empty array
                    ' rather than Nothing.
                    ReDim CODIGOS_CUENTAS(dt.Rows.Count - 1)
                    For FILA As Integer = 0 To dt.Rows.Count - 1
                        CODIGOS_CUENTAS(FILA) = dt.Rows(FILA).Item("CODIGO")
                    Next

                End Using
            End Using
            oListados_movimientos_tesoreria_mayor.MostrarResumido(DESDE, HASTA, CODIGOS_CUENTAS)
        End If
    End Sub

End Class

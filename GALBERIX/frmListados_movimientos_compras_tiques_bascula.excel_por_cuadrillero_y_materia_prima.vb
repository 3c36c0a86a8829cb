' Exports weighbridge tickets to Excel through Office interop, with one worksheet per item checked
' in a ListView: Excel_por_cuadrillero builds a sheet for each checked cuadrillero and
' Excel_por_materia_prima one for each checked raw material. Each routine asks for a file name,
' starts Excel and, for every checked item, runs the query text from SQL_TIQUES_BASCULA with an
' extra filter. It then writes a company and filter header, the result columns and rows, and SUM
' totals under PESO_NETO2 and IMPORTE_TOTAL. Both read the date boxes and the filter caption from
' the form and show progress in ProcesandoToolStripStatusLabel. After saving, Excel is quit and
' the file is opened; a failure while filling sheets closes Excel and is rethrown.
Imports Microsoft.Office.Interop
Imports Microsoft.Office
Imports System.Data.SqlClient

Partial Public Class frmListados_movimientos_compras_tiques_bascula
    Inherits System.Windows.Forms.Form

    Friend WithEvents TituloFiltroToolStripStatusLabel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents lvMateriaPrima As System.Windows.Forms.ListView
    Friend WithEvents lvCuadrilleros As System.Windows.Forms.ListView
    Friend WithEvents txtFecha_hasta As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtFecha_desde As System.Windows.Forms.MaskedTextBox
    Friend WithEvents ProcesandoToolStripStatusLabel As System.Windows.Forms.ToolStripStatusLabel

    ''' <summary>
    ''' SubItems(1) of each checked item is the NUMERO_CUADRILLERO query value and SubItems(2) is
    ''' the caption in row 8. Each sheet has company data in rows 1-3, titles in rows 5-8, column
    ''' names in row 9, then the data rows and a total row.
    ''' </summary>
    Private Sub Excel_por_cuadrillero()
        Dim objsfd As New SaveFileDialog
        Dim bSalir As Boolean = True

        ' With nothing checked the routine stops before any dialog is shown or Excel is started,
        ' so nothing needs cleaning up.
        If lvCuadrilleros.CheckedItems.Count = 0 Then
            ' ERROR
            MessageBox.Show("Seleccione los cuadrilleros.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        ' Busco un nombre para el archivo
        Dim sArchivo_XLS As String = ""

        sArchivo_XLS = "TIQUES BASCULA POR CUADRILLERO"

        objsfd.Filter = "Archivo de Microsoft Excel (*.XLSX)|*.XLSX"
        objsfd.DefaultExt = "XLSX"
        objsfd.FileName = sArchivo_XLS
        objsfd.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
        ' Cancelling needs no cleanup because neither the cursor nor the status label has changed
        ' yet.
        If objsfd.ShowDialog = Windows.Forms.DialogResult.Cancel Then Exit Sub

        ' Tomo el nombre que indico el usuario
        sArchivo_XLS = objsfd.FileName

        ProcesandoToolStripStatusLabel.Text = "Procesando..."

        Me.Cursor = Cursors.WaitCursor

        ' From here on an Excel process is running; both the Catch block and the end of the method
        ' close the workbook and quit the application.
        Dim oExcel As Excel.Application = New Excel.Application
        Dim oLibros_trabajos As Excel.Workbook = oExcel.Workbooks.Add
        Dim vHojas_trabajos As Excel.Worksheet

        ' Turns off Excel prompts so that Close in the Catch block, and SaveAs over a file the
        ' user chose to replace, do not wait for input.
        oExcel.DisplayAlerts = False

        ' Any failure while filling sheets lands in the Catch below, including a query error or a
        ' result without a PESO_NETO2 or IMPORTE_TOTAL column.
        Try
        For i As Integer = 0 To lvCuadrilleros.CheckedItems.Count - 1
            With lvCuadrilleros.CheckedItems(i)
                Dim bExisten_Hojas As Boolean

                ' A new workbook always has at least one sheet, so the first checked item reuses
                ' sheet 1 and later items reuse further default sheets while they last.
                bExisten_Hojas = (oLibros_trabajos.Worksheets.Count >= i + 1)

                If bExisten_Hojas Then
                    vHojas_trabajos = oLibros_trabajos.Worksheets.Item(i + 1)
                Else
                    ' Worksheets is 1-based, so Worksheets(i) is the sheet just filled for the
                    ' previous item; for example, the third item (i = 2) is added after sheet 2.
                    vHojas_trabajos = oLibros_trabajos.Worksheets.Add(After:=oLibros_trabajos.Worksheets(i))
                End If

                With vHojas_trabajos
                    ' Sheets are named by position, 1 to n, in CheckedItems order, not by
                    ' cuadrillero.
                    .Name = (i + 1).ToString()
                End With

                ' Rows 1 to 3 repeat the same company data on every sheet, looked up by the
                ' current REGISTRO_CUIT.
                vHojas_trabajos.Cells(1, 1) = Fenix_Datos_GT.oTABLA_CUITS.SELECT_NOMBRE(Fenix_Datos_GT.mDB.REGISTRO_CUIT)
                vHojas_trabajos.Cells(2, 1) = Fenix_Datos_GT.oTABLA_CUITS.SELECT_DIRECCION_EMPRESA(Fenix_Datos_GT.mDB.REGISTRO_CUIT)
                ' The leading apostrophe makes Excel store the line as text instead of
                ' interpreting it.
                vHojas_trabajos.Cells(3, 1) = "'CUIT: " & Fenix_Datos_GT.oTABLA_CUITS.SELECT_CUIT(Fenix_Datos_GT.mDB.REGISTRO_CUIT)

                vHojas_trabajos.Cells(5, 1) = "LISTADO DE TIQUES DE BASCULA POR MATERIA PRIMA (POR CUADRILLERO)"

                vHojas_trabajos.Range(vHojas_trabajos.Cells(5, 1), vHojas_trabajos.Cells(5, 1)).Font.Underline = Excel.XlUnderlineStyle.xlUnderlineStyleSingle

                vHojas_trabajos.Cells(6, 1) = "DESDE: " & txtFecha_desde.Text & " - HASTA: " & txtFecha_hasta.Text
                vHojas_trabajos.Range(vHojas_trabajos.Cells(6, 1), vHojas_trabajos.Cells(6, 1)).Font.Underline = Excel.XlUnderlineStyle.xlUnderlineStyleSingle

                ' Row 7 stays empty when the filter caption is blank or only spaces.
                If TituloFiltroToolStripStatusLabel.Text.Trim() <> "" Then
                    vHojas_trabajos.Cells(7, 1) = TituloFiltroToolStripStatusLabel.Text
                End If

                vHojas_trabajos.Cells(8, 1) = "CUADRILLERO : " + .SubItems(2).Text

                ' 1) TIQUES DE BASCULAS
                Dim iFila As Integer = 9
                Dim dtTiques_basculas As DataTable

                dtTiques_basculas = New DataTable
                Using oSQLConnection As New SqlClient.SqlConnection(Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                    Dim strSelectCommand As String

                    ' The shared ticket query is wrapped as a derived table so the extra filter
                    ' and the ordering can use its column names; the TIPO_COSECHADOR = 1 condition
                    ' appears only in this export.
                    strSelectCommand = "SELECT * FROM (" & SQL_TIQUES_BASCULA() & ") AS TIQUES_BASCULA" & _
                                            " WHERE" & _
                                            " TIQUES_BASCULA.TIPO_COSECHADOR = 1" & _
                                            " AND TIQUES_BASCULA.NUMERO_CUADRILLERO = @NUMERO_CUADRILLERO" & _
                                            " ORDER BY" & _
                                            " TIQUES_BASCULA.FECHA, TIQUES_BASCULA.NUMERO_BASCULA, TIQUES_BASCULA.NUMERO_TIQUE"
                    Using oSQLAdapter As New SqlDataAdapter(strSelectCommand, oSQLConnection)
                        ' The value comes from the item's text, so AddWithValue types the
                        ' parameter as a string.
                        oSQLAdapter.SelectCommand.Parameters.AddWithValue("@NUMERO_CUADRILLERO", .SubItems(1).Text)
                        oSQLAdapter.Fill(dtTiques_basculas)
                    End Using
                End Using

                ' Header row 9 gets top and bottom borders across exactly as many columns as the
                ' query returned.
                With vHojas_trabajos.Range(vHojas_trabajos.Cells(iFila, 1), vHojas_trabajos.Cells(iFila, dtTiques_basculas.Columns.Count))
                    .VerticalAlignment = Excel.XlVAlign.xlVAlignTop

                    With .Borders(Excel.XlBordersIndex.xlEdgeTop)
                        .LineStyle = Excel.XlLineStyle.xlContinuous
                        .ColorIndex = Excel.XlColorIndex.xlColorIndexAutomatic
                    End With
                    With .Borders(Excel.XlBordersIndex.xlEdgeBottom)
                        .LineStyle = Excel.XlLineStyle.xlContinuous
                        .ColorIndex = Excel.XlColorIndex.xlColorIndexAutomatic
                    End With
                End With

                For ColumnIndex As Integer = 0 To dtTiques_basculas.Columns.Count - 1
                    vHojas_trabajos.Cells(iFila, ColumnIndex + 1) = dtTiques_basculas.Columns.Item(ColumnIndex).ColumnName
                Next

                ' Data starts in row 10, and each cell is written with its own interop call.
                For RowIndex As Integer = 0 To dtTiques_basculas.Rows.Count - 1
                    For ColumnIndex As Integer = 0 To dtTiques_basculas.Columns.Count - 1
                        vHojas_trabajos.Cells(iFila + 1 + RowIndex, ColumnIndex + 1) = dtTiques_basculas.Rows(RowIndex).Item(ColumnIndex)
                    Next
                Next

                ' The total goes one row below the last data row, at iFila + Rows.Count + 1, and
                ' the relative R1C1 range covers the Rows.Count rows above it. Example: 3 rows
                ' fill rows 10-12, the total sits in row 13, and R[-3]C:R[-1]C means rows 10-12.
                ' With no rows, Math.Max keeps the offset at 1, so the formula in row 10 points at
                ' the header text in row 9 and SUM gives 0.
                vHojas_trabajos.Range(vHojas_trabajos.Cells(iFila + dtTiques_basculas.Rows.Count + 1, dtTiques_basculas.Columns("PESO_NETO2").Ordinal + 1), vHojas_trabajos.Cells(iFila + dtTiques_basculas.Rows.Count + 1, dtTiques_basculas.Columns("PESO_NETO2").Ordinal + 1)).FormulaR1C1 = "=SUM(R[-" & Math.Max(dtTiques_basculas.Rows.Count, 1) & "]C:R[-1]C)"
                ' Only the total cells get this number format.
                vHojas_trabajos.Range(vHojas_trabajos.Cells(iFila + dtTiques_basculas.Rows.Count + 1, dtTiques_basculas.Columns("PESO_NETO2").Ordinal + 1), vHojas_trabajos.Cells(iFila + dtTiques_basculas.Rows.Count + 1, dtTiques_basculas.Columns("PESO_NETO2").Ordinal + 1)).NumberFormat = "###,###,##0.00"

                ' The same total for IMPORTE_TOTAL, in that column's cell of the same row.
                vHojas_trabajos.Range(vHojas_trabajos.Cells(iFila + dtTiques_basculas.Rows.Count + 1, dtTiques_basculas.Columns("IMPORTE_TOTAL").Ordinal + 1), vHojas_trabajos.Cells(iFila + dtTiques_basculas.Rows.Count + 1, dtTiques_basculas.Columns("IMPORTE_TOTAL").Ordinal + 1)).FormulaR1C1 = "=SUM(R[-" & Math.Max(dtTiques_basculas.Rows.Count, 1) & "]C:R[-1]C)"
                vHojas_trabajos.Range(vHojas_trabajos.Cells(iFila + dtTiques_basculas.Rows.Count + 1, dtTiques_basculas.Columns("IMPORTE_TOTAL").Ordinal + 1), vHojas_trabajos.Cells(iFila + dtTiques_basculas.Rows.Count + 1, dtTiques_basculas.Columns("IMPORTE_TOTAL").Ordinal + 1)).NumberFormat = "###,###,##0.00"

                ' Row iFila + Rows.Count is the last data row, or the header row when the query
                ' returned nothing, so this line separates the data from the totals.
                With vHojas_trabajos.Range(vHojas_trabajos.Cells(iFila + dtTiques_basculas.Rows.Count, 1), vHojas_trabajos.Cells(iFila + dtTiques_basculas.Rows.Count, dtTiques_basculas.Columns.Count)).Borders(Excel.XlBordersIndex.xlEdgeBottom)
                    .LineStyle = Excel.XlLineStyle.xlContinuous
                    .ColorIndex = Excel.XlColorIndex.xlColorIndexAutomatic
                End With

                ' AutoFit runs from the header row down to the total row, over every sheet column,
                ' so the long title texts in rows 1 to 8 do not set the widths.
                vHojas_trabajos.Range(vHojas_trabajos.Cells(iFila, 1), vHojas_trabajos.Cells(iFila + dtTiques_basculas.Rows.Count + 1, vHojas_trabajos.Columns.Count)).Columns.AutoFit()
            End With
        Next
        Catch
            ' Cleanup mirrors the normal ending, then the original exception is rethrown; the
            ' partly filled workbook never reaches SaveAs.
            Me.Cursor = Cursors.Default
            ProcesandoToolStripStatusLabel.Text = ""
            oLibros_trabajos.Close()
            oExcel.Quit()
            Throw
        End Try

        Me.Cursor = Cursors.Default

        ' A save failure is reported to the user instead of thrown, and bSalir becomes False so no
        ' file is opened.
        Try
            oLibros_trabajos.SaveAs(sArchivo_XLS)
            bSalir = True
        Catch err As Exception
            bSalir = False

            ' ERROR
            MessageBox.Show(err.Message, "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        ' Excel is shut down whether or not the save worked.
        oLibros_trabajos.Close()
        oExcel.Quit()
        oExcel = Nothing

        If bSalir Then
            ' Opens the saved workbook with the program associated with its extension.
            Process.Start(sArchivo_XLS)
        End If

        ' Clearing the label marks the end of processing; the cursor was already restored before
        ' saving.
        ProcesandoToolStripStatusLabel.Text = ""
    End Sub

    ''' <summary>
    ''' Follows the same steps as Excel_por_cuadrillero but builds one sheet per checked raw
    ''' material. SubItems(1) is both the CODIGO_MATERIA_PRIMA filter value and, together with
    ''' SubItems(2), the caption in row 8.
    ''' </summary>
    Private Sub Excel_por_materia_prima()
        Dim objsfd As New SaveFileDialog
        Dim bSalir As Boolean = True

        ' Returns before any dialog or Excel instance when nothing is checked.
        If lvMateriaPrima.CheckedItems.Count = 0 Then
            ' ERROR
            MessageBox.Show("Seleccione la materia prima.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        ' Busco un nombre para el archivo
        Dim sArchivo_XLS As String = ""

        sArchivo_XLS = "TIQUES BASCULA POR MATERIA PRIMA"

        objsfd.Filter = "Archivo de Microsoft Excel (*.XLSX)|*.XLSX"
        objsfd.DefaultExt = "XLSX"
        objsfd.FileName = sArchivo_XLS
        objsfd.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
        ' Nothing has changed yet, so cancelling needs no cleanup.
        If objsfd.ShowDialog = Windows.Forms.DialogResult.Cancel Then Exit Sub

        ' Tomo el nombre que indico el usuario
        sArchivo_XLS = objsfd.FileName

        ProcesandoToolStripStatusLabel.Text = "Procesando..."

        Me.Cursor = Cursors.WaitCursor

        Dim oExcel As Excel.Application = New Excel.Application
        Dim oLibros_trabajos As Excel.Workbook = oExcel.Workbooks.Add
        Dim vHojas_trabajos As Excel.Worksheet

        ' Prompts are off so that Close and a SaveAs that replaces an existing file go ahead
        ' without user input.
        oExcel.DisplayAlerts = False

        Try
        For i As Integer = 0 To lvMateriaPrima.CheckedItems.Count - 1
            With lvMateriaPrima.CheckedItems(i)
                Dim bExisten_Hojas As Boolean

                ' Sheet 1 always exists, so the first item reuses it; further default sheets are
                ' reused before new ones are added.
                bExisten_Hojas = (oLibros_trabajos.Worksheets.Count >= i + 1)

                If bExisten_Hojas Then
                    vHojas_trabajos = oLibros_trabajos.Worksheets.Item(i + 1)
                Else
                    ' Adds the new sheet after the one filled for the previous item (Worksheets is
                    ' 1-based).
                    vHojas_trabajos = oLibros_trabajos.Worksheets.Add(After:=oLibros_trabajos.Worksheets(i))
                End If

                With vHojas_trabajos
                    ' Sheets are named 1 to n in CheckedItems order.
                    .Name = (i + 1).ToString()
                End With

                vHojas_trabajos.Cells(1, 1) = Fenix_Datos_GT.oTABLA_CUITS.SELECT_NOMBRE(Fenix_Datos_GT.mDB.REGISTRO_CUIT)
                vHojas_trabajos.Cells(2, 1) = Fenix_Datos_GT.oTABLA_CUITS.SELECT_DIRECCION_EMPRESA(Fenix_Datos_GT.mDB.REGISTRO_CUIT)
                ' The apostrophe keeps the CUIT line as text.
                vHojas_trabajos.Cells(3, 1) = "'CUIT: " & Fenix_Datos_GT.oTABLA_CUITS.SELECT_CUIT(Fenix_Datos_GT.mDB.REGISTRO_CUIT)

                vHojas_trabajos.Cells(5, 1) = "LISTADO DE TIQUES DE BASCULA POR MATERIA PRIMA"

                vHojas_trabajos.Range(vHojas_trabajos.Cells(5, 1), vHojas_trabajos.Cells(5, 1)).Font.Underline = Excel.XlUnderlineStyle.xlUnderlineStyleSingle

                vHojas_trabajos.Cells(6, 1) = "DESDE: " & txtFecha_desde.Text & " - HASTA: " & txtFecha_hasta.Text
                vHojas_trabajos.Range(vHojas_trabajos.Cells(6, 1), vHojas_trabajos.Cells(6, 1)).Font.Underline = Excel.XlUnderlineStyle.xlUnderlineStyleSingle

                ' Row 7 is written only for a caption that is not blank.
                If TituloFiltroToolStripStatusLabel.Text.Trim() <> "" Then
                    vHojas_trabajos.Cells(7, 1) = TituloFiltroToolStripStatusLabel.Text
                End If

                ' The caption shows the code and the description side by side.
                vHojas_trabajos.Cells(8, 1) = "CODIGO : " & .SubItems(1).Text & " - " & .SubItems(2).Text

                ' 1) TIQUES DE BASCULAS
                Dim iFila As Integer = 9
                Dim dtTiques_basculas As DataTable

                dtTiques_basculas = New DataTable
                Using oSQLConnection As New SqlClient.SqlConnection(Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                    Dim strSelectCommand As String

                    ' Unlike the cuadrillero export, there is no TIPO_COSECHADOR condition, so
                    ' every ticket with this material code is listed, ordered by date, scale and
                    ' ticket number.
                    strSelectCommand = "SELECT * FROM (" & SQL_TIQUES_BASCULA() & ") AS TIQUES_BASCULA" & _
                                            " WHERE" & _
                                            " TIQUES_BASCULA.CODIGO_MATERIA_PRIMA = @CODIGO_MATERIA_PRIMA" & _
                                            " ORDER BY" & _
                                            " TIQUES_BASCULA.FECHA, TIQUES_BASCULA.NUMERO_BASCULA, TIQUES_BASCULA.NUMERO_TIQUE"

                    Using oSQLAdapter As New SqlDataAdapter(strSelectCommand, oSQLConnection)
                        ' The material code is bound from the item's text as a string parameter.
                        oSQLAdapter.SelectCommand.Parameters.AddWithValue("@CODIGO_MATERIA_PRIMA", .SubItems(1).Text)
                        oSQLAdapter.Fill(dtTiques_basculas)
                    End Using
                End Using

                ' Borders across the header row, as wide as the result.
                With vHojas_trabajos.Range(vHojas_trabajos.Cells(iFila, 1), vHojas_trabajos.Cells(iFila, dtTiques_basculas.Columns.Count))
                    .VerticalAlignment = Excel.XlVAlign.xlVAlignTop

                    With .Borders(Excel.XlBordersIndex.xlEdgeTop)
                        .LineStyle = Excel.XlLineStyle.xlContinuous
                        .ColorIndex = Excel.XlColorIndex.xlColorIndexAutomatic
                    End With
                    With .Borders(Excel.XlBordersIndex.xlEdgeBottom)
                        .LineStyle = Excel.XlLineStyle.xlContinuous
                        .ColorIndex = Excel.XlColorIndex.xlColorIndexAutomatic
                    End With
                End With

                ' Row 9 holds the column names, in the order the query returns them.
                For ColumnIndex As Integer = 0 To dtTiques_basculas.Columns.Count - 1
                    vHojas_trabajos.Cells(iFila, ColumnIndex + 1) = dtTiques_basculas.Columns.Item(ColumnIndex).ColumnName
                Next

                For RowIndex As Integer = 0 To dtTiques_basculas.Rows.Count - 1
                    For ColumnIndex As Integer = 0 To dtTiques_basculas.Columns.Count - 1
                        ' Data rows start at row 10, one interop call per cell.
                        vHojas_trabajos.Cells(iFila + 1 + RowIndex, ColumnIndex + 1) = dtTiques_basculas.Rows(RowIndex).Item(ColumnIndex)
                    Next
                Next

                ' The total row is iFila + Rows.Count + 1. For example, 5 tickets occupy rows
                ' 10-14, and the SUM in row 15 reads R[-5]C:R[-1]C. An empty result gives R[-1]C,
                ' which is the header cell, and a total of 0.
                vHojas_trabajos.Range(vHojas_trabajos.Cells(iFila + dtTiques_basculas.Rows.Count + 1, dtTiques_basculas.Columns("PESO_NETO2").Ordinal + 1), vHojas_trabajos.Cells(iFila + dtTiques_basculas.Rows.Count + 1, dtTiques_basculas.Columns("PESO_NETO2").Ordinal + 1)).FormulaR1C1 = "=SUM(R[-" & Math.Max(dtTiques_basculas.Rows.Count, 1) & "]C:R[-1]C)"
                vHojas_trabajos.Range(vHojas_trabajos.Cells(iFila + dtTiques_basculas.Rows.Count + 1, dtTiques_basculas.Columns("PESO_NETO2").Ordinal + 1), vHojas_trabajos.Cells(iFila + dtTiques_basculas.Rows.Count + 1, dtTiques_basculas.Columns("PESO_NETO2").Ordinal + 1)).NumberFormat = "###,###,##0.00"

                ' The IMPORTE_TOTAL total uses the same row and offset.
                vHojas_trabajos.Range(vHojas_trabajos.Cells(iFila + dtTiques_basculas.Rows.Count + 1, dtTiques_basculas.Columns("IMPORTE_TOTAL").Ordinal + 1), vHojas_trabajos.Cells(iFila + dtTiques_basculas.Rows.Count + 1, dtTiques_basculas.Columns("IMPORTE_TOTAL").Ordinal + 1)).FormulaR1C1 = "=SUM(R[-" & Math.Max(dtTiques_basculas.Rows.Count, 1) & "]C:R[-1]C)"
                vHojas_trabajos.Range(vHojas_trabajos.Cells(iFila + dtTiques_basculas.Rows.Count + 1, dtTiques_basculas.Columns("IMPORTE_TOTAL").Ordinal + 1), vHojas_trabajos.Cells(iFila + dtTiques_basculas.Rows.Count + 1, dtTiques_basculas.Columns("IMPORTE_TOTAL").Ordinal + 1)).NumberFormat = "###,###,##0.00"

                ' Underlines the last data row, or the header row when there are no tickets.
                With vHojas_trabajos.Range(vHojas_trabajos.Cells(iFila + dtTiques_basculas.Rows.Count, 1), vHojas_trabajos.Cells(iFila + dtTiques_basculas.Rows.Count, dtTiques_basculas.Columns.Count)).Borders(Excel.XlBordersIndex.xlEdgeBottom)
                    .LineStyle = Excel.XlLineStyle.xlContinuous
                    .ColorIndex = Excel.XlColorIndex.xlColorIndexAutomatic
                End With

                ' Widths are fitted from the header row to the total row only, so the titles in
                ' rows 1 to 8 do not widen the columns.
                vHojas_trabajos.Range(vHojas_trabajos.Cells(iFila, 1), vHojas_trabajos.Cells(iFila + dtTiques_basculas.Rows.Count + 1, vHojas_trabajos.Columns.Count)).Columns.AutoFit()
            End With
        Next
        Catch
            ' Restores the UI and shuts Excel before rethrowing.
            Me.Cursor = Cursors.Default
            ProcesandoToolStripStatusLabel.Text = ""
            oLibros_trabajos.Close()
            oExcel.Quit()
            Throw
        End Try

        Me.Cursor = Cursors.Default

        Try
            ' SaveAs errors are shown and swallowed, and bSalir set to False then skips opening
            ' the file.
            oLibros_trabajos.SaveAs(sArchivo_XLS)
            bSalir = True
        Catch err As Exception
            bSalir = False

            ' ERROR
            MessageBox.Show(err.Message, "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        ' Excel is closed on both the success path and the failed-save path.
        oLibros_trabajos.Close()
        oExcel.Quit()
        oExcel = Nothing

        If bSalir Then
            ' Opens the saved file with its associated program.
            Process.Start(sArchivo_XLS)
        End If

        ' Clearing the label marks the end of processing.
        ProcesandoToolStripStatusLabel.Text = ""
    End Sub

End Class

' Exports weighbridge tickets for one raw material into a new Excel workbook, with one worksheet
' for each checked row of a list. The list is either cuadrilleros or chacras. Both methods follow
' the same path: check the selection, ask for a target file and start Excel. Then, for each
' checked item, they write a company header, query SQL Server for that item's tickets in the date
' range, copy the column names and rows, and add SUM totals under PESO_NETO2 and IMPORTE_TOTAL.
' They share form state: REGISTRO_CUIT, txtCodigo_materia_prima, the two date boxes and the filter
' status label. The workbook is saved, Excel is closed in a Finally, and the file is opened only
' if SaveAs succeeded.
Imports Excel = Microsoft.Office.Interop.Excel
Imports Fenix_Datos_GT

Partial Public Class frmListados_movimientos_compras_materia_prima
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the per-cuadrillero workbook, one sheet per checked item of lvCuadrilleros. There is
    ''' no Catch around the loop, so a query or Excel error leaves the method once the Finally has
    ''' closed Excel and reset the cursor and label.
    ''' </summary>
    Private Sub Excel_por_cuadrillero()
        Dim SaveFileDialog As New SaveFileDialog
        Dim xlAplicacion As Excel.Application
        Dim xlLibros As Excel.Workbook, xlHoja As Excel.Worksheet
        Dim nLibro As String
        Dim bResultado As Boolean = True
        Dim fila_encabezado As Integer
        Dim dtBase As DataTable


        ' Returns before any dialog or Excel instance is created, so nothing has to be cleaned up
        ' on this path.
        If lvCuadrilleros.CheckedItems.Count = 0 Then
            MessageBox.Show("Seleccione los cuadrilleros.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        nLibro = ""

        nLibro = "TIQUES BASCULA POR CUADRILLERO"

        SaveFileDialog.Filter = "Archivo de Microsoft Excel (*.XLSX)|*.XLSX"
        SaveFileDialog.DefaultExt = "XLSX"
        SaveFileDialog.FileName = nLibro
        SaveFileDialog.InitialDirectory = System.Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
        ' Every result except Cancel goes ahead, and closing the dialog also returns Cancel.
        If SaveFileDialog.ShowDialog() <> System.Windows.Forms.DialogResult.Cancel Then
            nLibro = SaveFileDialog.FileName

            ProcesandoToolStripStatusLabel.Text = "Procesando..."
            Me.Cursor = Cursors.WaitCursor

            ' A fresh Excel instance is started for each export, which is why the Finally must
            ' Close and Quit it even on error.
            xlAplicacion = New Excel.Application
            xlLibros = xlAplicacion.Workbooks.Add

            ' With alerts off, SaveAs replaces an existing file at the chosen path without asking,
            ' and Close does not prompt about unsaved changes.
            xlAplicacion.DisplayAlerts = False

            Try
            For n As Integer = 0 To lvCuadrilleros.CheckedItems.Count - 1 Step 1
                Dim oItem As ListViewItem = lvCuadrilleros.CheckedItems(n)
                ' Worksheets is 1-based, so item n goes to sheet n+1. Sheets the new workbook
                ' already has are reused. Beyond that, a sheet is added after sheet n, the one
                ' just filled, so sheet order matches checked order: with one default sheet, n=1
                ' adds sheet 2 after sheet 1.
                If xlLibros.Worksheets.Count >= n + 1 Then
                    xlHoja = xlLibros.Worksheets(n + 1)
                Else
                    xlHoja = xlLibros.Worksheets.Add(, xlLibros.Worksheets(n))
                End If


                With xlHoja
                    ' Sheets are named only by position ("1", "2", ...); the item itself is
                    ' identified by the text in row 8.
                    .Name = (n + 1).ToString
                    .Cells(1, 1) = Fenix_Datos_GT.oTABLA_CUITS.SELECT_NOMBRE(REGISTRO_CUIT)
                    .Cells(2, 1) = Fenix_Datos_GT.oTABLA_CUITS.SELECT_DIRECCION_EMPRESA(REGISTRO_CUIT)
                    ' The leading apostrophe makes Excel store the line as text rather than
                    ' reading it as a value.
                    .Cells(3, 1) = "'" & "CUIT: " & Fenix_Datos_GT.oTABLA_CUITS.SELECT_CUIT(REGISTRO_CUIT)
                    .Cells(5, 1) = "LISTADO DE TIQUES DE BASCULA POR MATERIA PRIMA (POR CUADRILLERO)"
                    .Range(.Cells(5, 1), .Cells(5, 1)).Font.Underline = Excel.XlUnderlineStyle.xlUnderlineStyleSingle

                    .Cells(6, 1) = "DESDE: " & txtFecha_desde.Text & " - " & "HASTA: " & txtFecha_hasta.Text
                    .Range(.Cells(6, 1), .Cells(6, 1)).Font.Underline = Excel.XlUnderlineStyle.xlUnderlineStyleSingle

                    'ESTABLECEMOS EL FILLTRO
                    If TituloFiltroToolStripStatusLabel.Text.Trim <> "" Then
                        ' Row 7 is written only when the filter label holds non-blank text;
                        ' otherwise it stays empty.
                        .Cells(7, 1) = TituloFiltroToolStripStatusLabel.Text
                    End If

                    .Cells(8, 1) = "CUADRILLERO :" & " " & oItem.SubItems(2).Text

                    ' Header row is 9, data starts at row 10, and the totals row falls right after
                    ' the last data row.
                    fila_encabezado = 9
                    '/***************************************************************************************
                    '                                  CONSULTAMOS LOS DATOS
                    '***************************************************************************************/
                    dtBase = New DataTable
                    ' A new connection is opened and disposed for each checked item, since the
                    ' Using sits inside the loop.
                    Using cnn As New SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER())
                        ' Both date bounds are inclusive and are rewritten as yyyyMMdd.
                        ' DateTime.Parse reads the box text in the current culture and throws on
                        ' text that is not a date.
                        Using cmd As New SqlClient.SqlDataAdapter(oTIQUES_BASCULA.SQL & " WHERE TIQUES_BASCULA.REGISTRO_CUIT = " & REGISTRO_CUIT & " AND TIQUES_BASCULA.ANULADO = 0 AND TIQUES_BASCULA.CODIGO_MATERIA_PRIMA = @CODIGO_MATERIA_PRIMA AND TIQUES_BASCULA.NUMERO_CUADRILLERO = @NUMERO_CUADRILLERO AND TIQUES_BASCULA.FECHA >= '" & Format(DateTime.Parse(txtFecha_desde.Text), "yyyyMMdd") & "' AND TIQUES_BASCULA.FECHA <= '" & Format(DateTime.Parse(txtFecha_hasta.Text), "yyyyMMdd") & "' ORDER BY TIQUES_BASCULA.FECHA, TIQUES_BASCULA.REGISTRO", cnn)
                            ' Material code and cuadrillero number go in as parameters, while
                            ' REGISTRO_CUIT and the dates are concatenated into the SQL text.
                            cmd.SelectCommand.Parameters.AddWithValue("@CODIGO_MATERIA_PRIMA", txtCodigo_materia_prima.Text)
                            cmd.SelectCommand.Parameters.AddWithValue("@NUMERO_CUADRILLERO", oItem.SubItems(1).Text)
                            ' The columns of dtBase are whatever the select list in
                            ' oTIQUES_BASCULA.SQL returns, so the whole sheet layout follows that
                            ' query.
                            cmd.Fill(dtBase)
                            'Aqui colocamos el encabezado de la tabla 
                        End Using
                    End Using

                    ' The header width comes from dtBase.Columns.Count, which is known only after
                    ' Fill, so formatting has to follow the query.
                    With .Range(.Cells(fila_encabezado, 1), .Cells(fila_encabezado, dtBase.Columns.Count))
                        .VerticalAlignment = Excel.XlVAlign.xlVAlignTop

                        'BORDES
                        With .Borders(Excel.XlBordersIndex.xlEdgeTop)
                            .LineStyle = Excel.XlLineStyle.xlContinuous
                            .ColorIndex = Excel.XlColorIndex.xlColorIndexAutomatic
                        End With

                        With .Borders(Excel.XlBordersIndex.xlEdgeBottom)
                            .LineStyle = Excel.XlLineStyle.xlContinuous
                            .ColorIndex = Excel.XlColorIndex.xlColorIndexAutomatic
                        End With
                    End With

                    ' DataTable column index 0 maps to Excel column 1, hence the +1 on every
                    ' column here and below.
                    For Columna As Integer = 0 To dtBase.Columns.Count - 1 Step 1
                        .Cells(fila_encabezado, Columna + 1) = dtBase.Columns(Columna).ColumnName
                    Next

                    For Registro As Integer = 0 To dtBase.Rows.Count - 1 Step 1
                        For Columna As Integer = 0 To dtBase.Columns.Count - 1 Step 1
                            ' Each cell is a separate COM call, so export time grows with rows
                            ' times columns.
                            .Cells(fila_encabezado + 1 + Registro, Columna + 1) = dtBase.Rows(Registro).Item(Columna)
                        Next
                    Next

                    'CREAMOS LA FORMULA PARA LA SUMA
                    .Range(.Cells(fila_encabezado + dtBase.Rows.Count + 1, dtBase.Columns("PESO_NETO2").Ordinal + 1), .Cells(fila_encabezado + dtBase.Rows.Count + 1, dtBase.Columns("PESO_NETO2").Ordinal + 1)).FormulaR1C1 = "=SUM(R[-" & CStr(dtBase.Rows.Count) & "]C:R[-1]C)"
                    ' The total cell above sits at row fila_encabezado + Rows.Count + 1 in the
                    ' PESO_NETO2 column. For 3 rows, data fills rows 10 to 12, the total goes in
                    ' row 13, and R[-3]C:R[-1]C sums rows 10 to 12. Columns("PESO_NETO2") gives
                    ' Nothing when the query has no such column, and the Ordinal call then fails.
                    .Range(.Cells(fila_encabezado + dtBase.Rows.Count + 1, dtBase.Columns("PESO_NETO2").Ordinal + 1), .Cells(fila_encabezado + dtBase.Rows.Count + 1, dtBase.Columns("PESO_NETO2").Ordinal + 1)).NumberFormat = "###,###,##0.00"

                    'CREAMOS LA FORMULA PARA LA SUMA
                    .Range(.Cells(fila_encabezado + dtBase.Rows.Count + 1, dtBase.Columns("IMPORTE_TOTAL").Ordinal + 1), .Cells(fila_encabezado + dtBase.Rows.Count + 1, dtBase.Columns("IMPORTE_TOTAL").Ordinal + 1)).FormulaR1C1 = "=SUM(R[-" & CStr(dtBase.Rows.Count) & "]C:R[-1]C)"
                    ' IMPORTE_TOTAL gets its sum on the same row as PESO_NETO2, so both totals
                    ' line up under the table.
                    .Range(.Cells(fila_encabezado + dtBase.Rows.Count + 1, dtBase.Columns("IMPORTE_TOTAL").Ordinal + 1), .Cells(fila_encabezado + dtBase.Rows.Count + 1, dtBase.Columns("IMPORTE_TOTAL").Ordinal + 1)).NumberFormat = "###,###,##0.00"

                    'AGREGAR BORDE A LA TABLA
                    'BORDES
                    With .Range(.Cells(fila_encabezado + dtBase.Rows.Count, 1), .Cells(fila_encabezado + dtBase.Rows.Count, dtBase.Columns.Count)).Borders(Excel.XlBordersIndex.xlEdgeBottom)
                        ' The line goes under the last data row to set the totals apart; with zero
                        ' rows, fila_encabezado + 0 puts it under the header row.
                        .LineStyle = Excel.XlLineStyle.xlContinuous
                        .ColorIndex = Excel.XlColorIndex.xlColorIndexAutomatic
                    End With

                    'DAR ANCHO A LAS COLUMNAS 
                    .Range(.Cells(fila_encabezado, 1), .Cells(fila_encabezado + dtBase.Rows.Count + 1, .Columns.Count)).Columns.AutoFit()
                End With
            Next

            ' The cursor is restored before SaveAs so that any error message box below appears
            ' with the normal cursor.
            Me.Cursor = Cursors.Default

            Try
                ' A failed save is caught here, so the loop's Finally still runs and the unsaved
                ' file is not opened afterwards.
                xlLibros.SaveAs(nLibro)
                bResultado = True
            Catch ex As Exception
                bResultado = False
                MessageBox.Show(ex.Message, "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try

            Finally
            'CERRAMOS EXCEL
            xlLibros.Close()
            ' Quit ends the Excel instance started above; Close alone would leave the application
            ' running.
            xlAplicacion.Quit()
            Me.Cursor = Cursors.Default
            ProcesandoToolStripStatusLabel.Text = ""
            End Try

            ' Drops this method's reference to the Excel application after Quit.
            xlAplicacion = Nothing

            ' bResultado starts True and only a failed SaveAs sets it False; earlier exceptions
            ' never reach this line.
            If bResultado = True Then
                ' Passes the saved path to Process.Start, which opens the workbook in the
                ' application associated with .xlsx.
                System.Diagnostics.Process.Start(nLibro)
            End If

            ' Clears the label once more on the success path; the Finally has already done so on
            ' every path.
            ProcesandoToolStripStatusLabel.Text = ""
        End If


    End Sub
    ''' <summary>
    ''' Same export as by cuadrillero, but over lvChacra, filtering tickets by NUMERO_PROVEEDOR and
    ''' TIPO_PRODUCTOR 2. Here a Catch resets the UI and rethrows, and the Finally then closes
    ''' Excel.
    ''' </summary>
    Private Sub Excel_por_chacra()
        Dim SaveFileDialog As New SaveFileDialog
        Dim xlAplicacion As Excel.Application
        Dim xlLibros As Excel.Workbook, xlHoja As Excel.Worksheet
        Dim nLibro As String
        Dim bResultado As Boolean = True
        Dim fila_encabezado As Integer
        Dim dtBase As DataTable


        ' Returns before any dialog or Excel instance exists when no chacra is checked.
        If lvChacra.CheckedItems.Count = 0 Then
            MessageBox.Show("Seleccione los proveedores.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        nLibro = ""

        nLibro = "TIQUES BASCULA POR CHACRA"

        SaveFileDialog.Filter = "Archivo de Microsoft Excel (*.XLSX)|*.XLSX"
        SaveFileDialog.DefaultExt = "XLSX"
        SaveFileDialog.FileName = nLibro
        SaveFileDialog.InitialDirectory = System.Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
        If SaveFileDialog.ShowDialog() <> System.Windows.Forms.DialogResult.Cancel Then
            nLibro = SaveFileDialog.FileName

            ProcesandoToolStripStatusLabel.Text = "Procesando..."
            Me.Cursor = Cursors.WaitCursor

            xlAplicacion = New Excel.Application
            xlLibros = xlAplicacion.Workbooks.Add

            ' Lets SaveAs overwrite an existing file and Close run without prompting.
            xlAplicacion.DisplayAlerts = False

            Try
            For n As Integer = 0 To lvChacra.CheckedItems.Count - 1 Step 1
                Dim oItem As ListViewItem = lvChacra.CheckedItems(n)
                ' Same 1-based reuse-then-add rule as the cuadrillero export: item n fills sheet
                ' n+1, and new sheets go after the previous one.
                If xlLibros.Worksheets.Count >= n + 1 Then
                    xlHoja = xlLibros.Worksheets(n + 1)
                Else
                    xlHoja = xlLibros.Worksheets.Add(, xlLibros.Worksheets(n))
                End If


                With xlHoja
                    .Name = (n + 1).ToString
                    .Cells(1, 1) = Fenix_Datos_GT.oTABLA_CUITS.SELECT_NOMBRE(REGISTRO_CUIT)
                    .Cells(2, 1) = Fenix_Datos_GT.oTABLA_CUITS.SELECT_DIRECCION_EMPRESA(REGISTRO_CUIT)
                    .Cells(3, 1) = "'" & "CUIT: " & Fenix_Datos_GT.oTABLA_CUITS.SELECT_CUIT(REGISTRO_CUIT)
                    .Cells(5, 1) = "LISTADO DE TIQUES DE BASCULA POR MATERIA PRIMA (POR CHACRA)"
                    .Range(.Cells(5, 1), .Cells(5, 1)).Font.Underline = Excel.XlUnderlineStyle.xlUnderlineStyleSingle

                    .Cells(6, 1) = "DESDE: " & txtFecha_desde.Text & " - " & "HASTA: " & txtFecha_hasta.Text
                    .Range(.Cells(6, 1), .Cells(6, 1)).Font.Underline = Excel.XlUnderlineStyle.xlUnderlineStyleSingle

                    'ESTABLECEMOS EL FILLTRO
                    If TituloFiltroToolStripStatusLabel.Text.Trim <> "" Then
                        .Cells(7, 1) = TituloFiltroToolStripStatusLabel.Text
                    End If

                    ' The third column of the chacra item labels row 8; the second column feeds
                    ' @NUMERO_PROVEEDOR below.
                    .Cells(8, 1) = "CHACRA :" & " " & oItem.SubItems(2).Text

                    ' Same layout as the cuadrillero export: header at row 9, data from row 10,
                    ' totals on the following row.
                    fila_encabezado = 9
                    '/***************************************************************************************
                    '                                  CONSULTAMOS LOS DATOS
                    '***************************************************************************************/
                    dtBase = New DataTable
                    Using cnn As New SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER())
                        ' Both date bounds are inclusive. An unparsable date throws here.
                        Using cmd As New SqlClient.SqlDataAdapter(oTIQUES_BASCULA.SQL & " WHERE TIQUES_BASCULA.REGISTRO_CUIT = " & REGISTRO_CUIT & " AND TIQUES_BASCULA.ANULADO = 0 AND TIQUES_BASCULA.CODIGO_MATERIA_PRIMA = @CODIGO_MATERIA_PRIMA AND TIQUES_BASCULA.TIPO_PRODUCTOR = " & 2 & " AND TIQUES_BASCULA.NUMERO_PROVEEDOR = @NUMERO_PROVEEDOR AND TIQUES_BASCULA.FECHA >= '" & Format(DateTime.Parse(txtFecha_desde.Text), "yyyyMMdd") & "' AND TIQUES_BASCULA.FECHA <= '" & Format(DateTime.Parse(txtFecha_hasta.Text), "yyyyMMdd") & "' ORDER BY TIQUES_BASCULA.FECHA, TIQUES_BASCULA.REGISTRO", cnn)
                            ' Material code and provider number are parameters, while the
                            ' TIPO_PRODUCTOR value 2, REGISTRO_CUIT and the dates are concatenated
                            ' into the SQL text.
                            cmd.SelectCommand.Parameters.AddWithValue("@CODIGO_MATERIA_PRIMA", txtCodigo_materia_prima.Text)
                            cmd.SelectCommand.Parameters.AddWithValue("@NUMERO_PROVEEDOR", oItem.SubItems(1).Text)
                            cmd.Fill(dtBase)
                            'Aqui colocamos el encabezado de la tabla 
                        End Using
                    End Using

                    ' The header span depends on the column count returned by Fill, so this must
                    ' come after the query.
                    With .Range(.Cells(fila_encabezado, 1), .Cells(fila_encabezado, dtBase.Columns.Count))
                        .VerticalAlignment = Excel.XlVAlign.xlVAlignTop

                        'BORDES
                        With .Borders(Excel.XlBordersIndex.xlEdgeTop)
                            .LineStyle = Excel.XlLineStyle.xlContinuous
                            .ColorIndex = Excel.XlColorIndex.xlColorIndexAutomatic
                        End With

                        With .Borders(Excel.XlBordersIndex.xlEdgeBottom)
                            .LineStyle = Excel.XlLineStyle.xlContinuous
                            .ColorIndex = Excel.XlColorIndex.xlColorIndexAutomatic
                        End With
                    End With

                    For Columna As Integer = 0 To dtBase.Columns.Count - 1 Step 1
                        .Cells(fila_encabezado, Columna + 1) = dtBase.Columns(Columna).ColumnName
                    Next

                    For Registro As Integer = 0 To dtBase.Rows.Count - 1 Step 1
                        For Columna As Integer = 0 To dtBase.Columns.Count - 1 Step 1
                            ' Row Registro of dtBase lands on sheet row fila_encabezado + 1 +
                            ' Registro, so row 0 goes to row 10.
                            .Cells(fila_encabezado + 1 + Registro, Columna + 1) = dtBase.Rows(Registro).Item(Columna)
                        Next
                    Next

                    'CREAMOS LA FORMULA PARA LA SUMA
                    .Range(.Cells(fila_encabezado + dtBase.Rows.Count + 1, dtBase.Columns("PESO_NETO2").Ordinal + 1), .Cells(fila_encabezado + dtBase.Rows.Count + 1, dtBase.Columns("PESO_NETO2").Ordinal + 1)).FormulaR1C1 = "=SUM(R[-" & CStr(dtBase.Rows.Count) & "]C:R[-1]C)"
                    ' The PESO_NETO2 total sits one row below the data; for 5 rows that is row 15,
                    ' summing R[-5]C:R[-1]C, which is rows 10 to 14.
                    .Range(.Cells(fila_encabezado + dtBase.Rows.Count + 1, dtBase.Columns("PESO_NETO2").Ordinal + 1), .Cells(fila_encabezado + dtBase.Rows.Count + 1, dtBase.Columns("PESO_NETO2").Ordinal + 1)).NumberFormat = "###,###,##0.00"

                    'CREAMOS LA FORMULA PARA LA SUMA
                    .Range(.Cells(fila_encabezado + dtBase.Rows.Count + 1, dtBase.Columns("IMPORTE_TOTAL").Ordinal + 1), .Cells(fila_encabezado + dtBase.Rows.Count + 1, dtBase.Columns("IMPORTE_TOTAL2").Ordinal + 1)).FormulaR1C1 = "=SUM(R[-" & CStr(dtBase.Rows.Count) & "]C:R[-1]C)"
                    .Range(.Cells(fila_encabezado + dtBase.Rows.Count + 1, dtBase.Columns("IMPORTE_TOTAL").Ordinal + 1), .Cells(fila_encabezado + dtBase.Rows.Count + 1, dtBase.Columns("IMPORTE_TOTAL2").Ordinal + 1)).NumberFormat = "###,###,##0.00"

                    'AGREGAR BORDE A LA TABLA
                    'BORDES
                    With .Range(.Cells(fila_encabezado + dtBase.Rows.Count, 1), .Cells(fila_encabezado + dtBase.Rows.Count, dtBase.Columns.Count)).Borders(Excel.XlBordersIndex.xlEdgeBottom)
                        ' A bottom border on the last data row, or on the header row when the
                        ' query returned no rows.
                        .LineStyle = Excel.XlLineStyle.xlContinuous
                        .ColorIndex = Excel.XlColorIndex.xlColorIndexAutomatic
                    End With

                    'DAR ANCHO A LAS COLUMNAS 
                    .Range(.Cells(fila_encabezado, 1), .Cells(fila_encabezado + dtBase.Rows.Count + 1, .Columns.Count)).Columns.AutoFit()
                End With
            Next

            ' Normal cursor is restored before saving so any save error shows without the wait
            ' cursor.
            Me.Cursor = Cursors.Default

            Try
                ' A save failure is handled here and does not reach the outer Catch, so it is not
                ' rethrown.
                xlLibros.SaveAs(nLibro)
                bResultado = True
            Catch ex As Exception
                bResultado = False
                MessageBox.Show(ex.Message, "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try

            Catch
                ' Cursor and label are restored here because this Finally, unlike the cuadrillero
                ' one, does not reset them. Throw then passes the same exception up, after the
                ' Finally closes Excel.
                Me.Cursor = Cursors.Default
                ProcesandoToolStripStatusLabel.Text = ""
                Throw
            Finally
            'CERRAMOS EXCEL
            xlLibros.Close()
            ' Ends the Excel instance on both the success and the rethrow path.
            xlAplicacion.Quit()
            End Try

            xlAplicacion = Nothing

            ' The file is opened only when SaveAs did not fail; rethrown errors leave the method
            ' before this check.
            If bResultado = True Then
                System.Diagnostics.Process.Start(nLibro)
            End If

            ' Clears the status label, since on the success path nothing else resets it in this
            ' method.
            ProcesandoToolStripStatusLabel.Text = ""
        End If


    End Sub


End Class

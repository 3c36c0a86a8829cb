' Exports one cuadrillero's weighbridge tickets to an Excel workbook through Office interop, with
' one worksheet for each checked provider or each checked raw material. The toolbar click checks
' the print right and both date boxes, then hands off according to the selected tab of tc. Each
' exporter asks for a target path and starts Excel. For every checked list item it runs a filtered
' query on TIQUES_BASCULA and writes a company header, the rows and the totals into that item's
' own sheet. It then saves, closes Excel and opens the saved file. The exporters read the form's
' text boxes directly, so they rely on the click handler having validated the dates first.
Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.mDB
Imports Fenix_Datos_GT.oTIQUES_BASCULA
Imports Fenix_Seguridad_SQLServer_GT

Imports Microsoft.Office.Interop.Excel
Imports System.Data.SqlClient

Partial Public Class frmListados_movimientos_compras_tiques_bascula_cuadrillero
    Inherits System.Windows.Forms.Form

    Private Sub ExcelToolStripButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ExcelToolStripButton.Click
        ' When the user lacks the print right for this listing, nothing happens at all, not even a
        ' message.
        If oSeguridad.IMPRIMIR(USUARIO, "GESTION", "LISTADOS", "LISTADO DE TIQUES DE BASCULA POR CUADRILLERO") Then

            Dim dFecha_desde As Date

            ' Both dates are validated only here; the exporters parse the same text again with
            ' Date.Parse and depend on this check having passed.
            If Not Date.TryParse(txtFecha_desde.Text, dFecha_desde) Then
                MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return
            End If

            Dim dFecha_hasta As Date

            If Not Date.TryParse(txtFecha_hasta.Text, dFecha_hasta) Then
                MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return
            End If

            ' A tab index outside 0 to 4 matches no case, so nothing is exported.
            Select Case tc.SelectedIndex
                Case 0 'por proveedor
                    Excel_por_proveedor()
                Case 1 'por materia prima
                    Excel_por_materia_prima()
                Case 2 'por chacra
                    Excel_por_chacra()
                Case 3 'por mes
                    Excel_por_mes()
                Case 4 'no agrupado
                    Excel_no_agrupado()
            End Select

        End If
    End Sub
    Private Sub Excel_por_proveedor()
        Dim sFile As New SaveFileDialog
        ' This check runs before the save dialog, so the user is never asked for a path when no
        ' provider is chosen.
        If lvProveedores.CheckedItems.Count = 0 Then
            MessageBox.Show("Seleccione los proveedores.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return
        End If
        Dim bResultado As Boolean = True
        Dim sNombreArchivo As String = ""

        sNombreArchivo = "TIQUES BASCULA POR PROVEEDOR"

        sFile.Filter = "Archivo de Microsoft Excel (*.XLSX)|*.XLSX"
        sFile.DefaultExt = "XLSX"
        sFile.FileName = sNombreArchivo
        sFile.InitialDirectory = System.Environment.GetFolderPath(Environment.SpecialFolder.Personal)
        ' The export runs only when the dialog is confirmed; from then on sNombreArchivo holds the
        ' full chosen path rather than the default name.
        If sFile.ShowDialog <> System.Windows.Forms.DialogResult.Cancel Then
            sNombreArchivo = sFile.FileName
            ProcesandoToolStripStatusLabel.Text = "Procesando..."
            Me.Cursor = Cursors.WaitCursor

            Dim oExcel As New Microsoft.Office.Interop.Excel.Application
            Dim oBooks As Microsoft.Office.Interop.Excel.Workbook = oExcel.Workbooks.Add
            ' Excel prompts are suppressed, so SaveAs over an existing file replaces it without
            ' asking.
            oExcel.DisplayAlerts = False

            Dim oSheet As Microsoft.Office.Interop.Excel.Worksheet


            ' The order of CheckedItems decides sheet order: the checked provider at position i
            ' goes to sheet i + 1.
            For i As Integer = 0 To lvProveedores.CheckedItems.Count - 1

                Dim item As ListViewItem = lvProveedores.CheckedItems.Item(i)


                ' A new workbook already holds its default sheets, and these are used first. Once
                ' they run out, a sheet is appended after sheet i, which the previous pass
                ' guaranteed exists.
                If oBooks.Worksheets.Count >= i + 1 Then
                    oSheet = oBooks.Worksheets(i + 1)
                Else
                    oSheet = oBooks.Worksheets.Add(After:=oBooks.Worksheets(i))
                End If
                ' Sheets are named by position only ("1", "2", and so on); the provider's name
                ' goes in row 8.
                oSheet.Name = (i + 1).ToString
                '//imprime el encabezado del cliente
                oSheet.Cells(1, 1) = oTABLA_CUITS.SELECT_NOMBRE(REGISTRO_CUIT)
                oSheet.Cells(2, 1) = oTABLA_CUITS.SELECT_DIRECCION_EMPRESA(REGISTRO_CUIT)
                ' The leading apostrophe makes Excel store the line as text, so the CUIT is not
                ' reinterpreted as a number.
                oSheet.Cells(3, 1) = "'CUIT: " & oTABLA_CUITS.SELECT_CUIT(REGISTRO_CUIT)
                '//TITULO
                oSheet.Cells(5, 1) = "LISTADO DE TIQUES DE BASCULA POR MATERIA PRIMA (POR PROVEEDOR)"
                oSheet.Range(oSheet.Cells(5, 1), oSheet.Cells(5, 1)).Font.Underline = Microsoft.Office.Interop.Excel.XlUnderlineStyle.xlUnderlineStyleSingle
                '//rango
                oSheet.Cells(6, 1) = "DESDE: " & txtFecha_desde.Text & " - HASTA: " & txtFecha_hasta.Text
                oSheet.Range(oSheet.Cells(6, 1), oSheet.Cells(6, 1)).Font.Underline = Microsoft.Office.Interop.Excel.XlUnderlineStyle.xlUnderlineStyleSingle
                '//TITULO DEL FILTRO
                If TituloFiltroToolStripStatusLabel.Text.Trim <> "" Then oSheet.Cells(7, 1) = TituloFiltroToolStripStatusLabel.Text
                '//PROVEEDOR
                oSheet.Cells(8, 1) = "PROVEEDOR : " & item.SubItems.Item(2).Text

                '//encabezados
                Dim FILA_ENCABEZADO As Integer = 9
                Dim dt As New System.Data.DataTable
                ' Each checked provider gets its own query and connection, and Using closes the
                ' connection before the sheet is filled.
                Using DB As New SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                    ' REGISTRO_CUIT and the PROVEEDOR value of eTIQUES_BASCULA are concatenated
                    ' into the text, while the form values are passed as parameters. Only rows
                    ' with ANULADO = 0 for this cuadrillero and provider, within the inclusive
                    ' date range, are returned, ordered by date and then by record.
                    Dim sSQL As String = oTIQUES_BASCULA.SQL & " WHERE TIQUES_BASCULA.REGISTRO_CUIT = " & REGISTRO_CUIT & " AND TIQUES_BASCULA.ANULADO = 0" & _
                        " AND TIQUES_BASCULA.NUMERO_CUADRILLERO = @NUMERO_CUADRILLERO AND TIQUES_BASCULA.TIPO_PRODUCTOR = " & Fenix_Datos_GT.eTIQUES_BASCULA.PROVEEDOR & " AND TIQUES_BASCULA.NUMERO_PROVEEDOR = @NUMERO_PROVEEDOR" & _
                        " AND TIQUES_BASCULA.FECHA >= @FECHA_DESDE AND TIQUES_BASCULA.FECHA <= @FECHA_HASTA" & _
                        " ORDER BY TIQUES_BASCULA.FECHA, TIQUES_BASCULA.REGISTRO"


                    Using da As New SqlDataAdapter(sSQL, DB)
                        da.SelectCommand.Parameters.AddWithValue("@NUMERO_CUADRILLERO", txtNumero_cuadrillero.Text)
                        ' Subitem 1 of the checked item is the provider number used as the filter;
                        ' subitem 2 is the name printed in row 8.
                        da.SelectCommand.Parameters.AddWithValue("@NUMERO_PROVEEDOR", item.SubItems.Item(1).Text)
                        ' Dates are sent as eight-digit strings, year then month then day,
                        ' compared against TIQUES_BASCULA.FECHA.
                        da.SelectCommand.Parameters.AddWithValue("@FECHA_DESDE", Format(Date.Parse(txtFecha_desde.Text), "yyyyMMdd"))
                        da.SelectCommand.Parameters.AddWithValue("@FECHA_HASTA", Format(Date.Parse(txtFecha_hasta.Text), "yyyyMMdd"))
                        da.Fill(dt)
                    End Using
                End Using

                ' The header band is as wide as the column count the query returns, so its width
                ' follows whatever oTIQUES_BASCULA.SQL selects.
                With oSheet.Range(oSheet.Cells(FILA_ENCABEZADO, 1), oSheet.Cells(FILA_ENCABEZADO, dt.Columns.Count))
                    .VerticalAlignment = XlVAlign.xlVAlignTop
                    With .Borders(Microsoft.Office.Interop.Excel.XlBordersIndex.xlEdgeTop)
                        .LineStyle = XlLineStyle.xlContinuous
                        .ColorIndex = XlColorIndex.xlColorIndexAutomatic
                    End With
                    With .Borders(Microsoft.Office.Interop.Excel.XlBordersIndex.xlEdgeBottom)
                        .LineStyle = XlLineStyle.xlContinuous
                        .ColorIndex = XlColorIndex.xlColorIndexAutomatic
                    End With
                End With
                For X = 0 To dt.Columns.Count - 1
                    ' Column headers are the raw DataTable column names, written across row 9.
                    oSheet.Cells(FILA_ENCABEZADO, X + 1) = dt.Columns.Item(X).ColumnName

                Next
                '//datos
                For f = 0 To dt.Rows.Count - 1
                    For c = 0 To dt.Columns.Count - 1
                        ' Data starts in row 10: record f goes to row 10 + f and field c to column
                        ' c + 1, one cell at a time.
                        oSheet.Cells(FILA_ENCABEZADO + 1 + f, c + 1) = dt.Rows.Item(f).Item(c)
                    Next
                Next
                '//suma del PESO NETO2
                oSheet.Range(oSheet.Cells(FILA_ENCABEZADO + dt.Rows.Count + 1, dt.Columns("PESO_NETO2").Ordinal + 1), oSheet.Cells(FILA_ENCABEZADO + dt.Rows.Count + 1, dt.Columns("PESO_NETO2").Ordinal + 1)).FormulaR1C1 = "=SUM(R[-" & Math.Max(dt.Rows.Count, 1) & "]C:R[-1]C)"
                ' The totals row is FILA_ENCABEZADO + rows + 1. With 3 rows, data fills rows 10 to
                ' 12 and the total lands in row 13, where R[-3]C:R[-1]C sums rows 10 to 12. With
                ' no rows, Math.Max keeps the offset at 1, so the total in row 10 points at header
                ' row 9, whose text SUM ignores, giving 0. The result must contain a column named
                ' PESO_NETO2, or dt.Columns returns Nothing and Ordinal throws.
                oSheet.Range(oSheet.Cells(FILA_ENCABEZADO + dt.Rows.Count + 1, dt.Columns("PESO_NETO2").Ordinal + 1), oSheet.Cells(FILA_ENCABEZADO + dt.Rows.Count + 1, dt.Columns("PESO_NETO2").Ordinal + 1)).NumberFormat = "###,###,##0.00"

                '//suma del IMPORTE_TOTAL
                oSheet.Range(oSheet.Cells(FILA_ENCABEZADO + dt.Rows.Count + 1, dt.Columns("IMPORTE_TOTAL").Ordinal + 1), oSheet.Cells(FILA_ENCABEZADO + dt.Rows.Count + 1, dt.Columns("IMPORTE_TOTAL").Ordinal + 1)).FormulaR1C1 = "=SUM(R[-" & Math.Max(dt.Rows.Count, 1) & "]C:R[-1]C)"
                ' The same offset rule applies in the IMPORTE_TOTAL column, which the query must
                ' also return.
                oSheet.Range(oSheet.Cells(FILA_ENCABEZADO + dt.Rows.Count + 1, dt.Columns("IMPORTE_TOTAL").Ordinal + 1), oSheet.Cells(FILA_ENCABEZADO + dt.Rows.Count + 1, dt.Columns("IMPORTE_TOTAL").Ordinal + 1)).NumberFormat = "###,###,##0.00"
                '//borde del total
                With oSheet.Range(oSheet.Cells(FILA_ENCABEZADO + dt.Rows.Count, 1), oSheet.Cells(FILA_ENCABEZADO + dt.Rows.Count, dt.Columns.Count)).Borders(Microsoft.Office.Interop.Excel.XlBordersIndex.xlEdgeBottom)
                    ' This line sits under the last data row, separating it from the totals; with
                    ' no rows it falls on the header row, which already has a bottom edge.
                    .LineStyle = XlLineStyle.xlContinuous
                    .ColorIndex = XlColorIndex.xlColorIndexAutomatic
                End With
                ' AutoFit covers the header, data and totals rows across every sheet column, so
                ' the long title lines in rows 1 to 8 do not widen column A.
                oSheet.Range(oSheet.Cells(FILA_ENCABEZADO, 1), oSheet.Cells(FILA_ENCABEZADO + dt.Rows.Count + 1, oSheet.Columns.Count)).Columns.AutoFit()
            Next i


            ' The cursor is restored before saving, so it is already normal when a save error
            ' message appears.
            Me.Cursor = Cursors.Default

            Try
                ' The save uses the dialog's path; on any exception the message is shown,
                ' bResultado turns False and the file is not opened.
                oBooks.SaveAs(sNombreArchivo) 'ruta del documento a guardar
                bResultado = True
            Catch ex As Exception
                bResultado = False
                MessageBox.Show(ex.Message, "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try

            ' The workbook is closed and Excel quit whether or not the save succeeded.
            oBooks.Close()
            oExcel.Quit()
            oExcel = Nothing

            ' Process.Start hands the path to the shell, which opens it with the application
            ' associated with .XLSX.
            If bResultado = True Then Process.Start(sNombreArchivo)

            'Limpiando la barra de estado
            ProcesandoToolStripStatusLabel.Text = ""
        End If
    End Sub
    ''' <summary>
    ''' Follows Excel_por_proveedor step by step. It differs only in the list it reads, a title
    ''' naming the cuadrillero from txtNombre, and a query filtered by raw material code with no
    ''' TIPO_PRODUCTOR condition, so tickets of every producer type are included.
    ''' </summary>
    Private Sub Excel_por_materia_prima()
        Dim sFile As New SaveFileDialog
        ' No save dialog is shown until at least one raw material is checked.
        If lvMateriaPrima.CheckedItems.Count = 0 Then
            MessageBox.Show("Seleccione la materia prima.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return
        End If
        Dim bResultado As Boolean = True
        Dim sNombreArchivo As String = ""

        sNombreArchivo = "TIQUES BASCULA POR CUADRILLERO"

        sFile.Filter = "Archivo de Microsoft Excel (*.XLSX)|*.XLSX"
        sFile.DefaultExt = "XLSX"
        sFile.FileName = sNombreArchivo
        sFile.InitialDirectory = System.Environment.GetFolderPath(Environment.SpecialFolder.Personal)
        If sFile.ShowDialog <> System.Windows.Forms.DialogResult.Cancel Then
            sNombreArchivo = sFile.FileName
            ProcesandoToolStripStatusLabel.Text = "Procesando..."
            Me.Cursor = Cursors.WaitCursor

            Dim oExcel As New Microsoft.Office.Interop.Excel.Application
            Dim oBooks As Microsoft.Office.Interop.Excel.Workbook = oExcel.Workbooks.Add
            oExcel.DisplayAlerts = False

            Dim oSheet As Microsoft.Office.Interop.Excel.Worksheet


            ' Each checked raw material gets one sheet, in CheckedItems order, named by position.
            For i As Integer = 0 To lvMateriaPrima.CheckedItems.Count - 1

                Dim item As ListViewItem = lvMateriaPrima.CheckedItems.Item(i)


                ' Default sheets of the new workbook are reused before any new one is appended
                ' after sheet i.
                If oBooks.Worksheets.Count >= i + 1 Then
                    oSheet = oBooks.Worksheets(i + 1)
                Else
                    oSheet = oBooks.Worksheets.Add(After:=oBooks.Worksheets(i))
                End If
                oSheet.Name = (i + 1).ToString
                '//imprime el encabezado del cliente
                oSheet.Cells(1, 1) = oTABLA_CUITS.SELECT_NOMBRE(REGISTRO_CUIT)
                oSheet.Cells(2, 1) = oTABLA_CUITS.SELECT_DIRECCION_EMPRESA(REGISTRO_CUIT)
                oSheet.Cells(3, 1) = "'CUIT: " & oTABLA_CUITS.SELECT_CUIT(REGISTRO_CUIT)
                '//TITULO
                oSheet.Cells(5, 1) = "LISTADO DE TIQUES DE BASCULA POR CUADRILLERO : " & txtNombre.Text
                oSheet.Range(oSheet.Cells(5, 1), oSheet.Cells(5, 1)).Font.Underline = Microsoft.Office.Interop.Excel.XlUnderlineStyle.xlUnderlineStyleSingle
                '//rango
                oSheet.Cells(6, 1) = "DESDE: " & txtFecha_desde.Text & " - HASTA: " & txtFecha_hasta.Text
                oSheet.Range(oSheet.Cells(6, 1), oSheet.Cells(6, 1)).Font.Underline = Microsoft.Office.Interop.Excel.XlUnderlineStyle.xlUnderlineStyleSingle
                '//TITULO DEL FILTRO
                If TituloFiltroToolStripStatusLabel.Text.Trim <> "" Then oSheet.Cells(7, 1) = TituloFiltroToolStripStatusLabel.Text
                '//MATERIA PRIMA
                oSheet.Cells(8, 1) = "MATERIA PRIMA : " & item.SubItems.Item(2).Text

                '//encabezados
                Dim FILA_ENCABEZADO As Integer = 9
                Dim dt As New System.Data.DataTable
                Using DB As New SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                    ' Tickets are filtered by CODIGO_MATERIA_PRIMA, plus the same company,
                    ' not-cancelled, cuadrillero and date conditions and the same ordering as the
                    ' provider export.
                    Dim sSQL As String = oTIQUES_BASCULA.SQL & " WHERE TIQUES_BASCULA.REGISTRO_CUIT = " & REGISTRO_CUIT & " AND TIQUES_BASCULA.ANULADO = 0" & _
                        " AND TIQUES_BASCULA.NUMERO_CUADRILLERO = @NUMERO_CUADRILLERO AND TIQUES_BASCULA.CODIGO_MATERIA_PRIMA = @CODIGO_MATERIA_PRIMA" & _
                        " AND TIQUES_BASCULA.FECHA >= @FECHA_DESDE AND TIQUES_BASCULA.FECHA <= @FECHA_HASTA" & _
                        " ORDER BY TIQUES_BASCULA.FECHA, TIQUES_BASCULA.REGISTRO"


                    Using da As New SqlDataAdapter(sSQL, DB)
                        da.SelectCommand.Parameters.AddWithValue("@NUMERO_CUADRILLERO", txtNumero_cuadrillero.Text)
                        ' Subitem 1 of the checked item is the raw material code.
                        da.SelectCommand.Parameters.AddWithValue("@CODIGO_MATERIA_PRIMA", item.SubItems.Item(1).Text)
                        ' This Date.Parse cannot fail only because the click handler already
                        ' validated both date boxes.
                        da.SelectCommand.Parameters.AddWithValue("@FECHA_DESDE", Format(Date.Parse(txtFecha_desde.Text), "yyyyMMdd"))
                        da.SelectCommand.Parameters.AddWithValue("@FECHA_HASTA", Format(Date.Parse(txtFecha_hasta.Text), "yyyyMMdd"))
                        da.Fill(dt)
                    End Using
                End Using

                With oSheet.Range(oSheet.Cells(FILA_ENCABEZADO, 1), oSheet.Cells(FILA_ENCABEZADO, dt.Columns.Count))
                    .VerticalAlignment = XlVAlign.xlVAlignTop
                    With .Borders(Microsoft.Office.Interop.Excel.XlBordersIndex.xlEdgeTop)
                        .LineStyle = XlLineStyle.xlContinuous
                        .ColorIndex = XlColorIndex.xlColorIndexAutomatic
                    End With
                    With .Borders(Microsoft.Office.Interop.Excel.XlBordersIndex.xlEdgeBottom)
                        .LineStyle = XlLineStyle.xlContinuous
                        .ColorIndex = XlColorIndex.xlColorIndexAutomatic
                    End With
                End With
                For X = 0 To dt.Columns.Count - 1
                    oSheet.Cells(FILA_ENCABEZADO, X + 1) = dt.Columns.Item(X).ColumnName

                Next
                '//datos
                For f = 0 To dt.Rows.Count - 1
                    For c = 0 To dt.Columns.Count - 1
                        ' As in the provider export, record f lands in row 10 + f.
                        oSheet.Cells(FILA_ENCABEZADO + 1 + f, c + 1) = dt.Rows.Item(f).Item(c)
                    Next
                Next
                '//suma del PESO NETO2
                oSheet.Range(oSheet.Cells(FILA_ENCABEZADO + dt.Rows.Count + 1, dt.Columns("PESO_NETO2").Ordinal + 1), oSheet.Cells(FILA_ENCABEZADO + dt.Rows.Count + 1, dt.Columns("PESO_NETO2").Ordinal + 1)).FormulaR1C1 = "=SUM(R[-" & Math.Max(dt.Rows.Count, 1) & "]C:R[-1]C)"
                ' Totals follow the same rule: the row is 9 + rows + 1 and the sum covers the
                ' preceding max(rows, 1) cells. For example, 0 rows give a total of 0 in row 10,
                ' read from the header text.
                oSheet.Range(oSheet.Cells(FILA_ENCABEZADO + dt.Rows.Count + 1, dt.Columns("PESO_NETO2").Ordinal + 1), oSheet.Cells(FILA_ENCABEZADO + dt.Rows.Count + 1, dt.Columns("PESO_NETO2").Ordinal + 1)).NumberFormat = "###,###,##0.00"

                '//suma del IMPORTE_TOTAL
                oSheet.Range(oSheet.Cells(FILA_ENCABEZADO + dt.Rows.Count + 1, dt.Columns("IMPORTE_TOTAL").Ordinal + 1), oSheet.Cells(FILA_ENCABEZADO + dt.Rows.Count + 1, dt.Columns("IMPORTE_TOTAL").Ordinal + 1)).FormulaR1C1 = "=SUM(R[-" & Math.Max(dt.Rows.Count, 1) & "]C:R[-1]C)"
                oSheet.Range(oSheet.Cells(FILA_ENCABEZADO + dt.Rows.Count + 1, dt.Columns("IMPORTE_TOTAL").Ordinal + 1), oSheet.Cells(FILA_ENCABEZADO + dt.Rows.Count + 1, dt.Columns("IMPORTE_TOTAL").Ordinal + 1)).NumberFormat = "###,###,##0.00"
                '//borde del total
                With oSheet.Range(oSheet.Cells(FILA_ENCABEZADO + dt.Rows.Count, 1), oSheet.Cells(FILA_ENCABEZADO + dt.Rows.Count, dt.Columns.Count)).Borders(Microsoft.Office.Interop.Excel.XlBordersIndex.xlEdgeBottom)
                    .LineStyle = XlLineStyle.xlContinuous
                    .ColorIndex = XlColorIndex.xlColorIndexAutomatic
                End With
                ' Widths are fitted from the header row through the totals row only.
                oSheet.Range(oSheet.Cells(FILA_ENCABEZADO, 1), oSheet.Cells(FILA_ENCABEZADO + dt.Rows.Count + 1, oSheet.Columns.Count)).Columns.AutoFit()
            Next i


            Me.Cursor = Cursors.Default

            Try
                ' On failure the error is shown and the workbook is still closed below without
                ' being opened.
                oBooks.SaveAs(sNombreArchivo) 'ruta del documento a guardar
                bResultado = True
            Catch ex As Exception
                bResultado = False
                MessageBox.Show(ex.Message, "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try

            oBooks.Close()
            oExcel.Quit()
            oExcel = Nothing

            ' The file is opened only after a successful SaveAs, through the shell's .XLSX
            ' association.
            If bResultado = True Then Process.Start(sNombreArchivo)

            'Limpiando la barra de estado
            ProcesandoToolStripStatusLabel.Text = ""
        End If
    End Sub

End Class

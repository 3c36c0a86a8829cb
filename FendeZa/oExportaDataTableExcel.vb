' Writes DataTable contents into new Excel workbooks through Office automation, saves them to a
' given path and can open the saved file afterwards. Every sheet gets the same layout: three
' company header rows read from Fenix_Datos_GT for the current mDB.REGISTRO_CUIT, underlined
' titles in rows 5 and 6, column names in row 9, data from row 10, two-decimal formatting on
' numeric columns and an optional SUM totals row just below the data. Exportar fills a single
' sheet. ExportarMaestroDetalle fills the first sheet with a master table and then hands one sheet
' per master row to ExportarDetalle, which lays out the matching detail rows but leaves saving and
' closing to its caller. Each public method starts its own Excel instance and quits it after
' trying to save.
Imports System.Data
Imports System.Windows.Forms
Imports Microsoft.Office.Interop

''' <summary>
''' Holds only shared methods and no fields; each call works on its own local Excel application,
''' workbook and sheet objects.
''' </summary>
Public Class oExportaDataTableExcel



    ''' <summary>
    ''' Exports one table to the first sheet of a new workbook saved as ArchivoXLSX. A failed save
    ''' is reported in a message box rather than thrown. The file is opened afterwards only when
    ''' abrir is True and the save succeeded.
    ''' </summary>
    Public Shared Sub Exportar(ByVal dtRegistros As DataTable, ByVal ArchivoXLSX As String, ByVal abrir As Boolean, ByVal Titulo1 As String, ByVal Titulo2 As String, ByVal agregar_fila_totales As Boolean, Optional ByVal Titulo3 As String = "")


        'genera el libro 
        Dim OK As Boolean = True
        ' A separate Excel process is started for every call and is quit after the save attempt,
        ' whether or not the save succeeded.
        Dim oExcel As New Excel.Application
        Dim oBook As Excel.Workbook
        oBook = oExcel.Workbooks.Add
        ' With alerts off, Excel does not stop on confirmation prompts, such as replacing an
        ' existing file in SaveAs or discarding changes in Close.
        oExcel.DisplayAlerts = False
        Dim oSheet As Excel.Worksheet

        oSheet = oBook.Sheets(1)
        ' The three header rows come from the record selected by
        ' Fenix_Datos_GT.mDB.REGISTRO_CUIT, so that must be set before exporting.
        oSheet.Cells(1, 1) = Fenix_Datos_GT.oTABLA_CUITS.SELECT_NOMBRE(Fenix_Datos_GT.mDB.REGISTRO_CUIT)
        oSheet.Cells(2, 1) = Fenix_Datos_GT.oTABLA_CUITS.SELECT_CALLE(Fenix_Datos_GT.mDB.REGISTRO_CUIT) & " - " & Fenix_Datos_GT.oTABLA_CUITS.SELECT_LOCALIDAD(Fenix_Datos_GT.mDB.REGISTRO_CUIT) & " - " & Fenix_Datos_GT.oTIPOS_PROVINCIA.SELECT_NOMBRE(Fenix_Datos_GT.oTABLA_CUITS.SELECT_CODIGO_PROVINCIA(Fenix_Datos_GT.mDB.REGISTRO_CUIT))
        ' The leading apostrophe makes Excel keep the cell as text. The apostrophe itself is not
        ' shown in the cell.
        oSheet.Cells(3, 1) = "'CUIT: " & Fenix_Datos_GT.oTABLA_CUITS.SELECT_CUIT(Fenix_Datos_GT.mDB.REGISTRO_CUIT)
        oSheet.Cells(5, 1) = Titulo1
        CType(oSheet.Range(oSheet.Cells(5, 1), oSheet.Cells(5, 1)), Excel.Range).Font.Underline = Excel.XlUnderlineStyle.xlUnderlineStyleSingle
        oSheet.Cells(6, 1) = Titulo2
        CType(oSheet.Range(oSheet.Cells(6, 1), oSheet.Cells(6, 1)), Excel.Range).Font.Underline = Excel.XlUnderlineStyle.xlUnderlineStyleSingle
        ' Parsed as (Titulo3 = "") = False, so row 7 is written only when a non-empty Titulo3 is
        ' passed; otherwise it stays blank.
        If Titulo3 = "" = False Then oSheet.Cells(7, 1) = Titulo3

        ' Row 9 holds the column names and the data starts at row 10. The formatting, totals,
        ' border and AutoFit ranges below are all computed from this value and the row count, so
        ' changing it moves the whole table together.
        Dim FilaColumnasNombres As Integer = 9
        For c As Integer = 0 To dtRegistros.Columns.Count - 1
            oSheet.Cells(FilaColumnasNombres, c + 1) = dtRegistros.Columns(c).ColumnName
        Next

        Dim oRange As Excel.Range

        ' The header range runs from column 1 to the column count, so the top and bottom borders
        ' drawn below span exactly the exported columns.
        oRange = oSheet.Range(oSheet.Cells(FilaColumnasNombres, 1), oSheet.Cells(FilaColumnasNombres, dtRegistros.Columns.Count))
        oRange.VerticalAlignment = Excel.XlVAlign.xlVAlignTop

        With oRange.Borders(Excel.XlBordersIndex.xlEdgeTop)
            .LineStyle = Excel.XlLineStyle.xlContinuous
            .ColorIndex = Excel.XlColorIndex.xlColorIndexAutomatic
        End With
        With oRange.Borders(Excel.XlBordersIndex.xlEdgeBottom)
            .LineStyle = Excel.XlLineStyle.xlContinuous
            .ColorIndex = Excel.XlColorIndex.xlColorIndexAutomatic
        End With

        ' DataTable indexes start at 0 and Excel cells at 1, hence the offsets: r = 0, c = 0 lands
        ' in Cells(10, 1).
        For r As Integer = 0 To dtRegistros.Rows.Count - 1
            For c As Integer = 0 To dtRegistros.Columns.Count - 1
                oSheet.Cells(FilaColumnasNombres + 1 + r, c + 1) = dtRegistros.Rows(r)(c)
            Next
        Next

        'damos formato a las columnas numericas
        For c As Integer = 0 To dtRegistros.Columns.Count - 1
            If dtRegistros.Columns(c).DataType Is GetType(Decimal) Then
                ' The range runs one row past the data so that the totals cell, when it is added,
                ' is already formatted and right-aligned. In this method only Decimal columns are
                ' matched here.
                Dim ocolrangeaux As Excel.Range = oSheet.Range(oSheet.Cells(FilaColumnasNombres + 1, c + 1), oSheet.Cells(FilaColumnasNombres + dtRegistros.Rows.Count + 1, c + 1))
                ocolrangeaux.NumberFormat = "#,###,###,##0.00"
                ocolrangeaux.HorizontalAlignment = Excel.XlHAlign.xlHAlignRight
            End If
        Next

        'agregamos la fila totales
        ' With no rows the SUM would point at the totals cell itself (a circular reference), so it is left out.
        If agregar_fila_totales = True AndAlso dtRegistros.Rows.Count > 0 Then
            For c As Integer = 0 To dtRegistros.Columns.Count - 1
                If dtRegistros.Columns(c).DataType = GetType(Decimal) Or dtRegistros.Columns(c).DataType = GetType(Double) Then
                    ' R1C1 offsets are relative to the totals cell. For example, with 3 data rows
                    ' the total goes to row 13, and R[-3]C:R[-1]C sums rows 10 to 12 of the same
                    ' column. Columns of any other type leave their totals cell empty.
                    oSheet.Range(oSheet.Cells(FilaColumnasNombres + dtRegistros.Rows.Count + 1, c + 1), oSheet.Cells(FilaColumnasNombres + dtRegistros.Rows.Count + 1, c + 1)).FormulaR1C1 = "=SUM(R[-" & dtRegistros.Rows.Count & "]C:R[-1]C)"
                    oSheet.Range(oSheet.Cells(FilaColumnasNombres + dtRegistros.Rows.Count + 1, c + 1), oSheet.Cells(FilaColumnasNombres + dtRegistros.Rows.Count + 1, c + 1)).NumberFormat = "#,###,###,##0.00"
                End If
            Next
        End If
        ' With totals, one line is drawn under the last data row and another under the totals row;
        ' without totals, only the last data row is underlined. With no data rows, the "last data
        ' row" is row 9, the header row itself.
        If agregar_fila_totales = True Then
            With oSheet.Range(oSheet.Cells(FilaColumnasNombres + dtRegistros.Rows.Count, 1), oSheet.Cells(FilaColumnasNombres + dtRegistros.Rows.Count, dtRegistros.Columns.Count)).Borders(Excel.XlBordersIndex.xlEdgeBottom)
                .LineStyle = Excel.XlLineStyle.xlContinuous
                .ColorIndex = Excel.XlColorIndex.xlColorIndexAutomatic
            End With
            With oSheet.Range(oSheet.Cells(FilaColumnasNombres + dtRegistros.Rows.Count + 1, 1), oSheet.Cells(FilaColumnasNombres + dtRegistros.Rows.Count + 1, dtRegistros.Columns.Count)).Borders(Excel.XlBordersIndex.xlEdgeBottom)
                .LineStyle = Excel.XlLineStyle.xlContinuous
                .ColorIndex = Excel.XlColorIndex.xlColorIndexAutomatic
            End With
        Else
            With oSheet.Range(oSheet.Cells(FilaColumnasNombres + dtRegistros.Rows.Count, 1), oSheet.Cells(FilaColumnasNombres + dtRegistros.Rows.Count, dtRegistros.Columns.Count)).Borders(Excel.XlBordersIndex.xlEdgeBottom)
                .LineStyle = Excel.XlLineStyle.xlContinuous
                .ColorIndex = Excel.XlColorIndex.xlColorIndexAutomatic
            End With
        End If


        ' AutoFit starts at row 9, so the long texts in column A of rows 1 to 7 do not widen that
        ' column. The range covers every sheet column down to the totals row.
        oSheet.Range(oSheet.Cells(FilaColumnasNombres, 1), oSheet.Cells(FilaColumnasNombres + dtRegistros.Rows.Count + 1, oSheet.Columns.Count)).Columns.AutoFit()
        ' Any exception from SaveAs is shown to the user instead of propagating, and OK then stops
        ' the file from being opened.
        Try
            oBook.SaveAs(ArchivoXLSX)
            OK = True

        Catch ex As Exception
            OK = False
            MessageBox.Show(ex.Message, "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        ' Close runs even after a failed save, and because alerts are off it discards the unsaved
        ' workbook without asking.
        oBook.Close()
        oExcel.Quit()
        oExcel = Nothing

        ' Process.Start with a file path opens the file with the program registered for its
        ' extension.
        If abrir = True And OK = True Then
            System.Diagnostics.Process.Start(ArchivoXLSX)
        End If

    End Sub


    ''' <summary>
    ''' Builds a master/detail workbook. The master table goes on the first sheet under the title
    ''' "MAESTRO". Then each master row gets a sheet of its own, holding the dtDetalles rows whose
    ''' Campo_de_grupo value equals that row's value, so Campo_de_grupo must be a column in both
    ''' tables. Saving, error reporting and opening work as in Exportar.
    ''' </summary>
    Public Shared Sub ExportarMaestroDetalle(ByVal dtMaestro As DataTable, ByVal dtDetalles As DataTable, ByVal Campo_de_grupo As String, ByVal ArchivoXLSX As String, ByVal Titulo1 As String, ByVal agregar_fila_totales_maestro As Boolean, agregar_fila_totales_detalles As Boolean, ByVal abrir As Boolean, Optional ByVal Titulo3 As String = "")

        'genera el libro para hacer el MAESTRO
        Dim OK As Boolean = True
        Dim oExcel As New Excel.Application
        Dim oBook As Excel.Workbook
        oBook = oExcel.Workbooks.Add
        oExcel.DisplayAlerts = False
        Dim oSheet As Excel.Worksheet

        oSheet = oBook.Sheets(1)
        oSheet.Cells(1, 1) = Fenix_Datos_GT.oTABLA_CUITS.SELECT_NOMBRE(Fenix_Datos_GT.mDB.REGISTRO_CUIT)
        oSheet.Cells(2, 1) = Fenix_Datos_GT.oTABLA_CUITS.SELECT_CALLE(Fenix_Datos_GT.mDB.REGISTRO_CUIT) & " - " & Fenix_Datos_GT.oTABLA_CUITS.SELECT_LOCALIDAD(Fenix_Datos_GT.mDB.REGISTRO_CUIT) & " - " & Fenix_Datos_GT.oTIPOS_PROVINCIA.SELECT_NOMBRE(Fenix_Datos_GT.oTABLA_CUITS.SELECT_CODIGO_PROVINCIA(Fenix_Datos_GT.mDB.REGISTRO_CUIT))
        oSheet.Cells(3, 1) = "'CUIT: " & Fenix_Datos_GT.oTABLA_CUITS.SELECT_CUIT(Fenix_Datos_GT.mDB.REGISTRO_CUIT)
        oSheet.Cells(5, 1) = Titulo1
        CType(oSheet.Range(oSheet.Cells(5, 1), oSheet.Cells(5, 1)), Excel.Range).Font.Underline = Excel.XlUnderlineStyle.xlUnderlineStyleSingle
        oSheet.Cells(6, 1) = "MAESTRO"
        CType(oSheet.Range(oSheet.Cells(6, 1), oSheet.Cells(6, 1)), Excel.Range).Font.Underline = Excel.XlUnderlineStyle.xlUnderlineStyleSingle
        If Titulo3 = "" = False Then oSheet.Cells(7, 1) = Titulo3

        Dim FilaColumnasNombres As Integer = 9
        For c As Integer = 0 To dtMaestro.Columns.Count - 1
            oSheet.Cells(FilaColumnasNombres, c + 1) = dtMaestro.Columns(c).ColumnName
        Next

        Dim oRange As Excel.Range

        oRange = oSheet.Range(oSheet.Cells(FilaColumnasNombres, 1), oSheet.Cells(FilaColumnasNombres, dtMaestro.Columns.Count))
        oRange.VerticalAlignment = Excel.XlVAlign.xlVAlignTop

        With oRange.Borders(Excel.XlBordersIndex.xlEdgeTop)
            .LineStyle = Excel.XlLineStyle.xlContinuous
            .ColorIndex = Excel.XlColorIndex.xlColorIndexAutomatic
        End With
        With oRange.Borders(Excel.XlBordersIndex.xlEdgeBottom)
            .LineStyle = Excel.XlLineStyle.xlContinuous
            .ColorIndex = Excel.XlColorIndex.xlColorIndexAutomatic
        End With


        For r As Integer = 0 To dtMaestro.Rows.Count - 1
            For c As Integer = 0 To dtMaestro.Columns.Count - 1
                oSheet.Cells(FilaColumnasNombres + 1 + r, c + 1) = dtMaestro.Rows(r)(c)
            Next
        Next

        'damos formato a las columnas numericas
        For c As Integer = 0 To dtMaestro.Columns.Count - 1
            ' Here both Decimal and Double columns get the number format and right alignment,
            ' including the cell reserved for totals.
            If dtMaestro.Columns(c).DataType Is GetType(Decimal) Or dtMaestro.Columns(c).DataType = GetType(Double) Then
                Dim ocolrangeaux As Excel.Range = oSheet.Range(oSheet.Cells(FilaColumnasNombres + 1, c + 1), oSheet.Cells(FilaColumnasNombres + dtMaestro.Rows.Count + 1, c + 1))
                ocolrangeaux.NumberFormat = "#,###,###,##0.00"
                ocolrangeaux.HorizontalAlignment = Excel.XlHAlign.xlHAlignRight
            End If
        Next

        'agregamos la fila totales
        ' With no rows the SUM would point at the totals cell itself (a circular reference), so it is left out.
        If agregar_fila_totales_maestro = True AndAlso dtMaestro.Rows.Count > 0 Then
            For c As Integer = 0 To dtMaestro.Columns.Count - 1
                If dtMaestro.Columns(c).DataType = GetType(Decimal) Or dtMaestro.Columns(c).DataType = GetType(Double) Then
                    ' Same relative SUM as in Exportar: with 4 master rows the total sits in row
                    ' 14 and covers rows 10 to 13.
                    oSheet.Range(oSheet.Cells(FilaColumnasNombres + dtMaestro.Rows.Count + 1, c + 1), oSheet.Cells(FilaColumnasNombres + dtMaestro.Rows.Count + 1, c + 1)).FormulaR1C1 = "=SUM(R[-" & dtMaestro.Rows.Count & "]C:R[-1]C)"
                    oSheet.Range(oSheet.Cells(FilaColumnasNombres + dtMaestro.Rows.Count + 1, c + 1), oSheet.Cells(FilaColumnasNombres + dtMaestro.Rows.Count + 1, c + 1)).NumberFormat = "#,###,###,##0.00"
                End If
            Next
        End If
        If agregar_fila_totales_maestro = True Then
            With oSheet.Range(oSheet.Cells(FilaColumnasNombres + dtMaestro.Rows.Count, 1), oSheet.Cells(FilaColumnasNombres + dtMaestro.Rows.Count, dtMaestro.Columns.Count)).Borders(Excel.XlBordersIndex.xlEdgeBottom)
                .LineStyle = Excel.XlLineStyle.xlContinuous
                .ColorIndex = Excel.XlColorIndex.xlColorIndexAutomatic
            End With
            With oSheet.Range(oSheet.Cells(FilaColumnasNombres + dtMaestro.Rows.Count + 1, 1), oSheet.Cells(FilaColumnasNombres + dtMaestro.Rows.Count + 1, dtMaestro.Columns.Count)).Borders(Excel.XlBordersIndex.xlEdgeBottom)
                .LineStyle = Excel.XlLineStyle.xlContinuous
                .ColorIndex = Excel.XlColorIndex.xlColorIndexAutomatic
            End With
        Else
            With oSheet.Range(oSheet.Cells(FilaColumnasNombres + dtMaestro.Rows.Count, 1), oSheet.Cells(FilaColumnasNombres + dtMaestro.Rows.Count, dtMaestro.Columns.Count)).Borders(Excel.XlBordersIndex.xlEdgeBottom)
                .LineStyle = Excel.XlLineStyle.xlContinuous
                .ColorIndex = Excel.XlColorIndex.xlColorIndexAutomatic
            End With
        End If

        ' The master sheet is fitted now because oSheet is reassigned to each detail sheet in the
        ' loop below.
        oSheet.Range(oSheet.Cells(FilaColumnasNombres, 1), oSheet.Cells(FilaColumnasNombres + dtMaestro.Rows.Count + 1, oSheet.Columns.Count)).Columns.AutoFit()

        'ahora agregamos las hojas de aplicacion
        For r As Integer = 0 To dtMaestro.Rows.Count - 1
            ' Sheets already in the new workbook are reused before new ones are added. For
            ' example, with 3 sheets at the start: r = 0 takes sheet 2, r = 1 takes sheet 3, and r
            ' = 2 fails 3 < 3, so a sheet is added after sheet 3 and becomes sheet 4. Detail
            ' sheets follow master rows in order either way.
            If r + 1 < oBook.Worksheets.Count Then
                oSheet = oBook.Sheets(r + 2)
            Else
                oSheet = oBook.Worksheets.Add(After:=oBook.Worksheets(r + 1))
            End If

            ' A fresh view for each master row, so each filter applies to the full detail table
            ' rather than to an earlier selection.
            Dim datad As New DataView(dtDetalles)
            ' The filter is the text "field = value" built from the master row's value with
            ' ToString; for example, Campo_de_grupo "ID" and a value of 7 give "ID = 7". ToTable
            ' copies the matching rows, with all detail columns, into a new table.
            datad.RowFilter = Campo_de_grupo & " = " & dtMaestro.Rows(r)(Campo_de_grupo).ToString
            ' Row 6 of the detail sheet reads "field: value", for example "ID: 7". Titulo3 is not
            ' passed on, so detail sheets have no row 7 title.
            ExportarDetalle(oSheet, datad.ToTable, Titulo1, Campo_de_grupo & ": " & dtMaestro.Rows(r)(Campo_de_grupo).ToString, agregar_fila_totales_detalles)
        Next


        ' All detail sheets are in place before this single save, so a failure here loses the
        ' whole workbook, master sheet included.
        Try
            oBook.SaveAs(ArchivoXLSX)
            OK = True
        Catch ex As Exception
            OK = False
            MessageBox.Show(ex.Message, "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        oBook.Close()
        oExcel.Quit()
        oExcel = Nothing

        If abrir = True And OK = True Then
            System.Diagnostics.Process.Start(ArchivoXLSX)
        End If

    End Sub
    ''' <summary>
    ''' Lays out one detail table on a sheet supplied by the caller, using the same header, title,
    ''' formatting and totals rules as Exportar but without a third title. It creates, saves and
    ''' closes nothing; the workbook and Excel instance belong to ExportarMaestroDetalle.
    ''' </summary>
    Private Shared Sub ExportarDetalle(ByVal oSheet As Excel.Worksheet, ByVal dtDetalles As DataTable, ByVal Titulo1 As String, ByVal Titulo2 As String, ByVal agregar_fila_totales As Boolean)

        oSheet.Cells(1, 1) = Fenix_Datos_GT.oTABLA_CUITS.SELECT_NOMBRE(Fenix_Datos_GT.mDB.REGISTRO_CUIT)
        oSheet.Cells(2, 1) = Fenix_Datos_GT.oTABLA_CUITS.SELECT_CALLE(Fenix_Datos_GT.mDB.REGISTRO_CUIT) & " - " & Fenix_Datos_GT.oTABLA_CUITS.SELECT_LOCALIDAD(Fenix_Datos_GT.mDB.REGISTRO_CUIT) & " - " & Fenix_Datos_GT.oTIPOS_PROVINCIA.SELECT_NOMBRE(Fenix_Datos_GT.oTABLA_CUITS.SELECT_CODIGO_PROVINCIA(Fenix_Datos_GT.mDB.REGISTRO_CUIT))
        oSheet.Cells(3, 1) = "'CUIT: " & Fenix_Datos_GT.oTABLA_CUITS.SELECT_CUIT(Fenix_Datos_GT.mDB.REGISTRO_CUIT)
        oSheet.Cells(5, 1) = Titulo1
        CType(oSheet.Range(oSheet.Cells(5, 1), oSheet.Cells(5, 1)), Excel.Range).Font.Underline = Excel.XlUnderlineStyle.xlUnderlineStyleSingle
        oSheet.Cells(6, 1) = Titulo2
        CType(oSheet.Range(oSheet.Cells(6, 1), oSheet.Cells(6, 1)), Excel.Range).Font.Underline = Excel.XlUnderlineStyle.xlUnderlineStyleSingle

        ' The same fixed layout as the master sheet: column names in row 9, detail rows from row
        ' 10.
        Dim FilaColumnasNombres As Integer = 9
        For c As Integer = 0 To dtDetalles.Columns.Count - 1
            oSheet.Cells(FilaColumnasNombres, c + 1) = dtDetalles.Columns(c).ColumnName
        Next

        Dim oRange As Excel.Range

        oRange = oSheet.Range(oSheet.Cells(FilaColumnasNombres, 1), oSheet.Cells(FilaColumnasNombres, dtDetalles.Columns.Count))
        oRange.VerticalAlignment = Excel.XlVAlign.xlVAlignTop

        With oRange.Borders(Excel.XlBordersIndex.xlEdgeTop)
            .LineStyle = Excel.XlLineStyle.xlContinuous
            .ColorIndex = Excel.XlColorIndex.xlColorIndexAutomatic
        End With
        With oRange.Borders(Excel.XlBordersIndex.xlEdgeBottom)
            .LineStyle = Excel.XlLineStyle.xlContinuous
            .ColorIndex = Excel.XlColorIndex.xlColorIndexAutomatic
        End With

        For r As Integer = 0 To dtDetalles.Rows.Count - 1
            For c As Integer = 0 To dtDetalles.Columns.Count - 1
                ' An empty filtered table writes no rows; only the headers and the row 9 borders
                ' are left.
                oSheet.Cells(FilaColumnasNombres + 1 + r, c + 1) = dtDetalles.Rows(r)(c)
            Next
        Next

        'damos formato a las columnas numericas
        For c As Integer = 0 To dtDetalles.Columns.Count - 1
            If dtDetalles.Columns(c).DataType Is GetType(Decimal) Or dtDetalles.Columns(c).DataType = GetType(Double) Then
                ' Formatting reaches one row past the data so that the totals cell matches the
                ' column above it.
                Dim ocolrangeaux As Excel.Range = oSheet.Range(oSheet.Cells(FilaColumnasNombres + 1, c + 1), oSheet.Cells(FilaColumnasNombres + dtDetalles.Rows.Count + 1, c + 1))
                ocolrangeaux.NumberFormat = "#,###,###,##0.00"
                ocolrangeaux.HorizontalAlignment = Excel.XlHAlign.xlHAlignRight
            End If
        Next

        'agregamos la fila totales
        ' With no rows the SUM would point at the totals cell itself (a circular reference), so it is left out.
        If agregar_fila_totales = True AndAlso dtDetalles.Rows.Count > 0 Then
            For c As Integer = 0 To dtDetalles.Columns.Count - 1
                If dtDetalles.Columns(c).DataType = GetType(Decimal) Or dtDetalles.Columns(c).DataType = GetType(Double) Then
                    ' The SUM covers exactly this sheet's rows. For example, 2 detail rows put the
                    ' total in row 12 over rows 10 and 11.
                    oSheet.Range(oSheet.Cells(FilaColumnasNombres + dtDetalles.Rows.Count + 1, c + 1), oSheet.Cells(FilaColumnasNombres + dtDetalles.Rows.Count + 1, c + 1)).FormulaR1C1 = "=SUM(R[-" & dtDetalles.Rows.Count & "]C:R[-1]C)"
                    oSheet.Range(oSheet.Cells(FilaColumnasNombres + dtDetalles.Rows.Count + 1, c + 1), oSheet.Cells(FilaColumnasNombres + dtDetalles.Rows.Count + 1, c + 1)).NumberFormat = "#,###,###,##0.00"
                End If
            Next
        End If

        ' The border rules match Exportar: with totals, lines under the last data row and under
        ' the totals row; without totals, only under the last data row.
        If agregar_fila_totales = True Then
            With oSheet.Range(oSheet.Cells(FilaColumnasNombres + dtDetalles.Rows.Count, 1), oSheet.Cells(FilaColumnasNombres + dtDetalles.Rows.Count, dtDetalles.Columns.Count)).Borders(Excel.XlBordersIndex.xlEdgeBottom)
                .LineStyle = Excel.XlLineStyle.xlContinuous
                .ColorIndex = Excel.XlColorIndex.xlColorIndexAutomatic
            End With
            With oSheet.Range(oSheet.Cells(FilaColumnasNombres + dtDetalles.Rows.Count + 1, 1), oSheet.Cells(FilaColumnasNombres + dtDetalles.Rows.Count + 1, dtDetalles.Columns.Count)).Borders(Excel.XlBordersIndex.xlEdgeBottom)
                .LineStyle = Excel.XlLineStyle.xlContinuous
                .ColorIndex = Excel.XlColorIndex.xlColorIndexAutomatic
            End With
        Else
            With oSheet.Range(oSheet.Cells(FilaColumnasNombres + dtDetalles.Rows.Count, 1), oSheet.Cells(FilaColumnasNombres + dtDetalles.Rows.Count, dtDetalles.Columns.Count)).Borders(Excel.XlBordersIndex.xlEdgeBottom)
                .LineStyle = Excel.XlLineStyle.xlContinuous
                .ColorIndex = Excel.XlColorIndex.xlColorIndexAutomatic
            End With
        End If

        ' Fitting starts at row 9 so that the header and title texts in column A do not set that
        ' column's width.
        oSheet.Range(oSheet.Cells(FilaColumnasNombres, 1), oSheet.Cells(FilaColumnasNombres + dtDetalles.Rows.Count + 1, oSheet.Columns.Count)).Columns.AutoFit()
    End Sub


End Class

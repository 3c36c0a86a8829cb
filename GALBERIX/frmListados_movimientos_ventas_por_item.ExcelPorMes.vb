' Exports the sales of the month selected in lvPorMes to an Excel workbook through Office interop,
' with one worksheet per item code sold in that month. It first queries the distinct codes from
' the view text returned by SQL_VISTA. For each code it fills a sheet with a company header,
' column titles, detail rows and optional totals. The columns come from the definitions in
' dtEncabezadoXLSX, read through its campo, leyenda, formato, alineado and totaliza fields. After
' the loop the workbook is saved to the path chosen in SaveDlg, Excel is quit, and the file is
' opened only if the save succeeded.
Imports Fenix_Datos_GT

Partial Public Class frmListados_movimientos_ventas_por_item
    Inherits System.Windows.Forms.Form

#Region "EXCEL"

    Private Sub ExcelPorMes()
        Dim sArchivo As String
        Dim bRet As Boolean

        ' A selected row is required because its SubItems(1) text supplies the month used for
        ' every @MES parameter, the sheet header and the queries below.
        If lvPorMes.SelectedItems.Count = 0 Then Fenix_Mensajes_Pantalla.oMessageBox.MostrarError("Seleccion una grupo.", "LISTADOS > MOVIMIENTOS > LISTADO VENTAS POR ITEM", "", Nothing) : lvPorMes.Focus() : Exit Sub

        bRet = True
        sArchivo = ""
        sArchivo = "VENTAS POR ITEMS DE VENTA"

        'seteo los filtros del cuadro de dialogo
        SaveDlg.Filter = "Archivo de Microsoft Excel (*.XLSX)|*.XLSX"
        SaveDlg.DefaultExt = "XLSX"
        SaveDlg.FileName = sArchivo
        SaveDlg.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Personal)

        'Muestro el cuadro de dialogo y testeo si el usuario cancela, si es asi, salgo
        'de la rutina y abandono la impresion
        If SaveDlg.ShowDialog() = Windows.Forms.DialogResult.Cancel Then Exit Sub

        sArchivo = SaveDlg.FileName
        ProcesandoToolStripStatusLabel.Text = "Procesando..."
        Cursor = System.Windows.Forms.Cursors.WaitCursor

        ' Excel is started here; the Finally further down quits it whether the sheet filling and
        ' saving succeed or throw.
        Dim oExcel As New Microsoft.Office.Interop.Excel.Application
        Dim oBook As Microsoft.Office.Interop.Excel.Workbook
        Dim oSheet As Microsoft.Office.Interop.Excel.Worksheet

        Try
        oBook = oExcel.Workbooks.Add

        ' With alerts off, SaveAs overwrites an existing file of the same name without Excel
        ' prompting the user.
        oExcel.DisplayAlerts = False 'Desactiva alertas de sobre-escritura

        'DETALLE

        Dim dtCODIGOS As New DataTable
        Using oConn As New SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            oConn.Open()
            ' The GROUP BY yields one row per distinct code, description and unit combination,
            ' ordered by code, and each such row becomes its own sheet.
            Dim sSQL As String = "SELECT CODIGO, DESCRIPCION_ITEM_VENTA, UNIDAD_MEDIDA FROM (" & SQL_VISTA() & ") AS SQL_REGISTROS WHERE MES = @MES GROUP BY CODIGO, DESCRIPCION_ITEM_VENTA, UNIDAD_MEDIDA ORDER BY CODIGO"

            Using oAdapter As New SqlClient.SqlDataAdapter(sSQL, oConn)
                oAdapter.SelectCommand.Parameters.AddWithValue("@MES", lvPorMes.SelectedItems(0).SubItems(1).Text)
                oAdapter.Fill(dtCODIGOS)
            End Using
        End Using

        Dim iIndiceFilaInicial As Integer

        ' When the month has no codes the loop does not run and the workbook is saved with only
        ' the sheets Excel created for it.
        For iIndice As Integer = 0 To dtCODIGOS.Rows.Count - 1
            Dim oRowCodigo As DataRow = dtCODIGOS.Rows(iIndice)

            ''A PARTIR DE LA SEGUNDA HOJA, ANEXO
            If oBook.Worksheets.Count >= (iIndice + 1) Then
                oSheet = oBook.Worksheets(iIndice + 1)
            Else
                oSheet = oBook.Worksheets.Add(, oBook.Worksheets(iIndice), , )
            End If

            ' Sheets are named by position, 1, 2, 3 and so on, not by item code.
            oSheet.Name = (iIndice + 1).ToString()
            'ENCABEZADO 
            oSheet.Cells(1, 1) = oTABLA_CUITS.SELECT_NOMBRE(REGISTRO_CUIT)
            oSheet.Cells(2, 1) = oTABLA_CUITS.SELECT_CALLE(REGISTRO_CUIT) & " - " & oTABLA_CUITS.SELECT_LOCALIDAD(REGISTRO_CUIT) & " - " & oTIPOS_PROVINCIA.SELECT_NOMBRE(oTABLA_CUITS.SELECT_CODIGO_PROVINCIA(REGISTRO_CUIT))
            ' The leading apostrophe makes Excel store the CUIT as text instead of converting it
            ' to a number.
            oSheet.Cells(3, 1) = "'CUIT: " & oTABLA_CUITS.SELECT_CUIT(REGISTRO_CUIT)

            oSheet.Cells(5, 1) = "LISTADO DE VENTAS POR ITEM DE VENTA"
            oSheet.Range(oSheet.Cells(5, 1), oSheet.Cells(5, 1)).Font.Underline = Microsoft.Office.Interop.Excel.XlUnderlineStyle.xlUnderlineStyleSingle
            oSheet.Cells(6, 1) = "MES : " & lvPorMes.SelectedItems(0).SubItems(1).Text
            oSheet.Cells(7, 1) = "CODIGO: " & oRowCodigo("CODIGO").ToString() & " - " & oRowCodigo("DESCRIPCION_ITEM_VENTA").ToString()
            oSheet.Cells(8, 1) = "DESDE: " & txtFecha_desde.Text & " - HASTA: " & txtFecha_hasta.Text
            If TituloFiltroToolStripStatusLabel.Text.Trim() <> "" Then
                oSheet.Cells(9, 1) = TituloFiltroToolStripStatusLabel.Text
            End If

            ' Titles go on row 10, detail rows start on row 11, and the total row follows directly
            ' after the last detail row.
            iIndiceFilaInicial = 10
            'TITULOS
            For iIndiceEncabezado As Integer = 0 To dtEncabezadoXLSX.Rows.Count - 1
                oSheet.Cells(iIndiceFilaInicial, iIndiceEncabezado + 1) = dtEncabezadoXLSX.Rows(iIndiceEncabezado)("leyenda")
            Next

            ' The title range spans as many columns as there are column definitions.
            With oSheet.Range(oSheet.Cells(iIndiceFilaInicial, 1), oSheet.Cells(iIndiceFilaInicial, dtEncabezadoXLSX.Rows.Count))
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
            '---

            'DETALLE

            Dim dtDetalle As New DataTable

            Using oConn As New SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                ' No explicit Open is needed because SqlDataAdapter.Fill opens a closed connection
                ' and closes it again afterwards.
                Dim sSQL As String = "SELECT * FROM (" & SQL_VISTA() & ") AS SQL_REGISTROS WHERE MES = @MES AND CODIGO = @CODIGO"

                Using oAdapter As New SqlClient.SqlDataAdapter(sSQL, oConn)
                    oAdapter.SelectCommand.Parameters.AddWithValue("@MES", lvPorMes.SelectedItems(0).SubItems(1).Text)
                    oAdapter.SelectCommand.Parameters.AddWithValue("@CODIGO", oRowCodigo("CODIGO").ToString())
                    oAdapter.Fill(dtDetalle)
                End Using
            End Using

            For iIndiceFila As Integer = 0 To dtDetalle.Rows.Count - 1
                'CUERPO
                For iIndiceEncabezado As Integer = 0 To dtEncabezadoXLSX.Rows.Count - 1
                    ' Each cell takes the field named by that definition's campo, so the sheet's
                    ' column order follows the row order of dtEncabezadoXLSX.
                    oSheet.Cells(iIndiceFilaInicial + 1 + iIndiceFila, iIndiceEncabezado + 1) = dtDetalle.Rows(iIndiceFila)(dtEncabezadoXLSX.Rows(iIndiceEncabezado)("campo").ToString())
                Next
            Next
            ' SUMATORIAS
            For iIndiceEncabezado As Integer = 0 To dtEncabezadoXLSX.Rows.Count - 1
                If CBool(dtEncabezadoXLSX.Rows(iIndiceEncabezado)("totaliza")) Then
                    ' With n detail rows the total sits on row 10 + n + 1 and the relative formula
                    ' sums the n cells above it; for example, with n = 4 the total lands on row 15
                    ' and R[-4]C:R[-1]C covers rows 11 to 14.
                    oSheet.Range(oSheet.Cells(iIndiceFilaInicial + dtDetalle.Rows.Count + 1, iIndiceEncabezado + 1), oSheet.Cells(iIndiceFilaInicial + dtDetalle.Rows.Count + 1, iIndiceEncabezado + 1)).FormulaR1C1 = "=SUM(R[-" & dtDetalle.Rows.Count & "]C:R[-1]C)"
                    oSheet.Range(oSheet.Cells(iIndiceFilaInicial + dtDetalle.Rows.Count + 1, iIndiceEncabezado + 1), oSheet.Cells(iIndiceFilaInicial + dtDetalle.Rows.Count + 1, iIndiceEncabezado + 1)).NumberFormat = dtEncabezadoXLSX.Rows(iIndiceEncabezado)("formato").ToString()
                End If
            Next

            ' PLANILLA MANEJA FORMATO CELDA POR COLUMNA...
            'RECORRO TODAS LAS CELDAS Y TODAS LAS COLUMNAS Y LES CAMBIO EL FORMATO DE CELDA.
            For iIndice1 As Integer = 0 To dtEncabezadoXLSX.Rows.Count - 1
                ' Only columns with a non-empty formato are formatted, over detail rows 11 through
                ' 10 + n.
                If dtEncabezadoXLSX.Rows(iIndice1)("formato").ToString() <> "" Then
                    oSheet.Range(oSheet.Cells(iIndiceFilaInicial + 1, iIndice1 + 1), oSheet.Cells(iIndiceFilaInicial + dtDetalle.Rows.Count, iIndice1 + 1)).NumberFormat = dtEncabezadoXLSX.Rows(iIndice1)("formato").ToString()
                End If
            Next

            ' ALINEACION
            For iIndice1 As Integer = 0 To dtEncabezadoXLSX.Rows.Count - 1
                ' The right-aligned range runs from the title row to the last detail row, so the
                ' total row keeps its default alignment.
                If dtEncabezadoXLSX.Rows(iIndice1)("alineado").ToString() = "DERECHA" Then
                    oSheet.Range(oSheet.Cells(iIndiceFilaInicial, iIndice1 + 1), oSheet.Cells(iIndiceFilaInicial + dtDetalle.Rows.Count, iIndice1 + 1)).HorizontalAlignment = Microsoft.Office.Interop.Excel.XlHAlign.xlHAlignRight
                End If
            Next

            ' A bottom border is drawn under the last detail row, or under the title row itself
            ' when the code has no rows.
            With oSheet.Range(oSheet.Cells(iIndiceFilaInicial + dtDetalle.Rows.Count, 1), oSheet.Cells(iIndiceFilaInicial + dtDetalle.Rows.Count, dtEncabezadoXLSX.Rows.Count)).Borders(Microsoft.Office.Interop.Excel.XlBordersIndex.xlEdgeBottom)
                .LineStyle = Microsoft.Office.Interop.Excel.XlLineStyle.xlContinuous
                .ColorIndex = Microsoft.Office.Interop.Excel.XlColorIndex.xlColorIndexAutomatic
            End With

            ' AutoFit covers only the title, detail and total rows, so the longer header text in
            ' rows 1 to 9 does not widen the columns.
            oSheet.Range(oSheet.Cells(iIndiceFilaInicial, 1), oSheet.Cells(iIndiceFilaInicial + dtDetalle.Rows.Count + 1, oSheet.Columns.Count)).Columns.AutoFit()
        Next

        'NO MAS HOJAS. 
        '---

        '<----ESTA PARTE GRABA EL LIBRO EXCEL
        Cursor = System.Windows.Forms.Cursors.Default
        Try
            ' A failed save is reported and clears bRet so the file is not opened, while the
            ' workbook is still closed and Excel still quit.
            oBook.SaveAs(sArchivo)
            bRet = True
            '---
        Catch ex As Exception
            bRet = False
            MessageBox.Show(ex.Message, "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        '<----ESTA PARTE CIERRA EL LIBRO EXCEL
        oBook.Close()
        Finally
            oExcel.Quit()
        End Try
        oExcel = Nothing

        ' Process.Start opens the saved file with the application associated with its extension.
        If bRet = True Then Process.Start(sArchivo)
        ProcesandoToolStripStatusLabel.Text = ""
    End Sub
#End Region

End Class

' Builds an Excel purchases report for the form's date range: one detail worksheet per sale item,
' plus a leading RESUMEN sheet with aggregated amounts. Both methods follow the same path: ask for
' a target file, start Excel through Interop, and read item lists and details from SQL Server. All
' queries wrap the same subquery from CONSULTA_SQL_TIPO_ITEM_VENTA. The first method covers every
' item that subquery returns. The second covers only the families checked in lvItemsFamilia. Each
' method renders its sheets through the form's oExportarExcel member or a ClassExportarHojaExcel
' summary layout, then saves, quits Excel and opens the saved file.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT.mDB
Imports Fenix_Datos_GT.mVariablesGlobales
Imports FendeZa

Partial Public Class frmListados_movimientos_compras_por_concepto
    Inherits System.Windows.Forms.Form

#Region "EXCEL"
    ''' <summary>
    ''' Exports every item from the shared subquery, one sheet per item. The summary sheet adds up
    ''' quantity and amounts per item and purchase unit.
    ''' </summary>
    Private Sub ExcelItemsVentaNoAgrupado()

        Dim bOk As Boolean = True
        Dim fNomFich As String = ""

        ' This is only the name suggested in the save dialog; the user's final choice replaces it.
        fNomFich = "COMPRAS POR ITEMS DE VENTA"

        SaveDlg.Filter = "Archivo de Microsoft Excel (*.XLSX)|*.XLSX"
        SaveDlg.DefaultExt = "XLSX"
        SaveDlg.FileName = fNomFich
        ' The dialog starts in the user's Documents folder.
        SaveDlg.InitialDirectory = System.Environment.GetFolderPath(Environment.SpecialFolder.Personal)

        ' Any result other than Cancel proceeds. On Cancel, nothing runs: no Excel instance is
        ' started and the status label is left untouched.
        If SaveDlg.ShowDialog <> DialogResult.Cancel Then

            fNomFich = SaveDlg.FileName

            'abre la hoja de calculo
            ProcesandoToolStripStatusLabel.Text = "Procesando..."
            Me.Cursor = Cursors.WaitCursor

            Dim exApp As New Microsoft.Office.Interop.Excel.Application
            Dim libro As Microsoft.Office.Interop.Excel.Workbook = exApp.Workbooks.Add
            ' With alerts off, Excel shows no prompts, so SaveAs overwrites an existing file and
            ' Close discards without asking.
            exApp.DisplayAlerts = False

            Dim sheet As Microsoft.Office.Interop.Excel.Worksheet

            'recuperamos los articulos seleccionados
            Dim dtFamilias As New DataTable

            ' The GROUP BY acts as a DISTINCT, giving one row per item code and description. Each
            ' row becomes one worksheet, in description order.
            Dim fSQL As String = "SELECT CODIGO, DESCRIPCION_ITEM FROM (" & CONSULTA_SQL_TIPO_ITEM_VENTA() & ") AS T GROUP BY CODIGO, DESCRIPCION_ITEM ORDER BY DESCRIPCION_ITEM"
            Using da As New SqlDataAdapter(fSQL, CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                da.Fill(dtFamilias)
            End Using

            'recorremos las familias seleccionadas
            Dim fila As DataRow
            Dim dtItemsVenta As DataTable
            Dim oCablecera As ClassExportarHojaExcel
            ' If the subquery returns no items, no detail sheets are filled, but the summary sheet
            ' is still built and saved.
            For f As Integer = 0 To dtFamilias.Rows.Count - 1

                fila = dtFamilias.Rows(f)

                'recuperamos la hoja de la familia
                If libro.Worksheets.Count >= f + 1 Then
                    sheet = libro.Worksheets(f + 1)
                Else
                    sheet = libro.Worksheets.Add(, libro.Worksheets(f))
                End If
                ' Sheets are named by sequence ("1", "2", ...) rather than by item, so names stay
                ' short and unique within the loop.
                sheet.Name = (f + 1).ToString

                dtItemsVenta = New DataTable

                ' The details for one item are ordered by date, supplier name and voucher numbers.
                ' Only this method selects DESCRIPCION_FACTURA.
                Dim fSQL_DET As String = "SELECT DESCRIPCION, CANTIDAD, PRECIO, UNIDAD_MEDIDA_COMPRA, IMPORTE_NETO, IMPORTE_IVA, IMPORTE_TOTAL, FECHA, NUMERO1, DESCRIPCION_CORTA_TIPO_COMPROBANTE, NUMERO2, NUMERO_PROVEEDOR, NOMBRE, DESCRIPCION_FACTURA FROM (" & CONSULTA_SQL_TIPO_ITEM_VENTA() & ") AS T WHERE CODIGO = @CODIGO ORDER BY FECHA, NOMBRE, NUMERO1, DESCRIPCION_CORTA_TIPO_COMPROBANTE, NUMERO2"
                Using da As New SqlDataAdapter(fSQL_DET, CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                    ' The item code is passed as a parameter rather than concatenated into the SQL
                    ' text.
                    da.SelectCommand.Parameters.AddWithValue("@CODIGO", fila("CODIGO").ToString)
                    da.Fill(dtItemsVenta)
                End Using

                'exportamos los items de venta de la familia
                oExportarExcel.Exportar(sheet, "LISTADO DE COMPRAS POR ITEM DE VENTA", fila("CODIGO").ToString & " - " & fila("DESCRIPCION_ITEM").ToString, "DESDE: " & txtFecha_desde.Text & " - HASTA: " & txtFecha_hasta.Text, dtItemsVenta, False)

            Next

            '##############################################################################
            'exportamos la hoja resumen
            oCablecera = New ClassExportarHojaExcel
            ' Each summary column maps a query field to a header, an alignment and a format
            ' string. FILA appears under the header HOJA.
            oCablecera.AgregarCampo("FILA", "HOJA", "IZQUIERDA", False, "")
            oCablecera.AgregarCampo("CODIGO", "CODIGO", "IZQUIERDA", False, "")
            oCablecera.AgregarCampo("DESCRIPCION_ITEM", "DESCRIPCION", "IZQUIERDA", False, "")
            oCablecera.AgregarCampo("CANTIDAD", "CANTIDAD", "DERECHA", False, FORMATO_CANTIDAD())
            ' The boolean argument is True only for the three amount columns, in both summary
            ' layouts.
            oCablecera.AgregarCampo("IMPORTE_NETO", "IMPORTE NETO", "DERECHA", True, "###,###,##0.00")
            oCablecera.AgregarCampo("IMPORTE_IVA", "IMPORTE IVA", "DERECHA", True, "###,###,##0.00")
            oCablecera.AgregarCampo("IMPORTE_TOTAL", "IMPORTE TOTAL", "DERECHA", True, "###,###,##0.00")

            'recuperamos los articulos seleccionados
            Dim dtItemsArticulos As New DataTable

            ' The summary groups by purchase unit as well as by item. An item bought in two units
            ' therefore yields two summary rows.
            fSQL = "SELECT 
                           CODIGO,
                           DESCRIPCION_ITEM, 
                           UNIDAD_MEDIDA_COMPRA, 
                           SUM(CANTIDAD) AS CANTIDAD, 
                           SUM(IMPORTE_NETO) AS IMPORTE_NETO, 
                           SUM(IMPORTE_IVA) AS IMPORTE_IVA, 
                           SUM(IMPORTE_TOTAL) AS IMPORTE_TOTAL 
                           FROM (" & CONSULTA_SQL_TIPO_ITEM_VENTA() & ") AS T 
                           GROUP BY CODIGO, DESCRIPCION_ITEM, UNIDAD_MEDIDA_COMPRA 
                           ORDER BY DESCRIPCION_ITEM"

            Using da As New SqlDataAdapter(fSQL, CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                da.Fill(dtItemsArticulos)
                ' FILA is added after Fill, so its values are filled in by hand below.
                dtItemsArticulos.Columns.Add("FILA", GetType(Integer))
                For f As Integer = 0 To dtItemsArticulos.Rows.Count - 1
                    ' FILA is a 1-based sequence in the query's description order.
                    dtItemsArticulos(f)("FILA") = f + 1
                Next
            End Using

            ' Passing the first sheet as the Before argument makes RESUMEN the first tab. This
            ' must run after the detail loop, because that loop relies on detail sheets starting
            ' at index 1.
            sheet = libro.Worksheets.Add(libro.Worksheets(1))
            sheet.Name = "RESUMEN"

            oCablecera.Exportar(sheet, "LISTADO DE COMPRAS POR ITEM DE VENTA", "RESUMIDO", "DESDE: " & txtFecha_desde.Text & " - HASTA: " & txtFecha_hasta.Text, dtItemsArticulos, False)

            ' The cursor is restored before saving, so the error dialog below appears with a
            ' normal cursor.
            Me.Cursor = Cursors.Default

            'guardamos el libro de excel
            Try
                ' SaveAs writes to the path chosen in the dialog. Any failure is caught, shown to
                ' the user, and recorded in bOk.
                libro.SaveAs(fNomFich)
                bOk = True
            Catch ex As Exception
                bOk = False
                MessageBox.Show(ex.Message, "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try

            'cerramos el libro de excel
            libro.Close()
            ' The workbook is closed and Excel quits whether or not the save succeeded.
            exApp.Quit()

            exApp = Nothing

            ' The saved file is opened through its file association only when SaveAs succeeded.
            If bOk Then
                'visualizamos el listado en excel
                Call Process.Start(fNomFich)
            End If

            ProcesandoToolStripStatusLabel.Text = ""

        End If

    End Sub

    ''' <summary>
    ''' Works like ExcelItemsVentaNoAgrupado, but is limited to the families checked in
    ''' lvItemsFamilia. It makes one sheet per family and item pair, and one summary row per family.
    ''' </summary>
    Private Sub ExcelItemsVentaPorFamilia()

        Dim bOk As Boolean = True
        Dim fNomFich As String = ""

        ' Again, this is only the file name suggested in the save dialog.
        fNomFich = "COMPRAS POR ITEMS DE VENTA POR FAMILIA"

        SaveDlg.Filter = "Archivo de Microsoft Excel (*.XLSX)|*.XLSX"
        SaveDlg.DefaultExt = "XLSX"
        SaveDlg.FileName = fNomFich
        SaveDlg.InitialDirectory = System.Environment.GetFolderPath(Environment.SpecialFolder.Personal)

        If SaveDlg.ShowDialog() <> DialogResult.Cancel Then

            fNomFich = SaveDlg.FileName

            'abre la hoja de calculo
            ProcesandoToolStripStatusLabel.Text = "Procesando..."
            Me.Cursor = Cursors.WaitCursor

            Dim exApp As New Microsoft.Office.Interop.Excel.Application
            Dim libro As Microsoft.Office.Interop.Excel.Workbook = exApp.Workbooks.Add
            exApp.DisplayAlerts = False

            Dim sheet As Microsoft.Office.Interop.Excel.Worksheet

            'recuperamos los articulos seleccionados
            Dim dtFamilias As New DataTable

            ' Each checked family runs its own query, and Fill appends to the same dtFamilias
            ' table. Rows therefore follow the checked-item order, then item code within each
            ' family. If nothing is checked, the table has no rows.
            For Each item As ListViewItem In lvItemsFamilia.CheckedItems

                Dim fSQL As String = "SELECT 
                              CODIGO_FAMILIA,
                              DESCRIPCION_FAMILIA, 
                              CODIGO, 
                              DESCRIPCION_ITEM 
                              FROM (" & CONSULTA_SQL_TIPO_ITEM_VENTA() & ") AS T 
                              WHERE CODIGO_FAMILIA = @CODIGO_FAMILIA 
                              GROUP BY 
                              CODIGO_FAMILIA, 
                              DESCRIPCION_FAMILIA, 
                              CODIGO, 
                              DESCRIPCION_ITEM 
                              ORDER BY 
                              CODIGO, 
                              DESCRIPCION_ITEM"

                Using da As New SqlDataAdapter(fSQL, CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                    ' The family code is read from the second column of the checked list item.
                    da.SelectCommand.Parameters.AddWithValue("@CODIGO_FAMILIA", item.SubItems(1).Text)
                    da.Fill(dtFamilias)
                End Using

            Next

            'recorremos las familias seleccionadas
            Dim fila As DataRow
            Dim dtItemsVenta As DataTable
            Dim oCablecera As ClassExportarHojaExcel
            ' Each accumulated family and item row gets one sheet, using the same reuse-or-append
            ' and numeric naming rules as the first method.
            For f As Integer = 0 To dtFamilias.Rows.Count - 1

                fila = dtFamilias.Rows(f)

                'recuperamos la hoja de la familia
                If libro.Worksheets.Count >= f + 1 Then
                    sheet = libro.Worksheets(f + 1)
                Else
                    sheet = libro.Worksheets.Add(, libro.Worksheets(f))
                End If
                sheet.Name = (f + 1).ToString

                dtItemsVenta = New DataTable

                ' The detail query filters on both family and item code, so an item is split per
                ' family.
                Dim fSQL_DET As String = "SELECT DESCRIPCION, CANTIDAD, PRECIO, UNIDAD_MEDIDA_COMPRA, IMPORTE_NETO, IMPORTE_IVA, IMPORTE_TOTAL, FECHA, NUMERO1, DESCRIPCION_CORTA_TIPO_COMPROBANTE, NUMERO2, NUMERO_PROVEEDOR, NOMBRE FROM (" & CONSULTA_SQL_TIPO_ITEM_VENTA() & ") AS T WHERE CODIGO_FAMILIA = @CODIGO_FAMILIA AND CODIGO = @CODIGO ORDER BY FECHA, NOMBRE, NUMERO1, DESCRIPCION_CORTA_TIPO_COMPROBANTE, NUMERO2"
                Using da As New SqlDataAdapter(fSQL_DET, CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                    da.SelectCommand.Parameters.AddWithValue("@CODIGO_FAMILIA", fila("CODIGO_FAMILIA"))
                    da.SelectCommand.Parameters.AddWithValue("@CODIGO", fila("CODIGO").ToString)
                    da.Fill(dtItemsVenta)
                End Using

                'exportamos los items de venta de la familia
                oExportarExcel.Exportar(sheet, "LISTADO DE COMPRAS POR ITEM DE VENTA POR FAMILIA", "FAMILIA: " & fila("CODIGO_FAMILIA").ToString & " " & fila("DESCRIPCION_FAMILIA").ToString & " - ITEM: " & fila("CODIGO").ToString & " - " & fila("DESCRIPCION_ITEM").ToString, "DESDE: " & txtFecha_desde.Text & " - HASTA: " & txtFecha_hasta.Text, dtItemsVenta, False)

            Next

            '##############################################################################
            'exportamos la hoja resumen
            oCablecera = New ClassExportarHojaExcel
            ' This summary reports amounts per family only, with no quantity column.
            oCablecera.AgregarCampo("FILA", "HOJA", "IZQUIERDA", False, "")
            oCablecera.AgregarCampo("CODIGO_FAMILIA", "CODIGO", "IZQUIERDA", False, "")
            oCablecera.AgregarCampo("DESCRIPCION_FAMILIA", "DESCRIPCION", "IZQUIERDA", False, "")
            oCablecera.AgregarCampo("IMPORTE_NETO", "IMPORTE NETO", "DERECHA", True, "###,###,##0.00")
            oCablecera.AgregarCampo("IMPORTE_IVA", "IMPORTE IVA", "DERECHA", True, "###,###,##0.00")
            oCablecera.AgregarCampo("IMPORTE_TOTAL", "IMPORTE TOTAL", "DERECHA", True, "###,###,##0.00")

            'recuperamos las familias seleccionadas
            Dim dtItemsArticulos As New DataTable
            ' FILA is added before any Fill, so each Fill appends rows whose FILA stays empty
            ' until the numbering loop below.
            dtItemsArticulos.Columns.Add("FILA", GetType(Integer))

            ' Each checked family adds one aggregated row, or none if it has no purchases in the
            ' subquery's results.
            For Each item As ListViewItem In lvItemsFamilia.CheckedItems

                Dim fSQL As String = "SELECT 
                              CODIGO_FAMILIA, 
                              DESCRIPCION_FAMILIA,
                              SUM(IMPORTE_NETO) AS IMPORTE_NETO, 
                              SUM(IMPORTE_IVA) AS IMPORTE_IVA, 
                              SUM(IMPORTE_TOTAL) AS IMPORTE_TOTAL 
                              FROM (" & CONSULTA_SQL_TIPO_ITEM_VENTA() & ") AS T 
                              WHERE CODIGO_FAMILIA = @CODIGO_FAMILIA 
                              GROUP BY CODIGO_FAMILIA, DESCRIPCION_FAMILIA"

                Using da As New SqlDataAdapter(fSQL, CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                    da.SelectCommand.Parameters.AddWithValue("@CODIGO_FAMILIA", item.SubItems(1).Text)
                    da.Fill(dtItemsArticulos)
                End Using

            Next

            ' Numbering runs after all families are appended, so the sequence runs across every
            ' checked family in list order.
            For f As Integer = 0 To dtItemsArticulos.Rows.Count - 1
                dtItemsArticulos(f)("FILA") = f + 1
            Next

            ' As in the first method, RESUMEN is inserted before the first detail sheet.
            sheet = libro.Worksheets.Add(libro.Worksheets(1))
            sheet.Name = "RESUMEN"

            oCablecera.Exportar(sheet, "LISTADO DE COMPRAS POR ITEM DE VENTA POR FAMILIA", "RESUMIDO", "DESDE: " & txtFecha_desde.Text & " - HASTA: " & txtFecha_hasta.Text, dtItemsArticulos, False)

            Me.Cursor = Cursors.Default

            'guardamos el libro de excel
            Try
                ' On a save failure, the error is shown and the file is not opened afterwards.
                libro.SaveAs(fNomFich)
                bOk = True
            Catch ex As Exception
                bOk = False
                MessageBox.Show(ex.Message, "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try

            'cerramos el libro de excel
            libro.Close()
            exApp.Quit()

            exApp = Nothing

            If bOk Then
                'visualizamos el listado en excel
                Call Process.Start(fNomFich)
            End If

            ' The status label is cleared only on this path. A cancelled dialog never set it.
            ProcesandoToolStripStatusLabel.Text = ""

        End If

    End Sub

#End Region

End Class

' Exports purchase listings to a new Excel workbook through Office interop, with one method
' grouping by supplier and sale item and the other by expense concept. Each method asks for a
' target path with SaveDlg and fills DataTables from SQL Server, using subqueries returned by
' CONSULTA_SQL_TIPO_ITEM_VENTA or CONSULTA_SQL_TIPO_CONCEPTO_GASTO. It writes one numbered sheet
' per grouped row through oExportarExcel, then adds a RESUMEN sheet in front whose FILA column
' points at those sheet numbers. Last, it saves the workbook, quits Excel, and opens the file only
' if the save succeeded. In this code the date text boxes feed only the sheet headers.
Imports Fenix_Datos_GT.mDB
Imports Fenix_Datos_GT.mRutinas
Imports Fenix_Datos_GT.mVariablesGlobales
Imports Microsoft.Office.Interop
Partial Public Class frmListados_movimientos_compras_por_concepto
    Inherits System.Windows.Forms.Form

    Private Sub ExcelItemsVentaPorProveedor()

        ' Set to False when SaveAs throws, and then the saved file is not launched.
        Dim _process As Boolean
        Dim _archivo As String
        Dim _libro_trabajo As Excel.Workbook
        Dim _hoja_trabajo As Excel.Worksheet
        Dim _excel_aplicacion As Excel.Application
        Dim _SQL As String
        Dim _i As Integer
        Dim _fila As DataRow

        _process = True
        _archivo = ""

        ' Default name offered in the dialog; the user's choice replaces it.
        _archivo = "COMPRAS POR ITEMS DE VENTA POR PROVEEDOR"
        SaveDlg.Filter = "Archivo de Microsoft Excel (*.XLSX)|*.XLSX"
        SaveDlg.DefaultExt = "XLSX"
        SaveDlg.FileName = _archivo
        SaveDlg.InitialDirectory = System.Environment.GetFolderPath(Environment.SpecialFolder.Personal)

        ' Any result other than Cancel runs the export; Cancel leaves the form untouched.
        If SaveDlg.ShowDialog() <> System.Windows.Forms.DialogResult.Cancel Then

            _archivo = SaveDlg.FileName

            ProcesandoToolStripStatusLabel.Text = "Procesando..."
            Me.Cursor = Cursors.WaitCursor

            _excel_aplicacion = New Excel.Application
            _libro_trabajo = _excel_aplicacion.Workbooks.Add
            ' With alerts off, SaveAs overwrites an existing file and Close discards changes
            ' without prompting.
            _excel_aplicacion.DisplayAlerts = False

            ' One table for every checked supplier: each Fill appends rows, so row index _i of
            ' this table becomes sheet _i + 1.
            Dim _TD2 As New DataTable

            ' Only checked suppliers are read, and SubItems(1) holds the supplier number; with
            ' nothing checked, no detail sheets are written.
            For Each _fila_item As ListViewItem In lvItemsPorProveedores.CheckedItems
                ' Grouping gives one row per distinct supplier and item, so sheet order is the
                ' checked-item order, then CODIGO within each supplier.
                _SQL = "SELECT 
                              NUMERO_PROVEEDOR,
                              NOMBRE_PROVEEDOR,
                              CODIGO, 
                              DESCRIPCION_ITEM 
                              FROM (" & CONSULTA_SQL_TIPO_ITEM_VENTA() & ") AS T 
                              WHERE NUMERO_PROVEEDOR = @NUMERO_PROVEEDOR 
                              GROUP BY 
                              NUMERO_PROVEEDOR, 
                              NOMBRE_PROVEEDOR,
                              CODIGO, 
                              DESCRIPCION_ITEM 
                              ORDER BY 
                              CODIGO, 
                              DESCRIPCION_ITEM"
                ' The adapter opens and closes its own connection around Fill.
                Using _DAD1 As New SqlClient.SqlDataAdapter(_SQL, CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                    _DAD1.SelectCommand.Parameters.AddWithValue("@NUMERO_PROVEEDOR", _fila_item.SubItems(1).Text)
                    _DAD1.Fill(_TD2)
                End Using
            Next

            For _i = 0 To _TD2.Rows.Count - 1
                _fila = _TD2.Rows(_i)

                ' A new workbook already holds some sheets; they are reused first, then each new
                ' sheet is added after sheet _i, the one just filled. Example: with three starting
                ' sheets, rows 0 to 2 reuse sheets 1 to 3 and row 3 adds a sheet after sheet 3.
                If _libro_trabajo.Worksheets.Count >= _i + 1 Then
                    _hoja_trabajo = _libro_trabajo.Worksheets(_i + 1)
                Else
                    _hoja_trabajo = _libro_trabajo.Worksheets.Add(, _libro_trabajo.Worksheets(_i), , )
                End If

                ' The numeric name is what the summary's HOJA column refers to.
                _hoja_trabajo.Name = (_i + 1).ToString

                Dim _TD3 As New DataTable

                Dim _SQL2 As String
                ' Detail rows match both the item code and the supplier of the current group,
                ' ordered by date and then by document numbers.
                _SQL2 = "SELECT DESCRIPCION, CANTIDAD, PRECIO, UNIDAD_MEDIDA_COMPRA, IMPORTE_NETO, IMPORTE_IVA, IMPORTE_TOTAL, FECHA, NUMERO1, DESCRIPCION_CORTA_TIPO_COMPROBANTE, NUMERO2, NUMERO_PROVEEDOR, NOMBRE_PROVEEDOR, NOMBRE, DESCRIPCION_FACTURA FROM (" & CONSULTA_SQL_TIPO_ITEM_VENTA() & ") AS T WHERE CODIGO = @CODIGO AND NUMERO_PROVEEDOR = @NUMERO_PROVEEDOR ORDER BY FECHA, NOMBRE_PROVEEDOR, NUMERO1, DESCRIPCION_CORTA_TIPO_COMPROBANTE, NUMERO2"
                Using _DAD2 As New SqlClient.SqlDataAdapter(_SQL2, CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                    _DAD2.SelectCommand.Parameters.AddWithValue("@CODIGO", _fila("CODIGO"))
                    _DAD2.SelectCommand.Parameters.AddWithValue("@NUMERO_PROVEEDOR", _fila("NUMERO_PROVEEDOR"))
                    _DAD2.Fill(_TD3)
                End Using

                ' The subtitle names the supplier and item, and the last header line shows the
                ' date range typed on the form.
                oExportarExcel.Exportar(_hoja_trabajo, "LISTADO DE COMPRAS POR ITEM DE VENTA POR PROVEEDOR", "PROVEEDOR: " & _fila("NUMERO_PROVEEDOR").ToString & " " & _fila("NOMBRE_PROVEEDOR").ToString & " - ITEM: " & _fila("CODIGO").ToString & " - " & _fila("DESCRIPCION_ITEM").ToString, "DESDE: " & txtFecha_desde.Text & " - HASTA: " & txtFecha_hasta.Text, _TD3, False)

            Next

            ' Summary layout: sheet number, supplier, then right-aligned amounts with two decimals
            ' and thousands separators.
            Dim _exportar_resumen_excel As New ClassExportarHojaExcel
            _exportar_resumen_excel.AgregarCampo("FILA", "HOJA", "IZQUIERDA", False, "")
            _exportar_resumen_excel.AgregarCampo("NUMERO_PROVEEDOR", "NUMERO PROVEEDOR", "IZQUIERDA", False, "")
            _exportar_resumen_excel.AgregarCampo("NOMBRE_PROVEEDOR", "NOMBRE", "IZQUIERDA", False, "")
            _exportar_resumen_excel.AgregarCampo("IMPORTE_NETO", "IMPORTE NETO", "DERECHA", True, "###,###,##0.00")
            _exportar_resumen_excel.AgregarCampo("IMPORTE_IVA", "IMPORTE IVA", "DERECHA", True, "###,###,##0.00")
            _exportar_resumen_excel.AgregarCampo("IMPORTE_TOTAL", "IMPORTE TOTAL", "DERECHA", True, "###,###,##0.00")

            ' FILA exists before the Fill calls, and Fill adds the queried columns to the table.
            Dim _TD As New DataTable
            _TD.Columns.Add("FILA", GetType(Integer))


            ' One totals row per checked supplier, covering all of that supplier's items.
            For Each _fila_item As ListViewItem In lvItemsPorProveedores.CheckedItems
                Dim _SQL3 As String
                _SQL3 = "SELECT 
                              NUMERO_PROVEEDOR, 
                              NOMBRE_PROVEEDOR,
                              SUM(IMPORTE_NETO) AS IMPORTE_NETO, 
                              SUM(IMPORTE_IVA) AS IMPORTE_IVA, 
                              SUM(IMPORTE_TOTAL) AS IMPORTE_TOTAL 
                              FROM (" & CONSULTA_SQL_TIPO_ITEM_VENTA() & ") AS T 
                              WHERE NUMERO_PROVEEDOR = @NUMERO_PROVEEDOR 
                              GROUP BY NUMERO_PROVEEDOR, NOMBRE_PROVEEDOR"
                Using _DAD As New SqlClient.SqlDataAdapter(_SQL3, CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                    _DAD.SelectCommand.Parameters.AddWithValue("@NUMERO_PROVEEDOR", _fila_item.SubItems(1).Text)
                    _DAD.Fill(_TD)
                End Using
            Next

            ' The inner loop scans _TD2 backwards, so the last assignment wins and FILA becomes
            ' that supplier's first sheet. Example: if the supplier's rows sit at indexes 2, 3 and
            ' 4, FILA ends as 3. A supplier with no detail rows keeps a null FILA.
            For i = 0 To _TD.Rows.Count - 1
                For _j As Integer = _TD2.Rows.Count - 1 To 0 Step -1
                    If _TD2.Rows(_j)("NUMERO_PROVEEDOR").ToString = _TD(i)("NUMERO_PROVEEDOR").ToString Then _TD(i)("FILA") = _j + 1
                Next
            Next
            ' Passing the first sheet as Before puts RESUMEN at the front without renaming the
            ' numbered sheets.
            _hoja_trabajo = _libro_trabajo.Worksheets.Add(_libro_trabajo.Worksheets(1), , , )
            _hoja_trabajo.Name = "RESUMEN"
            _exportar_resumen_excel.Exportar(_hoja_trabajo, "LISTADO DE COMPRAS POR ITEM DE VENTA POR PROVEEDOR", "RESUMIDO", "DESDE: " & txtFecha_desde.Text & " - HASTA: " & txtFecha_hasta.Text, _TD, False)


            Me.Cursor = Cursors.Default

            'TRY PARA DETECTAR SI NO EXISTE O ESTA ABIERTO EL MISMO ARCHIVO
            Try
                ' SaveAs throws if the path is invalid or the same file is open elsewhere; the
                ' message is shown and the file is not launched.
                _libro_trabajo.SaveAs(_archivo)
                _process = True
            Catch _ex As Exception
                _process = False
                MessageBox.Show(_ex.Message, "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try

            ' The workbook is closed and Excel quit whether or not the save worked.
            _libro_trabajo.Close()
            _excel_aplicacion.Quit()

            _excel_aplicacion = Nothing

            If _process Then
                ' Starting a file path opens it with the program associated with .xlsx.
                System.Diagnostics.Process.Start(_archivo)
            End If

            ProcesandoToolStripStatusLabel.Text = ""

        End If

    End Sub

    ''' <summary>
    ''' Same flow as the supplier export, but every expense concept returned by the subquery gets a
    ''' sheet, and checked list items play no part.
    ''' </summary>
    Private Sub ExcelConceptosGastos()

        Dim _process As Boolean
        Dim _archivo As String
        Dim _libro_trabajo As Excel.Workbook
        Dim _hoja_trabajo As Excel.Worksheet
        Dim _excel_aplicacion As Excel.Application
        Dim _i As Integer
        Dim _fila As DataRow

        _process = True
        _archivo = ""

        _archivo = "COMPRAS POR CONCEPTOS DE GASTO"
        SaveDlg.Filter = "Archivo de Microsoft Excel (*.XLSX)|*.XLSX"
        SaveDlg.DefaultExt = "XLSX"
        SaveDlg.FileName = _archivo
        SaveDlg.InitialDirectory = System.Environment.GetFolderPath(Environment.SpecialFolder.Personal)

        If SaveDlg.ShowDialog() <> System.Windows.Forms.DialogResult.Cancel Then

            _archivo = SaveDlg.FileName

            ProcesandoToolStripStatusLabel.Text = "Procesando..."
            Me.Cursor = Cursors.WaitCursor

            _excel_aplicacion = New Excel.Application
            _libro_trabajo = _excel_aplicacion.Workbooks.Add
            _excel_aplicacion.DisplayAlerts = False

            ' One row per distinct concept, ordered by description; this order fixes the sheet
            ' numbers.
            Dim _TD2 As New DataTable
            ' This connection is opened explicitly once for the concept list.
            Using _cn As New SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                _cn.Open()
                Dim _SQL As String
                _SQL = "SELECT CODIGO, DESCRIPCION_CONCEPTO FROM (" & CONSULTA_SQL_TIPO_CONCEPTO_GASTO() & ") AS T GROUP BY CODIGO, DESCRIPCION_CONCEPTO ORDER BY DESCRIPCION_CONCEPTO"
                Using _DAD1 As New SqlClient.SqlDataAdapter(_SQL, _cn)
                    _DAD1.Fill(_TD2)
                End Using
            End Using

            ' Sheet reuse and naming follow the same rule as in the supplier export: existing
            ' sheets first, then a new one after sheet _i.
            For _i = 0 To _TD2.Rows.Count - 1
                _fila = _TD2.Rows(_i)

                If _libro_trabajo.Worksheets.Count >= _i + 1 Then
                    _hoja_trabajo = _libro_trabajo.Worksheets(_i + 1)
                Else
                    _hoja_trabajo = _libro_trabajo.Worksheets.Add(, _libro_trabajo.Worksheets(_i), , )
                End If

                _hoja_trabajo.Name = (_i + 1).ToString

                Dim _TD3 As New DataTable
                ' This connection is not opened here; Fill opens and closes it.
                Using _cn As New SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                    Dim _SQL2 As String
                    ' Detail rows are filtered only by concept code, so all suppliers appear on
                    ' the same sheet.
                    _SQL2 = "SELECT DESCRIPCION_CONCEPTO, CANTIDAD, PRECIO, UNIDAD_MEDIDA_COMPRA, IMPORTE_NETO, IMPORTE_IVA, IMPORTE_TOTAL, FECHA, NUMERO1, DESCRIPCION_CORTA_TIPO_COMPROBANTE, NUMERO2, NUMERO_PROVEEDOR, NOMBRE, DESCRIPCION_FACTURA FROM (" & CONSULTA_SQL_TIPO_CONCEPTO_GASTO() & ") AS T WHERE CODIGO = @CODIGO ORDER BY FECHA, NOMBRE, NUMERO1, DESCRIPCION_CORTA_TIPO_COMPROBANTE, NUMERO2"
                    Using _DAD2 As New SqlClient.SqlDataAdapter(_SQL2, _cn)
                        _DAD2.SelectCommand.Parameters.AddWithValue("@CODIGO", _fila("CODIGO"))
                        _DAD2.Fill(_TD3)
                    End Using
                End Using
                oExportarExcel.Exportar(_hoja_trabajo, "LISTADO DE COMPRAS POR CONCEPTO DE GASTO", _fila("CODIGO").ToString & " - " & _fila("DESCRIPCION_CONCEPTO").ToString, "DESDE: " & txtFecha_desde.Text & " - HASTA: " & txtFecha_hasta.Text, _TD3, False)

            Next

            Dim _exportar_resumen_excel As New ClassExportarHojaExcel
            _exportar_resumen_excel.AgregarCampo("FILA", "HOJA", "IZQUIERDA", False, "")
            _exportar_resumen_excel.AgregarCampo("CODIGO", "CODIGO", "IZQUIERDA", False, "")
            _exportar_resumen_excel.AgregarCampo("DESCRIPCION_CONCEPTO", "DESCRIPCION", "IZQUIERDA", False, "")
            ' Quantity uses FORMATO_CANTIDAD for its format, unlike the fixed two-decimal amounts.
            _exportar_resumen_excel.AgregarCampo("CANTIDAD", "CANTIDAD", "DERECHA", False, FORMATO_CANTIDAD())
            _exportar_resumen_excel.AgregarCampo("IMPORTE_NETO", "IMPORTE NETO", "DERECHA", True, "###,###,##0.00")
            _exportar_resumen_excel.AgregarCampo("IMPORTE_IVA", "IMPORTE IVA", "DERECHA", True, "###,###,##0.00")
            _exportar_resumen_excel.AgregarCampo("IMPORTE_TOTAL", "IMPORTE TOTAL", "DERECHA", True, "###,###,##0.00")

            Dim _TD As New DataTable
            Using _cn As New SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                Dim _SQL3 As String
                ' Grouping also by purchase unit gives one summary row per concept and unit, so
                ' summed quantities are never mixed across units.
                _SQL3 = "SELECT 
                              CODIGO,
                              DESCRIPCION_CONCEPTO, 
                              UNIDAD_MEDIDA_COMPRA, 
                              SUM(CANTIDAD) AS CANTIDAD, 
                              SUM(IMPORTE_NETO) AS IMPORTE_NETO, 
                              SUM(IMPORTE_IVA) AS IMPORTE_IVA, 
                              SUM(IMPORTE_TOTAL) AS IMPORTE_TOTAL 
                              FROM (" & CONSULTA_SQL_TIPO_CONCEPTO_GASTO() & ") AS T 
                              GROUP BY CODIGO, DESCRIPCION_CONCEPTO, UNIDAD_MEDIDA_COMPRA 
                              ORDER BY DESCRIPCION_CONCEPTO"
                Using _DAD As New SqlClient.SqlDataAdapter(_SQL3, _cn)
                    _DAD.Fill(_TD)
                    ' FILA is added after Fill and set to the 1-based position of the row in this
                    ' list, which is ordered by DESCRIPCION_CONCEPTO, the same order as the detail
                    ' sheets.
                    _TD.Columns.Add("FILA", GetType(Integer))
                    For i = 0 To _TD.Rows.Count - 1
                        _TD(i)("FILA") = i + 1
                    Next
                End Using
            End Using
            ' RESUMEN is inserted before the first numbered sheet.
            _hoja_trabajo = _libro_trabajo.Worksheets.Add(_libro_trabajo.Worksheets(1), , , )
            _hoja_trabajo.Name = "RESUMEN"
            _exportar_resumen_excel.Exportar(_hoja_trabajo, "LISTADO DE COMPRAS POR CONCEPTO DE GASTO", "RESUMIDO", "DESDE: " & txtFecha_desde.Text & " - HASTA: " & txtFecha_hasta.Text, _TD, False)


            Me.Cursor = Cursors.Default

            'TRY PARA DETECTAR SI NO EXISTE O ESTA ABIERTO EL MISMO ARCHIVO
            Try
                ' As in the supplier export, a failed save shows the error and stops the file from
                ' being launched.
                _libro_trabajo.SaveAs(_archivo)
                _process = True
            Catch _ex As Exception
                _process = False
                MessageBox.Show(_ex.Message, "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try

            ' Excel is shut down on both the success and failure paths.
            _libro_trabajo.Close()
            _excel_aplicacion.Quit()

            _excel_aplicacion = Nothing

            If _process Then
                System.Diagnostics.Process.Start(_archivo)
            End If

            ProcesandoToolStripStatusLabel.Text = ""

        End If

    End Sub

End Class

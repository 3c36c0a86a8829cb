' Builds the outputs of the scale-ticket listing form: report objects for per-month (detailed and
' summarised) and ungrouped listings, plus an Excel workbook with one sheet per checked supplier.
' Every path starts from the query text in SQL_TIQUES_BASCULA, wrapped as a subquery and filtered
' by the user's checked list items. The report builders connect the report, load an
' IMPRIMIR_REGISTROS table, bind it and set the company and date-range parameters. The Excel
' export drives Excel through COM inside a Try/Finally so that Excel is closed and every reference
' released, and opens the file only after a successful save.
Imports GALBERIX.Fecha

Partial Public Class frmListados_movimientos_compras_tiques_bascula
    Inherits System.Windows.Forms.Form

#Region "FUNCIONES LISTADO_POR_MES_DETALLADO"
    ''' <summary>
    ''' Returns a detailed per-month report whose rows are the tickets of every month checked in
    ''' lvMeses, merged into one table.
    ''' </summary>
    Private Function CrearReportePorMesDetallado() As cListados_movimientos_compras_tiques_por_mes_detallado
        Dim oRpt As cListados_movimientos_compras_tiques_por_mes_detallado

        oRpt = New cListados_movimientos_compras_tiques_por_mes_detallado

        ' The report's first connection gets the server, database and logon before any data or
        ' parameters are set.
        oRpt.DataSourceConnections(0).SetConnection(Fenix_Datos_GT.mDB.SERVIDOR_SET_CONECTION_CRYSTAL, Fenix_Datos_GT.mDB.NOMBRE_BASE_DATOS, Fenix_Datos_GT.mDB.INTEGRATED_SECURITY)
        oRpt.DataSourceConnections(0).SetLogon(Fenix_Datos_GT.mDB.LOGIN_NAME_SQLSERVER, Fenix_Datos_GT.mDB.PASSWORD_SQLSERVER)

        Dim oDataSet As DataSetListados_movimientos_compras_tiques_bascula

        oDataSet = New DataSetListados_movimientos_compras_tiques_bascula

        Dim sSQL As String

        ' Each checked month runs its own query, and Fill appends to the same table, so rows of
        ' all checked months add up; with no month checked the report is bound to an empty table.
        For Each oListViewItem As ListViewItem In Me.lvMeses.CheckedItems
            ' FECHA is turned into "MM/YYYY" to match the item text: month 3 gives STR " 3", LTRIM
            ' "3", prefixed "003", RIGHT 2 "03", then "/" and the year digits.
            sSQL = "SELECT * " &
                   "FROM (" & Me.SQL_TIQUES_BASCULA & ") AS TIQUES_BASCULA " &
                   "WHERE RIGHT('00' + LTRIM(STR(MONTH(TIQUES_BASCULA.FECHA))), 2) + '/' + LTRIM(STR(YEAR(TIQUES_BASCULA.FECHA))) = @MES_ANIO"

            Using da As New SqlClient.SqlDataAdapter(sSQL, Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                ' SubItems(1) of a month item must hold text in that exact "MM/YYYY" form, or no
                ' row matches.
                da.SelectCommand.Parameters.AddWithValue("@MES_ANIO", oListViewItem.SubItems(1).Text)
                da.Fill(oDataSet.IMPRIMIR_REGISTROS)
            End Using
        Next

        ' The filled table is bound by name, so the report's table must be called
        ' IMPRIMIR_REGISTROS.
        oRpt.Database.Tables("IMPRIMIR_REGISTROS").SetDataSource(oDataSet.IMPRIMIR_REGISTROS)
        oRpt.VerifyDatabase()

        oRpt.SetParameterValue("REGISTRO_CUIT", Fenix_Datos_GT.mDB.REGISTRO_CUIT)
        ' Date.Parse throws if the date boxes do not hold parseable text, so the dates must be
        ' valid before a report is built.
        oRpt.SetParameterValue("FECHA_DESDE", Date.Parse(Me.txtFecha_desde.Text))
        oRpt.SetParameterValue("FECHA_HASTA", Date.Parse(Me.txtFecha_hasta.Text))

        ' Company name, address and tax number all come from the CUIT table, looked up by the
        ' current REGISTRO_CUIT.
        oRpt.SetParameterValue("NOMBRE_EMPRESA", Fenix_Datos_GT.oTABLA_CUITS.SELECT_NOMBRE(Fenix_Datos_GT.mDB.REGISTRO_CUIT))
        oRpt.SetParameterValue("DIRECCION_EMPRESA", Fenix_Datos_GT.oTABLA_CUITS.SELECT_DIRECCION_EMPRESA(Fenix_Datos_GT.mDB.REGISTRO_CUIT))
        oRpt.SetParameterValue("CUIT_EMPRESA", Fenix_Datos_GT.oTABLA_CUITS.SELECT_CUIT(Fenix_Datos_GT.mDB.REGISTRO_CUIT))
        oRpt.SetParameterValue("TITULO", Me.TituloFiltroToolStripStatusLabel.Text)

        oRpt.SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)

        Return oRpt
    End Function
#End Region

#Region "FUNCIONES LISTADO_POR_MES_RESUMIDO"
    ''' <summary>
    ''' Same steps as the detailed month report, with the same month filter and parameters; only the
    ''' report class returned differs.
    ''' </summary>
    Private Function CrearReportePorMesResumido() As cListados_movimientos_compras_tiques_por_mes_resumido
        Dim oRpt As cListados_movimientos_compras_tiques_por_mes_resumido

        oRpt = New cListados_movimientos_compras_tiques_por_mes_resumido

        oRpt.DataSourceConnections(0).SetConnection(Fenix_Datos_GT.mDB.SERVIDOR_SET_CONECTION_CRYSTAL, Fenix_Datos_GT.mDB.NOMBRE_BASE_DATOS, Fenix_Datos_GT.mDB.INTEGRATED_SECURITY)
        oRpt.DataSourceConnections(0).SetLogon(Fenix_Datos_GT.mDB.LOGIN_NAME_SQLSERVER, Fenix_Datos_GT.mDB.PASSWORD_SQLSERVER)

        Dim oDataSet As DataSetListados_movimientos_compras_tiques_bascula

        oDataSet = New DataSetListados_movimientos_compras_tiques_bascula

        Dim sSQL As String

        ' Checked months accumulate into one table, exactly as in the detailed version.
        For Each oListViewItem As ListViewItem In Me.lvMeses.CheckedItems
            sSQL = "SELECT * " &
                   "FROM (" & Me.SQL_TIQUES_BASCULA & ") AS TIQUES_BASCULA " &
                   "WHERE RIGHT('00' + LTRIM(STR(MONTH(TIQUES_BASCULA.FECHA))), 2) + '/' + LTRIM(STR(YEAR(TIQUES_BASCULA.FECHA))) = @MES_ANIO"

            Using da As New SqlClient.SqlDataAdapter(sSQL, Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                da.SelectCommand.Parameters.AddWithValue("@MES_ANIO", oListViewItem.SubItems(1).Text)
                da.Fill(oDataSet.IMPRIMIR_REGISTROS)
            End Using
        Next

        oRpt.Database.Tables("IMPRIMIR_REGISTROS").SetDataSource(oDataSet.IMPRIMIR_REGISTROS)
        oRpt.VerifyDatabase()

        oRpt.SetParameterValue("REGISTRO_CUIT", Fenix_Datos_GT.mDB.REGISTRO_CUIT)
        oRpt.SetParameterValue("FECHA_DESDE", Date.Parse(Me.txtFecha_desde.Text))
        oRpt.SetParameterValue("FECHA_HASTA", Date.Parse(Me.txtFecha_hasta.Text))

        oRpt.SetParameterValue("NOMBRE_EMPRESA", Fenix_Datos_GT.oTABLA_CUITS.SELECT_NOMBRE(Fenix_Datos_GT.mDB.REGISTRO_CUIT))
        oRpt.SetParameterValue("DIRECCION_EMPRESA", Fenix_Datos_GT.oTABLA_CUITS.SELECT_DIRECCION_EMPRESA(Fenix_Datos_GT.mDB.REGISTRO_CUIT))
        oRpt.SetParameterValue("CUIT_EMPRESA", Fenix_Datos_GT.oTABLA_CUITS.SELECT_CUIT(Fenix_Datos_GT.mDB.REGISTRO_CUIT))
        oRpt.SetParameterValue("TITULO", Me.TituloFiltroToolStripStatusLabel.Text)

        oRpt.SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)

        Return oRpt
    End Function
#End Region

#Region "FUNCIONES LISTADO_NO_AGRUPADO"
    ''' <summary>
    ''' Returns the ungrouped report, loaded with every row of SQL_TIQUES_BASCULA and no month
    ''' filter.
    ''' </summary>
    Private Function CrearReporteNoAgrupado() As cListados_movimientos_compras_tiques
        Dim oRpt As cListados_movimientos_compras_tiques

        oRpt = New cListados_movimientos_compras_tiques

        oRpt.DataSourceConnections(0).SetConnection(Fenix_Datos_GT.mDB.SERVIDOR_SET_CONECTION_CRYSTAL, Fenix_Datos_GT.mDB.NOMBRE_BASE_DATOS, Fenix_Datos_GT.mDB.INTEGRATED_SECURITY)
        oRpt.DataSourceConnections(0).SetLogon(Fenix_Datos_GT.mDB.LOGIN_NAME_SQLSERVER, Fenix_Datos_GT.mDB.PASSWORD_SQLSERVER)

        Dim oDataSet As DataSetListados_movimientos_compras_tiques_bascula

        oDataSet = New DataSetListados_movimientos_compras_tiques_bascula

        Dim sSQL As String

        sSQL = "SELECT * " &
               "FROM (" & Me.SQL_TIQUES_BASCULA & ") AS TIQUES_BASCULA"

        ' A single query with no parameters fills the table once.
        Using da As New SqlClient.SqlDataAdapter(sSQL, Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            da.Fill(oDataSet.IMPRIMIR_REGISTROS)
        End Using

        oRpt.Database.Tables("IMPRIMIR_REGISTROS").SetDataSource(oDataSet.IMPRIMIR_REGISTROS)
        oRpt.VerifyDatabase()

        oRpt.SetParameterValue("REGISTRO_CUIT", Fenix_Datos_GT.mDB.REGISTRO_CUIT)
        ' The date range is passed only as report parameters; this query does not filter by it.
        oRpt.SetParameterValue("FECHA_DESDE", Date.Parse(Me.txtFecha_desde.Text))
        oRpt.SetParameterValue("FECHA_HASTA", Date.Parse(Me.txtFecha_hasta.Text))

        oRpt.SetParameterValue("NOMBRE_EMPRESA", Fenix_Datos_GT.oTABLA_CUITS.SELECT_NOMBRE(Fenix_Datos_GT.mDB.REGISTRO_CUIT))
        oRpt.SetParameterValue("DIRECCION_EMPRESA", Fenix_Datos_GT.oTABLA_CUITS.SELECT_DIRECCION_EMPRESA(Fenix_Datos_GT.mDB.REGISTRO_CUIT))
        oRpt.SetParameterValue("CUIT_EMPRESA", Fenix_Datos_GT.oTABLA_CUITS.SELECT_CUIT(Fenix_Datos_GT.mDB.REGISTRO_CUIT))
        oRpt.SetParameterValue("TITULO", Me.TituloFiltroToolStripStatusLabel.Text)

        oRpt.SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)

        Return oRpt
    End Function
#End Region

    Private Sub SalirToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalirToolStripButton.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Refreshes the list on the selected tab, picking the tab by its Name; the ungrouped tab has
    ''' no case and does nothing.
    ''' </summary>
    Private Sub ActualizarToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActualizarToolStripButton1.Click
        Select Case tc.TabPages(tc.SelectedIndex).Name
            Case Me.TabPageProveedor.Name
                Me.PoblarLiProveedores()
            Case Me.TabPageGrupo1.Name
                Me.PoblarGrupo1()
            Case Me.TabPageMateriaPrima.Name
                Me.PoblarLvMateriaPrima()
            Case Me.TabPageCuadrillero.Name
                Me.PoblarLvCuadrillero()
            Case Me.TabPageChacra.Name
                Me.PoblarLvChacra()
            Case Me.TabPageMes.Name
                Me.PoblarLvLMes()
            Case Me.TabPageBascula.Name
                Me.PoblarLvBascula()
        End Select
    End Sub

    Private Sub ExcelToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExcelToolStripButton.Click
        ' AndAlso runs ValidaParametros only once the user has print permission for this listing.
        If Fenix_Seguridad_SQLServer_GT.oSeguridad.IMPRIMIR(Fenix_Datos_GT.mDB.USUARIO, "GESTION", "LISTADOS", "LISTADO DE TIQUES DE BASCULA AGRUPADOS") AndAlso ValidaParametros(False) Then
            ' Export picks the tab by its Name, as the print does. A tab with no export (the
            ' group tab) does nothing.
            Select Case tc.SelectedTab.Name
                Case TabPageProveedor.Name
                    Excel_por_proveedor()
                Case TabPageMateriaPrima.Name
                    Excel_por_materia_prima()
                Case TabPageCuadrillero.Name
                    Excel_por_cuadrillero()
                Case TabPageChacra.Name
                    Excel_por_chacra()
                Case TabPageMes.Name
                    Excel_por_mes()
                Case TabPageBascula.Name
                    Excel_por_bascula()
                Case TabPageNoAgrupado.Name
                    Excel_no_agrupado()
                Case Else
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Exports one worksheet per checked supplier, each with a header block, a column-name row, the
    ''' supplier's tickets and sums of net weight and amount.
    ''' </summary>
    Private Sub Excel_por_proveedor()
        Dim dialogo1 As New SaveFileDialog
        Dim sModelName As String
        Dim result As DialogResult

        ' With no supplier checked the user is warned and no dialog or Excel instance is opened.
        If (Me.lvProveedores.CheckedItems.Count = 0) Then
            MessageBox.Show("Seleccione los proveedores.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        Else
            Dim bGrabado As Boolean = True
            Dim sFICHERO_SALIDA As String = ""

            sFICHERO_SALIDA = "TIQUES BASCULA POR PROVEEDOR"

            dialogo1.Filter = "Archivo de Microsoft Excel (*.XLSX)|*.XLSX"
            dialogo1.DefaultExt = "XLSX"
            dialogo1.FileName = sFICHERO_SALIDA
            dialogo1.InitialDirectory = System.Environment.GetFolderPath(Environment.SpecialFolder.Personal)

            result = dialogo1.ShowDialog()

            ' Any result other than Cancel goes on to build and save the file.
            If result <> Windows.Forms.DialogResult.Cancel Then
                sFICHERO_SALIDA = dialogo1.FileName

                ProcesandoToolStripStatusLabel.Text = "Procesando..."
                Me.Cursor = Cursors.WaitCursor

                Dim oExcel As Microsoft.Office.Interop.Excel.Application
                Dim oBooks As Microsoft.Office.Interop.Excel.Workbooks = Nothing
                Dim oBook As Microsoft.Office.Interop.Excel.Workbook = Nothing
                Dim oSheets As Microsoft.Office.Interop.Excel.Sheets = Nothing
                Dim oSheet As Microsoft.Office.Interop.Excel.Worksheet = Nothing
                Dim oRange As Microsoft.Office.Interop.Excel.Range = Nothing

                ' Everything after Excel is started sits inside Try so the Finally block always
                ' closes it, even when a query or cell write throws.
                oExcel = New Microsoft.Office.Interop.Excel.Application
                Try
                oBooks = oExcel.Workbooks
                oBook = oBooks.Add
                ' Turning alerts off stops Excel prompts, such as the overwrite question on
                ' SaveAs, from blocking the export; the save dialog has already picked the path.
                oExcel.DisplayAlerts = False

                oSheets = oBook.Worksheets

                Dim sCadenaSQL As String

                ' Sheet index nContador matches the checked-item index, so sheet n holds the n-th
                ' checked supplier.
                For nContador As Integer = 0 To Me.lvProveedores.CheckedItems.Count - 1
                    Dim oListViewItem As ListViewItem

                    oListViewItem = Me.lvProveedores.CheckedItems(nContador)

                    ' Sheets that the new workbook already has are reused first; beyond them, each
                    ' new sheet is added after the previous one (Item is 1-based), so order
                    ' follows the checked list.
                    If oBook.Worksheets.Count > (nContador) Then
                        oSheet = DirectCast(oBook.Worksheets.Item(nContador + 1), Microsoft.Office.Interop.Excel.Worksheet)
                    Else
                        oSheet = oBook.Worksheets.Add(, oBook.Worksheets.Item(nContador))
                    End If

                    ' Sheets are named "1", "2", … by position, not by supplier.
                    oSheet.Name = (nContador + 1).ToString

                    oSheet.Cells(1, 1) = Fenix_Datos_GT.oTABLA_CUITS.SELECT_NOMBRE(Fenix_Datos_GT.mDB.REGISTRO_CUIT)
                    oSheet.Cells(2, 1) = Fenix_Datos_GT.oTABLA_CUITS.SELECT_DIRECCION_EMPRESA(Fenix_Datos_GT.mDB.REGISTRO_CUIT)
                    ' The leading apostrophe makes Excel keep the tax number as text.
                    oSheet.Cells(3, 1) = "'CUIT: " & Fenix_Datos_GT.oTABLA_CUITS.SELECT_CUIT(Fenix_Datos_GT.mDB.REGISTRO_CUIT)

                    oSheet.Cells(5, 1) = "LISTADO DE TIQUES DE BASCULA POR MATERIA PRIMA (POR PROVEEDOR)"
                    oSheet.Range(oSheet.Cells(5, 1), oSheet.Cells(5, 1)).Font.Underline = Microsoft.Office.Interop.Excel.XlUnderlineStyle.xlUnderlineStyleSingle

                    oSheet.Cells(6, 1) = "DESDE: " & Me.txtFecha_desde.Text & " - HASTA: " & Me.txtFecha_hasta.Text
                    oSheet.Range(oSheet.Cells(6, 1), oSheet.Cells(6, 1)).Font.Underline = Microsoft.Office.Interop.Excel.XlUnderlineStyle.xlUnderlineStyleSingle

                    ' Row 7 stays empty when there is no filter title, so the layout below never
                    ' shifts.
                    If Me.TituloFiltroToolStripStatusLabel.Text.Trim <> "" Then
                        oSheet.Cells(7, 1) = Me.TituloFiltroToolStripStatusLabel.Text
                    End If

                    ' SubItems(2) holds the supplier name shown; SubItems(1) holds the number used
                    ' in the query below.
                    oSheet.Cells(8, 1) = "PROVEEDOR : " & oListViewItem.SubItems(2).Text

                    ' Row 9 holds the column names and data begins on row 10.
                    Dim nFilaInicial As Integer = 9
                    Dim oDt As New DataTable

                    Using oSQLConnection As New SqlClient.SqlConnection(Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                        ' Only tickets of supplier type matching NUMERO_PROVEEDOR are read,
                        ' ordered by date, scale and ticket number.
                        sCadenaSQL = "SELECT * " &
                                     "FROM (" & Me.SQL_TIQUES_BASCULA & ") AS TIQUES_BASCULA " &
                                     "WHERE TIQUES_BASCULA.TIPO_PRODUCTOR = " & ECompraTiqueProductor.PROVEEDOR & " AND TIQUES_BASCULA.NUMERO_PROVEEDOR = @NUMERO_PROVEEDOR " &
                                     "ORDER BY TIQUES_BASCULA.FECHA, TIQUES_BASCULA.NUMERO_BASCULA, TIQUES_BASCULA.NUMERO_TIQUE"
                        Using da As New SqlClient.SqlDataAdapter(sCadenaSQL, oSQLConnection)
                            da.SelectCommand.Parameters.AddWithValue("@NUMERO_PROVEEDOR", oListViewItem.SubItems(1).Text)
                            da.Fill(oDt)
                        End Using
                    End Using

                    ' The header row spans exactly the query's column count, and gets top and
                    ' bottom borders.
                    oRange = oSheet.Range(oSheet.Cells(nFilaInicial, 1), oSheet.Cells(nFilaInicial, oDt.Columns.Count))

                    oRange.VerticalAlignment = Microsoft.Office.Interop.Excel.XlVAlign.xlVAlignTop
                    With oRange.Borders(Microsoft.Office.Interop.Excel.XlBordersIndex.xlEdgeTop)
                        .LineStyle = Microsoft.Office.Interop.Excel.XlLineStyle.xlContinuous
                        .ColorIndex = Microsoft.Office.Interop.Excel.XlColorIndex.xlColorIndexAutomatic
                    End With
                    With oRange.Borders(Microsoft.Office.Interop.Excel.XlBordersIndex.xlEdgeBottom)
                        .LineStyle = Microsoft.Office.Interop.Excel.XlLineStyle.xlContinuous
                        .ColorIndex = Microsoft.Office.Interop.Excel.XlColorIndex.xlColorIndexAutomatic
                    End With

                    For nColumna As Integer = 0 To oDt.Columns.Count - 1
                        oSheet.Cells(nFilaInicial, nColumna + 1) = oDt.Columns.Item(nColumna).ColumnName
                    Next

                    For nFila As Integer = 0 To oDt.Rows.Count - 1
                        For nColumna As Integer = 0 To oDt.Columns.Count - 1
                            ' Row nFila of the table lands on sheet row 10 + nFila; with 3 rows
                            ' the data fills rows 10 to 12.
                            oSheet.Cells(nFilaInicial + 1 + nFila, nColumna + 1) = oDt.Rows(nFila).Item(nColumna)
                        Next
                    Next

                    ' The total goes one row below the data, on row 9 + Count + 1; with 3 rows the
                    ' total is on row 13 with =SUM(R[-3]C:R[-1]C), covering rows 10 to 12.
                    ' Math.Max keeps the top reference at least one row up: with no rows, R[-0]
                    ' would include the total cell itself in its own sum. The query must return a
                    ' PESO_NETO2 column, or the lookup returns Nothing and Ordinal throws.
                    oSheet.Range(oSheet.Cells(nFilaInicial + oDt.Rows.Count + 1, oDt.Columns("PESO_NETO2").Ordinal + 1), oSheet.Cells(nFilaInicial + oDt.Rows.Count + 1, oDt.Columns("PESO_NETO2").Ordinal + 1)).FormulaR1C1 = "=SUM(R[-" & Math.Max(oDt.Rows.Count, 1) & "]C:R[-1]C)"
                    oSheet.Range(oSheet.Cells(nFilaInicial + oDt.Rows.Count + 1, oDt.Columns("PESO_NETO2").Ordinal + 1), oSheet.Cells(nFilaInicial + oDt.Rows.Count + 1, oDt.Columns("PESO_NETO2").Ordinal + 1)).NumberFormat = "###,###,##0.00"

                    ' Same total for IMPORTE_TOTAL, which must likewise exist among the returned
                    ' columns.
                    oSheet.Range(oSheet.Cells(nFilaInicial + oDt.Rows.Count + 1, oDt.Columns("IMPORTE_TOTAL").Ordinal + 1), oSheet.Cells(nFilaInicial + oDt.Rows.Count + 1, oDt.Columns("IMPORTE_TOTAL").Ordinal + 1)).FormulaR1C1 = "=SUM(R[-" & Math.Max(oDt.Rows.Count, 1) & "]C:R[-1]C)"
                    oSheet.Range(oSheet.Cells(nFilaInicial + oDt.Rows.Count + 1, oDt.Columns("IMPORTE_TOTAL").Ordinal + 1), oSheet.Cells(nFilaInicial + oDt.Rows.Count + 1, oDt.Columns("IMPORTE_TOTAL").Ordinal + 1)).NumberFormat = "###,###,##0.00"

                    ' Draws a line under the last data row; with no rows it falls under the header
                    ' row.
                    With oSheet.Range(oSheet.Cells(nFilaInicial + oDt.Rows.Count, 1), oSheet.Cells(nFilaInicial + oDt.Rows.Count, oDt.Columns.Count)).Borders(Microsoft.Office.Interop.Excel.XlBordersIndex.xlEdgeBottom)
                        .LineStyle = Microsoft.Office.Interop.Excel.XlLineStyle.xlContinuous
                        .ColorIndex = Microsoft.Office.Interop.Excel.XlColorIndex.xlColorIndexAutomatic
                    End With

                    ' Autofits the columns over the header, data and total rows only, so the
                    ' longer header lines in rows 1 to 8 do not widen the columns.
                    oSheet.Range(oSheet.Cells(nFilaInicial, 1), oSheet.Cells(nFilaInicial + oDt.Rows.Count + 1, oSheet.Columns.Count)).Columns.AutoFit()
                Next

                ' The normal cursor comes back before SaveAs so any error message is not shown
                ' under a wait cursor.
                Me.Cursor = Cursors.Default
                Try
                    oBook.SaveAs(sFICHERO_SALIDA)
                    bGrabado = True
                Catch ex As Exception
                    ' A failed save only clears bGrabado and shows the message, so the file is not
                    ' opened below.
                    bGrabado = False
                    MessageBox.Show(ex.Message, "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try

                Finally
                    Me.Cursor = Cursors.Default
                    ProcesandoToolStripStatusLabel.Text = ""
                    ' Cleanup: close the workbook and quit Excel first, then release each COM
                    ' reference from the innermost object out to the application.
                    If oBook IsNot Nothing Then oBook.Close()
                    oExcel.Quit()

                    LiberarObjetoCom(oRange)
                    LiberarObjetoCom(oSheet)
                    LiberarObjetoCom(oSheets)
                    LiberarObjetoCom(oBook)
                    LiberarObjetoCom(oBooks)
                    LiberarObjetoCom(oExcel)
                    oExcel = Nothing
                    ' Collecting and waiting for finalizers drops any leftover COM wrappers so the
                    ' Excel process can end.
                    GC.Collect()
                    GC.WaitForPendingFinalizers()
                End Try

                ' Only reached when no exception escaped the loop; a failure while filling sheets
                ' propagates after the Finally block.
                If bGrabado = True Then
                    ' Opens the saved workbook with the program the system associates with its
                    ' extension.
                    Process.Start(sFICHERO_SALIDA)
                End If

                ProcesandoToolStripStatusLabel.Text = ""
            End If
        End If
    End Sub

    ''' <summary>
    ''' Releases a COM reference only when one is held and is a COM object, so it can be called
    ''' safely with Nothing.
    ''' </summary>
    Private Sub LiberarObjetoCom(ByVal oObjeto As Object)
        If oObjeto IsNot Nothing AndAlso System.Runtime.InteropServices.Marshal.IsComObject(oObjeto) Then System.Runtime.InteropServices.Marshal.ReleaseComObject(oObjeto)
    End Sub

End Class

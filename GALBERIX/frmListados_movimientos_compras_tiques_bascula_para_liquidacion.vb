' Lists weighbridge tickets for one raw material within a date range, grouped by supplier, and
' sends them to a screen form, two printed reports or an Excel workbook. Only tickets with no row
' in COMPRAS_FACTURAS_TIQUES_BASCULA are listed. ActualizarToolStripButton1_Click validates the
' inputs with ValidaParametros and then fills lvProveedores with one row per supplier found by
' SQL_TIQUES_BASCULA. Each output then works per checked supplier and rebuilds its SQL from the
' text boxes at that moment. The text boxes and SQL_PARAMETROS_BUSCAR are the shared state, so the
' supplier list should be refreshed after any parameter change to keep the checked suppliers
' consistent with the filter.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT
Imports ZenlaNix
Imports Fenix_Mensajes_Pantalla

Public Class frmListados_movimientos_compras_tiques_bascula_para_liquidacion
    ''' <summary>
    ''' Extra WHERE fragment that is always joined with " AND ". It starts as the tautology "1 = 1"
    ''' so the query stays valid before any search. It is replaced only by the search dialog's
    ''' SQL_WHERE and is never reset on this form.
    ''' </summary>
    Dim SQL_PARAMETROS_BUSCAR As String = "1 = 1"
    Dim nombre_modulo As String = "Listado de tiques de báscula - para liquidación"

    ''' <summary>
    ''' Escape reuses the Salir button handler, so closing by keyboard and by button behave the
    ''' same.
    ''' </summary>
    Private Sub frmListados_movimientos_compras_tiques_bascula_para_liquidacion_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            SalirToolStripButton_Click(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' Placement depends on local configuration. In MDI mode the form sits at the top-left and may
    ''' be maximized; otherwise it takes fixed dimensions and opens 110 pixels below the menu form.
    ''' </summary>
    Private Sub frmListados_movimientos_compras_tiques_bascula_para_liquidacion_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If oConfiguracionLocal.INTERFAZ_MDI = True Then
            Me.Top = 0
            Me.Left = 0
            If oConfiguracionLocal.FORMS_MAXIMIZED = True Then
                Me.WindowState = FormWindowState.Maximized
            End If
        Else
            Me.Height = _HEIGHT_VENTANA
            Me.Width = _WIDTH_VENTANA
            Me.Top = frmMenu.Top + 110
            Me.Left = frmMenu.Left
        End If

        ' Defaults to the whole current calendar year, in the same dd/MM/yyyy text format that the
        ' date pickers write.
        txtFecha_desde.Text = Format(DateSerial(DateTime.Today.Year, 1, 1), "dd/MM/yyyy")
        txtFecha_hasta.Text = Format(DateSerial(DateTime.Today.Year, 12, 31), "dd/MM/yyyy")

        Me.txtCodigo_materia_prima.Focus()
    End Sub

    Private Sub CLEAR_LISTVIEWS()
        Me.lvProveedores.Items.Clear()

    End Sub

    Private Sub tc_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)

        Me.ActualizarToolStripButton1_Click(sender, e)

    End Sub

    ''' <summary>
    ''' Builds the supplier checklist that drives every output. The ticket query is wrapped as a
    ''' derived table and grouped by supplier number and name, so a supplier with many tickets
    ''' appears once, ordered by name. Column 0 is left empty for the checkbox, SubItems(1) holds
    ''' the number and SubItems(2) the name. Other methods read these by position, so the column
    ''' order must not change. Every row starts checked.
    ''' </summary>
    Private Sub PoblarLlProductores()

        ' PROVEEDORES (SOLO QUE VALEN LOS FACTURADOS SIN LIQUIDAR)
        ' POR NO REPETIR PROVEEDOR EN GRILLA DE TIQUES

        Me.lvProveedores.Items.Clear()

        Dim sql_listviews As String = "SELECT NUMERO_PROVEEDOR, NOMBRE_PROVEEDOR " & _
                                   "FROM (" & SQL_TIQUES_BASCULA() & ") AS TIQUES_BASCULA " & _
                                   "GROUP BY NUMERO_PROVEEDOR, NOMBRE_PROVEEDOR ORDER BY NOMBRE_PROVEEDOR"

        ' Fill opens and closes the connection itself. The table is local, so each call reflects
        ' the current query only.
        Using Adaptador As New SqlDataAdapter(sql_listviews, mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            Dim Tabla As New DataTable
            Adaptador.Fill(Tabla)
            For n As Integer = 0 To Tabla.Rows.Count - 1
                Dim art As ListViewItem = Me.lvProveedores.Items.Add("")
                art.SubItems.Add(Tabla.Rows(n).Item("NUMERO_PROVEEDOR").ToString)
                art.SubItems.Add(Tabla.Rows(n).Item("NOMBRE_PROVEEDOR").ToString)
                art.Checked = True
            Next
        End Using

    End Sub

    ''' <summary>
    ''' Screen output: after validation it needs at least one checked supplier. It copies the
    ''' checked suppliers into a typed dataset and hands that dataset, plus the current ticket SQL,
    ''' to the modal screen form.
    ''' </summary>
    Private Sub PantallaToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PantallaToolStripButton.Click
        If ValidaParametros() Then
            If lvProveedores.CheckedItems.Count = 0 Then
                oMessageBox.MostrarError("Seleccione al menos un grupo.", "LISTADOS > TIQUES DE BASCUALA PARA LIQUIDACION DE COMPRA > POR PANTALLA", "", Nothing)
                Exit Sub
            End If
            With frmListados_movimientos_compras_tiques_bascula_para_liquidacion_pantalla
                Dim MyDataSet As New DataSetListados_movimientos_compras_tiques_materia_prima
                For Each item As ListViewItem In lvProveedores.CheckedItems
                    Dim dtRow = MyDataSet.PROVEEDORES.NewPROVEEDORESRow()

                    ' SubItems(1) came from NUMERO_PROVEEDOR, so it parses as an integer unless
                    ' the list was filled from an unexpected value.
                    dtRow.NUMERO = Integer.Parse(item.SubItems(1).Text)
                    dtRow.NOMBRE = item.SubItems(2).Text
                    ' One extra lookup per checked supplier to get its document number.
                    dtRow.NUMERO_DOCUMENTO = oTABLA_PROVEEDORES.SELECT_NUMERO_DOCUMENTO(dtRow.NUMERO)

                    MyDataSet.PROVEEDORES.AddPROVEEDORESRow(dtRow)

                Next

                .ds = MyDataSet
                ' The SQL string is captured now, so the screen form uses the same filter as the
                ' current text boxes and search fragment.
                .SQL_TIQUES_BASCULA = SQL_TIQUES_BASCULA()

                .ShowDialog()

                ' ShowDialog does not dispose the default form instance, so it is disposed
                ' explicitly; the next use gets a fresh instance.
                .Dispose()
            End With
        End If
    End Sub

    ''' <summary>
    ''' Opens the ticket search with this form's date range, locked so the search cannot change it.
    ''' If the search is accepted, its WHERE fragment replaces SQL_PARAMETROS_BUSCAR and the
    ''' supplier list is reloaded. If it is cancelled, the previous fragment stays in force.
    ''' </summary>
    Private Sub BuscarToolStripDropDownButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BuscarToolStripDropDownButton.Click
        With frmBuscar_tiquets_bascula1
            .txtFecha_desde.Text = Me.txtFecha_desde.Text
            .txtFecha_hasta.Text = Me.txtFecha_hasta.Text
            .txtFecha_desde.Enabled = False
            .txtFecha_hasta.Enabled = False
            .ShowDialog()

            If Not .CANCELADO Then
                SQL_PARAMETROS_BUSCAR = .SQL_WHERE
                Me.ActualizarToolStripButton1_Click(sender, e)
            End If
            .Dispose()
        End With

    End Sub

    ''' <summary>
    ''' Only the parameters are validated here. With no supplier checked, the report loops add no
    ''' rows and both reports receive an empty IMPRIMIR_REGISTROS table.
    ''' </summary>
    Private Sub ImpresoraToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImpresoraToolStripButton.Click
        If ValidaParametros() = False Then Exit Sub

        frmReportesViewerConResumen.crv1.ReportSource = CrearReporteDetallado()
        frmReportesViewerConResumen.crv2.ReportSource = CrearReporteResumido()
        frmReportesViewerConResumen.Text = Me.Text
        frmReportesViewerConResumen.ShowDialog()
        frmReportesViewerConResumen.Dispose()
    End Sub

    ''' <summary>
    ''' Detailed report: points the report's first data source at the application database. It then
    ''' collects the REGISTRO of every listed ticket of each checked supplier into
    ''' IMPRIMIR_REGISTROS, binds that table and sets the header parameters.
    ''' </summary>
    Private Function CrearReporteDetallado() As cListados_movimientos_compras_tiques_bascula_para_liquidacion_detallado
        Dim loRpt As New cListados_movimientos_compras_tiques_bascula_para_liquidacion_detallado

        loRpt.DataSourceConnections.Item(0).SetConnection(mDB.SERVIDOR_SET_CONECTION_CRYSTAL, mDB.NOMBRE_BASE_DATOS, mDB.INTEGRATED_SECURITY)
        loRpt.DataSourceConnections.Item(0).SetLogon(mDB.LOGIN_NAME_SQLSERVER, mDB.PASSWORD_SQLSERVER)

        Dim MyDataSet As New DataSetListados_movimientos_compras_tiques_para_liquidacion

        For Each item As ListViewItem In lvProveedores.CheckedItems

            ' The supplier number is appended unquoted as a numeric literal, taken from the list
            ' filled from NUMERO_PROVEEDOR.
            Dim sSQL As String = "SELECT REGISTRO " & _
                                 "FROM (" & SQL_TIQUES_BASCULA() & ") AS TIQUES_BASCULA " & _
                                 "WHERE TIQUES_BASCULA.NUMERO_PROVEEDOR = " & item.SubItems(1).Text


            Using Adaptador_img As New SqlDataAdapter(sSQL, mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                ' Fill appends to the same DataTable on each pass, so the table ends up holding
                ' the tickets of all checked suppliers together.
                Adaptador_img.Fill(MyDataSet.IMPRIMIR_REGISTROS)
            End Using

        Next

        ' The table must be bound before VerifyDatabase and the parameters are set, so the report
        ' validates against the collected rows.
        loRpt.Database.Tables.Item("IMPRIMIR_REGISTROS").SetDataSource(MyDataSet.IMPRIMIR_REGISTROS)

        loRpt.VerifyDatabase()

        loRpt.SetParameterValue("REGISTRO_CUIT", mDB.REGISTRO_CUIT)
        ' These parses succeed because ValidaParametros already checked both dates with TryParse.
        loRpt.SetParameterValue("FECHA_DESDE", Date.Parse(txtFecha_desde.Text))
        loRpt.SetParameterValue("FECHA_HASTA", Date.Parse(txtFecha_hasta.Text))
        loRpt.SetParameterValue("NOMBRE_EMPRESA", oTABLA_CUITS.SELECT_NOMBRE(mDB.REGISTRO_CUIT))
        loRpt.SetParameterValue("DIRECCION_EMPRESA", oTABLA_CUITS.SELECT_DIRECCION_EMPRESA(mDB.REGISTRO_CUIT))
        loRpt.SetParameterValue("CUIT_EMPRESA", oTABLA_CUITS.SELECT_CUIT(mDB.REGISTRO_CUIT))
        loRpt.SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)


        Return loRpt
    End Function

    ''' <summary>
    ''' Summary report: the same data collection and connection setup as CrearReporteDetallado, and
    ''' the same parameter names, but a different report class. Changes to the ticket selection must
    ''' be kept in step in both methods.
    ''' </summary>
    Private Function CrearReporteResumido() As cListados_movimientos_compras_tiques_bascula_para_liquidacion_resumido
        Dim loRpt As New cListados_movimientos_compras_tiques_bascula_para_liquidacion_resumido

        loRpt.DataSourceConnections.Item(0).SetConnection(mDB.SERVIDOR_SET_CONECTION_CRYSTAL, mDB.NOMBRE_BASE_DATOS, mDB.INTEGRATED_SECURITY)
        loRpt.DataSourceConnections.Item(0).SetLogon(mDB.LOGIN_NAME_SQLSERVER, mDB.PASSWORD_SQLSERVER)

        Dim MyDataSet As New DataSetListados_movimientos_compras_tiques_para_liquidacion

        For Each item As ListViewItem In lvProveedores.CheckedItems
            Dim sSQL As String = "SELECT REGISTRO " & _
                                 "FROM (" & SQL_TIQUES_BASCULA() & ") AS TIQUES_BASCULA " & _
                                 "WHERE TIQUES_BASCULA.NUMERO_PROVEEDOR = " & item.SubItems(1).Text

            Using Adaptador_img As New SqlDataAdapter(sSQL, mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                Adaptador_img.Fill(MyDataSet.IMPRIMIR_REGISTROS)
            End Using
        Next
        loRpt.Database.Tables.Item("IMPRIMIR_REGISTROS").SetDataSource(MyDataSet.IMPRIMIR_REGISTROS)

        loRpt.VerifyDatabase()

        loRpt.SetParameterValue("FECHA_DESDE", Date.Parse(txtFecha_desde.Text))
        loRpt.SetParameterValue("FECHA_HASTA", Date.Parse(txtFecha_hasta.Text))

        loRpt.SetParameterValue("REGISTRO_CUIT", mDB.REGISTRO_CUIT)
        loRpt.SetParameterValue("NOMBRE_EMPRESA", oTABLA_CUITS.SELECT_NOMBRE(mDB.REGISTRO_CUIT))
        loRpt.SetParameterValue("DIRECCION_EMPRESA", oTABLA_CUITS.SELECT_DIRECCION_EMPRESA(mDB.REGISTRO_CUIT))
        loRpt.SetParameterValue("CUIT_EMPRESA", oTABLA_CUITS.SELECT_CUIT(mDB.REGISTRO_CUIT))
        loRpt.SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)

        Return loRpt
    End Function

    Private Sub SalirToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalirToolStripButton.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Facil returns the chosen code, or an empty string when the search is closed without a
    ''' choice, in which case the text box is left unchanged.
    ''' </summary>
    Private Sub cmdBuscarMateriaPrima_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBuscarMateriaPrima.Click
        Dim items_venta As String
        items_venta = oBuscar_items_venta_sin_precio.Facil(True, True, True, True, True, False, True, True, True, Nothing)
        If items_venta = "" Then
            Exit Sub
        End If
        Me.txtCodigo_materia_prima.Text = items_venta
        Me.txtDescripcion.Text = oTABLA_ITEMS_VENTA.SELECT_DESCRIPCION(items_venta, Nothing)

        ' Focusing the code box and sending TAB moves focus to the next control, which fires
        ' LostFocus and re-checks the code.
        Me.txtCodigo_materia_prima.Focus()
        SendKeys.Send("{TAB}")

    End Sub

    Private Sub txtCodigo_materia_prima_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCodigo_materia_prima.GotFocus
        Me.txtCodigo_materia_prima.SelectAll()
    End Sub

    ''' <summary>
    ''' Typed characters go through the shared KeyPressed helper in its numeric mode.
    ''' </summary>
    Private Sub txtCodigo_materia_prima_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodigo_materia_prima.KeyPress
        KeyPressed(e, KeyPressedENUM.numero)
    End Sub

    ''' <summary>
    ''' Keeps the description in step with the code. An unknown or empty code blanks the description
    ''' instead of leaving a stale one.
    ''' </summary>
    Private Sub txtCodigo_materia_prima_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCodigo_materia_prima.LostFocus
        If Not oTABLA_ITEMS_VENTA.EXISTE(txtCodigo_materia_prima.Text) Then
            txtDescripcion.Text = ""
            Exit Sub
        End If
        txtDescripcion.Text = oTABLA_ITEMS_VENTA.SELECT_DESCRIPCION(txtCodigo_materia_prima.Text, Nothing)

    End Sub

    ''' <summary>
    ''' Reloads the supplier list only when validation passes, so a bad code or date leaves the
    ''' previous list on screen.
    ''' </summary>
    Private Sub ActualizarToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActualizarToolStripButton1.Click
        If Not ValidaParametros() Then Exit Sub

        PoblarLlProductores()
    End Sub


    Private Sub ExcelToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExcelToolStripButton.Click
        If ValidaParametros() Then
            Excel_por_proveedor()
        End If

    End Sub

    ''' <summary>
    ''' Excel export: requires at least one checked supplier and a target file. It then writes one
    ''' worksheet per checked supplier, filling each with its own ticket query, and saves, closes
    ''' and opens the file.
    ''' </summary>
    Private Sub Excel_por_proveedor()
        Dim dialog As New SaveFileDialog()
        If lvProveedores.CheckedItems.Count = 0 Then
            MessageBox.Show("Seleccione los proveedores.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        Dim tf As Boolean = True
        Dim archivo As String = ""
        archivo = "TIQUES BASCULA POR PROVEEDOR"

        dialog.Filter = "Archivo de Microsoft Excel (*.XLSX)|*.XLSX"
        dialog.DefaultExt = "XLSX"
        dialog.FileName = archivo
        dialog.InitialDirectory = System.Environment.GetFolderPath(Environment.SpecialFolder.Personal)
        If dialog.ShowDialog() = System.Windows.Forms.DialogResult.Cancel Then Exit Sub
        archivo = dialog.FileName


        ProcesandoToolStripStatusLabel.Text = "Procesando..."
        Me.Cursor = Cursors.WaitCursor

        Dim exApp As New Microsoft.Office.Interop.Excel.Application
        Dim exBk As Microsoft.Office.Interop.Excel.Workbook = exApp.Workbooks.Add
        Dim exSheet As Microsoft.Office.Interop.Excel.Worksheet


        ' Suppresses Excel prompts, including the overwrite prompt on SaveAs when the chosen file
        ' already exists.
        exApp.DisplayAlerts = False
        For i As Integer = 0 To lvProveedores.CheckedItems.Count - 1
            Dim item = lvProveedores.CheckedItems(i)
            ' A new workbook already contains some sheets, so those are reused first. After that,
            ' each new sheet is added after the previous one, which is worksheet i in Excel's
            ' 1-based index.
            If exBk.Worksheets.Count >= (i + 1) Then
                exSheet = exBk.Worksheets(i + 1)
            Else
                exSheet = exBk.Worksheets.Add(, exBk.Worksheets(i))
            End If
            ' Sheets are named 1, 2, 3… in checked order, not by supplier.
            exSheet.Name = (i + 1).ToString

            exSheet.Cells.Item(1, 1) = oTABLA_CUITS.SELECT_NOMBRE(mDB.REGISTRO_CUIT)
            exSheet.Cells.Item(2, 1) = oTABLA_CUITS.SELECT_DIRECCION_EMPRESA(mDB.REGISTRO_CUIT)
            ' The leading apostrophe makes Excel store the CUIT as text, so it is not turned into
            ' a number.
            exSheet.Cells.Item(3, 1) = "'CUIT: " & oTABLA_CUITS.SELECT_CUIT(mDB.REGISTRO_CUIT)

            exSheet.Cells.Item(5, 1) = "LISTADO DE TIQUES DE BASCULA POR MATERIA PRIMA (POR PROVEEDOR)"
            exSheet.Range(exSheet.Cells(5, 1), exSheet.Cells(5, 1)).Font.Underline = Microsoft.Office.Interop.Excel.XlUnderlineStyle.xlUnderlineStyleSingle

            exSheet.Cells.Item(6, 1) = "DESDE: " & txtFecha_desde.Text & " - HASTA: " & txtFecha_hasta.Text
            exSheet.Range(exSheet.Cells(6, 1), exSheet.Cells(6, 1)).Font.Underline = Microsoft.Office.Interop.Excel.XlUnderlineStyle.xlUnderlineStyleSingle
            If TituloFiltroToolStripStatusLabel.Text.Trim <> "" Then
                exSheet.Cells.Item(7, 1) = TituloFiltroToolStripStatusLabel.Text
            End If
            exSheet.Cells.Item(8, 1) = "PROVEEDOR : " & item.SubItems(2).Text

            ' Layout: rows 1–8 hold the header, row 9 (fila) holds the column names, and data
            ' starts at row 10. With 5 tickets the data fills rows 10–14 and the totals go in row
            ' 15 = fila + Rows.Count + 1.
            Dim fila As Integer = 9
            Dim DT As New DataTable
            Using con As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                ' Repeats the filter of SQL_TIQUES_BASCULA, adds this supplier and a date/registro
                ' ordering, and returns the base query's full column set. Any change to the filter
                ' has to be made here too.
                Dim sql = oTIQUES_BASCULA.SQL & _
                        " WHERE TIQUES_BASCULA.REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & _
                        " AND TIQUES_BASCULA.ANULADO = 0" & _
                        " AND TIQUES_BASCULA.CODIGO_MATERIA_PRIMA = '" & txtCodigo_materia_prima.Text.Replace("'", "''") & "'" & _
                        " AND TIQUES_BASCULA.TIPO_CONTROL_FACTURACION = " & eTipoTiqueBascula.FACTURACION & _
                        " AND TIQUES_BASCULA.TIPO_PRODUCTOR = " & eTipoProductor.PROVEEDOR & _
                        " AND TIQUES_BASCULA.NUMERO_PROVEEDOR = " & item.SubItems(1).Text & _
                        " AND TIQUES_BASCULA.FECHA >= '" & Format(DateTime.Parse(txtFecha_desde.Text), "yyyyMMdd") & _
                        "' AND TIQUES_BASCULA.FECHA <= '" & Format(DateTime.Parse(txtFecha_hasta.Text), "yyyyMMdd") & "'" & _
                        " AND " & SQL_PARAMETROS_BUSCAR & "" & _
                        " AND NOT EXISTS (SELECT * FROM COMPRAS_FACTURAS_TIQUES_BASCULA " & _
                        "WHERE REGISTRO_CUIT = TIQUES_BASCULA.REGISTRO_CUIT " & _
                        "AND REGISTRO_TIQUE_BASCULA = TIQUES_BASCULA.REGISTRO)" & _
                        " ORDER BY TIQUES_BASCULA.FECHA, TIQUES_BASCULA.REGISTRO"

                Using ADAptador As New SqlClient.SqlDataAdapter(sql, con)
                    ADAptador.Fill(DT)
                End Using
            End Using

            ' Top and bottom borders on the column-name row span as many columns as the query
            ' returned.
            With exSheet.Range(exSheet.Cells(fila, 1), exSheet.Cells(fila, DT.Columns.Count))

                .VerticalAlignment = Microsoft.Office.Interop.Excel.XlVAlign.xlVAlignTop
                Dim border As Microsoft.Office.Interop.Excel.Border = .Borders(Microsoft.Office.Interop.Excel.XlBordersIndex.xlEdgeTop)
                border.LineStyle = Microsoft.Office.Interop.Excel.XlLineStyle.xlContinuous
                border.ColorIndex = Microsoft.Office.Interop.Excel.XlColorIndex.xlColorIndexAutomatic

                border = .Borders(Microsoft.Office.Interop.Excel.XlBordersIndex.xlEdgeBottom)
                border.LineStyle = Microsoft.Office.Interop.Excel.XlLineStyle.xlContinuous
                border.ColorIndex = Microsoft.Office.Interop.Excel.XlColorIndex.xlColorIndexAutomatic


            End With

            For j As Integer = 0 To DT.Columns.Count - 1 Step 1
                exSheet.Cells.Item(fila, j + 1) = DT.Columns(j).ColumnName
            Next
            For r = 0 To DT.Rows.Count - 1 Step 1
                For c = 0 To DT.Columns.Count - 1 Step 1
                    ' Cells receive the raw DataTable values, so Excel applies its own typing to
                    ' numbers and dates.
                    exSheet.Cells.Item(fila + 1 + r, c + 1) = DT.Rows(r).Item(c)
                Next
            Next

            ' TOTALES DE LIQUIDACION DE COMPRA
            exSheet.Range(exSheet.Cells(fila + DT.Rows.Count + 1, DT.Columns("PESO_NETO2").Ordinal + 1), exSheet.Cells(fila + DT.Rows.Count + 1, DT.Columns("PESO_NETO2").Ordinal + 1)).FormulaR1C1 = "=SUM(R[-" & DT.Rows.Count & "]C:R[-1]C)"
            ' PESO_NETO2 and IMPORTE_TOTAL are located by column name, so both must exist in the
            ' base query's result. With 5 rows, the relative formula SUM(R[-5]C:R[-1]C) in row 15
            ' sums rows 10–14 of that column.
            exSheet.Range(exSheet.Cells(fila + DT.Rows.Count + 1, DT.Columns("PESO_NETO2").Ordinal + 1), exSheet.Cells(fila + DT.Rows.Count + 1, DT.Columns("PESO_NETO2").Ordinal + 1)).NumberFormat = "###,###,##0.00"

            ' Same relative sum for IMPORTE_TOTAL, placed in the totals row under its own column.
            exSheet.Range(exSheet.Cells(fila + DT.Rows.Count + 1, DT.Columns("IMPORTE_TOTAL").Ordinal + 1), exSheet.Cells(fila + DT.Rows.Count + 1, DT.Columns("IMPORTE_TOTAL").Ordinal + 1)).FormulaR1C1 = "=SUM(R[-" & DT.Rows.Count & "]C:R[-1]C)"
            exSheet.Range(exSheet.Cells(fila + DT.Rows.Count + 1, DT.Columns("IMPORTE_TOTAL").Ordinal + 1), exSheet.Cells(fila + DT.Rows.Count + 1, DT.Columns("IMPORTE_TOTAL").Ordinal + 1)).NumberFormat = "###,###,##0.00"

            ' A bottom border under the last data row (fila + Rows.Count) separates the data from
            ' the totals row.
            With exSheet.Range(exSheet.Cells(fila + DT.Rows.Count, 1), exSheet.Cells(fila + DT.Rows.Count, DT.Columns.Count))
                Dim border As Microsoft.Office.Interop.Excel.Border = .Borders(Microsoft.Office.Interop.Excel.XlBordersIndex.xlEdgeBottom)
                border.LineStyle = Microsoft.Office.Interop.Excel.XlLineStyle.xlContinuous
                border.ColorIndex = Microsoft.Office.Interop.Excel.XlColorIndex.xlColorIndexAutomatic
            End With

            ' Autofits every sheet column over the header-to-totals rows, so the long title rows
            ' above do not widen column A.
            exSheet.Range(exSheet.Cells(fila, 1), exSheet.Cells(fila + DT.Rows.Count + 1, exSheet.Columns.Count)).Columns.AutoFit()


        Next

        ' The cursor is restored before the save, so an error message does not show a wait cursor.
        Me.Cursor = Cursors.Default

        ' If the save fails, tf stays False and the file is not opened; the workbook is still
        ' closed and Excel quit afterwards.
        Try
            exBk.SaveAs(archivo)
            tf = True
        Catch ex As Exception
            tf = False
            MessageBox.Show(ex.Message, "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        'RELEASE RESOURCES
        exBk.Close()
        exApp.Quit()
        exApp = Nothing
        If tf = True Then
            ' Opens the saved workbook with the application associated with .XLSX.
            Process.Start(archivo)
        End If
        ProcesandoToolStripStatusLabel.Text = ""

    End Sub


    ''' <summary>
    ''' Selecting the whole text on entry lets a typed date replace the old one.
    ''' </summary>
    Private Sub txtFecha_desde_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFecha_desde.GotFocus
        Me.txtFecha_desde.SelectAll()
    End Sub


    ''' <summary>
    ''' Typed characters go through the shared KeyPressed helper in its date mode.
    ''' </summary>
    Private Sub txtFecha_desde_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFecha_desde.KeyPress
        KeyPressed(e, KeyPressedENUM.fecha)
    End Sub

    Private Sub txtFecha_hasta_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFecha_hasta.GotFocus
        Me.txtFecha_hasta.SelectAll()
    End Sub

    Private Sub txtFecha_hasta_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFecha_hasta.KeyPress
        KeyPressed(e, KeyPressedENUM.fecha)
    End Sub

    ''' <summary>
    ''' The pickers write back the same dd/MM/yyyy format that the text boxes and ValidaParametros
    ''' use.
    ''' </summary>
    Private Sub dtpHasta_CloseUp(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpHasta.CloseUp
        Me.txtFecha_hasta.Text = Format(Me.dtpHasta.Value, "dd/MM/yyyy")
    End Sub

    Private Sub dtpDesde_CloseUp(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpDesde.CloseUp
        Me.txtFecha_desde.Text = Format(Me.dtpDesde.Value, "dd/MM/yyyy")

    End Sub

    ''' <summary>
    ''' Gate for every output and the refresh. The code must be non-empty and exist, and both dates
    ''' must parse. Passing True skips the two code checks entirely, but bad dates still return
    ''' False, silently. Only after all checks pass are the dates and code stored in a per-user
    ''' registry key.
    ''' </summary>
    Private Function ValidaParametros(Optional ByVal desactivar_messagebox As Boolean = False) As Boolean
        If txtCodigo_materia_prima.Text = "" AndAlso Not desactivar_messagebox Then
            MessageBox.Show("Código de materia prima inválido.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End If

        If Not oTABLA_ITEMS_VENTA.EXISTE(txtCodigo_materia_prima.Text) AndAlso Not desactivar_messagebox Then
            MessageBox.Show("Código de materia inexistente.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End If

        Dim fecha_desde As Date
        ' TryParse reads the text with the current culture, the same one the later Date.Parse
        ' calls use.
        If Not Date.TryParse(txtFecha_desde.Text, fecha_desde) Then
            If Not desactivar_messagebox Then
                MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
            Return False
        End If

        Dim fecha_hasta As Date
        If Not Date.TryParse(txtFecha_hasta.Text, fecha_hasta) Then
            If Not desactivar_messagebox Then
                MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
            Return False
        End If

        ' GRABA EL ULTIMO VALOR DE FECHAS
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Fénix Software\GT", "LISTADOS_MOVIMIENTOS_FECHA_DESDE", txtFecha_desde.Text)
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Fénix Software\GT", "LISTADOS_MOVIMIENTOS_FECHA_HASTA", txtFecha_hasta.Text)
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Fénix Software\GT", "LISTADOS_MOVIMIENTOS_CODIGO_MATERIA_PRIMA", txtCodigo_materia_prima.Text)

        Return True
    End Function

    ''' <summary>
    ''' Rebuilt on each call from the current text boxes, so it always matches what is on screen.
    ''' The filters are the current company, not annulled, this raw material, the billing-control
    ''' ticket type, supplier producers, the date range, the search fragment, and no linked purchase
    ''' invoice row. Quotes in the code are doubled, so O'X becomes 'O''X'. Dates are reformatted
    ''' from dd/MM/yyyy to yyyyMMdd, which SQL Server reads the same way whatever its language
    ''' setting.
    ''' </summary>
    Private Function SQL_TIQUES_BASCULA() As String
        ' SELECCIONA LOS TIQUES QUE NO TIENEN FACTURA DE COMPRA ASOCIADA
        Return oTIQUES_BASCULA.SQL & _
                        " WHERE TIQUES_BASCULA.REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & _
                        " AND TIQUES_BASCULA.ANULADO = 0" & _
                        " AND TIQUES_BASCULA.CODIGO_MATERIA_PRIMA = '" & txtCodigo_materia_prima.Text.Replace("'", "''") & "'" & _
                        " AND TIQUES_BASCULA.TIPO_CONTROL_FACTURACION = " & eTipoTiqueBascula.FACTURACION & _
                        " AND TIQUES_BASCULA.TIPO_PRODUCTOR = " & eTipoProductor.PROVEEDOR & _
                        " AND TIQUES_BASCULA.FECHA >= ' " & Format(DateTime.Parse(txtFecha_desde.Text), "yyyyMMdd") & _
                        "' AND TIQUES_BASCULA.FECHA <= ' " & Format(DateTime.Parse(txtFecha_hasta.Text), "yyyyMMdd") & "'" & _
                        " AND " & SQL_PARAMETROS_BUSCAR & "" & _
                        "  AND NOT EXISTS (SELECT * FROM COMPRAS_FACTURAS_TIQUES_BASCULA " & _
                        "WHERE REGISTRO_CUIT = TIQUES_BASCULA.REGISTRO_CUIT " & _
                        "AND REGISTRO_TIQUE_BASCULA = TIQUES_BASCULA.REGISTRO)"

    End Function

    ''' <summary>
    ''' Checks every supplier row so that all of them feed the outputs.
    ''' </summary>
    Private Sub SeleccionarTodoToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SeleccionarTodoToolStripButton.Click

        ' TODAS LAS ITEMS
        For Each it As ListViewItem In Me.lvProveedores.Items
            it.Checked = True
        Next
    End Sub
    ''' <summary>
    ''' Unchecks every row; the screen and Excel outputs then refuse to run until one is checked
    ''' again.
    ''' </summary>
    Private Sub DeseleccionarTodoToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeseleccionarTodoToolStripButton.Click

        ' TODAS LAS ITEMS
        For Each it As ListViewItem In Me.lvProveedores.Items
            it.Checked = False
        Next
    End Sub
End Class

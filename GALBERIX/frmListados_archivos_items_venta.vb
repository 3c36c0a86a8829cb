' Lists the sale items of the current REGISTRO_CUIT with their prices from one chosen price list,
' either ungrouped or grouped by item family, VAT rate type or department. The output can be an
' Excel workbook built through Office interop, an on-screen form or a Crystal Reports printout.
' The constructor fills the price list combo and builds dtEncabezadoXLSX, the column layout that
' the three Excel exports share. Switching tabs refills the checkable list for the grouping shown,
' and the Excel exports and printouts then run one query per checked entry using the code in
' SubItems(1). The Excel button picks its export by tab index, while the screen and print buttons
' pick by tab page name.
Imports ZenlaNix
Imports Fenix_Datos_GT
Imports Fenix_Mensajes_Pantalla

Public Class frmListados_archivos_items_venta

    Dim dtItems As New DataTable
    Dim bsItems As New BindingSource
    ''' <summary>
    ''' Column layout for every Excel export, with one row per sheet column, in sheet order. CAMPO
    ''' names the result column to read, LEYENDA is the header text and FORMATO is an optional Excel
    ''' number format. Adding a row here adds a column to all three exports, so its CAMPO must exist
    ''' in the get_SQL result.
    ''' </summary>
    Dim dtEncabezadoXLSX As New DataTable

    ''' <summary>
    ''' Everything built here only depends on REGISTRO_CUIT, so it happens once per form instance
    ''' and not on each tab change or export.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
        Dim _Consulta_SQL As String = "SELECT CODIGO, DESCRIPCION FROM TABLA_LISTAS_PRECIOS WHERE REGISTRO_CUIT = @REGISTRO_CUIT"
        ' Only the price lists of the current CUIT are offered, and each export or report later
        ' passes the selected CODIGO as @CODIGO_LISTA_PRECIOS.
        Using sqlDataAdapterListasPrecios As New SqlClient.SqlDataAdapter(_Consulta_SQL, CADENA_CONEXION_SQLSERVER())
            sqlDataAdapterListasPrecios.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
            Dim dt As New DataTable
            sqlDataAdapterListasPrecios.Fill(dt)
            Dim bs As New BindingSource
            bs.DataSource = dt
            txtCodigo_lista_precios.ValueMember = "CODIGO"
            txtCodigo_lista_precios.DisplayMember = "DESCRIPCION"
            ' The sort is set on the BindingSource rather than in the SQL, so the combo lists by
            ' description while SelectedValue still yields CODIGO.
            bs.Sort = "DESCRIPCION"
            txtCodigo_lista_precios.DataSource = bs
            ' Starting with no selection means SelectedValue stays Nothing unless Load manages to
            ' set it. Every action button checks for Nothing before using it.
            txtCodigo_lista_precios.SelectedIndex = -1
        End Using


        ' The table is rebuilt from scratch, so the field initializer's instance is replaced. The
        ' exports only ever read the rows added below.
        dtEncabezadoXLSX = New DataTable
        dtEncabezadoXLSX.Columns.Add("CAMPO", GetType(System.String))
        dtEncabezadoXLSX.Columns.Add("LEYENDA", GetType(System.String))
        dtEncabezadoXLSX.Columns.Add("ALINEADO", GetType(System.String))
        dtEncabezadoXLSX.Columns.Add("TOTALIZA", GetType(System.Boolean))
        dtEncabezadoXLSX.Columns.Add("FORMATO", GetType(System.String))

        Dim nRow_ As DataRow
        nRow_ = dtEncabezadoXLSX.NewRow
        ' DataRow column lookup ignores case when there is no exact match, so the lowercase names
        ' reach the uppercase columns declared above.
        nRow_.Item("campo") = "CODIGO"
        nRow_.Item("leyenda") = "CODIGO"
        nRow_.Item("alineado") = "IZQUIERDA"
        ' Rows that never set FORMATO keep a DBNull there, which ToString turns into an empty
        ' string. The format loop in each export skips those columns.
        nRow_.Item("totaliza") = False
        dtEncabezadoXLSX.Rows.Add(nRow_)

        nRow_ = dtEncabezadoXLSX.NewRow
        nRow_.Item("campo") = "DESCRIPCION"
        nRow_.Item("leyenda") = "DESCRIPCION"
        nRow_.Item("alineado") = "IZQUIERDA"
        nRow_.Item("totaliza") = False
        dtEncabezadoXLSX.Rows.Add(nRow_)

        nRow_ = dtEncabezadoXLSX.NewRow
        nRow_.Item("campo") = "DESCRIPCION_FAMILIA"
        nRow_.Item("leyenda") = "FAMILIA"
        nRow_.Item("alineado") = "IZQUIERDA"
        nRow_.Item("totaliza") = False
        dtEncabezadoXLSX.Rows.Add(nRow_)

        nRow_ = dtEncabezadoXLSX.NewRow
        nRow_.Item("campo") = "UNIDAD_MEDIDA"
        nRow_.Item("leyenda") = "UNIDAD DE MEDIDA"
        nRow_.Item("alineado") = "IZQUIERDA"
        nRow_.Item("totaliza") = False
        dtEncabezadoXLSX.Rows.Add(nRow_)

        nRow_ = dtEncabezadoXLSX.NewRow
        nRow_.Item("campo") = "DESCRIPCION_TIPO_PORCENTAJE_IVA"
        nRow_.Item("leyenda") = "% IVA"
        nRow_.Item("alineado") = "IZQUIERDA"
        nRow_.Item("totaliza") = False
        dtEncabezadoXLSX.Rows.Add(nRow_)

        nRow_ = dtEncabezadoXLSX.NewRow
        nRow_.Item("campo") = "PRECIO_NETO"
        nRow_.Item("leyenda") = "PRECIO NETO"
        nRow_.Item("alineado") = "DERECHA"
        nRow_.Item("totaliza") = False
        ' With this format, a price of 1234567.5 shows as 1,234,567.50 and a price of 0 shows as
        ' 0.00, because of the thousands separators and two fixed decimals.
        nRow_.Item("formato") = "###,###,##0.00"
        dtEncabezadoXLSX.Rows.Add(nRow_)

        nRow_ = dtEncabezadoXLSX.NewRow
        nRow_.Item("campo") = "PRECIO_FINAL"
        nRow_.Item("leyenda") = "PRECIO_FINAL"
        nRow_.Item("alineado") = "DERECHA"
        nRow_.Item("totaliza") = False
        nRow_.Item("formato") = "###,###,##0.00"
        dtEncabezadoXLSX.Rows.Add(nRow_)

    End Sub

    ''' <summary>
    ''' Sizes and places the window according to the local configuration, then preselects a price
    ''' list once the constructor has bound the combo.
    ''' </summary>
    Private Sub frmArchivosItemsVentaI1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If oConfiguracionLocal.INTERFAZ_MDI Then
            Me.Top = 0
            Me.Left = 0
            If oConfiguracionLocal.FORMS_MAXIMIZED Then
                WindowState = FormWindowState.Maximized
            End If
        Else
            Me.Height = _HEIGHT_VENTANA
            Me.Width = _WIDTH_VENTANA
            ' Outside MDI mode the form opens just below the main menu window and lines up with
            ' its left edge.
            Me.Top = frmMenu.Top + 110
            Me.Left = frmMenu.Left
        End If
        ' SelectedValue is matched against the CODIGO ValueMember set in the constructor.
        txtCodigo_lista_precios.SelectedValue = 1 'Lista normal.
    End Sub

    Private Sub cmdSalir_Click(sender As Object, e As EventArgs) Handles cmdSalir.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Guards against a missing price list before any Save dialog or Excel instance is started, and
    ''' returns focus to the combo so the user can choose one.
    ''' </summary>
    Private Sub ExcelToolStripButton_Click(sender As Object, e As EventArgs) Handles ExcelToolStripButton.Click

        If txtCodigo_lista_precios.SelectedValue Is Nothing Then
            oMessageBox.MostrarError("Código de lista de precios incorrecto.", "Generar Excel desde Listado de Items de venta.", "Indique la lista de precios.")
            txtCodigo_lista_precios.Focus()
            Exit Sub
        End If

        ' Dispatch is by tab position, so the tab order in the designer must stay: 0 ungrouped, 1
        ' family, 2 VAT rate type. Any other index, such as the department tab, matches no case
        ' and the button does nothing.
        Select Case TabControl1.SelectedIndex
            Case 0
                Excel_sin_agrupar()
            Case 1
                Excel_por_codigo_familia()
            Case 2
                Excel_por_alicuota_iva()
        End Select
    End Sub

    ''' <summary>
    ''' Builds a single-sheet workbook holding every item of the CUIT in the chosen price list. The
    ''' steps are company header, column headers, data rows, formats and autofit, followed by save,
    ''' close and opening the file.
    ''' </summary>
    Private Sub Excel_sin_agrupar()
        Dim _Resultado As Boolean = True
        Dim _XLSX_FILENAME As String = ""

        _XLSX_FILENAME = "LISTADO DE ITEMS DE VENTA"

        Try
            ' The dialog runs before Excel is started. A cancel or an exception here leaves the
            ' method with no Excel process created.
            SaveDlg.Filter = "Archivo de Microsoft Excel (*.XLSX)|*.XLSX"
            SaveDlg.DefaultExt = "XLSX"
            SaveDlg.FileName = _XLSX_FILENAME
            SaveDlg.InitialDirectory = System.Environment.GetFolderPath(System.Environment.SpecialFolder.Personal)
            If SaveDlg.ShowDialog() = DialogResult.Cancel Then Exit Sub
        Catch ex As Exception
            oMessageBox.MostrarExepcion(ex.Message, "Exportar a Microsoft Excel en Listadod e items de venta.", ex)
            Exit Sub
        End Try

        ' The path the user picked replaces the suggested file name and is used for both SaveAs
        ' and Process.Start.
        _XLSX_FILENAME = SaveDlg.FileName

        ProcesandoToolStripStatusLabel.Text = "Procesando..."
        Me.Cursor = Cursors.WaitCursor

        ' Starts a separate Excel process through COM. This process stays alive until Quit is
        ' called further down.
        Dim oExcel As New Microsoft.Office.Interop.Excel.Application
        Dim oBooks As Microsoft.Office.Interop.Excel.Workbook
        Dim oSheet As Microsoft.Office.Interop.Excel.Worksheet

        oBooks = oExcel.Workbooks.Add
        ' With alerts off, SaveAs overwrites an existing file of the same name without asking, and
        ' Close does not ask to save.
        oExcel.DisplayAlerts = False

        oSheet = oBooks.Sheets(1)

        ' Rows 1 to 3 carry the company name, the address line (street - locality - province) and
        ' the CUIT, all looked up for REGISTRO_CUIT.
        oSheet.Cells(1, 1) = oTABLA_CUITS.SELECT_NOMBRE(REGISTRO_CUIT)
        oSheet.Cells(2, 1) = oTABLA_CUITS.SELECT_CALLE(REGISTRO_CUIT) & " - " & oTABLA_CUITS.SELECT_LOCALIDAD(REGISTRO_CUIT) & " - " & oTIPOS_PROVINCIA.SELECT_NOMBRE(oTABLA_CUITS.SELECT_CODIGO_PROVINCIA(REGISTRO_CUIT))
        ' The leading apostrophe makes Excel store the cell as text, so the CUIT line is never
        ' reinterpreted as a number or formula.
        oSheet.Cells(3, 1) = "'CUIT: " & oTABLA_CUITS.SELECT_CUIT(REGISTRO_CUIT)

        oSheet.Cells(5, 1) = "LISTADO DE ITEMS DE VENTA"
        oSheet.Range(oSheet.Cells(5, 1), oSheet.Cells(5, 1)).Font.Underline = Microsoft.Office.Interop.Excel.XlUnderlineStyle.xlUnderlineStyleSingle

        'Debe existir la tabla dtEncabezadosXLSX
        Dim _FilaInicial As Integer = 7
        ' Row 7 holds the headers, with layout row i written to column i + 1. With the seven
        ' layout rows, the headers fill A7 to G7.
        For _i As Integer = 0 To dtEncabezadoXLSX.Rows.Count - 1
            oSheet.Cells(_FilaInicial, _i + 1) = dtEncabezadoXLSX.Rows(_i).Item("leyenda")
        Next

        ' The header range is as wide as the layout, so seven layout rows give A7:G7, which is
        ' then aligned to the top and ruled above and below.
        Dim XlRange As Microsoft.Office.Interop.Excel.Range = oSheet.Range(oSheet.Cells(_FilaInicial, 1), oSheet.Cells(_FilaInicial, dtEncabezadoXLSX.Rows.Count))
        XlRange.VerticalAlignment = Microsoft.Office.Interop.Excel.XlVAlign.xlVAlignTop
        With XlRange.Borders(Microsoft.Office.Interop.Excel.XlBordersIndex.xlEdgeTop)
            .LineStyle = Microsoft.Office.Interop.Excel.XlLineStyle.xlContinuous
            .ColorIndex = Microsoft.Office.Interop.Excel.XlColorIndex.xlColorIndexAutomatic
        End With
        With XlRange.Borders(Microsoft.Office.Interop.Excel.XlBordersIndex.xlEdgeBottom)
            .LineStyle = Microsoft.Office.Interop.Excel.XlLineStyle.xlContinuous
            .ColorIndex = Microsoft.Office.Interop.Excel.XlColorIndex.xlColorIndexAutomatic
        End With

        'Recupero los items de venta por cuit.
        Dim dtItemsVenta As New DataTable
        ' get_SQL receives the local warehouse number and returns the base SELECT. The WHERE and
        ' ORDER BY are appended as text, so the base statement must end before any clause of its
        ' own.
        Using SqlConnection As New SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER())
            Dim Consulta_SQL As String = oTABLA_ITEMS_VENTA_PRECIOS.get_SQL(oConfiguracionLocalEmpresa.NUMERO_ALMACEN) & " WHERE TABLA_ITEMS_VENTA.REGISTRO_CUIT = @REGISTRO_CUIT AND TABLA_LISTAS_PRECIOS.CODIGO = @CODIGO_LISTA_PRECIOS ORDER BY TABLA_ITEMS_VENTA.DESCRIPCION"
            Using SqlDataAdapter As New SqlClient.SqlDataAdapter(Consulta_SQL, SqlConnection)
                SqlDataAdapter.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                ' The combo's SelectedValue is passed as is, and it was already checked for
                ' Nothing by the caller.
                SqlDataAdapter.SelectCommand.Parameters.AddWithValue("@CODIGO_LISTA_PRECIOS", txtCodigo_lista_precios.SelectedValue)
                SqlDataAdapter.Fill(dtItemsVenta)
            End Using
        End Using

        ' Item row r goes to sheet row 8 + r, and its column values are read by CAMPO name in
        ' layout order. For example, three items fill rows 8 to 10.
        For _fila_item As Integer = 0 To dtItemsVenta.Rows.Count - 1
            For _i As Integer = 0 To dtEncabezadoXLSX.Rows.Count - 1
                oSheet.Cells(_FilaInicial + 1 + _fila_item, _i + 1) = dtItemsVenta.Rows(_fila_item).Item(dtEncabezadoXLSX.Rows(_i).Item("campo").ToString)
            Next
        Next

        ' The number format covers only the data rows of columns that define one. With three items
        ' and the layout above, F8:G10 gets ###,###,##0.00.
        For _i As Integer = 0 To dtEncabezadoXLSX.Rows.Count - 1
            If dtEncabezadoXLSX.Rows(_i).Item("formato").ToString <> "" Then
                oSheet.Range(oSheet.Cells(_FilaInicial + 1, _i + 1), oSheet.Cells(_FilaInicial + dtItemsVenta.Rows.Count, _i + 1)).NumberFormat = dtEncabezadoXLSX.Rows(_i).Item("formato").ToString
            End If
        Next

        'Linea de cierre.
        With oSheet.Range(oSheet.Cells(_FilaInicial + dtItemsVenta.Rows.Count, 1), oSheet.Cells(_FilaInicial + dtItemsVenta.Rows.Count, dtEncabezadoXLSX.Rows.Count)).Borders(Microsoft.Office.Interop.Excel.XlBordersIndex.xlEdgeBottom)
            ' The closing rule goes under row 7 plus the item count, which is the last data row
            ' (row 10 for three items). With no items it falls on the header row, which already
            ' has a bottom border.
            .LineStyle = Microsoft.Office.Interop.Excel.XlLineStyle.xlContinuous
            .ColorIndex = Microsoft.Office.Interop.Excel.XlColorIndex.xlColorIndexAutomatic
        End With

        ' Autofit covers the header row down to one row past the data, across all sheet columns.
        ' Because rows 1 to 6 are outside that range, the long company and address texts in column
        ' A do not widen that column.
        oSheet.Range(oSheet.Cells(_FilaInicial, 1), oSheet.Cells(_FilaInicial + dtItemsVenta.Rows.Count + 1, oSheet.Columns.Count)).Columns.AutoFit()
        ' The cursor is restored before SaveAs, so that any error box that follows appears with
        ' the normal cursor.
        Me.Cursor = Cursors.Default

        Try
            ' A failed save is reported and recorded in _Resultado, and the code continues so the
            ' workbook and Excel are still closed.
            oBooks.SaveAs(_XLSX_FILENAME)
            _Resultado = True
        Catch ex As Exception
            _Resultado = False
            MessageBox.Show(ex.Message, "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        ' Close and Quit run whether or not the save worked. Without them, the Excel process would
        ' stay open in the background.
        oBooks.Close()
        oExcel.Quit()
        oExcel = Nothing

        ' Opens the saved file through the shell, which normally means the program associated with
        ' .XLSX files. This happens only when SaveAs succeeded.
        If _Resultado Then
            Call Process.Start(_XLSX_FILENAME)
        End If

        ProcesandoToolStripStatusLabel.Text = ""

    End Sub

    ''' <summary>
    ''' Builds one sheet per family checked on the family tab, and each sheet repeats the ungrouped
    ''' layout for the items of that family only. All sheets are saved together in one file at the
    ''' end.
    ''' </summary>
    Private Sub Excel_por_codigo_familia()
        Dim _Resultado As Boolean = True
        Dim _XLSX_FILENAME As String = ""

        _XLSX_FILENAME = "LISTADO DE ITEMS DE VENTA POR CODIGO DE FAMILIA"

        Try
            SaveDlg.Filter = "Archivo de Microsoft Excel (*.XLSX)|*.XLSX"
            SaveDlg.DefaultExt = "XLSX"
            SaveDlg.FileName = _XLSX_FILENAME
            SaveDlg.InitialDirectory = System.Environment.GetFolderPath(System.Environment.SpecialFolder.Personal)
            If SaveDlg.ShowDialog() = DialogResult.Cancel Then Exit Sub
        Catch ex As Exception
            oMessageBox.MostrarExepcion(ex.Message, "Exportar a Microsoft Excel por codigo de familia en Listadod e items de venta.", ex)
            Exit Sub
        End Try

        _XLSX_FILENAME = SaveDlg.FileName

        ProcesandoToolStripStatusLabel.Text = "Procesando..."
        Me.Cursor = Cursors.WaitCursor

        Dim oExcel As New Microsoft.Office.Interop.Excel.Application
        Dim oBooks As Microsoft.Office.Interop.Excel.Workbook
        Dim oSheet As Microsoft.Office.Interop.Excel.Worksheet

        oBooks = oExcel.Workbooks.Add
        oExcel.DisplayAlerts = False

        ' Sheets follow the order of CheckedItems. With nothing checked the loop does not run, and
        ' the workbook is saved as Excel created it.
        For _iCodigoFamilia As Integer = 0 To lvFamilias.CheckedItems.Count - 1
            Dim _item As ListViewItem = lvFamilias.CheckedItems.Item(_iCodigoFamilia)

            ' A new workbook already has Excel's default sheets, so those are reused first and new
            ' sheets are added after sheet i. For example, with one default sheet and three
            ' families: i=0 reuses sheet 1, i=1 adds sheet 2 after it, and i=2 adds sheet 3 after
            ' sheet 2.
            If oBooks.Worksheets.Count >= _iCodigoFamilia + 1 Then
                oSheet = oBooks.Worksheets(_iCodigoFamilia + 1)
            Else
                oSheet = oBooks.Worksheets.Add(Type.Missing, oBooks.Worksheets(_iCodigoFamilia))
            End If

            'Renombra la hoja.
            oSheet.Name = (_iCodigoFamilia + 1).ToString

            ' Each sheet gets its own copy of the company header, so every sheet reads on its own
            ' when printed.
            oSheet.Cells(1, 1) = oTABLA_CUITS.SELECT_NOMBRE(REGISTRO_CUIT)
            oSheet.Cells(2, 1) = oTABLA_CUITS.SELECT_CALLE(REGISTRO_CUIT) & " - " & oTABLA_CUITS.SELECT_LOCALIDAD(REGISTRO_CUIT) & " - " & oTIPOS_PROVINCIA.SELECT_NOMBRE(oTABLA_CUITS.SELECT_CODIGO_PROVINCIA(REGISTRO_CUIT))
            oSheet.Cells(3, 1) = "'CUIT: " & oTABLA_CUITS.SELECT_CUIT(REGISTRO_CUIT)

            oSheet.Cells(5, 1) = "LISTADO DE ITEMS DE VENTA"
            oSheet.Range(oSheet.Cells(5, 1), oSheet.Cells(5, 1)).Font.Underline = Microsoft.Office.Interop.Excel.XlUnderlineStyle.xlUnderlineStyleSingle

            ' Row 6 names the group with code and description, taken from SubItems(1) and
            ' SubItems(2) as TabControl1_SelectedIndexChanged filled them.
            oSheet.Cells(6, 1) = "FAMILIA: " & _item.SubItems(1).Text & "-" & _item.SubItems(2).Text

            'Debe existir la tabla dtEncabezadosXLSX
            Dim _FilaInicial As Integer = 7
            For _i As Integer = 0 To dtEncabezadoXLSX.Rows.Count - 1
                oSheet.Cells(_FilaInicial, _i + 1) = dtEncabezadoXLSX.Rows(_i).Item("leyenda")
            Next

            Dim XlRange As Microsoft.Office.Interop.Excel.Range = oSheet.Range(oSheet.Cells(_FilaInicial, 1), oSheet.Cells(_FilaInicial, dtEncabezadoXLSX.Rows.Count))
            XlRange.VerticalAlignment = Microsoft.Office.Interop.Excel.XlVAlign.xlVAlignTop
            With XlRange.Borders(Microsoft.Office.Interop.Excel.XlBordersIndex.xlEdgeTop)
                .LineStyle = Microsoft.Office.Interop.Excel.XlLineStyle.xlContinuous
                .ColorIndex = Microsoft.Office.Interop.Excel.XlColorIndex.xlColorIndexAutomatic
            End With
            With XlRange.Borders(Microsoft.Office.Interop.Excel.XlBordersIndex.xlEdgeBottom)
                .LineStyle = Microsoft.Office.Interop.Excel.XlLineStyle.xlContinuous
                .ColorIndex = Microsoft.Office.Interop.Excel.XlColorIndex.xlColorIndexAutomatic
            End With

            'Recupero los items de venta por cuit.
            Dim dtItemsVenta As New DataTable
            Using SqlConnection As New SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER())
                ' Same base query as the ungrouped export, narrowed to one family. A new DataTable
                ' per family keeps rows from earlier sheets out of this one.
                Dim Consulta_SQL As String = oTABLA_ITEMS_VENTA_PRECIOS.get_SQL(oConfiguracionLocalEmpresa.NUMERO_ALMACEN) & " WHERE TABLA_ITEMS_VENTA.REGISTRO_CUIT = @REGISTRO_CUIT AND TABLA_ITEMS_VENTA.CODIGO_FAMILIA = @CODIGO_FAMILIA AND TABLA_LISTAS_PRECIOS.CODIGO = @CODIGO_LISTA_PRECIOS ORDER BY TABLA_ITEMS_VENTA.DESCRIPCION"
                Using SqlDataAdapter As New SqlClient.SqlDataAdapter(Consulta_SQL, SqlConnection)
                    SqlDataAdapter.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                    ' The family code is passed as the ListView text, so SQL Server converts it to
                    ' the column type of CODIGO_FAMILIA.
                    SqlDataAdapter.SelectCommand.Parameters.AddWithValue("@CODIGO_FAMILIA", _item.SubItems(1).Text)
                    SqlDataAdapter.SelectCommand.Parameters.AddWithValue("@CODIGO_LISTA_PRECIOS", txtCodigo_lista_precios.SelectedValue)
                    SqlDataAdapter.Fill(dtItemsVenta)
                End Using
            End Using

            ' Row placement is the same as in the ungrouped export: item r of this family goes to
            ' row 8 + r of this sheet.
            For _fila_item As Integer = 0 To dtItemsVenta.Rows.Count - 1
                For _i As Integer = 0 To dtEncabezadoXLSX.Rows.Count - 1
                    oSheet.Cells(_FilaInicial + 1 + _fila_item, _i + 1) = dtItemsVenta.Rows(_fila_item).Item(dtEncabezadoXLSX.Rows(_i).Item("campo").ToString)
                Next
            Next

            'Linea de cierre.
            With oSheet.Range(oSheet.Cells(_FilaInicial + dtItemsVenta.Rows.Count, 1), oSheet.Cells(_FilaInicial + dtItemsVenta.Rows.Count, dtEncabezadoXLSX.Rows.Count)).Borders(Microsoft.Office.Interop.Excel.XlBordersIndex.xlEdgeBottom)
                .LineStyle = Microsoft.Office.Interop.Excel.XlLineStyle.xlContinuous
                .ColorIndex = Microsoft.Office.Interop.Excel.XlColorIndex.xlColorIndexAutomatic
            End With

            ' The number format is applied after the closing rule here, the reverse of the
            ' ungrouped export. The two touch different properties, so the order does not change
            ' the result.
            For _i As Integer = 0 To dtEncabezadoXLSX.Rows.Count - 1
                If dtEncabezadoXLSX.Rows(_i).Item("formato").ToString <> "" Then
                    oSheet.Range(oSheet.Cells(_FilaInicial + 1, _i + 1), oSheet.Cells(_FilaInicial + dtItemsVenta.Rows.Count, _i + 1)).NumberFormat = dtEncabezadoXLSX.Rows(_i).Item("formato").ToString
                End If
            Next

            ' Each sheet is autofitted to its own data, so column widths can differ between
            ' families.
            oSheet.Range(oSheet.Cells(_FilaInicial, 1), oSheet.Cells(_FilaInicial + dtItemsVenta.Rows.Count + 1, oSheet.Columns.Count)).Columns.AutoFit()

        Next


        ' Reached after every checked family has its sheet. The single save below writes all of
        ' them together.
        Me.Cursor = Cursors.Default

        Try
            ' A failure here is shown and blocks Process.Start, but the workbook is still closed
            ' and Excel quit afterwards.
            oBooks.SaveAs(_XLSX_FILENAME)
            _Resultado = True
        Catch ex As Exception
            _Resultado = False
            MessageBox.Show(ex.Message, "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        oBooks.Close()
        oExcel.Quit()
        oExcel = Nothing

        If _Resultado Then
            Call Process.Start(_XLSX_FILENAME)
        End If

        ProcesandoToolStripStatusLabel.Text = ""
    End Sub

    ''' <summary>
    ''' Same structure as the family export, but sheets are grouped by the VAT rate types checked on
    ''' their tab and filtered on TABLA_ITEMS_VENTA.TIPO_PORCENTAJE_IVA.
    ''' </summary>
    Private Sub Excel_por_alicuota_iva()
        Dim _Resultado As Boolean = True
        Dim _XLSX_FILENAME As String = ""

        ' The error caption here is the same one the family export uses.
        _XLSX_FILENAME = "LISTADO DE ITEMS DE VENTA POR ALICUOTA IVA"

        Try
            SaveDlg.Filter = "Archivo de Microsoft Excel (*.XLSX)|*.XLSX"
            SaveDlg.DefaultExt = "XLSX"
            SaveDlg.FileName = _XLSX_FILENAME
            SaveDlg.InitialDirectory = System.Environment.GetFolderPath(System.Environment.SpecialFolder.Personal)
            If SaveDlg.ShowDialog() = DialogResult.Cancel Then Exit Sub
        Catch ex As Exception
            oMessageBox.MostrarExepcion(ex.Message, "Exportar a Microsoft Excel por codigo de familia en Listadod e items de venta.", ex)
            Exit Sub
        End Try

        _XLSX_FILENAME = SaveDlg.FileName

        ProcesandoToolStripStatusLabel.Text = "Procesando..."
        Me.Cursor = Cursors.WaitCursor

        Dim oExcel As New Microsoft.Office.Interop.Excel.Application
        Dim oBooks As Microsoft.Office.Interop.Excel.Workbook
        Dim oSheet As Microsoft.Office.Interop.Excel.Worksheet

        oBooks = oExcel.Workbooks.Add
        oExcel.DisplayAlerts = False

        ' One sheet per checked VAT rate type, in CheckedItems order. An empty selection leaves
        ' the workbook as Excel created it.
        For _iTipoPorcentajeIva As Integer = 0 To lvTipos_porcentaje_iva.CheckedItems.Count - 1
            Dim _item As ListViewItem = lvTipos_porcentaje_iva.CheckedItems.Item(_iTipoPorcentajeIva)

            ' Reuses default sheets first and then adds each new sheet after the previous one,
            ' exactly as in the family export.
            If oBooks.Worksheets.Count >= _iTipoPorcentajeIva + 1 Then
                oSheet = oBooks.Worksheets(_iTipoPorcentajeIva + 1)
            Else
                oSheet = oBooks.Worksheets.Add(Type.Missing, oBooks.Worksheets(_iTipoPorcentajeIva))
            End If

            'Renombra la hoja.
            oSheet.Name = (_iTipoPorcentajeIva + 1).ToString

            oSheet.Cells(1, 1) = oTABLA_CUITS.SELECT_NOMBRE(REGISTRO_CUIT)
            oSheet.Cells(2, 1) = oTABLA_CUITS.SELECT_CALLE(REGISTRO_CUIT) & " - " & oTABLA_CUITS.SELECT_LOCALIDAD(REGISTRO_CUIT) & " - " & oTIPOS_PROVINCIA.SELECT_NOMBRE(oTABLA_CUITS.SELECT_CODIGO_PROVINCIA(REGISTRO_CUIT))
            oSheet.Cells(3, 1) = "'CUIT: " & oTABLA_CUITS.SELECT_CUIT(REGISTRO_CUIT)

            oSheet.Cells(5, 1) = "LISTADO DE ITEMS DE VENTA"
            oSheet.Range(oSheet.Cells(5, 1), oSheet.Cells(5, 1)).Font.Underline = Microsoft.Office.Interop.Excel.XlUnderlineStyle.xlUnderlineStyleSingle

            ' The label shows only the description (SubItems(2)), while the query below filters on
            ' the type code in SubItems(1).
            oSheet.Cells(6, 1) = "ALICUOTA: " & _item.SubItems(2).Text

            'Debe existir la tabla dtEncabezadosXLSX
            Dim _FilaInicial As Integer = 7
            For _i As Integer = 0 To dtEncabezadoXLSX.Rows.Count - 1
                oSheet.Cells(_FilaInicial, _i + 1) = dtEncabezadoXLSX.Rows(_i).Item("leyenda")
            Next

            Dim XlRange As Microsoft.Office.Interop.Excel.Range = oSheet.Range(oSheet.Cells(_FilaInicial, 1), oSheet.Cells(_FilaInicial, dtEncabezadoXLSX.Rows.Count))
            XlRange.VerticalAlignment = Microsoft.Office.Interop.Excel.XlVAlign.xlVAlignTop
            With XlRange.Borders(Microsoft.Office.Interop.Excel.XlBordersIndex.xlEdgeTop)
                .LineStyle = Microsoft.Office.Interop.Excel.XlLineStyle.xlContinuous
                .ColorIndex = Microsoft.Office.Interop.Excel.XlColorIndex.xlColorIndexAutomatic
            End With
            With XlRange.Borders(Microsoft.Office.Interop.Excel.XlBordersIndex.xlEdgeBottom)
                .LineStyle = Microsoft.Office.Interop.Excel.XlLineStyle.xlContinuous
                .ColorIndex = Microsoft.Office.Interop.Excel.XlColorIndex.xlColorIndexAutomatic
            End With

            'Recupero los items de venta por cuit.
            Dim dtItemsVenta As New DataTable
            Using SqlConnection As New SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER())
                ' The filter column is TIPO_PORCENTAJE_IVA, matching the TIPO values loaded into
                ' lvTipos_porcentaje_iva.
                Dim Consulta_SQL As String = oTABLA_ITEMS_VENTA_PRECIOS.get_SQL(oConfiguracionLocalEmpresa.NUMERO_ALMACEN) & " WHERE TABLA_ITEMS_VENTA.REGISTRO_CUIT = @REGISTRO_CUIT AND TABLA_ITEMS_VENTA.TIPO_PORCENTAJE_IVA = @TIPO_PORCENTAJE_IVA AND TABLA_LISTAS_PRECIOS.CODIGO = @CODIGO_LISTA_PRECIOS ORDER BY TABLA_ITEMS_VENTA.DESCRIPCION"
                Using SqlDataAdapter As New SqlClient.SqlDataAdapter(Consulta_SQL, SqlConnection)
                    SqlDataAdapter.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                    SqlDataAdapter.SelectCommand.Parameters.AddWithValue("@TIPO_PORCENTAJE_IVA", _item.SubItems(1).Text)
                    SqlDataAdapter.SelectCommand.Parameters.AddWithValue("@CODIGO_LISTA_PRECIOS", txtCodigo_lista_precios.SelectedValue)
                    SqlDataAdapter.Fill(dtItemsVenta)
                End Using
            End Using

            ' Data starts at row 8 of each sheet, so an empty rate type produces a sheet with
            ' headers and no rows.
            For _fila_item As Integer = 0 To dtItemsVenta.Rows.Count - 1
                For _i As Integer = 0 To dtEncabezadoXLSX.Rows.Count - 1
                    oSheet.Cells(_FilaInicial + 1 + _fila_item, _i + 1) = dtItemsVenta.Rows(_fila_item).Item(dtEncabezadoXLSX.Rows(_i).Item("campo").ToString)
                Next
            Next

            'Linea de cierre.
            With oSheet.Range(oSheet.Cells(_FilaInicial + dtItemsVenta.Rows.Count, 1), oSheet.Cells(_FilaInicial + dtItemsVenta.Rows.Count, dtEncabezadoXLSX.Rows.Count)).Borders(Microsoft.Office.Interop.Excel.XlBordersIndex.xlEdgeBottom)
                .LineStyle = Microsoft.Office.Interop.Excel.XlLineStyle.xlContinuous
                .ColorIndex = Microsoft.Office.Interop.Excel.XlColorIndex.xlColorIndexAutomatic
            End With

            For _i As Integer = 0 To dtEncabezadoXLSX.Rows.Count - 1
                If dtEncabezadoXLSX.Rows(_i).Item("formato").ToString <> "" Then
                    oSheet.Range(oSheet.Cells(_FilaInicial + 1, _i + 1), oSheet.Cells(_FilaInicial + dtItemsVenta.Rows.Count, _i + 1)).NumberFormat = dtEncabezadoXLSX.Rows(_i).Item("formato").ToString
                End If
            Next

            ' The autofit range ends one row below the last item of this sheet.
            oSheet.Range(oSheet.Cells(_FilaInicial, 1), oSheet.Cells(_FilaInicial + dtItemsVenta.Rows.Count + 1, oSheet.Columns.Count)).Columns.AutoFit()

        Next

        ' The wait cursor covered the building of every sheet. It is restored before any save
        ' error can be shown.
        Me.Cursor = Cursors.Default

        Try
            oBooks.SaveAs(_XLSX_FILENAME)
            _Resultado = True
        Catch ex As Exception
            _Resultado = False
            MessageBox.Show(ex.Message, "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        oBooks.Close()
        oExcel.Quit()
        oExcel = Nothing

        If _Resultado Then
            Call Process.Start(_XLSX_FILENAME)
        End If

        ProcesandoToolStripStatusLabel.Text = ""

    End Sub

    ''' <summary>
    ''' Shares the close logic of the form button, so both exits behave the same.
    ''' </summary>
    Private Sub SalirToolStripButton_Click(sender As Object, e As EventArgs) Handles SalirToolStripButton.Click
        cmdSalir_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Reloads the selection list of the tab just shown, each time it is shown. Because of that,
    ''' checks the user changed are lost when leaving the tab and coming back.
    ''' </summary>
    Private Sub TabControl1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles TabControl1.SelectedIndexChanged
        ' Pages are matched by Name, so renaming a tab page in the designer silently stops its
        ' list from loading. TabPageSinAgrupar has no list and matches no case.
        Select Case TabControl1.TabPages(TabControl1.SelectedIndex).Name
            Case "TabPageFamilia"
                lvFamilias.Items.Clear()

                ' The inner join and GROUP BY yield each family once, and only families that at
                ' least one item of this CUIT uses.
                Dim _Consulta_SQL As String = "SELECT 
                                 TABLA_FAMILIAS_ITEMS.CODIGO, 
                                 TABLA_FAMILIAS_ITEMS.DESCRIPCION 
                                 FROM  TABLA_ITEMS_VENTA 
                                 INNER JOIN TABLA_FAMILIAS_ITEMS ON TABLA_FAMILIAS_ITEMS.REGISTRO_CUIT = TABLA_ITEMS_VENTA.REGISTRO_CUIT AND TABLA_FAMILIAS_ITEMS.CODIGO = TABLA_ITEMS_VENTA.CODIGO_FAMILIA
                                 WHERE TABLA_ITEMS_VENTA.REGISTRO_CUIT = @REGISTRO_CUIT 
                                 GROUP BY TABLA_FAMILIAS_ITEMS.CODIGO, TABLA_FAMILIAS_ITEMS.DESCRIPCION 
                                 ORDER BY TABLA_FAMILIAS_ITEMS.DESCRIPCION"

                Using SqlDataAdapter As New SqlClient.SqlDataAdapter(_Consulta_SQL, CADENA_CONEXION_SQLSERVER())
                    SqlDataAdapter.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                    Dim dt As New DataTable
                    SqlDataAdapter.Fill(dt)
                    Dim LvItem As ListViewItem
                    For _i As Integer = 0 To dt.Rows.Count - 1
                        ' The first column holds only the checkbox. SubItems(1) holds the code and
                        ' SubItems(2) the description, and the exports, printouts and label rows
                        ' read them by those positions.
                        LvItem = lvFamilias.Items.Add("")
                        LvItem.SubItems.Add(dt.Rows(_i).Item("CODIGO").ToString)
                        LvItem.SubItems.Add(dt.Rows(_i).Item("DESCRIPCION").ToString)
                        ' Every entry starts checked, so exporting right after switching tabs
                        ' covers all groups.
                        LvItem.Checked = True
                    Next
                End Using

            Case "TabPageTiposPorcentaje"
                lvTipos_porcentaje_iva.Items.Clear()

                ' VAT rate types are joined without a CUIT condition on TIPOS_PORCENTAJE_IVA, but
                ' only types used by this CUIT's items appear. They are ordered by TIPO rather
                ' than description.
                Dim _Consulta_SQL As String = "SELECT 
                                 TIPOS_PORCENTAJE_IVA.TIPO, 
                                 TIPOS_PORCENTAJE_IVA.DESCRIPCION 
                                 FROM TABLA_ITEMS_VENTA 
                                 INNER JOIN TIPOS_PORCENTAJE_IVA ON TIPOS_PORCENTAJE_IVA.TIPO = TABLA_ITEMS_VENTA.TIPO_PORCENTAJE_IVA
                                 WHERE TABLA_ITEMS_VENTA.REGISTRO_CUIT = @REGISTRO_CUIT 
                                 GROUP BY TIPOS_PORCENTAJE_IVA.TIPO, TIPOS_PORCENTAJE_IVA.DESCRIPCION 
                                 ORDER BY TIPOS_PORCENTAJE_IVA.TIPO"

                Using SqlDataAdapter As New SqlClient.SqlDataAdapter(_Consulta_SQL, CADENA_CONEXION_SQLSERVER())
                    SqlDataAdapter.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                    Dim dt As New DataTable
                    SqlDataAdapter.Fill(dt)
                    Dim LvItem As ListViewItem
                    For _i As Integer = 0 To dt.Rows.Count - 1
                        LvItem = lvTipos_porcentaje_iva.Items.Add("")
                        LvItem.SubItems.Add(dt.Rows(_i).Item("TIPO").ToString)
                        LvItem.SubItems.Add(dt.Rows(_i).Item("DESCRIPCION").ToString)
                        LvItem.Checked = True
                    Next
                End Using

            Case "TabPageDepartamento"
                lvDepartamento.Items.Clear()

                ' Departments are matched on CUIT and code like families, but ordered by CODIGO
                ' instead of description.
                Dim _Consulta_SQL As String = "SELECT 
                                 TABLA_DEPARTAMENTOS_ITEMS.CODIGO, 
                                 TABLA_DEPARTAMENTOS_ITEMS.DESCRIPCION 
                                 FROM TABLA_ITEMS_VENTA 
                                 INNER JOIN TABLA_DEPARTAMENTOS_ITEMS ON TABLA_DEPARTAMENTOS_ITEMS.REGISTRO_CUIT = TABLA_ITEMS_VENTA.REGISTRO_CUIT AND TABLA_DEPARTAMENTOS_ITEMS.CODIGO = TABLA_ITEMS_VENTA.CODIGO_DEPARTAMENTO 
                                 WHERE TABLA_ITEMS_VENTA.REGISTRO_CUIT = @REGISTRO_CUIT 
                                 GROUP BY TABLA_DEPARTAMENTOS_ITEMS.CODIGO, TABLA_DEPARTAMENTOS_ITEMS.DESCRIPCION 
                                 ORDER BY TABLA_DEPARTAMENTOS_ITEMS.CODIGO"

                Using SqlDataAdapter As New SqlClient.SqlDataAdapter(_Consulta_SQL, CADENA_CONEXION_SQLSERVER())
                    SqlDataAdapter.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                    Dim dt As New DataTable
                    SqlDataAdapter.Fill(dt)
                    Dim LvItem As ListViewItem
                    For _i As Integer = 0 To dt.Rows.Count - 1
                        ' The same column layout as the other lists, since Imprimir reads the
                        ' department code from SubItems(1).
                        LvItem = lvDepartamento.Items.Add("")
                        LvItem.SubItems.Add(dt.Rows(_i).Item("CODIGO").ToString)
                        LvItem.SubItems.Add(dt.Rows(_i).Item("DESCRIPCION").ToString)
                        LvItem.Checked = True
                    Next
                End Using
        End Select
    End Sub

    ''' <summary>
    ''' Opens the on-screen form that matches the current tab page name, passing the price list code
    ''' and, for grouped tabs, the ListView holding the checked groups.
    ''' </summary>
    Private Sub PantallaToolStripButton_Click(sender As Object, e As EventArgs) Handles PantallaToolStripButton.Click

        If txtCodigo_lista_precios.SelectedValue Is Nothing Then
            oMessageBox.MostrarError("Seleccone la lista de precios.", "Listado de Items de venta por pantalla.")
            Exit Sub
        End If

        Select Case TabControl1.TabPages(TabControl1.SelectedIndex).Name
            Case "TabPageSinAgrupar"

                ' Uses the form's default instance. Disposing it after ShowDialog means the next
                ' use gets a fresh instance instead of one with state left over.
                With frmListados_archivos_items_venta_sin_agrupar_pantalla
                    ' CInt fails if SelectedValue is not numeric. The check above only rules out
                    ' Nothing.
                    .PARAMETRO_CODIGO_LISTA_PRECIOS = CInt(txtCodigo_lista_precios.SelectedValue)
                    .ShowDialog()
                    .Dispose()
                End With

            Case "TabPageFamilia"

                If lvFamilias.CheckedItems.Count = 0 Then
                    oMessageBox.MostrarError("Marque los códigos de familia que necesita listar.", "Listado de Items de venta por pantalla.")
                    Exit Sub
                End If

                With frmListados_archivos_items_venta_agrupado_por_familia
                    ' The ListView itself is passed, not a copy of its checked items, so the
                    ' screen form sees the checks as they stand when it opens.
                    .lv = lvFamilias
                    .PARAMETRO_CODIGO_LISTA_PRECIOS = CInt(txtCodigo_lista_precios.SelectedValue)
                    .ShowDialog()
                    .Dispose()
                End With

            Case "TabPageTiposPorcentaje"
                If lvTipos_porcentaje_iva.CheckedItems.Count = 0 Then
                    oMessageBox.MostrarError("Marque los porcentajes en iva.", "Listado de Items de venta por pantalla.")
                    Exit Sub
                End If
                With frmListados_archivos_items_venta_agrupado_por_tipo_porcentaje_iva
                    .lv = lvTipos_porcentaje_iva
                    .PARAMETRO_CODIGO_LISTA_PRECIOS = CInt(txtCodigo_lista_precios.SelectedValue)
                    .ShowDialog()
                    .Dispose()
                End With

            Case "TabPageDepartamento"
                If lvDepartamento.CheckedItems.Count = 0 Then
                    oMessageBox.MostrarError("Marque los códigos de departamento que necesita listar.", "Listado de Items de venta por pantalla.")
                    Exit Sub
                End If
                With frmListados_archivos_items_venta_agrupado_departamento
                    .lv = lvDepartamento
                    .PARAMETRO_CODIGO_LISTA_PRECIOS = CInt(txtCodigo_lista_precios.SelectedValue)
                    .ShowDialog()
                    .Dispose()
                End With
        End Select

    End Sub

    ''' <summary>
    ''' Checks every entry of the list on the current tab page. On the ungrouped tab no case matches
    ''' and nothing happens.
    ''' </summary>
    Private Sub SeleccionarTodoToolStripButton_Click(sender As Object, e As EventArgs) Handles SeleccionarTodoToolStripButton.Click
        Select Case TabControl1.TabPages(TabControl1.SelectedIndex).Name
            Case "TabPageFamilia"
                For Each _lvItem As ListViewItem In lvFamilias.Items
                    _lvItem.Checked = True
                Next

            Case "TabPageTiposPorcentaje"
                For Each _lvItem As ListViewItem In lvTipos_porcentaje_iva.Items
                    _lvItem.Checked = True
                Next

            Case "TabPageDepartamento"
                For Each _lvItem As ListViewItem In lvDepartamento.Items
                    _lvItem.Checked = True
                Next
        End Select
    End Sub

    ''' <summary>
    ''' The mirror of SeleccionarTodo. After it runs, the grouped screen and print actions refuse to
    ''' proceed until something is checked again.
    ''' </summary>
    Private Sub DeseleccionarTodoToolStripButton_Click(sender As Object, e As EventArgs) Handles DeseleccionarTodoToolStripButton.Click
        Select Case TabControl1.TabPages(TabControl1.SelectedIndex).Name
            Case "TabPageFamilia"
                For Each _lvItem As ListViewItem In lvFamilias.Items
                    _lvItem.Checked = False
                Next

            Case "TabPageTiposPorcentaje"
                For Each _lvItem As ListViewItem In lvTipos_porcentaje_iva.Items
                    _lvItem.Checked = False
                Next

            Case "TabPageDepartamento"
                For Each _lvItem As ListViewItem In lvDepartamento.Items
                    _lvItem.Checked = False
                Next
        End Select
    End Sub

    ''' <summary>
    ''' The wait cursor is set around the whole of Imprimir, which includes filling the data and the
    ''' modal report viewer.
    ''' </summary>
    Private Sub ImpresoraToolStripButton_Click(sender As Object, e As EventArgs) Handles ImpresoraToolStripButton.Click
        If txtCodigo_lista_precios.SelectedValue Is Nothing Then
            oMessageBox.MostrarError("Código de lista de precios incorrecto.", "Imprimir desde Listado de Items de venta.", "Indique la lista de precios.")
            txtCodigo_lista_precios.Focus()
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor
        Imprimir()
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' For the current tab page, fills the typed dataset's TABLA_ITEMS_VENTA, binds it to the
    ''' matching Crystal report and shows the report modally in frmReportesViewer.
    ''' </summary>
    Private Sub Imprimir()
        Select Case TabControl1.TabPages(TabControl1.SelectedIndex).Name
            Case "TabPageSinAgrupar"

                Dim _ds As New DataSetListados_archivos_ventas_items_de_venta
                Dim _sql As String

                ' The same base query as the Excel export, with the WHERE appended after a line
                ' break inside the string. No ORDER BY is appended here.
                _sql = oTABLA_ITEMS_VENTA_PRECIOS.get_SQL(oConfiguracionLocalEmpresa.NUMERO_ALMACEN) & " 
                                WHERE 
                                TABLA_ITEMS_VENTA.REGISTRO_CUIT = @REGISTRO_CUIT AND
                                TABLA_LISTAS_PRECIOS.CODIGO = @CODIGO_LISTA_PRECIOS"

                Using sqlDataAdapterTABLA_SALDO_CLIENTE As New SqlClient.SqlDataAdapter(_sql, CADENA_CONEXION_SQLSERVER())
                    sqlDataAdapterTABLA_SALDO_CLIENTE.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                    sqlDataAdapterTABLA_SALDO_CLIENTE.SelectCommand.Parameters.AddWithValue("@CODIGO_LISTA_PRECIOS", CInt(txtCodigo_lista_precios.SelectedValue))
                    ' Fill maps the result columns onto the typed TABLA_ITEMS_VENTA of the
                    ' dataset, which is the table the report is bound to below.
                    sqlDataAdapterTABLA_SALDO_CLIENTE.Fill(_ds.TABLA_ITEMS_VENTA)
                End Using

                Dim oRpt As New crListados_archivos_items_venta_sin_agrupar
                ' The connection and logon are set on the report's first data source before
                ' SetDataSource and VerifyDatabase are called.
                oRpt.DataSourceConnections.Item(0).SetConnection(SERVIDOR_SET_CONECTION_CRYSTAL, NOMBRE_BASE_DATOS, INTEGRATED_SECURITY)
                oRpt.DataSourceConnections.Item(0).SetLogon(LOGIN_NAME_SQLSERVER, PASSWORD_SQLSERVER)

                ' The report reads the rows already filled here, so the filters applied above
                ' decide what gets printed.
                oRpt.Database.Tables("TABLA_ITEMS_VENTA").SetDataSource(_ds.TABLA_ITEMS_VENTA)
                oRpt.VerifyDatabase()

                'Parámetros.
                oRpt.SetParameterValue("DECIMALES_PRECIO", DECIMALES_PRECIO)
                ' DECIMALES_PRECIO controls price precision in the report, the product name comes
                ' from the application and TITULO is always sent empty.
                oRpt.SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)
                oRpt.SetParameterValue("TITULO", "")

                ' The viewer is modal, so the report is only closed and disposed after the user
                ' closes the viewer.
                With frmReportesViewer
                    .crv.ReportSource = oRpt
                    frmReportesViewer.Text = Me.Text
                    .ShowDialog()
                    .Dispose()
                End With
                oRpt.Close()
                oRpt.Dispose()

            Case "TabPageFamilia"

                ' Nothing is queried or shown when no family is checked, and the user gets a
                ' message instead.
                If lvFamilias.CheckedItems.Count = 0 Then
                    oMessageBox.MostrarError("Marque los códigos de familia que necesita listar.", "Listado de Items de venta por pantalla.")
                    Exit Sub
                End If

                Dim _ds As New DataSetListados_archivos_ventas_items_de_venta
                Dim _sql As String

                ' Each Fill appends to the same table, so it ends up holding the items of all
                ' checked families. For example, families with 5 and 3 items give 8 rows.
                For Each _lvItem As ListViewItem In lvFamilias.CheckedItems
                    _sql = oTABLA_ITEMS_VENTA_PRECIOS.get_SQL(oConfiguracionLocalEmpresa.NUMERO_ALMACEN) & " 
                                   WHERE 
                                   TABLA_ITEMS_VENTA.REGISTRO_CUIT = @REGISTRO_CUIT AND
                                   CODIGO_FAMILIA = @CODIGO_FAMILIA AND 
                                   TABLA_LISTAS_PRECIOS.CODIGO = @CODIGO_LISTA_PRECIOS"

                    Using sqlDataAdapterTABLA_SALDO_CLIENTE As New SqlClient.SqlDataAdapter(_sql, CADENA_CONEXION_SQLSERVER())
                        sqlDataAdapterTABLA_SALDO_CLIENTE.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                        sqlDataAdapterTABLA_SALDO_CLIENTE.SelectCommand.Parameters.AddWithValue("@CODIGO_FAMILIA", _lvItem.SubItems(1).Text)
                        sqlDataAdapterTABLA_SALDO_CLIENTE.SelectCommand.Parameters.AddWithValue("@CODIGO_LISTA_PRECIOS", CInt(txtCodigo_lista_precios.SelectedValue))
                        sqlDataAdapterTABLA_SALDO_CLIENTE.Fill(_ds.TABLA_ITEMS_VENTA)
                    End Using
                Next

                ' A separate report class lays out the family grouping. It takes the same dataset
                ' table and the same three parameters as the ungrouped report.
                Dim oRpt As New crListados_archivos_items_venta_por_familia
                oRpt.DataSourceConnections.Item(0).SetConnection(SERVIDOR_SET_CONECTION_CRYSTAL, NOMBRE_BASE_DATOS, INTEGRATED_SECURITY)
                oRpt.DataSourceConnections.Item(0).SetLogon(LOGIN_NAME_SQLSERVER, PASSWORD_SQLSERVER)

                oRpt.Database.Tables("TABLA_ITEMS_VENTA").SetDataSource(_ds.TABLA_ITEMS_VENTA)
                oRpt.VerifyDatabase()

                'Parámetros.
                oRpt.SetParameterValue("DECIMALES_PRECIO", DECIMALES_PRECIO)
                oRpt.SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)
                oRpt.SetParameterValue("TITULO", "")

                With frmReportesViewer
                    .crv.ReportSource = oRpt
                    frmReportesViewer.Text = Me.Text
                    .ShowDialog()
                    .Dispose()
                End With
                oRpt.Close()
                oRpt.Dispose()

            Case "TabPageTiposPorcentaje"

                ' The check is repeated per tab because each grouping has its own list.
                If lvTipos_porcentaje_iva.CheckedItems.Count = 0 Then
                    oMessageBox.MostrarError("Marque las alícuotas en IVA.", "Listado de Items de venta por pantalla.")
                    Exit Sub
                End If

                Dim _ds As New DataSetListados_archivos_ventas_items_de_venta
                Dim _sql As String

                ' One query per checked VAT rate type, all appending into one table, just as in
                ' the family case.
                For Each _lvItem As ListViewItem In lvTipos_porcentaje_iva.CheckedItems
                    _sql = oTABLA_ITEMS_VENTA_PRECIOS.get_SQL(oConfiguracionLocalEmpresa.NUMERO_ALMACEN) & " 
                                   WHERE 
                                   TABLA_ITEMS_VENTA.REGISTRO_CUIT = @REGISTRO_CUIT AND
                                   TIPO_PORCENTAJE_IVA = @TIPO_PORCENTAJE_IVA AND 
                                   TABLA_LISTAS_PRECIOS.CODIGO = @CODIGO_LISTA_PRECIOS"

                    Using sqlDataAdapterTABLA_SALDO_CLIENTE As New SqlClient.SqlDataAdapter(_sql, CADENA_CONEXION_SQLSERVER())
                        sqlDataAdapterTABLA_SALDO_CLIENTE.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                        sqlDataAdapterTABLA_SALDO_CLIENTE.SelectCommand.Parameters.AddWithValue("@TIPO_PORCENTAJE_IVA", _lvItem.SubItems(1).Text)
                        sqlDataAdapterTABLA_SALDO_CLIENTE.SelectCommand.Parameters.AddWithValue("@CODIGO_LISTA_PRECIOS", CInt(txtCodigo_lista_precios.SelectedValue))
                        sqlDataAdapterTABLA_SALDO_CLIENTE.Fill(_ds.TABLA_ITEMS_VENTA)
                    End Using
                Next

                ' Uses its own report class for this grouping, with the same connection, data
                ' source and parameter steps as the other cases.
                Dim oRpt As New crListados_archivos_items_venta_por_tipo_porcentaje_iva
                oRpt.DataSourceConnections.Item(0).SetConnection(SERVIDOR_SET_CONECTION_CRYSTAL, NOMBRE_BASE_DATOS, INTEGRATED_SECURITY)
                oRpt.DataSourceConnections.Item(0).SetLogon(LOGIN_NAME_SQLSERVER, PASSWORD_SQLSERVER)

                oRpt.Database.Tables("TABLA_ITEMS_VENTA").SetDataSource(_ds.TABLA_ITEMS_VENTA)
                oRpt.VerifyDatabase()

                'Parámetros.
                oRpt.SetParameterValue("DECIMALES_PRECIO", DECIMALES_PRECIO)
                oRpt.SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)
                oRpt.SetParameterValue("TITULO", "")

                With frmReportesViewer
                    .crv.ReportSource = oRpt
                    frmReportesViewer.Text = Me.Text
                    .ShowDialog()
                    .Dispose()
                End With
                oRpt.Close()
                oRpt.Dispose()

            Case "TabPageDepartamento"

                ' The department case checks lvDepartamento, even though the message text is the
                ' same as the family one.
                If lvDepartamento.CheckedItems.Count = 0 Then
                    oMessageBox.MostrarError("Marque los códigos de familia que necesita listar.", "Listado de Items de venta por pantalla.")
                    Exit Sub
                End If

                Dim _ds As New DataSetListados_archivos_ventas_items_de_venta
                Dim _sql As String

                ' One query per checked department, filtered on
                ' TABLA_ITEMS_VENTA.CODIGO_DEPARTAMENTO and appended into the shared table.
                For Each _lvItem As ListViewItem In lvDepartamento.CheckedItems
                    _sql = oTABLA_ITEMS_VENTA_PRECIOS.get_SQL(oConfiguracionLocalEmpresa.NUMERO_ALMACEN) & " 
                                   WHERE 
                                   TABLA_ITEMS_VENTA.REGISTRO_CUIT = @REGISTRO_CUIT AND
                                   TABLA_ITEMS_VENTA.CODIGO_DEPARTAMENTO = @CODIGO_DEPARTAMENTO AND 
                                   TABLA_LISTAS_PRECIOS.CODIGO = @CODIGO_LISTA_PRECIOS"

                    Using sqlDataAdapterTABLA_SALDO_CLIENTE As New SqlClient.SqlDataAdapter(_sql, CADENA_CONEXION_SQLSERVER())
                        sqlDataAdapterTABLA_SALDO_CLIENTE.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                        sqlDataAdapterTABLA_SALDO_CLIENTE.SelectCommand.Parameters.AddWithValue("@CODIGO_DEPARTAMENTO", _lvItem.SubItems(1).Text)
                        sqlDataAdapterTABLA_SALDO_CLIENTE.SelectCommand.Parameters.AddWithValue("@CODIGO_LISTA_PRECIOS", CInt(txtCodigo_lista_precios.SelectedValue))
                        sqlDataAdapterTABLA_SALDO_CLIENTE.Fill(_ds.TABLA_ITEMS_VENTA)
                    End Using
                Next

                ' The department report is bound and shown the same way as the other three. This
                ' tab has no Excel export, so printing and the screen form are its only outputs.
                Dim oRpt As New crListados_archivos_items_venta_por_departamento
                oRpt.DataSourceConnections.Item(0).SetConnection(SERVIDOR_SET_CONECTION_CRYSTAL, NOMBRE_BASE_DATOS, INTEGRATED_SECURITY)
                oRpt.DataSourceConnections.Item(0).SetLogon(LOGIN_NAME_SQLSERVER, PASSWORD_SQLSERVER)

                oRpt.Database.Tables("TABLA_ITEMS_VENTA").SetDataSource(_ds.TABLA_ITEMS_VENTA)
                oRpt.VerifyDatabase()

                'Parámetros.
                oRpt.SetParameterValue("DECIMALES_PRECIO", DECIMALES_PRECIO)
                oRpt.SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)
                oRpt.SetParameterValue("TITULO", "")

                With frmReportesViewer
                    .crv.ReportSource = oRpt
                    frmReportesViewer.Text = Me.Text
                    .ShowDialog()
                    .Dispose()
                End With
                oRpt.Close()
                oRpt.Dispose()
        End Select
    End Sub


End Class

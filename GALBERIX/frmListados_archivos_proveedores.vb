' Builds supplier listings for the current REGISTRO_CUIT in three layouts, chosen by the tab index
' of tc: ungrouped, grouped by IVA condition, and grouped by province. One shared condition,
' FiltroSelect, is set through the search dialog and appended to every query. CargaLV refills the
' two check lists from that condition, so the grouped outputs only offer values that exist under
' it. Each layout can be printed through a Crystal report, shown in a screen form, or exported to
' an Excel workbook whose columns come from dtEncabezadoXLSX. The checked items carry the code in
' sub-item 1 and the text in sub-item 2, and each grouped output runs one query per checked item.
Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.mDB
Imports Fenix_Mensajes_Pantalla.MensajesPantalla
Imports Microsoft.Office.Interop

Imports CrystalDecisions.CrystalReports
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Public Class frmListados_archivos_proveedores
    ''' <summary>
    ''' SQL condition appended after " AND " in every query of the form, so it must always hold a
    ''' complete boolean expression. It starts as the null-filter constant and is replaced only in
    ''' BuscarToolStripDropDownButton_Click when the search dialog is not cancelled.
    ''' </summary>
    Private FiltroSelect As String = mCONSTANTES.CONST_FILTRO_NULO

    Private flag_filtro As Boolean = False

    ''' <summary>
    ''' Column layout for the three Excel exports, one row per output column in left-to-right order.
    ''' CAMPO names the column read from the query result, and LEYENDA is the header text written on
    ''' row 9.
    ''' </summary>
    Private dtEncabezadoXLSX As DataTable

    ''' <summary>
    ''' InitializeComponent runs first so the designer controls exist. The five rows added below fix
    ''' every Excel export to five columns. Adding a row here adds a column to all three exports,
    ''' and its CAMPO must match a column returned by oTABLA_PROVEEDORES.SQL.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        'Armo datatable declarando columnas
        dtEncabezadoXLSX = New DataTable
        dtEncabezadoXLSX.Columns.Add("CAMPO", GetType(String))
        dtEncabezadoXLSX.Columns.Add("LEYENDA", GetType(String))
        dtEncabezadoXLSX.Columns.Add("ALINEADO", GetType(String))
        dtEncabezadoXLSX.Columns.Add("TOTALIZA", GetType(Boolean))
        dtEncabezadoXLSX.Columns.Add("FORMATO", GetType(String))

        Dim dr As DataRow

        dr = dtEncabezadoXLSX.NewRow
        ' The columns were declared in upper case but are indexed here in lower case; DataRow
        ' lookup by name falls back to a case-insensitive match, so both spellings reach the same
        ' column.
        dr("campo") = "NUMERO"
        dr("leyenda") = "NUMERO"
        dr("alineado") = "IZQUIERDA"
        dr("totaliza") = False
        dtEncabezadoXLSX.Rows.Add(dr)

        dr = dtEncabezadoXLSX.NewRow
        dr("campo") = "NOMBRE"
        dr("leyenda") = "NOMBRE"
        dr("alineado") = "IZQUIERDA"
        dr("totaliza") = False
        dtEncabezadoXLSX.Rows.Add(dr)

        dr = dtEncabezadoXLSX.NewRow
        dr("campo") = "NUMERO_DOCUMENTO"
        ' Only the header text differs from the field: the data still comes from NUMERO_DOCUMENTO
        ' and is shown under the heading CUIT.
        dr("leyenda") = "CUIT"
        dr("alineado") = "IZQUIERDA"
        dr("totaliza") = False
        dtEncabezadoXLSX.Rows.Add(dr)

        dr = dtEncabezadoXLSX.NewRow
        dr("campo") = "DESCRIPCION_CONDICION_IVA"
        dr("leyenda") = "CONDICION EN IVA"
        dr("alineado") = "IZQUIERDA"
        dr("totaliza") = False
        dtEncabezadoXLSX.Rows.Add(dr)

        dr = dtEncabezadoXLSX.NewRow
        dr("campo") = "NOMBRE_PROVINCIA"
        dr("leyenda") = "PROVINCIA"
        dr("alineado") = "IZQUIERDA"
        dr("totaliza") = False
        dtEncabezadoXLSX.Rows.Add(dr)
    End Sub

    ''' <summary>
    ''' In MDI mode the form is pinned to the parent's top-left corner and maximized if configured.
    ''' Otherwise it takes the standard size from mCONSTANTES and is placed 110 pixels below the top
    ''' of frmMenu, aligned to its left edge. The lists are filled last, still with the initial null
    ''' filter.
    ''' </summary>
    Private Sub frmListadosArchivosProveedores_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If oConfiguracionLocal.INTERFAZ_MDI Then
            Me.Top = 0
            Me.Left = 0

            If oConfiguracionLocal.FORMS_MAXIMIZED Then
                Me.WindowState = FormWindowState.Maximized
            End If
        Else
            Me.Height = mCONSTANTES._HEIGHT_VENTANA

            Me.Width = mCONSTANTES._WIDTH_VENTANA

            Me.Top = frmMenu.Top + 110
            Me.Left = frmMenu.Left
        End If

        CargaLV()
    End Sub

    ''' <summary>
    ''' Clears and refills both check lists with the distinct values that occur among suppliers
    ''' passing REGISTRO_CUIT and FiltroSelect, and starts every item checked. It runs on load and
    ''' after each new filter, so any earlier check marks are discarded.
    ''' </summary>
    Private Sub CargaLV()
        lvCondicion_iva.Items.Clear()
        lvProvincia.Items.Clear()

        ' The connection is opened once so both adapters below share it; Fill leaves an already
        ' open connection open.
        Using SqlCnx As New SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            SqlCnx.Open()

            ' GROUP BY yields one row per distinct condition code, ordered by code. For example,
            ' suppliers with codes 1, 1 and 6 give two items, 1 and 6.
            Using SqlDa As New SqlClient.SqlDataAdapter("SELECT CONDICION_IVA FROM TABLA_PROVEEDORES WHERE REGISTRO_CUIT = " & REGISTRO_CUIT & " AND " & FiltroSelect & " GROUP BY CONDICION_IVA ORDER BY CONDICION_IVA", SqlCnx)
                Dim dt As New DataTable

                SqlDa.Fill(dt)

                For z As Integer = 0 To dt.Rows.Count - 1
                    ' Each code must be non-null and fit in 0 to 255, or Convert.ToByte throws and
                    ' the load stops. The byte serves both as the visible code text and as the key
                    ' for the description lookup.
                    Dim tipo As Byte = Convert.ToByte(dt.Rows(z)("condicion_iva"))

                    ' The item text stays empty; sub-item 1 holds the code and sub-item 2 the
                    ' description, the positions read later by the print, screen and Excel
                    ' methods.
                    With lvCondicion_iva.Items.Add("")
                        .SubItems.Add(tipo.ToString)
                        .SubItems.Add(oTIPOS_CONDICION_IVA_EMPRESA.SELECT_DESCRIPCION(tipo))
                        .Checked = True
                    End With
                Next
            End Using

            'Cargamos el listview de provincias
            Using SqlDa As New SqlClient.SqlDataAdapter("SELECT TIPOS_PROVINCIA.CODIGO, TIPOS_PROVINCIA.NOMBRE FROM TABLA_PROVEEDORES LEFT JOIN TIPOS_PROVINCIA ON TIPOS_PROVINCIA.CODIGO = TABLA_PROVEEDORES.CODIGO_PROVINCIA WHERE REGISTRO_CUIT = " & REGISTRO_CUIT & " AND " & FiltroSelect & " GROUP BY TIPOS_PROVINCIA.CODIGO, TIPOS_PROVINCIA.NOMBRE ORDER BY TIPOS_PROVINCIA.NOMBRE", SqlCnx)
                ' The LEFT JOIN keeps suppliers without a matching province; they collapse into
                ' one group whose code and name are NULL, and ToString on those DBNull values
                ' gives empty strings. In ascending order SQL Server puts that group first. Its
                ' empty code in sub-item 1 is what the province print, screen and Excel paths test
                ' to switch to an IS NULL query.
                Dim dt As New DataTable

                SqlDa.Fill(dt)

                For z As Integer = 0 To dt.Rows.Count - 1
                    With lvProvincia.Items.Add("")
                        .SubItems.Add(dt.Rows(z)("codigo").ToString)
                        .SubItems.Add(dt.Rows(z)("nombre").ToString)
                        .Checked = True
                    End With
                Next
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' The active tab of tc selects the layout: 0 ungrouped, 1 by IVA condition, 2 by province. Any
    ''' other index does nothing.
    ''' </summary>
    Private Sub ImpresoraToolStripButton_Click(sender As Object, e As EventArgs) Handles ImpresoraToolStripButton.Click
        Select Case tc.SelectedIndex
            Case 0 '--- NO AGRUPADO
                Imprimir_no_agupado()
            Case 1 '--- POR CONDICION IVA
                Imprimir_por_condicion_iva()
            Case 2 '--- POR PROVINCIA
                Imprimir_por_provincia()
        End Select
    End Sub

    ''' <summary>
    ''' Loads every supplier passing the filter into the typed dataset, then binds that table to the
    ''' ungrouped Crystal report and shows it modally. An empty result ends with a warning before
    ''' any report object is created.
    ''' </summary>
    Private Sub Imprimir_no_agupado()
        Me.Cursor = Cursors.WaitCursor

        ' Typed dataset whose PROVEEDORES table is the one bound to the report's PROVEEDORES table
        ' below.
        Dim ds As New DataSetListados_archivos_proveedores

        Using SqlCnx As New SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            SqlCnx.Open()

            Using SqlDa As New SqlClient.SqlDataAdapter("SELECT * FROM TABLA_PROVEEDORES WHERE REGISTRO_CUIT = " & REGISTRO_CUIT & " AND " & FiltroSelect, SqlCnx)
                SqlDa.Fill(ds.PROVEEDORES)
            End Using
        End Using

        If ds.PROVEEDORES.Rows.Count = 0 Then
            MessageBox.Show("No hay registros para imprimir.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        Dim rpt As New crListados_archivos_proveedores_no_agrupado

        ' The report's stored connection is pointed at the current server, database and login
        ' before its table is given the loaded rows, and VerifyDatabase is called only after both
        ' steps.
        rpt.DataSourceConnections.Item(0).SetConnection(SERVIDOR_SET_CONECTION_CRYSTAL, NOMBRE_BASE_DATOS, INTEGRATED_SECURITY)
        rpt.DataSourceConnections.Item(0).SetLogon(LOGIN_NAME_SQLSERVER, PASSWORD_SQLSERVER)

        ' SetDataSource makes the report read the rows already loaded here, so it shows exactly
        ' the filtered suppliers.
        rpt.Database.Tables("PROVEEDORES").SetDataSource(ds.PROVEEDORES)

        rpt.VerifyDatabase()

        ' TITULO takes the filter title from the status bar, which is empty when no title was
        ' given.
        rpt.SetParameterValue("TITULO", TituloFiltroToolStripStatusLabel.Text)
        rpt.SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)

        ' frmReportesViewer is used through its default instance; after Dispose, the next
        ' reference creates a fresh form, so each report gets a new viewer. The report is closed
        ' and disposed only after the modal viewer returns.
        With frmReportesViewer
            .WindowState = FormWindowState.Maximized

            .crv.ReportSource = rpt

            .Text = Me.Text
            .ShowDialog()
            .Dispose()
        End With

        rpt.Close()
        rpt.Dispose()

        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Requires at least one checked condition. Each checked code runs its own query into the same
    ''' PROVEEDORES table, so rows arrive in check-list order. For example, checking codes 1 and 6
    ''' runs two queries, and the table holds the code 1 suppliers followed by the code 6 suppliers.
    ''' </summary>
    Private Sub Imprimir_por_condicion_iva()
        If lvCondicion_iva.CheckedItems.Count = 0 Then
            MessageBox.Show("Seleccione una o más condición en IVA.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor

        Dim ds As New DataSetListados_archivos_proveedores

        Using SqlCnx As New SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            SqlCnx.Open()

            For Each lvi As ListViewItem In lvCondicion_iva.CheckedItems
                ' The code text from sub-item 1 is placed in the SQL as a bare number.
                Using SqlDa As New SqlClient.SqlDataAdapter("SELECT * FROM TABLA_PROVEEDORES WHERE REGISTRO_CUIT = " & REGISTRO_CUIT & " AND TABLA_PROVEEDORES.CONDICION_IVA = " & lvi.SubItems(1).Text & " AND " & FiltroSelect, SqlCnx)
                    SqlDa.Fill(ds.PROVEEDORES)
                End Using
            Next
        End Using

        If ds.PROVEEDORES.Rows.Count = 0 Then
            MessageBox.Show("No hay registros para imprimir.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        ' Same connection, binding, parameter and viewer steps as the ungrouped report, using the
        ' report class grouped by condition.
        Dim rpt As New crListados_archivos_proveedores_agrupado_por_condicion_iva

        rpt.DataSourceConnections.Item(0).SetConnection(SERVIDOR_SET_CONECTION_CRYSTAL, NOMBRE_BASE_DATOS, INTEGRATED_SECURITY)
        rpt.DataSourceConnections.Item(0).SetLogon(LOGIN_NAME_SQLSERVER, PASSWORD_SQLSERVER)

        rpt.Database.Tables("PROVEEDORES").SetDataSource(ds.PROVEEDORES)

        rpt.VerifyDatabase()

        rpt.SetParameterValue("TITULO", TituloFiltroToolStripStatusLabel.Text)
        rpt.SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)

        With frmReportesViewer
            .crv.ReportSource = rpt

            .Text = Me.Text
            .ShowDialog()
            .Dispose()
        End With

        rpt.Close()
        rpt.Dispose()

        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Requires at least one checked province. Each checked item runs its own query into the shared
    ''' PROVEEDORES table. The item built from the LEFT JOIN's NULL group has an empty code, so it
    ''' is matched with IS NULL, since an equality would be left without a value.
    ''' </summary>
    Private Sub Imprimir_por_provincia()
        If lvProvincia.CheckedItems.Count = 0 Then
            MessageBox.Show("Seleccione una o más provincias.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor

        Dim ds As New DataSetListados_archivos_proveedores

        Using SqlCnx As New SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            SqlCnx.Open()

            For Each lvi As ListViewItem In lvProvincia.CheckedItems
                '--- SI LA PROVINCIA ESTA INFORMADA
                If lvi.SubItems(1).Text <> "" Then
                    Using SqlDa As New SqlClient.SqlDataAdapter("SELECT * FROM TABLA_PROVEEDORES WHERE REGISTRO_CUIT = " & REGISTRO_CUIT & " AND TABLA_PROVEEDORES.CODIGO_PROVINCIA = " & lvi.SubItems(1).Text & " AND " & FiltroSelect, SqlCnx)
                        SqlDa.Fill(ds.PROVEEDORES)
                    End Using
                Else '--- SI LA PROVINCIA NO ESTA COLOCADA
                    Using SqlDa As New SqlClient.SqlDataAdapter("SELECT * FROM TABLA_PROVEEDORES WHERE REGISTRO_CUIT = " & REGISTRO_CUIT & " AND TABLA_PROVEEDORES.CODIGO_PROVINCIA IS NULL AND " & FiltroSelect, SqlCnx)
                        SqlDa.Fill(ds.PROVEEDORES)
                    End Using
                End If
            Next
        End Using

        If ds.PROVEEDORES.Rows.Count = 0 Then
            MessageBox.Show("No hay registros para imprimir.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Me.Cursor = Cursors.Default

            Exit Sub
        End If

        Dim rpt As New crListados_archivos_proveedores_agrupado_por_provincia

        rpt.DataSourceConnections.Item(0).SetConnection(SERVIDOR_SET_CONECTION_CRYSTAL, NOMBRE_BASE_DATOS, INTEGRATED_SECURITY)
        rpt.DataSourceConnections.Item(0).SetLogon(LOGIN_NAME_SQLSERVER, PASSWORD_SQLSERVER)

        rpt.Database.Tables("PROVEEDORES").SetDataSource(ds.PROVEEDORES)

        rpt.VerifyDatabase()

        rpt.SetParameterValue("TITULO", TituloFiltroToolStripStatusLabel.Text)
        rpt.SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)

        With frmReportesViewer
            .crv.ReportSource = rpt

            .Text = Me.Text
            .ShowDialog()
            .Dispose()
        End With

        rpt.Close()
        rpt.Dispose()

        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Checks every item of the list on the active tab. On tab 0 nothing changes, since the
    ''' ungrouped layout has no list.
    ''' </summary>
    Private Sub SeleccionarTodoToolStripButton_Click(sender As Object, e As EventArgs) Handles SeleccionarTodoToolStripButton.Click
        Dim valor As Integer = tc.SelectedIndex

        Select Case valor
            Case 1 '--- POR CONDICION IVA
                For Each lvi As ListViewItem In lvCondicion_iva.Items
                    lvi.Checked = True
                Next
            Case 2 '--- POR PROVINCIA
                For Each lvi As ListViewItem In lvProvincia.Items
                    lvi.Checked = True
                Next
        End Select
    End Sub

    ''' <summary>
    ''' Clears every check in the list on the active tab. This leaves the grouped print paths with
    ''' nothing checked, so they will refuse to run until something is checked again.
    ''' </summary>
    Private Sub DeseleccionarTodoToolStripButton_Click(sender As Object, e As EventArgs) Handles DeseleccionarTodoToolStripButton.Click
        Dim valor As Integer = tc.SelectedIndex

        Select Case valor
            Case 1 '--- POR CONDICION IVA
                For Each lvi As ListViewItem In lvCondicion_iva.Items
                    lvi.Checked = False
                Next
            Case 2 '--- POR PROVINCIA
                For Each lvi As ListViewItem In lvProvincia.Items
                    lvi.Checked = False
                Next
        End Select
    End Sub

    ''' <summary>
    ''' Opens the on-screen version of the active layout. The ungrouped form receives only
    ''' FiltroSelect; the grouped forms also receive a table built from the checked items, so
    ''' unchecked values never reach them.
    ''' </summary>
    Private Sub PantallaToolStripButton_Click(sender As Object, e As EventArgs) Handles PantallaToolStripButton.Click
        Dim valor As Integer = tc.SelectedIndex

        Select Case valor
            Case 0 '--- NO AGRUPADO
                With frmListados_archivos_proveedores_pantalla_no_agupado
                    .FiltroSelect = FiltroSelect

                    .ShowDialog()

                    .FiltroSelect = FiltroSelect

                    .Dispose()
                End With
            Case 1 '--- POR CONDICION IVA
                ' Builds one TIPOS_CONDICION_IVA row per checked item, with TIPO parsed back from
                ' the sub-item 1 text and DESCRIPCION copied from sub-item 2. With nothing
                ' checked, the table is empty but the form still opens.
                Dim ds As New DataSetListados_archivos_proveedores_pantalla_por_condicion_iva

                '--- CARGAMOS EL DATA TABLE CON LOS DATOS SELECCIONADOS EN EL CONTROL
                For Each lvi As ListViewItem In lvCondicion_iva.CheckedItems
                    Dim drv As DataSetListados_archivos_proveedores_pantalla_por_condicion_iva.TIPOS_CONDICION_IVARow
                    drv = ds.TIPOS_CONDICION_IVA.NewTIPOS_CONDICION_IVARow

                    drv.TIPO = Byte.Parse(lvi.SubItems(1).Text)
                    drv.DESCRIPCION = lvi.SubItems(2).Text

                    ds.TIPOS_CONDICION_IVA.Rows.Add(drv)
                Next

                With frmListados_archivos_proveedores_pantalla_por_condicion_iva
                    .dtDataGrid1 = ds.TIPOS_CONDICION_IVA
                    .FiltroSelect = FiltroSelect

                    .ShowDialog()
                    .Dispose()
                End With
            Case 2 '--- POR PROVINCIA
                Dim ds As New DataSetListadosArchivos_proveedores_pantalla_por_provincia

                For Each lvi As ListViewItem In lvProvincia.CheckedItems
                    Dim drv As DataSetListadosArchivos_proveedores_pantalla_por_provincia.TIPOS_PROVINCIASRow
                    drv = ds.TIPOS_PROVINCIAS.NewTIPOS_PROVINCIASRow

                    If lvi.SubItems(1).Text <> "" Then
                        ' A blank code marks the group of suppliers without a province. It is
                        ' stored as -32768, the smallest Short, because Short.Parse would throw on
                        ' an empty string.
                        drv.CODIGO = Short.Parse(lvi.SubItems(1).Text)
                    Else
                        drv.CODIGO = -32768
                    End If

                    drv.NOMBRE = lvi.SubItems(2).Text

                    ds.TIPOS_PROVINCIAS.Rows.Add(drv)
                Next

                With frmListados_archivos_proveedores_pantalla_por_provincia
                    .dtDataGrid1 = ds.TIPOS_PROVINCIAS
                    .FiltroSelect = FiltroSelect

                    .ShowDialog()
                    .Dispose()
                End With
        End Select
    End Sub

    Private Sub cmdSalir_Click(sender As Object, e As EventArgs) Handles cmdSalir.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Reuses the close button's handler, so both controls close the form the same way.
    ''' </summary>
    Private Sub SalirToolStripButton_Click(sender As Object, e As EventArgs) Handles SalirToolStripButton.Click
        cmdSalir_Click(sender, e)
    End Sub

    Private Sub ExcelToolStripButton_Click(sender As Object, e As EventArgs) Handles ExcelToolStripButton.Click
        Select Case tc.SelectedIndex
            Case 0
                Excel_no_agrupado()
            Case 1
                Excel_por_condicion_iva()
            Case 2
                Excel_por_provincia()
        End Select
    End Sub

    ''' <summary>
    ''' Asks for a target file, then drives an Excel instance through COM to fill one sheet. Rows 1
    ''' to 3 hold the company heading, row 5 the title, and row 7 an optional filter title. Row 9
    ''' holds the column headers, and from row 10 on there is one row per supplier, ordered by name.
    ''' The file is opened afterwards only if SaveAs succeeded.
    ''' </summary>
    Private Sub Excel_no_agrupado()
        Dim blnFormatoXLSX As Boolean = True
        Dim nombreYrutaArchivo As String = ""

        'Seteamos propiedades del control 'SaveFileDialog'
        nombreYrutaArchivo = "LISTADO DE PROVEEDORES"
        SaveDlg.Filter = "Archivo de Microsoft Excel (*.XLSX)|*.XLSX"
        SaveDlg.DefaultExt = "XLSX"
        SaveDlg.FileName = nombreYrutaArchivo
        SaveDlg.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Personal)

        ' Any result other than Cancel proceeds, and SaveDlg.FileName then holds the chosen path,
        ' with .XLSX appended by DefaultExt when it is missing.
        If SaveDlg.ShowDialog() <> Windows.Forms.DialogResult.Cancel Then
            nombreYrutaArchivo = SaveDlg.FileName
            ProcesandoToolStripStatusLabel.Text = "Procesando..."

            Cursor = Cursors.WaitCursor

            Dim xlsApp As New Microsoft.Office.Interop.Excel.Application()
            Dim xlsWB As Microsoft.Office.Interop.Excel.Workbook = xlsApp.Workbooks.Add
            ' Alerts are turned off so the hidden instance raises no prompts, such as an overwrite
            ' confirmation on SaveAs, that would stall the export.
            xlsApp.DisplayAlerts = False

            Dim xlsWS As Microsoft.Office.Interop.Excel.Worksheet

            ' The Finally block closes the workbook and calls Quit on every exit from this block,
            ' whether the sheet is filled normally or an exception escapes.
            Try
            xlsWS = xlsWB.Sheets(1)

            ' Rows 1 to 3 hold the company name, an address line (street - locality - province)
            ' and the CUIT, each looked up by REGISTRO_CUIT.
            xlsWS.Cells(1, 1) = oTABLA_CUITS.SELECT_NOMBRE(REGISTRO_CUIT)
            xlsWS.Cells(2, 1) = oTABLA_CUITS.SELECT_CALLE(REGISTRO_CUIT) & " - " & oTABLA_CUITS.SELECT_LOCALIDAD(REGISTRO_CUIT) & " - " & oTIPOS_PROVINCIA.SELECT_NOMBRE(oTABLA_CUITS.SELECT_CODIGO_PROVINCIA(REGISTRO_CUIT))
            ' The leading apostrophe makes Excel store the cell as text instead of converting it.
            xlsWS.Cells(3, 1) = "'CUIT: " & oTABLA_CUITS.SELECT_CUIT(REGISTRO_CUIT)

            xlsWS.Cells(5, 1) = "LISTADO DE PROVEEDORES"
            xlsWS.Range(xlsWS.Cells(5, 1), xlsWS.Cells(5, 1)).Font.Underline = Excel.XlUnderlineStyle.xlUnderlineStyleSingle

            If TituloFiltroToolStripStatusLabel.Text.Trim <> "" Then
                xlsWS.Cells(7, 1) = "CONJUNTO: " & TituloFiltroToolStripStatusLabel.Text
            End If

            ' Header row index; data rows start right below it at ini_enc + 1.
            Dim ini_enc As Integer = 9

            ' Column i + 1 gets the LEYENDA of layout row i, so layout order is sheet column
            ' order.
            For i = 0 To dtEncabezadoXLSX.Rows.Count - 1
                xlsWS.Cells(ini_enc, i + 1) = dtEncabezadoXLSX.Rows(i)("leyenda")
            Next

            Dim xlsRa As Microsoft.Office.Interop.Excel.Range
            ' Spans column 1 through the count of layout rows, i.e. A9:E9 with the five rows built
            ' in the constructor.
            xlsRa = xlsWS.Range(xlsWS.Cells(ini_enc, 1), xlsWS.Cells(ini_enc, dtEncabezadoXLSX.Rows.Count))

            xlsRa.VerticalAlignment = Excel.XlVAlign.xlVAlignTop

            Dim BordeTop As Microsoft.Office.Interop.Excel.Border = xlsRa.Borders(Excel.XlBordersIndex.xlEdgeTop)
            BordeTop.LineStyle = Excel.XlLineStyle.xlContinuous
            BordeTop.ColorIndex = Excel.XlColorIndex.xlColorIndexAutomatic

            Dim BordeBottom As Microsoft.Office.Interop.Excel.Border = xlsRa.Borders(Excel.XlBordersIndex.xlEdgeBottom)
            BordeBottom.LineStyle = Excel.XlLineStyle.xlContinuous
            BordeBottom.ColorIndex = Excel.XlColorIndex.xlColorIndexAutomatic

            Dim dt As New DataTable

            ' The connection is not opened here; Fill opens it for the query and closes it again.
            Using SQLCnx As New SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                Using SqlDa As New SqlClient.SqlDataAdapter(oTABLA_PROVEEDORES.SQL & " WHERE REGISTRO_CUIT = " & REGISTRO_CUIT & " AND " & FiltroSelect & " ORDER BY TABLA_PROVEEDORES.NOMBRE", SQLCnx)
                    SqlDa.Fill(dt)
                End Using
            End Using

            For i = 0 To dt.Rows.Count - 1
                For j = 0 To dtEncabezadoXLSX.Rows.Count - 1
                    ' Each cell takes the result column named by CAMPO. A CAMPO missing from the
                    ' oTABLA_PROVEEDORES.SQL result makes the indexer throw, and the Finally block
                    ' still closes Excel.
                    xlsWS.Cells(ini_enc + 1 + i, j + 1) = dt.Rows(i)(dtEncabezadoXLSX.Rows(j)("campo").ToString)
                Next
            Next

            ' The bottom border goes under row ini_enc + count, the last data row. With 3
            ' suppliers, data fills rows 10 to 12 and the line is drawn under row 12; with no
            ' rows, it falls under header row 9.
            Dim BordeAfter As Microsoft.Office.Interop.Excel.Border = xlsWS.Range(xlsWS.Cells(ini_enc + dt.Rows.Count, 1), xlsWS.Cells(ini_enc + dt.Rows.Count, dtEncabezadoXLSX.Rows.Count)).Borders(Excel.XlBordersIndex.xlEdgeBottom)
            BordeAfter.LineStyle = Excel.XlLineStyle.xlContinuous
            BordeAfter.ColorIndex = Excel.XlColorIndex.xlColorIndexAutomatic

            ' Only cells from the header row down are measured, so the long heading texts on rows
            ' 1 to 7 do not widen column A.
            xlsWS.Range(xlsWS.Cells(ini_enc, 1), xlsWS.Cells(ini_enc + dt.Rows.Count + 1, xlsWS.Columns.Count)).Columns.AutoFit()
            Cursor = Cursors.Default

            ' A SaveAs failure is shown and clears blnFormatoXLSX, so control still reaches the
            ' cleanup, and no file is opened afterwards.
            Try
                xlsWB.SaveAs(nombreYrutaArchivo)
                blnFormatoXLSX = True
            Catch ex As Exception
                blnFormatoXLSX = False
                MessageBox.Show(ex.Message, "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try

            Finally
                Cursor = Cursors.Default
                ProcesandoToolStripStatusLabel.Text = ""
                xlsWB.Close()
                xlsApp.Quit()
            End Try

            xlsApp = Nothing

            If blnFormatoXLSX Then
                ' Opens the saved workbook with the program associated with its extension.
                System.Diagnostics.Process.Start(nombreYrutaArchivo)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same layout as the ungrouped export, but with one worksheet per checked IVA condition, in
    ''' check-list order, each listing only suppliers with that condition and naming it on row 8.
    ''' With nothing checked, the loop never runs and the new workbook is saved as Excel created it.
    ''' </summary>
    Private Sub Excel_por_condicion_iva()
        Dim blnFormatoXLSX As Boolean = True
        Dim nombreYrutaArchivo As String = ""

        'Seteamos propiedades del control 'SaveFileDialog'
        nombreYrutaArchivo = "LISTADO DE PROVEEDORES"
        SaveDlg.Filter = "Archivo de Microsoft Excel (*.XLSX)|*.XLSX"
        SaveDlg.DefaultExt = "XLSX"
        SaveDlg.FileName = nombreYrutaArchivo
        SaveDlg.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Personal)

        If SaveDlg.ShowDialog() <> Windows.Forms.DialogResult.Cancel Then
            nombreYrutaArchivo = SaveDlg.FileName
            ProcesandoToolStripStatusLabel.Text = "Procesando..."

            Cursor = Cursors.WaitCursor

            Dim xlsApp As New Microsoft.Office.Interop.Excel.Application()
            Dim xlsWB As Microsoft.Office.Interop.Excel.Workbook = xlsApp.Workbooks.Add
            xlsApp.DisplayAlerts = False

            Dim xlsWS As Microsoft.Office.Interop.Excel.Worksheet

            Try
            For n As Integer = 0 To lvCondicion_iva.CheckedItems.Count - 1
                Dim lvi As ListViewItem = lvCondicion_iva.CheckedItems(n)

                ' Reuses sheets the new workbook already has and adds one only when they run out,
                ' inserting it after sheet n, the last one filled. For example, with three
                ' existing sheets, n = 3 adds a fourth after Worksheets(3). Existing sheets beyond
                ' the checked count stay blank in the saved file.
                If xlsWB.Worksheets.Count >= (n + 1) Then
                    xlsWS = xlsWB.Worksheets(n + 1)
                Else
                    xlsWS = xlsWB.Worksheets.Add(, xlsWB.Worksheets(n))
                End If

                With xlsWS
                    ' Sheets are named by position, 1, 2 and so on, so the condition text on row 8
                    ' is the only label of each sheet's group.
                    .Name = (n + 1).ToString
                    xlsWS.Cells(1, 1) = oTABLA_CUITS.SELECT_NOMBRE(REGISTRO_CUIT)
                    xlsWS.Cells(2, 1) = oTABLA_CUITS.SELECT_CALLE(REGISTRO_CUIT) & " - " & oTABLA_CUITS.SELECT_LOCALIDAD(REGISTRO_CUIT) & " - " & oTIPOS_PROVINCIA.SELECT_NOMBRE(oTABLA_CUITS.SELECT_CODIGO_PROVINCIA(REGISTRO_CUIT))
                    xlsWS.Cells(3, 1) = "'CUIT: " & oTABLA_CUITS.SELECT_CUIT(REGISTRO_CUIT)

                    xlsWS.Cells(5, 1) = "LISTADO DE PROVEEDORES (por condición en IVA)"
                    xlsWS.Range(xlsWS.Cells(5, 1), xlsWS.Cells(5, 1)).Font.Underline = Excel.XlUnderlineStyle.xlUnderlineStyleSingle

                    If TituloFiltroToolStripStatusLabel.Text.Trim <> "" Then
                        xlsWS.Cells(7, 1) = "CONJUNTO: " & TituloFiltroToolStripStatusLabel.Text
                    End If

                    ' The group line on row 8 is the one line this layout adds above the shared
                    ' header row 9.
                    xlsWS.Cells(8, 1) = "CONDICION EN IVA: " & lvi.SubItems(2).Text

                    Dim ini_enc As Integer = 9

                    For i = 0 To dtEncabezadoXLSX.Rows.Count - 1
                        xlsWS.Cells(ini_enc, i + 1) = dtEncabezadoXLSX.Rows(i)("leyenda")
                    Next

                    Dim xlsRa As Microsoft.Office.Interop.Excel.Range
                    xlsRa = xlsWS.Range(xlsWS.Cells(ini_enc, 1), xlsWS.Cells(ini_enc, dtEncabezadoXLSX.Rows.Count))

                    xlsRa.VerticalAlignment = Excel.XlVAlign.xlVAlignTop

                    Dim BordeTop As Microsoft.Office.Interop.Excel.Border = xlsRa.Borders(Excel.XlBordersIndex.xlEdgeTop)
                    BordeTop.LineStyle = Excel.XlLineStyle.xlContinuous
                    BordeTop.ColorIndex = Excel.XlColorIndex.xlColorIndexAutomatic

                    Dim BordeBottom As Microsoft.Office.Interop.Excel.Border = xlsRa.Borders(Excel.XlBordersIndex.xlEdgeBottom)
                    BordeBottom.LineStyle = Excel.XlLineStyle.xlContinuous
                    BordeBottom.ColorIndex = Excel.XlColorIndex.xlColorIndexAutomatic

                    Dim dt As New DataTable

                    Using SQLCnx As New SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                        ' The condition code from sub-item 1 restricts this sheet's query to one
                        ' group.
                        Dim sql As String = oTABLA_PROVEEDORES.SQL & " WHERE REGISTRO_CUIT = " & REGISTRO_CUIT & " AND TABLA_PROVEEDORES.CONDICION_IVA = " & lvi.SubItems(1).Text & " AND " & FiltroSelect & " ORDER BY TABLA_PROVEEDORES.NOMBRE"

                        Using SqlDa As New SqlClient.SqlDataAdapter(sql, SQLCnx)
                            SqlDa.Fill(dt)
                        End Using
                    End Using

                    For i = 0 To dt.Rows.Count - 1
                        For j = 0 To dtEncabezadoXLSX.Rows.Count - 1
                            xlsWS.Cells(ini_enc + 1 + i, j + 1) = dt.Rows(i)(dtEncabezadoXLSX.Rows(j)("campo").ToString)
                        Next
                    Next

                    Dim BordeAfter As Microsoft.Office.Interop.Excel.Border = xlsWS.Range(xlsWS.Cells(ini_enc + dt.Rows.Count, 1), xlsWS.Cells(ini_enc + dt.Rows.Count, dtEncabezadoXLSX.Rows.Count)).Borders(Excel.XlBordersIndex.xlEdgeBottom)
                    BordeAfter.LineStyle = Excel.XlLineStyle.xlContinuous
                    BordeAfter.ColorIndex = Excel.XlColorIndex.xlColorIndexAutomatic

                    xlsWS.Range(xlsWS.Cells(ini_enc, 1), xlsWS.Cells(ini_enc + dt.Rows.Count + 1, xlsWS.Columns.Count)).Columns.AutoFit()
                End With
            Next

            Cursor = Cursors.Default

            Try
                xlsWB.SaveAs(nombreYrutaArchivo)
                blnFormatoXLSX = True
            Catch ex As Exception
                blnFormatoXLSX = False
                MessageBox.Show(ex.Message, "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try

            Finally
                Cursor = Cursors.Default
                ProcesandoToolStripStatusLabel.Text = ""
                xlsWB.Close()
                xlsApp.Quit()
            End Try

            xlsApp = Nothing

            If blnFormatoXLSX Then
                System.Diagnostics.Process.Start(nombreYrutaArchivo)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Province version of the per-group export: one sheet per checked province, with its name on
    ''' row 8. The blank-code item collects suppliers whose CODIGO_PROVINCIA is NULL.
    ''' </summary>
    Private Sub Excel_por_provincia()
        Dim blnFormatoXLSX As Boolean = True
        Dim nombreYrutaArchivo As String = ""

        'Seteamos propiedades del control 'SaveFileDialog'
        nombreYrutaArchivo = "LISTADO DE PROVEEDORES"
        SaveDlg.Filter = "Archivo de Microsoft Excel (*.XLSX)|*.XLSX"
        SaveDlg.DefaultExt = "XLSX"
        SaveDlg.FileName = nombreYrutaArchivo
        SaveDlg.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Personal)

        If SaveDlg.ShowDialog() <> Windows.Forms.DialogResult.Cancel Then
            nombreYrutaArchivo = SaveDlg.FileName
            ProcesandoToolStripStatusLabel.Text = "Procesando..."

            Cursor = Cursors.WaitCursor

            Dim xlsApp As New Microsoft.Office.Interop.Excel.Application()
            Dim xlsWB As Microsoft.Office.Interop.Excel.Workbook = xlsApp.Workbooks.Add
            xlsApp.DisplayAlerts = False

            Dim xlsWS As Microsoft.Office.Interop.Excel.Worksheet

            Try
            For n As Integer = 0 To lvProvincia.CheckedItems.Count - 1
                Dim lvi As ListViewItem = lvProvincia.CheckedItems(n)

                If xlsWB.Worksheets.Count >= (n + 1) Then
                    xlsWS = xlsWB.Worksheets(n + 1)
                Else
                    ' Same sheet reuse and insertion rule as in the IVA export, keyed on the
                    ' position n in the checked list.
                    xlsWS = xlsWB.Worksheets.Add(, xlsWB.Worksheets(n))
                End If

                With xlsWS
                    .Name = (n + 1).ToString
                    xlsWS.Cells(1, 1) = oTABLA_CUITS.SELECT_NOMBRE(REGISTRO_CUIT)
                    xlsWS.Cells(2, 1) = oTABLA_CUITS.SELECT_CALLE(REGISTRO_CUIT) & " - " & oTABLA_CUITS.SELECT_LOCALIDAD(REGISTRO_CUIT) & " - " & oTIPOS_PROVINCIA.SELECT_NOMBRE(oTABLA_CUITS.SELECT_CODIGO_PROVINCIA(REGISTRO_CUIT))
                    xlsWS.Cells(3, 1) = "'CUIT: " & oTABLA_CUITS.SELECT_CUIT(REGISTRO_CUIT)

                    xlsWS.Cells(5, 1) = "LISTADO DE PROVEEDORES POR PROVINCIA"
                    xlsWS.Range(xlsWS.Cells(5, 1), xlsWS.Cells(5, 1)).Font.Underline = Excel.XlUnderlineStyle.xlUnderlineStyleSingle

                    If TituloFiltroToolStripStatusLabel.Text.Trim <> "" Then
                        xlsWS.Cells(7, 1) = "CONJUNTO: " & TituloFiltroToolStripStatusLabel.Text
                    End If

                    ' For the no-province item sub-item 2 is empty too, so this row then shows
                    ' only the label.
                    xlsWS.Cells(8, 1) = "PROVINCIA: " & lvi.SubItems(2).Text

                    Dim ini_enc As Integer = 9

                    For i = 0 To dtEncabezadoXLSX.Rows.Count - 1
                        xlsWS.Cells(ini_enc, i + 1) = dtEncabezadoXLSX.Rows(i)("leyenda")
                    Next

                    Dim xlsRa As Microsoft.Office.Interop.Excel.Range
                    xlsRa = xlsWS.Range(xlsWS.Cells(ini_enc, 1), xlsWS.Cells(ini_enc, dtEncabezadoXLSX.Rows.Count))

                    xlsRa.VerticalAlignment = Excel.XlVAlign.xlVAlignTop

                    Dim BordeTop As Microsoft.Office.Interop.Excel.Border = xlsRa.Borders(Excel.XlBordersIndex.xlEdgeTop)
                    BordeTop.LineStyle = Excel.XlLineStyle.xlContinuous
                    BordeTop.ColorIndex = Excel.XlColorIndex.xlColorIndexAutomatic

                    Dim BordeBottom As Microsoft.Office.Interop.Excel.Border = xlsRa.Borders(Excel.XlBordersIndex.xlEdgeBottom)
                    BordeBottom.LineStyle = Excel.XlLineStyle.xlContinuous
                    BordeBottom.ColorIndex = Excel.XlColorIndex.xlColorIndexAutomatic

                    Dim dt As New DataTable

                    Using SQLCnx As New SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                        Dim sql As String

                        '--- SI LA PROVINCIA ESTA INFORMADA
                        If lvi.SubItems(1).Text <> "" Then
                            ' An equality query is used when the province code is known. The Else
                            ' branch uses IS NULL for the empty-code item created by the LEFT JOIN
                            ' in CargaLV.
                            sql = oTABLA_PROVEEDORES.SQL & " WHERE REGISTRO_CUIT = " & REGISTRO_CUIT & " AND TABLA_PROVEEDORES.CODIGO_PROVINCIA = " & lvi.SubItems(1).Text & " AND " & FiltroSelect & " ORDER BY TABLA_PROVEEDORES.NOMBRE"

                            Using SqlDa As New SqlClient.SqlDataAdapter(sql, SQLCnx)
                                SqlDa.Fill(dt)
                            End Using
                        Else
                            sql = oTABLA_PROVEEDORES.SQL & " WHERE REGISTRO_CUIT = " & REGISTRO_CUIT & " AND TABLA_PROVEEDORES.CODIGO_PROVINCIA IS NULL AND " & FiltroSelect & " ORDER BY TABLA_PROVEEDORES.NOMBRE"

                            Using SqlDa As New SqlClient.SqlDataAdapter(sql, SQLCnx)
                                SqlDa.Fill(dt)
                            End Using
                        End If
                    End Using

                    For i = 0 To dt.Rows.Count - 1
                        For j = 0 To dtEncabezadoXLSX.Rows.Count - 1
                            xlsWS.Cells(ini_enc + 1 + i, j + 1) = dt.Rows(i)(dtEncabezadoXLSX.Rows(j)("campo").ToString)
                        Next
                    Next

                    Dim BordeAfter As Microsoft.Office.Interop.Excel.Border = xlsWS.Range(xlsWS.Cells(ini_enc + dt.Rows.Count, 1), xlsWS.Cells(ini_enc + dt.Rows.Count, dtEncabezadoXLSX.Rows.Count)).Borders(Excel.XlBordersIndex.xlEdgeBottom)
                    BordeAfter.LineStyle = Excel.XlLineStyle.xlContinuous
                    BordeAfter.ColorIndex = Excel.XlColorIndex.xlColorIndexAutomatic

                    xlsWS.Range(xlsWS.Cells(ini_enc, 1), xlsWS.Cells(ini_enc + dt.Rows.Count + 1, xlsWS.Columns.Count)).Columns.AutoFit()
                End With
            Next

            Cursor = Cursors.Default

            Try
                xlsWB.SaveAs(nombreYrutaArchivo)
                blnFormatoXLSX = True
            Catch ex As Exception
                blnFormatoXLSX = False
                MessageBox.Show(ex.Message, "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try

            Finally
                Cursor = Cursors.Default
                ProcesandoToolStripStatusLabel.Text = ""
                xlsWB.Close()
                xlsApp.Quit()
            End Try

            xlsApp = Nothing

            If blnFormatoXLSX Then
                System.Diagnostics.Process.Start(nombreYrutaArchivo)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Only a non-cancelled search replaces FiltroSelect with the dialog's Where text. CargaLV then
    ''' runs again, so both lists show, all checked, the values present under the new filter. A
    ''' title is requested only when the filter differs from the null-filter constant, and
    ''' cancelling that dialog leaves the title empty. The title feeds every report's TITULO and the
    ''' Excel CONJUNTO line.
    ''' </summary>
    Private Sub BuscarToolStripDropDownButton_Click(sender As Object, e As EventArgs) Handles BuscarToolStripDropDownButton.Click
        With frmBuscarProveedores1
            .ShowDialog()

            If .cancelado = False Then
                FiltroSelect = .Where

                CargaLV()

                If FiltroSelect <> mCONSTANTES.CONST_FILTRO_NULO Then
                    With frmTituloFiltro
                        .ShowDialog()

                        If .cancelado = False Then
                            TituloFiltroToolStripStatusLabel.Text = .txtTituloFiltro.Text
                        Else
                            TituloFiltroToolStripStatusLabel.Text = ""
                        End If

                        .Dispose()
                    End With
                End If
            End If

            .Dispose()
        End With
    End Sub
End Class

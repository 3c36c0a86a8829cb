' Builds client listings for the company whose key is REGISTRO_CUIT, in three layouts: ungrouped,
' grouped by IVA condition, or grouped by province. Each can be sent to a printed report, to an
' on-screen form or to an Excel workbook. The selected index of tc (0, 1 or 2) picks the layout
' for whichever toolbar button is pressed. FiltroSelect is appended as an extra condition to every
' query. CargaLV fills the two check lists with the distinct IVA conditions and provinces under
' that filter, and the grouped layouts read which entries are checked. The Excel exports take
' their column order and headings from dtEncabezadoXLSX, built once in the constructor.
Imports System.Drawing.Printing
Imports System.Data.SqlClient
Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.mTiposGeneral
Imports ZenlaNix

Public Class frmListados_archivos_clientes
    ''' <summary>
    ''' SQL condition text appended after " AND " in every query of this form. It starts as the
    ''' null-filter constant and is replaced only when the search dialog returns without being
    ''' cancelled, so it must always be a complete boolean expression.
    ''' </summary>
    Private FiltroSelect As String = mCONSTANTES.CONST_FILTRO_NULO
    Private flag_filtro As Boolean = False
    ''' <summary>
    ''' Column map for every Excel export. Each row gives the result column to read (CAMPO) and the
    ''' heading text (LEYENDA), and its row position is the sheet column it fills.
    ''' </summary>
    Private dtEncabezadoXLSX As DataTable

    Public Sub New()

        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
        'ENCABEZADO FILAS PARA XLSX
        dtEncabezadoXLSX = New DataTable
        ' The rows below set values through lowercase names such as "campo". This works because a
        ' DataTable falls back to a case-insensitive column match when no exact name exists.
        dtEncabezadoXLSX.Columns.Add("CAMPO", GetType(String))
        dtEncabezadoXLSX.Columns.Add("LEYENDA", GetType(String))
        dtEncabezadoXLSX.Columns.Add("ALINEADO", GetType(String))
        dtEncabezadoXLSX.Columns.Add("TOTALIZA", GetType(Boolean))
        dtEncabezadoXLSX.Columns.Add("FORMATO", GetType(String))
        Dim nRow As DataRow

        ' Row order here is the sheet column order: NUMERO lands in column A, NOMBRE in column B,
        ' and so on through MAIL in column P, the sixteenth. To move or add a column, insert a row
        ' at the wanted position.
        nRow = dtEncabezadoXLSX.NewRow
        nRow.Item("campo") = "NUMERO"
        nRow.Item("leyenda") = "NUMERO"
        nRow.Item("alineado") = "IZQUIERDA"
        nRow.Item("totaliza") = False
        dtEncabezadoXLSX.Rows.Add(nRow)

        nRow = dtEncabezadoXLSX.NewRow
        nRow.Item("campo") = "NOMBRE"
        nRow.Item("leyenda") = "NOMBRE"
        nRow.Item("alineado") = "IZQUIERDA"
        nRow.Item("totaliza") = False
        dtEncabezadoXLSX.Rows.Add(nRow)

        nRow = dtEncabezadoXLSX.NewRow
        ' Each CAMPO value must name a column returned by the export SELECTs, or the cell copy
        ' throws on the missing name. DESCRIPCION_TIPO_DOCUMENTO, DESCRIPCION_CONDICION_IVA,
        ' DESCRIPCION_CONDICION_VENTA and NOMBRE_PROVINCIA match aliases defined in those queries;
        ' the other names are read from TABLA_CLIENTES.*.
        nRow.Item("campo") = "DESCRIPCION_TIPO_DOCUMENTO"
        nRow.Item("leyenda") = "TIPO DOCUMENTO"
        nRow.Item("alineado") = "IZQUIERDA"
        nRow.Item("totaliza") = False
        dtEncabezadoXLSX.Rows.Add(nRow)

        nRow = dtEncabezadoXLSX.NewRow
        nRow.Item("campo") = "NUMERO_DOCUMENTO"
        nRow.Item("leyenda") = "Nº DE DOCUMENTO"
        nRow.Item("alineado") = "IZQUIERDA"
        nRow.Item("totaliza") = False
        dtEncabezadoXLSX.Rows.Add(nRow)

        nRow = dtEncabezadoXLSX.NewRow
        nRow.Item("campo") = "DESCRIPCION_CONDICION_IVA"
        nRow.Item("leyenda") = "CONDICION EN IVA"
        nRow.Item("alineado") = "IZQUIERDA"
        nRow.Item("totaliza") = False
        dtEncabezadoXLSX.Rows.Add(nRow)

        nRow = dtEncabezadoXLSX.NewRow
        nRow.Item("campo") = "NUMERO_INSCIIBB"
        nRow.Item("leyenda") = "Nº INSCRIPCION IIBB"
        nRow.Item("alineado") = "IZQUIERDA"
        nRow.Item("totaliza") = False
        dtEncabezadoXLSX.Rows.Add(nRow)

        nRow = dtEncabezadoXLSX.NewRow
        nRow.Item("campo") = "DESCRIPCION_CONDICION_VENTA"
        nRow.Item("leyenda") = "CONDICION DE VENTA"
        nRow.Item("alineado") = "IZQUIERDA"
        nRow.Item("totaliza") = False
        dtEncabezadoXLSX.Rows.Add(nRow)

        nRow = dtEncabezadoXLSX.NewRow
        nRow.Item("campo") = "CALLE"
        nRow.Item("leyenda") = "CALLE"
        nRow.Item("alineado") = "IZQUIERDA"
        nRow.Item("totaliza") = False
        dtEncabezadoXLSX.Rows.Add(nRow)

        nRow = dtEncabezadoXLSX.NewRow
        nRow.Item("campo") = "NUMERO_CASA"
        nRow.Item("leyenda") = "NUMERO DE CASA"
        nRow.Item("alineado") = "IZQUIERDA"
        nRow.Item("totaliza") = False
        dtEncabezadoXLSX.Rows.Add(nRow)

        nRow = dtEncabezadoXLSX.NewRow
        nRow.Item("campo") = "PISO"
        nRow.Item("leyenda") = "PISO"
        nRow.Item("alineado") = "IZQUIERDA"
        nRow.Item("totaliza") = False
        dtEncabezadoXLSX.Rows.Add(nRow)

        nRow = dtEncabezadoXLSX.NewRow
        nRow.Item("campo") = "DPTO"
        nRow.Item("leyenda") = "DPTO"
        nRow.Item("alineado") = "IZQUIERDA"
        nRow.Item("totaliza") = False
        dtEncabezadoXLSX.Rows.Add(nRow)

        nRow = dtEncabezadoXLSX.NewRow
        nRow.Item("campo") = "LOCALIDAD"
        nRow.Item("leyenda") = "LOCALIDAD"
        nRow.Item("alineado") = "IZQUIERDA"
        nRow.Item("totaliza") = False
        dtEncabezadoXLSX.Rows.Add(nRow)

        nRow = dtEncabezadoXLSX.NewRow
        nRow.Item("campo") = "CP"
        nRow.Item("leyenda") = "CODIGO POSTAL"
        nRow.Item("alineado") = "IZQUIERDA"
        nRow.Item("totaliza") = False
        dtEncabezadoXLSX.Rows.Add(nRow)

        nRow = dtEncabezadoXLSX.NewRow
        nRow.Item("campo") = "NOMBRE_PROVINCIA"
        nRow.Item("leyenda") = "PROVINCIA"
        nRow.Item("alineado") = "IZQUIERDA"
        nRow.Item("totaliza") = False
        dtEncabezadoXLSX.Rows.Add(nRow)

        nRow = dtEncabezadoXLSX.NewRow
        nRow.Item("campo") = "TE"
        nRow.Item("leyenda") = "TELEFONO"
        nRow.Item("alineado") = "IZQUIERDA"
        nRow.Item("totaliza") = False
        dtEncabezadoXLSX.Rows.Add(nRow)

        nRow = dtEncabezadoXLSX.NewRow
        nRow.Item("campo") = "MAIL"
        nRow.Item("leyenda") = "E-MAIL"
        nRow.Item("alineado") = "IZQUIERDA"
        nRow.Item("totaliza") = False
        dtEncabezadoXLSX.Rows.Add(nRow)

    End Sub

    ''' <summary>
    ''' Places the window, then loads the two check lists. The lists must be filled before any
    ''' grouped print or export, because those read the checked items.
    ''' </summary>
    Private Sub frmListadosArchivosClientes_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Under the MDI interface the form is pinned to the top-left corner and can be maximized.
        ' Otherwise it takes the fixed size from mCONSTANTES and opens 110 pixels below the top of
        ' frmMenu, aligned with its left edge.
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
    ''' Rebuilds both check lists from the database under the current FiltroSelect. Every entry
    ''' starts checked, so any earlier selection is lost on each reload. Item text is empty:
    ''' SubItems(1) holds the code and SubItems(2) the description, and the print, screen and Excel
    ''' paths all read those two positions.
    ''' </summary>
    Private Sub CargaLV()
        lvCondicion_iva.Items.Clear()
        lvProvincia.Items.Clear()

        ' Both lookups share this one connection, which is opened explicitly before the first
        ' adapter and closed when the Using block ends.
        Using oconection As New SqlConnection(CADENA_CONEXION_SQLSERVER)
            oconection.Open()
            'CONDICION_IVA
            Using da As New SqlClient.SqlDataAdapter("SELECT CONDICION_IVA FROM TABLA_CLIENTES WHERE REGISTRO_CUIT = " & REGISTRO_CUIT & " AND " & FiltroSelect & " GROUP BY CONDICION_IVA ORDER BY CONDICION_IVA", oconection)
                Dim dt As New DataTable()
                da.Fill(dt)
                For i As Integer = 0 To dt.Rows.Count - 1
                    ' The code is converted to Byte, both to show it and to pass it to the
                    ' description lookup in the next lines.
                    Dim nTIPO As Byte = dt.Rows(i).Item("condicion_iva")
                    Dim lItem As ListViewItem = lvCondicion_iva.Items.Add("")
                    lItem.SubItems.Add(nTIPO.ToString)
                    lItem.SubItems.Add(oTIPOS_CONDICION_IVA_CLIENTE.SELECT_DESCRIPCION(nTIPO))
                    lItem.Checked = True
                Next
            End Using

            'PROVINCIAS
            Using da As New SqlClient.SqlDataAdapter("SELECT TIPOS_PROVINCIA.CODIGO, TIPOS_PROVINCIA.NOMBRE FROM TABLA_CLIENTES LEFT JOIN TIPOS_PROVINCIA ON TIPOS_PROVINCIA.CODIGO = TABLA_CLIENTES.CODIGO_PROVINCIA WHERE REGISTRO_CUIT = " & REGISTRO_CUIT & " AND " & FiltroSelect & " GROUP BY TIPOS_PROVINCIA.CODIGO, TIPOS_PROVINCIA.NOMBRE ORDER BY TIPOS_PROVINCIA.NOMBRE", oconection)
                Dim dt As New DataTable()
                da.Fill(dt)
                For i As Integer = 0 To dt.Rows.Count - 1
                    Dim lItem As ListViewItem = lvProvincia.Items.Add("")
                    lItem.SubItems.Add(dt.Rows(i).Item("codigo").ToString)
                    lItem.SubItems.Add(dt.Rows(i).Item("nombre").ToString)
                    lItem.Checked = True
                Next
            End Using

        End Using

    End Sub

    ''' <summary>
    ''' Sends the layout picked by tc to its print routine. An index other than 0, 1 or 2 does
    ''' nothing.
    ''' </summary>
    Private Sub ImpresoraToolStripButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ImpresoraToolStripButton.Click
        Select Case tc.SelectedIndex
            Case 0 : Imprimir_no_agupado()
            Case 1 : Imprimir_por_condicion_iva()
            Case 2 : Imprimir_por_provincia()
        End Select
    End Sub

    ''' <summary>
    ''' Prints every client that matches the filter, without grouping, through the report viewer
    ''' form.
    ''' </summary>
    Private Sub Imprimir_no_agupado()
        ' The wait cursor is reset on both exits: the early return when nothing is found, and the
        ' normal end after the viewer closes.
        Me.Cursor = Cursors.WaitCursor

        Dim ODataset As New DataSetListados_archivos_clientes
        Using oconection As New SqlConnection(CADENA_CONEXION_SQLSERVER)
            oconection.Open()

            ' Fill opens the table's rows into the typed dataset's CLIENTES table, which the
            ' report later uses as its data source in place of querying the server itself.
            Using sq As New SqlClient.SqlDataAdapter("SELECT * FROM TABLA_CLIENTES WHERE REGISTRO_CUIT = " & REGISTRO_CUIT & " AND " & FiltroSelect, oconection)
                sq.Fill(ODataset.CLIENTES)
            End Using

        End Using
        ' An empty result ends here with a warning, so the report is never built or shown with no
        ' rows.
        If ODataset.CLIENTES.Rows.Count = 0 Then
            Me.Cursor = Cursors.Default
            MessageBox.Show("No hay registros para imprimir.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        Dim oRpt As New crListados_archivos_clientes_no_agrupado
        ' The report's first connection is pointed at the configured server and database and
        ' logged on first. The next steps then swap the table source for the filled dataset and
        ' verify it against the report.
        oRpt.DataSourceConnections.Item(0).SetConnection(mDB.SERVIDOR_SET_CONECTION_CRYSTAL, mDB.NOMBRE_BASE_DATOS, mDB.INTEGRATED_SECURITY)
        oRpt.DataSourceConnections.Item(0).SetLogon(mDB.LOGIN_NAME_SQLSERVER, mDB.PASSWORD_SQLSERVER)

        oRpt.Database.Tables("CLIENTES").SetDataSource(ODataset.CLIENTES)
        oRpt.VerifyDatabase()
        ' TITULO carries the filter title shown in the status bar, which is empty when no title
        ' was given. NOMBRE_SOFTWARE is the product name from the application's assembly info.
        oRpt.SetParameterValue("TITULO", TituloFiltroToolStripStatusLabel.Text)
        oRpt.SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)

        frmReportesViewer.crv.ReportSource = oRpt
        frmReportesViewer.Text = Me.Text
        ' ShowDialog blocks until the viewer is closed. Disposing it afterwards means the next use
        ' of the default form instance starts from a fresh form.
        frmReportesViewer.ShowDialog()
        frmReportesViewer.Dispose()

        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Prints clients grouped by IVA condition, restricted to the conditions checked in
    ''' lvCondicion_iva. It refuses to start when nothing is checked.
    ''' </summary>
    Private Sub Imprimir_por_condicion_iva()
        If lvCondicion_iva.CheckedItems.Count = 0 Then
            MessageBox.Show("Seleccione una o más condición en IVA.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor

        Dim ODataset As New DataSetListados_archivos_clientes
        Using oconection As New SqlConnection(CADENA_CONEXION_SQLSERVER)
            oconection.Open()
            ' Runs one query per checked condition. Each Fill appends that condition's rows to the
            ' same CLIENTES table. For example, checking two conditions with 5 and 3 clients gives
            ' 8 rows, in the order the items are checked in the list.
            For Each lItem As ListViewItem In lvCondicion_iva.CheckedItems
                Using sq As New SqlClient.SqlDataAdapter("SELECT * FROM TABLA_CLIENTES WHERE REGISTRO_CUIT = " & REGISTRO_CUIT & " AND TABLA_CLIENTES.CONDICION_IVA = @CONDICION_IVA AND " & FiltroSelect, oconection)
                    ' The code is passed as text taken from SubItems(1) of the list entry, and SQL
                    ' Server converts it when comparing it with CONDICION_IVA.
                    sq.SelectCommand.Parameters.AddWithValue("@CONDICION_IVA", lItem.SubItems(1).Text)
                    sq.Fill(ODataset.CLIENTES)
                End Using
            Next
        End Using

        If ODataset.CLIENTES.Rows.Count = 0 Then
            Me.Cursor = Cursors.Default
            MessageBox.Show("No hay registros para imprimir.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        ' From here on, the steps match the ungrouped print except for the report class, which
        ' does the grouping itself over the combined rows.
        Dim oRpt As New crListados_archivos_clientes_agrupado_por_condicion_iva
        oRpt.DataSourceConnections.Item(0).SetConnection(mDB.SERVIDOR_SET_CONECTION_CRYSTAL, mDB.NOMBRE_BASE_DATOS, mDB.INTEGRATED_SECURITY)
        oRpt.DataSourceConnections.Item(0).SetLogon(mDB.LOGIN_NAME_SQLSERVER, mDB.PASSWORD_SQLSERVER)

        oRpt.Database.Tables("CLIENTES").SetDataSource(ODataset.CLIENTES)
        oRpt.VerifyDatabase()
        oRpt.SetParameterValue("TITULO", TituloFiltroToolStripStatusLabel.Text)
        oRpt.SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)

        frmReportesViewer.crv.ReportSource = oRpt
        frmReportesViewer.Text = Me.Text
        frmReportesViewer.ShowDialog()
        frmReportesViewer.Dispose()

        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Prints clients grouped by province, restricted to the provinces checked in lvProvincia. It
    ''' refuses to start when nothing is checked.
    ''' </summary>
    Private Sub Imprimir_por_provincia()
        If lvProvincia.CheckedItems.Count = 0 Then
            MessageBox.Show("Seleccione una o más privincia.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor

        Dim ODataset As New DataSetListados_archivos_clientes
        Using oconection As New SqlConnection(CADENA_CONEXION_SQLSERVER)
            oconection.Open()
            For Each lItem As ListViewItem In lvProvincia.CheckedItems
                ' An entry with an empty code is the "no province" row built by CargaLV. An
                ' equality test against a parameter can never match NULL, so that entry gets its
                ' own IS NULL query.
                If lItem.SubItems(1).Text <> "" Then
                    Using sq As New SqlClient.SqlDataAdapter("SELECT * FROM TABLA_CLIENTES WHERE REGISTRO_CUIT = " & REGISTRO_CUIT & " AND TABLA_CLIENTES.CODIGO_PROVINCIA = @CODIGO_PROVINCIA AND " & FiltroSelect, oconection)
                        ' Each Fill adds the province's rows to CLIENTES. Selecting a named
                        ' province plus the empty entry gives the clients of both in one table.
                        sq.SelectCommand.Parameters.AddWithValue("@CODIGO_PROVINCIA", lItem.SubItems(1).Text)
                        sq.Fill(ODataset.CLIENTES)
                    End Using
                Else
                    Using sq As New SqlClient.SqlDataAdapter("SELECT * FROM TABLA_CLIENTES WHERE REGISTRO_CUIT = " & REGISTRO_CUIT & " AND TABLA_CLIENTES.CODIGO_PROVINCIA IS NULL AND " & FiltroSelect, oconection)
                        sq.Fill(ODataset.CLIENTES)
                    End Using
                End If
            Next
        End Using

        If ODataset.CLIENTES.Rows.Count = 0 Then
            Me.Cursor = Cursors.Default
            MessageBox.Show("No hay registros para imprimir.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        ' The rest follows the other two print routines, using the report class that groups by
        ' province.
        Dim oRpt As New crListados_archivos_clientes_agrupado_por_provincia
        oRpt.DataSourceConnections.Item(0).SetConnection(mDB.SERVIDOR_SET_CONECTION_CRYSTAL, mDB.NOMBRE_BASE_DATOS, mDB.INTEGRATED_SECURITY)
        oRpt.DataSourceConnections.Item(0).SetLogon(mDB.LOGIN_NAME_SQLSERVER, mDB.PASSWORD_SQLSERVER)

        oRpt.Database.Tables("CLIENTES").SetDataSource(ODataset.CLIENTES)
        oRpt.VerifyDatabase()
        oRpt.SetParameterValue("TITULO", TituloFiltroToolStripStatusLabel.Text)
        oRpt.SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)

        frmReportesViewer.crv.ReportSource = oRpt
        frmReportesViewer.Text = Me.Text
        frmReportesViewer.ShowDialog()
        frmReportesViewer.Dispose()

        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Checks every entry of the list that belongs to the current layout. Layout 0 has no list, so
    ''' nothing changes there.
    ''' </summary>
    Private Sub SeleccionarTodoToolStripButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SeleccionarTodoToolStripButton.Click
        Select Case tc.SelectedIndex
            Case 1 : For Each item As ListViewItem In lvCondicion_iva.Items
                    item.Checked = True
                Next
            Case 2 : For Each item As ListViewItem In lvProvincia.Items
                    item.Checked = True
                Next
        End Select
    End Sub

    ''' <summary>
    ''' Unchecks every entry of the current layout's list. The grouped print then refuses to run
    ''' until something is checked again.
    ''' </summary>
    Private Sub DeseleccionarTodoToolStripButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DeseleccionarTodoToolStripButton.Click
        Select Case tc.SelectedIndex
            Case 1 : For Each item As ListViewItem In lvCondicion_iva.Items
                    item.Checked = False
                Next
            Case 2 : For Each item As ListViewItem In lvProvincia.Items
                    item.Checked = False
                Next
        End Select
    End Sub

    ''' <summary>
    ''' Opens the on-screen form for the current layout. The filter, and for grouped layouts the
    ''' checked entries, are passed through public members before ShowDialog. Each form is disposed
    ''' afterwards so the next call starts fresh.
    ''' </summary>
    Private Sub PantallaToolStripButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PantallaToolStripButton.Click
        Dim index As Integer = tc.SelectedIndex
        Select Case index
            Case 0 : With frmListados_archivos_clientes_pantalla_no_agupado
                    .FiltroSelect = Me.FiltroSelect
                    .ShowDialog()
                    .FiltroSelect = Me.FiltroSelect
                    .Dispose()
                End With
            ' Copies the checked IVA conditions into a typed table, with TIPO parsed back to Byte
            ' from SubItems(1) and DESCRIPCION from SubItems(2). If nothing is checked, an empty
            ' table is passed.
            Case 1 : Dim dtsCondicion As New DataSetListados_archivos_clientes_pantalla_por_condicion_iva
                For Each lItem As ListViewItem In lvCondicion_iva.CheckedItems
                    Dim Dr As DataSetListados_archivos_clientes_pantalla_por_condicion_iva.TIPOS_CONDICON_IVARow = dtsCondicion.TIPOS_CONDICON_IVA.NewTIPOS_CONDICON_IVARow
                    Dr.TIPO = Byte.Parse(lItem.SubItems(1).Text)
                    Dr.DESCRIPCION = lItem.SubItems(2).Text
                    dtsCondicion.TIPOS_CONDICON_IVA.Rows.Add(Dr)
                Next
                With frmListados_archivos_clientes_pantalla_por_condicion_iva
                    .dtDataGrid1 = dtsCondicion.TIPOS_CONDICON_IVA
                    .FiltroSelect = Me.FiltroSelect
                    .ShowDialog()
                    .Dispose()
                End With
            Case 2 : Dim dtsProvincia As New DataSetListados_archivos_clientes_pantalla_por_provincia
                For Each lItem As ListViewItem In lvProvincia.CheckedItems
                    Dim Dr As DataSetListados_archivos_clientes_pantalla_por_provincia.TIPOS_PROVINCIASRow = dtsProvincia.TIPOS_PROVINCIAS.NewTIPOS_PROVINCIASRow
                    ' The "no province" entry has empty code text, which Short.Parse cannot read.
                    ' It is stored as -32768 (Short.MinValue) so the typed CODIGO column still
                    ' gets a value for that row.
                    If lItem.SubItems(1).Text <> "" Then
                        Dr.CODIGO = Short.Parse(lItem.SubItems(1).Text)
                    Else
                        Dr.CODIGO = -32768
                    End If

                    Dr.NOMBRE = lItem.SubItems(2).Text
                    dtsProvincia.TIPOS_PROVINCIAS.Rows.Add(Dr)
                Next
                With frmListados_archivos_clientes_pantalla_por_provincia
                    ' The receiving form gets the table of checked provinces together with the
                    ' same filter text used here.
                    .dtDataGrid1 = dtsProvincia.TIPOS_PROVINCIAS
                    .FiltroSelect = Me.FiltroSelect
                    .ShowDialog()
                    .Dispose()
                End With
        End Select

    End Sub

    ''' <summary>
    ''' Closes the form. The toolbar exit button calls this same handler, so both exits behave the
    ''' same.
    ''' </summary>
    Private Sub cmdSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSalir.Click
        Me.Close()
    End Sub

    Private Sub SalirToolStripButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SalirToolStripButton.Click
        cmdSalir_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Sends the layout picked by tc to its Excel export. An index other than 0, 1 or 2 does
    ''' nothing.
    ''' </summary>
    Private Sub ExcelToolStripButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ExcelToolStripButton.Click
        Select Case tc.SelectedIndex
            Case 0 : Excel_no_agrupado()
            Case 1 : Excel_por_condicion_iva()
            Case 2 : Excel_por_provincia()
        End Select
    End Sub

    ''' <summary>
    ''' Exports every filtered client to a single-sheet workbook. The layout is: company heading in
    ''' rows 1 to 3, report title in row 5, filter title in row 7, column headings in row 9, and
    ''' data from row 10 down.
    ''' </summary>
    Private Sub Excel_no_agrupado()
        Dim exportacionOK As Boolean = True
        Dim Dir As String = ""
        Dir = "LISTADO DE CLIENTE"

        SaveDlg.Filter = "Archivo de Microsoft Excel (*.XLSX)|*.XLSX"
        SaveDlg.DefaultExt = "XLSX"

        SaveDlg.FileName = Dir
        SaveDlg.InitialDirectory = System.Environment.GetFolderPath(Environment.SpecialFolder.Personal)
        ' Cancelling the save dialog ends the export before Excel is started, so nothing else in
        ' this routine runs.
        If SaveDlg.ShowDialog() <> Windows.Forms.DialogResult.Cancel Then
            Dir = SaveDlg.FileName
        Else
            Exit Sub
        End If
        ProcesandoToolStripStatusLabel.Text = "Procesando..."
        Me.Cursor = Cursors.WaitCursor
        ' Starts a separate Excel instance through COM interop with a new workbook. The rest of
        ' the routine writes to the workbook's first sheet.
        Dim ExcelApplication As New Microsoft.Office.Interop.Excel.Application
        Dim ExcelWorkBook As Microsoft.Office.Interop.Excel.Workbook = ExcelApplication.Workbooks.Add
        ' Turns off Excel's prompts, so SaveAs and Close later run without asking the user
        ' anything.
        ExcelApplication.DisplayAlerts = False
        Dim Hoja As Microsoft.Office.Interop.Excel.Worksheet = ExcelWorkBook.Sheets(1)
        'titulos empresa
        Hoja.Cells(1, 1) = oTABLA_CUITS.SELECT_NOMBRE(REGISTRO_CUIT)
        Hoja.Cells(2, 1) = oTABLA_CUITS.SELECT_CALLE(REGISTRO_CUIT) & " - " & oTABLA_CUITS.SELECT_LOCALIDAD(REGISTRO_CUIT) & " - " & oTIPOS_PROVINCIA.SELECT_NOMBRE(oTABLA_CUITS.SELECT_CODIGO_PROVINCIA(REGISTRO_CUIT))
        ' The leading apostrophe makes Excel store the value as text instead of trying to read the
        ' CUIT as a number.
        Hoja.Cells(3, 1) = "'CUIT: " & oTABLA_CUITS.SELECT_CUIT(REGISTRO_CUIT)
        'titulo del informe
        Hoja.Cells(5, 1) = "LISTADO DE CLIENTES"
        Hoja.Range(Hoja.Cells(5, 1), Hoja.Cells(5, 1)).Font.Underline = Microsoft.Office.Interop.Excel.XlUnderlineStyle.xlUnderlineStyleSingle
        ' Row 7 is written only when a filter title exists, so an unfiltered export leaves it
        ' blank.
        If TituloFiltroToolStripStatusLabel.Text.Trim <> "" Then Hoja.Cells(7, 1) = "CONJUNTO: " & TituloFiltroToolStripStatusLabel.Text

        Dim nFilaEncabezadosCampos = 9

        For col As Integer = 0 To dtEncabezadoXLSX.Rows.Count - 1
            ' Headings come from LEYENDA in map order. With sixteen map rows, headings fill A9
            ' through P9.
            Hoja.Cells(nFilaEncabezadosCampos, col + 1) = dtEncabezadoXLSX.Rows(col).Item("leyenda")
        Next

        'ENCABEZADO DE COLUMNAS
        With Hoja.Range(Hoja.Cells(nFilaEncabezadosCampos, 1), Hoja.Cells(nFilaEncabezadosCampos, dtEncabezadoXLSX.Rows.Count))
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
        'CUERPO
        Dim odtXLSX As New DataTable
        Using sqlConexion As New SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER)
            ' This SELECT supplies every field the map can ask for. The joins add readable
            ' descriptions, and their aliases must stay equal to the map's CAMPO names. The
            ' SqlDataAdapter opens and closes the unopened connection around Fill by itself.
            Using da As New SqlClient.SqlDataAdapter("SELECT TABLA_CLIENTES.*, LTRIM(STR(TABLA_CLIENTES.NUMERO)) + ' ' + TABLA_CLIENTES.NUMERO_DOCUMENTO + ' ' + TABLA_CLIENTES.NOMBRE + ' ' + TABLA_CLIENTES.LOCALIDAD + ' ' + ISNULL(TABLA_CLIENTES.OBSERVACIONES, '') AS TEXTO_BUSCAR, TIPOS_CONDICION_VENTA.DESCRIPCION AS DESCRIPCION_CONDICION_VENTA, TIPOS_PROVINCIA.NOMBRE AS NOMBRE_PROVINCIA, TIPOS_CONDICION_IVA_CLIENTES.DESCRIPCION AS DESCRIPCION_CONDICION_IVA, TIPOS_DOCUMENTO.DESCRIPCION AS DESCRIPCION_TIPO_DOCUMENTO, TABLA_LISTAS_PRECIOS.DESCRIPCION AS DESCRIPCION_LISTA_PRECIOS, TIPOS_CUENTA_CORRIENTE.DESCRIPCION AS DESCRIPCION_TIPO_CUENTA_CORRIENTE FROM TABLA_CLIENTES LEFT JOIN TIPOS_CONDICION_VENTA ON TIPOS_CONDICION_VENTA.TIPO = TABLA_CLIENTES.CONDICION_VENTA LEFT JOIN TIPOS_CONDICION_IVA_CLIENTES ON TIPOS_CONDICION_IVA_CLIENTES.TIPO = TABLA_CLIENTES.CONDICION_IVA LEFT JOIN TIPOS_DOCUMENTO ON TIPOS_DOCUMENTO.TIPO = TABLA_CLIENTES.TIPO_DOCUMENTO LEFT JOIN TIPOS_PROVINCIA ON TIPOS_PROVINCIA.CODIGO = TABLA_CLIENTES.CODIGO_PROVINCIA LEFT JOIN TABLA_LISTAS_PRECIOS ON TABLA_LISTAS_PRECIOS.REGISTRO_CUIT = TABLA_CLIENTES.REGISTRO_CUIT AND TABLA_LISTAS_PRECIOS.CODIGO = TABLA_CLIENTES.CODIGO_LISTA_PRECIOS LEFT JOIN TIPOS_CUENTA_CORRIENTE ON TIPOS_CUENTA_CORRIENTE.TIPO = TABLA_CLIENTES.TIPO_CUENTA_CORRIENTE WHERE TABLA_CLIENTES.REGISTRO_CUIT = " & REGISTRO_CUIT & " AND " & FiltroSelect & " ORDER BY TABLA_CLIENTES.NOMBRE", sqlConexion)
                da.Fill(odtXLSX)
            End Using
        End Using
        'CARGO LOS DATOS X CADA COLUMNA
        For row As Integer = 0 To odtXLSX.Rows.Count - 1
            For cols As Integer = 0 To dtEncabezadoXLSX.Rows.Count - 1
                ' Copies one cell at a time, reading the column named by CAMPO. For example, data
                ' row 0 with map row 1 writes the client's NOMBRE into cell (10, 2), which is B10.
                Hoja.Cells(nFilaEncabezadosCampos + 1 + row, cols + 1) = odtXLSX.Rows(row).Item(dtEncabezadoXLSX.Rows(cols).Item("campo").ToString)
            Next
        Next
        'BORDE INFERIOR
        With Hoja.Range(Hoja.Cells(nFilaEncabezadosCampos + odtXLSX.Rows.Count, 1), Hoja.Cells(nFilaEncabezadosCampos + odtXLSX.Rows.Count, dtEncabezadoXLSX.Rows.Count)).Borders(Microsoft.Office.Interop.Excel.XlBordersIndex.xlEdgeBottom)
            .LineStyle = Microsoft.Office.Interop.Excel.XlLineStyle.xlContinuous
            .ColorIndex = Microsoft.Office.Interop.Excel.XlColorIndex.xlColorIndexAutomatic
        End With

        ' AutoFit runs from the heading row to one row past the data, across every sheet column,
        ' so widths follow both the headings and the values.
        Hoja.Range(Hoja.Cells(nFilaEncabezadosCampos, 1), Hoja.Cells(nFilaEncabezadosCampos + odtXLSX.Rows.Count + 1, Hoja.Columns.Count)).Columns.AutoFit()

        Me.Cursor = Cursors.Default
        ' A failed SaveAs, such as a locked or read-only target, is reported, and the flag stops
        ' the code from trying to open a file that was not written.
        Try
            ExcelWorkBook.SaveAs(Dir)
            exportacionOK = True
        Catch ex As Exception
            exportacionOK = False
            MessageBox.Show(ex.Message, "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        ' The workbook is closed and Excel is quit whether or not the save worked, so no instance
        ' is left running from this export.
        ExcelWorkBook.Close()

        ExcelApplication.Quit()
        ExcelApplication = Nothing
        ' Process.Start opens the saved file through the shell's default handler for .XLSX files.
        If exportacionOK Then System.Diagnostics.Process.Start(Dir)
        ProcesandoToolStripStatusLabel.Text = ""
    End Sub

    ''' <summary>
    ''' Exports one sheet per checked IVA condition, named "1", "2" and so on in list order. Each
    ''' sheet has the same layout as the ungrouped export plus a condition line in row 8, and each
    ''' holds only that condition's clients.
    ''' </summary>
    Private Sub Excel_por_condicion_iva()
        Dim exportacionOK As Boolean = True
        Dim Dir As String = ""
        Dir = "LISTADO DE CLIENTES AGRUPADO POR CONDICION EN IVA"

        SaveDlg.Filter = "Archivo de Microsoft Excel (*.XLSX)|*.XLSX"
        SaveDlg.DefaultExt = "XLSX"

        SaveDlg.FileName = Dir
        SaveDlg.InitialDirectory = System.Environment.GetFolderPath(Environment.SpecialFolder.Personal)
        If SaveDlg.ShowDialog() <> Windows.Forms.DialogResult.Cancel Then
            Dir = SaveDlg.FileName
        Else
            Exit Sub
        End If
        ProcesandoToolStripStatusLabel.Text = "Procesando..."
        Me.Cursor = Cursors.WaitCursor
        Dim ExcelApplication As New Microsoft.Office.Interop.Excel.Application
        Dim ExcelWorkBook As Microsoft.Office.Interop.Excel.Workbook = ExcelApplication.Workbooks.Add
        ExcelApplication.DisplayAlerts = False
        Dim Hoja As Microsoft.Office.Interop.Excel.Worksheet
        ' With nothing checked, the loop does not run, and the saved workbook contains only the
        ' new workbook's untouched default sheets.
        For counter As Integer = 0 To lvCondicion_iva.CheckedItems.Count - 1
            Dim lItem As ListViewItem = lvCondicion_iva.CheckedItems(counter)
            ' Default sheets of the new workbook are reused first. Once they run out, a new sheet
            ' is added after the previous one. For example, with one default sheet, counter 0 uses
            ' sheet 1 and counter 1 adds a sheet after Worksheets(1).
            If ExcelWorkBook.Worksheets.Count >= counter + 1 Then
                Hoja = ExcelWorkBook.Worksheets(counter + 1)
            Else
                Hoja = ExcelWorkBook.Worksheets.Add(, ExcelWorkBook.Worksheets(counter))
            End If
            Hoja.Name = (counter + 1).ToString

            'titulos empresa
            Hoja.Cells(1, 1) = oTABLA_CUITS.SELECT_NOMBRE(REGISTRO_CUIT)
            Hoja.Cells(2, 1) = oTABLA_CUITS.SELECT_CALLE(REGISTRO_CUIT) & " - " & oTABLA_CUITS.SELECT_LOCALIDAD(REGISTRO_CUIT) & " - " & oTIPOS_PROVINCIA.SELECT_NOMBRE(oTABLA_CUITS.SELECT_CODIGO_PROVINCIA(REGISTRO_CUIT))
            Hoja.Cells(3, 1) = "'CUIT: " & oTABLA_CUITS.SELECT_CUIT(REGISTRO_CUIT)
            'titulo del informe
            Hoja.Cells(5, 1) = "LISTADO DE CLIENTES POR CONDICION EN IVA"
            Hoja.Range(Hoja.Cells(5, 1), Hoja.Cells(5, 1)).Font.Underline = Microsoft.Office.Interop.Excel.XlUnderlineStyle.xlUnderlineStyleSingle
            ' Unlike the ungrouped export, row 7 gets the filter title even when it is empty. The
            ' group name goes in row 8, just above the headings in row 9.
            Hoja.Cells(7, 1) = TituloFiltroToolStripStatusLabel.Text
            Hoja.Cells(8, 1) = "CONDICION EN IVA: " & lItem.SubItems(2).Text

            Dim nFilaEncabezadosCampos = 9

            For col As Integer = 0 To dtEncabezadoXLSX.Rows.Count - 1
                Hoja.Cells(nFilaEncabezadosCampos, col + 1) = dtEncabezadoXLSX.Rows(col).Item("leyenda")
            Next

            'ENCABEZADO DE COLUMNAS
            With Hoja.Range(Hoja.Cells(nFilaEncabezadosCampos, 1), Hoja.Cells(nFilaEncabezadosCampos, dtEncabezadoXLSX.Rows.Count))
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
            'CUERPO
            Dim odtXLSX As New DataTable
            ' Each sheet runs its own query on its own connection. The adapter opens and closes
            ' that connection around Fill.
            Using sqlConexion As New SqlConnection(CADENA_CONEXION_SQLSERVER)
                Dim sTextoSQL As String = "SELECT TABLA_CLIENTES.*, LTRIM(STR(TABLA_CLIENTES.NUMERO)) + ' ' + TABLA_CLIENTES.NUMERO_DOCUMENTO + ' ' + TABLA_CLIENTES.NOMBRE + ' ' + TABLA_CLIENTES.LOCALIDAD + ' ' + ISNULL(TABLA_CLIENTES.OBSERVACIONES, '') AS TEXTO_BUSCAR, TIPOS_CONDICION_VENTA.DESCRIPCION AS DESCRIPCION_CONDICION_VENTA, TIPOS_PROVINCIA.NOMBRE AS NOMBRE_PROVINCIA, TIPOS_CONDICION_IVA_CLIENTES.DESCRIPCION AS DESCRIPCION_CONDICION_IVA, TIPOS_DOCUMENTO.DESCRIPCION AS DESCRIPCION_TIPO_DOCUMENTO, TABLA_LISTAS_PRECIOS.DESCRIPCION AS DESCRIPCION_LISTA_PRECIOS, TIPOS_CUENTA_CORRIENTE.DESCRIPCION AS DESCRIPCION_TIPO_CUENTA_CORRIENTE FROM TABLA_CLIENTES LEFT JOIN TIPOS_CONDICION_VENTA ON TIPOS_CONDICION_VENTA.TIPO = TABLA_CLIENTES.CONDICION_VENTA LEFT JOIN TIPOS_CONDICION_IVA_CLIENTES ON TIPOS_CONDICION_IVA_CLIENTES.TIPO = TABLA_CLIENTES.CONDICION_IVA LEFT JOIN TIPOS_DOCUMENTO ON TIPOS_DOCUMENTO.TIPO = TABLA_CLIENTES.TIPO_DOCUMENTO LEFT JOIN TIPOS_PROVINCIA ON TIPOS_PROVINCIA.CODIGO = TABLA_CLIENTES.CODIGO_PROVINCIA LEFT JOIN TABLA_LISTAS_PRECIOS ON TABLA_LISTAS_PRECIOS.REGISTRO_CUIT = TABLA_CLIENTES.REGISTRO_CUIT AND TABLA_LISTAS_PRECIOS.CODIGO = TABLA_CLIENTES.CODIGO_LISTA_PRECIOS LEFT JOIN TIPOS_CUENTA_CORRIENTE ON TIPOS_CUENTA_CORRIENTE.TIPO = TABLA_CLIENTES.TIPO_CUENTA_CORRIENTE WHERE TABLA_CLIENTES.REGISTRO_CUIT = " & REGISTRO_CUIT & " AND TABLA_CLIENTES.CONDICION_IVA = @CONDICION_IVA AND " & FiltroSelect & " ORDER BY TABLA_CLIENTES.NOMBRE"
                Using da As New SqlClient.SqlDataAdapter(sTextoSQL, sqlConexion)
                    ' The condition code is bound as a parameter from SubItems(1) of the list
                    ' entry, so each sheet receives only that condition's rows.
                    da.SelectCommand.Parameters.AddWithValue("@CONDICION_IVA", lItem.SubItems(1).Text)
                    da.Fill(odtXLSX)
                End Using
            End Using
            'CARGO LOS DATOS X CADA COLUMNA
            For row As Integer = 0 To odtXLSX.Rows.Count - 1
                For cols As Integer = 0 To dtEncabezadoXLSX.Rows.Count - 1
                    ' Same cell mapping as the ungrouped export: the sheet row is 10 plus the data
                    ' row index, and the sheet column is the map position plus one.
                    Hoja.Cells(nFilaEncabezadosCampos + 1 + row, cols + 1) = odtXLSX.Rows(row).Item(dtEncabezadoXLSX.Rows(cols).Item("campo").ToString)
                Next
            Next
            'BORDE INFERIOR
            With Hoja.Range(Hoja.Cells(nFilaEncabezadosCampos + odtXLSX.Rows.Count, 1), Hoja.Cells(nFilaEncabezadosCampos + odtXLSX.Rows.Count, dtEncabezadoXLSX.Rows.Count)).Borders(Microsoft.Office.Interop.Excel.XlBordersIndex.xlEdgeBottom)
                .LineStyle = Microsoft.Office.Interop.Excel.XlLineStyle.xlContinuous
                .ColorIndex = Microsoft.Office.Interop.Excel.XlColorIndex.xlColorIndexAutomatic
            End With

            ' Column widths are fitted on each sheet separately, because each holds a different
            ' set of rows.
            Hoja.Range(Hoja.Cells(nFilaEncabezadosCampos, 1), Hoja.Cells(nFilaEncabezadosCampos + odtXLSX.Rows.Count + 1, Hoja.Columns.Count)).Columns.AutoFit()

        Next
        Me.Cursor = Cursors.Default
        Try
            ' The workbook is saved only once, after every sheet is filled. A failed save discards
            ' all sheets together.
            ExcelWorkBook.SaveAs(Dir)
            exportacionOK = True
        Catch ex As Exception
            exportacionOK = False
            MessageBox.Show(ex.Message, "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        ExcelWorkBook.Close()

        ExcelApplication.Quit()
        ExcelApplication = Nothing
        If exportacionOK Then System.Diagnostics.Process.Start(Dir)
        ProcesandoToolStripStatusLabel.Text = ""
    End Sub

    ''' <summary>
    ''' Exports one sheet per checked province, laid out like the IVA export with the province name
    ''' in row 8. The "no province" entry becomes its own sheet of clients whose CODIGO_PROVINCIA is
    ''' null.
    ''' </summary>
    Private Sub Excel_por_provincia()
        Dim exportacionOK As Boolean = True
        Dim Dir As String = ""
        Dir = "LISTADO DE CLIENTES AGRUPADO POR PROVINCIA"

        SaveDlg.Filter = "Archivo de Microsoft Excel (*.XLSX)|*.XLSX"
        SaveDlg.DefaultExt = "XLSX"

        SaveDlg.FileName = Dir
        SaveDlg.InitialDirectory = System.Environment.GetFolderPath(Environment.SpecialFolder.Personal)
        If SaveDlg.ShowDialog() <> Windows.Forms.DialogResult.Cancel Then
            Dir = SaveDlg.FileName
        Else
            Exit Sub
        End If
        ProcesandoToolStripStatusLabel.Text = "Procesando..."
        Me.Cursor = Cursors.WaitCursor
        Dim ExcelApplication As New Microsoft.Office.Interop.Excel.Application
        Dim ExcelWorkBook As Microsoft.Office.Interop.Excel.Workbook = ExcelApplication.Workbooks.Add
        ExcelApplication.DisplayAlerts = False
        Dim Hoja As Microsoft.Office.Interop.Excel.Worksheet
        For counter As Integer = 0 To lvProvincia.CheckedItems.Count - 1
            Dim lItem As ListViewItem = lvProvincia.CheckedItems(counter)
            ' Default sheets are reused before new ones are added after the previous sheet, the
            ' same as in the IVA export.
            If ExcelWorkBook.Worksheets.Count >= counter + 1 Then
                Hoja = ExcelWorkBook.Worksheets(counter + 1)
            Else
                Hoja = ExcelWorkBook.Worksheets.Add(, ExcelWorkBook.Worksheets(counter))
            End If
            Hoja.Name = (counter + 1).ToString

            'titulos empresa
            Hoja.Cells(1, 1) = oTABLA_CUITS.SELECT_NOMBRE(REGISTRO_CUIT)
            Hoja.Cells(2, 1) = oTABLA_CUITS.SELECT_CALLE(REGISTRO_CUIT) & " - " & oTABLA_CUITS.SELECT_LOCALIDAD(REGISTRO_CUIT) & " - " & oTIPOS_PROVINCIA.SELECT_NOMBRE(oTABLA_CUITS.SELECT_CODIGO_PROVINCIA(REGISTRO_CUIT))
            Hoja.Cells(3, 1) = "'CUIT: " & oTABLA_CUITS.SELECT_CUIT(REGISTRO_CUIT)
            'titulo del informe
            Hoja.Cells(5, 1) = "LISTADO DE CLIENTES POR PROVINCIA"
            Hoja.Range(Hoja.Cells(5, 1), Hoja.Cells(5, 1)).Font.Underline = Microsoft.Office.Interop.Excel.XlUnderlineStyle.xlUnderlineStyleSingle
            Hoja.Cells(7, 1) = TituloFiltroToolStripStatusLabel.Text
            Hoja.Cells(8, 1) = "PROVINCIA: " & lItem.SubItems(2).Text

            Dim nFilaEncabezadosCampos = 9

            For col As Integer = 0 To dtEncabezadoXLSX.Rows.Count - 1
                Hoja.Cells(nFilaEncabezadosCampos, col + 1) = dtEncabezadoXLSX.Rows(col).Item("leyenda")
            Next

            'ENCABEZADO DE COLUMNAS
            With Hoja.Range(Hoja.Cells(nFilaEncabezadosCampos, 1), Hoja.Cells(nFilaEncabezadosCampos, dtEncabezadoXLSX.Rows.Count))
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
            'CUERPO
            Dim odtXLSX As New DataTable
            Using sqlConexion As New SqlConnection(CADENA_CONEXION_SQLSERVER)
                ' An empty code marks the "no province" entry. It needs an IS NULL query, because
                ' an equality test with a parameter can never match a null column.
                If lItem.SubItems(1).Text <> "" Then
                    Dim sTextoSQL As String = "SELECT TABLA_CLIENTES.*, LTRIM(STR(TABLA_CLIENTES.NUMERO)) + ' ' + TABLA_CLIENTES.NUMERO_DOCUMENTO + ' ' + TABLA_CLIENTES.NOMBRE + ' ' + TABLA_CLIENTES.LOCALIDAD + ' ' + ISNULL(TABLA_CLIENTES.OBSERVACIONES, '') AS TEXTO_BUSCAR, TIPOS_CONDICION_VENTA.DESCRIPCION AS DESCRIPCION_CONDICION_VENTA, TIPOS_PROVINCIA.NOMBRE AS NOMBRE_PROVINCIA, TIPOS_CONDICION_IVA_CLIENTES.DESCRIPCION AS DESCRIPCION_CONDICION_IVA, TIPOS_DOCUMENTO.DESCRIPCION AS DESCRIPCION_TIPO_DOCUMENTO, TABLA_LISTAS_PRECIOS.DESCRIPCION AS DESCRIPCION_LISTA_PRECIOS, TIPOS_CUENTA_CORRIENTE.DESCRIPCION AS DESCRIPCION_TIPO_CUENTA_CORRIENTE FROM TABLA_CLIENTES LEFT JOIN TIPOS_CONDICION_VENTA ON TIPOS_CONDICION_VENTA.TIPO = TABLA_CLIENTES.CONDICION_VENTA LEFT JOIN TIPOS_CONDICION_IVA_CLIENTES ON TIPOS_CONDICION_IVA_CLIENTES.TIPO = TABLA_CLIENTES.CONDICION_IVA LEFT JOIN TIPOS_DOCUMENTO ON TIPOS_DOCUMENTO.TIPO = TABLA_CLIENTES.TIPO_DOCUMENTO LEFT JOIN TIPOS_PROVINCIA ON TIPOS_PROVINCIA.CODIGO = TABLA_CLIENTES.CODIGO_PROVINCIA LEFT JOIN TABLA_LISTAS_PRECIOS ON TABLA_LISTAS_PRECIOS.REGISTRO_CUIT = TABLA_CLIENTES.REGISTRO_CUIT AND TABLA_LISTAS_PRECIOS.CODIGO = TABLA_CLIENTES.CODIGO_LISTA_PRECIOS LEFT JOIN TIPOS_CUENTA_CORRIENTE ON TIPOS_CUENTA_CORRIENTE.TIPO = TABLA_CLIENTES.TIPO_CUENTA_CORRIENTE WHERE TABLA_CLIENTES.REGISTRO_CUIT = " & REGISTRO_CUIT & " AND TABLA_CLIENTES.CODIGO_PROVINCIA = @CODIGO_PROVINCIA AND " & FiltroSelect & " ORDER BY TABLA_CLIENTES.NOMBRE"
                    Using da As New SqlClient.SqlDataAdapter(sTextoSQL, sqlConexion)
                        da.SelectCommand.Parameters.AddWithValue("@CODIGO_PROVINCIA", lItem.SubItems(1).Text)
                        da.Fill(odtXLSX)
                    End Using
                Else
                    Dim sTextoSQL As String = "SELECT TABLA_CLIENTES.*, LTRIM(STR(TABLA_CLIENTES.NUMERO)) + ' ' + TABLA_CLIENTES.NUMERO_DOCUMENTO + ' ' + TABLA_CLIENTES.NOMBRE + ' ' + TABLA_CLIENTES.LOCALIDAD + ' ' + ISNULL(TABLA_CLIENTES.OBSERVACIONES, '') AS TEXTO_BUSCAR, TIPOS_CONDICION_VENTA.DESCRIPCION AS DESCRIPCION_CONDICION_VENTA, TIPOS_PROVINCIA.NOMBRE AS NOMBRE_PROVINCIA, TIPOS_CONDICION_IVA_CLIENTES.DESCRIPCION AS DESCRIPCION_CONDICION_IVA, TIPOS_DOCUMENTO.DESCRIPCION AS DESCRIPCION_TIPO_DOCUMENTO, TABLA_LISTAS_PRECIOS.DESCRIPCION AS DESCRIPCION_LISTA_PRECIOS, TIPOS_CUENTA_CORRIENTE.DESCRIPCION AS DESCRIPCION_TIPO_CUENTA_CORRIENTE FROM TABLA_CLIENTES LEFT JOIN TIPOS_CONDICION_VENTA ON TIPOS_CONDICION_VENTA.TIPO = TABLA_CLIENTES.CONDICION_VENTA LEFT JOIN TIPOS_CONDICION_IVA_CLIENTES ON TIPOS_CONDICION_IVA_CLIENTES.TIPO = TABLA_CLIENTES.CONDICION_IVA LEFT JOIN TIPOS_DOCUMENTO ON TIPOS_DOCUMENTO.TIPO = TABLA_CLIENTES.TIPO_DOCUMENTO LEFT JOIN TIPOS_PROVINCIA ON TIPOS_PROVINCIA.CODIGO = TABLA_CLIENTES.CODIGO_PROVINCIA LEFT JOIN TABLA_LISTAS_PRECIOS ON TABLA_LISTAS_PRECIOS.REGISTRO_CUIT = TABLA_CLIENTES.REGISTRO_CUIT AND TABLA_LISTAS_PRECIOS.CODIGO = TABLA_CLIENTES.CODIGO_LISTA_PRECIOS LEFT JOIN TIPOS_CUENTA_CORRIENTE ON TIPOS_CUENTA_CORRIENTE.TIPO = TABLA_CLIENTES.TIPO_CUENTA_CORRIENTE WHERE TABLA_CLIENTES.REGISTRO_CUIT = " & REGISTRO_CUIT & " AND TABLA_CLIENTES.CODIGO_PROVINCIA IS NULL AND " & FiltroSelect & " ORDER BY TABLA_CLIENTES.NOMBRE"
                    Using da As New SqlClient.SqlDataAdapter(sTextoSQL, sqlConexion)
                        da.Fill(odtXLSX)
                    End Using
                End If
            End Using
            'CARGO LOS DATOS X CADA COLUMNA
            For row As Integer = 0 To odtXLSX.Rows.Count - 1
                For cols As Integer = 0 To dtEncabezadoXLSX.Rows.Count - 1
                    ' Cells are filled from the column map in the same way as in the other two
                    ' exports.
                    Hoja.Cells(nFilaEncabezadosCampos + 1 + row, cols + 1) = odtXLSX.Rows(row).Item(dtEncabezadoXLSX.Rows(cols).Item("campo").ToString)
                Next
            Next
            'BORDE INFERIOR
            With Hoja.Range(Hoja.Cells(nFilaEncabezadosCampos + odtXLSX.Rows.Count, 1), Hoja.Cells(nFilaEncabezadosCampos + odtXLSX.Rows.Count, dtEncabezadoXLSX.Rows.Count)).Borders(Microsoft.Office.Interop.Excel.XlBordersIndex.xlEdgeBottom)
                .LineStyle = Microsoft.Office.Interop.Excel.XlLineStyle.xlContinuous
                .ColorIndex = Microsoft.Office.Interop.Excel.XlColorIndex.xlColorIndexAutomatic
            End With

            Hoja.Range(Hoja.Cells(nFilaEncabezadosCampos, 1), Hoja.Cells(nFilaEncabezadosCampos + odtXLSX.Rows.Count + 1, Hoja.Columns.Count)).Columns.AutoFit()

        Next
        Me.Cursor = Cursors.Default
        Try
            ' Saves once after all province sheets are written. On failure the user sees the error
            ' and the file is not opened.
            ExcelWorkBook.SaveAs(Dir)
            exportacionOK = True
        Catch ex As Exception
            exportacionOK = False
            MessageBox.Show(ex.Message, "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        ExcelWorkBook.Close()

        ExcelApplication.Quit()
        ExcelApplication = Nothing
        If exportacionOK Then
            System.Diagnostics.Process.Start(Dir)
        End If

        ProcesandoToolStripStatusLabel.Text = ""
    End Sub

    ''' <summary>
    ''' Lets the user define a new client filter. A confirmed search replaces FiltroSelect and
    ''' reloads both lists under it, which also re-checks every entry.
    ''' </summary>
    Private Sub BuscarToolStripDropDownButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BuscarToolStripDropDownButton.Click
        With frmBuscar_clientes1
            .ShowDialog()
            If Not .cancelado Then
                'CARGO EL FILTER
                Me.FiltroSelect = .Where

                'CARGO LAS LISTAS
                CargaLV()

                ' A title is asked for only when the new filter is not the null-filter constant.
                ' Otherwise the status label keeps whatever text it already had.
                If Me.FiltroSelect <> mCONSTANTES.CONST_FILTRO_NULO Then
                    With frmTituloFiltro
                        .ShowDialog()
                        ' Cancelling the title dialog leaves an empty title. That empty text is
                        ' then what reaches the report's TITULO parameter and the Excel headings.
                        If Not .cancelado Then
                            Me.TituloFiltroToolStripStatusLabel.Text = .txtTituloFiltro.Text
                        Else
                            Me.TituloFiltroToolStripStatusLabel.Text = ""
                        End If
                        .Dispose()
                    End With
                End If
            End If
            ' The search form is disposed after use, whether or not it was cancelled, so the next
            ' search opens a new instance.
            .Dispose()
        End With
    End Sub

End Class

' Lists the purchase invoice items bought from one provider within a date range, in three ways: a
' grid on screen, a printed report shown in a viewer form, and a saved Excel workbook. The three
' toolbar handlers first check the provider number and both dates the same way, and stop with a
' message and focus on the bad box. The grid and the workbook each run their own SQL join of
' COMPRAS_FACTURAS_ITEMS with COMPRAS_FACTURAS and TIPOS_COMPROBANTE, while the report is given
' its connection, logon and parameters. The column table built in the constructor drives the
' workbook: its row order is the sheet's column order, and each row sets a header, alignment,
' number format and whether a sum is written.
Option Strict Off
Option Explicit On
Imports System.Data.SqlClient
Imports System.Windows.Forms
Imports Fenix_Datos_GT
Imports ZenlaNix
Public Class frmListados_movimientos_conceptos_por_proveedor

    ''' <summary>
    ''' Appended as the last AND clause of the workbook query; it starts as CONST_FILTRO_NULO and
    ''' nothing in this class changes it.
    ''' </summary>
    Private FILTRO_SELECT As String = CONST_FILTRO_NULO
    ''' <summary>
    ''' Column layout for the workbook, one row per sheet column, filled once in the constructor and
    ''' only read afterwards by the export.
    ''' </summary>
    Private dtEncabezadoXLSX As DataTable

    Public Sub New()
        InitializeComponent()

        ' The table must be built after InitializeComponent and before any export, since the Excel
        ' handler reads it with no null check.
        dtEncabezadoXLSX = New DataTable

        'definicion del formato del listado en excel 

        dtEncabezadoXLSX.Columns.Add("CAMPO", Type.GetType("System.String"))
        dtEncabezadoXLSX.Columns.Add("LEYENDA", Type.GetType("System.String"))
        dtEncabezadoXLSX.Columns.Add("ALINEADO", Type.GetType("System.String"))
        dtEncabezadoXLSX.Columns.Add("TOTALIZA", Type.GetType("System.Boolean"))
        dtEncabezadoXLSX.Columns.Add("FORMATO", Type.GetType("System.String"))

        ' The rows below are read with lowercase names; DataColumnCollection falls back to a
        ' case-insensitive match, so "campo" finds CAMPO.
        Dim oNewRow_ As DataRow

        ' Rows that never set FORMATO keep DBNull, whose ToString is an empty string, so the
        ' export skips number formatting for them.
        oNewRow_ = dtEncabezadoXLSX.NewRow
        'FECHA
        oNewRow_.Item("campo") = "FECHA"
        oNewRow_.Item("leyenda") = "FECHA"
        oNewRow_.Item("alineado") = "IZQUIERDA"
        oNewRow_.Item("totaliza") = False
        dtEncabezadoXLSX.Rows.Add(oNewRow_)

        oNewRow_ = dtEncabezadoXLSX.NewRow
        'TIPO DE COMPROBANTE
        oNewRow_.Item("campo") = "DESCRIPCION_TIPO_COMPROBANTE"
        oNewRow_.Item("leyenda") = "TIPO DE COMPROBANTE"
        oNewRow_.Item("alineado") = "IZQUIERDA"
        oNewRow_.Item("totaliza") = False
        dtEncabezadoXLSX.Rows.Add(oNewRow_)

        oNewRow_ = dtEncabezadoXLSX.NewRow
        'PUNTO DE VENTA
        oNewRow_.Item("campo") = "NUMERO1"
        oNewRow_.Item("leyenda") = "PUNTO DE VENTA"
        oNewRow_.Item("alineado") = "IZQUIERDA"
        oNewRow_.Item("totaliza") = False
        ' The zero mask pads the number in Excel, so a point of sale of 12 shows as 00012.
        oNewRow_.Item("formato") = "00000"
        dtEncabezadoXLSX.Rows.Add(oNewRow_)

        oNewRow_ = dtEncabezadoXLSX.NewRow
        'NUMERO DE COMPROBANTE
        oNewRow_.Item("campo") = "NUMERO2"
        oNewRow_.Item("leyenda") = "NUMERO DE COMPROBANTE"
        oNewRow_.Item("alineado") = "IZQUIERDA"
        oNewRow_.Item("totaliza") = False
        oNewRow_.Item("formato") = "00000000"
        dtEncabezadoXLSX.Rows.Add(oNewRow_)

        oNewRow_ = dtEncabezadoXLSX.NewRow
        'DESCRIPCION
        oNewRow_.Item("campo") = "DESCRIPCION_ITEM"
        oNewRow_.Item("leyenda") = "DESCRIPCION"
        oNewRow_.Item("alineado") = "IZQUIERDA"
        oNewRow_.Item("totaliza") = False
        dtEncabezadoXLSX.Rows.Add(oNewRow_)

        oNewRow_ = dtEncabezadoXLSX.NewRow
        'CANTIDAD
        oNewRow_.Item("campo") = "CANTIDAD"
        oNewRow_.Item("leyenda") = "CANTIDAD"
        oNewRow_.Item("totaliza") = True
        oNewRow_.Item("alineado") = "DERECHA"
        oNewRow_.Item("totaliza") = True
        oNewRow_.Item("formato") = mVariablesGlobales.FORMATO_CANTIDAD()
        dtEncabezadoXLSX.Rows.Add(oNewRow_)

        oNewRow_ = dtEncabezadoXLSX.NewRow
        'PRECIO
        oNewRow_.Item("campo") = "PRECIO"
        oNewRow_.Item("leyenda") = "PRECIO"
        oNewRow_.Item("totaliza") = True
        oNewRow_.Item("alineado") = "DERECHA"
        oNewRow_.Item("totaliza") = True
        oNewRow_.Item("formato") = mVariablesGlobales.FORMATO_PRECIO()
        dtEncabezadoXLSX.Rows.Add(oNewRow_)

        oNewRow_ = dtEncabezadoXLSX.NewRow
        'IMPORTE_NETO
        oNewRow_.Item("campo") = "IMPORTE_NETO"
        oNewRow_.Item("leyenda") = "NETO"
        oNewRow_.Item("totaliza") = True
        oNewRow_.Item("alineado") = "DERECHA"
        oNewRow_.Item("totaliza") = True
        oNewRow_.Item("formato") = "###,###,##0.00"
        dtEncabezadoXLSX.Rows.Add(oNewRow_)

        oNewRow_ = dtEncabezadoXLSX.NewRow
        'PORCENTAJE_IVA
        oNewRow_.Item("campo") = "PORCENTAJE_IVA"
        oNewRow_.Item("leyenda") = "% IVA"
        ' TOTALIZA is set twice here and the later False is the value kept, so the percentage
        ' column gets no sum cell.
        oNewRow_.Item("totaliza") = True
        oNewRow_.Item("alineado") = "DERECHA"
        oNewRow_.Item("totaliza") = False
        oNewRow_.Item("formato") = "###,###,##0.00"
        dtEncabezadoXLSX.Rows.Add(oNewRow_)

        oNewRow_ = dtEncabezadoXLSX.NewRow
        'IMPORTE_IVA
        oNewRow_.Item("campo") = "IMPORTE_IVA"
        oNewRow_.Item("leyenda") = "IVA"
        oNewRow_.Item("totaliza") = True
        oNewRow_.Item("alineado") = "DERECHA"
        oNewRow_.Item("totaliza") = True
        oNewRow_.Item("formato") = "###,###,##0.00"
        dtEncabezadoXLSX.Rows.Add(oNewRow_)

        oNewRow_ = dtEncabezadoXLSX.NewRow
        'TOTAL
        oNewRow_.Item("campo") = "IMPORTE_TOTAL"
        oNewRow_.Item("leyenda") = "TOTAL"
        oNewRow_.Item("alineado") = "DERECHA"
        oNewRow_.Item("totaliza") = True
        oNewRow_.Item("formato") = "###,###,##0.00"
        dtEncabezadoXLSX.Rows.Add(oNewRow_)

        oNewRow_ = dtEncabezadoXLSX.NewRow
        'DESCRIPCION_DEL_TIPO_DE_COMPROBANTE
        oNewRow_.Item("campo") = "DESCRIPCION_COMPROBANTE"
        oNewRow_.Item("leyenda") = "DESCRIPCION"
        oNewRow_.Item("alineado") = "IZQUIERDA"
        oNewRow_.Item("totaliza") = False
        oNewRow_.Item("formato") = ""
        dtEncabezadoXLSX.Rows.Add(oNewRow_)

    End Sub

    Private Sub frmListados_movimientos_conceptos_por_proveedor_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Inside an MDI parent the form sits at the parent's top-left corner and may be maximized;
        ' as a separate window it gets a fixed size and is placed 110 pixels below the menu form.
        If oConfiguracionLocal.INTERFAZ_MDI Then
            Me.Top = 0
            Me.Left = 0
            If oConfiguracionLocal.FORMS_MAXIMIZED() Then Me.WindowState = FormWindowState.Maximized
        Else
            Me.Height = _HEIGHT_VENTANA
            Me.Width = _WIDTH_VENTANA
            Me.Top = My.Forms.frmMenu.Top + 110
            Me.Left = My.Forms.frmMenu.Left
        End If
    End Sub

    ''' <summary>
    ''' The picker only writes to the text box when it closes, and the text box, not the picker, is
    ''' what the handlers parse.
    ''' </summary>
    Private Sub dtpHasta_CloseUp(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpHasta.CloseUp
        txtFecha_hasta.Text = Format(dtpHasta.Value, "dd/MM/yyyy")
    End Sub

    Private Sub dtpDesde_CloseUp(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpDesde.CloseUp
        txtFecha_desde.Text = Format(dtpDesde.Value, "dd/MM/yyyy")
    End Sub

    ''' <summary>
    ''' Fills the on-screen grid; nothing is queried unless all three inputs parse.
    ''' </summary>
    Private Sub PantallaToolStripButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles PantallaToolStripButton.Click
        Dim numero_proveedor_ As Integer
        If Not Integer.TryParse(txtNumero_proveedor.Text, numero_proveedor_) Then
            MessageBox.Show("Número inválido.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Stop)
            txtNumero_proveedor.Focus()
            Return
        End If

        Dim desde_ As DateTime
        ' DateTime.TryParse reads the text under the current culture, so the dd/MM/yyyy text
        ' written by the pickers depends on a day-first culture to come back as the same date.
        If Not DateTime.TryParse(txtFecha_desde.Text, desde_) Then
            MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Stop)
            txtFecha_desde.Focus()
            Return
        End If

        Dim hasta_ As DateTime
        If Not DateTime.TryParse(txtFecha_hasta.Text, hasta_) Then
            MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Stop)
            txtFecha_hasta.Focus()
            Return
        End If

        Dim dt_ As DataTable = New DataTable
        ' The connection and adapter are disposed when the handler ends, but the filled DataTable
        ' stays alive as the grid's data source.
        Using SQLConexion As SqlClient.SqlConnection = New SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER())
            SQLConexion.Open()
            ' Dates are compared after CAST to DATE, so a FECHA_CONTABLE at 15:00 on the last day
            ' still falls in range; only rows with TIPO_INTERNO 1 are kept. NUMERO_COMPROBANTE
            ' pads both parts, e.g. NUMERO1 3 and NUMERO2 1234 give 00003-00001234.
            Dim SQLSelect As String = "SELECT COMPRAS_FACTURAS_ITEMS.*, COMPRAS_FACTURAS_ITEMS.CANTIDAD * COMPRAS_FACTURAS_ITEMS.PRECIO AS TOTAL_NETO, COMPRAS_FACTURAS_ITEMS.IMPORTE_GRAVADO + COMPRAS_FACTURAS_ITEMS.IMPORTE_EXENTO + COMPRAS_FACTURAS_ITEMS.IMPORTE_NO_GRAVADO + COMPRAS_FACTURAS_ITEMS.IMPORTE_IVA AS TOTAL, COMPRAS_FACTURAS.FECHA_CONTABLE, COMPRAS_FACTURAS.NUMERO1, COMPRAS_FACTURAS.NUMERO2, COMPRAS_FACTURAS.LETRA, TIPOS_COMPROBANTE.DESCRIPCION AS DESCRIPCION_TIPO_COMPROBANTE, " & _
            "RIGHT('00000' + LTRIM(STR(COMPRAS_FACTURAS.NUMERO1)), 5) + '-' + RIGHT('00000000' + LTRIM(STR(COMPRAS_FACTURAS.NUMERO2)), 8) AS NUMERO_COMPROBANTE, COMPRAS_FACTURAS.DESCRIPCION AS DESCRIPCION_FACTURA FROM ((COMPRAS_FACTURAS_ITEMS INNER JOIN COMPRAS_FACTURAS ON COMPRAS_FACTURAS.REGISTRO_CUIT = COMPRAS_FACTURAS_ITEMS.REGISTRO_CUIT AND COMPRAS_FACTURAS.REGISTRO = COMPRAS_FACTURAS_ITEMS.REGISTRO) LEFT JOIN TIPOS_COMPROBANTE ON COMPRAS_FACTURAS.TIPO_COMPROBANTE = TIPOS_COMPROBANTE.TIPO) WHERE COMPRAS_FACTURAS.REGISTRO_CUIT = " & REGISTRO_CUIT & " AND COMPRAS_FACTURAS.TIPO_INTERNO = " & CByte(1) & " AND COMPRAS_FACTURAS.NUMERO_PROVEEDOR = " & numero_proveedor_.ToString & " AND CAST(COMPRAS_FACTURAS.FECHA_CONTABLE AS DATE) >= '" & Format(desde_, "yyyyMMdd") & "' AND CAST(COMPRAS_FACTURAS.FECHA_CONTABLE AS DATE) <= '" & Format(hasta_, "yyyyMMdd") & "'"
            Using SQLAdapter As SqlDataAdapter = New SqlDataAdapter(SQLSelect, SQLConexion)
                SQLAdapter.Fill(dt_)

                Dim bs_ As BindingSource = New BindingSource
                bs_.DataSource = dt_
                ' Sorting is done in memory on the filled table, not in SQL, so the query itself
                ' needs no ORDER BY.
                bs_.Sort = "FECHA_CONTABLE, NUMERO1, LETRA, NUMERO2"

                ' With automatic columns off, only the columns already defined on dg are shown,
                ' each bound by its property name to a query column.
                dg.AutoGenerateColumns = False
                dg.DataSource = bs_
            End Using
        End Using
    End Sub

    Private Sub txtFecha_desde_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFecha_desde.KeyPress
        KeyPressed(e, KeyPressedENUM.Numerico)
    End Sub

    Private Sub txtFecha_hasta_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFecha_hasta.KeyPress
        KeyPressed(e, KeyPressedENUM.Numerico)
    End Sub

    ''' <summary>
    ''' Prints through the report object instead of SQL built here; the dates and provider are
    ''' checked first just as for the grid.
    ''' </summary>
    Private Sub ImpresoraToolStripButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ImpresoraToolStripButton.Click
        Dim numero_proveedor_ As Integer
        If Not Integer.TryParse(txtNumero_proveedor.Text, numero_proveedor_) Then
            MessageBox.Show("Número inválido.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Stop)
            txtNumero_proveedor.Focus()
            Return
        End If

        Dim desde_ As DateTime
        If Not DateTime.TryParse(txtFecha_desde.Text, desde_) Then
            MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Stop)
            txtFecha_desde.Focus()
            Return
        End If

        Dim hasta_ As DateTime
        If Not DateTime.TryParse(txtFecha_hasta.Text, hasta_) Then
            MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Stop)
            txtFecha_hasta.Focus()
            Return
        End If

        Me.Cursor = Cursors.WaitCursor

        Dim oRpt As GALBERIX.crListados_movimientos_compras_conceptos_por_proveedor = New GALBERIX.crListados_movimientos_compras_conceptos_por_proveedor()
        ' The connection and logon must be set before VerifyDatabase so the report checks its
        ' tables against this server and database.
        oRpt.DataSourceConnections.Item(0).SetConnection(SERVIDOR_SET_CONECTION_CRYSTAL, NOMBRE_BASE_DATOS, INTEGRATED_SECURITY)
        oRpt.DataSourceConnections.Item(0).SetLogon(LOGIN_NAME_SQLSERVER, PASSWORD_SQLSERVER)
        oRpt.VerifyDatabase()

        oRpt.SetParameterValue("FECHA_DESDE", desde_)
        oRpt.SetParameterValue("FECHA_HASTA", hasta_)
        oRpt.SetParameterValue("DECIMALES_CANTIDAD", DECIMALES_CANTIDAD)
        oRpt.SetParameterValue("DECIMALES_PRECIO", DECIMALES_PRECIO)
        oRpt.SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)
        ' The provider test is appended with a leading AND, so it relies on the report already
        ' carrying a selection formula; the text box is used as is because it already parsed as an
        ' integer.
        oRpt.RecordSelectionFormula = oRpt.RecordSelectionFormula & " AND {COMPRAS_FACTURAS.NUMERO_PROVEEDOR} = " & txtNumero_proveedor.Text

        ' ShowDialog blocks until the viewer closes, so the cursor is only restored after the user
        ' leaves the report.
        My.Forms.frmReportesViewer.crv.ReportSource = oRpt
        My.Forms.frmReportesViewer.Text = Me.Text
        My.Forms.frmReportesViewer.ShowDialog()
        ' Disposing the default instance makes the next My.Forms access create a fresh viewer.
        My.Forms.frmReportesViewer.Dispose()

        Me.Cursor = Cursors.Default
    End Sub

    Private Sub SalirToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalirToolStripButton.Click
        ' Both exit controls end in the same Close call.
        cmdSalir_Click(sender, e)
    End Sub

    Private Sub cmdSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSalir.Click
        Me.Close()
    End Sub

    Private Sub txtNumero_proveedor_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNumero_proveedor.GotFocus
        ' Selecting all lets a new number overwrite the old one as soon as typing starts.
        txtNumero_proveedor.SelectAll()
    End Sub

    Private Sub txtNumero_proveedor_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNumero_proveedor.KeyDown
        ' F3 opens the same provider search as the search button.
        If e.KeyCode = Keys.F3 Then cmdBuscarProveedor_Click(sender, e)
    End Sub

    Private Sub txtNumero_proveedor_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNumero_proveedor.KeyPress
        KeyPressed(e, KeyPressedENUM.Numerico)
    End Sub

    ''' <summary>
    ''' Trims the box and refreshes the name shown; an empty or non-numeric box leaves the number at
    ''' 0, so provider 0 is looked up.
    ''' </summary>
    Private Sub txtNumero_proveedor_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNumero_proveedor.LostFocus
        txtNumero_proveedor.Text = txtNumero_proveedor.Text.Trim
        Dim numero_proveedor_ As Integer
        Integer.TryParse(txtNumero_proveedor.Text, numero_proveedor_)
        txtNombre.Text = Fenix_Datos_GT.oTABLA_PROVEEDORES.SELECT_NOMBRE(numero_proveedor_)
    End Sub

    ''' <summary>
    ''' A result of 0 is treated as no selection and leaves the box unchanged.
    ''' </summary>
    Private Sub cmdBuscarProveedor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBuscarCliente.Click
        Dim numero_proveedor_ As Integer = oBuscar_proveedor.Buscar()
        If numero_proveedor_ <> 0 Then
            txtNumero_proveedor.Text = numero_proveedor_.ToString
            ' The LostFocus handler is called directly so the provider name is refreshed at once,
            ' before focus goes back to the box.
            txtNumero_proveedor_LostFocus(sender, e)
            txtNumero_proveedor.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Builds the workbook cell by cell through Excel automation, then saves it and opens it only
    ''' if the save succeeded.
    ''' </summary>
    Private Sub ExcelToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExcelToolStripButton.Click

        Dim numero_proveedor_ As Integer
        If Not Integer.TryParse(txtNumero_proveedor.Text, numero_proveedor_) Then
            MessageBox.Show("Número inválido.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Stop)
            txtNumero_proveedor.Focus()
            Return
        End If

        Dim desde_ As DateTime
        If Not DateTime.TryParse(txtFecha_desde.Text, desde_) Then
            MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Stop)
            txtFecha_desde.Focus()
            Return
        End If

        Dim hasta_ As DateTime
        If Not DateTime.TryParse(txtFecha_hasta.Text, hasta_) Then
            MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Stop)
            txtFecha_hasta.Focus()
            Return
        End If

        Dim OK As Boolean
        OK = True


        Dim x As String = ""
        x = "CONCEPTOS COMPRADOS POR PROVEEDOR"
        ' Cancelling the dialog ends the handler without starting Excel.
        SaveDlg.Filter = "Archivo de Microsoft Excel (*.XLSX)|*.XLSX"
        SaveDlg.DefaultExt = "XLSX"
        SaveDlg.FileName = x
        SaveDlg.InitialDirectory = System.Environment.GetFolderPath(Environment.SpecialFolder.Personal)

        If SaveDlg.ShowDialog <> Windows.Forms.DialogResult.Cancel Then
            x = SaveDlg.FileName
            ProcesandoToolStripStatusLabel.Text = "Procesando..."
            Me.Cursor = Cursors.WaitCursor

            Dim oExcel_ As Object
            Dim oBook_ As Object
            ' Late binding through CreateObject is allowed by Option Strict Off and needs Excel
            ' installed on the machine.
            oExcel_ = CreateObject("Excel.Application")
            oBook_ = oExcel_.Workbooks.Add

            ' With alerts off, SaveAs replaces an existing file of the same name without asking.
            oExcel_.DisplayAlerts = False

            'una hoja en el libro de excel
            Dim oSheet1 As Microsoft.Office.Interop.Excel.Worksheet = oBook_.Worksheets(1) 'solo usa una hoja por libro


            'ESCRIBO LAS CABECERAS DEL EXCEL

            oSheet1.Cells(1, 1) = oTABLA_CUITS.SELECT_NOMBRE(REGISTRO_CUIT)
            ' Rows 1 to 3 hold the name, address and tax number of the current REGISTRO_CUIT; row
            ' 5 is the title, rows 6 and 7 echo the provider and the typed dates, and row 8 stays
            ' blank.
            oSheet1.Cells(2, 1) = oTABLA_CUITS.SELECT_CALLE(REGISTRO_CUIT) & " - " & oTABLA_CUITS.SELECT_LOCALIDAD(REGISTRO_CUIT) & " - " & oTIPOS_PROVINCIA.SELECT_NOMBRE(oTABLA_CUITS.SELECT_CODIGO_PROVINCIA(REGISTRO_CUIT))
            ' The leading apostrophe makes Excel keep the tax number as text rather than turn it
            ' into a number.
            oSheet1.Cells(3, 1) = "'CUIT: " & oTABLA_CUITS.SELECT_CUIT(REGISTRO_CUIT)
            oSheet1.Cells(5, 1) = "LISTADO DE CONCEPTOS VENDIDOS POR PROVEEDOR"
            oSheet1.Range(oSheet1.Cells(5, 1), oSheet1.Cells(5, 1)).Font.Underline = Microsoft.Office.Interop.Excel.XlUnderlineStyle.xlUnderlineStyleSingle

            oSheet1.Cells(6, 1) = "LEGAJO: " & txtNumero_proveedor.Text & " - " & txtNombre.Text
            oSheet1.Cells(7, 1) = "DESDE: " & txtFecha_desde.Text & " - HASTA: " & txtFecha_hasta.Text

            ' Row 9 holds the column headers, so data starts at row 10 and the sum row comes right
            ' after the last data row.
            Dim i As Integer = 9
            Dim c As Integer


            For c = 0 To dtEncabezadoXLSX.Rows.Count - 1 Step 1
                oSheet1.Cells(i, c + 1) = dtEncabezadoXLSX.Rows(c).Item("leyenda")
            Next c
            ' Borders above and below frame the header row across exactly as many columns as the
            ' layout table has rows.
            With oSheet1.Range(oSheet1.Cells(i, 1), oSheet1.Cells(i, dtEncabezadoXLSX.Rows.Count))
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

            'relleno con datos 

            Dim dt_ As DataTable = New DataTable
            Using SQLConexion As SqlClient.SqlConnection = New SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER())

                ' Every CAMPO of the layout table has a matching alias here. IMPORTE_NETO adds
                ' gravado and exento, and IMPORTE_TOTAL adds IVA on top: gravado 100, exento 20
                ' and IVA 21 give 120 and 141.
                Dim SQLSelect As String = "SELECT COMPRAS_FACTURAS_ITEMS.CODIGO, COMPRAS_FACTURAS_ITEMS.DESCRIPCION AS DESCRIPCION_ITEM, COMPRAS_FACTURAS_ITEMS.CANTIDAD, COMPRAS_FACTURAS_ITEMS.UNIDAD_MEDIDA_COMPRA, COMPRAS_FACTURAS_ITEMS.PRECIO, COMPRAS_FACTURAS_ITEMS.PORCENTAJE_IVA, COMPRAS_FACTURAS_ITEMS.IMPORTE_GRAVADO + COMPRAS_FACTURAS_ITEMS.IMPORTE_EXENTO AS IMPORTE_NETO, COMPRAS_FACTURAS_ITEMS.IMPORTE_IVA, COMPRAS_FACTURAS_ITEMS.IMPORTE_GRAVADO + COMPRAS_FACTURAS_ITEMS.IMPORTE_EXENTO + COMPRAS_FACTURAS_ITEMS.IMPORTE_IVA AS IMPORTE_TOTAL, COMPRAS_FACTURAS.FECHA, COMPRAS_FACTURAS.LETRA, COMPRAS_FACTURAS.NUMERO1, COMPRAS_FACTURAS.NUMERO2, COMPRAS_FACTURAS.NUMERO_PROVEEDOR, COMPRAS_FACTURAS.NOMBRE, " & _
                "COMPRAS_FACTURAS.DESCRIPCION AS DESCRIPCION_COMPROBANTE, TIPOS_COMPROBANTE.DESCRIPCION AS DESCRIPCION_TIPO_COMPROBANTE FROM (COMPRAS_FACTURAS_ITEMS INNER JOIN COMPRAS_FACTURAS ON COMPRAS_FACTURAS.REGISTRO_CUIT = COMPRAS_FACTURAS_ITEMS.REGISTRO_CUIT AND COMPRAS_FACTURAS.REGISTRO = COMPRAS_FACTURAS_ITEMS.REGISTRO) LEFT JOIN TIPOS_COMPROBANTE ON TIPOS_COMPROBANTE.TIPO = COMPRAS_FACTURAS.TIPO_COMPROBANTE WHERE COMPRAS_FACTURAS.REGISTRO_CUIT = @REGISTRO_CUIT AND COMPRAS_FACTURAS.NUMERO_PROVEEDOR = " & txtNumero_proveedor.Text & " AND COMPRAS_FACTURAS.FECHA >= '" & Format(Date.Parse(txtFecha_desde.Text), "yyyyMMdd") & "' AND COMPRAS_FACTURAS.FECHA <= '" & Format(Date.Parse(txtFecha_hasta.Text), "yyyyMMdd") & "' AND " & FILTRO_SELECT
                Using SQLAdapter As SqlDataAdapter = New SqlDataAdapter(SQLSelect, SQLConexion)
                    ' Only REGISTRO_CUIT is passed as a parameter; the provider and both dates are
                    ' written into the text. Fill opens and closes the connection itself.
                    SQLAdapter.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                    SQLAdapter.Fill(dt_)
                End Using
            End Using


            Dim r As Integer
            ' Result row r goes to sheet row i + 1 + r, and column c takes the field named in
            ' layout row c, so layout order decides column order.
            For r = 0 To dt_.Rows.Count - 1 Step 1
                For c = 0 To dtEncabezadoXLSX.Rows.Count - 1 Step 1
                    oSheet1.Cells(i + 1 + r, c + 1) = dt_.Rows(r).Item(dtEncabezadoXLSX.Rows(c).Item("campo").ToString)
                Next c
            Next r

            For c = 0 To dtEncabezadoXLSX.Rows.Count - 1 Step 1
                If CBool(dtEncabezadoXLSX.Rows(c).Item("totaliza")) Then
                    ' The R1C1 sum reaches back over exactly the data rows: with 3 rows the total
                    ' sits in row 13 as =SUM(R[-3]C:R[-1]C), covering rows 10 to 12.
                    oSheet1.Range(oSheet1.Cells(i + dt_.Rows.Count + 1, c + 1), oSheet1.Cells(i + dt_.Rows.Count + 1, c + 1)).FormulaR1C1 = "=SUM(R[-" & dt_.Rows.Count & "]C:R[-1]C)"
                    oSheet1.Range(oSheet1.Cells(i + dt_.Rows.Count + 1, c + 1), oSheet1.Cells(i + dt_.Rows.Count + 1, c + 1)).NumberFormat = dtEncabezadoXLSX.Rows(c).Item("formato").ToString
                End If
            Next c
            ' Number formats are set on the data rows only; the sum cells got their format in the
            ' loop above.
            For c = 0 To dtEncabezadoXLSX.Rows.Count - 1 Step 1
                If dtEncabezadoXLSX.Rows(c).Item("formato").ToString <> "" Then
                    oSheet1.Range(oSheet1.Cells(i + 1, c + 1), oSheet1.Cells(i + dt_.Rows.Count, c + 1)).NumberFormat = dtEncabezadoXLSX.Rows(c).Item("formato").ToString
                End If
            Next c
            ' Right alignment runs from the header row to the last data row, so headers line up
            ' with their numbers.
            For c = 0 To dtEncabezadoXLSX.Rows.Count - 1 Step 1
                If dtEncabezadoXLSX.Rows(c).Item("alineado").ToString = "DERECHA" Then oSheet1.Range(oSheet1.Cells(i, c + 1), oSheet1.Cells(i + dt_.Rows.Count, c + 1)).HorizontalAlignment = Microsoft.Office.Interop.Excel.XlHAlign.xlHAlignRight
            Next c

            ' A bottom border under the last data row separates the data from the sum row.
            With oSheet1.Range(oSheet1.Cells(i + dt_.Rows.Count, 1), oSheet1.Cells(i + dt_.Rows.Count, dtEncabezadoXLSX.Rows.Count))
                With .Borders(Microsoft.Office.Interop.Excel.XlBordersIndex.xlEdgeBottom)
                    .LineStyle = Microsoft.Office.Interop.Excel.XlLineStyle.xlContinuous
                    .ColorIndex = Microsoft.Office.Interop.Excel.XlColorIndex.xlColorIndexAutomatic
                End With
            End With

            ' AutoFit covers the header row through the sum row on every sheet column, so the long
            ' title rows above do not widen column 1.
            oSheet1.Range(oSheet1.Cells(i, 1), oSheet1.Cells(i + dt_.Rows.Count + 1, oSheet1.Columns.Count)).Columns.AutoFit()

            Me.Cursor = Cursors.Default

            ' A failed save shows Excel's message and stops the file from being opened, but the
            ' workbook is still closed and Excel quit below.
            Try
                oBook_.SaveAs(x)
                OK = True
            Catch ex As Exception
                OK = False
                Windows.Forms.MessageBox.Show(ex.Message, "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try

            ' Closing the book and quitting Excel on every path keeps no Excel process running
            ' after the export.
            oBook_.Close()
            oExcel_.Quit()
            oExcel_ = Nothing
            If OK Then
                System.Diagnostics.Process.Start(x)
            End If

            ' The status text is cleared only on this branch, since it was only set after the save
            ' dialog was accepted.
            ProcesandoToolStripStatusLabel.Text = ""
        End If
    End Sub

End Class

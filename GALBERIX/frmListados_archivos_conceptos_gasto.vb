' Lists the expense concepts of the company selected by REGISTRO_CUIT, offering a grid, a printed
' report and an Excel export. Load runs a query that left-joins each concept to its VAT type and
' cost account descriptions, and binds the result through a BindingSource to the grid dg, sorted
' by description. The Excel export queries the same data again rather than reading the grid, and
' uses the header table built in the constructor to pick which result columns go to the sheet, in
' what order and under what captions. The print button passes the same company key to a Crystal
' report. Both exit buttons close the form through cmdSalir_Click.
Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.mDB
Imports Fenix_Datos_GT.oTABLA_CUITS
Imports Fenix_Datos_GT.oTABLA_PERSONAS
Imports Fenix_Datos_GT.oTIPOS_PROVINCIA
Imports System.Data.SqlClient
Imports Fenix_Datos_GT.oTABLA_CONCEPTOS_GASTOS

Public Class frmListados_archivos_conceptos_gasto


    ''' <summary>
    ''' Filled once in Load; the grid shows these rows through bsConceptosGastos.
    ''' </summary>
    Dim dtConceptosGastos As New DataTable
    Dim bsConceptosGastos As New BindingSource

    Dim dtEncabezadoXLSX As New DataTable

    Public Sub New()
        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        ' Agregue cualquier inicializacion después de la llamada a InitializeComponent().
        dtEncabezadoXLSX = New DataTable
        ' Rows below use lower-case names such as "campo"; DataTable column lookup falls back to a
        ' case-insensitive match, so they resolve to these columns.
        dtEncabezadoXLSX.Columns.Add("CAMPO", GetType(String))
        dtEncabezadoXLSX.Columns.Add("LEYENDA", GetType(String))
        dtEncabezadoXLSX.Columns.Add("ALINEADO", GetType(String))
        dtEncabezadoXLSX.Columns.Add("TOTALIZA", GetType(Boolean))
        dtEncabezadoXLSX.Columns.Add("FORMATO", GetType(String))

        Dim Fila As DataRow = dtEncabezadoXLSX.NewRow
        Fila("campo") = "CODIGO"
        Fila("leyenda") = "CODIGO"
        Fila("alineado") = "IZQUIERDA"
        Fila("totaliza") = False
        dtEncabezadoXLSX.Rows.Add(Fila)

        Fila = dtEncabezadoXLSX.NewRow
        Fila("campo") = "DESCRIPCION"
        Fila("leyenda") = "DESCRIPCION"
        Fila("alineado") = "IZQUIERDA"
        Fila("totaliza") = False
        dtEncabezadoXLSX.Rows.Add(Fila)

        Fila = dtEncabezadoXLSX.NewRow
        Fila("campo") = "UNIDAD_MEDIDA"
        Fila("leyenda") = "UNIDAD DE MEDIDA"
        Fila("alineado") = "IZQUIERDA"
        Fila("totaliza") = False
        dtEncabezadoXLSX.Rows.Add(Fila)

        Fila = dtEncabezadoXLSX.NewRow
        ' This is an alias from the VAT-type LEFT JOIN, not a column of TABLA_CONCEPTOS_GASTOS.
        Fila("campo") = "DESCRIPCION_TIPO_PORCENTAJE_IVA"
        Fila("leyenda") = "IVA"
        Fila("alineado") = "IZQUIERDA"
        Fila("totaliza") = False
        dtEncabezadoXLSX.Rows.Add(Fila)
    End Sub

    Private Sub frmListadosArchivosConceptosGastos_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' In MDI mode the form sits at the top-left corner. Otherwise it gets a fixed size and is
        ' placed 110 pixels below the menu form.
        If ZenlaNix.oConfiguracionLocal.INTERFAZ_MDI Then
            Me.Top = 0
            Me.Left = 0
            If ZenlaNix.oConfiguracionLocal.FORMS_MAXIMIZED Then Me.WindowState = FormWindowState.Maximized
        Else
            Me.Height = Fenix_Datos_GT.mCONSTANTES._HEIGHT_VENTANA
            Me.Width = Fenix_Datos_GT.mCONSTANTES._WIDTH_VENTANA
            Me.Top = frmMenu.Top + 110
            Me.Left = frmMenu.Left
        End If

        Using cn As New SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            cn.Open()

            ' LTRIM strips the padding STR adds, so code 12 with description "FLETES" gives
            ' TEXTO_BUSCAR "12 FLETES". The LEFT JOINs keep concepts with no VAT type or cost
            ' account, leaving NULLs. The cost account must match on both the CUIT and the record
            ' number.
            Dim sql As String = "SELECT TABLA_CONCEPTOS_GASTOS.*, LTRIM(STR(TABLA_CONCEPTOS_GASTOS.CODIGO)) + ' ' + TABLA_CONCEPTOS_GASTOS.DESCRIPCION AS TEXTO_BUSCAR, TABLA_CUENTAS_COSTOS.CODIGO AS CODIGO_CUENTAS_COSTOS, TABLA_CUENTAS_COSTOS.DESCRIPCION AS DESCRIPCION_CUENTA_COSTO, TIPOS_PORCENTAJE_IVA.DESCRIPCION AS DESCRIPCION_TIPO_PORCENTAJE_IVA FROM TABLA_CONCEPTOS_GASTOS LEFT JOIN TIPOS_PORCENTAJE_IVA ON TIPOS_PORCENTAJE_IVA.TIPO = TABLA_CONCEPTOS_GASTOS.TIPO_PORCENTAJE_IVA LEFT JOIN TABLA_CUENTAS_COSTOS ON TABLA_CUENTAS_COSTOS.REGISTRO_CUIT = TABLA_CONCEPTOS_GASTOS.REGISTRO_CUIT AND TABLA_CUENTAS_COSTOS.REGISTRO = TABLA_CONCEPTOS_GASTOS.REGISTRO_CUENTA_COSTO WHERE TABLA_CONCEPTOS_GASTOS.REGISTRO_CUIT = @REGISTRO_CUIT"
            Using da As New SqlClient.SqlDataAdapter(sql, cn)
                da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                da.Fill(dtConceptosGastos)

                bsConceptosGastos.DataSource = dtConceptosGastos
                ' The sort applies only to the BindingSource view; the DataTable keeps the order
                ' the query returned.
                bsConceptosGastos.Sort = "DESCRIPCION"

                ' With auto-generation off, the grid shows only its designer-defined columns,
                ' bound by their DataPropertyName.
                dg.AutoGenerateColumns = False
                dg.DataSource = bsConceptosGastos
            End Using
        End Using

        ' Runs after binding so the count reflects the loaded rows.
        Totaliza()

    End Sub


    Private Sub cmdSalir_Click(sender As Object, e As EventArgs) Handles cmdSalir.Click
        Me.Close()
    End Sub


    Private Sub Totaliza()
        RegistrosToolStripStatusLabel.Text = "REGISTROS: " & dg.Rows.Count
    End Sub

    Private Sub ImpresoraToolStripButton_Click(sender As Object, e As EventArgs) Handles ImpresoraToolStripButton.Click

        Dim reporte As New crListados_archivos_conceptos_gastos
        With reporte
            ' Connection and logon must be set before VerifyDatabase. The REGISTRO_CUIT parameter
            ' limits the report to the same company as the grid.
            .DataSourceConnections.Item(0).SetConnection(SERVIDOR_SET_CONECTION_CRYSTAL, NOMBRE_BASE_DATOS, INTEGRATED_SECURITY)
            .DataSourceConnections.Item(0).SetLogon(LOGIN_NAME_SQLSERVER, PASSWORD_SQLSERVER)
            .VerifyDatabase()
            .SetParameterValue("REGISTRO_CUIT", REGISTRO_CUIT)
            .SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)
        End With

        frmReportesViewer.crv.ReportSource = reporte
        frmReportesViewer.Text = Me.Text
        ' ShowDialog blocks until the viewer closes. Only then are the viewer and the report
        ' disposed.
        frmReportesViewer.ShowDialog()
        frmReportesViewer.Dispose()
        reporte.Close()
        reporte.Dispose()
        Me.Cursor = Cursors.Default


    End Sub

    Private Sub ExcelToolStripButton_Click(sender As Object, e As EventArgs) Handles ExcelToolStripButton.Click

        Dim TodoOk As Boolean = True

        Dim TituloReporte = ""

        TituloReporte = "LISTADO DE CONCEPTOS DE GASTOS"

        SaveDlg.Filter = "Archivo de Microsoft Excel (*.XLSX)|*.XLSX"
        SaveDlg.DefaultExt = "XLSX"

        SaveDlg.FileName = TituloReporte

        ' Personal is the user's Documents folder.
        SaveDlg.InitialDirectory = System.Environment.GetFolderPath(System.Environment.SpecialFolder.Personal)

        ' Any result other than Cancel proceeds. From here, TituloReporte holds the full chosen
        ' path, not the title.
        If SaveDlg.ShowDialog <> DialogResult.Cancel Then
            TituloReporte = SaveDlg.FileName
            ProcesandoToolStripStatusLabel.Text = "Procesando..."
            Me.Cursor = Cursors.WaitCursor

            ' Starts an Excel instance. The Finally block closes the workbook and quits Excel even
            ' if writing fails.
            Dim ExcelApp As New Microsoft.Office.Interop.Excel.Application
            Dim Libro As Microsoft.Office.Interop.Excel.Workbook = ExcelApp.Workbooks.Add()
            Try
            ExcelApp.DisplayAlerts = False
            Dim Hoja As Microsoft.Office.Interop.Excel.Worksheet = Libro.Sheets(1)

            ' Rows 1 to 3 hold company name, address line and CUIT. The leading apostrophe makes
            ' Excel keep the CUIT as text.
            Hoja.Cells(1, 1) = oTABLA_CUITS.SELECT_NOMBRE(REGISTRO_CUIT)
            Hoja.Cells(2, 1) = oTABLA_CUITS.SELECT_CALLE(REGISTRO_CUIT) & " - " & oTABLA_CUITS.SELECT_LOCALIDAD(REGISTRO_CUIT) & " - " & oTIPOS_PROVINCIA.SELECT_NOMBRE(oTABLA_CUITS.SELECT_CODIGO_PROVINCIA(REGISTRO_CUIT))
            Hoja.Cells(3, 1) = "'CUIT: " & oTABLA_CUITS.SELECT_CUIT(REGISTRO_CUIT)


            Hoja.Cells(5, 1) = "LISTADO DE CONCEPTOS DE GASTOS"
            Hoja.Range(Hoja.Cells(5, 1), Hoja.Cells(5, 1)).Font.Underline = Microsoft.Office.Interop.Excel.XlUnderlineStyle.xlUnderlineStyleSingle

            ' Row 7 holds the captions and data starts on row 8, so 3 concepts fill rows 8 to 10.
            Dim FilaXLSX As Integer = 7
            'ENCABEZADO DE COLUMNAS
            For Columna As Integer = 0 To dtEncabezadoXLSX.Rows.Count - 1
                Hoja.Cells(FilaXLSX, Columna + 1) = dtEncabezadoXLSX.Rows(Columna).Item("leyenda")
            Next
            ' With four header rows this range is A7:D7, and it gets top and bottom borders.
            With Hoja.Range(Hoja.Cells(FilaXLSX, 1), Hoja.Cells(FilaXLSX, dtEncabezadoXLSX.Rows.Count))
                .VerticalAlignment = Microsoft.Office.Interop.Excel.XlVAlign.xlVAlignTop

                Dim Border As Microsoft.Office.Interop.Excel.Border = .Borders(Microsoft.Office.Interop.Excel.XlBordersIndex.xlEdgeTop)
                Border.LineStyle = Microsoft.Office.Interop.Excel.XlLineStyle.xlContinuous
                Border.ColorIndex = Microsoft.Office.Interop.Excel.XlColorIndex.xlColorIndexAutomatic

                Border = .Borders(Microsoft.Office.Interop.Excel.XlBordersIndex.xlEdgeBottom)
                Border.LineStyle = Microsoft.Office.Interop.Excel.XlLineStyle.xlContinuous
                Border.ColorIndex = Microsoft.Office.Interop.Excel.XlColorIndex.xlColorIndexAutomatic
            End With

            Dim dtDatosXLSX As New DataTable

            Using cn As New SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                ' The Load query with an ORDER BY added. The export reads the database at click
                ' time, so SQL ordering replaces the BindingSource sort.
                Using da As New SqlClient.SqlDataAdapter("SELECT TABLA_CONCEPTOS_GASTOS.*, LTRIM(STR(TABLA_CONCEPTOS_GASTOS.CODIGO)) + ' ' + TABLA_CONCEPTOS_GASTOS.DESCRIPCION AS TEXTO_BUSCAR, TABLA_CUENTAS_COSTOS.CODIGO AS CODIGO_CUENTAS_COSTOS, TABLA_CUENTAS_COSTOS.DESCRIPCION AS DESCRIPCION_CUENTA_COSTO, TIPOS_PORCENTAJE_IVA.DESCRIPCION AS DESCRIPCION_TIPO_PORCENTAJE_IVA FROM TABLA_CONCEPTOS_GASTOS LEFT JOIN TIPOS_PORCENTAJE_IVA ON TIPOS_PORCENTAJE_IVA.TIPO = TABLA_CONCEPTOS_GASTOS.TIPO_PORCENTAJE_IVA LEFT JOIN TABLA_CUENTAS_COSTOS ON TABLA_CUENTAS_COSTOS.REGISTRO_CUIT = TABLA_CONCEPTOS_GASTOS.REGISTRO_CUIT AND TABLA_CUENTAS_COSTOS.REGISTRO = TABLA_CONCEPTOS_GASTOS.REGISTRO_CUENTA_COSTO WHERE TABLA_CONCEPTOS_GASTOS.REGISTRO_CUIT = @REGISTRO_CUIT ORDER BY TABLA_CONCEPTOS_GASTOS.DESCRIPCION", cn)
                    da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                    da.Fill(dtDatosXLSX)
                End Using
            End Using

            'LLENO ORIGEN DE DATOS
            Dim ColumnaRead As Integer = 0

            For FilaRead As Integer = 0 To dtDatosXLSX.Rows.Count - 1
                For ColumnaRead = 0 To dtEncabezadoXLSX.Rows.Count - 1
                    ' Data row FilaRead goes to sheet row 8 + FilaRead. Each sheet column takes
                    ' the result column named by that header row's CAMPO.
                    Hoja.Cells(FilaXLSX + 1 + FilaRead, ColumnaRead + 1) = dtDatosXLSX.Rows(FilaRead)(dtEncabezadoXLSX.Rows(ColumnaRead)("campo").ToString)
                Next
            Next




            'FORMATOS
            For Columna As Integer = 0 To dtEncabezadoXLSX.Rows.Count - 1
                ' Only header rows with a non-empty FORMATO get a NumberFormat over their data
                ' range.
                If dtEncabezadoXLSX.Rows(Columna)("formato").ToString <> "" Then
                    Hoja.Range(Hoja.Cells(FilaXLSX + 1, Columna + 1), Hoja.Cells(FilaXLSX + dtDatosXLSX.Rows.Count, Columna + 1)).NumberFormat = dtEncabezadoXLSX.Rows(Columna)("formato").ToString
                End If
            Next

            ' Underlines the last data row, row 7 + N. With N = 0 this is the header row itself.
            With Hoja.Range(Hoja.Cells(FilaXLSX + dtDatosXLSX.Rows.Count, 1), Hoja.Cells(FilaXLSX + dtDatosXLSX.Rows.Count, dtEncabezadoXLSX.Rows.Count))
                Dim Border As Microsoft.Office.Interop.Excel.Border = .Borders(Microsoft.Office.Interop.Excel.XlBordersIndex.xlEdgeBottom)
                Border.LineStyle = Microsoft.Office.Interop.Excel.XlLineStyle.xlContinuous
                Border.ColorIndex = Microsoft.Office.Interop.Excel.XlColorIndex.xlColorIndexAutomatic
            End With

            ' Autofits every sheet column from the header row to one row past the data.
            Hoja.Range(Hoja.Cells(FilaXLSX, 1), Hoja.Cells(FilaXLSX + dtDatosXLSX.Rows.Count + 1, Hoja.Columns.Count)).Columns.AutoFit()

            ' The cursor is reset before saving so that any error box appears with the normal
            ' cursor.
            Me.Cursor = Cursors.Default
            Try
                Libro.SaveAs(TituloReporte)
                TodoOk = True
            Catch ex As Exception
                TodoOk = False
                MessageBox.Show(ex.Message, "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try

            Finally
                Libro.Close()
                ExcelApp.Quit()
                ExcelApp = Nothing
            End Try
            If TodoOk Then
                ' Starting a file path opens it with the application associated with .XLSX.
                Process.Start(TituloReporte)
            End If

            ProcesandoToolStripStatusLabel.Text = ""

        End If

    End Sub

    Private Sub SalirToolStripButton_Click(sender As Object, e As EventArgs) Handles SalirToolStripButton.Click
        ' Reuses the exit button's handler so both close the form the same way.
        Me.cmdSalir_Click(sender, e)
    End Sub

End Class

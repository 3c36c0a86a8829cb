' Shows the current company's cost centres in a grid, filtered by mDB.REGISTRO_CUIT, and exports
' them either to a printable report or to an XLSX workbook built through Excel interop. On load
' the rows are read into dtCENTROS_COSTOS and bound to the grid through a BindingSource sorted by
' CODIGO. The constructor fills dtEncabezadoXLSX, which the Excel export walks to write both the
' header row and each data cell. The export queries the database again, ordered by code, rather
' than reading the grid's table.
Imports Fenix_Datos_GT
Imports ZenlaNix
Imports System.Data.SqlClient
Imports Microsoft.Office.Interop

Public Class frmListados_archivos_costos_centros
    Private dtCENTROS_COSTOS As New DataTable
    Private bsCENTROS_COSTOS As New BindingSource
    ''' <summary>
    ''' Each row describes one exported column: CAMPO names the source column in the query result,
    ''' LEYENDA is the header text and FORMATO, when non-empty, is an Excel number format for that
    ''' column.
    ''' </summary>
    Private dtEncabezadoXLSX As New DataTable
    Sub New()
        InitializeComponent()

        dtEncabezadoXLSX = New DataTable
        dtEncabezadoXLSX.Columns.Add("CAMPO", GetType(String))
        dtEncabezadoXLSX.Columns.Add("LEYENDA", GetType(String))
        dtEncabezadoXLSX.Columns.Add("ALINEADO", GetType(String))
        dtEncabezadoXLSX.Columns.Add("TOTALIZA", GetType(Boolean))
        dtEncabezadoXLSX.Columns.Add("FORMATO", GetType(String))

        Dim drDatos As DataRow = dtEncabezadoXLSX.NewRow()
        ' DataRow column lookup falls back to a case-insensitive match, so "campo" reaches CAMPO.
        ' FORMATO stays DBNull, whose ToString is empty, so the export applies no number format to
        ' these columns.
        drDatos("campo") = "CODIGO"
        drDatos("leyenda") = "CODIGO"
        drDatos("alineado") = "IZQUIERDA"
        drDatos("totaliza") = False
        dtEncabezadoXLSX.Rows.Add(drDatos)

        drDatos = dtEncabezadoXLSX.NewRow()
        drDatos("campo") = "DESCRIPCION"
        drDatos("leyenda") = "DESCRIPCION"
        drDatos("alineado") = "IZQUIERDA"
        drDatos("totaliza") = False
        dtEncabezadoXLSX.Rows.Add(drDatos)
    End Sub

    Private Sub frmArchivosCuentasTesoreria_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        ' Under MDI the form docks at the top-left corner and may be maximised; otherwise it takes
        ' the global window size and sits 110 pixels below the menu form's top.
        If oConfiguracionLocal.INTERFAZ_MDI Then
            Me.Top = 0
            Me.Left = 0
            If oConfiguracionLocal.FORMS_MAXIMIZED Then Me.WindowState = FormWindowState.Maximized
        Else
            Me.Height = _HEIGHT_VENTANA
            Me.Width = _WIDTH_VENTANA
            Me.Top = frmMenu.Top + 110
            Me.Left = frmMenu.Left
        End If


        Using cnCENTROS_COSTOS As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            cnCENTROS_COSTOS.Open()
            ' The filter is appended with WHERE, so the shared SQL text must not already end in a
            ' WHERE clause.
            Dim cmdSQL As String = oTABLA_CENTROS_COSTO.SQL & " WHERE TABLA_CENTROS_COSTO.REGISTRO_CUIT = " & mDB.REGISTRO_CUIT
            Using daCENTROS_COSTOS As New SqlDataAdapter(cmdSQL, cnCENTROS_COSTOS)
                daCENTROS_COSTOS.Fill(dtCENTROS_COSTOS)
                bsCENTROS_COSTOS.DataSource = dtCENTROS_COSTOS
                ' Sorting applies to the view only; dtCENTROS_COSTOS keeps the order the query
                ' returned.
                bsCENTROS_COSTOS.Sort = "CODIGO"

                ' With AutoGenerateColumns off, the grid shows only its designer columns, matched
                ' to data by DataPropertyName.
                dg.AutoGenerateColumns = False
                dg.DataSource = bsCENTROS_COSTOS

                ' Counts the rows of the underlying table, not of the sorted view.
                TotalizaRegistros()
            End Using
        End Using
    End Sub

    Private Sub TotalizaRegistros()
        RegistrosToolStripStatusLabel.Text = "REGISTROS: " & dtCENTROS_COSTOS.Rows.Count.ToString
    End Sub

    Private Sub cmdSalir_Click(sender As System.Object, e As System.EventArgs) Handles cmdSalir.Click
        Me.Close()
    End Sub

    Private Sub ImpresoraToolStripButton_Click(sender As System.Object, e As System.EventArgs) Handles ImpresoraToolStripButton.Click
        Dim crListados_archivos_costos_centros As New crListados_archivos_costos_centros

        ' The connection and logon are set before VerifyDatabase so the report reads the same
        ' server and database as the form.
        crListados_archivos_costos_centros.DataSourceConnections.Item(0).SetConnection(mDB.SERVIDOR_SET_CONECTION_CRYSTAL, mDB.NOMBRE_BASE_DATOS, mDB.INTEGRATED_SECURITY)
        crListados_archivos_costos_centros.DataSourceConnections.Item(0).SetLogon(mDB.LOGIN_NAME_SQLSERVER, mDB.PASSWORD_SQLSERVER)
        crListados_archivos_costos_centros.VerifyDatabase()


        crListados_archivos_costos_centros.SetParameterValue("REGISTRO_CUIT", mDB.REGISTRO_CUIT)
        crListados_archivos_costos_centros.SetParameterValue("NOMBRE_EMPRESA", oTABLA_CUITS.SELECT_NOMBRE(mDB.REGISTRO_CUIT))
        crListados_archivos_costos_centros.SetParameterValue("DIRECCION_EMPRESA", oTABLA_CUITS.SELECT_DIRECCION_EMPRESA(mDB.REGISTRO_CUIT))
        crListados_archivos_costos_centros.SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)
        frmReportesViewer.crv.ReportSource = crListados_archivos_costos_centros
        frmReportesViewer.Text = Me.Text
        ' ShowDialog blocks until the viewer closes, and only then are the viewer and the report
        ' disposed.
        frmReportesViewer.ShowDialog()
        frmReportesViewer.Dispose()
        crListados_archivos_costos_centros.Dispose()
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub ExcelToolStripButton_Click(sender As System.Object, e As System.EventArgs) Handles ExcelToolStripButton.Click
        Dim bXLSOK As Boolean = True
        Dim cFILE As String = ""
        cFILE = "LISTADO DE CENTROS DE COSTO"
        SaveDlg.Filter = "Archivo de Microsoft Excel (*.XLSX)|*.XLSX"
        SaveDlg.DefaultExt = "XLSX"
        SaveDlg.FileName = cFILE
        SaveDlg.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
        ' Cancelling returns before any Excel object is created.
        If SaveDlg.ShowDialog() = Windows.Forms.DialogResult.Cancel Then
            Exit Sub
        End If
        cFILE = SaveDlg.FileName

        ProcesandoToolStripStatusLabel.Text = "Procesando..."
        Me.Cursor = Cursors.WaitCursor

        Dim appEXCEL As New Excel.Application
        Dim bk As Excel.Workbook = appEXCEL.Workbooks.Add
        Dim wsEXCEL As Excel.Worksheet
        Dim rg As Excel.Range, h, w, n As Integer
        Dim bd As Excel.Border
        ' With alerts off, SaveAs over an existing file replaces it without an Excel prompt.
        appEXCEL.DisplayAlerts = False
        ' If filling the sheet fails, the workbook is closed and Excel quit before the error is
        ' rethrown, so no Excel process is left running.
        Try
        wsEXCEL = bk.Sheets(1)

        With wsEXCEL
            .Cells(1, 1) = oTABLA_CUITS.SELECT_NOMBRE(mDB.REGISTRO_CUIT)
            .Cells(2, 1) = oTABLA_CUITS.SELECT_CALLE(mDB.REGISTRO_CUIT) & " - " & oTABLA_CUITS.SELECT_LOCALIDAD(mDB.REGISTRO_CUIT) & " - " & oTIPOS_PROVINCIA.SELECT_NOMBRE(oTABLA_CUITS.SELECT_CODIGO_PROVINCIA(mDB.REGISTRO_CUIT))
            ' The leading apostrophe makes Excel store the CUIT as text instead of converting it
            ' to a number.
            .Cells(3, 1) = "'CUIT: " & oTABLA_CUITS.SELECT_CUIT(mDB.REGISTRO_CUIT)

            .Cells(5, 1) = "LISTADO DE CENTROS DE COSTO"
            .Range(.Cells(5, 1), .Cells(5, 1)).Font.Underline = Excel.XlUnderlineStyle.xlUnderlineStyleSingle


            ' Row 7 is the header, and data row h goes to row n+1+h. With three centres the data
            ' fills rows 8 to 10, and the last one is row n+count = 10.
            n = 7
            For w = 0 To dtEncabezadoXLSX.Rows.Count - 1
                .Cells(n, w + 1) = dtEncabezadoXLSX.Rows(w).Item("leyenda")
            Next
            ' The range covers one column per header row, so two rows give A7:B7.
            rg = wsEXCEL.Range(.Cells(n, 1), .Cells(n, dtEncabezadoXLSX.Rows.Count))
            rg.VerticalAlignment = Excel.XlVAlign.xlVAlignTop
            bd = rg.Borders(Excel.XlBordersIndex.xlEdgeTop)
            bd.LineStyle = Excel.XlLineStyle.xlContinuous
            bd.ColorIndex = Excel.XlColorIndex.xlColorIndexAutomatic
            bd = rg.Borders(Excel.XlBordersIndex.xlEdgeBottom)
            bd.LineStyle = Excel.XlLineStyle.xlContinuous
            bd.ColorIndex = Excel.XlColorIndex.xlColorIndexAutomatic

            Dim dtEXCEL As New DataTable
            Using cn As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                Using da As New SqlDataAdapter(oTABLA_CENTROS_COSTO.SQL & " WHERE REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & " ORDER BY TABLA_CENTROS_COSTO.CODIGO", cn)
                    da.Fill(dtEXCEL)
                End Using
            End Using
            For h = 0 To dtEXCEL.Rows.Count - 1
                For w = 0 To dtEncabezadoXLSX.Rows.Count - 1
                    ' Each cell value is looked up by the CAMPO name. A CAMPO missing from the
                    ' query result throws, which reaches the Catch above.
                    .Cells(n + 1 + h, w + 1) = dtEXCEL.Rows(h).Item(dtEncabezadoXLSX.Rows(w).Item("campo").ToString)
                Next
            Next
            For w = 0 To dtEncabezadoXLSX.Rows.Count - 1
                ' The format covers only the data rows n+1 through n+count of that column.
                If dtEncabezadoXLSX.Rows(w).Item("formato").ToString <> "" Then
                    .Range(.Cells(n + 1, w + 1), .Cells(n + dtEXCEL.Rows.Count, w + 1)).NumberFormat = dtEncabezadoXLSX.Rows(w).Item("formato").ToString
                End If

            Next

            ' Draws a line under the last data row. With zero rows, n+0 is the header row, which
            ' already has this border.
            bd = .Range(.Cells(n + dtEXCEL.Rows.Count, 1), .Cells(n + dtEXCEL.Rows.Count, dtEncabezadoXLSX.Rows.Count)).Borders(Excel.XlBordersIndex.xlEdgeBottom)
            bd.LineStyle = Excel.XlLineStyle.xlContinuous
            bd.ColorIndex = Excel.XlColorIndex.xlColorIndexAutomatic
            ' AutoFit starts at the header row, so the long company lines in rows 1 to 3 do not
            ' widen column A.
            .Range(.Cells(n, 1), .Cells(n + dtEXCEL.Rows.Count + 1, .Columns.Count)).Columns.AutoFit()
        End With
        Catch
            bk.Close()
            appEXCEL.Quit()
            Throw
        End Try
        Me.Cursor = Cursors.Default

        Try
            ' On a failed save the error is shown, but the workbook is still closed and Excel quit
            ' below.
            bk.SaveAs(cFILE)
            bXLSOK = True
        Catch ex As Exception
            bXLSOK = False
            MessageBox.Show(ex.Message, "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        bk.Close()
        appEXCEL.Quit()
        appEXCEL = Nothing
        ' The file is opened with its associated program only after a successful save.
        If bXLSOK Then
            Process.Start(cFILE)
        End If

        ProcesandoToolStripStatusLabel.Text = ""
    End Sub

    Private Sub SalirToolStripButton_Click(sender As System.Object, e As System.EventArgs) Handles SalirToolStripButton.Click
        cmdSalir_Click(sender, e)
    End Sub
End Class

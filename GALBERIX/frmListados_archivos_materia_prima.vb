' Loads the raw-material sales items of the current company registration into a grid and offers a
' printed report and an Excel export of them. On load the form positions itself, fills dtRegistros
' through a parameterized query and shows it through a BindingSource sorted by CODIGO. Totaliza
' then shows the row count. Printing first checks the user's print permission, then gives a
' Crystal report its own database logon and company parameters. The report runs its own query and
' does not use dtRegistros. The Excel export writes dtRegistros through Office interop, saves the
' workbook and opens the saved file.
Imports System.Data
Imports System.Data.SqlClient
Imports Fenix_Datos_GT
Imports Fenix_Seguridad_SQLServer_GT
Imports ZenlaNix
Imports Fenix_Mensajes_Pantalla
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared

Public Class frmListados_archivos_materia_prima
    ''' <summary>
    ''' NOMBRE_MENU and NOMBRE_MODULO, together with "GESTION", identify the permission that
    ''' oSeguridad.IMPRIMIR checks before printing.
    ''' </summary>
    Public NOMBRE_MENU As String = "LISTADOS"
    Public NOMBRE_MODULO As String = "LISTADO DE MATERIA PRIMA"
    ''' <summary>
    ''' The load handler fills this table and the Excel export reads it, so the export follows fill
    ''' order rather than the grid's CODIGO sort.
    ''' </summary>
    Private dtRegistros As New DataTable
    Private bsConceptosGastos As New BindingSource

    Private Sub frmListadosArchivosConceptosGastos_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' In MDI mode the form goes to the parent's top-left corner. Otherwise it takes the fixed
        ' window size and sits 110 pixels below the top of frmMenu, aligned with its left edge.
        If oConfiguracionLocal.INTERFAZ_MDI Then
            Top = 0
            Left = 0

            If oConfiguracionLocal.FORMS_MAXIMIZED Then
                WindowState = FormWindowState.Maximized
            End If
        Else
            Height = mCONSTANTES._HEIGHT_VENTANA
            Width = mCONSTANTES._WIDTH_VENTANA
            Top = frmMenu.Top + 110
            Left = frmMenu.Left
        End If

        Using SQLConexion As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            SQLConexion.Open()

            Dim strSQL As String
            ' The filter is appended to oTABLA_ITEMS_VENTA.SQL, so that statement must not already
            ' end in a WHERE or ORDER BY clause. The company comes in as a parameter, while the
            ' raw-material flag is fixed at 1.
            strSQL = oTABLA_ITEMS_VENTA.SQL + " WHERE TABLA_ITEMS_VENTA.REGISTRO_CUIT = @REGISTRO_CUIT" & _
            " AND TABLA_ITEMS_VENTA.ITEM_MATERIA_PRIMA = 1"

            Using da As New SqlDataAdapter(strSQL, SQLConexion)
                da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                da.Fill(dtRegistros)

                bsConceptosGastos.DataSource = dtRegistros
                ' The sort applies only to the BindingSource view and needs a CODIGO column in the
                ' query result.
                bsConceptosGastos.Sort = "CODIGO"

                ' With column generation off, only the grid's predefined columns appear, bound by
                ' their property names.
                dg.AutoGenerateColumns = False
                dg.DataSource = bsConceptosGastos
            End Using
        End Using

        ' Totaliza runs after binding, so the status label reports the rows that were just loaded.
        Totaliza()
    End Sub

    Private Sub cmdSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSalir.Click
        Close()
    End Sub

    Private Sub Totaliza()
        RegistrosToolStripStatusLabel.Text = "REGISTROS: " & dg.Rows.Count
    End Sub

    Private Sub ImpresoraToolStripButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ImpresoraToolStripButton.Click
        ' A denied permission ends the click without any message from this method.
        If oSeguridad.IMPRIMIR(mDB.USUARIO, "GESTION", NOMBRE_MENU, NOMBRE_MODULO) = False Then
            Exit Sub
        End If

        Dim oReporte As New crListados_archivos_materia_prima

        ' The report connects with the program's own server, database and logon. VerifyDatabase
        ' checks the report against that database before any parameters are set.
        oReporte.DataSourceConnections.Item(0).SetConnection(mDB.SERVIDOR_SET_CONECTION_CRYSTAL, mDB.NOMBRE_BASE_DATOS, mDB.INTEGRATED_SECURITY)
        oReporte.DataSourceConnections.Item(0).SetLogon(mDB.LOGIN_NAME_SQLSERVER, mDB.PASSWORD_SQLSERVER)
        oReporte.VerifyDatabase()

        oReporte.SetParameterValue("REGISTRO_CUIT", mDB.REGISTRO_CUIT)
        oReporte.SetParameterValue("NOMBRE_EMPRESA", oTABLA_CUITS.SELECT_NOMBRE(mDB.REGISTRO_CUIT))
        oReporte.SetParameterValue("DIRECCION_EMPRESA", oTABLA_CUITS.SELECT_DIRECCION_EMPRESA(mDB.REGISTRO_CUIT))
        oReporte.SetParameterValue("CUIT_EMPRESA", oTABLA_CUITS.SELECT_CUIT(mDB.REGISTRO_CUIT))
        oReporte.SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)

        frmReportesViewer.crv.ReportSource = oReporte
        frmReportesViewer.Text = Text
        ' ShowDialog blocks until the viewer closes. Only then are the viewer and the report
        ' disposed.
        frmReportesViewer.ShowDialog()
        frmReportesViewer.Dispose()
        oReporte.Close()
        oReporte.Dispose()

        Cursor = Cursors.Default
    End Sub

    Private Sub ExcelToolStripButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ExcelToolStripButton.Click
        Dim s As New SaveFileDialog
        Dim Correcto As Boolean = True
        Dim FileName As String = ""

        ' With no loaded rows, no dialog appears and Excel is never started.
        If dtRegistros.Rows.Count = 0 Then
            oMessageBox.MostrarError("No hay registros.", "LISTADOS > MATERIA PRIMA", "", Nothing)
            Exit Sub
        End If
        FileName = "LISTADO DE MATERIA PRIMA"

        s.Filter = "Archivo de Microsoft Excel (*.XLSX)|*.XLSX"
        s.DefaultExt = "XLSX"
        s.FileName = FileName
        s.InitialDirectory = System.Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)

        If s.ShowDialog() <> DialogResult.Cancel Then
            FileName = s.FileName

            ProcesandoToolStripStatusLabel.Text = "Procesando..."
            Cursor = Cursors.WaitCursor

            Dim oExcel As New Microsoft.Office.Interop.Excel.Application
            Dim oBooKs As Microsoft.Office.Interop.Excel.Workbook = Nothing
            Dim oSheet As Microsoft.Office.Interop.Excel.Worksheet

            Try
            oBooKs = oExcel.Workbooks.Add

            oExcel.DisplayAlerts = False
            oSheet = oBooKs.Worksheets(1)

            oSheet.Cells(1, 1) = oTABLA_CUITS.SELECT_NOMBRE(mDB.REGISTRO_CUIT)
            oSheet.Cells(2, 1) = oTABLA_CUITS.SELECT_DIRECCION_EMPRESA(mDB.REGISTRO_CUIT)
            ' The leading apostrophe makes Excel keep the CUIT as literal text instead of
            ' converting it to a number.
            oSheet.Cells(3, 1) = "'CUIT: " & oTABLA_CUITS.SELECT_CUIT(mDB.REGISTRO_CUIT)

            oSheet.Cells(5, 1) = "LISTADO DE MATERIA PRIMA"

            oSheet.Range(oSheet.Cells(5, 1), oSheet.Cells(5, 1)).Font.Underline = Microsoft.Office.Interop.Excel.XlUnderlineStyle.xlUnderlineStyleSingle

            ' The header row is 9, so data starts at row 10. For example, with 3 rows the data
            ' fills rows 10 to 12, and the bottom border at y + Rows.Count lands on row 12, the
            ' last data row.
            Dim y As Integer = 9
            With dtRegistros
                With oSheet.Range(oSheet.Cells(y, 1), oSheet.Cells(y, .Columns.Count))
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

                For col As Integer = 0 To .Columns.Count - 1
                    oSheet.Cells(y, col + 1) = .Columns(col).ColumnName
                Next
                For row As Integer = 0 To .Rows.Count - 1
                    For col As Integer = 0 To .Columns.Count - 1
                        oSheet.Cells(y + 1 + row, col + 1) = .Rows(row).Item(col)
                    Next
                Next
                With oSheet.Range(oSheet.Cells(y + .Rows.Count, 1), oSheet.Cells(y + .Rows.Count, .Columns.Count))
                    With .Borders(Microsoft.Office.Interop.Excel.XlBordersIndex.xlEdgeBottom)
                        .LineStyle = Microsoft.Office.Interop.Excel.XlLineStyle.xlContinuous
                        .ColorIndex = Microsoft.Office.Interop.Excel.XlColorIndex.xlColorIndexAutomatic
                    End With
                End With

                ' AutoFit covers the header and all data rows across every sheet column, not just
                ' the table's columns.
                oSheet.Range(oSheet.Cells(y, 1), oSheet.Cells(y + .Rows.Count + 1, oSheet.Columns.Count)).Columns.AutoFit()
            End With
            Catch
                ' If filling fails, the workbook is closed unsaved and Excel quits before the
                ' exception is rethrown, so SaveAs is never reached.
                If oBooKs IsNot Nothing Then oBooKs.Close(False)
                oExcel.Quit()
                Throw
            End Try
            Cursor = Cursors.Default

            Try
                ' A save failure only shows the message. The workbook is still closed and Excel
                ' still quits, but the file is opened only when Correcto remains True.
                oBooKs.SaveAs(FileName)
                Correcto = True
            Catch ex As Exception
                Correcto = False
                MessageBox.Show(ex.Message, "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
            oBooKs.Close()
            oExcel.Quit()
            oExcel = Nothing
            If Correcto Then
                Process.Start(FileName)
            End If

            ProcesandoToolStripStatusLabel.Text = ""
        End If

    End Sub

    Private Sub SalirToolStripButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SalirToolStripButton.Click
        ' Both exit controls share the one close path.
        cmdSalir_Click(sender, e)
    End Sub
End Class

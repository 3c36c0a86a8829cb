' Loads the current company's cost accounts into a grid when the form opens and writes those same
' rows to a new Excel workbook on request. Load calls CargarRegistros, which replaces dtRegistros;
' the Excel handler reads that table, so the file holds what the grid shows.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT
Imports ZenlaNix

''' <summary>
''' Listing of the company's cost accounts (TABLA_CUENTAS_COSTOS), by code, as frmListados_archivos_costos_centros lists the cost centres: on screen and to Excel.
''' </summary>
Public Class frmListados_archivos_costos_cuentas

    Private dtRegistros As New DataTable

    Private Sub frmListados_archivos_costos_cuentas_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If oConfiguracionLocal.INTERFAZ_MDI Then
            Me.Top = 0
            Me.Left = 0
            If oConfiguracionLocal.FORMS_MAXIMIZED Then Me.WindowState = FormWindowState.Maximized
        End If
        CargarRegistros()
    End Sub

    Friend Sub CargarRegistros()
        ' A new table each time, because Fill into the old one would append the rows after those
        ' already there.
        dtRegistros = New DataTable
        ' The filter and order are appended to oTABLA_CUENTAS_COSTOS.SQL, so that text must be a
        ' SELECT that can take a WHERE right after it.
        Using da As New SqlDataAdapter(oTABLA_CUENTAS_COSTOS.SQL & " WHERE TABLA_CUENTAS_COSTOS.REGISTRO_CUIT = @REGISTRO_CUIT ORDER BY TABLA_CUENTAS_COSTOS.CODIGO", mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
            da.Fill(dtRegistros)
        End Using
        ' Only the designer columns show, each bound to a dtRegistros column.
        dg.AutoGenerateColumns = False
        dg.DataSource = dtRegistros
        RegistrosToolStripStatusLabel.Text = "REGISTROS: " & dtRegistros.Rows.Count.ToString
    End Sub

    Private Sub ExcelToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExcelToolStripButton.Click
        SaveDlg.Filter = "Archivo de Microsoft Excel (*.XLSX)|*.XLSX"
        SaveDlg.DefaultExt = "XLSX"
        SaveDlg.FileName = "LISTADO DE CUENTAS DE COSTOS"
        SaveDlg.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
        ' Cancel returns before Excel is started.
        If SaveDlg.ShowDialog() = Windows.Forms.DialogResult.Cancel Then Exit Sub

        Me.Cursor = Cursors.WaitCursor
        Dim oExcel As New ClassExportarHojaExcel
        oExcel.AgregarCampo("CODIGO", "CODIGO", "IZQUIERDA", False)
        oExcel.AgregarCampo("DESCRIPCION", "DESCRIPCION", "IZQUIERDA", False)
        oExcel.AgregarCampo("IMPUTABLE", "IMPUTABLE", "IZQUIERDA", False)

        Dim appEXCEL As New Microsoft.Office.Interop.Excel.Application
        Dim bk As Microsoft.Office.Interop.Excel.Workbook = appEXCEL.Workbooks.Add
        ' Keeps Excel from prompting when SaveAs overwrites a file; the save dialog has already
        ' asked.
        appEXCEL.DisplayAlerts = False
        oExcel.Exportar(bk.Worksheets(1), "LISTADO DE CUENTAS DE COSTOS", "", "", dtRegistros)
        Me.Cursor = Cursors.Default

        ' Close and Quit run even when SaveAs fails, so Excel is shut down either way; the file is
        ' opened only if it was written.
        Dim guardado As Boolean = True
        Try
            bk.SaveAs(SaveDlg.FileName)
        Catch ex As Exception
            guardado = False
            MessageBox.Show(ex.Message, "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        bk.Close()
        appEXCEL.Quit()
        If guardado Then Process.Start(SaveDlg.FileName)
    End Sub

    Private Sub SalirToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalirToolStripButton.Click
        Me.Close()
    End Sub

    Private Sub cmdSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSalir.Click
        Me.Close()
    End Sub
End Class

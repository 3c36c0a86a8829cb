' Shows the withholdings suffered for one period, with their total, and lets the user print them,
' export them to a text file or export them to Excel. PARAMETRO_PERIODO must be set before the
' form loads. Load fetches the rows once into dtREGISTROS, and the grid, the total and both
' exports reuse that table. Each data-layer call gets the period split into year and month by
' GetAnioPeriodo and GetMesPeriodo.
Imports GALBERIX.CAI_CLIENTES
Imports GALBERIX.ProductosDataset
Imports CAI_DATA_GT
Public Class frmListados_movimientos_ddjj_iibb_cm_retenciones_sufridas

    ''' <summary>
    ''' The Excel export reads characters 3-6 and 0-1 of this value to build the file name, so it
    ''' must be at least seven characters long.
    ''' </summary>
    Public PARAMETRO_PERIODO As String
    Dim dtREGISTROS As DataTable = New DataTable
    Dim bsREGISTROS As BindingSource = New BindingSource

    Private Sub frmListados_movimientos_ddjj_iibb_percepciones_sufridas_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' The rows are loaded only here, so the exports write these same rows even if the data
        ' changes while the form is open.
        dtREGISTROS = oDDJJ_CM.SELECT_RETENCIONES(GetAnioPeriodo(PARAMETRO_PERIODO), GetMesPeriodo(PARAMETRO_PERIODO))

        ' The grid shows only the columns set up in the designer, not every column of the table.
        dg.AutoGenerateColumns = False
        bsREGISTROS.DataSource = dtREGISTROS
        dg.DataSource = bsREGISTROS

        Dim importe As Decimal
        importe = 0
        ' CDec throws if any IMPORTE is DBNull. The sum is formatted with thousands separators and
        ' two decimals.
        For Each rw As DataRow In dtREGISTROS.Rows
            importe = importe + CDec(rw("IMPORTE"))
        Next
        txtImporte_total.Text = Format(importe, "###,###,##0.00")

        RegistrosToolStripStatusLabel.Text = "REGISTROS: " & dg.Rows.Count.ToString
    End Sub

    Private Sub ImpresoraToolStripButton_Click(sender As Object, e As EventArgs) Handles ImpresoraToolStripButton.Click

        ' The printed report is built from the period by the data layer, not from dtREGISTROS.
        frmReportesViewer.crv.ReportSource = oDDJJ_CM.CREATE_REPORT_RETENCIONES_SUFRIDAS(GetAnioPeriodo(PARAMETRO_PERIODO), GetMesPeriodo(PARAMETRO_PERIODO))

        frmReportesViewer.Text = Me.Text

        frmReportesViewer.ShowDialog()
    End Sub

    Private Sub SalirToolStripButton_Click(sender As Object, e As EventArgs) Handles SalirToolStripButton.Click
        cmdSalir_Click(sender, e)
    End Sub

    Private Sub cmdSalir_Click(sender As Object, e As EventArgs) Handles cmdSalir.Click
        Me.Close()
    End Sub

    Private Sub ExportarToolStripButton1_Click(sender As Object, e As EventArgs) Handles ExportarToolStripButton1.Click
        Dim folderdialog1 As FolderBrowserDialog = New FolderBrowserDialog
        Dim directorio As String

        ' Stops here so that no empty file is written.
        If dtREGISTROS.Rows.Count = 0 Then
            MessageBox.Show("No hay registros.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        ' If the Documents folder cannot be resolved, the error is ignored and the dialog opens
        ' without a preset path.
        Try
            folderdialog1.SelectedPath = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
        Catch ex As Exception

        End Try

        If folderdialog1.ShowDialog <> DialogResult.Cancel Then
            directorio = folderdialog1.SelectedPath & "\" & oDDJJ_CM.NOMBRE_ARCHIVO_RETENCIONES_SUFRIDAS_TXT(GetAnioPeriodo(PARAMETRO_PERIODO), GetMesPeriodo(PARAMETRO_PERIODO))

            Try
                oDDJJ_CM.EXPORTAR_RETENCIONES_SUFRIDAS_TXT(dtREGISTROS, directorio)
            Catch ex As Exception
                ' Exit Sub skips the success message after a failed write.
                Fenix_Mensajes_Pantalla.oMessageBox.MostrarExepcion("Error al grabar el archivo.", "DDJJ - CM - Retenciones sufridas.", ex, "")
                Exit Sub
            End Try

            Dim mensaje As String
            mensaje = "Proceso concluído." & vbCrLf & vbCrLf
            mensaje = mensaje & "Se ha generado el archivo " & directorio & "."

            MessageBox.Show(mensaje, "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)

        End If
    End Sub

    Private Sub ComoToolStripButton1_Click(sender As Object, e As EventArgs) Handles ComoToolStripButton1.Click
        ComoTrabaja("frmListados_movimientos_ddjj_iibb_cm_retenciones_sufridas.txt")
    End Sub
    Private Sub ExportaExcelToolStripButton1_Click(sender As Object, e As EventArgs) Handles ExportaExcelToolStripButton1.Click
        Dim SaveFileDialog1 As SaveFileDialog = New SaveFileDialog
        Dim directorio_archivo_nombre As String
        Dim nombre_archivo As String = ""

        ' For example, with characters 0-1 "AB" and 3-6 "WXYZ" the name ends in "WXYZ-AB".
        nombre_archivo = "RETENCIONES SUFRIDAS CONVENIO " & PARAMETRO_PERIODO.Substring(3, 4) & "-" & PARAMETRO_PERIODO.Substring(0, 2)

        SaveFileDialog1.Filter = "Archivo de Microsoft Excel (*.XLSX)|*.XLSX"
        SaveFileDialog1.DefaultExt = "XLSX"
        SaveFileDialog1.FileName = nombre_archivo
        SaveFileDialog1.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
        If SaveFileDialog1.ShowDialog() <> Windows.Forms.DialogResult.Cancel Then
            directorio_archivo_nombre = SaveFileDialog1.FileName

            Me.Cursor = Cursors.WaitCursor

            FendeZa.oExportaDataTableExcel.Exportar(dtREGISTROS, directorio_archivo_nombre, True, "RETENCIONES SUFRIDAS CONVENIO MULTILATERAL", "PERIODO: " & PARAMETRO_PERIODO, True, "")

            Me.Cursor = Cursors.Default
        End If
    End Sub

End Class

' Lists the tax perceptions suffered in one period under the multilateral agreement, using the
' period held in PARAMETRO_PERIODO. On load it fetches the rows once into dtREGISTROS, binds them
' to the grid and shows their total amount. Printing, text export and Excel export all work from
' that same period. The text and Excel exports write the loaded table rather than querying again.
' PARAMETRO_PERIODO must be assigned before the form is shown, since every handler reads it.
Imports FendeZa
Imports Fenix_Mensajes_Pantalla

Public Class frmListados_movimientos_ddjj_iibb_cm_percepciones_sufridas

    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Period string supplied by the caller. GetAnioPeriodo and GetMesPeriodo split it into year
    ''' and month, and the Excel name reads fixed character positions from it.
    ''' </summary>
    Public PARAMETRO_PERIODO As String

    Private dtREGISTROS As New DataTable
    Private bsREGISTROS As New BindingSource

    Private Sub frmListados_movimientos_ddjj_iibb_percepciones_sufridas_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Loaded once here. Both exports reuse this table, so they reflect the data as of form
        ' load.
        dtREGISTROS = oDDJJ_CM.SELECT_PERCEPCIONES(GetAnioPeriodo(PARAMETRO_PERIODO), GetMesPeriodo(PARAMETRO_PERIODO))

        ' With auto-generation off, only the columns defined on the grid are shown, even if the
        ' query returns more.
        dg.AutoGenerateColumns = False
        bsREGISTROS.DataSource = dtREGISTROS
        dg.DataSource = bsREGISTROS

        Dim oRow As DataRow
        Dim iTotal_Importe As Decimal = 0
        For Each oRow In dtREGISTROS.Rows
            ' Every row's IMPORTE must convert to Decimal, or loading stops with an exception.
            iTotal_Importe = iTotal_Importe + CDec(oRow.Item("IMPORTE"))
        Next

        txtImporte_total.Text = Format(iTotal_Importe, "###,###,##0.00")

        RegistrosToolStripStatusLabel.Text = "REGISTROS: " & dg.Rows.Count.ToString

    End Sub

    Private Sub ImpresoraToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImpresoraToolStripButton.Click

        ' The report is rebuilt from the period rather than from dtREGISTROS. It opens modally in
        ' the shared viewer, titled with this form's caption.
        frmReportesViewer.crv.ReportSource = oDDJJ_CM.CREATE_REPORT_PERCEPCIONES_SUFRIDAS(GetAnioPeriodo(PARAMETRO_PERIODO), GetMesPeriodo(PARAMETRO_PERIODO))
        frmReportesViewer.Text = Me.Text
        frmReportesViewer.ShowDialog()

    End Sub

    Private Sub SalirToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalirToolStripButton.Click

        cmdSalir_Click(sender, e)

    End Sub

    Private Sub cmdSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSalir.Click

        Me.Close()

    End Sub

    Private Sub ExportarToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExportarToolStripButton1.Click

        Dim ofrmAbrirCarpeta As New FolderBrowserDialog

        ' Guard against empty exports: with no rows, no dialog opens and no file is written.
        If dtREGISTROS.Rows.Count = 0 Then

            MessageBox.Show("No hay registros.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub

        End If

        Dim ePath As String

        Try

            ofrmAbrirCarpeta.SelectedPath = System.Environment.GetFolderPath(Environment.SpecialFolder.Personal)

        Catch ex As Exception

            ' If the default folder cannot be set, the dialog simply opens without a preset path.
            Exit Try

        End Try

        If ofrmAbrirCarpeta.ShowDialog <> Windows.Forms.DialogResult.Cancel Then

            ePath = ofrmAbrirCarpeta.SelectedPath & "\" & oDDJJ_CM.NOMBRE_ARCHIVO_PERCEPCIONES_SUFRIDAS_TXT(GetAnioPeriodo(PARAMETRO_PERIODO), GetMesPeriodo(PARAMETRO_PERIODO))

            Try

                oDDJJ_CM.EXPORTAR_PERCEPCIONES_SUFRIDAS_TXT(dtREGISTROS, ePath)

            Catch ex As Exception

                oMessageBox.MostrarExepcion("Error al grabar el archivo.", "DDJJ - CM - Percepciones sufridas.", ex, "")
                ' Returning here skips the success message after a failed write.
                Exit Sub

            End Try

            MessageBox.Show("Proceso concluído." & vbCrLf & vbCrLf & _
                            "Se ha generado el archivo " & ePath & ".", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)


        End If

    End Sub

    Private Sub ComoToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComoToolStripButton1.Click

        ComoTrabaja("frmListados_movimientos_ddjj_iibb_cm_percepciones_sufridas.txt")

    End Sub

    Private Sub ExportaExcelToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExportaExcelToolStripButton1.Click

        Dim ofrmDialogSave As New SaveFileDialog
        Dim sPath As String = ""

        ' Characters 4 to 7 and then 1 to 2 of the period, joined by a dash, so the period must be
        ' at least seven characters long.
        sPath = "PERCEPCIONES SUFRIDAS CONVENIO " & PARAMETRO_PERIODO.Substring(3, 4) & "-" & PARAMETRO_PERIODO.Substring(0, 2)
        ofrmDialogSave.Filter = "Archivo de Microsoft Excel (*.XLSX)|*.XLSX"
        ofrmDialogSave.DefaultExt = "XLSX"
        ofrmDialogSave.FileName = sPath
        ofrmDialogSave.InitialDirectory = System.Environment.GetFolderPath(Environment.SpecialFolder.Personal)

        If ofrmDialogSave.ShowDialog <> Windows.Forms.DialogResult.Cancel Then

            sPath = ofrmDialogSave.FileName

            Me.Cursor = Cursors.WaitCursor
            ' The whole table is exported, not the grid's bound view.
            oExportaDataTableExcel.Exportar(dtREGISTROS, sPath, True, "PERCEPCIONES SUFRIDAS CONVENIO MULTILATERAL", "PERIODO: " & PARAMETRO_PERIODO, True, "")
            Me.Cursor = Cursors.Default

        End If

    End Sub

End Class

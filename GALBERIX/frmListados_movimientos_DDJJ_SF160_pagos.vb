''' <summary>
''' Shows the SF160 payment rows for one period and lets the user export them to a text file or
''' print them as a report. On load, MOSTRAR reads the payments for the year and month taken from
''' PARAMETRO_PERIODO into the shared listing object, binds them to the grid and totals the amounts.
''' PARAMETRO_PERIODO must be set before the form is shown, since loading, exporting and printing
''' all derive their period from it. Export re-reads the payments before it writes the file.
''' </summary>
Public Class frmListados_movimientos_DDJJ_SF160_pagos
    Public PARAMETRO_PERIODO As String

    Private Sub frmListados_movimientos_DDJJ_SF160_pagos_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Cursor = Cursors.WaitCursor
        Call MOSTRAR()
        Cursor = Cursors.Default
    End Sub

    Private Sub ExportarToolStripButton1_Click(sender As Object, e As EventArgs) Handles ExportarToolStripButton1.Click

        ' Re-reading here makes the file reflect the current data rather than what was loaded when
        ' the form opened; an empty result stops before any folder dialog appears.
        oListados_movimientos_DDJJ_SF160.LEER_PAGOS(GetAnioPeriodo(PARAMETRO_PERIODO), GetMesPeriodo(PARAMETRO_PERIODO))
        If oListados_movimientos_DDJJ_SF160.dtPAGOS.Rows.Count = 0 Then Call Fenix_Mensajes_Pantalla.oMessageBox.MostrarError("No se encontraron registros.", "LISTADOS > MOVIMIENTOS > DDJJ SF160 COMPRA DE HOJA VERDE", "", Nothing) : Exit Sub

        Dim oFileBrowserDialog As New FolderBrowserDialog
        With oFileBrowserDialog
            Try
                ' If the Documents path cannot be obtained, the error is ignored and the dialog
                ' opens at its default folder.
                .SelectedPath = Environment.GetFolderPath(Environment.SpecialFolder.Personal) 'RUTA DOCUMENTOS
            Catch ex As Exception

            End Try
            If .ShowDialog() <> Windows.Forms.DialogResult.Cancel Then
                Try
                    ' A write error shows the exception and exits, so the success message below is
                    ' only shown when the file was written.
                    oListados_movimientos_DDJJ_SF160.EXPORTAR_PAGOS(.SelectedPath & "\" & oListados_movimientos_DDJJ_SF160.NOMBRE_ARCHIVO_PAGOS_TXT(PARAMETRO_PERIODO), PARAMETRO_PERIODO)
                Catch ex As Exception
                    Fenix_Mensajes_Pantalla.oMessageBox.MostrarExepcion("Error al grabar el archivo.", "DDJJ - SF 160 Pagos.", ex, "")
                    Exit Sub
                End Try
                Call Fenix_Mensajes_Pantalla.oMessageBox.MostrarInformacion("El archivo " & .SelectedPath & "\" & oListados_movimientos_DDJJ_SF160.NOMBRE_ARCHIVO_PAGOS_TXT(PARAMETRO_PERIODO) & " ha sido generado." & vbCrLf & vbCrLf & "Proceso concluído.", "LISTADOS > MOVIMIENTOS > DDJJ SF160 Pagos")
            End If
        End With
    End Sub

    Private Sub ImpresoraToolStripButton_Click(sender As Object, e As EventArgs) Handles ImpresoraToolStripButton.Click

        frmReportesViewer.crv.ReportSource = oListados_movimientos_DDJJ_SF160.CREAR_REPORT_PAGOS(PARAMETRO_PERIODO)
        frmReportesViewer.Text = Me.Text
        frmReportesViewer.ShowDialog()
        ' The viewer is shown modally, so Dispose runs only after the user closes it.
        frmReportesViewer.Dispose()

    End Sub

    Private Sub SalirToolStripButton_Click(sender As Object, e As EventArgs) Handles SalirToolStripButton.Click
        Me.Close()
    End Sub

    Private Sub frmListados_movimientos_DDJJ_SF160_pagos_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' Escape reuses the Exit button handler, so both close the form the same way.
        If e.KeyCode = Keys.Escape Then Call SalirToolStripButton_Click(sender, e)
    End Sub

    Private Sub MOSTRAR()
        Dim Importe As Decimal

        oListados_movimientos_DDJJ_SF160.LEER_PAGOS(GetAnioPeriodo(PARAMETRO_PERIODO), GetMesPeriodo(PARAMETRO_PERIODO))

        Dim dvs As New BindingSource
        dvs.DataSource = oListados_movimientos_DDJJ_SF160.dsListados_movimientos_DDJJ_SF160.PAGOS
        ' The sort only orders the grid's view; the total below walks the table directly, which
        ' gives the same sum.
        dvs.Sort = "RENGLON"

        Me.dg.AutoGenerateColumns = False
        Me.dg.DataSource = dvs
        Importe = 0
        ' Every payment row is added, e.g. 1200.50 and 300 give 1500.50, shown as "1,500.50"; no
        ' rows gives "0.00".
        For Each oRegistro As DataSetListados_movimientos_DDJJ_SF160.PAGOSRow In oListados_movimientos_DDJJ_SF160.dsListados_movimientos_DDJJ_SF160.PAGOS
            Importe = Importe + oRegistro.MONTO_UTILIZADO
        Next
        Me.txtTotal.Text = Format(Importe, "###,###,##0.00")
        Me.RegistrosToolStripStatusLabel.Text = Me.dg.Rows.Count.ToString
    End Sub

End Class

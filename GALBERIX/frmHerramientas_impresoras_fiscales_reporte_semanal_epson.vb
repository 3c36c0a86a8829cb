' A form with toolbar buttons that run commands on a fiscal printer through the shared oToolsEPSON
' object: query the first pending day, download the pending period into a chosen folder, and
' confirm downloads up to a date the user enters. Each handler follows the same order: open the
' port with the form's puerto and velocidad, run its command only if RETORNO_COMANDO is 0 after
' opening, report through Fenix_Mensajes_Pantalla, then close the port. RETORNO_COMANDO is the
' only state passed between steps, and each command overwrites it, so later checks see the most
' recent result. Exceptions from CerrarPuerto are discarded.
Imports EvriRex

Public Class frmHerramientas_impresoras_fiscales_reporte_semanal_epson
    ''' <summary>
    ''' Passed with velocidad to every AbrirPuerto call; nothing on the form changes either value.
    ''' </summary>
    Dim puerto As String = "0"
    Dim velocidad As Integer = 9600
    ''' <summary>
    ''' One dialog instance serves every download, so its SelectedPath from a previous choice stays
    ''' on it.
    ''' </summary>
    Dim dlgPath As New FolderBrowserDialog


    Private Sub ConsultarJornadaPendienteToolStripButton2_Click(sender As Object, e As EventArgs) Handles ConsultarJornadaPendienteToolStripButton2.Click
        Try
            oToolsEPSON.AbrirPuerto(puerto, velocidad)
            If oToolsEPSON.RETORNO_COMANDO <> 0 Then
                Fenix_Mensajes_Pantalla.oMessageBox.MostrarError(oToolsEPSON.DescripcionError(), "HERRAMIENTAS > REPORTE FISCAL EPSON > Consultar primer jornada pendiente.", "", Nothing)
            End If
        Catch ex As Exception
            Fenix_Mensajes_Pantalla.oMessageBox.MostrarExepcion("No se pudo concluir el comando AbrirPuerto.", "HERRAMIENTAS > REPORTE FISCAL EPSON > Consultar fecha de último reporte.", ex, Nothing)
        End Try

        ' The query runs only after a 0 from opening; its answer text is read from
        ' STRING_RESPUESTA once the query itself returns 0.
        If oToolsEPSON.RETORNO_COMANDO = 0 Then
            Try
                oToolsEPSON.ConsultarJornadaPendiente()
                If oToolsEPSON.RETORNO_COMANDO = 0 Then
                    Fenix_Mensajes_Pantalla.oMessageBox.MostrarInformacion("Primer jornada pendiente: " & oToolsEPSON.STRING_RESPUESTA)
                Else
                    Fenix_Mensajes_Pantalla.oMessageBox.MostrarError(oToolsEPSON.DescripcionError(), "HERRAMIENTAS > REPORTE FISCAL EPSON > Consultar fecha de último reporte.", "", Nothing)
                End If
            Catch ex As Exception
                Fenix_Mensajes_Pantalla.oMessageBox.MostrarExepcion("No se pudo concluir el comando ConsultarJornadaPendiente.", "HERRAMIENTAS > REPORTE FISCAL EPSON > Consultar fecha de último reporte.", ex, Nothing)
            End Try
        End If
       
        ' Closing is attempted whether or not the open or the query succeeded, and any exception
        ' it raises is dropped.
        Try
            oToolsEPSON.CerrarPuerto()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub DescargarReporteSemanalToolStripButton1_Click(sender As Object, e As EventArgs) Handles DescargarReporteSemanalToolStripButton1.Click
        ' A cancelled dialog or an empty path means no folder was chosen, and the printer is not touched.
        If dlgPath.ShowDialog() = DialogResult.OK AndAlso dlgPath.SelectedPath <> "" Then
            Try
                oToolsEPSON.AbrirPuerto(puerto, velocidad)
                If oToolsEPSON.RETORNO_COMANDO <> 0 Then
                    Fenix_Mensajes_Pantalla.oMessageBox.MostrarError(oToolsEPSON.DescripcionError(), "HERRAMIENTAS > REPORTE FISCAL EPSON > Consultar fecha de último reporte.", "", Nothing)
                End If
            Catch ex As Exception
                Fenix_Mensajes_Pantalla.oMessageBox.MostrarExepcion("No se pudo concluir el comando AbrirPuerto.", "HERRAMIENTAS > REPORTE FISCAL EPSON > Consultar fecha de último reporte.", ex, Nothing)
            End Try

            ' The download only starts when opening left RETORNO_COMANDO at 0; the folder path
            ' chosen above is handed straight to DescargarPeriodoPendiente.
            If oToolsEPSON.RETORNO_COMANDO = 0 Then
                ' The wait cursor is reset after the Try block, so an exception caught there still
                ' restores the default cursor.
                Me.Cursor = Cursors.WaitCursor
                Try
                    oToolsEPSON.DescargarPeriodoPendiente(dlgPath.SelectedPath)
                    If oToolsEPSON.RETORNO_COMANDO = 0 Then
                        Fenix_Mensajes_Pantalla.oMessageBox.MostrarInformacion("El reporte hasido descargado.", "HERRAMIENTAS > REPORTE FISCAL EPSON > Descargar reporte semanal pendiente.")
                    Else
                        Fenix_Mensajes_Pantalla.oMessageBox.MostrarError(oToolsEPSON.DescripcionError(), "HERRAMIENTAS > REPORTE FISCAL EPSON > Descargar reporte semanal pendiente.", "", Nothing)
                    End If
                Catch ex As Exception
                    Fenix_Mensajes_Pantalla.oMessageBox.MostrarExepcion("No se pudo concluir el comando DescargarPeriodoPendiente.", "HERRAMIENTAS > REPORTE FISCAL EPSON > Consultar fecha de último reporte.", ex, Nothing)
                End Try
                Me.Cursor = Cursors.Default
            End If
            If oToolsEPSON.RETORNO_COMANDO <> 0 Then
                Fenix_Mensajes_Pantalla.oMessageBox.MostrarInformacion("Proceso concluído.", "HERRAMIENTAS > REPORTE FISCAL EPSON > Consultar fecha de último reporte.")
            End If
            ' The port is closed here even when opening failed, matching the other handlers.
            Try
                oToolsEPSON.CerrarPuerto()
            Catch ex As Exception

            End Try
        End If
    End Sub

    Private Sub ConfirmarDescargaToolStripButton1_Click(sender As Object, e As EventArgs) Handles ConfirmarDescargaToolStripButton1.Click
        Dim fecha As Date
        ' The default instance is disposed after use, so each click gets a fresh form from
        ' My.Forms.
        Dim frmAux As frmHerramientas_impresoras_fiscales_reporte_semanal_epson_pide_fecha = My.Forms.frmHerramientas_impresoras_fiscales_reporte_semanal_epson_pide_fecha
        frmAux.ShowDialog()
        If frmAux.CANCELADO = False Then
            ' Date.Parse reads txtFecha with the current culture; on cancel fecha becomes Nothing,
            ' which for a Date is Date.MinValue.
            fecha = Date.Parse(frmAux.txtFecha.Text)
        Else
            fecha = Nothing
        End If

        frmAux.Dispose()
        frmAux = Nothing

        ' Comparing a Date with Nothing compares it with Date.MinValue, so a cancelled date form
        ' skips the printer entirely.
        If fecha <> Nothing Then
            Try
                oToolsEPSON.AbrirPuerto(puerto, velocidad)
                If oToolsEPSON.RETORNO_COMANDO <> 0 Then
                    Fenix_Mensajes_Pantalla.oMessageBox.MostrarError(oToolsEPSON.DescripcionError(), "HERRAMIENTAS > REPORTE FISCAL EPSON > Confirmar descargas.", "", Nothing)
                End If
            Catch ex As Exception
                Fenix_Mensajes_Pantalla.oMessageBox.MostrarExepcion("No se pudo concluir el comando AbrirPuerto.", "HERRAMIENTAS > REPORTE FISCAL EPSON > Consultar fecha de último reporte.", ex, Nothing)
            End Try
            If oToolsEPSON.RETORNO_COMANDO = 0 Then
                Try
                    ' The parsed date is the only argument; a nonzero code afterwards is shown as
                    ' an error and also suppresses the success message below.
                    oToolsEPSON.ConfirmarDescargas(fecha)
                    If oToolsEPSON.RETORNO_COMANDO <> 0 Then
                        Fenix_Mensajes_Pantalla.oMessageBox.MostrarError(oToolsEPSON.DescripcionError(), "HERRAMIENTAS > REPORTE FISCAL EPSON > Consultar fecha de último reporte.", "", Nothing)
                    End If

                Catch ex As Exception
                    Fenix_Mensajes_Pantalla.oMessageBox.MostrarExepcion("No se pudo concluir el comando ConsultarJornadaPendiente.", "HERRAMIENTAS > REPORTE FISCAL EPSON > Consultar fecha de último reporte.", ex, Nothing)
                End Try
            End If
            ' This reads the last code set, either by ConfirmarDescargas or, when opening failed,
            ' by AbrirPuerto, so the message appears only when both returned 0.
            If oToolsEPSON.RETORNO_COMANDO = 0 Then
                Fenix_Mensajes_Pantalla.oMessageBox.MostrarInformacion("Proceso concluído.", "HERRAMIENTAS > REPORTE FISCAL EPSON > Consultar fecha de último reporte.")
            End If
            Try
                oToolsEPSON.CerrarPuerto()
            Catch ex As Exception

            End Try

        End If
    End Sub

    ''' <summary>
    ''' No port handling is needed here because every handler closes the port before returning.
    ''' </summary>
    Private Sub SalirToolStripButton6_Click(sender As Object, e As EventArgs) Handles SalirToolStripButton6.Click
        Me.Close()
    End Sub
End Class

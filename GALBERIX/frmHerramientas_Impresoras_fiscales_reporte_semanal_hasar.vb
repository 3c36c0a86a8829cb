' Builds a weekly export of a fiscal printer's memory and can mail it. On load, the form fills the
' date boxes with the most recent finished week. The report button checks that range, creates a
' folder for the month and runs an external command-line tool against the printer's IP and TCP
' port to write a zip file. The folder path and file name are kept in two fields, so the mail
' button can attach that same file. That button is enabled only after the file is found. Saving
' and sending each log a different user-event type, and the two menu items open the event viewer
' filtered to each type.
Imports Fenix_Datos_GT

Public Class frmHerramientas_Impresoras_fiscales_reporte_semanal_hasar
    Private dlgSaveAs As SaveFileDialog = New SaveFileDialog()
    Private PathArchivos As String
    Private NombreArchivo As String

    ''' <summary>
    ''' Splits the month into weeks that start on days 1, 8, 15 and 22, with the last week running
    ''' to month end, and offers the last finished one. On day 10, the remainder is 3 and the
    ''' quotient is 1, giving days 1 to 7. On day 29, the quotient 4 is capped to 3, giving 15 to
    ''' 21. On days 1 to 7, the quotient ends at 0 and the else branch offers the previous month's
    ''' fourth week.
    ''' </summary>
    Private Sub frmHerramientasImpresorasFiscalesReporteSemanal_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        Dim restoMesDiv7 = DateTime.Now.Day Mod 7
        Dim mesDiv7 = DateTime.Now.Day \ 7

        If restoMesDiv7 = 0 Then
            ' A day that is an exact multiple of 7 is the last day of a week still in progress, so
            ' step back one week: day 14 gives 1, meaning days 1 to 7.
            mesDiv7 = mesDiv7 - 1
        End If

        If mesDiv7 = 4 Then
            ' Days 29 to 31 reach 4 here, but the fourth week only ends on the month's last day,
            ' so fall back to the third.
            mesDiv7 = mesDiv7 - 1
        End If

        If mesDiv7 <> 0 Then
            Me.txtFecha_desde.Text = Format(Microsoft.VisualBasic.DateSerial(DateTime.Today.Year, DateTime.Today.Month, ((mesDiv7 - 1) * 7) + 1), "dd/MM/yyyy")
            Me.txtFecha_hasta.Text = Format(Microsoft.VisualBasic.DateSerial(DateTime.Today.Year, DateTime.Today.Month, ((mesDiv7 - 1) * 7) + 7), "dd/MM/yyyy")
        Else
            'Por el dia 29, 30 o 31 del mes anterior.
            Me.txtFecha_desde.Text = Format(Microsoft.VisualBasic.DateSerial(DateTime.Today.Year, DateTime.Today.Month - 1, 22), "dd/MM/yyyy")
            ' Day 0 of the current month is the last day of the previous one, so this covers day
            ' 22 through 28, 29, 30 or 31. DateSerial also rolls month 0 in the line above back to
            ' December of the prior year.
            Me.txtFecha_hasta.Text = Format(Microsoft.VisualBasic.DateSerial(DateTime.Today.Year, DateTime.Today.Month, 0), "dd/MM/yyyy")
        End If

    End Sub

    Private Sub txtFecha_desde_GotFocus(sender As Object, e As System.EventArgs) Handles txtFecha_desde.GotFocus
        Me.txtFecha_desde.SelectAll()
    End Sub

    Private Sub txtFecha_hasta_GotFocus(sender As Object, e As System.EventArgs) Handles txtFecha_hasta.GotFocus
        Me.txtFecha_hasta.SelectAll()
    End Sub

    Private Sub txtFecha_desde_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtFecha_desde.KeyPress
        ' Keystrokes are filtered by the shared KeyPressed helper in its date mode. The hasta box
        ' makes the same call below.
        KeyPressed(e, Fenix_Datos_GT.mTiposGeneral.KeyPressedENUM.Fecha)
    End Sub

    Private Sub dtpDesde_CloseUp(sender As Object, e As System.EventArgs) Handles dtpDesde.CloseUp
        ' The picker only writes into the text box, so the text box stays the single value the
        ' report button reads.
        Me.txtFecha_desde.Text = Format(Me.dtpDesde.Value, "dd/MM/yyyy")
    End Sub

    Private Sub dtpHasta_CloseUp(sender As Object, e As System.EventArgs) Handles dtpHasta.CloseUp
        Me.txtFecha_hasta.Text = Format(Me.dtpHasta.Value, "dd/MM/yyyy")
    End Sub

    Private Sub txtFecha_hasta_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtFecha_hasta.KeyPress
        KeyPressed(e, Fenix_Datos_GT.mTiposGeneral.KeyPressedENUM.Fecha)
    End Sub

    Private Sub ReporteSemanalToolStripButton1_Click(sender As System.Object, e As System.EventArgs) Handles ReporteSemanalToolStripButton1.Click
        Dim fecha_desde As DateTime

        If Not DateTime.TryParse(Me.txtFecha_desde.Text, fecha_desde) Then
            Fenix_Mensajes_Pantalla.oMessageBox.MostrarError("Fecha desde inválida.", "HERRAMIENTAS > IMPRESORAS FISCALES > Reporte semanal", "", Nothing)
            Me.txtFecha_desde.Focus()
            Exit Sub
        End If


        Dim fecha_hasta As DateTime

        If Not DateTime.TryParse(Me.txtFecha_hasta.Text, fecha_hasta) Then
            Fenix_Mensajes_Pantalla.oMessageBox.MostrarError("Fecha hasta inválida.", "HERRAMIENTAS > IMPRESORAS FISCALES > Reporte semanal", "", Nothing)
            Me.txtFecha_hasta.Focus()
            Exit Sub
        End If

        ' Both ends must share a month because the folder name, the file name and the week number
        ' are all derived from fecha_hasta alone.
        If (fecha_desde.Year <> fecha_hasta.Year) Or (fecha_desde.Month <> fecha_hasta.Month) Then
            Fenix_Mensajes_Pantalla.oMessageBox.MostrarError("Fecha desde y la fecha hasta deben corresponder al mismo año y mes.", "HERRAMIENTAS > IMPRESORAS FISCALES > Reporte semanal", "", Nothing)
            Me.txtFecha_desde.Focus()
            Exit Sub
        End If

        ' The start must be a week start: 1, 8, 15 or 22.
        If (fecha_desde.Day <> 1) And (fecha_desde.Day <> 8) And (fecha_desde.Day <> 15) And (fecha_desde.Day <> 22) Then
            Fenix_Mensajes_Pantalla.oMessageBox.MostrarError("Fecha desde inválida." & vbCrLf & "El día de la fecha desde debe estar entre 1, 8 15, 22 o 29.", "HERRAMIENTAS > IMPRESORAS FISCALES > Reporte semanal", "", Nothing)
            Me.txtFecha_desde.Focus()
            Exit Sub
        End If

        ' The end must be 7, 14, 21 or the month's last day, found as day 0 of the following
        ' month. A February in a leap year gives 29.
        If (fecha_hasta.Day <> 7) And (fecha_hasta.Day <> 14) And (fecha_hasta.Day <> 21) And (fecha_hasta.Day <> Microsoft.VisualBasic.DateSerial(fecha_hasta.Year, fecha_hasta.Month + 1, 0).Day) Then
            Fenix_Mensajes_Pantalla.oMessageBox.MostrarError("Fecha hasta inválida." & vbCrLf & "El día de la fecha desde debe estar entre 7, 14, 21 o " & Microsoft.VisualBasic.DateSerial(fecha_hasta.Year, fecha_hasta.Month + 1, 0).Day.ToString.Trim, "HERRAMIENTAS > IMPRESORAS FISCALES > Reporte semanal", "", Nothing)
            Me.txtFecha_hasta.Focus()
            Exit Sub
        End If

        ' The extraction tool must already be installed at this fixed path; nothing is installed
        ' here.
        If Not IO.File.Exists("C:\GETxxxAR\getaudar.exe") Then
            Fenix_Mensajes_Pantalla.oMessageBox.MostrarError("La herramienta GETAUDAR.EXE no se encuentra.", "HERRAMIENTAS > IMPRESORAS FISCALES > Reporte semanal de IF Hasar", "Instale la herramienta en la carpeta C:\GETxxxAR copiando los archivos y reintete.", Nothing)
            Exit Sub
        End If

        Dim dlgFolder As FolderBrowserDialog = New FolderBrowserDialog()
        Dim nombre_carpeta As String
        Dim APP As Process
        ' Cancelling the folder dialog ends the click with nothing created or logged.
        If Not (dlgFolder.ShowDialog() = System.Windows.Forms.DialogResult.Cancel) Then
            'Buscando la carpeta elegida 
            nombre_carpeta = "GT SEMANAL " & Format(fecha_hasta.Year, "0000") & "-" & Format(fecha_hasta.Month, "00")
            ' Preset to the intended path so the error message below can name it even if
            ' CreateDirectory throws.
            Me.PathArchivos = dlgFolder.SelectedPath & "\" & nombre_carpeta
            Try
                ' CreateDirectory also succeeds when the folder already exists and returns its
                ' full path. Any exception is swallowed and the Exists check below decides.
                Me.PathArchivos = IO.Directory.CreateDirectory(dlgFolder.SelectedPath & "\" & nombre_carpeta).FullName
            Catch ex As Exception
            End Try

            If Not IO.Directory.Exists(Me.PathArchivos) Then
                Me.EnviarMailToolStripLabel1.Enabled = False
                Fenix_Mensajes_Pantalla.oMessageBox.MostrarError("No se pudo crear la carpeta " & Me.PathArchivos & ".", "HERRAMIENTAS > IMPRESORAS FISCALES > Reporte semanal de IF Hasar", "Verifique que la impresora está encendida y tenga conexión y reintente.", Nothing)
                Exit Sub
            End If

            ' The week number is the end day divided by 7. Day 7 gives 01, 14 gives 02, 21 gives
            ' 03, and any month end from 28 to 31 gives 04, so a February ending on 29 yields
            ' yyyy-02-04.zip.
            Me.NombreArchivo =
                Format(fecha_hasta.Year, "0000") & "-" &
                Format(fecha_hasta.Month, "00") & "-" &
                Format((fecha_hasta.Date.Day \ 7), "00") & ".zip"

            APP = New Process()

            APP.StartInfo.FileName = "cmd.exe"
            ' The arguments carry a log path under the current application folder, the printer IP
            ' and TCP port from local company settings, the quoted output zip path and the range
            ' as two yyMMdd values. The quotes matter because the folder name contains spaces.
            APP.StartInfo.Arguments = "/k C:\GETxxxAR\getaudar.exe -l """ & ZenlaNix.oConfiguracionPATHs.PATH_ACTUAL & "\getaudar.log"" -i xml -p " & ZenlaNix.oConfiguracionLocalEmpresa.IP_IMPRESORA_FISCAL & " -r " & CStr(ZenlaNix.oConfiguracionLocalEmpresa.PUERTO_TCP_IMPRESORA_FISCAL) & " -o """ & Me.PathArchivos & "\" & Me.NombreArchivo & """ -a " & Format(fecha_desde, "yyMMdd") & " " & Format(fecha_hasta, "yyMMdd")
            APP.StartInfo.UseShellExecute = False
            APP.StartInfo.Verb = "runas"
            APP.StartInfo.CreateNoWindow = False

            Try
                APP.Start()
                ' With cmd /k the console stays open after the tool finishes, so this call blocks
                ' the form until the user closes that window.
                APP.WaitForExit()

                ' The tool's exit code is not read; the presence of the output file is the only
                ' success test.
                If Not IO.File.Exists(Me.PathArchivos & "\" & Me.NombreArchivo) Then
                    Me.EnviarMailToolStripLabel1.Enabled = False
                    Fenix_Mensajes_Pantalla.oMessageBox.MostrarError("El archivo no ha sido hallado en la ruta indicada.", "HERRAMIENTAS > IMPRESORAS FISCALES > Reporte semanal de IF Hasar", "Verifique que la impresora está encendida y tenga conexión y reintente.", Nothing)
                    Exit Sub
                End If

                ' Mail is enabled only here, after the file is found, so PathArchivos and
                ' NombreArchivo point to an existing file whenever the mail handler runs.
                Me.EnviarMailToolStripLabel1.Enabled = True

                Using con As SqlClient.SqlConnection = New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                    con.Open()

                    ' The event insert gets its own transaction, committed at once. It writes the
                    ' Comentarios entry that the LeerYGuardar menu item lists.
                    Dim tr As SqlClient.SqlTransaction = con.BeginTransaction()

                    oEVENTOS_USUARIO.INSERT(tr, Fenix_Datos_GT.mTiposGeneral.TiposEventosUsuarioENUM.Comentarios, Date.Now, "Archivo guardado")
                    tr.Commit()
                End Using

                Fenix_Mensajes_Pantalla.oMessageBox.MostrarInformacion("El archivo ha sido guardado.", "HERRAMIENTAS > IMPRESORAS FISCALES > Reporte semanal impresora Hasar.")
            Catch ex As Exception
                ' Any failure, including the logging step after the file was found, disables
                ' mailing again.
                Me.EnviarMailToolStripLabel1.Enabled = False
                Fenix_Mensajes_Pantalla.oMessageBox.MostrarExepcion("Se produjo un error mientras se ejecutaba el proceso C:\GETxxxAR\getaudar.exe", "HERRAMIENTAS > IMPRESORAS FISCALES > Reporte semanal de IF Hasar", ex, Nothing)
            End Try

        End If

    End Sub

    Private Sub SalirToolStripButton1_Click(sender As System.Object, e As System.EventArgs) Handles SalirToolStripButton1.Click
        Me.Close()
    End Sub

    Private Sub frmHerramientasImpresorasFiscalesReporteSemanal_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub

    Private Sub ComoToolStripButton1_Click(sender As Object, e As System.EventArgs) Handles ComoToolStripButton1.Click
        With frmWebBrowserComoTrabaja
            .PARAMETRO_ARCHIVO_TXT = "http://miroza.ar/ayudas/gt/como trabaja/frmHerramientas_Impresoras_fiscales_reporte_semanal.txt"

            .ShowDialog()
            ' Disposing after the modal dialog releases the default form instance, so the next use
            ' starts fresh.
            .Dispose()
        End With
    End Sub

    Private Sub EnviarMailToolStripLabel1_Click(sender As Object, e As System.EventArgs) Handles EnviarMailToolStripLabel1.Click
        ' The recipient is the accounting-office address stored for the current CUIT. The subject
        ' and body name the store from local metadata and the company name.
        Dim mail_to = oTABLA_CUITS.SELECT_MAIL_ESTUDIO_CONTABLE(mDB.REGISTRO_CUIT)
        Dim mail_cc = ""
        Dim mail_asunto = "REGIMEN INFORMATIVO DE CONTROLADORES FISCALES (HASAR) DESDE " & oTABLA_LOCALES.SELECT_DESCRIPCION(oGT_META_DATOS.SELECT_NUMERO_LOCAL)
        Dim mail_cuerpo = "Estimado, " & vbCrLf & vbCrLf &
        "Adjunto Archivos extraidos de la memoria fiscal del controlador del punto de venta a presentar en forma semanal correspondiente al local " & oTABLA_LOCALES.SELECT_DESCRIPCION(oGT_META_DATOS.SELECT_NUMERO_LOCAL) & " de " & oTABLA_CUITS.SELECT_NOMBRE(mDB.REGISTRO_CUIT) & vbCrLf &
        "Atte" & vbCrLf & vbCrLf &
        "Enviado automáticamente desde Fénix Gestión Total (GT)" & vbCrLf
        Dim mail_attachment As String() = {Me.PathArchivos & "\" & Me.NombreArchivo}

        ' Nothing is sent unless oMail.Show returns True.
        If AlsaTro.oMail.Show(mail_to, mail_cc, mail_asunto, mail_cuerpo, mail_attachment) Then
            Me.Cursor = Cursors.WaitCursor

            Try
                ' The SMTP user, password, host, port, SSL flag, sender address and display name
                ' all come from the current CUIT record.
                AlsaTro.oMail.Send(oTABLA_CUITS.SELECT_FE_MAIL_SMTP_USERNAME(mDB.REGISTRO_CUIT),
                                      oTABLA_CUITS.SELECT_FE_MAIL_SMTP_PASSWORD(mDB.REGISTRO_CUIT),
                         oTABLA_CUITS.SELECT_FE_MAIL_SMTP_HOST(mDB.REGISTRO_CUIT),
                         oTABLA_CUITS.SELECT_FE_MAIL_SMTP_PORT(mDB.REGISTRO_CUIT),
                         oTABLA_CUITS.SELECT_FE_MAIL_SMTP_ENABLE_SSL(mDB.REGISTRO_CUIT),
                         oTABLA_CUITS.SELECT_FE_MAIL_SMTP_MAIL(mDB.REGISTRO_CUIT),
                         oTABLA_CUITS.SELECT_NOMBRE(mDB.REGISTRO_CUIT), mail_to, mail_cc, mail_asunto, mail_cuerpo, mail_attachment)

                Using con As SqlClient.SqlConnection = New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                    con.Open()

                    Dim tr As SqlClient.SqlTransaction = con.BeginTransaction()

                    ' Logged as Actualizaciones_tablas, the type the EnviarEmail menu item lists.
                    oEVENTOS_USUARIO.INSERT(tr, Fenix_Datos_GT.mTiposGeneral.TiposEventosUsuarioENUM.Actualizaciones_tablas, Date.Now, "Archivo guardado")
                    tr.Commit()
                End Using

                ' mail_to is written back to the CUIT record only after Send returns without
                ' error.
                oTABLA_CUITS.UPDATE_MAIL_ESTUDIO_CONTABLE(mDB.REGISTRO_CUIT, mail_to)

                Fenix_Mensajes_Pantalla.oMessageBox.MostrarInformacion("Mail enviado exitosamente.", "HERRAMIENTAS > Reporte semanal de IF 2G")
            Catch ex As Exception
                Fenix_Mensajes_Pantalla.oMessageBox.MostrarExepcion("Error en el proceso de envío de email.", "HERRAMIENTAS > Reporte semanal de IF 2G", ex, Nothing)
            End Try

            ' Reached after either success or a caught error, because the Catch does not rethrow.
            Me.Cursor = Cursors.Default
        End If


    End Sub

    Private Sub LeerYGuardarToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles LeerYGuardarToolStripMenuItem.Click
        With frmVisorEventosUsuario
            ' Lists the events written after each saved report.
            .PARAMETRO_TIPO_EVENTO_USUARIO = Fenix_Datos_GT.mTiposGeneral.TiposEventosUsuarioENUM.Comentarios

            .ShowDialog()
            .Dispose()
        End With
    End Sub

    Private Sub EnviarEmailToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles EnviarEmailToolStripMenuItem.Click
        With frmVisorEventosUsuario
            ' Lists the events written after each sent mail.
            .PARAMETRO_TIPO_EVENTO_USUARIO = Fenix_Datos_GT.mTiposGeneral.TiposEventosUsuarioENUM.Actualizaciones_tablas

            .ShowDialog()
            .Dispose()
        End With
    End Sub
End Class

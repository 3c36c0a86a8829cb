' Builds a monthly package of tax files for the current CUIT in a period folder and either only
' saves it or also mails it to the accountant. The package covers the VAT books and F2002, gross
' income (IIBB) settlements, perceptions and withholdings, the information regime TXT files and,
' when that module is enabled, the yerba mate SF 160 listings. Both toolbar handlers check the
' key, the license and the period, pick a folder, set PathArchivos, hide ToolStrip1 and call
' GuardarTodo. GuardarTodo empties the folder, the attachment list and the summary text, then runs
' GenerarArchivos, which calls the group generators in a fixed order. Each generator writes files
' under PathArchivos and appends every written path to Attachments and a line to sbResultados.
' Cancelling works only through ToolStrip1 becoming visible again, which the generators check
' after each DoEvents call.
Imports Fenix_Datos_GT
Imports Fenix_Mensajes_Pantalla
Public Class frmListados_DDJJ_email_estudio_contable
    ''' <summary>
    ''' Dialog kept for the life of the form and used only by the e-mail handler, which seeds
    ''' SelectedPath from the saved local folder. The save handler declares a local dialog with the
    ''' same name, which hides this field inside that handler.
    ''' </summary>
    Private FolderBrowserDlg As New System.Windows.Forms.FolderBrowserDialog
    ''' <summary>
    ''' Full path of the period folder for the current run. A click handler sets it before
    ''' GuardarTodo runs, and every generator builds its output paths as PathArchivos &amp; "\"
    ''' &amp; name, so it must be set before any file is generated.
    ''' </summary>
    Private PathArchivos As String
    ''' <summary>
    ''' Full paths of the files produced in the current run, in the order they were written, passed
    ''' to the mail form and to Send. It is Nothing until GuardarTodo first resets it to an empty
    ''' array. Generators then grow it by one slot per file with ReDim Preserve
    ''' Attachments(Attachments.Length).
    ''' </summary>
    Private Attachments() As String
    ''' <summary>
    ''' Collects one descriptive line per generated file, with two blank lines closing each group.
    ''' GuardarTodo clears it at the start of every run.
    ''' </summary>
    Private sbResultados As New System.Text.StringBuilder
    ''' <summary>
    ''' Progress reporter handed to the F2002 calculation. Progress(Of T) captures the
    ''' synchronization context current at its creation, and field initializers run while the form
    ''' is being constructed. When the form is built on the UI thread, reports therefore reach the
    ''' progress bar on that thread, where CInt rounds the Double to the bar's integer value.
    ''' </summary>
    Private progreso As New Progress(Of Double)(Sub(x) PBToolStripProgressBar1.Value = CInt(x))
    ''' <summary>
    ''' Created once per form instance, and only its token is used, passed to the F2002 calculation
    ''' in GuardarArchivosIVA.
    ''' </summary>
    Private cancelarTokenSource As New System.Threading.CancellationTokenSource

    ''' <summary>
    ''' Positions the form and sets up the options that depend on the current CUIT: the VAT
    ''' condition, a default period and the gross income regime label.
    ''' </summary>
    Private Sub frmListados_DDJJ_email_estudio_contable_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ' In MDI mode the form is pinned to the top-left corner and, if configured, maximized.
        ' Otherwise it gets the fixed window size and opens below the main menu form.
        If ZenlaNix.oConfiguracionLocal.INTERFAZ_MDI Then
            Me.Top = 0
            Me.Left = 0
            If ZenlaNix.oConfiguracionLocal.FORMS_MAXIMIZED Then
                Me.WindowState = FormWindowState.Maximized
            End If
        Else
            ' The 110-pixel offset places the form under the menu form, and sharing Left keeps the
            ' two aligned.
            Me.Height = _HEIGHT_VENTANA
            Me.Width = _WIDTH_VENTANA
            Me.Top = frmMenu.Top + 110
            Me.Left = frmMenu.Left
        End If

        'Solo habilito estos tildes si es Res.Gral.
        If oTABLA_CUITS.SELECT_CONDICION_IVA(mDB.REGISTRO_CUIT) = TiposCondicionIvaEmpresasENUM.ResponsableGeneral Then
            Me.chkLiquidacion_iva.Enabled = True
            Me.chkRegimen_informativo.Enabled = True
        Else
            ' For any other VAT condition the boxes are unticked before being disabled. This makes
            ' GenerarArchivos skip the VAT and information regime groups even if they start
            ' ticked.
            Me.chkLiquidacion_iva.Checked = False
            Me.chkRegimen_informativo.Checked = False
            Me.chkLiquidacion_iva.Enabled = False
            Me.chkRegimen_informativo.Enabled = False
        End If

        ' This text is the single source of the period: GetAnioPeriodo, GetMesPeriodo and
        ' GetPeriodoYYYYMM parse it again in every handler and generator.
        Me.txtPeriodo.Text = PeriodoUnMesAtras()

        ' Only the two regimes listed set a label; for any other value the text box keeps its
        ' previous text. The same regime value later decides which suffered-perceptions branch
        ' GuardarArchivosIngresosBrutos takes.
        Select Case oTABLA_CUITS.SELECT_TIPO_INGRESOS_BRUTOS(mDB.REGISTRO_CUIT)
            Case Fenix_Datos_GT.mTiposGeneral.TiposRegimenIngresosBrutosENUM.IngresosBrutosMisiones 'local
                Me.txtTipo_ingresos_brutos.Text = "1 - Ingresos brutos local"
            Case Fenix_Datos_GT.mTiposGeneral.TiposRegimenIngresosBrutosENUM.IngresosBrutosConvenioMultilateral 'convenio multilateral
                Me.txtTipo_ingresos_brutos.Text = "1 - Ingresos brutos convenio multilateral"
        End Select

    End Sub
    ''' <summary>
    ''' Resets the per-run state and returns GenerarArchivos' result. False means that an export
    ''' failed or that the user cancelled; the handlers cannot tell these cases apart.
    ''' </summary>
    Private Function GuardarTodo() As Boolean
        GuardarTodo = False

        ' ReDim to upper bound -1 gives a zero-length array, so the first ReDim Preserve in a
        ' generator produces exactly one slot, at index 0. Without this step the field would be
        ' Nothing on the first run, and on later runs it would still hold the previous run's
        ' paths.
        ReDim Attachments(-1) 'redim array para que admita nuevo tamaño- sin conservar valores  
        sbResultados.Clear()

        'borro los archivos de la carpeta para que no queden archivos anteriores
        Dim Archivos() As String
        ' This deletes only the files directly inside the period folder, because GetFiles without
        ' a SearchOption does not recurse. Emptying the folder matters because
        ' GuardarArchivosRegimenInformativo decides what to attach by checking which files exist.
        ' A file left over from an earlier run would otherwise be attached again. Any exception,
        ' such as a locked file, ends the loop at that file and is ignored, so the remaining files
        ' stay and generation still runs.
        Try
            Archivos = IO.Directory.GetFiles(PathArchivos, "*.*")
            For i As Integer = 0 To Archivos.Length - 1
                IO.File.Delete(Archivos(i))
            Next
        Catch ex As Exception
            'un problema...
        End Try

        Return GenerarArchivos()

    End Function

    ''' <summary>
    ''' Save-only path: builds the package in a GT MENSUAL folder under the chosen directory and
    ''' logs a Modificación user event, without mailing anything.
    ''' </summary>
    Private Sub GuardarTodoToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GuardarTodoToolStripButton1.Click
        If mHARDKeyGT.VerificarConexionHARDKey Then
            ' DateSerial with day 0 rolls back to the last day of the previous month, so for
            ' period month 3 the license is checked against the last day of month 2. An expired
            ' license ends the click without any message here. This check runs before PeriodoOk,
            ' so it parses the period text before that text has been validated.
            If Fenix_Datos_GT.oDatosLicencia.LICENCIA_VENCIDA(DateSerial(GetAnioPeriodo(Me.txtPeriodo.Text), GetMesPeriodo(Me.txtPeriodo.Text), 0)) Then Return

            If PeriodoOk(Me.txtPeriodo.Text) = False Then
                MessageBox.Show("Período incorrecto.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Me.txtPeriodo.Focus()
            Else

                ' Because this local dialog hides the field, this path does not start from the
                ' saved PATH_MI_ESTUDIO folder and does not store the chosen one.
                Dim FolderBrowserDlg As New System.Windows.Forms.FolderBrowserDialog
                If FolderBrowserDlg.ShowDialog <> Windows.Forms.DialogResult.Cancel Then

                    ' Format pads the year to four digits and the month to two, so month 3 becomes
                    ' "03". Folders for the same year therefore sort in month order.
                    Dim NombreCarpeta As String = "GT MENSUAL " & Format(GetAnioPeriodo(Me.txtPeriodo.Text), "0000") & "-" & Format(GetMesPeriodo(Me.txtPeriodo.Text), "00")

                    ' The intended path is assigned before the create attempt. If CreateDirectory
                    ' throws and the exception is swallowed, the Exists check and the error
                    ' message still name the requested folder. When the folder already exists,
                    ' CreateDirectory returns it without error, and FullName gives its absolute
                    ' path.
                    PathArchivos = FolderBrowserDlg.SelectedPath & "\" & NombreCarpeta
                    Try
                        PathArchivos = System.IO.Directory.CreateDirectory(FolderBrowserDlg.SelectedPath & "\" & NombreCarpeta).FullName
                    Catch ex As Exception
                    End Try
                    ' If the folder is still missing after the attempt, nothing is generated and
                    ' the handler ends after the message.
                    If System.IO.Directory.Exists(PathArchivos) = False Then
                        oMessageBox.MostrarError("No se pudo crear la carpeta " & PathArchivos & ".", "LISTADOS > MI ESTUDIO CONTABLE > Guardar", "Verifique que la impresora está encendida y tenga conexión y reintente.", Nothing)
                    Else

                        'Para darle visibilidad al botón de cancelar, mientras se procesan los archivos
                        Me.ToolStrip1.Visible = False
                        ' ToolStrip1 must be hidden before GuardarTodo runs. Every generator
                        ' treats ToolStrip1.Visible = True after DoEvents as a cancel request, so
                        ' starting with it visible would end the run at the first check.
                        Me.ToolStrip2.Visible = True

                        Me.ProcesandoToolStripStatusLabel.Text = "Generando los archivos..."
                        Me.Cursor = Cursors.WaitCursor
                        ' Generation runs synchronously on the UI thread. The form reacts to input
                        ' only through the DoEvents calls inside the generators, and that is how a
                        ' click on the cancel button gets processed mid-run.
                        Dim GuardarOK As Boolean = GuardarTodo()
                        Me.Cursor = Cursors.Default

                        ' This is restored after every outcome; after a cancel, ToolStrip1 is
                        ' already visible.
                        Me.ToolStrip1.Visible = True
                        Me.ToolStrip2.Visible = False

                        'Si el prco se canceló, salgo de la funcion
                        If Not GuardarOK Then
                            ' A cancelled run also returns False, so it shows this same status
                            ' text, and no user event is logged.
                            Me.ProcesandoToolStripStatusLabel.Text = "Error generando archivos..."
                            Return
                        End If

                        'EVENTOS_USUARIOS
                        Using con As New Data.SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                            con.Open()
                            Dim tran As Data.SqlClient.SqlTransaction = con.BeginTransaction
                            ' The event is written in its own short transaction and committed at
                            ' once. Modificación is the type that the GuardarTodo menu item passes
                            ' to the event viewer.
                            oEVENTOS_USUARIO.INSERT(tran, mTiposGeneral.TiposEventosUsuarioENUM.Modificación, Now(), "Envio por mail")
                            tran.Commit()
                        End Using

                        ' Reached only after generation succeeded and the event was committed.
                        oMessageBox.MostrarInformacion("Los archivos han sido generados con éxito!", "LISTADOS > MI ESTUDIO CONTABLE > Grabar")

                    End If
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Mail path: the same checks and generation as the save handler, into a DDJJ GT folder. It
    ''' then opens the mail form addressed to the accountant and sends every entry of Attachments
    ''' using the SMTP settings stored for the current CUIT.
    ''' </summary>
    Private Sub EnviarMailToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EnviarMailToolStripButton1.Click

        If mHARDKeyGT.VerificarConexionHARDKey Then
            If Fenix_Datos_GT.oDatosLicencia.LICENCIA_VENCIDA(DateSerial(GetAnioPeriodo(Me.txtPeriodo.Text), GetMesPeriodo(Me.txtPeriodo.Text), 0)) Then Return

            If PeriodoOk(Me.txtPeriodo.Text) = False Then
                MessageBox.Show("Período incorrecto.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Me.txtPeriodo.Focus()
            Else

                ' An empty SMTP sender address stops the click before any folder is chosen or any
                ' file is generated.
                If oTABLA_CUITS.SELECT_FE_MAIL_SMTP_MAIL(mDB.REGISTRO_CUIT) = "" Then
                    oMessageBox.MostrarError("No ha configurado los parámetros de SMTP para el envío de e-mails.", "EnvairEnFormatoPDF en ListadosMovimientosVentasLibroIVA.", "Ingrese por parámetros y configure lo referido a SMTP.", Nothing)
                    Return
                End If

                oMessageBox.MostrarInformacion("Haga click en Aceptar e indique la carpeta donde se guardarán los archivos. El sistema va a crear una carpeta con el año y mes que informa en la ruta que ud. indica." & vbNewLine & vbNewLine & _
                                               "Si no logra enviar los archivos puede copiarlos y entregarlos con otro medio.", "LISTADOS > MI ESTUDIO CONTABLE > Guardar")

                ' The dialog starts at the folder saved after the last successful send. Because
                ' the field instance lives as long as the form, SelectedPath also carries over
                ' between clicks.
                FolderBrowserDlg.SelectedPath = ZenlaNix.oConfiguracionLocalEmpresa.PATH_MI_ESTUDIO
                If FolderBrowserDlg.ShowDialog() <> Windows.Forms.DialogResult.Cancel Then
                    'Arma la ruta con el Período en el que va a guardar los archivos
                    Dim NombreCarpeta As String = "DDJJ GT " & Format(GetAnioPeriodo(Me.txtPeriodo.Text), "0000") & "-" & Format(GetMesPeriodo(Me.txtPeriodo.Text), "00")
                    ' The name uses the same year and month padding as the save handler but a
                    ' different prefix, so saving and mailing the same period write to different
                    ' folders.
                    PathArchivos = System.IO.Directory.CreateDirectory(FolderBrowserDlg.SelectedPath & "\" & NombreCarpeta).FullName

                    'Para darle visibilidad al botón de cancelar, mientras se procesan los archivos
                    Me.ToolStrip1.Visible = False
                    ' The same order rule as in the save handler applies: ToolStrip1 has to be
                    ' hidden before GuardarTodo or the first cancel check ends the run.
                    Me.ToolStrip2.Visible = True

                    Me.ProcesandoToolStripStatusLabel.Text = "Generando los archivos..."
                    Me.Cursor = Cursors.WaitCursor
                    Dim GuardarOK As Boolean = GuardarTodo()
                    ' The status is cleared whatever the outcome, so a failed or cancelled run
                    ' returns below with an empty status and no mail form.
                    Me.ProcesandoToolStripStatusLabel.Text = "" 'limpio
                    Me.Cursor = Cursors.Default

                    Me.ToolStrip1.Visible = True
                    Me.ToolStrip2.Visible = False

                    If GuardarOK = False Then Return

                    ' The recipient is the accountant address stored for the CUIT. It is also the
                    ' value later compared with the stored one to offer an update.
                    Dim SmtpMail As String = oTABLA_CUITS.SELECT_MAIL_ESTUDIO_CONTABLE(mDB.REGISTRO_CUIT)

                    ' Subject and body embed the period text as typed and the company name read
                    ' from the CUIT record. The same strings go to Show and then to Send.
                    Dim Subject As String = "Adjunto archivos correspondientes al período " & Me.txtPeriodo.Text & " de " & oTABLA_CUITS.SELECT_NOMBRE(mDB.REGISTRO_CUIT)
                    Dim Mensaje As String = "Adjunto archivos correspondientes al período " & Me.txtPeriodo.Text & " de " & oTABLA_CUITS.SELECT_NOMBRE(mDB.REGISTRO_CUIT) & vbNewLine & vbNewLine & "Enviado desde GT de Melrilia Software (c)"
                    Dim Err As String = ""

                    ' Sending happens only when Show returns True. The stored address is compared
                    ' with SmtpMail after the send, so a difference can arise only if Show changes
                    ' SmtpMail.
                    If AlsaTro.oMail.Show(SmtpMail, Err, Subject, Mensaje, Attachments) Then

                        Me.Cursor = Cursors.WaitCursor
                        Try
                            ' Every SMTP parameter is read from the CUIT record at call time. The
                            ' Attachments array built by GuardarTodo is passed unchanged to both
                            ' Show and Send.
                            AlsaTro.oMail.Send(oTABLA_CUITS.SELECT_FE_MAIL_SMTP_USERNAME(mDB.REGISTRO_CUIT), _
                                       oTABLA_CUITS.SELECT_FE_MAIL_SMTP_PASSWORD(mDB.REGISTRO_CUIT), _
                                       oTABLA_CUITS.SELECT_FE_MAIL_SMTP_HOST(mDB.REGISTRO_CUIT), _
                                       oTABLA_CUITS.SELECT_FE_MAIL_SMTP_PORT(mDB.REGISTRO_CUIT), _
                                       oTABLA_CUITS.SELECT_FE_MAIL_SMTP_ENABLE_SSL(mDB.REGISTRO_CUIT), _
                                       oTABLA_CUITS.SELECT_FE_MAIL_SMTP_MAIL(mDB.REGISTRO_CUIT), _
                                       oTABLA_CUITS.SELECT_FE_MAIL_SMTP_USERNAME(mDB.REGISTRO_CUIT), _
                                       SmtpMail, "", Subject, Mensaje, Attachments)

                            'EVENTOS_USUARIOS
                            Using con As New Data.SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                                con.Open()
                                Dim tran As Data.SqlClient.SqlTransaction = con.BeginTransaction
                                ' Logged as Consulta, the type that the Mail menu item passes to
                                ' the event viewer. The log, the message, the address update and
                                ' the saving of the folder all sit inside the same Try as Send. An
                                ' exception from any of them is therefore reported as "No se pudo
                                ' enviar" even though the mail has already gone out.
                                oEVENTOS_USUARIO.INSERT(tran, mTiposGeneral.TiposEventosUsuarioENUM.Consulta, Now(), "Envio por mail")
                                tran.Commit()
                            End Using

                            oMessageBox.MostrarInformacion("Los archivos han sido enviados.", "LISTADOS > MI ESTUDIO CONTABLE > Envair email.")

                            'Si el smtp mail es distinto al almacenado, propongo grabarlo
                            If oTABLA_CUITS.SELECT_MAIL_ESTUDIO_CONTABLE(mDB.REGISTRO_CUIT) <> SmtpMail Then
                                If MessageBox.Show("Desea establecer " & SmtpMail & " como nuevo e-mail del Estudio Contable?", "ATENCION", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                                    oTABLA_CUITS.UPDATE_MAIL_ESTUDIO_CONTABLE(mDB.REGISTRO_CUIT, SmtpMail)
                                End If
                            End If

                            'grabar config local
                            ZenlaNix.oConfiguracionLocalEmpresa.PATH_MI_ESTUDIO = FolderBrowserDlg.SelectedPath

                            'guardo la carpeta
                            ZenlaNix.oConfiguracionLocalEmpresa.Grabar()

                        Catch ex As Exception
                            oMessageBox.MostrarExepcion("No se pudo enviar.", "LISTADOS > MI ESTUDIO CONTABLE > Enviar por email.", ex, Nothing)
                        End Try
                        ' The cursor is restored on both the success path and the exception path.
                        Me.Cursor = Cursors.Default
                    End If
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Runs the file groups in a fixed order: VAT, gross income, information regime, then yerba
    ''' mate. It returns False at the first failing group or cancel request and True only when every
    ''' selected group completes. When it returns False, files from groups already finished stay in
    ''' the folder and in Attachments.
    ''' </summary>
    Private Function GenerarArchivos() As Boolean

        'IVA
        If chkLiquidacion_iva.Checked Then
            ' Only the status is set here; the detailed message, where one exists, was already
            ' shown inside GuardarArchivosIVA.
            If Not GuardarArchivosIVA() Then
                Me.ProcesandoToolStripStatusLabel.Text = "Error de proceso..."
                Return False
            End If
        End If
        ' DoEvents lets a pending click on the cancel button run. That handler makes ToolStrip1
        ' visible, which is the only cancel signal checked here.
        System.Windows.Forms.Application.DoEvents()
        ' This check runs even when the group was unticked, so a cancel clicked during one group
        ' is honoured before the next one starts.
        If Me.ToolStrip1.Visible = True Then Return False

        'IIBB
        If chkIngresos_brutos.Checked Then
            If Not GuardarArchivosIngresosBrutos() Then
                Me.ProcesandoToolStripStatusLabel.Text = "Error de proceso..."
                Return False
            End If
        End If
        System.Windows.Forms.Application.DoEvents()
        If Me.ToolStrip1.Visible = True Then Return False

        'Regimen informativo
        If chkRegimen_informativo.Checked Then
            ' This group returns no result, so nothing inside it can stop the run at this point.
            GuardarArchivosRegimenInformativo()
        End If
        System.Windows.Forms.Application.DoEvents()
        If Me.ToolStrip1.Visible = True Then Return False

        ' Yerba mate files depend on the enabled module, not on a checkbox. No cancel check
        ' follows this group because the method returns right after it.
        If Fenix_Datos_GT.oGT_MODULOS_HABILITADOS.YERBA_MATE Then
            'YERBA MATE
            If Not GuardarArchivosYerbaMate() Then
                Me.ProcesandoToolStripStatusLabel.Text = "Error de proceso..."
                Return False
            End If
        End If

        Return True

    End Function

    ''' <summary>
    ''' Produces a PDF listing and a TXT file for each of three SF 160 datasets: green leaf
    ''' purchases, canchada purchases and payments. A section with no rows is skipped and adds
    ''' nothing to Attachments or sbResultados.
    ''' </summary>
    Private Function GuardarArchivosYerbaMate() As Boolean

        'Compras de HOJA VERDE
        oListados_movimientos_DDJJ_SF160.LEER_COMPRA_ITEM(GetAnioPeriodo(Me.txtPeriodo.Text), GetMesPeriodo(Me.txtPeriodo.Text), oTABLA_CUITS.SELECT_CODIGO_ITEM_HOJA_VERDE(mDB.REGISTRO_CUIT))
        ' LEER_COMPRA_ITEM fills the COMPRAS table of the shared dataset for one item code, and
        ' the canchada section refills the same table. Each Count check therefore has to follow
        ' its own read.
        If oListados_movimientos_DDJJ_SF160.dsListados_movimientos_DDJJ_SF160.COMPRAS.Count > 0 Then
            'los PDF
            Dim crReport As CrystalDecisions.CrystalReports.Engine.ReportDocument = oListados_movimientos_DDJJ_SF160.CREAR_REPORT_COMPRA(Me.txtPeriodo.Text, Fenix_Datos_GT.oTABLA_CUITS.SELECT_CODIGO_ITEM_HOJA_VERDE(mDB.REGISTRO_CUIT))
            ' The destination object is assigned to the report's ExportOptions below, so the
            ' DiskFileName set on it is the file that Export writes.
            Dim DestinationOptions As New CrystalDecisions.Shared.DiskFileDestinationOptions()
            Dim FormatOptions As New CrystalDecisions.Shared.PdfRtfWordFormatOptions
            DestinationOptions.DiskFileName = PathArchivos & "\" & oListados_movimientos_DDJJ_SF160.NOMBRE_ARCHIVO_COMPRAS_HOJA_VERDE_PDF(Me.txtPeriodo.Text)
            With crReport.ExportOptions
                .ExportDestinationType = CrystalDecisions.Shared.ExportDestinationType.DiskFile
                .ExportFormatType = CrystalDecisions.Shared.ExportFormatType.PortableDocFormat
                .DestinationOptions = DestinationOptions
                .FormatOptions = FormatOptions
            End With
            Try
                ' On an export failure the method returns before the path is added, so Attachments
                ' lists only PDFs that were exported.
                crReport.Export()
            Catch ex As Exception
                oMessageBox.MostrarExepcion("No se pudo generar el archivo Compra de Hoja verde.", "LISTADOS > MOVIMIENTOS > EMAIL ESTUDIO CONTABLE.", ex, "")
                Return False
            End Try
            ' ReDim Preserve to upper bound Length adds one slot and keeps the existing paths. For
            ' example, with 2 paths the bound becomes 2, Length becomes 3, and index 2 receives
            ' the new path.
            ReDim Preserve Attachments(Attachments.Length)
            Attachments(Attachments.Length - 1) = DestinationOptions.DiskFileName
            sbResultados.Append("Listado de compra de hoja verde Regimen informativo SF 160: " & oListados_movimientos_DDJJ_SF160.NOMBRE_ARCHIVO_COMPRAS_HOJA_VERDE_PDF(Me.txtPeriodo.Text) & vbNewLine)
            'el TXT
            oListados_movimientos_DDJJ_SF160.EXPORTAR_COMPRA_HOJA_VERDE(PathArchivos & "\" & oListados_movimientos_DDJJ_SF160.NOMBRE_ARCHIVO_COMPRAS_HOJA_VERDE_TXT(Me.txtPeriodo.Text), Me.txtPeriodo.Text)
            ' The TXT path is rebuilt from the same name function used for its export, so the
            ' attachment matches the file just written.
            ReDim Preserve Attachments(Attachments.Length)
            Attachments(Attachments.Length - 1) = PathArchivos & "\" & oListados_movimientos_DDJJ_SF160.NOMBRE_ARCHIVO_COMPRAS_HOJA_VERDE_TXT(Me.txtPeriodo.Text)
            sbResultados.Append("Archivo TXT de compra de hoja verde Regimen informativo SF 160: " & oListados_movimientos_DDJJ_SF160.NOMBRE_ARCHIVO_COMPRAS_HOJA_VERDE_TXT(Me.txtPeriodo.Text) & vbNewLine)
        End If
        ' Cancel check between sections; the files of finished sections stay in place.
        System.Windows.Forms.Application.DoEvents()
        If Me.ToolStrip1.Visible = True Then Return False

        'Compras de CANCHADA
        oListados_movimientos_DDJJ_SF160.LEER_COMPRA_ITEM(GetAnioPeriodo(Me.txtPeriodo.Text), GetMesPeriodo(Me.txtPeriodo.Text), oTABLA_CUITS.SELECT_CODIGO_ITEM_CANCHADA(mDB.REGISTRO_CUIT))
        ' Same pattern as the green leaf section, now for the canchada item code, which is read
        ' again from the CUIT record for the report.
        If oListados_movimientos_DDJJ_SF160.dsListados_movimientos_DDJJ_SF160.COMPRAS.Count > 0 Then
            'los PDF
            Dim crReport As CrystalDecisions.CrystalReports.Engine.ReportDocument = oListados_movimientos_DDJJ_SF160.CREAR_REPORT_COMPRA(Me.txtPeriodo.Text, Fenix_Datos_GT.oTABLA_CUITS.SELECT_CODIGO_ITEM_CANCHADA(mDB.REGISTRO_CUIT))
            Dim DestinationOptions As New CrystalDecisions.Shared.DiskFileDestinationOptions()
            Dim FormatOptions As New CrystalDecisions.Shared.PdfRtfWordFormatOptions
            DestinationOptions.DiskFileName = PathArchivos & "\" & oListados_movimientos_DDJJ_SF160.NOMBRE_ARCHIVO_COMPRAS_CANCHADA_PDF(Me.txtPeriodo.Text)
            With crReport.ExportOptions
                .ExportDestinationType = CrystalDecisions.Shared.ExportDestinationType.DiskFile
                .ExportFormatType = CrystalDecisions.Shared.ExportFormatType.PortableDocFormat
                .DestinationOptions = DestinationOptions
                .FormatOptions = FormatOptions
            End With
            Try
                crReport.Export()
            Catch ex As Exception
                oMessageBox.MostrarExepcion("No se pudo generar el archivo Compra de yerba mate canchada.", "LISTADOS > MOVIMIENTOS > EMAIL ESTUDIO CONTABLE.", ex, "")
                Return False
            End Try
            ReDim Preserve Attachments(Attachments.Length)
            Attachments(Attachments.Length - 1) = DestinationOptions.DiskFileName
            sbResultados.Append("Listado de compra de yerba mate canchada SF 160: " & oListados_movimientos_DDJJ_SF160.NOMBRE_ARCHIVO_COMPRAS_CANCHADA_PDF(Me.txtPeriodo.Text) & vbNewLine)
            'el TXT
            oListados_movimientos_DDJJ_SF160.EXPORTAR_COMPRA_CANCHADA(PathArchivos & "\" & oListados_movimientos_DDJJ_SF160.NOMBRE_ARCHIVO_COMPRAS_CANCHADA_TXT(Me.txtPeriodo.Text), Me.txtPeriodo.Text)
            ReDim Preserve Attachments(Attachments.Length)
            Attachments(Attachments.Length - 1) = PathArchivos & "\" & oListados_movimientos_DDJJ_SF160.NOMBRE_ARCHIVO_COMPRAS_CANCHADA_TXT(Me.txtPeriodo.Text)
            sbResultados.Append("Archivo TXT de compra de canchada Regimen informativo SF 160: " & oListados_movimientos_DDJJ_SF160.NOMBRE_ARCHIVO_COMPRAS_CANCHADA_TXT(Me.txtPeriodo.Text) & vbNewLine)
        End If
        System.Windows.Forms.Application.DoEvents()
        If Me.ToolStrip1.Visible = True Then Return False

        'PAGOS
        oListados_movimientos_DDJJ_SF160.LEER_PAGOS(GetAnioPeriodo(Me.txtPeriodo.Text), GetMesPeriodo(Me.txtPeriodo.Text))
        ' LEER_PAGOS fills the PAGOS table for the period without an item code, so payments for
        ' both products go into one PDF and one TXT.
        If oListados_movimientos_DDJJ_SF160.dsListados_movimientos_DDJJ_SF160.PAGOS.Count > 0 Then
            'los PDF
            Dim crReport As CrystalDecisions.CrystalReports.Engine.ReportDocument = oListados_movimientos_DDJJ_SF160.CREAR_REPORT_PAGOS(Me.txtPeriodo.Text)
            Dim DestinationOptions As New CrystalDecisions.Shared.DiskFileDestinationOptions()
            Dim FormatOptions As New CrystalDecisions.Shared.PdfRtfWordFormatOptions
            DestinationOptions.DiskFileName = PathArchivos & "\" & oListados_movimientos_DDJJ_SF160.NOMBRE_ARCHIVO_PAGOS_PDF(Me.txtPeriodo.Text)
            With crReport.ExportOptions
                .ExportDestinationType = CrystalDecisions.Shared.ExportDestinationType.DiskFile
                .ExportFormatType = CrystalDecisions.Shared.ExportFormatType.PortableDocFormat
                .DestinationOptions = DestinationOptions
                .FormatOptions = FormatOptions
            End With
            Try
                crReport.Export()
            Catch ex As Exception
                oMessageBox.MostrarExepcion("No se pudo generar el archivo Pagos de hoja verde y canchada.", "LISTADOS > MOVIMIENTOS > EMAIL ESTUDIO CONTABLE.", ex, "")
                Return False
            End Try
            ReDim Preserve Attachments(Attachments.Length)
            Attachments(Attachments.Length - 1) = DestinationOptions.DiskFileName
            sbResultados.Append("Listado de pagos de hoja verde y yerba mate canchada SF 160: " & oListados_movimientos_DDJJ_SF160.NOMBRE_ARCHIVO_PAGOS_PDF(Me.txtPeriodo.Text) & vbNewLine)
            'el TXT
            oListados_movimientos_DDJJ_SF160.EXPORTAR_PAGOS(PathArchivos & "\" & oListados_movimientos_DDJJ_SF160.NOMBRE_ARCHIVO_PAGOS_TXT(Me.txtPeriodo.Text), Me.txtPeriodo.Text)
            ReDim Preserve Attachments(Attachments.Length)
            Attachments(Attachments.Length - 1) = PathArchivos & "\" & oListados_movimientos_DDJJ_SF160.NOMBRE_ARCHIVO_PAGOS_TXT(Me.txtPeriodo.Text)
            sbResultados.Append("Archivo TXT de pagos de hoja verde y canchada Regimen informativo SF 160: " & oListados_movimientos_DDJJ_SF160.NOMBRE_ARCHIVO_PAGOS_TXT(Me.txtPeriodo.Text) & vbNewLine)
        End If

        Return True

    End Function

    ''' <summary>
    ''' Exports the VAT sales book (detailed in the configured format, summaries by letter and by
    ''' point of sale, Excel) and the VAT purchases book (detailed, summary, Excel). It then runs
    ''' the F2002 calculation and exports its report, and writes a TXT of suffered VAT perceptions
    ''' when there are any. Any export failure shows a message and returns False, and cancel checks
    ''' sit between the steps.
    ''' </summary>
    Private Function GuardarArchivosIVA() As Boolean

        Dim crReport As CrystalDecisions.CrystalReports.Engine.ReportDocument = Nothing
        ' The detailed sales report is chosen by the book format configured for the CUIT, and each
        ' ElseIf queries that format again. The True and 1 arguments are passed the same way to
        ' all four format builders and to the purchases detailed builder below.
        If oTABLA_CUITS.SELECT_TIPO_FORMATO_LIBRO_IVA(mDB.REGISTRO_CUIT) = TiposFormatoLibroIVAEnum.IvaVentasFormato1 Then
            crReport = oLIBRO_IVA_VENTAS.CREATE_REPORT_LIBRO_IVA_VENTAS_DETALLADO_FORMATO_1(Me.txtPeriodo.Text, True, 1)
        ElseIf oTABLA_CUITS.SELECT_TIPO_FORMATO_LIBRO_IVA(mDB.REGISTRO_CUIT) = TiposFormatoLibroIVAEnum.IvaVentasFormato2 Then
            crReport = oLIBRO_IVA_VENTAS.CREATE_REPORT_LIBRO_IVA_VENTAS_DETALLADO_FORMATO_2(Me.txtPeriodo.Text, True, 1)
        ElseIf oTABLA_CUITS.SELECT_TIPO_FORMATO_LIBRO_IVA(mDB.REGISTRO_CUIT) = TiposFormatoLibroIVAEnum.IvaVentasFormato3 Then
            crReport = oLIBRO_IVA_VENTAS.CREATE_REPORT_LIBRO_IVA_VENTAS_DETALLADO_FORMATO_3(Me.txtPeriodo.Text, True, 1)
        ElseIf oTABLA_CUITS.SELECT_TIPO_FORMATO_LIBRO_IVA(mDB.REGISTRO_CUIT) = TiposFormatoLibroIVAEnum.IvaVentasFormato4 Then
            crReport = oLIBRO_IVA_VENTAS.CREATE_REPORT_LIBRO_IVA_VENTAS_DETALLADO_FORMATO_4(Me.txtPeriodo.Text, True, 1)
        End If
        ' Both sales summaries are built before any export, so their data is read even if the run
        ' is cancelled after the detailed export.
        Dim crReportResPorLetra As crListados_movimientos_ventas_libro_iva_resumen_por_letra = oLIBRO_IVA_VENTAS.CREATE_REPORT_LIBRO_IVA_VENTAS_RESUMIDO_POR_LETRA(Me.txtPeriodo.Text, True)
        Dim crReportResPorPtoVta As crListados_movimientos_ventas_libro_iva_resumen_por_punto_venta = oLIBRO_IVA_VENTAS.CREATE_REPORT_LIBRO_IVA_VENTAS_RESUMIDO_POR_PUNTO_VENTA(Me.txtPeriodo.Text, True)

        ' One destination object and one format object are shared by every export in this method.
        ' DiskFileName is overwritten just before each report's options are set, so at each Export
        ' call the name in force is the one for that report.
        Dim DestinationOptions As New CrystalDecisions.Shared.DiskFileDestinationOptions()
        Dim FormatOptions As New CrystalDecisions.Shared.PdfRtfWordFormatOptions
        DestinationOptions.DiskFileName = PathArchivos & "\" & oLIBRO_IVA_VENTAS.NOMBRE_LIBRO_IVA_VENTAS_DETALLADO_PDF(Me.txtPeriodo.Text)
        With crReport.ExportOptions
            .ExportDestinationType = CrystalDecisions.Shared.ExportDestinationType.DiskFile
            .ExportFormatType = CrystalDecisions.Shared.ExportFormatType.PortableDocFormat
            .DestinationOptions = DestinationOptions
            .FormatOptions = FormatOptions
        End With
        Try
            crReport.Export()
        Catch ex As Exception
            oMessageBox.MostrarExepcion("No se pudo generar el archivo Libro IVA detallado.", "EnviarEnFormatoPDF en Listados_movimientos_ventas_libro_iva.", ex, "")
            Return False
        End Try
        ' The attachment takes DiskFileName right after the export, before it is reassigned for
        ' the next report.
        ReDim Preserve Attachments(Attachments.Length)
        Attachments(Attachments.Length - 1) = DestinationOptions.DiskFileName
        sbResultados.Append("Libro IVA Ventas Detallado: " & oLIBRO_IVA_VENTAS.NOMBRE_LIBRO_IVA_VENTAS_DETALLADO_PDF(Me.txtPeriodo.Text) & vbNewLine)
        System.Windows.Forms.Application.DoEvents()
        ' This cancel check follows the detailed sales book; the two summaries were already built
        ' at the top.
        If Me.ToolStrip1.Visible = True Then Return False

        DestinationOptions.DiskFileName = PathArchivos & "\" & oLIBRO_IVA_VENTAS.NOMBRE_LIBRO_IVA_VENTAS_RESUMIDO_POR_LETRA_PDF(Me.txtPeriodo.Text)
        ' The typed summary reports are cast to ReportDocument to reach ExportOptions and Export.
        With CType(crReportResPorLetra, CrystalDecisions.CrystalReports.Engine.ReportDocument).ExportOptions
            .ExportDestinationType = CrystalDecisions.Shared.ExportDestinationType.DiskFile
            .ExportFormatType = CrystalDecisions.Shared.ExportFormatType.PortableDocFormat
            .DestinationOptions = DestinationOptions
            .FormatOptions = FormatOptions
        End With
        Try
            CType(crReportResPorLetra, CrystalDecisions.CrystalReports.Engine.ReportDocument).Export()
        Catch ex As Exception
            oMessageBox.MostrarExepcion("No se pudo generar el archivo Libro IVA resumido.", "EnviarEnFormatoPDF en Listados_movimientos_ventas_libro_iva.", ex, "")
            Return False
        End Try
        ReDim Preserve Attachments(Attachments.Length)
        Attachments(Attachments.Length - 1) = DestinationOptions.DiskFileName
        sbResultados.Append("Libro IVA Ventas Resumido: " & oLIBRO_IVA_VENTAS.NOMBRE_LIBRO_IVA_VENTAS_RESUMIDO_POR_LETRA_PDF(Me.txtPeriodo.Text) & vbNewLine)

        DestinationOptions.DiskFileName = PathArchivos & "\" & oLIBRO_IVA_VENTAS.NOMBRE_LIBRO_IVA_VENTAS_RESUMIDO_POR_PUNTO_VENTA_PDF(Me.txtPeriodo.Text)
        With CType(crReportResPorPtoVta, CrystalDecisions.CrystalReports.Engine.ReportDocument).ExportOptions
            .ExportDestinationType = CrystalDecisions.Shared.ExportDestinationType.DiskFile
            .ExportFormatType = CrystalDecisions.Shared.ExportFormatType.PortableDocFormat
            .DestinationOptions = DestinationOptions
            .FormatOptions = FormatOptions
        End With
        Try
            CType(crReportResPorPtoVta, CrystalDecisions.CrystalReports.Engine.ReportDocument).Export()
        Catch ex As Exception
            oMessageBox.MostrarExepcion("No se pudo generar el archivo Libro IVA resumido.", "EnviarEnFormatoPDF en Listados_movimientos_ventas_libro_iva.", ex, "")
            Return False
        End Try
        ReDim Preserve Attachments(Attachments.Length)
        Attachments(Attachments.Length - 1) = DestinationOptions.DiskFileName
        sbResultados.Append("Libro IVA Ventas Resumido: " & oLIBRO_IVA_VENTAS.NOMBRE_LIBRO_IVA_VENTAS_RESUMIDO_POR_PUNTO_VENTA_PDF(Me.txtPeriodo.Text) & vbNewLine)

        System.Windows.Forms.Application.DoEvents()
        If Me.ToolStrip1.Visible = True Then Return False

        'el excel ventas
        FendeZa.oExportaDataTableExcel.Exportar(oLIBRO_IVA_VENTAS.CREAR_DATASET_LIBRO_IVA_VENTAS(txtPeriodo.Text).LIBRO_IVA, PathArchivos & "\" & oLIBRO_IVA_VENTAS.NOMBRE_LIBRO_IVA_VENTAS_XLSX(Me.txtPeriodo.Text), False, "LIBRO IVA VENTAS " & Me.txtPeriodo.Text, "", True, "")
        ' The Excel export builds the sales dataset again with CREAR_DATASET_LIBRO_IVA_VENTAS and
        ' writes its LIBRO_IVA table. The attachment path repeats the same name function, so it
        ' matches the written file.
        ReDim Preserve Attachments(Attachments.Length)
        Attachments(Attachments.Length - 1) = PathArchivos & "\" & oLIBRO_IVA_VENTAS.NOMBRE_LIBRO_IVA_VENTAS_XLSX(Me.txtPeriodo.Text)
        sbResultados.Append("Libro IVA Ventas formato Excel: " & oLIBRO_IVA_VENTAS.NOMBRE_LIBRO_IVA_VENTAS_XLSX(Me.txtPeriodo.Text) & vbNewLine)

        System.Windows.Forms.Application.DoEvents()
        If Me.ToolStrip1.Visible = True Then Return False

        'COMPRAS
        Dim dsListados_movimientos_compras_libroIVA As DataSetListados_movimientos_compras_libroIVA = oLIBRO_IVA_COMPRAS.CREAR_DATASET_LIBRO_IVA_COMPRAS(txtPeriodo.Text)
        ' The purchases dataset is built once and shared by the detailed report and the Excel
        ' export below, so both use the same rows.
        Dim crReportLibroDetallado As crListados_movimientos_compras_libro_iva = oLIBRO_IVA_COMPRAS.CREATE_REPORT_LIBRO_IVA_COMPRAS_DETALLADO(dsListados_movimientos_compras_libroIVA, Me.txtPeriodo.Text, True, 1)
        Dim crReportLibroResumido As crListados_movimientos_compras_libro_iva_resumen = oLIBRO_IVA_COMPRAS.CREATE_REPORT_LIBRO_IVA_COMPRAS_RESUMIDO(Me.txtPeriodo.Text, True)

        ' The sales reports keep a reference to this same DestinationOptions object. Reassigning
        ' DiskFileName here does not affect them because their exports have already run.
        DestinationOptions.DiskFileName = PathArchivos & "\" & oLIBRO_IVA_COMPRAS.NOMBRE_LIBRO_IVA_COMPRAS_DETALLADO_PDF(Me.txtPeriodo.Text)
        With crReportLibroDetallado.ExportOptions
            .ExportDestinationType = CrystalDecisions.Shared.ExportDestinationType.DiskFile
            .ExportFormatType = CrystalDecisions.Shared.ExportFormatType.PortableDocFormat
            .DestinationOptions = DestinationOptions
            .FormatOptions = FormatOptions
        End With
        Try
            crReportLibroDetallado.Export()
        Catch ex As Exception
            oMessageBox.MostrarExepcion("No se pudo generar el archivo Libro IVA compras detallado.", "EnviarEnFormatoPDF en Listados_movimientos_ventas_libro_iva.", ex, "")
            Return False
        End Try
        ReDim Preserve Attachments(Attachments.Length)
        Attachments(Attachments.Length - 1) = DestinationOptions.DiskFileName
        ' The purchases group records its files in the same order as the sales group: detailed
        ' PDF, summary PDF, then Excel.
        sbResultados.Append("Libro IVA Compras Detallado: " & oLIBRO_IVA_COMPRAS.NOMBRE_LIBRO_IVA_COMPRAS_DETALLADO_PDF(Me.txtPeriodo.Text) & vbNewLine)
        System.Windows.Forms.Application.DoEvents()
        If Me.ToolStrip1.Visible = True Then Return False

        DestinationOptions.DiskFileName = PathArchivos & "\" & oLIBRO_IVA_COMPRAS.NOMBRE_LIBRO_IVA_COMPRAS_RESUMIDO_PDF(Me.txtPeriodo.Text)
        With crReportLibroResumido.ExportOptions
            .ExportDestinationType = CrystalDecisions.Shared.ExportDestinationType.DiskFile
            .ExportFormatType = CrystalDecisions.Shared.ExportFormatType.PortableDocFormat
            .DestinationOptions = DestinationOptions
            .FormatOptions = FormatOptions
        End With
        Try
            crReportLibroResumido.Export()
        Catch ex As Exception
            oMessageBox.MostrarExepcion("No se pudo generar el archivo Libro IVA compras resumido.", "EnviarEnFormatoPDF en Listados_movimientos_ventas_libro_iva.", ex, "")
            Return False
        End Try
        ReDim Preserve Attachments(Attachments.Length)
        Attachments(Attachments.Length - 1) = DestinationOptions.DiskFileName
        sbResultados.Append("Libro IVA Compras Resumido: " & oLIBRO_IVA_COMPRAS.NOMBRE_LIBRO_IVA_COMPRAS_RESUMIDO_PDF(Me.txtPeriodo.Text) & vbNewLine)
        System.Windows.Forms.Application.DoEvents()
        If Me.ToolStrip1.Visible = True Then Return False

        'el excel compras
        FendeZa.oExportaDataTableExcel.Exportar(dsListados_movimientos_compras_libroIVA.LIBRO_IVA, PathArchivos & "\" & oLIBRO_IVA_COMPRAS.NOMBRE_LIBRO_IVA_COMPRAS_XLSX(Me.txtPeriodo.Text), False, "LIBRO IVA COMPRAS " & Me.txtPeriodo.Text, "", True, "")
        ReDim Preserve Attachments(Attachments.Length)
        Attachments(Attachments.Length - 1) = PathArchivos & "\" & oLIBRO_IVA_COMPRAS.NOMBRE_LIBRO_IVA_COMPRAS_XLSX(Me.txtPeriodo.Text)
        sbResultados.Append("Libro IVA Compras formato Excel: " & oLIBRO_IVA_COMPRAS.NOMBRE_LIBRO_IVA_COMPRAS_XLSX(Me.txtPeriodo.Text) & vbNewLine)
        System.Windows.Forms.Application.DoEvents()
        If Me.ToolStrip1.Visible = True Then Return False

        ' Runs the F2002 calculation with the form's progress reporter and token. A False result
        ' ends the run with no message from this method, and the F2002 report is created only
        ' after the calculation returned True.
        If Not oDDJJF2002.CALCULOS_F2002(Me.txtPeriodo.Text, progreso, cancelarTokenSource.Token) Then
            Return False
        End If

        Dim crReport2002 As CrystalDecisions.CrystalReports.Engine.ReportDocument = oDDJJF2002.CREATE_REPORT_2002_PDF(Me.txtPeriodo.Text)

        DestinationOptions.DiskFileName = PathArchivos & "\" & oDDJJF2002.NOMBRE_ARCHIVO2002_PDF(Me.txtPeriodo.Text)
        With crReport2002.ExportOptions
            .ExportDestinationType = CrystalDecisions.Shared.ExportDestinationType.DiskFile
            .ExportFormatType = CrystalDecisions.Shared.ExportFormatType.PortableDocFormat
            .DestinationOptions = DestinationOptions
            .FormatOptions = FormatOptions
        End With
        Try
            crReport2002.Export()
        Catch ex As Exception
            oMessageBox.MostrarExepcion("No se pudo generar el archivo Libro IVA detallado.", "EnviarEnFormatoPDF en Listados_movimientos_ventas_libro_iva.", ex, "")
            Return False
        End Try
        ReDim Preserve Attachments(Attachments.Length)
        ' Here the attachment path is rebuilt from NOMBRE_ARCHIVO2002_PDF instead of being read
        ' from DiskFileName. Both give the path that was just exported.
        Attachments(Attachments.Length - 1) = PathArchivos & "\" & oDDJJF2002.NOMBRE_ARCHIVO2002_PDF(Me.txtPeriodo.Text)
        sbResultados.Append("Informe para DDJJ de IVA F2002: " & oDDJJF2002.NOMBRE_ARCHIVO2002_PDF(Me.txtPeriodo.Text) & vbNewLine)

        System.Windows.Forms.Application.DoEvents()
        If Me.ToolStrip1.Visible = True Then Return False

        'Percepciones de IVA sufridas
        '---------------------------------------------------------------------------------------
        Try
            ' This whole section is inside one Try that covers the read, the TXT export and the
            ' bookkeeping, so any failure shows one message and returns False. With no rows
            ' nothing is written or attached.
            Dim dtPercepcionesSufridas As DataTable = oDDJJF2002.DATATABLE_PERCEPCIONES_SUFRIDAS(Me.txtPeriodo.Text)
            If dtPercepcionesSufridas.Rows.Count > 0 Then
                ' The rows read above are handed to the export, so the TXT holds exactly the rows
                ' that were counted.
                oDDJJF2002.EXPORTAR_PERCEPCIONES_SUFRIDAS_TXT_PARA_F2002(dtPercepcionesSufridas, PathArchivos & "\" & oDDJJF2002.NOMBRE_ARCHIVO_PERCEPCIONES_SUFRIDAS_TXT(Me.txtPeriodo.Text))
                ReDim Preserve Attachments(Attachments.Length)
                Attachments(Attachments.Length - 1) = PathArchivos & "\" & oDDJJF2002.NOMBRE_ARCHIVO_PERCEPCIONES_SUFRIDAS_TXT(Me.txtPeriodo.Text)
                sbResultados.Append("Archivo de percepciones de IVA sufridas: " & oDDJJF2002.NOMBRE_ARCHIVO_PERCEPCIONES_SUFRIDAS_TXT(Me.txtPeriodo.Text) & vbNewLine)
            End If
        Catch ex As Exception
            Fenix_Mensajes_Pantalla.oMessageBox.MostrarExepcion("Fallo al generar y exportar el Archivo de percepciones de IVA sufridas.", "LISTADOS > Mi estudio contable", ex, Nothing)
            Return False
        End Try
        ' Two blank lines close the VAT group in sbResultados, separating it from the next group's
        ' lines.
        sbResultados.Append(vbNewLine & vbNewLine)
        Return True

    End Function

    ''' <summary>
    ''' Exports the gross income settlement as detailed and summary PDFs. It then exports the
    ''' perceptions practised and the withholdings practised as agent, each as TXT plus PDF, with
    ''' withholdings handled once per regime code. Finally it exports the perceptions and
    ''' withholdings suffered, taken from the local source or the multilateral agreement source
    ''' according to the CUIT's regime.
    ''' </summary>
    Private Function GuardarArchivosIngresosBrutos() As Boolean

        ' Returned at the end; every failure returns False directly instead of setting this.
        Dim lOk As Boolean = True

        ' Año and Mes are parsed once and passed to most report builders and to the withholdings
        ' name functions. The other file name functions parse the same period text again.
        Dim Año As Short = GetAnioPeriodo(txtPeriodo.Text)
        Dim Mes As Short = GetMesPeriodo(txtPeriodo.Text)

        'Armo e imprimo el reporte DETALLADO
        Dim crReporteDetallado As CrystalDecisions.CrystalReports.Engine.ReportDocument = oDDJJIIBB.CREATE_REPORT_IIBB_DETALLADO(Año, Mes)

        Dim DestinationOptions As New CrystalDecisions.Shared.DiskFileDestinationOptions()
        Dim FormatOptions As New CrystalDecisions.Shared.PdfRtfWordFormatOptions

        DestinationOptions.DiskFileName = PathArchivos & "\" & oDDJJIIBB.NOMBRE_ARCHIVO_REPORTE_DETALLADO_PDF(GetAnioPeriodo(Me.txtPeriodo.Text), GetMesPeriodo(Me.txtPeriodo.Text))
        With crReporteDetallado.ExportOptions
            .ExportDestinationType = CrystalDecisions.Shared.ExportDestinationType.DiskFile
            .ExportFormatType = CrystalDecisions.Shared.ExportFormatType.PortableDocFormat
            .DestinationOptions = DestinationOptions
            .FormatOptions = FormatOptions
        End With
        Try
            crReporteDetallado.Export()
        Catch ex As Exception
            oMessageBox.MostrarExepcion("No se pudo generar el archivo PDF detallado.", "EnviarMail en ListadosMovimientosDDJJ_IIBB_facturacion.", ex, "")
            Return False
        End Try
        ReDim Preserve Attachments(Attachments.Length)
        Attachments(Attachments.Length - 1) = PathArchivos & "\" & oDDJJIIBB.NOMBRE_ARCHIVO_REPORTE_DETALLADO_PDF(GetAnioPeriodo(Me.txtPeriodo.Text), GetMesPeriodo(Me.txtPeriodo.Text))
        sbResultados.Append("Liquidacion de IIBB Detallado : " & oDDJJIIBB.NOMBRE_ARCHIVO_REPORTE_DETALLADO_PDF(GetAnioPeriodo(Me.txtPeriodo.Text), GetMesPeriodo(Me.txtPeriodo.Text)) & vbNewLine)

        'armo e imprimo el reporte RESUMIDO
        Dim crReporteResumido As CrystalDecisions.CrystalReports.Engine.ReportDocument = oDDJJIIBB.CREATE_REPORT_IIBB_RESUMIDO(Año, Mes)
        ' The summary export reuses DestinationOptions, and DiskFileName is reassigned first so
        ' the detailed PDF is not overwritten.
        DestinationOptions.DiskFileName = PathArchivos & "\" & oDDJJIIBB.NOMBRE_ARCHIVO_REPORTE_RESUMIDO_PDF(GetAnioPeriodo(Me.txtPeriodo.Text), GetMesPeriodo(Me.txtPeriodo.Text))
        With crReporteResumido.ExportOptions
            .ExportDestinationType = CrystalDecisions.Shared.ExportDestinationType.DiskFile
            .ExportFormatType = CrystalDecisions.Shared.ExportFormatType.PortableDocFormat
            .DestinationOptions = DestinationOptions
            .FormatOptions = FormatOptions
        End With
        Try
            crReporteResumido.Export()
        Catch ex As Exception
            oMessageBox.MostrarExepcion("No se pudo generar el archivo PDF detallado.", "EnviarMail en ListadosMovimientosDDJJ_IIBB_facturacion.", ex, "")
            Return False
        End Try
        ReDim Preserve Attachments(Attachments.Length)
        Attachments(Attachments.Length - 1) = PathArchivos & "\" & oDDJJIIBB.NOMBRE_ARCHIVO_REPORTE_RESUMIDO_PDF(GetAnioPeriodo(Me.txtPeriodo.Text), GetMesPeriodo(Me.txtPeriodo.Text))
        sbResultados.Append("Liquidacion de IIBB Resumido : " & oDDJJIIBB.NOMBRE_ARCHIVO_REPORTE_RESUMIDO_PDF(GetAnioPeriodo(Me.txtPeriodo.Text), GetMesPeriodo(Me.txtPeriodo.Text)) & vbNewLine)

        'Percepciones de IIBB practicadas
        '---------------------------------------------------------------------------------------
        Dim tablaPercepciones As DataTable = oDDJJ_AGENTES_IIBB_PERCEPCIONES.TABLA_PERCEPCIONES_PRACTICADAS(GetAnioPeriodo(Me.txtPeriodo.Text), GetMesPeriodo(Me.txtPeriodo.Text))
        ' When rows exist, the TXT is written and recorded before the PDF is built. If the PDF
        ' then fails, False is returned with the TXT already written and attached.
        If tablaPercepciones.Rows.Count > 0 Then
            ' GetPeriodoYYYYMM gives the TXT export the period in year-month form, alongside the
            ' file name built from year and month.
            oDDJJ_AGENTES_IIBB_PERCEPCIONES.EXPORTAR_ARCHIVO_PERCEPCIONES_PRACTICADAS_MISIONES_TXT(tablaPercepciones, PathArchivos & "\" & oDDJJ_AGENTES_IIBB_PERCEPCIONES.NOMBRE_ARCHIVO_PERCEPCIONES_PRACTICADAS_TXT(GetAnioPeriodo(Me.txtPeriodo.Text), GetMesPeriodo(Me.txtPeriodo.Text)), GetPeriodoYYYYMM(Me.txtPeriodo.Text))
            ReDim Preserve Attachments(Attachments.Length)
            Attachments(Attachments.Length - 1) = PathArchivos & "\" & oDDJJ_AGENTES_IIBB_PERCEPCIONES.NOMBRE_ARCHIVO_PERCEPCIONES_PRACTICADAS_TXT(GetAnioPeriodo(Me.txtPeriodo.Text), GetMesPeriodo(Me.txtPeriodo.Text))
            sbResultados.Append("Archivo TXT de percepciones de IIBB practicadas : " & oDDJJ_AGENTES_IIBB_PERCEPCIONES.NOMBRE_ARCHIVO_PERCEPCIONES_PRACTICADAS_TXT(GetAnioPeriodo(Me.txtPeriodo.Text), GetMesPeriodo(Me.txtPeriodo.Text)) & vbNewLine)
            Dim crReportPercepciones As CrystalDecisions.CrystalReports.Engine.ReportDocument = oDDJJ_AGENTES_IIBB_PERCEPCIONES.CREATE_REPORT_PERCEPCIONES_PRACTICADAS(GetAnioPeriodo(Me.txtPeriodo.Text), GetMesPeriodo(Me.txtPeriodo.Text))
            DestinationOptions.DiskFileName = PathArchivos & "\" & oDDJJ_AGENTES_IIBB_PERCEPCIONES.NOMBRE_ARCHIVO_REPORTE_PERCEPCIONES_PRACTICADAS_PDF(GetAnioPeriodo(Me.txtPeriodo.Text), GetMesPeriodo(Me.txtPeriodo.Text))
            With crReportPercepciones.ExportOptions
                .ExportDestinationType = CrystalDecisions.Shared.ExportDestinationType.DiskFile
                .ExportFormatType = CrystalDecisions.Shared.ExportFormatType.PortableDocFormat
                .DestinationOptions = DestinationOptions
                .FormatOptions = FormatOptions
            End With
            Try
                crReportPercepciones.Export()
            Catch ex As Exception
                oMessageBox.MostrarExepcion("No se pudo generar el archivo PDF detallado.", "EnviarMail en ListadosMovimientosDDJJ_IIBB_facturacion.", ex, "")
                Return False
            End Try
            ReDim Preserve Attachments(Attachments.Length)
            Attachments(Attachments.Length - 1) = PathArchivos & "\" & oDDJJ_AGENTES_IIBB_PERCEPCIONES.NOMBRE_ARCHIVO_REPORTE_PERCEPCIONES_PRACTICADAS_PDF(GetAnioPeriodo(Me.txtPeriodo.Text), GetMesPeriodo(Me.txtPeriodo.Text))
            sbResultados.Append("Informe de percepciones de IIBB practicadas : " & oDDJJ_AGENTES_IIBB_PERCEPCIONES.NOMBRE_ARCHIVO_REPORTE_PERCEPCIONES_PRACTICADAS_PDF(GetAnioPeriodo(Me.txtPeriodo.Text), GetMesPeriodo(Me.txtPeriodo.Text)) & vbNewLine)
        End If
        System.Windows.Forms.Application.DoEvents()
        If Me.ToolStrip1.Visible = True Then Return False

        'Retenciones de IIBB practicadas
        '---------------------------------------------------------------------------------------
        Dim tablaCodigos As DataTable = oDDJJ_AGENTES_IIBB_RETENCIONES.SELECT_TABLA_CODIGOS_REGIMEN_RETENCION_PRACTICADAS(Año, Mes)
        ' One pass per regime code that has withholdings in the period. Each TXT and PDF name is
        ' built with the code, so two codes with rows add four attachments.
        For Each drCodigo As DataRow In tablaCodigos.Rows
            ' CODIGO_REGIMEN is read as text; a DBNull value becomes an empty string through
            ' ToString.
            Dim CodigoRegimen As String = drCodigo.Item("CODIGO_REGIMEN").ToString
            Dim tablaRetenciones As DataTable = oDDJJ_AGENTES_IIBB_RETENCIONES.TABLA_RETENCIONES_PRACTICADAS(Año, Mes, CodigoRegimen)

            If tablaRetenciones.Rows.Count > 0 Then
                ' The TXT export receives only this code's rows, plus the period in year-month
                ' form.
                oDDJJ_AGENTES_IIBB_RETENCIONES.EXPORTAR_ARCHIVO_RETENCIONES_PRACTICADAS_MISIONES_TXT(tablaRetenciones, PathArchivos & "\" & oDDJJ_AGENTES_IIBB_RETENCIONES.NOMBRE_ARCHIVO_RETENCIONES_PRACTICADAS_TXT(Año, Mes, CodigoRegimen), GetPeriodoYYYYMM(Me.txtPeriodo.Text))
                ReDim Preserve Attachments(Attachments.Length)
                Attachments(Attachments.Length - 1) = PathArchivos & "\" & oDDJJ_AGENTES_IIBB_RETENCIONES.NOMBRE_ARCHIVO_RETENCIONES_PRACTICADAS_TXT(Año, Mes, CodigoRegimen)
                sbResultados.Append("Archivo de retenciones de IIBB practicadas : " & oDDJJ_AGENTES_IIBB_RETENCIONES.NOMBRE_ARCHIVO_RETENCIONES_PRACTICADAS_TXT(Año, Mes, CodigoRegimen) & vbNewLine)
                Dim crReporteRetenciones As CrystalDecisions.CrystalReports.Engine.ReportDocument = oDDJJ_AGENTES_IIBB_RETENCIONES.CREATE_REPORT_RETENCIONES_PRACTICADAS(Año, Mes, CodigoRegimen)
                DestinationOptions.DiskFileName = PathArchivos & "\" & oDDJJ_AGENTES_IIBB_RETENCIONES.NOMBRE_ARCHIVO_REPORTE_RETENCIONES_PRACTICADAS_PDF(Año, Mes, CodigoRegimen)
                With crReporteRetenciones.ExportOptions
                    .ExportDestinationType = CrystalDecisions.Shared.ExportDestinationType.DiskFile
                    .ExportFormatType = CrystalDecisions.Shared.ExportFormatType.PortableDocFormat
                    .DestinationOptions = DestinationOptions
                    .FormatOptions = FormatOptions
                End With
                Try
                    crReporteRetenciones.Export()
                Catch ex As Exception
                    oMessageBox.MostrarExepcion("No se pudo generar el archivo PDF detallado.", "EnviarMail en ListadosMovimientosDDJJ_IIBB_facturacion.", ex, "")
                    Return False
                End Try
                ReDim Preserve Attachments(Attachments.Length)
                Attachments(Attachments.Length - 1) = PathArchivos & "\" & oDDJJ_AGENTES_IIBB_RETENCIONES.NOMBRE_ARCHIVO_REPORTE_RETENCIONES_PRACTICADAS_PDF(Año, Mes, CodigoRegimen)
                sbResultados.Append("Informe de retenciones de IIBB practicadas : " & oDDJJ_AGENTES_IIBB_RETENCIONES.NOMBRE_ARCHIVO_REPORTE_RETENCIONES_PRACTICADAS_PDF(Año, Mes, CodigoRegimen) & vbNewLine)
            End If
        Next
        System.Windows.Forms.Application.DoEvents()
        If Me.ToolStrip1.Visible = True Then Return False


        'Percepciones ret sufridas
        '---------------------------------------------------------------------------------------
        If oTABLA_CUITS.SELECT_TIPO_INGRESOS_BRUTOS(mDB.REGISTRO_CUIT) = Fenix_Datos_GT.mTiposGeneral.TiposRegimenIngresosBrutosENUM.IngresosBrutosMisiones Then
            'Territorio Misiones
            'Percepciones de IIBB sufridas
            Dim tablaPercepcionesSufridas As DataTable = oDDJJIIBB.PERCEPCIONES_SUFRIDAS(Año, Mes)
            ' Each suffered-perceptions and suffered-withholdings section writes the TXT first and
            ' then builds and exports the PDF. With no rows, neither file is produced.
            If tablaPercepcionesSufridas.Rows.Count > 0 Then
                'el archivo TXT
                oDDJJIIBB.EXPORTAR_PERCEPCIONES_SUFRIDAS_MISIONES_TXT(tablaPercepcionesSufridas, PathArchivos & "\" & oDDJJIIBB.NOMBRE_ARCHIVO_PERCEPCIONES_SUFRIDAS_TXT(GetAnioPeriodo(Me.txtPeriodo.Text), GetMesPeriodo(Me.txtPeriodo.Text)))
                ReDim Preserve Attachments(Attachments.Length)
                Attachments(Attachments.Length - 1) = PathArchivos & "\" & oDDJJIIBB.NOMBRE_ARCHIVO_PERCEPCIONES_SUFRIDAS_TXT(GetAnioPeriodo(Me.txtPeriodo.Text), GetMesPeriodo(Me.txtPeriodo.Text))
                sbResultados.Append("Archivo TXT de percepciones de IIBB sufridas : " & oDDJJIIBB.NOMBRE_ARCHIVO_PERCEPCIONES_SUFRIDAS_TXT(GetAnioPeriodo(Me.txtPeriodo.Text), GetMesPeriodo(Me.txtPeriodo.Text)) & vbNewLine)
                'el reporte PDF
                Dim crReportPercepcionesSufridas As CrystalDecisions.CrystalReports.Engine.ReportDocument = oDDJJIIBB.CREATE_REPORT_PERCEPCIONES_SUFRIDAS(Año, Mes)
                DestinationOptions.DiskFileName = PathArchivos & "\" & oDDJJIIBB.NOMBRE_ARCHIVO_REPORTE_PERCEPCIONES_SUFRIDAS_PDF(GetAnioPeriodo(Me.txtPeriodo.Text), GetMesPeriodo(Me.txtPeriodo.Text))
                With crReportPercepcionesSufridas.ExportOptions
                    .ExportDestinationType = CrystalDecisions.Shared.ExportDestinationType.DiskFile
                    .ExportFormatType = CrystalDecisions.Shared.ExportFormatType.PortableDocFormat
                    .DestinationOptions = DestinationOptions
                    .FormatOptions = FormatOptions
                End With
                Try
                    crReportPercepcionesSufridas.Export()
                Catch ex As Exception
                    oMessageBox.MostrarExepcion("No se pudo generar el archivo PDF detallado.", "EnviarMail en ListadosMovimientosDDJJ_IIBB_facturacion.", ex, "")
                    Return False
                End Try
                ReDim Preserve Attachments(Attachments.Length)
                Attachments(Attachments.Length - 1) = PathArchivos & "\" & oDDJJIIBB.NOMBRE_ARCHIVO_REPORTE_PERCEPCIONES_SUFRIDAS_PDF(GetAnioPeriodo(Me.txtPeriodo.Text), GetMesPeriodo(Me.txtPeriodo.Text))
                sbResultados.Append("Listado de percepciones de IIBB sufridas : " & oDDJJIIBB.NOMBRE_ARCHIVO_REPORTE_PERCEPCIONES_SUFRIDAS_PDF(GetAnioPeriodo(Me.txtPeriodo.Text), GetMesPeriodo(Me.txtPeriodo.Text)) & vbNewLine)
            End If
            System.Windows.Forms.Application.DoEvents()
            If Me.ToolStrip1.Visible = True Then Return False

            'Retenciones de IIBB sufridas
            Dim tablaRetencionesSufridas As DataTable = oDDJJIIBB.RETENCIONES_SUFRIDAS(Año, Mes)
            ' The cancel check above runs even when no perceptions were found, so cancelling
            ' between sections is honoured either way.
            If tablaRetencionesSufridas.Rows.Count > 0 Then
                'el archivo TXT
                oDDJJIIBB.EXPORTAR_ARCHIVO_RETENCIONES_SUFRIDAS_MISIONES_TXT(tablaRetencionesSufridas, PathArchivos & "\" & oDDJJIIBB.NOMBRE_ARCHIVO_RETENCIONES_SUFRIDAS_TXT(GetAnioPeriodo(Me.txtPeriodo.Text), GetMesPeriodo(Me.txtPeriodo.Text)))
                ReDim Preserve Attachments(Attachments.Length)
                Attachments(Attachments.Length - 1) = PathArchivos & "\" & oDDJJIIBB.NOMBRE_ARCHIVO_RETENCIONES_SUFRIDAS_TXT(GetAnioPeriodo(Me.txtPeriodo.Text), GetMesPeriodo(Me.txtPeriodo.Text))
                sbResultados.Append("Archivo de retenciones de IIBB sufridas : " & oDDJJIIBB.NOMBRE_ARCHIVO_RETENCIONES_SUFRIDAS_TXT(GetAnioPeriodo(Me.txtPeriodo.Text), GetMesPeriodo(Me.txtPeriodo.Text)) & vbNewLine)
                'el reporte PDF
                Dim crReportRetencionesSufridas As CrystalDecisions.CrystalReports.Engine.ReportDocument = oDDJJIIBB.CREATE_REPORT_RETENCIONES_SUFRIDAS(GetAnioPeriodo(Me.txtPeriodo.Text), GetMesPeriodo(Me.txtPeriodo.Text))
                DestinationOptions.DiskFileName = PathArchivos & "\" & oDDJJIIBB.NOMBRE_ARCHIVO_REPORTE_RETENCIONES_SUFRIDAS_PDF(GetAnioPeriodo(Me.txtPeriodo.Text), GetMesPeriodo(Me.txtPeriodo.Text))
                With crReportRetencionesSufridas.ExportOptions
                    .ExportDestinationType = CrystalDecisions.Shared.ExportDestinationType.DiskFile
                    .ExportFormatType = CrystalDecisions.Shared.ExportFormatType.PortableDocFormat
                    .DestinationOptions = DestinationOptions
                    .FormatOptions = FormatOptions
                End With
                Try
                    crReportRetencionesSufridas.Export()
                Catch ex As Exception
                    oMessageBox.MostrarExepcion("No se pudo generar el archivo PDF detallado.", "EnviarMail en ListadosMovimientosDDJJ_IIBB_facturacion.", ex, "")
                    Return False
                End Try
                ReDim Preserve Attachments(Attachments.Length)
                Attachments(Attachments.Length - 1) = PathArchivos & "\" & oDDJJIIBB.NOMBRE_ARCHIVO_REPORTE_RETENCIONES_SUFRIDAS_PDF(GetAnioPeriodo(Me.txtPeriodo.Text), GetMesPeriodo(Me.txtPeriodo.Text))
                sbResultados.Append("Informe de retenciones de IIBB sufridas : " & oDDJJIIBB.NOMBRE_ARCHIVO_REPORTE_RETENCIONES_SUFRIDAS_PDF(GetAnioPeriodo(Me.txtPeriodo.Text), GetMesPeriodo(Me.txtPeriodo.Text)) & vbNewLine)
            End If
        Else
            'Convenio multilateral
            Dim tablaPercepcionesSufridas As DataTable = oDDJJ_CM.SELECT_PERCEPCIONES(GetAnioPeriodo(Me.txtPeriodo.Text), GetMesPeriodo(Me.txtPeriodo.Text))
            ' Same TXT-then-PDF pattern as the local branch, with the data and file names coming
            ' from oDDJJ_CM.
            If tablaPercepcionesSufridas.Rows.Count > 0 Then
                'el archivo TXT
                oDDJJ_CM.EXPORTAR_PERCEPCIONES_SUFRIDAS_TXT(tablaPercepcionesSufridas, PathArchivos & "\" & oDDJJ_CM.NOMBRE_ARCHIVO_PERCEPCIONES_SUFRIDAS_TXT(GetAnioPeriodo(Me.txtPeriodo.Text), GetMesPeriodo(Me.txtPeriodo.Text)))
                ReDim Preserve Attachments(Attachments.Length)
                Attachments(Attachments.Length - 1) = PathArchivos & "\" & oDDJJ_CM.NOMBRE_ARCHIVO_PERCEPCIONES_SUFRIDAS_TXT(GetAnioPeriodo(Me.txtPeriodo.Text), GetMesPeriodo(Me.txtPeriodo.Text))
                sbResultados.Append("Archivo TXT de percepciones de IIBB sufridas : " & oDDJJ_CM.NOMBRE_ARCHIVO_PERCEPCIONES_SUFRIDAS_TXT(GetAnioPeriodo(Me.txtPeriodo.Text), GetMesPeriodo(Me.txtPeriodo.Text)) & vbNewLine)
                'el reporte PDF
                Dim crReportPercepcionesSufridas As CrystalDecisions.CrystalReports.Engine.ReportDocument = oDDJJ_CM.CREATE_REPORT_PERCEPCIONES_SUFRIDAS(GetAnioPeriodo(Me.txtPeriodo.Text), GetMesPeriodo(Me.txtPeriodo.Text))
                DestinationOptions.DiskFileName = PathArchivos & "\" & oDDJJ_CM.NOMBRE_ARCHIVO_PERCEPCIONES_SUFRIDAS_PDF(GetAnioPeriodo(Me.txtPeriodo.Text), GetMesPeriodo(Me.txtPeriodo.Text))
                With crReportPercepcionesSufridas.ExportOptions
                    .ExportDestinationType = CrystalDecisions.Shared.ExportDestinationType.DiskFile
                    .ExportFormatType = CrystalDecisions.Shared.ExportFormatType.PortableDocFormat
                    .DestinationOptions = DestinationOptions
                    .FormatOptions = FormatOptions
                End With
                Try
                    crReportPercepcionesSufridas.Export()
                Catch ex As Exception
                    oMessageBox.MostrarExepcion("No se pudo generar el archivo PDF detallado.", "EnviarMail en ListadosMovimientosDDJJ_IIBB_facturacion.", ex, "")
                    Return False
                End Try
                ReDim Preserve Attachments(Attachments.Length)
                Attachments(Attachments.Length - 1) = PathArchivos & "\" & oDDJJ_CM.NOMBRE_ARCHIVO_PERCEPCIONES_SUFRIDAS_PDF(GetAnioPeriodo(Me.txtPeriodo.Text), GetMesPeriodo(Me.txtPeriodo.Text))
                sbResultados.Append("Listado de percepciones de IIBB sufridas : " & oDDJJ_CM.NOMBRE_ARCHIVO_PERCEPCIONES_SUFRIDAS_PDF(GetAnioPeriodo(Me.txtPeriodo.Text), GetMesPeriodo(Me.txtPeriodo.Text)) & vbNewLine)
            End If
            System.Windows.Forms.Application.DoEvents()
            If Me.ToolStrip1.Visible = True Then Return False

            'Retenciones de IIBB sufridas
            Dim tablaRetencionesSufridas As DataTable = oDDJJ_CM.SELECT_RETENCIONES(GetAnioPeriodo(Me.txtPeriodo.Text), GetMesPeriodo(Me.txtPeriodo.Text))
            ' Withholdings follow the perceptions here too, with a cancel check between the two
            ' sections.
            If tablaRetencionesSufridas.Rows.Count > 0 Then
                'el archivo TXT
                oDDJJ_CM.EXPORTAR_RETENCIONES_SUFRIDAS_TXT(tablaRetencionesSufridas, PathArchivos & "\" & oDDJJ_CM.NOMBRE_ARCHIVO_RETENCIONES_SUFRIDAS_TXT(GetAnioPeriodo(Me.txtPeriodo.Text), GetMesPeriodo(Me.txtPeriodo.Text)))
                ReDim Preserve Attachments(Attachments.Length)
                Attachments(Attachments.Length - 1) = PathArchivos & "\" & oDDJJ_CM.NOMBRE_ARCHIVO_RETENCIONES_SUFRIDAS_TXT(GetAnioPeriodo(Me.txtPeriodo.Text), GetMesPeriodo(Me.txtPeriodo.Text))
                sbResultados.Append("Archivo de retenciones de IIBB sufridas : " & oDDJJ_CM.NOMBRE_ARCHIVO_RETENCIONES_SUFRIDAS_TXT(GetAnioPeriodo(Me.txtPeriodo.Text), GetMesPeriodo(Me.txtPeriodo.Text)) & vbNewLine)
                'el reporte PDF
                Dim crReportRetencionesSufridas As CrystalDecisions.CrystalReports.Engine.ReportDocument = oDDJJ_CM.CREATE_REPORT_RETENCIONES_SUFRIDAS(GetAnioPeriodo(Me.txtPeriodo.Text), GetMesPeriodo(Me.txtPeriodo.Text))
                DestinationOptions.DiskFileName = PathArchivos & "\" & oDDJJ_CM.NOMBRE_ARCHIVO_RETENCIONES_SUFRIDAS_PDF(GetAnioPeriodo(Me.txtPeriodo.Text), GetMesPeriodo(Me.txtPeriodo.Text))
                With crReportRetencionesSufridas.ExportOptions
                    .ExportDestinationType = CrystalDecisions.Shared.ExportDestinationType.DiskFile
                    .ExportFormatType = CrystalDecisions.Shared.ExportFormatType.PortableDocFormat
                    .DestinationOptions = DestinationOptions
                    .FormatOptions = FormatOptions
                End With
                Try
                    crReportRetencionesSufridas.Export()
                Catch ex As Exception
                    oMessageBox.MostrarExepcion("No se pudo generar el archivo PDF detallado.", "EnviarMail en ListadosMovimientosDDJJ_IIBB_facturacion.", ex, "")
                    Return False
                End Try
                ReDim Preserve Attachments(Attachments.Length)
                Attachments(Attachments.Length - 1) = PathArchivos & "\" & oDDJJ_CM.NOMBRE_ARCHIVO_RETENCIONES_SUFRIDAS_PDF(GetAnioPeriodo(Me.txtPeriodo.Text), GetMesPeriodo(Me.txtPeriodo.Text))
                sbResultados.Append("Informe de retenciones de IIBB sufridas : " & oDDJJ_CM.NOMBRE_ARCHIVO_RETENCIONES_SUFRIDAS_PDF(GetAnioPeriodo(Me.txtPeriodo.Text), GetMesPeriodo(Me.txtPeriodo.Text)) & vbNewLine)
            End If
        End If

        ' Two blank lines close the gross income group in sbResultados. No cancel check follows
        ' here because GenerarArchivos performs it.
        sbResultados.Append(vbNewLine & vbNewLine)

        Return lOk

    End Function

    ''' <summary>
    ''' Writes the information regime TXT files for the period directly into PathArchivos and then
    ''' attaches whichever of the four expected files exist. It reports no failure to its caller.
    ''' </summary>
    Private Sub GuardarArchivosRegimenInformativo()
        'TXT
        oDDJJRG3685.GRABAR_ARCHIVOS_TXT(GetAnioPeriodo(Me.txtPeriodo.Text), GetMesPeriodo(Me.txtPeriodo.Text), PathArchivos)
        ' This line is appended whether or not any TXT file was produced.
        sbResultados.Append("Archivos TXT régimen informativo de compras y ventas" & vbNewLine)
        'agrego al array Attachments si los archivos que tiene que adjuntar
        If IO.File.Exists(PathArchivos & "\" & oDDJJRG3685.NOMBRE_ARCHIVO_VENTAS_CBTE) Then
            ReDim Preserve Attachments(Attachments.Length)
            Attachments(Attachments.Length - 1) = PathArchivos & "\" & oDDJJRG3685.NOMBRE_ARCHIVO_VENTAS_CBTE
        End If
        If IO.File.Exists(PathArchivos & "\" & oDDJJRG3685.NOMBRE_ARCHIVO_VENTAS_ALICUOTAS) Then
            ReDim Preserve Attachments(Attachments.Length)
            Attachments(Attachments.Length - 1) = PathArchivos & "\" & oDDJJRG3685.NOMBRE_ARCHIVO_VENTAS_ALICUOTAS
        End If
        If IO.File.Exists(PathArchivos & "\" & oDDJJRG3685.NOMBRE_ARCHIVO_COMPRAS_CBTE) Then
            ReDim Preserve Attachments(Attachments.Length)
            Attachments(Attachments.Length - 1) = PathArchivos & "\" & oDDJJRG3685.NOMBRE_ARCHIVO_COMPRAS_CBTE
        End If
        If IO.File.Exists(PathArchivos & "\" & oDDJJRG3685.NOMBRE_ARCHIVO_COMPRAS_ALICUOTAS) Then
            ReDim Preserve Attachments(Attachments.Length)
            Attachments(Attachments.Length - 1) = PathArchivos & "\" & oDDJJRG3685.NOMBRE_ARCHIVO_COMPRAS_ALICUOTAS
        End If
        sbResultados.Append(vbNewLine & vbNewLine)
    End Sub

    Private Sub SalirToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalirToolStripButton.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Opens the user event viewer with the Consulta type, the type logged after a successful send.
    ''' The type is set before ShowDialog so the viewer has it when it opens.
    ''' </summary>
    Private Sub MailToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MailToolStripMenuItem1.Click
        With frmVisorEventosUsuario
            .PARAMETRO_TIPO_EVENTO_USUARIO = Fenix_Datos_GT.mTiposGeneral.TiposEventosUsuarioENUM.Consulta
            .ShowDialog()
            ' Disposing the default instance makes the next use of frmVisorEventosUsuario create a
            ' new form, so the parameter is set again on every click.
            .Dispose()
        End With
    End Sub
    ''' <summary>
    ''' Same as the Mail item, but with the Modificación type that the save-only path logs.
    ''' </summary>
    Private Sub GuardarTodoToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GuardarTodoToolStripMenuItem1.Click
        With frmVisorEventosUsuario
            .PARAMETRO_TIPO_EVENTO_USUARIO = Fenix_Datos_GT.mTiposGeneral.TiposEventosUsuarioENUM.Modificación
            .ShowDialog()
            .Dispose()
        End With
    End Sub
    ''' <summary>
    ''' Only swaps the toolstrips back. The running generator sees ToolStrip1 visible at its next
    ''' DoEvents check and returns False, and files already written stay in the folder and in
    ''' Attachments. This click is processed during a run only because the generators call DoEvents.
    ''' </summary>
    Private Sub CancelarToolStripButton1_Click(sender As Object, e As EventArgs) Handles CancelarToolStripButton1.Click
        Me.ToolStrip1.Visible = True
        Me.ToolStrip2.Visible = False
    End Sub
End Class

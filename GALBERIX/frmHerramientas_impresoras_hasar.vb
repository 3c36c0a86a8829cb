''' <summary>
''' Provides a Windows form for sending single commands to a fiscal printer through one
''' FiscalPrinterLib.HASAR driver object and showing what the printer answers. Most handlers follow
''' the same path: they clear the response table, show the progress window and disable the form,
''' then call one driver method. After that they call MostrarCamposResupuestas, which copies the
''' driver's numbered response fields into the grid through the BindingSource set up in the
''' constructor. The driver object lives as long as the form, so the port number stored by the
''' open-port handler is what later handlers such as autodetection use. Driver exceptions are caught
''' in each handler and shown through Fenix_Mensajes_Pantalla, and a success message appears only
''' when the call did not throw.
''' </summary>
Public Class frmHerramientas_impresoras_hasar

#Region "declaraciones"

    ''' <summary>
    ''' Created with the form and used by all handlers, so settings placed on it, such as Puerto,
    ''' carry over from one click to the next.
    ''' </summary>
    Dim pHasar As New FiscalPrinterLib.HASAR
    ''' <summary>
    ''' In-memory table of CAMPO and RESPUESTA rows filled by MostrarCamposResupuestas. The grid
    ''' shows it through a BindingSource, so clearing this table also empties the grid.
    ''' </summary>
    Dim dsRespuetas As New DataSetHerramientasImpresorasFiscales

#End Region

#Region "inicialiacion"

    Public Sub New()

        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().

        Dim bs As New BindingSource

        ' The BindingSource sits between the table and the grid, so rows added or cleared later
        ' show up without rebinding. Sorting on CAMPO orders the rows by that column whatever
        ' order they are added in.
        bs.DataSource = dsRespuetas.RESPUESTAS
        bs.Sort = "CAMPO"
        dg.DataSource = bs

    End Sub

#End Region

#Region "manejo de puerto"
    ''' <summary>
    ''' Abrir puerto de comunicaciones
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub AbrirPuertoToolStripButton1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles AbrirPuertoToolStripButton1.Click
        ' Cleared first so that no answer from an earlier command stays on screen while the port
        ' is being opened.
        dsRespuetas.RESPUESTAS.Clear()

        Dim puerto As String
        puerto = InputBox("Ingrese el número de puerto...", "ATENCION", "")
        ' An empty entry, including the empty string that InputBox returns on Cancel, ends the
        ' handler before Puerto is changed.
        If puerto = "" Then Exit Sub

        Try
            ' Parse throws on non-numeric input. The error is shown and the handler
            ' returns before any port is opened, leaving Puerto as it was.
            pHasar.Puerto = Integer.Parse(puerto)
        Catch ex As Exception
            Fenix_Mensajes_Pantalla.oMessageBox.MostrarError(ex.Message, "HERRAMIENTAS > IMPRESORA FISCAL HASAR", "", Nothing)
            Exit Sub
        End Try


        ' Only a non-empty entry reaches this point, so execution continues in the Else branch.
        If puerto = "" Then 'verificamos si se presiono cancelar
        Else

            ' The wait cursor, progress window and disabled form stop the user from starting
            ' another command while the driver call runs on the UI thread. All three are undone
            ' after the Try, whether or not the call failed.
            Me.Cursor = Cursors.WaitCursor
            frmVentanaImprimiendoIF.Show()
            frmVentanaImprimiendoIF.txtComentarios.Text = "Abriendo el puerto serie ..."
            Me.Enabled = False

            ' Records whether Comenzar succeeded, so the success message appears only after the
            ' form is re-enabled and the progress window is closed.
            Dim rta As Boolean = True
            Try
                ' Opens the port stored in Puerto just above. The response fields are read only
                ' when Comenzar does not throw.
                pHasar.Comenzar()
                MostrarCamposResupuestas()
            Catch ex As Exception
                Fenix_Mensajes_Pantalla.oMessageBox.MostrarExepcion(ex.Message, "Método Comenzar de driver fiscal.", ex, "Verifique las conexiones a la impresora.")
                rta = False
            End Try

            Me.Cursor = Cursors.Default
            Me.Enabled = True
            ' Disposing the default instance closes the progress window. The next Show in any
            ' handler then works on a new instance.
            frmVentanaImprimiendoIF.Dispose()

            If rta = True Then
                MessageBox.Show("Comando exitoso.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Here the success message is shown inside the Try, while the form is still disabled and the
    ''' progress window is still open, unlike the handlers that use a rta flag.
    ''' </summary>
    Private Sub CancelarTodoToolStripButton2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CancelarTodoToolStripButton2.Click
        dsRespuetas.RESPUESTAS.Clear()

        Me.Cursor = Cursors.WaitCursor
        frmVentanaImprimiendoIF.Show()
        frmVentanaImprimiendoIF.txtComentarios.Text = "Cancelando todo ..."
        Me.Enabled = False

        Try
            pHasar.TratarDeCancelarTodo()
            MostrarCamposResupuestas()
            MessageBox.Show("Comando exitoso.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
            Fenix_Mensajes_Pantalla.oMessageBox.MostrarExepcion(ex.Message, "Método TratarDeCancelarTodo de driver fiscal.", ex, "Verifique las conexiones a la impresora.")
        End Try

        Me.Cursor = Cursors.Default
        Me.Enabled = True
        frmVentanaImprimiendoIF.Dispose()
    End Sub

    ''' <summary>
    ''' No response fields are read after Finalizar, so the grid stays empty after the port is
    ''' closed.
    ''' </summary>
    Private Sub CerrarPuertoToolStripButton2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CerrarPuertoToolStripButton2.Click
        dsRespuetas.RESPUESTAS.Clear()

        Me.Cursor = Cursors.WaitCursor
        frmVentanaImprimiendoIF.Show()
        frmVentanaImprimiendoIF.txtComentarios.Text = "Cerrando el puerto serie ..."
        Me.Enabled = False

        Try
            pHasar.Finalizar()
            MessageBox.Show("Comando exitoso.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
            Fenix_Mensajes_Pantalla.oMessageBox.MostrarExepcion(ex.Message, "Método Finalizar() de driver fiscal.", ex, "Verifique las conexiones a la impresora.")
        End Try

        Me.Cursor = Cursors.Default
        Me.Enabled = True
        frmVentanaImprimiendoIF.Dispose()
    End Sub

    ''' <summary>
    ''' After PedidoDeStatus, the driver's DescripcionEstadoControlador text is shown. It is read
    ''' only once the form is restored and only when the call did not throw.
    ''' </summary>
    Private Sub SolicitiarEstadoToolStripButton1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SolicitiarEstadoToolStripButton1.Click
        dsRespuetas.RESPUESTAS.Clear()

        Me.Cursor = Cursors.WaitCursor
        frmVentanaImprimiendoIF.Show()
        frmVentanaImprimiendoIF.txtComentarios.Text = "Solicitando estado ..."
        Me.Enabled = False

        Dim rta As Boolean = True

        Try
            pHasar.PedidoDeStatus()
            MostrarCamposResupuestas()
        Catch ex As Exception
            Fenix_Mensajes_Pantalla.oMessageBox.MostrarExepcion(ex.Message, "Método PedidoDeStatus() de driver fiscal.", ex, "Verifique las conexiones a la impresora.")
            rta = False
        End Try

        Me.Cursor = Cursors.Default
        Me.Enabled = True
        frmVentanaImprimiendoIF.Dispose()

        If rta = True Then
            MessageBox.Show("Respuesta recibida: " & vbCrLf & _
                            pHasar.DescripcionEstadoControlador, "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

#End Region

#Region "campos"
    ''' <summary>
    ''' Shows the header dialog modally. Unless the dialog reports CANCELADO, its text is written
    ''' into the header line whose number the user typed.
    ''' </summary>
    Private Sub EncabezadoToolStripButton1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles EncabezadosToolStripButton1.Click
        dsRespuetas.RESPUESTAS.Clear()

        ' The dialog is used through its default instance, so txtNumero and txtTexto can still be
        ' read after ShowDialog returns. Dispose at the end discards it, so the next click starts
        ' with empty fields.
        With frmHerramientas_impresoras_encabezado
            .ShowDialog()
            If Not .CANCELADO Then

                Try
                    ' CInt throws on a non-numeric line number. The exception is caught and the
                    ' dialog is disposed before Exit Sub, without the success message.
                    pHasar.Encabezado(CInt(.txtNumero.Text)) = .txtTexto.Text
                    MostrarCamposResupuestas()
                Catch ex As Exception
                    Fenix_Mensajes_Pantalla.oMessageBox.MostrarExepcion("Error interceptable.", "HERRAMIENTAS > IMPRESORAS FISCALES > HASAR", ex)
                    .Dispose()
                    Exit Sub
                End Try

                MessageBox.Show("Comando exitoso.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)

            End If
            .Dispose()
        End With

    End Sub


    Private Sub CierreZToolStripButton1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CierreZToolStripButton1.Click
        ' No is the default button. Choosing No leaves before the table is cleared or anything is
        ' sent to the printer.
        If MessageBox.Show("Este comando debe realizarlo desde el punto de venta." & vbCrLf & _
                           "El cierre de esta forma no permite grabasr el registro de cierres Z y el estado de memoria actual." & vbCrLf & _
                           "Ignorar y continuar?", "ATENCION", MessageBoxButtons.YesNo, MessageBoxIcon.Information, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.No Then Exit Sub

        ' No progress window or form disabling is used here, so the Z report runs with the form
        ' still active.
        dsRespuetas.RESPUESTAS.Clear()

        Try
            pHasar.ReporteZ()
            MostrarCamposResupuestas()
        Catch ex As Exception
            Fenix_Mensajes_Pantalla.oMessageBox.MostrarExepcion("Error interceptable.", "HERRAMIENTAS > IMPRESORAS FISCALES > HASAR", ex)
        End Try
    End Sub

    ''' <summary>
    ''' Follows the same pattern as the Z report, without the confirmation prompt.
    ''' </summary>
    Private Sub CierreXToolStripButton1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CierreXToolStripButton1.Click
        dsRespuetas.RESPUESTAS.Clear()

        Try
            pHasar.ReporteX()
            MostrarCamposResupuestas()
        Catch ex As Exception
            Fenix_Mensajes_Pantalla.oMessageBox.MostrarExepcion("Error interceptable.", "HERRAMIENTAS > IMPRESORAS FISCALES > HASAR", ex)
        End Try
    End Sub

    ''' <summary>
    ''' Copies the driver's numbered answer fields into the table, starting at index 1. The loop
    ''' stops at the first index whose read throws. For example, if reading index 8 throws, rows 1
    ''' to 7 remain. No more than 100 rows are added.
    ''' </summary>
    Private Sub MostrarCamposResupuestas()
        ' Clearing here as well means the grid holds only the latest reply, including for handlers
        ' that do not clear the table themselves.
        dsRespuetas.RESPUESTAS.Clear()

        'se hace un loop de 1 a 100. Si se produce una expcecion se sale del mismo.
        For i As Integer = 1 To 100
            Try
                ' If reading Respuesta(i) throws, it happens before AddRESPUESTASRow, so no
                ' partial row is added for that index.
                Dim NW As DataSetHerramientasImpresorasFiscales.RESPUESTASRow = dsRespuetas.RESPUESTAS.NewRESPUESTASRow
                NW.CAMPO = i
                NW.RESPUESTA = pHasar.Respuesta(i)
                dsRespuetas.RESPUESTAS.AddRESPUESTASRow(NW)
            Catch ex As Exception
                Exit For
            End Try
        Next

    End Sub

#End Region

#Region "transaccionales - documentos fiscales"

    Private Sub EnviarItemToolStripButton3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles EnviarItemToolStripButton3.Click
        Try
            ' Sends one item built from fixed values: the text "ITEM" followed by 1, 1, 21 and 0.
            pHasar.ImprimirItem("ITEM", 1, 1, 21, 0)
        Catch ex As Exception
            Fenix_Mensajes_Pantalla.oMessageBox.MostrarExepcion("No se pudo completar el comando.", "EnviarAbrirTique", ex)
        End Try
        ' This call sits outside the Try, so the grid is refilled even when the command failed and
        ' shows whatever the driver holds after the attempt.
        MostrarCamposResupuestas()
    End Sub

    Private Sub AbrirTiqueToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles AbrirTiqueToolStripMenuItem.Click
        Try
            ' Opens a TICKET_C document without sending customer data first.
            pHasar.AbrirComprobanteFiscal(FiscalPrinterLib.DocumentosFiscales.TICKET_C)
        Catch ex As Exception
            Fenix_Mensajes_Pantalla.oMessageBox.MostrarExepcion("No se pudo completar el comando.", "EnviarAbrirTique", ex)
        End Try
        MostrarCamposResupuestas()
    End Sub

    Private Sub AbrirFacturaBToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles AbrirFacturaBToolStripMenuItem.Click
        Try

            ' Customer data with a fixed name, document number, DNI document type and
            ' CONSUMIDOR_FINAL responsibility is sent before the document is opened. If
            ' DatosCliente throws, the document is not opened.
            pHasar.DatosCliente("NOMBRE CLIENTE", "11111111", FiscalPrinterLib.TiposDeDocumento.TIPO_DNI, FiscalPrinterLib.TiposDeResponsabilidades.CONSUMIDOR_FINAL)

            pHasar.AbrirComprobanteFiscal(FiscalPrinterLib.DocumentosFiscales.FACTURA_B)
        Catch ex As Exception
            Fenix_Mensajes_Pantalla.oMessageBox.MostrarExepcion("No se pudo completar el comando.", "EnviarAbrirTique", ex)
        End Try
        MostrarCamposResupuestas()
    End Sub

    Private Sub TiqueFacturaBToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TiqueFacturaBToolStripMenuItem.Click
        Try

            pHasar.DatosCliente("NOMBRE CLIENTE", "11111111", FiscalPrinterLib.TiposDeDocumento.TIPO_DNI, FiscalPrinterLib.TiposDeResponsabilidades.CONSUMIDOR_FINAL)

            ' Uses the same fixed customer data as the Factura B handler, but opens a
            ' TICKET_FACTURA_B.
            pHasar.AbrirComprobanteFiscal(FiscalPrinterLib.DocumentosFiscales.TICKET_FACTURA_B)
        Catch ex As Exception
            Fenix_Mensajes_Pantalla.oMessageBox.MostrarExepcion("No se pudo completar el comando.", "EnviarAbrirTique", ex)
        End Try
        MostrarCamposResupuestas()
    End Sub

#End Region

#Region "auditoria"

    Private Sub ObtenerConfiguracionNivelToolStripButton2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ObtenerConfiguracionNivelToolStripButton2.Click

        dsRespuetas.RESPUESTAS.Clear()

        Me.Cursor = Cursors.WaitCursor
        frmVentanaImprimiendoIF.Show()
        frmVentanaImprimiendoIF.txtComentarios.Text = "Solicitando estado ..."
        Me.Enabled = False

        Dim rta As Boolean = True

        Try
            ' Uses the call form without arguments. The configuration reaches the user only as
            ' response fields in the grid; the message box afterwards shows the controller status
            ' description.
            pHasar.ObtenerConfiguracion()
            MostrarCamposResupuestas()
        Catch ex As Exception
            Fenix_Mensajes_Pantalla.oMessageBox.MostrarExepcion(ex.Message, "Método ObtenerConfiguracion() de driver fiscal.", ex, "Verifique las conexiones a la impresora.")
            rta = False
        End Try

        Me.Cursor = Cursors.Default
        Me.Enabled = True
        frmVentanaImprimiendoIF.Dispose()

        If rta = True Then
            MessageBox.Show("Respuesta recibida: " & vbCrLf & _
                            pHasar.DescripcionEstadoControlador, "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

#End Region

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub GetPrinterVersionToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ObtenerVersionDelControladorToolStripButton3.Click
        dsRespuetas.RESPUESTAS.Clear()

        Me.Cursor = Cursors.WaitCursor
        frmVentanaImprimiendoIF.Show()
        frmVentanaImprimiendoIF.txtComentarios.Text = "Solicitando estado ..."
        Me.Enabled = False

        Dim rta As Boolean = True

        Try
            ' The version answer is shown only as grid fields. The message box repeats
            ' DescripcionEstadoControlador, as the status handlers do.
            pHasar.ObtenerVersionDelControlador()
            MostrarCamposResupuestas()
        Catch ex As Exception
            Fenix_Mensajes_Pantalla.oMessageBox.MostrarExepcion(ex.Message, "Método ObtenerVersionDelControlador() de driver fiscal.", ex, "Verifique las conexiones a la impresora.")
            rta = False
        End Try

        Me.Cursor = Cursors.Default
        Me.Enabled = True
        frmVentanaImprimiendoIF.Dispose()

        If rta = True Then
            MessageBox.Show("Respuesta recibida: " & vbCrLf & _
                            pHasar.DescripcionEstadoControlador, "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    Private Sub AutoDetectarControladorToolStripButton2_Click_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles AutoDetectarControladorToolStripButton2.Click
        dsRespuetas.RESPUESTAS.Clear()

        Me.Cursor = Cursors.WaitCursor
        frmVentanaImprimiendoIF.Show()
        frmVentanaImprimiendoIF.txtComentarios.Text = "Solicitando estado ..."
        Me.Enabled = False

        Dim rta As Boolean = True

        Try
            ' Autodetection runs on the port currently stored in Puerto, such as the one entered
            ' through the open-port handler. The detected Baudios value is shown before the status
            ' message, all inside the Try.
            pHasar.AutodetectarControlador(pHasar.Puerto)
            MostrarCamposResupuestas()
            MessageBox.Show("Velocidad baudios. " & CStr(pHasar.Baudios), "ATENCION")
        Catch ex As Exception
            Fenix_Mensajes_Pantalla.oMessageBox.MostrarExepcion(ex.Message, "Método AutodetectarControlador() de driver fiscal.", ex, "Verifique las conexiones a la impresora.")
            rta = False
        End Try

        Me.Cursor = Cursors.Default
        Me.Enabled = True
        frmVentanaImprimiendoIF.Dispose()

        If rta = True Then
            MessageBox.Show("Respuesta recibida: " & vbCrLf & _
                            pHasar.DescripcionEstadoControlador, "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    Private Sub EnviarToolStripButton2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles EnviarToolStripButton2.Click
        dsRespuetas.RESPUESTAS.Clear()

        Dim comando As String
        ' Cancel or an empty entry sends nothing. Any other text is passed unchanged to Enviar.
        comando = InputBox("Ingrese el número de puerto...", "ATENCION", "")
        If comando = "" Then 'verificamos si se presiono cancelar
        Else

            Me.Cursor = Cursors.WaitCursor
            frmVentanaImprimiendoIF.Show()
            frmVentanaImprimiendoIF.txtComentarios.Text = "Abriendo el puerto serie ..."
            Me.Enabled = False

            Dim rta As Boolean = True
            Try
                ' Sends the entered text to the driver as a single command. The grid then shows
                ' the fields the driver reports for it.
                pHasar.Enviar(comando)
                MostrarCamposResupuestas()
            Catch ex As Exception
                Fenix_Mensajes_Pantalla.oMessageBox.MostrarExepcion(ex.Message, "Método Enviar de driver fiscal.", ex, "Verifique las conexiones a la impresora.")
                rta = False
            End Try

            Me.Cursor = Cursors.Default
            Me.Enabled = True
            frmVentanaImprimiendoIF.Dispose()

            If rta = True Then
                MessageBox.Show("Comando exitoso.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        End If
    End Sub

    Private Sub UltimoComprobanteBCToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltimoComprobanteBCToolStripButton2.Click
        Try
            ' A failed read is reported and leaves the grid as it was.
            MessageBox.Show(pHasar.UltimoDocumentoFiscalBC.ToString, "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
            ' The fields are read only after the user closes the message box, so the grid updates
            ' after it is dismissed.
            MostrarCamposResupuestas()
        Catch ex As Exception
            Fenix_Mensajes_Pantalla.oMessageBox.MostrarExepcion(ex.Message, "Propiedad UltimoDocumentoFiscalBC de driver fiscal.", ex, "Verifique las conexiones a la impresora.")
        End Try

    End Sub

    Private Sub ToolStripButton2_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ConfigurarControladorPorBloqueToolStripButton2.Click
        ' Seventeen Object variables are passed by position to ObtenerConfiguracion, so their
        ' order must match the driver's parameter order.
        Dim News As New Object
        Dim papelInagotable As New Object
        Dim salida As New Object
        Dim abre As New Object
        Dim LimiteImporte As New Object
        Dim carga As New Object
        Dim vira As New Object
        Dim corta As New Object
        Dim documentoSegunCliente As New Object
        Dim modo As New Object
        Dim responsabilidad As New Object
        Dim BaseImponible As New Object
        Dim Copias As New Object
        Dim consultas As New Object
        Dim errores As New Object
        Dim csv As New Object
        Dim cd As New Object

        dsRespuetas.RESPUESTAS.Clear()

        Me.Cursor = Cursors.WaitCursor
        frmVentanaImprimiendoIF.Show()
        frmVentanaImprimiendoIF.txtComentarios.Text = "Solicitando estado ..."
        Me.Enabled = False

        Dim rta As Boolean = True

        Try
            ' Only the response fields and the status text are shown after this call.
            pHasar.ObtenerConfiguracion(News, papelInagotable, salida, abre, LimiteImporte, carga, vira, corta, documentoSegunCliente, modo, responsabilidad, BaseImponible, Copias, consultas, errores, csv, cd)
            MostrarCamposResupuestas()
        Catch ex As Exception
            Fenix_Mensajes_Pantalla.oMessageBox.MostrarExepcion(ex.Message, "Método ObtenerConfiguracion() de driver fiscal.", ex, "Verifique las conexiones a la impresora.")
            rta = False
        End Try

        Me.Cursor = Cursors.Default
        Me.Enabled = True
        frmVentanaImprimiendoIF.Dispose()

        If rta = True Then
            MessageBox.Show("Respuesta recibida: " & vbCrLf & _
                pHasar.DescripcionEstadoControlador, "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    Private Sub ElevarMaximoBToolStripButton2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ElevarMaximoBToolStripButton2.Click

        ' The same seventeen holders as the previous handler, passed in the same order to the same
        ' ObtenerConfiguracion call before the values are written back.
        Dim News As New Object
        Dim papelInagotable As New Object
        Dim salida As New Object
        Dim abre As New Object
        Dim LimiteImporte As New Object
        Dim carga As New Object
        Dim vira As New Object
        Dim corta As New Object
        Dim documentoSegunCliente As New Object
        Dim modo As New Object
        Dim responsabilidad As New Object
        Dim BaseImponible As New Object
        Dim Copias As New Object
        Dim consultas As New Object
        Dim errores As New Object
        Dim csv As New Object
        Dim cd As New Object

        dsRespuetas.RESPUESTAS.Clear()

        Me.Cursor = Cursors.WaitCursor
        frmVentanaImprimiendoIF.Show()
        frmVentanaImprimiendoIF.txtComentarios.Text = "Solicitando estado ..."
        Me.Enabled = False

        Dim rta As Boolean = True

        Try
            ' The configuration read must succeed before anything is written. A failure sets rta
            ' to False and skips ConfigurarControladorPorBloque entirely.
            pHasar.ObtenerConfiguracion(News, papelInagotable, salida, abre, LimiteImporte, carga, vira, corta, documentoSegunCliente, modo, responsabilidad, BaseImponible, Copias, consultas, errores, csv, cd)
            MostrarCamposResupuestas()
        Catch ex As Exception
            Fenix_Mensajes_Pantalla.oMessageBox.MostrarExepcion(ex.Message, "Método ObtenerConfiguracion() de driver fiscal.", ex, "Verifique las conexiones a la impresora.")
            rta = False
        End Try

        ' The form stays disabled and the progress window stays open between the two driver calls.
        ' Each branch below restores them itself.
        Me.Cursor = Cursors.Default
        If rta = True Then
            Me.Cursor = Cursors.WaitCursor
            Try
                ' Passes the literal values 5000 and 99999 first, then salida, abre,
                ' LimiteImporte, carga and vira as returned by the read. CDbl throws if salida
                ' cannot be converted to a number. That exception is caught below like a driver
                ' error.
                pHasar.ConfigurarControladorPorBloque(5000, 99999, CDbl(salida), abre, LimiteImporte, carga, vira)
                MostrarCamposResupuestas()
            Catch ex As Exception
                Fenix_Mensajes_Pantalla.oMessageBox.MostrarExepcion(ex.Message, "Método ConfigurarControladorPorBloque() de driver fiscal.", ex, "Verifique las conexiones a la impresora.")
                rta = False
            End Try

            Me.Cursor = Cursors.Default
            Me.Enabled = True
            frmVentanaImprimiendoIF.Dispose()

            If rta = True Then
                MessageBox.Show("Respuesta recibida: " & vbCrLf & _
                            pHasar.DescripcionEstadoControlador, "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Else
            ' On a failed read, this branch restores the form and closes the progress window. The
            ' success branch does the same after its second call.
            Me.Enabled = True
            frmVentanaImprimiendoIF.Dispose()
        End If

    End Sub

End Class

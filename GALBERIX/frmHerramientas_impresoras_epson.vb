''' <summary>
''' Windows form for sending single commands to an Epson fiscal printer by hand and showing what the
''' printer returns. One driver object, pEpson, is shared by every toolbar and menu handler, so the
''' port number set by the open-port button stays in effect for every later command. After a command
''' runs, MostrarCamposResupuestas copies the driver's answer fields 3 to 19 into the RESPUESTAS
''' table, and the grid is bound to that table through a sorted BindingSource. The status handler
''' also turns the hex fiscal and printer status words into readable text through DescripcionEstado.
''' Errors are caught in each handler and shown through oMessageBox, so the form stays open after a
''' failed command.
''' </summary>
Public Class frmHerramientas_impresoras_epson

    ''' <summary>
    ''' Shared driver instance; its port, baud rate, answer fields and status strings persist
    ''' between commands until the form closes.
    ''' </summary>
    Dim pEpson As New EPSON_Impresora_Fiscal.PrinterFiscal
    ''' <summary>
    ''' Holds the RESPUESTAS table that the grid shows; each command clears it and then refills it.
    ''' </summary>
    Dim dsRespuetas As New DataSetHerramientasImpresorasFiscales

    Sub New()

        ' Llamada necesaria para el Diseñador.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Dim bnd As New BindingSource
        ' The grid is bound to the BindingSource rather than to the table directly, so rows are
        ' displayed ordered by CAMPO whatever order they were added in.
        bnd.DataSource = dsRespuetas.RESPUESTAS
        bnd.Sort = "CAMPO"

        dg.DataSource = bnd

    End Sub

    Private Sub CancelarTodoToolStripButton2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CancelarTodoToolStripButton2.Click

        ' Clearing before the command means that, if the driver throws, the grid stays empty
        ' instead of showing answers from an earlier command.
        Me.dsRespuetas.RESPUESTAS.Clear()


        ' The wait cursor, the progress window and the disabled form stop a second command from
        ' being started while the driver call blocks. Because the Catch swallows every exception,
        ' the restore steps after End Try always run.
        Me.Cursor = Cursors.WaitCursor
        frmVentanaImprimiendoIF.Show()
        frmVentanaImprimiendoIF.txtComentarios.Text = "Cancelando todo ..."

        Me.Enabled = False

        Try
            ' If the invoice payment command returns False, the same request is sent as a ticket
            ' payment. The success message is shown only when one of the two calls returns True.
            Dim blnAceptado As Boolean = pEpson.SendInvoicePayment("x", "000", "C")
            If Not blnAceptado Then
                blnAceptado = pEpson.SendTicketPayment("x", "000", "C")
            End If
            ' The answer fields are shown whichever of the two calls produced them, even when
            ' neither was accepted.
            MostrarCamposResupuestas()

            If blnAceptado Then
                MessageBox.Show("Comando exitoso.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                MessageBox.Show("El comando no fue aceptado por la impresora.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If

        Catch ex As Exception
            oMessageBox.MostrarExepcion(ex.Message, "Método TratarDeCancelarTodo de driver fiscal.", ex, "Verifique las conexiones a la impresora.")
        End Try

        Me.Cursor = Cursors.Default
        Me.Enabled = True
        ' Disposing the default instance makes the next Show create a new progress window.
        frmVentanaImprimiendoIF.Dispose()

    End Sub

    Private Sub SolicitiarEstadoToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SolicitiarEstadoToolStripButton1.Click

        Me.dsRespuetas.RESPUESTAS.Clear()


        Me.Cursor = Cursors.WaitCursor
        frmVentanaImprimiendoIF.Show()
        frmVentanaImprimiendoIF.txtComentarios.Text = "Solicitando estado ..."

        Me.Enabled = False
        ' Stays True only when the Try block finishes without an exception, and it controls
        ' whether the status description is shown. It is read only after the progress window is
        ' gone.
        Dim InterceptarExcepcionParaLogger As Boolean = True
        Try

            ' InputBox returns an empty string both on Cancel and on empty input, and either case
            ' sends the status request without a parameter.
            Dim strRecibe As String = InputBox("Ingrese el parámetro: " & vbNewLine & "N: Información normal." & vbNewLine & "P: Caracteristicas del controlador." & vbNewLine & "C: Contribuyente." & vbNewLine & "A: Contadores." & vbNewLine & "D: Datos del documento en curso." & vbNewLine)
            If strRecibe <> "" Then
                pEpson.Status(strRecibe)
            Else
                pEpson.Status()
            End If

            MostrarCamposResupuestas()
        Catch ex As Exception
            oMessageBox.MostrarExepcion(ex.Message, "Método PedidoDeStatus() de driver fiscal.", ex, "Verifique las conexiones a la impresora.")
            InterceptarExcepcionParaLogger = False
        End Try

        Me.Cursor = Cursors.Default
        Me.Enabled = True
        frmVentanaImprimiendoIF.Dispose()

        If InterceptarExcepcionParaLogger Then
            ' Decodes the FiscalStatus and PrinterStatus strings left on the driver by the Status
            ' call above.
            MessageBox.Show("Respuesta recibida: " & vbNewLine & DescripcionEstado(pEpson.FiscalStatus, pEpson.PrinterStatus), "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    Private Sub EncabezadoToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EncabezadosToolStripButton1.Click

        Me.dsRespuetas.RESPUESTAS.Clear()


        ' Uses the default instance of the header dialog. CANCELADO is read after ShowDialog
        ' returns, so the dialog's text boxes still hold what the user typed.
        With frmHerramientas_impresoras_encabezado
            .ShowDialog()
            If Not .CANCELADO Then
                Try
                    ' The "S" request passes both the line number and the text from the dialog.
                    ' The reading handler sends "G" with the number only.
                    pEpson.SetGetHeaderTrailer("S", .txtNumero.Text, .txtTexto.Text)
                    MostrarCamposResupuestas()
                    MessageBox.Show("Comando exitoso.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Catch ex As Exception
                    oMessageBox.MostrarExepcion("Error interceptable.", "HERRAMIENTAS > IMPRESORAS FISCALES > EPSON", ex, Nothing)
                    Exit Sub
                End Try
            End If
            .Dispose()
        End With

    End Sub

    Private Sub CierreZToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CierreZToolStripButton1.Click

        ' The question defaults to No (Button2), and only a Yes answer continues. The message
        ' warns that closing here does not record the Z close or the memory state.
        If MessageBox.Show("Este comando debe realizarlo desde el punto de venta." & _
        vbNewLine & "El cierre de esta forma no permite grabasr el registro de cierres Z y el estado de memoria actual." & _
         vbNewLine & "Ignorar y continuar?", "ATENCION", MessageBoxButtons.YesNo, MessageBoxIcon.Information, MessageBoxDefaultButton.Button2) <> System.Windows.Forms.DialogResult.No Then

            Me.dsRespuetas.RESPUESTAS.Clear()

            Try
                ' Runs with no wait window and without disabling the form, so the UI is
                ' unresponsive for as long as the driver call blocks.
                pEpson.CloseJournal("Z")
                MostrarCamposResupuestas()
            Catch ex As Exception
                oMessageBox.MostrarExepcion("Error interceptable.", "HERRAMIENTAS > IMPRESORAS FISCALES > EPSON", ex, Nothing)
            End Try
        End If
    End Sub

    Private Sub CierreXToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CierreXToolStripButton1.Click

        Me.dsRespuetas.RESPUESTAS.Clear()

        Try
            ' Unlike the Z close, the X close is sent with no confirmation.
            pEpson.CloseJournal("X")
            MostrarCamposResupuestas()
        Catch ex As Exception
            oMessageBox.MostrarExepcion("Error interceptable.", "HERRAMIENTAS > IMPRESORAS FISCALES > EPSON", ex, Nothing)
        End Try
    End Sub

    ''' <summary>
    ''' Replaces the table's contents with one row per driver answer field, numbered 3 to 19 in
    ''' CAMPO. Fields are copied whether or not the last command filled them, so unused fields show
    ''' whatever the driver currently holds.
    ''' </summary>
    Private Sub MostrarCamposResupuestas()

        ' Clearing here as well means repeated calls replace the rows instead of adding another
        ' 17.
        dsRespuetas.RESPUESTAS.Clear()

        Dim dr As DataSetHerramientasImpresorasFiscales.RESPUESTASRow

        dr = dsRespuetas.RESPUESTAS.NewRESPUESTASRow
        dr.CAMPO = 3
        dr.RESPUESTA = Me.pEpson.AnswerField_3
        dsRespuetas.RESPUESTAS.AddRESPUESTASRow(dr)

        dr = dsRespuetas.RESPUESTAS.NewRESPUESTASRow
        dr.CAMPO = 4
        dr.RESPUESTA = Me.pEpson.AnswerField_4
        dsRespuetas.RESPUESTAS.AddRESPUESTASRow(dr)

        dr = dsRespuetas.RESPUESTAS.NewRESPUESTASRow
        dr.CAMPO = 5
        dr.RESPUESTA = Me.pEpson.AnswerField_5
        dsRespuetas.RESPUESTAS.AddRESPUESTASRow(dr)

        dr = dsRespuetas.RESPUESTAS.NewRESPUESTASRow
        dr.CAMPO = 6
        dr.RESPUESTA = Me.pEpson.AnswerField_6
        dsRespuetas.RESPUESTAS.AddRESPUESTASRow(dr)

        dr = dsRespuetas.RESPUESTAS.NewRESPUESTASRow
        dr.CAMPO = 7
        dr.RESPUESTA = Me.pEpson.AnswerField_7
        dsRespuetas.RESPUESTAS.AddRESPUESTASRow(dr)

        dr = dsRespuetas.RESPUESTAS.NewRESPUESTASRow
        dr.CAMPO = 8
        dr.RESPUESTA = Me.pEpson.AnswerField_8
        dsRespuetas.RESPUESTAS.AddRESPUESTASRow(dr)

        dr = dsRespuetas.RESPUESTAS.NewRESPUESTASRow
        dr.CAMPO = 9
        dr.RESPUESTA = Me.pEpson.AnswerField_9
        dsRespuetas.RESPUESTAS.AddRESPUESTASRow(dr)

        dr = dsRespuetas.RESPUESTAS.NewRESPUESTASRow
        dr.CAMPO = 10
        dr.RESPUESTA = Me.pEpson.AnswerField_10
        dsRespuetas.RESPUESTAS.AddRESPUESTASRow(dr)

        dr = dsRespuetas.RESPUESTAS.NewRESPUESTASRow
        dr.CAMPO = 11
        dr.RESPUESTA = Me.pEpson.AnswerField_11
        dsRespuetas.RESPUESTAS.AddRESPUESTASRow(dr)

        dr = dsRespuetas.RESPUESTAS.NewRESPUESTASRow
        dr.CAMPO = 12
        dr.RESPUESTA = Me.pEpson.AnswerField_12
        dsRespuetas.RESPUESTAS.AddRESPUESTASRow(dr)

        dr = dsRespuetas.RESPUESTAS.NewRESPUESTASRow
        dr.CAMPO = 13
        dr.RESPUESTA = Me.pEpson.AnswerField_13
        dsRespuetas.RESPUESTAS.AddRESPUESTASRow(dr)

        dr = dsRespuetas.RESPUESTAS.NewRESPUESTASRow
        dr.CAMPO = 14
        dr.RESPUESTA = Me.pEpson.AnswerField_14
        dsRespuetas.RESPUESTAS.AddRESPUESTASRow(dr)

        dr = dsRespuetas.RESPUESTAS.NewRESPUESTASRow
        dr.CAMPO = 15
        dr.RESPUESTA = Me.pEpson.AnswerField_15
        dsRespuetas.RESPUESTAS.AddRESPUESTASRow(dr)

        dr = dsRespuetas.RESPUESTAS.NewRESPUESTASRow
        dr.CAMPO = 16
        dr.RESPUESTA = Me.pEpson.AnswerField_16
        dsRespuetas.RESPUESTAS.AddRESPUESTASRow(dr)

        dr = dsRespuetas.RESPUESTAS.NewRESPUESTASRow
        dr.CAMPO = 17
        dr.RESPUESTA = Me.pEpson.AnswerField_17
        dsRespuetas.RESPUESTAS.AddRESPUESTASRow(dr)

        dr = dsRespuetas.RESPUESTAS.NewRESPUESTASRow
        dr.CAMPO = 18
        dr.RESPUESTA = Me.pEpson.AnswerField_18
        dsRespuetas.RESPUESTAS.AddRESPUESTASRow(dr)

        dr = dsRespuetas.RESPUESTAS.NewRESPUESTASRow
        dr.CAMPO = 19
        dr.RESPUESTA = Me.pEpson.AnswerField_19
        dsRespuetas.RESPUESTAS.AddRESPUESTASRow(dr)
    End Sub

    Private Sub frmHerramientas_impresoras_epson_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' Drops the form's reference to the driver. ToolStripButton6 does the same before calling
        ' Close, which then raises this event again.
        Me.pEpson = Nothing
    End Sub


    ''' <summary>
    ''' Returns one line per known status bit that is set, prefixed "Estado fiscal:" or "Estado
    ''' impresor:". It returns an empty string when no known bit is set, and a fixed "not
    ''' responding" message when both inputs are empty. If only one input is empty, Integer.Parse
    ''' throws and the exception reaches the caller.
    ''' </summary>
    Private Function DescripcionEstado(ByVal FiscalStatus As String, ByVal PrinterStatus As String) As String
        Dim strText As String = ""

        If FiscalStatus = "" And PrinterStatus = "" Then
            Return "La impresora no responde adecuadamente. Es probable que no se haya podido establecer conexión con el dispositivo."
        End If

        ' Lookup tables indexed by bit position. An empty entry marks a bit that produces no text
        ' even when it is set.
        Dim a(15) As String, b(15) As String

        Dim x As Integer, y As Integer

        ' Example: FiscalStatus "0808" parses to 2056 (bits 3 and 11), which gives "Comando
        ' desconocido" and "Se necesita un cierre Z". PrinterStatus "0020" parses to 32 (bit 5),
        ' which gives "Poco papel para comprobantes o tiques".
        x = Integer.Parse(FiscalStatus, Globalization.NumberStyles.HexNumber)
        y = Integer.Parse(PrinterStatus, Globalization.NumberStyles.HexNumber)

        '**************************************************************************************************************
        ' Comentar esta porción de código para dejar de controlar las impresoras.
        ' EPSON: Código de chequeo de errores para impresora fiscal.
        ' Tabla de conversion de status (error) del manual 
        '    PARTE I: Status de la Impresora Fiscal
        a(0) = "Error en chequeo de memoria fiscal"
        a(1) = "Error en chequeo de la memoria de trabajo"
        a(2) = "Carga de bateria baja"
        a(3) = "Comando desconocido"
        a(4) = "Datos no validos en un campo"
        a(5) = "Comando no valido para el estado fiscal actual"
        a(6) = "Desborde del total"
        a(7) = "Memoria fiscal llena"
        a(8) = "Memoria fiscal a punto de llenarse"
        a(9) = ""
        a(10) = ""
        a(11) = "Se necesita un cierre Z"
        a(12) = ""
        a(13) = ""
        a(14) = ""
        a(15) = "Error en controlador fiscal"
        '    PARTE II: Status del Controlador de la Impresora
        b(0) = ""
        b(1) = ""
        b(2) = "Error de Impresora"
        b(3) = "Impresora fuera de línea"
        b(4) = "Poco papel para la cinta de auditoria"
        b(5) = "Poco papel para comprobantes o tiques"
        b(6) = "Buffer de Impresora lleno"
        b(7) = ""
        b(8) = ""
        b(9) = ""
        b(10) = ""
        b(11) = ""
        b(12) = ""
        b(13) = ""
        b(14) = "Impresora sin papel"
        b(15) = "Error en impresora fiscal"
        ' Busco los errores...

        Dim f As Integer

        ' PARTE I: Status de la Impresora Fiscal
        f = 1
        ' f takes the values 1, 2, 4, and so on, so on pass i it isolates bit i of x. The If
        ' relies on VB turning a nonzero And result into True.
        For i As Integer = 0 To 14
            If (x And f) Then
                If a(i) <> "" Then
                    strText = strText + "Estado fiscal: " & a(i) & vbNewLine
                End If
            End If
            f = f * 2
        Next

        ' PARTE II: Status de la Impresora
        f = 1
        For i As Integer = 0 To 14
            ' Same bit walk as the fiscal loop, applied to the printer status word y and the b
            ' table.
            If y And f Then
                If b(i) <> "" Then
                    strText = strText + "Estado impresor: " & b(i) & vbNewLine
                End If
            End If
            f = f * 2
        Next
        ' Fin del comento.
        '***************************************************************************************************************

        Return strText

    End Function
    Private Sub AbrirPuertoToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AbrirPuertoToolStripButton1.Click

        Me.dsRespuetas.RESPUESTAS.Clear()


        ' Cancel or empty input returns here before the wait window opens, so no cleanup is
        ' needed.
        Dim inputPort As String = InputBox("Ingrese el número de puerto...", "ATENCION")

        If inputPort = "" Then Exit Sub

        Me.Cursor = Cursors.WaitCursor
        frmVentanaImprimiendoIF.Show()
        frmVentanaImprimiendoIF.txtComentarios.Text = "Abriendo el puerto serie ..."

        Me.Enabled = False
        Dim InterceptarExcepcionParaLogger As Boolean = True
        Try
            ' Text that is not a number, or is out of range for Short, makes Short.Parse throw.
            ' The Catch then reports it like a driver error, and no success message is shown.
            pEpson.PortNumber = Short.Parse(inputPort)
            pEpson.BaudRate = "9600"

            ' Status is only a probe that the port answers. The success message depends only on
            ' the absence of an exception, not on the status bits returned.
            pEpson.Status()
            MostrarCamposResupuestas()

        Catch ex As Exception
            oMessageBox.MostrarExepcion(ex.Message, "Método Status de driver fiscal.", ex, "Verifique las conexiones a la impresora.")
            InterceptarExcepcionParaLogger = False
        End Try

        Me.Cursor = Cursors.Default
        Me.Enabled = True
        frmVentanaImprimiendoIF.Dispose()

        If InterceptarExcepcionParaLogger Then
            MessageBox.Show("Comando exitoso.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LeerEncabezadosToolStripButton1.Click

        Me.dsRespuetas.RESPUESTAS.Clear()



        With frmHerramientas_impresoras_encabezado

            ' This setting stays on the default instance until Dispose. The instance is disposed on
            ' every path, so Establecer encabezados opens a fresh one with txtTexto enabled.
            .txtTexto.Enabled = False
            ' The dialog is disposed on both the success path and the error path, so txtTexto
            ' being disabled does not carry over to the next use.
            .ShowDialog()
            If Not .CANCELADO Then
                Try
                    ' Passes Nothing for the text because this is a read request. Whatever the
                    ' printer returns is shown in the answer fields.
                    pEpson.SetGetHeaderTrailer("G", .txtNumero.Text, Nothing)
                    MostrarCamposResupuestas()
                    MessageBox.Show("Comando exitoso.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Catch ex As Exception
                    oMessageBox.MostrarExepcion("Error interceptable.", "HERRAMIENTAS > IMPRESORAS FISCALES > EPSON", ex, Nothing)
                    .Dispose()
                    Exit Sub
                End Try
            End If
            .Dispose()
        End With

    End Sub

    Private Sub AbrirTiqueToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AbrirTiqueToolStripMenuItem.Click

        Try
            ' Unlike most other handlers, this one does not clear the table first.
            ' MostrarCamposResupuestas clears it anyway, so the only difference appears when the
            ' call throws and the previous answers stay visible.
            Me.pEpson.OpenTicket()
            MostrarCamposResupuestas()
        Catch ex As Exception
            oMessageBox.MostrarExepcion("Error interceptable.", "HERRAMIENTAS > IMPRESORAS FISCALES > EPSON", ex, Nothing)
        End Try
    End Sub

    Private Sub TiqueFacturaBToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TiqueFacturaBToolStripMenuItem.Click
        Try
            ' Opens a document with fixed sample customer data written in the code, for testing
            ' the printer's response. The handler takes no input from the user.
            Me.pEpson.OpenInvoice("M", "C", "B", "1", "P", "12", "I", "F", "CLIENTE 1", "", "DNI", "12345678", "N", "DOMICILIO", "", "", "0000-00000000", "0000-00000000", "C")
            MostrarCamposResupuestas()
        Catch ex As Exception
            oMessageBox.MostrarExepcion("Error interceptable.", "HERRAMIENTAS > IMPRESORAS FISCALES > EPSON", ex, Nothing)
        End Try
    End Sub

    Private Sub TiqueNotaDeDébitoAToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TiqueNotaDeDébitoAToolStripMenuItem.Click
        Try
            ' Same as the handler above, but with a different fixed set of sample arguments,
            ' including three address lines instead of one.
            Me.pEpson.OpenInvoice("D", "C", "A", "1", "P", "12", "I", "I", "CLIENTE 1", "", "CUIT", "20123456786", "N", "DOMICILIO", "DOMICILIO 2", "DOMICILIO 3", "0000-00000000", "0000-00000000", "C")
            MostrarCamposResupuestas()
        Catch ex As Exception
            oMessageBox.MostrarExepcion("Error interceptable.", "HERRAMIENTAS > IMPRESORAS FISCALES > EPSON", ex, Nothing)
        End Try
    End Sub

    Private Sub ToolStripButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton6.Click

        ' Releases the driver before closing. The FormClosing handler runs afterwards and sets the
        ' same field to Nothing again.
        Me.pEpson = Nothing
        Me.Close()
    End Sub

    Private Sub ConsultaZToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ConsultaZToolStripButton2.Click

        Me.dsRespuetas.RESPUESTAS.Clear()

        ' The number is passed to the driver without checking. Cancel or empty input returns an
        ' empty string, and nothing is sent.
        Dim nroZ As String = InputBox("Ingrese el número de cierre Z...", "ATENCION")

        If nroZ <> "" Then

            Try
                ' The entered number is passed in both the second and the third argument, and the
                ' remaining arguments are empty.
                pEpson.SysCommand(";", nroZ, nroZ, "", "", "", "", "", "", "")
                MostrarCamposResupuestas()

            Catch ex As Exception
                oMessageBox.MostrarExepcion("Error interceptable.", "HERRAMIENTAS > IMPRESORAS FISCALES > EPSON", ex, Nothing)
            End Try

        End If

    End Sub
End Class

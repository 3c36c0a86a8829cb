' A diagnostic form for a fiscal printer on a serial port. The user opens a COM port by number,
' and the form sends the driver status command 42 with "N". The 21 answer fields the driver keeps
' in resp are then copied into a table bound to the grid. The open button must run first, because
' the status button reuses the port held by the shared oMelriliaFiscalDriver and opens none
' itself. DescripcionEstado turns the two hexadecimal status words into readable messages.
Imports Fenix_Datos_GT
Imports EvriRex
Imports Fenix_Mensajes_Pantalla
Imports System.Management

Public Class frmHerramientas_impresoras_melrilia_serial_driver
    ''' <summary>
    ''' Holds the rows the grid shows; each command clears and refills its RESPUESTAS table.
    ''' </summary>
    Dim dsRespuetas As New DataSetHerramientasImpresorasFiscales

    Public Sub New()

        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
        Dim _bs As New BindingSource
        ' Going through a BindingSource sorted on CAMPO keeps the grid in field order, and new
        ' rows appear as they are added.
        _bs.DataSource = dsRespuetas.RESPUESTAS
        _bs.Sort = "CAMPO"
        dg.DataSource = _bs
    End Sub

    ''' <summary>
    ''' Clears the table before filling it, so repeated commands don't stack rows. Driver answers
    ''' resp(0) to resp(20) become rows with CAMPO 1 to 21, so resp must hold at least 21 entries
    ''' after Enviar.
    ''' </summary>
    Private Sub MostrarCamposResupuestas()
        dsRespuetas.RESPUESTAS.Clear()
        For _i As Integer = 0 To 20
            Dim _row As DataSetHerramientasImpresorasFiscales.RESPUESTASRow
            _row = dsRespuetas.RESPUESTAS.NewRESPUESTASRow
            _row.CAMPO = CShort(_i + 1)
            _row.RESPUESTA = oMelriliaFiscalDriver.resp(_i)
            dsRespuetas.RESPUESTAS.AddRESPUESTASRow(_row)
        Next
    End Sub

    Private Sub frmHerramientas_impresoras_epson_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
    End Sub

    ''' <summary>
    ''' When both words are empty, the result is the no-connection message. Otherwise each word is
    ''' parsed as hex, so text that isn't hex makes Integer.Parse throw a FormatException.
    ''' </summary>
    Private Function DescripcionEstado(ByVal FiscalStatus As String, ByVal PrinterStatus As String) As String

        Dim _result As String = ""

        If FiscalStatus = "" And PrinterStatus = "" Then
            _result = "La impresora no responde adecuadamente. Es probable que no se haya podido establecer conexión con el dispositivo."
        Else
            Dim fs, ps As Integer
            Dim sdst(15), spst(15) As String

            fs = Integer.Parse(FiscalStatus, Globalization.NumberStyles.HexNumber)
            ps = Integer.Parse(PrinterStatus, Globalization.NumberStyles.HexNumber)
            sdst(0) = "Error en chequeo de memoria fiscal"
            sdst(1) = "Error en chequeo de la memoria de trabajo"
            sdst(2) = "Carga de bateria baja"
            sdst(3) = "Comando desconocido"
            sdst(4) = "Datos no validos en un campo"
            sdst(5) = "Comando no valido para el estado fiscal actual"
            sdst(6) = "Desborde del total"
            sdst(7) = "Memoria fiscal llena"
            sdst(8) = "Memoria fiscal a punto de llenarse"
            sdst(9) = ""
            sdst(10) = ""
            sdst(11) = "Se necesita un cierre Z"
            sdst(12) = ""
            sdst(13) = ""
            sdst(14) = ""
            sdst(15) = "Error en controlador fiscal"

            spst(0) = ""
            spst(1) = ""
            spst(2) = "Error de Impresora"
            spst(3) = "Impresora fuera de línea"
            spst(4) = "Poco papel para la cinta de auditoria"
            spst(5) = "Poco papel para comprobantes o tiques"
            spst(6) = "Buffer de Impresora lleno"
            spst(7) = ""
            spst(8) = ""
            spst(9) = ""
            spst(10) = ""
            spst(11) = ""
            spst(12) = ""
            spst(13) = ""
            spst(14) = "Impresora sin papel"
            spst(15) = "Error en impresora fiscal"

            ' b is the mask for bit i and doubles on each pass. For example, FiscalStatus "0808"
            ' parses to 2056, which sets bits 3 and 11 and yields "Comando desconocido" and "Se
            ' necesita un cierre Z".
            Dim b As Integer = 1
            Dim i As Integer = 0

            While i <= 14
                ' Bits whose text is empty are set without adding a line; the loop tests bits 0 to
                ' 14.
                If (fs And b) <> 0 AndAlso sdst(i) <> "" Then
                    _result &= "Estado fiscal: " & sdst(i) & vbCrLf
                End If
                b *= 2
                i += 1
            End While

            ' Mask and counter restart for the printer word, which is read the same way against
            ' spst.
            b = 1
            i = 0
            While i <= 14
                If (ps And b) <> 0 AndAlso spst(i) <> "" Then
                    _result &= "Estado impresor: " & spst(i) & vbCrLf
                End If
                b *= 2
                i += 1
            End While
        End If

        Return _result

    End Function

    Private Sub AbrirPuertoToolStripButton1_Click(sender As Object, e As EventArgs) Handles AbrirPuertoToolStripButton1.Click
        Dim _result As Boolean
        Dim _puerto As String

        dsRespuetas.RESPUESTAS.Clear()
        ' InputBox gives an empty string when cancelled, and that skips the whole command. A reply
        ' of " 3" becomes port "COM3" after Trim.
        _puerto = InputBox("Ingrese el número de puerto...", "ATENCION")
        If _puerto <> "" Then

            Cursor = Cursors.WaitCursor
            frmVentanaImprimiendoIF.Show()
            frmVentanaImprimiendoIF.txtComentarios.Text = "Abriendo el puerto serie ..."
            ' The form stays disabled while the port opens and the command runs; it is re-enabled
            ' after the Try either way.
            Enabled = False
            _result = True
            Try
                ' A port left open by an earlier try is closed first, so another number can be tried.
                If oMelriliaFiscalDriver.SerialPort.IsOpen Then oMelriliaFiscalDriver.SerialPort.Close()
                oMelriliaFiscalDriver.SerialPort.PortName = "COM" & _puerto.Trim
                oMelriliaFiscalDriver.SerialPort.Open()
                ' Sending the status request at once shows whether the device answers on that
                ' port.
                oMelriliaFiscalDriver.Enviar(42, "N", "", "", "", "", "", "", "", "", "", "", "")
                MostrarCamposResupuestas()
            Catch ex As Exception
                oMessageBox.MostrarExepcion(ex.Message, "Método Status de driver fiscal.", ex, "Verifique las conexiones a la impresora.")
                _result = False
            End Try
            Cursor = Cursors.Default
            Enabled = True
            frmVentanaImprimiendoIF.Dispose()

            ' The success message appears only when neither opening nor the command threw.
            If _result Then
                MessageBox.Show("Comando exitoso.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If

        End If

    End Sub

    Private Sub SalirToolStripButton1_Click(sender As Object, e As EventArgs) Handles SalirToolStripButton1.Click
        Me.Close()
    End Sub

    Private Sub SolicitiarEstadoToolStripButton1_Click(sender As Object, e As EventArgs) Handles SolicitiarEstadoToolStripButton1.Click
        Dim _result As Boolean

        dsRespuetas.RESPUESTAS.Clear()

        Cursor = Cursors.WaitCursor

        _result = True
        Try
            ' Works on whatever port the open button left in the driver.
            oMelriliaFiscalDriver.Enviar(42, "N", "", "", "", "", "", "", "", "", "", "", "")
            MostrarCamposResupuestas()
        Catch ex As Exception
            oMessageBox.MostrarExepcion(ex.Message, "Método Status de driver fiscal.", ex, "Verifique las conexiones a la impresora.")
            _result = False
        End Try

        Cursor = Cursors.Default

        If _result Then
            MessageBox.Show("Comando exitoso.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub


End Class

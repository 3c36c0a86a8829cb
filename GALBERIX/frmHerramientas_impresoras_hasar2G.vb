' A tools window for a Hasar fiscal printer, driven from toolbar and menu buttons. Each handler
' sends one command through the shared pHasar driver object: connect, cancel, query status, set a
' header zone, print an X report or open a document. After the command it calls
' MostrarCamposResupuestas, which turns the driver's last printer and fiscal status into text and
' puts it in the RESPUESTAS table. That table is shown in the grid. The connection made by the
' open-port button is held in pHasar, and the later commands run on it.
Imports ZenlaNix
Imports Fenix_Mensajes_Pantalla

Public Class frmHerramientas_impresoras_hasar2G

    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' One driver instance is used by every handler, so the connection opened in
    ''' AbrirPuertoToolStripButton1_Click stays in use for all later commands until the form is
    ''' gone.
    ''' </summary>
    Private WithEvents pHasar As New HasarArgentina.ImpresoraFiscalRG3561

    ''' <summary>
    ''' Holds the response rows shown in the grid. Handlers clear it before each command so stale
    ''' status is not left on screen.
    ''' </summary>
    Private dsRespuetas As New DataSetHerramientasImpresorasFiscales
  
    ''' <summary>
    ''' The grid is bound through a BindingSource rather than directly to the table, so that the
    ''' view can be sorted without changing the table.
    ''' </summary>
    Public Sub New()
        InitializeComponent()

        Dim bs As New BindingSource
        bs.DataSource = dsRespuetas.RESPUESTAS

        ' The rows are ordered by CAMPO. Today only one row (CAMPO 0) is ever added, so the order
        ' has no visible effect yet.
        bs.Sort = "CAMPO"

        dg.DataSource = bs
    End Sub

    Private Sub AbrirPuertoToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AbrirPuertoToolStripButton1.Click

        dsRespuetas.RESPUESTAS.Clear()

        Dim s As String = InputBox("Ingrese el número de puerto...", "ATENCION")

        Try
            ' The printer address and TCP port come from the local company configuration, not from
            ' the text typed into the prompt. If the connection fails, the error is shown and the
            ' handler returns early.
            pHasar.Conectar(oConfiguracionLocalEmpresa.IP_IMPRESORA_FISCAL, oConfiguracionLocalEmpresa.PUERTO_TCP_IMPRESORA_FISCAL, CShort(2000), CShort(2000))
        Catch ex As Exception
            oMessageBox.MostrarError(ex.Message, "HERRAMIENTAS > IMPRESORA FISCAL HASAR", "", Nothing)
            Exit Sub
        End Try


        If s <> "" Then

        End If

    End Sub

    Private Sub CancelarTodoToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CancelarTodoToolStripButton2.Click

        dsRespuetas.RESPUESTAS.Clear()


        ' The wait cursor, the progress window and the disabled form stop the user from sending a
        ' second command while the printer is busy. They are undone after the Try block, so both
        ' the success path and the caught-error path restore the form.
        Me.Cursor = Cursors.WaitCursor
        frmVentanaImprimiendoIF.Show()
        frmVentanaImprimiendoIF.txtComentarios.Text = "Cancelando todo ..."
        Me.Enabled = False

        Try

            pHasar.Cancelar()

            ' The status text is read from the driver only after Cancelar returns, so it shows the
            ' printer state after the cancel.
            MostrarCamposResupuestas()

            MessageBox.Show("Comando exitoso.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)


        Catch Excepcion As Exception

            oMessageBox.MostrarExepcion(Excepcion.Message, "Método TratarDeCancelarTodo de driver fiscal.", Excepcion, "Verifique las conexiones a la impresora.")

        End Try

        Me.Cursor = Cursors.Default
        Me.Enabled = True
        ' Disposing the default instance of the progress window closes it. The next access to
        ' frmVentanaImprimiendoIF creates a new instance.
        frmVentanaImprimiendoIF.Dispose()

    End Sub

    Private Sub CerrarPuertoToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CerrarPuertoToolStripButton2.Click
        dsRespuetas.RESPUESTAS.Clear()
    End Sub

    Private Sub SolicitiarEstadoToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SolicitiarEstadoToolStripButton1.Click


        dsRespuetas.RESPUESTAS.Clear()

        Me.Cursor = Cursors.WaitCursor
        frmVentanaImprimiendoIF.Show()
        frmVentanaImprimiendoIF.txtComentarios.Text = "Solicitando estado ..."
        Me.Enabled = False

        Try


            ' NoDocumento asks for status without tying it to any document type. The driver keeps
            ' the answer, and MostrarCamposResupuestas reads it back.
            pHasar.ConsultarEstado(HasarArgentina.TiposComprobante.NoDocumento)

            MostrarCamposResupuestas()


        Catch Excepcion As Exception
            oMessageBox.MostrarExepcion(Excepcion.Message, "Método PedidoDeStatus() de driver fiscal.", Excepcion, "Verifique las conexiones a la impresora.")

        End Try

        Me.Cursor = Cursors.Default
        Me.Enabled = True
        frmVentanaImprimiendoIF.Dispose()

    End Sub

    Private Sub EncabezadoToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EncabezadosToolStripButton1.Click

        dsRespuetas.RESPUESTAS.Clear()

        With frmHerramientas_impresoras_encabezado


            ' The dialog is modal, so CANCELADO and the text boxes are read only after the user
            ' closes it.
            .ShowDialog()

            If Not .CANCELADO Then

                Try
                    ' Integer.Parse throws on empty or non-numeric input, such as "abc". That case
                    ' is handled by the Catch below, which shows the error and disposes the dialog
                    ' before returning. The text goes to the tail zone, Zona1Cola, of the default
                    ' station.
                    pHasar.ConfigurarZona(Integer.Parse(.txtNumero.Text), Nothing, .txtTexto.Text, HasarArgentina.TiposDeEstacion.EstacionPorDefecto, HasarArgentina.ZonasDeLineasDeUsuario.Zona1Cola)
                    MostrarCamposResupuestas()
                Catch ex As Exception
                    oMessageBox.MostrarExepcion("Error interceptable.", "HERRAMIENTAS > IMPRESORAS FISCALES > HASAR", ex, Nothing)
                    .Dispose()
                    Exit Sub
                End Try

                MessageBox.Show("Comando exitoso.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)

            End If

            ' The dialog is disposed on both the cancelled path and the successful path. The error
            ' path disposes it inside the Catch.
            .Dispose()

        End With

    End Sub

  
    Private Sub CierreXToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CierreXToolStripButton1.Click

        dsRespuetas.RESPUESTAS.Clear()

        Try
            ' ReporteX asks the driver for an X-type closing report. It gives no message on
            ' success, only the refreshed status.
            pHasar.CerrarJornadaFiscal(HasarArgentina.TipoReporte.ReporteX)
            MostrarCamposResupuestas()
        Catch ex As Exception
            oMessageBox.MostrarExepcion("Error interceptable.", "HERRAMIENTAS > IMPRESORAS FISCALES > HASAR", ex, Nothing)
            Exit Sub
        End Try

    End Sub

    ''' <summary>
    ''' The method clears the table itself, so callers that do not clear first still end up with
    ''' exactly one row. That row has CAMPO 0 and the combined status text, which is an empty string
    ''' when no flag is set.
    ''' </summary>
    Private Sub MostrarCamposResupuestas()

        dsRespuetas.RESPUESTAS.Clear()

        Dim reg As DataSetHerramientasImpresorasFiscales.RESPUESTASRow = dsRespuetas.RESPUESTAS.NewRESPUESTASRow

        reg.CAMPO = 0
        reg.RESPUESTA = DescripcionErroresEstados()

        dsRespuetas.RESPUESTAS.AddRESPUESTASRow(reg)

    End Sub

    Private Sub AbrirTiqueToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AbrirTiqueToolStripMenuItem.Click
        Try
            ' The status refresh after the Try runs even when opening the document fails, so the
            ' grid shows the printer's last reported flags along with the error message.
            pHasar.AbrirDocumento(HasarArgentina.TiposComprobante.Tique)
        Catch ex As Exception
            oMessageBox.MostrarExepcion("No se pudo completar el comando.", "EnviarAbrirTique", ex, Nothing)
        End Try
        MostrarCamposResupuestas()
    End Sub

    Private Sub AbrirFacturaBToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AbrirFacturaBToolStripMenuItem.Click
        Try
            pHasar.AbrirDocumento(HasarArgentina.TiposComprobante.FacturaB)
        Catch ex As Exception
            oMessageBox.MostrarExepcion("No se pudo completar el comando.", "EnviarAbrirTique", ex, Nothing)
        End Try
        MostrarCamposResupuestas()
    End Sub

 
    Private Sub TiqueFacturaBToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TiqueFacturaBToolStripMenuItem.Click
        Try
            pHasar.AbrirDocumento(HasarArgentina.TiposComprobante.TiqueFacturaB)
        Catch ex As Exception
            oMessageBox.MostrarExepcion("No se pudo completar el comando.", "EnviarAbrirTique", ex, Nothing)
        End Try
        MostrarCamposResupuestas()
    End Sub

    Private Sub UltimoComprobanteBCToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltimoComprobanteBCToolStripButton2.Click

        Try
            ' The last voucher number is taken from the returned response object. The printer and
            ' fiscal flags shown next are read from the driver's stored last state.
            Dim oEstado As HasarArgentina.RespuestaConsultarEstado = pHasar.ConsultarEstado(HasarArgentina.TiposComprobante.NoDocumento)
            MessageBox.Show(oEstado.NumeroUltimoComprobante.ToString(), "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
            MostrarCamposResupuestas()
        Catch ex As Exception
            oMessageBox.MostrarExepcion("Error interceptable.", "HERRAMIENTAS > IMPRESORAS FISCALES > HASAR", ex, Nothing)
        End Try

    End Sub

    ''' <summary>
    ''' Builds one line per set flag, with the printer flags first and then the fiscal flags, in the
    ''' order of the checks below. Only entries that a check points to are ever used. For example,
    ''' if ErrorImpresora and TapaAbierta are both -1, the result is "Estado impresora: Error de
    ''' Impresora" and then "Estado impresora: Tapa de impresora abierta", each ending in a new
    ''' line.
    ''' </summary>
    Private Function DescripcionErroresEstados() As String

        Dim r As String = ""

        Dim oEstadoImpresora As HasarArgentina.EstadoImpresora = pHasar.ObtenerUltimoEstadoImpresora
        Dim oEstadoFiscal As HasarArgentina.EstadoFiscal = pHasar.ObtenerUltimoEstadoFiscal

        ' The arrays are declared with an upper bound of 15, so each holds 16 entries indexed 0 to
        ' 15. The text for a flag is found by the index used in its check, not by the flag's name.
        Dim aEstadoImpresora(15) As String

        aEstadoImpresora(0) = ""
        aEstadoImpresora(1) = ""
        aEstadoImpresora(2) = "Error de Impresora"
        aEstadoImpresora(3) = "Impresora Offline"
        aEstadoImpresora(4) = "Falta papel del diario"
        aEstadoImpresora(5) = "Falta papel de tiques"
        aEstadoImpresora(6) = "Buffer de impresora lleno"
        aEstadoImpresora(7) = ""
        aEstadoImpresora(8) = "Tapa de impresora abierta"
        aEstadoImpresora(9) = ""
        aEstadoImpresora(10) = ""
        aEstadoImpresora(11) = ""
        aEstadoImpresora(12) = ""
        aEstadoImpresora(13) = ""
        aEstadoImpresora(14) = "Cajón de dinero cerrado o ausente"
        aEstadoImpresora(15) = ""

        Dim aEstadoFiscal(15) As String

        aEstadoFiscal(0) = "Error en chequeo de memoria fiscal"
        aEstadoFiscal(1) = "Error en chequeo de la memoria de trabajo"
        aEstadoFiscal(2) = "Carga de bateria baja"
        aEstadoFiscal(3) = "Comando desconocido"
        aEstadoFiscal(4) = "Datos no validos en un campo"
        aEstadoFiscal(5) = "Comando no valido para el estado fiscal actual"
        aEstadoFiscal(6) = "Desborde del total"
        aEstadoFiscal(7) = "Memoria fiscal llena"
        aEstadoFiscal(8) = "Memoria fiscal a punto de llenarse"
        aEstadoFiscal(9) = ""
        aEstadoFiscal(10) = ""
        aEstadoFiscal(11) = "Error en ingreso de fecha"
        aEstadoFiscal(12) = ""
        aEstadoFiscal(13) = ""
        aEstadoFiscal(14) = ""
        aEstadoFiscal(15) = ""

        ' A flag counts as set only when it equals -1. Any other value, 0 or otherwise, adds
        ' nothing to the text.
        If oEstadoImpresora.ErrorImpresora = -1 Then
            'ErrorImpresora
            r += "Estado impresora: " & aEstadoImpresora(2) & vbNewLine
        End If

        If oEstadoImpresora.ImpresoraOffLine = -1 Then
            'ImpresoraOffLine
            r += "Estado impresora: " & aEstadoImpresora(3) & vbNewLine
        End If

        If oEstadoImpresora.FaltaPapelJournal = -1 Then
            'FaltaPapelJournal
            r += "Estado impresora: " & aEstadoImpresora(4) & vbNewLine
        End If

        If oEstadoImpresora.FaltaPapelReceipt = -1 Then
            'FaltaPapelReceipt
            r += "Estado impresora: " & aEstadoImpresora(5) & vbNewLine
        End If

        If oEstadoImpresora.TapaAbierta = -1 Then
            'TapaAbierta
            r += "Estado impresora: " & aEstadoImpresora(8) & vbNewLine
        End If

        If oEstadoImpresora.CajonAbierto = -1 Then
            'CajonAbierto
            r += "Estado impresora: " & aEstadoImpresora(14) & vbNewLine
        End If


        If oEstadoFiscal.ErrorMemoriaFiscal = -1 Then
            'ErrorMemoriaFiscal
            r += "Estado fiscal: " & aEstadoFiscal(0) & vbNewLine
        End If

        If oEstadoFiscal.ErrorMemoriaTrabajo = -1 Then
            'ErrorMemoriaTrabajo
            r += "Estado fiscal: " & aEstadoFiscal(1) & vbNewLine
        End If

        ' ErrorEjecucion is reported with the text at index 3, not at an index matching its
        ' position in the checks.
        If oEstadoFiscal.ErrorEjecucion = -1 Then
            'ErrorEjecucion
            r += "Estado fiscal: " & aEstadoFiscal(3) & vbNewLine
        End If

        If oEstadoFiscal.ErrorParametro = -1 Then
            'ErrorParametro
            r += "Estado fiscal: " & aEstadoFiscal(4) & vbNewLine
        End If


        If oEstadoFiscal.ErrorEstado = -1 Then
            'ErrorEstado
            r += "Estado fiscal: " & aEstadoFiscal(5) & vbNewLine
        End If

        If oEstadoFiscal.ErrorAritmetico = -1 Then
            'ErrorAritmetico
            r += "Estado fiscal: " & aEstadoFiscal(6) & vbNewLine
        End If

        If oEstadoFiscal.MemoriaFiscalLlena = -1 Then
            'MemoriaFiscalLlena
            r += "Estado fiscal: " & aEstadoFiscal(7) & vbNewLine
        End If

        Return r

    End Function

    ''' <summary>
    ''' The form stays disabled only for as long as the Prueba call runs on the UI thread.
    ''' </summary>
    Private Sub LoopToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LoopToolStripButton2.Click
        Me.Enabled = False
        oHerramientas_impresoras.Prueba()
        Me.Enabled = True
    End Sub

End Class

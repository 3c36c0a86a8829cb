' Provides a Windows form for querying the electronic-invoicing web service through the
' FE.Wsfev1v4 proxy types. The form offers health checks, the last authorized voucher number, a
' detailed view of one voucher, and reference tables that are shown in grid dialogs. It can also
' fetch exchange rates, either to display them or to write them into the local currency table, and
' it can rebuild a queried sale voucher as a record in the local electronic-invoice queue. Every
' handler reads authentication from the shared oWSFEV1 object and builds its own Service proxy,
' taking the URL from the web service type configured for the current CUIT record. All handlers
' report through the same txtRespuesta box and status label.
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports Fenix_Datos_GT
Imports Fenix_Mensajes_Pantalla
Imports ZenlaNix

''' <summary>
''' Each handler stands on its own and keeps no state in fields between clicks. Output is shared
''' only through txtRespuesta, LogToolStripStatusLabel and the cursor, and each handler resets these
''' itself.
''' </summary>
Public Class frmHerramientas_consultas_web_service

    ''' <summary>
    ''' Calls FEDummy on the shared oWSFEV1 object and shows only the AppServer status from the
    ''' reply. Any exception replaces the output with its message, so a failed call is still visible
    ''' to the user. The status label and cursor are reset after the Try block, so they are restored
    ''' on both the success path and the failure path.
    ''' </summary>
    Private Sub FEDummyAppServerToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FEDummyAppServerToolStripButton1.Click
        Dim oDummy As FE.Wsfev1v4.DummyResponse = Nothing


        Me.Cursor = Cursors.WaitCursor
        Me.LogToolStripStatusLabel.Text = "Esperando respuesta..."
        ' The call below is synchronous on the UI thread. Refresh forces the text box to repaint
        ' first, because the form cannot repaint while it waits for the service.
        Me.txtRespuesta.Refresh()

        Try

            oDummy = oWSFEV1.FEDummy

            Me.txtRespuesta.Text = oDummy.AppServer

        Catch ex As Exception
            Me.txtRespuesta.Text = ex.Message
        End Try

        Me.LogToolStripStatusLabel.Text = ""
        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Uses the same FEDummy round trip as the AppServer button but reports the AuthServer field.
    ''' Every click makes a fresh call, so the three dummy buttons can show statuses taken at
    ''' different moments.
    ''' </summary>
    Private Sub FEDummyAuthServerToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FEDummyAuthServerToolStripButton2.Click
        Dim oDummy As FE.Wsfev1v4.DummyResponse = Nothing


        Me.Cursor = Cursors.WaitCursor
        Me.LogToolStripStatusLabel.Text = "Esperando respuesta..."
        Me.txtRespuesta.Refresh()


        Try

            oDummy = oWSFEV1.FEDummy

            Me.txtRespuesta.Text = oDummy.AuthServer

        Catch ex As Exception
            Me.txtRespuesta.Text = ex.Message
        End Try

        Me.LogToolStripStatusLabel.Text = ""
        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Uses the same FEDummy round trip but reports the DbServer field of the reply. Error handling
    ''' and cleanup follow the other two dummy handlers.
    ''' </summary>
    Private Sub FEDummyDbSErverToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FEDummyDbSErverToolStripButton3.Click
        Dim oDummy As FE.Wsfev1v4.DummyResponse = Nothing


        Me.Cursor = Cursors.WaitCursor
        Me.LogToolStripStatusLabel.Text = "Esperando respuesta..."
        Me.txtRespuesta.Refresh()


        Try

            oDummy = oWSFEV1.FEDummy

            Me.txtRespuesta.Text = oDummy.DbServer

        Catch ex As Exception
            Me.txtRespuesta.Text = ex.Message
        End Try

        Me.LogToolStripStatusLabel.Text = ""
        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Early Exit Sub statements inside FECompUltimoAutorizado still return here, so the cursor is
    ''' reset on every path that does not throw.
    ''' </summary>
    Private Sub FECompUltimoAutorizadoToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FECompUltimoAutorizadoToolStripButton.Click

        Me.Cursor = Cursors.WaitCursor
        Me.FECompUltimoAutorizado()
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Asks for a voucher type and a point of sale, checks that a login ticket can be obtained, and
    ''' then asks for the last authorized number for that pair. The result is printed as
    ''' point-number followed by any errors and events. The dialog, the InputBox and the ticket step
    ''' each end the procedure early when their input is missing or invalid.
    ''' </summary>
    Private Sub FECompUltimoAutorizado()
        Dim ftn As Integer = 0
        Dim fptv As String
        Dim puntoDeVenta As Short
        Dim oTicketRequerido As FE.ClassLoginTicket
        Dim oFERecuperaLastCbte As FE.Wsfev1v4.FERecuperaLastCbteResponse


        ' This is the VB default form instance. After Dispose, the next access creates a new
        ' instance, so the dialog opens fresh on every click. ftn is taken from it only when the
        ' user did not cancel.
        With frmHerramientas_consultas_web_service_dialogo_comprobantes
            .ShowDialog()
            If .cancelado = False Then
                ftn = .codigo_comprobante
            End If
            .Dispose()
        End With


        ' ftn keeps its initial 0 when the dialog is cancelled, so a zero code is treated as
        ' "nothing chosen".
        If ftn = 0 Then Exit Sub

        'obtengo punto de venta
        fptv = InputBox("Ingrese el punto de venta.", "ATENCION", "", -1, -1)

        ' InputBox returns an empty string both when the user presses Cancel and when the field is
        ' left blank, and both cases end here.
        If fptv = "" Then Exit Sub

        ' The point of sale must fit a Short. For example, "12" is accepted, while "abc" and
        ' "40000" (above 32767) are rejected with a message.
        If Not Short.TryParse(fptv, puntoDeVenta) Then
            MessageBox.Show("Punto de venta incorrecto.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        'solicito ticket require
        Try
            Me.LogToolStripStatusLabel.Text = "Solicitando Tiket..."
            Me.StatusStrip1.Refresh()
            Me.Cursor = Cursors.WaitCursor
            ' The returned ticket is used only for the empty-response check below. The later
            ' service call goes through oWSFEV1 itself.
            oTicketRequerido = oWSFEV1.GetLoginTiket()

        Catch ex As Exception
            MessageBox.Show(ex.Message & ControlChars.NewLine & "Al intentar obtener el Tiket.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try

        Me.LogToolStripStatusLabel.Text = ""

        ' An empty TicketRespuesta is treated as a failed login, so the voucher query is not
        ' attempted.
        If oTicketRequerido.TicketRespuesta = "" Then
            MessageBox.Show("El Tiket obtenido resultó una cadena vacía. ", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        'invocando al web service
        oFERecuperaLastCbte = Nothing

        Me.LogToolStripStatusLabel.Text = "Ejecuntado FERecuperaLastCbteResponse ..."

        Try
            ' A failure here writes the exception text into the response box instead of showing a
            ' message box, and the status label keeps its "Ejecuntado" text.
            oFERecuperaLastCbte = oWSFEV1.FECompUltimoAutorizado(puntoDeVenta, ftn)
        Catch ex As Exception
            Me.txtRespuesta.Text = ex.Message
            Exit Sub
        End Try

        Me.LogToolStripStatusLabel.Text = ""

        If Not IsNothing(oFERecuperaLastCbte) Then
            ' Both parts are zero-padded. For example, point of sale 3 and voucher 145 produce
            ' "00003-00000145".
            Me.txtRespuesta.Text = Format(puntoDeVenta, "00000") & "-" & Format(oFERecuperaLastCbte.CbteNro, "00000000") & ControlChars.NewLine

            If Not IsNothing(oFERecuperaLastCbte.Errors) Then
                ' Each error adds its code and its message. No line break follows Msg, so
                ' consecutive entries run together on the same line.
                For i As Integer = 0 To oFERecuperaLastCbte.Errors.Length - 1
                    Me.txtRespuesta.Text = txtRespuesta.Text & "oFERecuperaLastCbte.Errors(i).Code: " & oFERecuperaLastCbte.Errors(i).Code.ToString & ControlChars.NewLine & "oFERecuperaLastCbte.Errors(i).Msg: " & oFERecuperaLastCbte.Errors(i).Msg
                Next
            End If

            If Not IsNothing(oFERecuperaLastCbte.Events) Then
                ' Events are formatted the same way as errors and are appended after them. A
                ' missing Events array simply adds nothing.
                For i As Integer = 0 To oFERecuperaLastCbte.Events.Length - 1
                    Me.txtRespuesta.Text = txtRespuesta.Text & "objFERecuperaLastCbte.Events(i).Code: " & oFERecuperaLastCbte.Events(i).Code.ToString & ControlChars.NewLine &
                        "oFERecuperaLastCbte.Events(i).Msg: " & oFERecuperaLastCbte.Events(i).Msg
                Next
            End If

        Else
            ' Shown when the service call returned Nothing without throwing.
            Me.txtRespuesta.Text = "No se obtuvo respuesta (oFERecuperaLastCbteResponse = Nothing)"
        End If

    End Sub

    Private Sub SalirToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalirToolStripButton.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Asks for a voucher type, then for a number and a point of sale, sends FECompConsultar, and
    ''' writes every field of the returned voucher into the response box. Fields come from the
    ''' header, the associated vouchers, the VAT rates, the taxes, the optional items and the
    ''' observations.
    ''' </summary>
    Private Sub FECompConsultarToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FECompConsultarToolStripButton.Click
        Dim ftn As Integer = 0
        Dim fNumero As Long = 0
        Dim fPuntoDeVenta As Integer
        Dim oFECompConsultaReq As FE.Wsfev1v4.FECompConsultaReq
        Dim oFECompConsultaResponse As FE.Wsfev1v4.FECompConsultaResponse

        ' Uses the same default-instance dialog as FECompUltimoAutorizado. A cancel leaves ftn at
        ' 0.
        With frmHerramientas_consultas_web_service_dialogo_comprobantes
            .ShowDialog()
            If .cancelado = False Then
                ftn = .codigo_comprobante
            End If
            .Dispose()
        End With


        If ftn = 0 Then Exit Sub

        'obtengo punto de venta
        With frmHerramientas_consultas_web_service_dialogo_numero_comprobante
            .ShowDialog()
            If .cancelado = False Then
                ' Long.Parse and Integer.Parse throw when the text boxes do not hold valid
                ' numbers, so the dialog is expected to hand back numeric text whenever it is not
                ' cancelled.
                fNumero = Long.Parse(.txtNumero_comprobante.Text)
                fPuntoDeVenta = Integer.Parse(.txtPunto_de_venta.Text)
            End If
            .Dispose()
        End With


        ' fNumero stays 0 on cancel, so a voucher number of zero is treated the same as
        ' cancelling.
        If fNumero = 0 Then Exit Sub

        oFECompConsultaReq = New FE.Wsfev1v4.FECompConsultaReq()

        oFECompConsultaReq.PtoVta = fPuntoDeVenta
        oFECompConsultaReq.CbteTipo = ftn
        oFECompConsultaReq.CbteNro = fNumero

        ' A new proxy is created for each request. Its URL is resolved in two steps: the CUIT
        ' record gives the web service type, and that type gives the URL. The same expression is
        ' repeated in every handler below, so changing how the endpoint is chosen means changing
        ' each copy.
        Dim oService As New FE.Wsfev1v4.Service

        oService.Url = oTIPOS_WEBSERVICES.SELECT_URLWSFEV1(oTABLA_CUITS.SELECT_FE_TIPO_WEBSERVICE(mDB.REGISTRO_CUIT))

        Me.LogToolStripStatusLabel.Text = "Invocando FECompConsultar..."
        ' Unlike the dummy handlers, this call is not wrapped in Try. A SOAP or network exception
        ' therefore propagates out of the click handler.
        oFECompConsultaResponse = oService.FECompConsultar(oWSFEV1.FEAuthRequest, oFECompConsultaReq)
        Me.LogToolStripStatusLabel.Text = ""

        ' The message mentions the CAE but is shown whenever the whole response object is missing.
        If IsNothing(oFECompConsultaResponse) Then
            MessageBox.Show("La respuesta obtenida no contiene el Número de CAE", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        'resultado
        Me.LogToolStripStatusLabel.Text = ""
        ' The text is rebuilt from empty by repeated concatenation, line by line. Any later line
        ' therefore appears below all earlier ones.
        Me.txtRespuesta.Text = ""
        If Not oFECompConsultaResponse.ResultGet Is Nothing Then
            ' Header fields that belong only to the detail request are read through DirectCast to
            ' FEDetRequest. The runtime type of ResultGet must be FEDetRequest or a subclass of
            ' it, or every such line throws InvalidCastException.
            Me.txtRespuesta.Text = Me.txtRespuesta.Text & "Fecha: " & DirectCast(oFECompConsultaResponse.ResultGet, FE.Wsfev1v4.FEDetRequest).CbteFch & ControlChars.NewLine
            Me.txtRespuesta.Text = Me.txtRespuesta.Text & "Número: " & DirectCast(oFECompConsultaResponse.ResultGet, FE.Wsfev1v4.FEDetRequest).CbteDesde.ToString & ControlChars.NewLine
            ' The numeric type code is shown, and then the local description. That description
            ' comes from mapping the code to the local sales type with SELECT_VENTAS_TIPO and then
            ' looking up that type's text.
            Me.txtRespuesta.Text = Me.txtRespuesta.Text & "Tipo: " & CStr(oFECompConsultaResponse.ResultGet.CbteTipo) & " - " & oTIPOS_COMPROBANTE.SELECT_DESCRIPCION(oTIPOS_COMPROBANTE.SELECT_VENTAS_TIPO(oFECompConsultaResponse.ResultGet.CbteTipo)) & ControlChars.NewLine
            Me.txtRespuesta.Text = Me.txtRespuesta.Text & "CAE: " & oFECompConsultaResponse.ResultGet.CodAutorizacion & ControlChars.NewLine
            Me.txtRespuesta.Text = Me.txtRespuesta.Text & "Fecha de vencimiento del CAE: " & oFECompConsultaResponse.ResultGet.FchVto & ControlChars.NewLine
            ' The concept code is passed straight to the concept table's description lookup, with
            ' no intermediate mapping.
            Me.txtRespuesta.Text = Me.txtRespuesta.Text & "Concepto: " & DirectCast(oFECompConsultaResponse.ResultGet, FE.Wsfev1v4.FEDetRequest).Concepto & " - " & oTIPOS_CONCEPTO_FE.SELECT_DESCRIPCION(DirectCast(oFECompConsultaResponse.ResultGet, FE.Wsfev1v4.FEDetRequest).Concepto) & ControlChars.NewLine
            Me.txtRespuesta.Text = Me.txtRespuesta.Text & "Fecha de servicio desde: " & DirectCast(oFECompConsultaResponse.ResultGet, FE.Wsfev1v4.FEDetRequest).FchServDesde & ControlChars.NewLine
            Me.txtRespuesta.Text = Me.txtRespuesta.Text & "Fecha de servicio hasta: " & DirectCast(oFECompConsultaResponse.ResultGet, FE.Wsfev1v4.FEDetRequest).FchServHasta & ControlChars.NewLine
            Me.txtRespuesta.Text = Me.txtRespuesta.Text & "Fecha de vencimiento de pago: " & DirectCast(oFECompConsultaResponse.ResultGet, FE.Wsfev1v4.FEDetRequest).FchVtoPago & ControlChars.NewLine
            ' The document type follows the same two-step lookup as the voucher type: the service
            ' code is mapped to the local type, and the local type gives the description.
            Me.txtRespuesta.Text = Me.txtRespuesta.Text & "Tipo de documento: " & CStr(DirectCast(oFECompConsultaResponse.ResultGet, FE.Wsfev1v4.FEDetRequest).DocTipo) & " - " & oTIPOS_DOCUMENTO.SELECT_DESCRIPCION(oTIPOS_DOCUMENTO.SELECT_TIPO(DirectCast(oFECompConsultaResponse.ResultGet, FE.Wsfev1v4.FEDetRequest).DocTipo)) & ControlChars.NewLine
            Me.txtRespuesta.Text = Me.txtRespuesta.Text & "Número de documento: " & CStr(DirectCast(oFECompConsultaResponse.ResultGet, FE.Wsfev1v4.FEDetRequest).DocNro) & ControlChars.NewLine
            Me.txtRespuesta.Text = Me.txtRespuesta.Text & "Tipo de emisión: " & oFECompConsultaResponse.ResultGet.EmisionTipo & ControlChars.NewLine
            Me.txtRespuesta.Text = Me.txtRespuesta.Text & "Fecha de proceso: " & oFECompConsultaResponse.ResultGet.FchProceso & ControlChars.NewLine
            ' The amounts are converted with CStr, so the decimal separator and format follow the
            ' current culture.
            Me.txtRespuesta.Text = Me.txtRespuesta.Text & "Importe Total: " & CStr(DirectCast(oFECompConsultaResponse.ResultGet, FE.Wsfev1v4.FEDetRequest).ImpTotal) & ControlChars.NewLine
            Me.txtRespuesta.Text = Me.txtRespuesta.Text & "Importe Importe neto no gravado: " & CStr(DirectCast(oFECompConsultaResponse.ResultGet, FE.Wsfev1v4.FEDetRequest).ImpTotConc) & ControlChars.NewLine
            Me.txtRespuesta.Text = Me.txtRespuesta.Text & "Importe Neto: " & CStr(DirectCast(oFECompConsultaResponse.ResultGet, FE.Wsfev1v4.FEDetRequest).ImpNeto) & ControlChars.NewLine
            Me.txtRespuesta.Text = Me.txtRespuesta.Text & "Importe Exento: " & CStr(DirectCast(oFECompConsultaResponse.ResultGet, FE.Wsfev1v4.FEDetRequest).ImpOpEx) & ControlChars.NewLine
            Me.txtRespuesta.Text = Me.txtRespuesta.Text & "Importe IVA: " & CStr(DirectCast(oFECompConsultaResponse.ResultGet, FE.Wsfev1v4.FEDetRequest).ImpIVA) & ControlChars.NewLine
            Me.txtRespuesta.Text = Me.txtRespuesta.Text & "Importe Tributos: " & CStr(DirectCast(oFECompConsultaResponse.ResultGet, FE.Wsfev1v4.FEDetRequest).ImpTrib) & ControlChars.NewLine
            Me.txtRespuesta.Text = Me.txtRespuesta.Text & "Tipo moneda: " & DirectCast(oFECompConsultaResponse.ResultGet, FE.Wsfev1v4.FEDetRequest).MonId & ControlChars.NewLine
            Me.txtRespuesta.Text = Me.txtRespuesta.Text & "Cotización de moneda informada: " & CStr(DirectCast(oFECompConsultaResponse.ResultGet, FE.Wsfev1v4.FEDetRequest).MonCotiz) & ControlChars.NewLine

            ' Two blank lines separate the header from the sections that follow.
            Me.txtRespuesta.Text = Me.txtRespuesta.Text & ControlChars.NewLine & ControlChars.NewLine

            'comprobante asociados
            If Not DirectCast(oFECompConsultaResponse.ResultGet, FE.Wsfev1v4.FEDetRequest).CbtesAsoc Is Nothing Then
                ' Each section prints a title and an underline when its array is present, and
                ' otherwise a single "none reported" line.
                Me.txtRespuesta.Text = Me.txtRespuesta.Text & "COMPROBANTES ASOCIADOS" & ControlChars.NewLine
                Me.txtRespuesta.Text = Me.txtRespuesta.Text & "----------------------" & ControlChars.NewLine & ControlChars.NewLine

                ' One three-line block is printed per associated voucher: point of sale, number
                ' and type, followed by a blank line.
                For Each cba As FE.Wsfev1v4.CbteAsoc In DirectCast(oFECompConsultaResponse.ResultGet, FE.Wsfev1v4.FEDetRequest).CbtesAsoc
                    Me.txtRespuesta.Text = Me.txtRespuesta.Text & "Punto de venta: " & CStr(cba.PtoVta) & ControlChars.NewLine
                    Me.txtRespuesta.Text = Me.txtRespuesta.Text & "Número de comprobante: " & CStr(cba.Nro) & ControlChars.NewLine
                    Me.txtRespuesta.Text = Me.txtRespuesta.Text & "Tipo de comprobante: " & CStr(cba.Tipo) & ControlChars.NewLine & ControlChars.NewLine
                Next
            Else
                Me.txtRespuesta.Text = Me.txtRespuesta.Text & "No se informaron comprobantes asociados" & ControlChars.NewLine & ControlChars.NewLine
            End If

            'iva
            If Not DirectCast(oFECompConsultaResponse.ResultGet, FE.Wsfev1v4.FEDetRequest).Iva Is Nothing Then
                Me.txtRespuesta.Text = Me.txtRespuesta.Text & " IVA" & ControlChars.NewLine
                Me.txtRespuesta.Text = Me.txtRespuesta.Text & " ---" & ControlChars.NewLine

                ' One block is printed per VAT rate entry, with its rate id, taxable base and
                ' amount.
                For Each iva As FE.Wsfev1v4.AlicIva In DirectCast(oFECompConsultaResponse.ResultGet, FE.Wsfev1v4.FEDetRequest).Iva
                    Me.txtRespuesta.Text = Me.txtRespuesta.Text & "Id: " & CStr(iva.Id) & ControlChars.NewLine
                    Me.txtRespuesta.Text = Me.txtRespuesta.Text & "Base imponible: " & CStr(iva.BaseImp) & ControlChars.NewLine
                    Me.txtRespuesta.Text = Me.txtRespuesta.Text & "Importe: " & CStr(iva.Importe) & ControlChars.NewLine & ControlChars.NewLine
                Next
            Else
                Me.txtRespuesta.Text = Me.txtRespuesta.Text & "No se informaron alícuotas" & ControlChars.NewLine & ControlChars.NewLine
            End If

            'tributos
            If Not DirectCast(oFECompConsultaResponse.ResultGet, FE.Wsfev1v4.FEDetRequest).Tributos Is Nothing Then
                Me.txtRespuesta.Text = Me.txtRespuesta.Text & "TRIBUTOS" & ControlChars.NewLine
                Me.txtRespuesta.Text = Me.txtRespuesta.Text & "--------" & ControlChars.NewLine & ControlChars.NewLine

                ' The tax Id goes through CInt before CStr, so it is printed as a plain integer.
                For Each tributo As FE.Wsfev1v4.Tributo In DirectCast(oFECompConsultaResponse.ResultGet, FE.Wsfev1v4.FEDetRequest).Tributos
                    Me.txtRespuesta.Text = Me.txtRespuesta.Text & "Id: " & CStr(CInt(tributo.Id)) & ControlChars.NewLine
                    Me.txtRespuesta.Text = Me.txtRespuesta.Text & "Descripción: " & tributo.Desc & ControlChars.NewLine
                    Me.txtRespuesta.Text = Me.txtRespuesta.Text & "Base imponible: " & CStr(tributo.BaseImp) & ControlChars.NewLine
                    Me.txtRespuesta.Text = Me.txtRespuesta.Text & "Alícuota: " & CStr(tributo.Alic) & ControlChars.NewLine
                    Me.txtRespuesta.Text = Me.txtRespuesta.Text & "Importe: " & CStr(tributo.Importe) & ControlChars.NewLine & ControlChars.NewLine
                Next
            Else
                Me.txtRespuesta.Text = Me.txtRespuesta.Text & "No se informaron tributos" & ControlChars.NewLine & ControlChars.NewLine
            End If

            'opcionales
            If Not DirectCast(oFECompConsultaResponse.ResultGet, FE.Wsfev1v4.FEDetRequest).Opcionales Is Nothing Then
                Me.txtRespuesta.Text = Me.txtRespuesta.Text & "OPCIONALES" & ControlChars.NewLine
                Me.txtRespuesta.Text = Me.txtRespuesta.Text & "----------" & ControlChars.NewLine & ControlChars.NewLine

                ' Optional entries are printed as Id and Valor pairs, exactly as the service
                ' returned them.
                For Each opcional As FE.Wsfev1v4.Opcional In DirectCast(oFECompConsultaResponse.ResultGet, FE.Wsfev1v4.FEDetRequest).Opcionales
                    Me.txtRespuesta.Text = Me.txtRespuesta.Text & "Id: " & opcional.Id & ControlChars.NewLine
                    Me.txtRespuesta.Text = Me.txtRespuesta.Text & "Valor: " & opcional.Valor & ControlChars.NewLine & ControlChars.NewLine
                Next
            Else
                Me.txtRespuesta.Text = Me.txtRespuesta.Text & "No se informaron opcionales" & ControlChars.NewLine & ControlChars.NewLine
            End If

            'observaciones
            If Not oFECompConsultaResponse.ResultGet.Observaciones Is Nothing Then
                ' Observations are printed only when present. Unlike the other sections, there is
                ' no "none reported" line when they are missing.
                Me.txtRespuesta.Text = Me.txtRespuesta.Text & "OBSERVACIONES" & ControlChars.NewLine
                Me.txtRespuesta.Text = Me.txtRespuesta.Text & "----------" & ControlChars.NewLine & ControlChars.NewLine

                For Each obs As FE.Wsfev1v4.Obs In oFECompConsultaResponse.ResultGet.Observaciones
                    Me.txtRespuesta.Text = Me.txtRespuesta.Text & "Codigo: " & CStr(obs.Code) & ControlChars.NewLine
                    Me.txtRespuesta.Text = Me.txtRespuesta.Text & "Descripcion: " & obs.Msg & ControlChars.NewLine & ControlChars.NewLine
                Next
            End If


        Else
            ' This text is reached when the response exists but holds no voucher data.
            Me.txtRespuesta.Text = Me.txtRespuesta.Text & "La respuesta no contiene datos"
        End If

    End Sub

    ''' <summary>
    ''' Requests the document type table and loads each entry into the dialog's dt table as
    ''' tipo/descripcion rows. The dialog is then shown modally. The dialog's dt must already define
    ''' those two columns, or the assignments throw.
    ''' </summary>
    Private Sub TiposDeDocumentoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TiposDeDocumentoToolStripMenuItem.Click
        Dim oWSFE As New FE.Wsfev1v4.Service
        Dim oResponse As FE.Wsfev1v4.DocTipoResponse

        oWSFE.Url = oTIPOS_WEBSERVICES.SELECT_URLWSFEV1(oTABLA_CUITS.SELECT_FE_TIPO_WEBSERVICE(mDB.REGISTRO_CUIT))

        'invoco al webservice
        Me.LogToolStripStatusLabel.Text = "Invocando FEParamGetTiposDoc..."
        oResponse = oWSFE.FEParamGetTiposDoc(oWSFEV1.FEAuthRequest)
        Me.LogToolStripStatusLabel.Text = ""

        Me.txtRespuesta.Text = ""

        ' A missing response and a response without ResultGet produce the same "empty response"
        ' message, so the two cases cannot be told apart on screen.
        If Not oResponse Is Nothing Then
            If Not oResponse.ResultGet Is Nothing Then
                ' Disposing the default instance after ShowDialog makes the next click build a new
                ' dialog. Without that, rows from an earlier query would remain in dt and add to
                ' the new ones.
                With frmHerramientas_consultas_web_service_tipos_documento
                    'cargo el dataset
                    For Each tdoc As FE.Wsfev1v4.DocTipo In oResponse.ResultGet
                        Dim nr As DataRow = .dt.NewRow
                        nr("tipo") = tdoc.Id
                        nr("descripcion") = tdoc.Desc
                        .dt.Rows.Add(nr)
                    Next

                    .Text = "Tipos de documento - (FEParamGetTiposDoc)"
                    .ShowDialog()
                    .Dispose()
                End With
            Else
                Me.txtRespuesta.Text = "Se obtuvo una respuesta vacía"
            End If
        Else
            Me.txtRespuesta.Text = "Se obtuvo una respuesta vacía"
        End If

    End Sub

    ''' <summary>
    ''' Same pattern as the document types, with the validity dates added. Each currency fills tipo,
    ''' descripcion, desde and hasta in the dialog's dt.
    ''' </summary>
    Private Sub HerramientasTiposDeMonedaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HerramientasTiposDeMonedaToolStripMenuItem.Click
        Dim oWSFE As New FE.Wsfev1v4.Service
        Dim oResponse As FE.Wsfev1v4.MonedaResponse

        oWSFE.Url = oTIPOS_WEBSERVICES.SELECT_URLWSFEV1(oTABLA_CUITS.SELECT_FE_TIPO_WEBSERVICE(mDB.REGISTRO_CUIT))

        'invoco al webservice
        Me.LogToolStripStatusLabel.Text = "Invocando FEParamGetTiposMonedas..."
        oResponse = oWSFE.FEParamGetTiposMonedas(oWSFEV1.FEAuthRequest)
        Me.LogToolStripStatusLabel.Text = ""

        Me.txtRespuesta.Text = ""

        If Not oResponse Is Nothing Then
            If Not oResponse.ResultGet Is Nothing Then
                With frmHerramientas_consultas_web_service_tipos_moneda
                    'cargo el dataset
                    For Each moneda As FE.Wsfev1v4.Moneda In oResponse.ResultGet
                        Dim nr As DataRow = .dt.NewRow
                        nr("tipo") = moneda.Id
                        nr("descripcion") = moneda.Desc
                        nr("desde") = moneda.FchDesde
                        nr("hasta") = moneda.FchHasta
                        .dt.Rows.Add(nr)

                    Next

                    .Text = "Tipos de moneda - (FEParamGetTiposMonedas)"
                    .ShowDialog()
                    .Dispose()
                End With
            Else
                Me.txtRespuesta.Text = "Se obtuvo una respuesta vacía"
            End If
        Else
            Me.txtRespuesta.Text = "Se obtuvo una respuesta vacía"
        End If

    End Sub

    ''' <summary>
    ''' Loads voucher types, and also copies the response's errors and events into the dialog's
    ''' dtErrores and dtEventos tables. Errors and events are only copied when ResultGet is present,
    ''' because they are read inside that branch.
    ''' </summary>
    Private Sub TiposDeComprobanteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TiposDeComprobanteToolStripMenuItem.Click
        Dim oWSFE As New FE.Wsfev1v4.Service
        Dim oResponse As FE.Wsfev1v4.CbteTipoResponse

        oWSFE.Url = oTIPOS_WEBSERVICES.SELECT_URLWSFEV1(oTABLA_CUITS.SELECT_FE_TIPO_WEBSERVICE(mDB.REGISTRO_CUIT))

        'invoco al webservice
        Me.LogToolStripStatusLabel.Text = "Invocando FEParamGetTiposCbte..."
        oResponse = oWSFE.FEParamGetTiposCbte(oWSFEV1.FEAuthRequest)
        Me.LogToolStripStatusLabel.Text = ""

        Me.txtRespuesta.Text = ""

        If Not oResponse Is Nothing Then
            If Not oResponse.ResultGet Is Nothing Then
                With frmHerramientas_consultas_web_service_tipo_comprobante
                    'cargo el dataset
                    For Each ctipo As FE.Wsfev1v4.CbteTipo In oResponse.ResultGet
                        Dim nr As DataRow = .dt.NewRow
                        nr("tipo") = ctipo.Id
                        nr("descripcion") = ctipo.Desc
                        nr("desde") = ctipo.FchDesde
                        nr("hasta") = ctipo.FchHasta
                        .dt.Rows.Add(nr)
                    Next

                    'errores
                    If Not oResponse.Errors Is Nothing Then
                        ' Each Err becomes one codigo/descripcion row. A null Errors array leaves
                        ' dtErrores empty.
                        For Each er As FE.Wsfev1v4.Err In oResponse.Errors
                            Dim nr As DataRow = .dtErrores.NewRow
                            nr("codigo") = er.Code
                            nr("descripcion") = er.Msg
                            .dtErrores.Rows.Add(nr)
                        Next
                    End If

                    'eventos
                    If Not oResponse.Events Is Nothing Then
                        For Each Ev As FE.Wsfev1v4.Evt In oResponse.Events
                            Dim nr As DataRow = .dtEventos.NewRow
                            nr("codigo") = Ev.Code
                            nr("descripcion") = Ev.Msg
                            .dtEventos.Rows.Add(nr)
                        Next
                    End If

                    .ShowDialog()
                    .Dispose()
                End With
            Else
                Me.txtRespuesta.Text = "Se obtuvo una respuesta vacía"
            End If
        Else
            Me.txtRespuesta.Text = "Se obtuvo una respuesta vacía"
        End If
    End Sub

    ''' <summary>
    ''' Same flow as the voucher types, for the concept table: data rows first, then errors, then
    ''' events, all into one dialog.
    ''' </summary>
    Private Sub TiposDeConceptoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TiposDeConceptoToolStripMenuItem.Click
        Dim oWSFE As New FE.Wsfev1v4.Service
        Dim oResponse As FE.Wsfev1v4.ConceptoTipoResponse

        oWSFE.Url = oTIPOS_WEBSERVICES.SELECT_URLWSFEV1(oTABLA_CUITS.SELECT_FE_TIPO_WEBSERVICE(mDB.REGISTRO_CUIT))

        'invoco al webservice
        Me.LogToolStripStatusLabel.Text = "Invocando FEParamGetTiposConcepto..."
        oResponse = oWSFE.FEParamGetTiposConcepto(oWSFEV1.FEAuthRequest)
        Me.LogToolStripStatusLabel.Text = ""

        Me.txtRespuesta.Text = ""

        If Not oResponse Is Nothing Then
            If Not oResponse.ResultGet Is Nothing Then
                With frmHerramientas_consultas_web_service_tipo_concepto
                    'cargo el dataset
                    For Each ctipo As FE.Wsfev1v4.ConceptoTipo In oResponse.ResultGet
                        Dim nr As DataRow = .dt.NewRow
                        nr("tipo") = ctipo.Id
                        nr("descripcion") = ctipo.Desc
                        nr("desde") = ctipo.FchDesde
                        nr("hasta") = ctipo.FchHasta
                        .dt.Rows.Add(nr)
                    Next

                    'errores
                    If Not oResponse.Errors Is Nothing Then
                        For Each er As FE.Wsfev1v4.Err In oResponse.Errors
                            Dim nr As DataRow = .dtErrores.NewRow
                            nr("codigo") = er.Code
                            nr("descripcion") = er.Msg
                            .dtErrores.Rows.Add(nr)
                        Next
                    End If

                    'eventos
                    If Not oResponse.Events Is Nothing Then
                        For Each Ev As FE.Wsfev1v4.Evt In oResponse.Events
                            Dim nr As DataRow = .dtEventos.NewRow
                            nr("codigo") = Ev.Code
                            nr("descripcion") = Ev.Msg
                            .dtEventos.Rows.Add(nr)
                        Next
                    End If

                    .ShowDialog()
                    .Dispose()
                End With
            Else
                Me.txtRespuesta.Text = "Se obtuvo una respuesta vacía"
            End If
        Else
            Me.txtRespuesta.Text = "Se obtuvo una respuesta vacía"
        End If
    End Sub

    ''' <summary>
    ''' Same flow as the voucher types, for the VAT rate types.
    ''' </summary>
    Private Sub TiposAlícuotasToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TiposAlícuotasToolStripMenuItem.Click
        Dim oWSFE As New FE.Wsfev1v4.Service
        Dim oResponse As FE.Wsfev1v4.IvaTipoResponse

        oWSFE.Url = oTIPOS_WEBSERVICES.SELECT_URLWSFEV1(oTABLA_CUITS.SELECT_FE_TIPO_WEBSERVICE(mDB.REGISTRO_CUIT))

        'invoco al webservice
        Me.LogToolStripStatusLabel.Text = "Invocando FEParamGetTiposIva..."
        oResponse = oWSFE.FEParamGetTiposIva(oWSFEV1.FEAuthRequest)
        Me.LogToolStripStatusLabel.Text = ""

        Me.txtRespuesta.Text = ""

        If Not oResponse Is Nothing Then
            If Not oResponse.ResultGet Is Nothing Then
                With frmHerramientas_consultas_web_service_tipos_iva
                    'cargo el dataset
                    For Each ctipo As FE.Wsfev1v4.IvaTipo In oResponse.ResultGet
                        Dim nr As DataRow = .dt.NewRow
                        nr("tipo") = ctipo.Id
                        nr("descripcion") = ctipo.Desc
                        nr("desde") = ctipo.FchDesde
                        nr("hasta") = ctipo.FchHasta
                        .dt.Rows.Add(nr)
                    Next

                    'errores
                    If Not oResponse.Errors Is Nothing Then
                        For Each er As FE.Wsfev1v4.Err In oResponse.Errors
                            Dim nr As DataRow = .dtErrores.NewRow
                            nr("codigo") = er.Code
                            nr("descripcion") = er.Msg
                            .dtErrores.Rows.Add(nr)
                        Next
                    End If

                    'eventos
                    If Not oResponse.Events Is Nothing Then
                        For Each Ev As FE.Wsfev1v4.Evt In oResponse.Events
                            Dim nr As DataRow = .dtEventos.NewRow
                            nr("codigo") = Ev.Code
                            nr("descripcion") = Ev.Msg
                            .dtEventos.Rows.Add(nr)
                        Next
                    End If

                    .ShowDialog()
                    .Dispose()
                End With
            Else
                Me.txtRespuesta.Text = "Se obtuvo una respuesta vacía"
            End If
        Else
            Me.txtRespuesta.Text = "Se obtuvo una respuesta vacía"
        End If
    End Sub

    ''' <summary>
    ''' Same flow as the voucher types, for the optional item types.
    ''' </summary>
    Private Sub TiposOpcionalToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TiposOpcionalToolStripMenuItem.Click
        Dim oWSFE As New FE.Wsfev1v4.Service
        Dim oResponse As FE.Wsfev1v4.OpcionalTipoResponse

        oWSFE.Url = oTIPOS_WEBSERVICES.SELECT_URLWSFEV1(oTABLA_CUITS.SELECT_FE_TIPO_WEBSERVICE(mDB.REGISTRO_CUIT))

        'invoco al webservice
        Me.LogToolStripStatusLabel.Text = "Invocando FEParamGetTiposOpcional..."
        oResponse = oWSFE.FEParamGetTiposOpcional(oWSFEV1.FEAuthRequest)
        Me.LogToolStripStatusLabel.Text = ""

        Me.txtRespuesta.Text = ""

        If Not oResponse Is Nothing Then
            If Not oResponse.ResultGet Is Nothing Then
                With frmHerramientas_consultas_web_service_tipos_opcional
                    'cargo el dataset
                    For Each ctipo As FE.Wsfev1v4.OpcionalTipo In oResponse.ResultGet
                        Dim nr As DataRow = .dt.NewRow
                        nr("tipo") = ctipo.Id
                        nr("descripcion") = ctipo.Desc
                        nr("desde") = ctipo.FchDesde
                        nr("hasta") = ctipo.FchHasta
                        .dt.Rows.Add(nr)
                    Next

                    'errores
                    If Not oResponse.Errors Is Nothing Then
                        For Each er As FE.Wsfev1v4.Err In oResponse.Errors
                            Dim nr As DataRow = .dtErrores.NewRow
                            nr("codigo") = er.Code
                            nr("descripcion") = er.Msg
                            .dtErrores.Rows.Add(nr)
                        Next
                    End If

                    'eventos
                    If Not oResponse.Events Is Nothing Then
                        For Each Ev As FE.Wsfev1v4.Evt In oResponse.Events
                            Dim nr As DataRow = .dtEventos.NewRow
                            nr("codigo") = Ev.Code
                            nr("descripcion") = Ev.Msg
                            .dtEventos.Rows.Add(nr)
                        Next
                    End If

                    .ShowDialog()
                    .Dispose()
                End With
            Else
                Me.txtRespuesta.Text = "Se obtuvo una respuesta vacía"
            End If
        Else
            Me.txtRespuesta.Text = "Se obtuvo una respuesta vacía"
        End If
    End Sub

    ''' <summary>
    ''' Same flow as the voucher types, for the tax types.
    ''' </summary>
    Private Sub TiposDeTributoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TiposDeTributoToolStripMenuItem.Click
        Dim oWSFE As New FE.Wsfev1v4.Service
        Dim oResponse As FE.Wsfev1v4.FETributoResponse

        oWSFE.Url = oTIPOS_WEBSERVICES.SELECT_URLWSFEV1(oTABLA_CUITS.SELECT_FE_TIPO_WEBSERVICE(mDB.REGISTRO_CUIT))

        'invoco al webservice
        Me.LogToolStripStatusLabel.Text = "Invocando FEParamGetTiposTributos..."
        oResponse = oWSFE.FEParamGetTiposTributos(oWSFEV1.FEAuthRequest)
        Me.LogToolStripStatusLabel.Text = ""

        Me.txtRespuesta.Text = ""

        If Not oResponse Is Nothing Then
            If Not oResponse.ResultGet Is Nothing Then
                With frmHerramientas_consultas_web_service_tipos_tributo
                    'cargo el dataset
                    For Each ctipo As FE.Wsfev1v4.TributoTipo In oResponse.ResultGet
                        Dim nr As DataRow = .dt.NewRow
                        nr("tipo") = ctipo.Id
                        nr("descripcion") = ctipo.Desc
                        nr("desde") = ctipo.FchDesde
                        nr("hasta") = ctipo.FchHasta
                        .dt.Rows.Add(nr)
                    Next

                    'errores
                    If Not oResponse.Errors Is Nothing Then
                        For Each er As FE.Wsfev1v4.Err In oResponse.Errors
                            Dim nr As DataRow = .dtErrores.NewRow
                            nr("codigo") = er.Code
                            nr("descripcion") = er.Msg
                            .dtErrores.Rows.Add(nr)
                        Next
                    End If

                    'eventos
                    If Not oResponse.Events Is Nothing Then
                        For Each Ev As FE.Wsfev1v4.Evt In oResponse.Events
                            Dim nr As DataRow = .dtEventos.NewRow
                            nr("codigo") = Ev.Code
                            nr("descripcion") = Ev.Msg
                            .dtEventos.Rows.Add(nr)
                        Next
                    End If

                    .ShowDialog()
                    .Dispose()
                End With
            Else
                Me.txtRespuesta.Text = "Se obtuvo una respuesta vacía"
            End If
        Else
            Me.txtRespuesta.Text = "Se obtuvo una respuesta vacía"
        End If
    End Sub

    ''' <summary>
    ''' Loads points of sale with number, emission type, blocked flag and closing date. Only the
    ''' whole response is checked for Nothing before ResultGet is enumerated.
    ''' </summary>
    Private Sub PuntosDeVentaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PuntosDeVentaToolStripMenuItem.Click
        Dim oWSFE As New FE.Wsfev1v4.Service
        Dim oResponse As FE.Wsfev1v4.FEPtoVentaResponse

        oWSFE.Url = oTIPOS_WEBSERVICES.SELECT_URLWSFEV1(oTABLA_CUITS.SELECT_FE_TIPO_WEBSERVICE(mDB.REGISTRO_CUIT))

        'invoco al webservice
        Me.LogToolStripStatusLabel.Text = "Invocando FEParamGetPtosVenta..."
        oResponse = oWSFE.FEParamGetPtosVenta(oWSFEV1.FEAuthRequest)
        Me.LogToolStripStatusLabel.Text = ""

        Me.txtRespuesta.Text = ""

        If Not oResponse Is Nothing Then

            With frmHerramientas_consultas_web_service_puntos_venta
                'cargo el dataset
                For Each ptov As FE.Wsfev1v4.PtoVenta In oResponse.ResultGet
                    Dim nr As DataRow = .dt.NewRow
                    nr("numero") = ptov.Nro
                    nr("tipo_emision") = ptov.EmisionTipo
                    nr("bloqueado") = ptov.Bloqueado
                    nr("fecha_baja") = ptov.FchBaja
                    .dt.Rows.Add(nr)
                Next

                'errores
                If Not oResponse.Errors Is Nothing Then
                    For Each er As FE.Wsfev1v4.Err In oResponse.Errors
                        Dim nr As DataRow = .dtErrores.NewRow
                        nr("codigo") = er.Code
                        nr("descripcion") = er.Msg
                        .dtErrores.Rows.Add(nr)
                    Next
                End If

                'eventos
                If Not oResponse.Events Is Nothing Then
                    For Each Ev As FE.Wsfev1v4.Evt In oResponse.Events
                        Dim nr As DataRow = .dtEventos.NewRow
                        nr("codigo") = Ev.Code
                        nr("descripcion") = Ev.Msg
                        .dtEventos.Rows.Add(nr)
                    Next
                End If

                .ShowDialog()
                .Dispose()
            End With

        Else
            Me.txtRespuesta.Text = "Se obtuvo una respuesta vacía"
        End If

    End Sub

    ''' <summary>
    ''' Builds a table of customs exchange rates. It first obtains the local list of currency codes,
    ''' then makes one FEParamGetCotizacion call per currency, collecting rates, errors and events
    ''' into a single dialog. A failure while building the currency list shows its message and stops
    ''' before any service call is made.
    ''' </summary>
    Private Sub ContizaciónAduanaFEParamGetCotizacionToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ContizaciónAduanaFEParamGetCotizacionToolStripMenuItem.Click

        Dim dtTiposMoneda As DataTable

        Try
            dtTiposMoneda = mConsultas_ws.WS_DATA_TABLE_TIPOS_MONEDA()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try

        Dim oWSFE As New FE.Wsfev1v4.Service
        Dim oResponse As FE.Wsfev1v4.FECotizacionResponse

        oWSFE.Url = oTIPOS_WEBSERVICES.SELECT_URLWSFEV1(oTABLA_CUITS.SELECT_FE_TIPO_WEBSERVICE(mDB.REGISTRO_CUIT))

        'invoco al webservice
        Me.LogToolStripStatusLabel.Text = "Invocando FEParamGetCotizacion..."

        ' The status label set above is not cleared in this handler, so it keeps showing the
        ' invoke message after the dialog closes.
        Me.txtRespuesta.Text = ""

        ' An empty currency list ends with the same "empty response" text that the other handlers
        ' use for a missing reply.
        If dtTiposMoneda.Rows.Count > 0 Then

            With frmHerramientas_consultas_web_service_contizacion_aduana
                'cargo el dataset

                Dim drTipoMoneda As DataRow

                For Each drTipoMoneda In dtTiposMoneda.Rows

                    Dim nr As DataRow = .dt.NewRow
                    ' The "tipo" column of each currency row is the code sent to the service. The
                    ' empty third argument is passed unchanged to FEParamGetCotizacion.
                    oResponse = oWSFE.FEParamGetCotizacion(oWSFEV1.FEAuthRequest, drTipoMoneda("tipo").ToString, "")

                    If Not oResponse Is Nothing Then
                        If Not oResponse.ResultGet Is Nothing Then
                            nr("tipo") = drTipoMoneda("tipo").ToString
                            nr("cotizacion") = oResponse.ResultGet.MonCotiz
                            nr("fecha") = oResponse.ResultGet.FchCotiz
                            ' Only replies that carry a ResultGet add their row to dt. In the two
                            ' other branches nr is filled but never added, so those currencies do
                            ' not appear in the grid.
                            .dt.Rows.Add(nr)
                        Else
                            nr("tipo") = drTipoMoneda("tipo").ToString
                            nr("cotizacion") = DBNull.Value
                            nr("fecha") = DBNull.Value
                        End If
                    Else
                        nr("tipo") = drTipoMoneda("tipo").ToString
                        nr("cotizacion") = Nothing
                        nr("fecha") = Nothing
                    End If

                    'errores
                    If Not oResponse.Errors Is Nothing Then
                        ' Errors and events from every currency are added to the same two tables,
                        ' so the dialog lists them all together, with nothing showing which
                        ' currency each came from.
                        For Each er As FE.Wsfev1v4.Err In oResponse.Errors
                            Dim nrer As DataRow = .dtErrores.NewRow
                            nrer("codigo") = er.Code
                            nrer("descripcion") = er.Msg
                            .dtErrores.Rows.Add(nrer)
                        Next
                    End If

                    'eventos
                    If Not oResponse.Events Is Nothing Then
                        For Each Ev As FE.Wsfev1v4.Evt In oResponse.Events
                            Dim nre As DataRow = .dtEventos.NewRow
                            nre("codigo") = Ev.Code
                            nre("descripcion") = Ev.Msg
                            .dtEventos.Rows.Add(nre)
                        Next
                    End If

                Next

                .ShowDialog()
                .Dispose()
            End With

        Else
            Me.txtRespuesta.Text = "Se obtuvo una respuesta vacía"
        End If
    End Sub

    ''' <summary>
    ''' The form size comes from the _WIDTH_VENTANA and _HEIGHT_VENTANA values rather than from the
    ''' designer layout.
    ''' </summary>
    Private Sub frmHerramientas_consultas_web_service_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Width = _WIDTH_VENTANA
        Me.Height = _HEIGHT_VENTANA
    End Sub

    ''' <summary>
    ''' Asks for a date and validates it with Date.TryParse, which uses the current culture. It then
    ''' requests the exchange rate for the literal currency code "DOL" and prints the rate date and
    ''' the amount.
    ''' </summary>
    Private Sub CotizacionToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CotizacionToolStripButton1.Click
        Dim fec As String
        Dim fecha As Date


        Me.Cursor = Cursors.WaitCursor

        fec = InputBox("Inrese la fecha.", "", "", -1, -1)

        ' An empty or cancelled InputBox ends the handler here. The wait cursor set just above is
        ' not reset on this path or on the invalid-date path.
        If fec = "" Then Exit Sub

        If Not Date.TryParse(fec, fecha) Then
            MessageBox.Show("Fecha inválida.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If


        Dim oWSFE As New FE.Wsfev1v4.Service
        Dim oResponse As FE.Wsfev1v4.FECotizacionResponse

        oWSFE.Url = oTIPOS_WEBSERVICES.SELECT_URLWSFEV1(oTABLA_CUITS.SELECT_FE_TIPO_WEBSERVICE(mDB.REGISTRO_CUIT))

        'invoco al webservice
        Me.LogToolStripStatusLabel.Text = "Invocando FEParamGetCotizacion..."
        oResponse = oWSFE.FEParamGetCotizacion(oWSFEV1.FEAuthRequest, "DOL", "")
        Me.LogToolStripStatusLabel.Text = ""

        Me.txtRespuesta.Text = ""

        If Not oResponse Is Nothing Then
            Me.txtRespuesta.Text = "Fecha de cotización: " & oResponse.ResultGet.FchCotiz
            Me.txtRespuesta.Text = Me.txtRespuesta.Text & ControlChars.NewLine & "Importe de cotización: " & oResponse.ResultGet.MonCotiz
        Else
            Me.txtRespuesta.Text = "Se obtuvo una respuesta vacía"
        End If

        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Refreshes the stored exchange rates. Each non-peso currency in TIPOS_MONEDA is sent to the
    ''' service under its TIPO_AFIP code, and the returned rate is written back with
    ''' UPDATE_COTIZACION_VENTAS. The confirmation dialog defaults to its second button, so pressing
    ''' Enter answers No and nothing is updated.
    ''' </summary>
    Private Sub LeerCotizacionesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LeerCotizacionesToolStripMenuItem.Click

        If oMessageBox.MostrarPregunta("Está seguro que desea actualizar las cotizaciones de moneda extranjera?", _
            "HERRAMIENTAS > WEBSERVICE >", _
            MessageBoxDefaultButton.Button2, _
            MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then Exit Sub

        Dim oWSFE As New FE.Wsfev1v4.Service
        Dim oResponse As FE.Wsfev1v4.FECotizacionResponse

        oWSFE.Url = oTIPOS_WEBSERVICES.SELECT_URLWSFEV1(oTABLA_CUITS.SELECT_FE_TIPO_WEBSERVICE(mDB.REGISTRO_CUIT))

        'invoco al webservice
        Me.LogToolStripStatusLabel.Text = "Invocando FEParamGetCotizacion..."

        ' Both Using blocks close the connection and dispose the adapter even if something inside
        ' them throws. The connection is used only to read the currency list, and the updates go
        ' through oTIPOS_MONEDA.
        Using oConeccion As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))

            oConeccion.Open()

            Dim dt As New DataTable

            Using da As New SqlDataAdapter("SELECT * FROM TIPOS_MONEDA", oConeccion)

                ' Fill loads all TIPOS_MONEDA rows before any service call, so the loop works on a
                ' snapshot of that table.
                da.Fill(dt)

                For i As Integer = 0 To dt.Rows.Count - 1

                    ' The TIPO column must fit in a Byte (0–255) for CByte. Rows equal to PESOS
                    ' are skipped, so the local currency never gets a rate written.
                    If CByte(dt.Rows(i)("TIPO")) <> mTiposGeneral.TiposMonedaENUM.PESOS Then

                        Try
                            oResponse = oWSFE.FEParamGetCotizacion(oWSFEV1.FEAuthRequest, dt.Rows(i)("TIPO_AFIP").ToString, "")

                            ' When the response itself is Nothing, reading ResultGet throws. The
                            ' exception is caught below and ends in the same zero update.
                            If Not oResponse.ResultGet Is Nothing Then
                                oTIPOS_MONEDA.UPDATE_COTIZACION_VENTAS(CByte(dt.Rows(i)("TIPO")), oResponse.ResultGet.MonCotiz)
                            Else
                                ' A reply without ResultGet stores 0 for that currency. For
                                ' example, if two foreign currencies are listed and only one has a
                                ' rate, the other is still written, with a rate of 0.
                                oTIPOS_MONEDA.UPDATE_COTIZACION_VENTAS(CByte(dt.Rows(i)("TIPO")), 0)
                            End If
                        Catch ex As Exception
                            ' Any failure for one currency, whether from the network or the
                            ' service, writes 0 for that currency and lets the loop continue with
                            ' the next row.
                            oTIPOS_MONEDA.UPDATE_COTIZACION_VENTAS(CByte(dt.Rows(i)("TIPO")), 0)
                        End Try


                    End If


                Next

            End Using

        End Using

        Me.LogToolStripStatusLabel.Text = ""
    End Sub

    ''' <summary>
    ''' Rebuilds a queried sale voucher as a record in the local electronic-invoice queue. It
    ''' queries the voucher, asks the user for a seller, cash box, warehouse, business unit,
    ''' establishment, price list, activity and item, and builds one item line per VAT rate plus one
    ''' treasury line for the total. After checking for duplicates, it inserts everything in one
    ''' transaction. The queue record is later confirmed through the queue screen.
    ''' </summary>
    Private Sub GrabarColaVentaToolStripButton5_Click(sender As Object, e As EventArgs) Handles GrabarColaVentaToolStripButton5.Click

        Dim ftn As Integer = 0
        Dim fNumero As Long = 0
        Dim fPuntoDeVenta As Integer
        Dim oFECompConsultaReq As FE.Wsfev1v4.FECompConsultaReq
        Dim oFECompConsultaResponse As FE.Wsfev1v4.FECompConsultaResponse

        ' Same voucher-type and number dialogs as FECompConsultar, with the same cancel rule: a
        ' zero type or a zero number ends the handler.
        With frmHerramientas_consultas_web_service_dialogo_comprobantes
            .ShowDialog()
            If .cancelado = False Then
                ftn = .codigo_comprobante
            End If
            .Dispose()
        End With


        If ftn = 0 Then Exit Sub

        'obtengo punto de venta
        With frmHerramientas_consultas_web_service_dialogo_numero_comprobante
            .ShowDialog()
            If .cancelado = False Then
                fNumero = Long.Parse(.txtNumero_comprobante.Text)
                fPuntoDeVenta = Integer.Parse(.txtPunto_de_venta.Text)
            End If
            .Dispose()
        End With


        If fNumero = 0 Then Exit Sub

        oFECompConsultaReq = New FE.Wsfev1v4.FECompConsultaReq()

        oFECompConsultaReq.PtoVta = fPuntoDeVenta
        oFECompConsultaReq.CbteTipo = ftn
        oFECompConsultaReq.CbteNro = fNumero

        Dim oService As New FE.Wsfev1v4.Service

        oService.Url = oTIPOS_WEBSERVICES.SELECT_URLWSFEV1(oTABLA_CUITS.SELECT_FE_TIPO_WEBSERVICE(mDB.REGISTRO_CUIT))

        Me.LogToolStripStatusLabel.Text = "Invocando FECompConsultar..."
        ' This call is not in a Try block, so a service exception leaves the handler before
        ' anything is written.
        oFECompConsultaResponse = oService.FECompConsultar(oWSFEV1.FEAuthRequest, oFECompConsultaReq)
        Me.LogToolStripStatusLabel.Text = ""

        If oFECompConsultaResponse Is Nothing Then
            MessageBox.Show("La respuesta obtenida no contiene el Número de CAE", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        ' Without ResultGet there are no amounts to copy, so the procedure stops here, before any
        ' lookup dialog is opened.
        If oFECompConsultaResponse.ResultGet Is Nothing Then
            oMessageBox.MostrarError("La respuesta del web service no contiene datos.", "HERRAMIENTAS > CONSULTAS WEB SERVICE > Grabar factura desde web service", "", Nothing)
            Exit Sub
        End If

        'arrancando a grabar la factura de VENTA

        Me.LogToolStripStatusLabel.Text = ""

        ' These locals fill the many INSERT parameters that the service reply does not supply. The
        ' customer location fields come from the company's own CUIT record, and most amounts
        ' default to zero.
        Dim id_cliente As Integer = Integer.MinValue
        Dim numero_documento As String = ""
        Dim nombre_cliente As String = ""
        Dim numero_iibb_cliente As String = ""
        Dim posicion_iva_cliente As String = "SN"
        Dim localidad_cliente As String = oTABLA_CUITS.SELECT_LOCALIDAD(mDB.REGISTRO_CUIT)
        Dim codigo_posta_cliente As String = oTABLA_CUITS.SELECT_CP(mDB.REGISTRO_CUIT)
        Dim codigo_provincia_cliente As Short = oTABLA_CUITS.SELECT_CODIGO_PROVINCIA(mDB.REGISTRO_CUIT)
        Dim codigo_cliente_CUIT As String = ""
        Dim condicion_venta As mTiposGeneral.TiposCondicionVentaENUM = mTiposGeneral.TiposCondicionVentaENUM.CONTADO
        Dim fecha_vencimento As Date = Nothing
        Dim fecha_remito As Date = Nothing
        Dim fecha_presupuesto As Date = Nothing


        Dim descuento As Decimal = 0D
        Dim recargo As Decimal = 0D
        Dim importe_Imp_internos As Decimal
        Dim importe_OIG As Decimal = 0D
        Dim importe_iva_remitos As Decimal = 0D
        Dim importe_percepcion_iva_no_categorizado As Decimal = 0D
        Dim importe_percepiones_iva As Decimal = 0D
        Dim importe_percepiones_iibb As Decimal = 0D
        Dim importe_percepciones_municipales As Decimal = 0D
        Dim importe_gasto_envio As Decimal = 0D
        Dim importe_total_impuestos As Decimal = 0D
        Dim importe_neto_exento As Decimal = 0D
        ' This fixed text is stored as the voucher's observations, which marks records created by
        ' this import.
        Dim observaciones_venta As String = "*** DESCARGADO DE WEBSERVICE AFIP ***"


        Dim vendedor As Integer = Integer.MinValue
        Dim control_entrega As mTiposGeneral.TiposControlEntregaFacturaVentaENUM = TiposControlEntregaFacturaVentaENUM.SIN_ESPECIFICAR
        Dim id_almacen As Short = Short.MinValue
        Dim numero_referencia As Decimal = Decimal.Zero
        Dim PUNTO_DE_VENTA As Integer = 0
        Dim UNIDAD_NEGOCIO As Byte = 0
        Dim ID_ESTABLECIMIENTO As Integer = 0
        Dim CODIGO_DEPOSITO As Integer = 0
        Dim TIPO_MONEDA As mTiposGeneral.TiposMonedaENUM = mTiposGeneral.TiposMonedaENUM.PESOS
        Dim COTIZACION As Decimal = Decimal.One
        Dim COBRANZA_CREDITO As mTiposGeneral.TiposCobranzaFacturaCreditoENUM = TiposCobranzaFacturaCreditoENUM.SINCOBRANZA
        Dim RetencionSufridaIV As TRetencionSufridaIVA = Nothing

        Dim dsVentas_facturas As New DataSetVENTAS_FACTURAS
        Dim dsAsiento_Tesoreria As New DataSetASIENTOS_TESORERIA


        ' Each oBuscar_* call opens a picker, and a return value of 0 is treated as cancel. The
        ' order matters only to the user. Since nothing is written until the INSERT, cancelling at
        ' any step leaves the database unchanged.
        vendedor = oBuscar_tabla_vendedores.Buscar(0, True, True)

        If vendedor = 0 Then Exit Sub

        Dim codigo_caja As Short = oBuscar_numero_cajas.Buscar(False, 0)

        If codigo_caja = 0 Then Exit Sub

        id_almacen = oBuscar_numero_almacen.Buscar(0)

        If id_almacen = 0 Then Exit Sub

        Dim unidad As Byte = oBuscar_numero_unidad_negocio.Buscar(0)

        If unidad = 0 Then Exit Sub

        Dim establecimiento As Short = oBuscar_numero_establecimiento.Buscar(Short.MinValue)

        If establecimiento = 0 Then Exit Sub

        Dim lista_precios As Integer = oBuscar_listas_precio.Buscar(Integer.MinValue)

        If lista_precios = 0 Then Exit Sub

        Dim actividad As TiposActividadENUM = oBuscar_tipos_actividad.Buscar(0)

        If actividad = 0 Then Exit Sub

        ' The single item code chosen here is used for every detail line, because the service
        ' reports amounts per VAT rate and not per product.
        Dim codigo_item_sin_iva As String = oBuscar_items_venta_con_precio.Facil(lista_precios)

        If codigo_item_sin_iva = "" Then Exit Sub

        'fin


        Dim newFechaEmision As Date
        Dim newTipoVenta As mTiposGeneral.TiposComprobanteENUM
        Dim newNumeroFactura As Integer
        Dim newPVta As Integer
        Dim condicion_iva_cliente As mTiposGeneral.TiposCondicionIVAClientesENUM
        Dim documento_cliente As String
        Dim tipo_documento As mTiposGeneral.TiposDocumentoENUM
        Dim razon_social_cliente As String


        ' CbteFch is read as a yyyymmdd string: the year is at positions 0–3, the month at 4–5 and
        ' the day at 6–7. A shorter or non-numeric value makes Substring or Integer.Parse throw.
        newFechaEmision = DateSerial(Integer.Parse(DirectCast(oFECompConsultaResponse.ResultGet, FE.Wsfev1v4.FEDetRequest).CbteFch.Substring(0, 4)), Integer.Parse(DirectCast(oFECompConsultaResponse.ResultGet, FE.Wsfev1v4.FEDetRequest).CbteFch.Substring(4, 2)), Integer.Parse(DirectCast(oFECompConsultaResponse.ResultGet, FE.Wsfev1v4.FEDetRequest).CbteFch.Substring(6, 2)))
        ' The service's voucher type code is mapped to the local type, and the letter is derived
        ' from that local type. The letter then decides how the customer fields are filled.
        newTipoVenta = oTIPOS_COMPROBANTE.SELECT_TIPO(oFECompConsultaResponse.ResultGet.CbteTipo)
        Dim newLetra As String = oTIPOS_COMPROBANTE.SELECT_LETRA(newTipoVenta)

        newPVta = fPuntoDeVenta
        ' CbteNro is a Long and is narrowed to Integer here. A number above Integer.MaxValue
        ' raises an OverflowException.
        newNumeroFactura = oFECompConsultaReq.CbteNro

        ' Letter B vouchers become final-consumer sales. A DocNro of 0 gives an empty document
        ' number, while 20123456 would be stored as "20123456". Any other letter is stored as a
        ' registered taxpayer with a placeholder name for the user to complete later.
        If newLetra = "B" Then
            condicion_iva_cliente = mTiposGeneral.TiposCondicionIVAClientesENUM.CONSUMIDOR_FINAL
            razon_social_cliente = "CONSUMIDOR FINAL"
            documento_cliente = If(DirectCast(oFECompConsultaResponse.ResultGet, FE.Wsfev1v4.FEDetRequest).DocNro <> 0, DirectCast(oFECompConsultaResponse.ResultGet, FE.Wsfev1v4.FEDetRequest).DocNro.ToString, "")
        Else
            condicion_iva_cliente = mTiposGeneral.TiposCondicionIVAClientesENUM.RESPONSABLE_INSCRIPTO
            documento_cliente = DirectCast(oFECompConsultaResponse.ResultGet, FE.Wsfev1v4.FEDetRequest).DocNro.ToString
            razon_social_cliente = "*** COMPLETAR ***"
        End If

        ' The service's concept value is cast directly to the local concept enum, so both are
        ' assumed to use the same numeric values.
        Dim newConcepto As TiposConceptoFacturaVentaENUM = CType(oFECompConsultaResponse.ResultGet.Concepto, TiposConceptoFacturaVentaENUM)

        Dim newImpNetoGravado As Decimal = CDec(DirectCast(oFECompConsultaResponse.ResultGet, FE.Wsfev1v4.FEDetRequest).ImpNeto)
        Dim newImpTotConc As Decimal = CDec(DirectCast(oFECompConsultaResponse.ResultGet, FE.Wsfev1v4.FEDetRequest).ImpTotConc)
        Dim newImpOpEx As Decimal = CDec(DirectCast(oFECompConsultaResponse.ResultGet, FE.Wsfev1v4.FEDetRequest).ImpOpEx)
        Dim newImpIva As Decimal = CDec(DirectCast(oFECompConsultaResponse.ResultGet, FE.Wsfev1v4.FEDetRequest).ImpIVA)
        Dim newImpTotal As Decimal = CDec(DirectCast(oFECompConsultaResponse.ResultGet, FE.Wsfev1v4.FEDetRequest).ImpTotal)
        ' Both the total used for cost of goods sold and the outstanding balance start as the full
        ' voucher total.
        Dim newImpTotalParaCMV As Decimal = newImpTotal
        Dim importe_saldo As Decimal = newImpTotal


        'armo el detalle
        For i As Integer = 0 To DirectCast(oFECompConsultaResponse.ResultGet, FE.Wsfev1v4.FEDetRequest).Iva.Count - 1

            ' One item row is created per VAT rate entry, with quantity 1, so the line amounts
            ' carry the whole value. The loop reads Iva.Count, so the reply is expected to include
            ' its VAT array.
            Dim dr As DataSetVENTAS_FACTURAS.VENTAS_FACTURAS_ITEMSRow = dsVentas_facturas.VENTAS_FACTURAS_ITEMS.NewVENTAS_FACTURAS_ITEMSRow

            ' Line numbers start at 1. CShort limits a voucher to 32767 rate lines.
            dr.RENGLON = CShort(i) + 1
            dr.CODIGO = codigo_item_sin_iva
            dr.DESCRIPCION = oTABLA_ITEMS_VENTA.SELECT_DESCRIPCION(codigo_item_sin_iva, Nothing)
            dr.TIPO_UNIDAD_MEDIDA = 98
            dr.UNIDAD_MEDIDA = ""
            dr.CANTIDAD = 1

            ' The gross unit price is the base plus the VAT. For example, a base of 100 with VAT
            ' of 21 gives PRECIO 121 and PRECIO_NETO 100.
            dr.PRECIO = CDec(DirectCast(oFECompConsultaResponse.ResultGet, FE.Wsfev1v4.FEDetRequest).Iva(i).BaseImp) + CDec(DirectCast(oFECompConsultaResponse.ResultGet, FE.Wsfev1v4.FEDetRequest).Iva(i).Importe)
            dr.PRECIO_NETO = DirectCast(oFECompConsultaResponse.ResultGet, FE.Wsfev1v4.FEDetRequest).Iva(i).BaseImp
            dr.PRECIO_TABLA_ITEMS = Decimal.Zero
            dr.PORCENTAJE_BONIFICACION = Decimal.Zero

            ' The service's VAT rate id is mapped to the local VAT type, and that local type then
            ' supplies the percentage used in the check below.
            dr.TIPO_PORCENTAJE_IVA = oTIPOS_PORCENTAJE_IVA.SELECT_TIPO(CType(DirectCast(oFECompConsultaResponse.ResultGet, FE.Wsfev1v4.FEDetRequest).Iva(i).Id, mTiposGeneral.TiposPorcentajeIvaAFIPENUM))
            dr.PORCENTAJE_IVA = oTIPOS_PORCENTAJE_IVA.SELECT_PORCENTAJE(oTIPOS_PORCENTAJE_IVA.SELECT_TIPO(CType(DirectCast(oFECompConsultaResponse.ResultGet, FE.Wsfev1v4.FEDetRequest).Iva(i).Id, mTiposGeneral.TiposPorcentajeIvaAFIPENUM)))

            dr.PORCENTAJE_IMPUESTO_INTERNO = Decimal.Zero
            dr.IMPORTE_BONIFICACION = Decimal.Zero
            dr.IMPORTE_DESCUENTO = Decimal.Zero
            dr.IMPORTE_GRAVADO = DirectCast(oFECompConsultaResponse.ResultGet, FE.Wsfev1v4.FEDetRequest).Iva(i).BaseImp
            dr.IMPORTE_EXENTO = Decimal.Zero
            dr.IMPORTE_NO_GRAVADO = Decimal.Zero

            dr.IMPORTE_IVA = DirectCast(oFECompConsultaResponse.ResultGet, FE.Wsfev1v4.FEDetRequest).Iva(i).Importe
            dr.IMPORTE_IMPUESTOS_INTERNOS = Decimal.Zero
            dr.IMPORTE_IMPUESTO_ICLYGN = Decimal.Zero
            dr.IMPORTE_IMPUESTO_TH = Decimal.Zero
            dr.IMPUESTO_INTERNO_FIJO = Decimal.Zero
            dr.IMPUESTO_ICLYGN = Decimal.Zero
            dr.IMPUESTO_TH = Decimal.Zero
            dr.IMPORTE_PERCEPCION_IVA_NO_CATEGORIZADO = Decimal.Zero

            ' The line total equals PRECIO because the quantity is 1 and no discounts apply.
            dr.IMPORTE_TOTAL = CDec(DirectCast(oFECompConsultaResponse.ResultGet, FE.Wsfev1v4.FEDetRequest).Iva(i).BaseImp) + CDec(DirectCast(oFECompConsultaResponse.ResultGet, FE.Wsfev1v4.FEDetRequest).Iva(i).Importe)
            dr.CANTIDAD_REMITIDO = Decimal.Zero
            dr.CANTIDAD_ANULADO = Decimal.Zero
            ' The activity code is looked up for the chosen item under the chosen activity.
            dr.CODIGO_ACTIVIDAD = oTABLA_ITEMS_VENTA.SELECT_CODIGO_ACTIVIDAD(codigo_item_sin_iva, actividad)
            dr.CODIGO_LISTA_PRECIOS = lista_precios
            dr.PRECIO_COMPRA = Decimal.Zero
            dr.FECHA_PRECIO_COMPRA = Nothing
            dr.BULTO = False
            dr.NUMERO_LOTE = ""
            dr.TIPO_ITEM_STOCK = ""
            dsVentas_facturas.VENTAS_FACTURAS_ITEMS.AddVENTAS_FACTURAS_ITEMSRow(dr)

            ' Checks each line's VAT against base × percentage / 100. For example, base 100 at 21
            ' % expects 21: an IMPORTE_IVA of 21.00 passes, and 21.01 fails at a difference of
            ' 0.01. Only in-memory rows exist at this point, so stopping here leaves the database
            ' unchanged.
            If (Convert.ToDouble(Math.Abs(dr.IMPORTE_IVA - (dr.IMPORTE_GRAVADO * dr.PORCENTAJE_IVA) / 100)) >= 0.01) Then
                oMessageBox.MostrarError("El control de porcentaje de IVA arrojó diferencias significativas.", "HERRAMIENTAS > CONSULTAS WEB SERVICE > Registrar dede Web service", "", Nothing)
                Exit Sub
            End If
        Next


        'tributos
        If Not DirectCast(oFECompConsultaResponse.ResultGet, FE.Wsfev1v4.FEDetRequest).Tributos Is Nothing AndAlso
             DirectCast(oFECompConsultaResponse.ResultGet, FE.Wsfev1v4.FEDetRequest).Tributos.Count > 0 Then

            ' Taxes are sorted into the queue's amount fields by their service id, and the three
            ' retention types are skipped. Each Case assigns rather than adds, so several taxes in
            ' the same bucket keep only the last one. For example, gross income tax 5 followed by
            ' "others" 3 leaves importe_total_impuestos at 3.
            For i As Integer = 0 To DirectCast(oFECompConsultaResponse.ResultGet, FE.Wsfev1v4.FEDetRequest).Tributos.Count - 1
                Select Case CType(DirectCast(oFECompConsultaResponse.ResultGet, FE.Wsfev1v4.FEDetRequest).Tributos(i).Id, mTiposGeneral.TiposTributoAfipENUM)
                    Case mTiposGeneral.TiposTributoAfipENUM.RETENCIONES_IVA : Continue For
                    Case mTiposGeneral.TiposTributoAfipENUM.RETENCIONES_GANANCIAS : Continue For
                    Case mTiposGeneral.TiposTributoAfipENUM.RETENCIONES_SUSS : Continue For
                    Case mTiposGeneral.TiposTributoAfipENUM.IMPUESTOS_NACIONALES : importe_total_impuestos = DirectCast(oFECompConsultaResponse.ResultGet, FE.Wsfev1v4.FEDetRequest).Tributos(i).Importe
                    Case mTiposGeneral.TiposTributoAfipENUM.IMPUESTOS_PROVINCIALES : importe_total_impuestos = DirectCast(oFECompConsultaResponse.ResultGet, FE.Wsfev1v4.FEDetRequest).Tributos(i).Importe
                    Case mTiposGeneral.TiposTributoAfipENUM.IMPUESTOS_MUNICIPALES : importe_total_impuestos = DirectCast(oFECompConsultaResponse.ResultGet, FE.Wsfev1v4.FEDetRequest).Tributos(i).Importe
                    Case mTiposGeneral.TiposTributoAfipENUM.IMPUESTOS_INTERNOS : importe_Imp_internos = DirectCast(oFECompConsultaResponse.ResultGet, FE.Wsfev1v4.FEDetRequest).Tributos(i).Importe
                    Case mTiposGeneral.TiposTributoAfipENUM.INGRESOS_BRUTOS : importe_total_impuestos = DirectCast(oFECompConsultaResponse.ResultGet, FE.Wsfev1v4.FEDetRequest).Tributos(i).Importe
                    Case mTiposGeneral.TiposTributoAfipENUM.PERCEPCION_IVA : importe_percepiones_iva = DirectCast(oFECompConsultaResponse.ResultGet, FE.Wsfev1v4.FEDetRequest).Tributos(i).Importe
                    Case mTiposGeneral.TiposTributoAfipENUM.PERCEPCION_IIBB : importe_percepiones_iibb = DirectCast(oFECompConsultaResponse.ResultGet, FE.Wsfev1v4.FEDetRequest).Tributos(i).Importe
                    Case mTiposGeneral.TiposTributoAfipENUM.PERCEPCION_MUNICIPALES : importe_percepciones_municipales = DirectCast(oFECompConsultaResponse.ResultGet, FE.Wsfev1v4.FEDetRequest).Tributos(i).Importe
                    Case mTiposGeneral.TiposTributoAfipENUM.OTRAS_PERCEPCIONES : importe_total_impuestos = DirectCast(oFECompConsultaResponse.ResultGet, FE.Wsfev1v4.FEDetRequest).Tributos(i).Importe
                    Case mTiposGeneral.TiposTributoAfipENUM.PERCEPCION_IVA_NO_CATEGORIZADO : importe_percepcion_iva_no_categorizado = DirectCast(oFECompConsultaResponse.ResultGet, FE.Wsfev1v4.FEDetRequest).Tributos(i).Importe
                    Case mTiposGeneral.TiposTributoAfipENUM.OTROS : importe_total_impuestos = DirectCast(oFECompConsultaResponse.ResultGet, FE.Wsfev1v4.FEDetRequest).Tributos(i).Importe
                End Select
            Next

        End If


        ' Builds the single treasury line for the sale. It uses the configured shortcut payment
        ' method and its treasury account, and debits the whole voucher total.
        Dim nr As DataSetASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONESRow = dsAsiento_Tesoreria.ASIENTOS_TESORERIA_IMPUTACIONES.NewASIENTOS_TESORERIA_IMPUTACIONESRow()

        nr.RENGLON = 1
        nr.TIPO_MEDIO_PAGO = CByte(oConfiguracionLocalEmpresa.CODIGO_MEDIO_PAGO_ABREVIADO)
        nr.DESCRIPCION_MEDIO_PAGO = oTABLA_MEDIOS_PAGO.SELECT_DESCRIPCION(CByte(oConfiguracionLocalEmpresa.CODIGO_MEDIO_PAGO_ABREVIADO))
        nr.DESCRIPCION_TIPO_MEDIO_PAGO = oTABLA_MEDIOS_PAGO.SELECT_DESCRIPCION(oConfiguracionLocalEmpresa.CODIGO_MEDIO_PAGO_ABREVIADO)
        nr.CODIGO_CUENTA = oTABLA_MEDIOS_PAGO.SELECT_CODIGO_CUENTA_TESORERIA(oConfiguracionLocalEmpresa.CODIGO_MEDIO_PAGO_ABREVIADO)
        nr.DESCRIPCION_CUENTA = oTABLA_CUENTAS_TESORERIA.SELECT_DESCRIPCION(oTABLA_MEDIOS_PAGO.SELECT_CODIGO_CUENTA_TESORERIA(oConfiguracionLocalEmpresa.CODIGO_MEDIO_PAGO_ABREVIADO))
        nr.ESTADO_CONCILIACION = 1
        nr.DETALLE = oTABLA_MEDIOS_PAGO.SELECT_DESCRIPCION(oConfiguracionLocalEmpresa.CODIGO_MEDIO_PAGO_ABREVIADO)

        ' The debit equals the voucher total and the credit is zero, so the payment line covers
        ' the full amount.
        nr.IMPORTE_DEBE = newImpTotal
        nr.IMPORTE_HABER = Decimal.Zero
        nr.TIPO_MONEDA = 1
        nr.TIPO_CAMBIO = Decimal.One

        dsAsiento_Tesoreria.ASIENTOS_TESORERIA_IMPUTACIONES.AddASIENTOS_TESORERIA_IMPUTACIONESRow(nr)


        ' The duplicate checks run only after all dialogs and rows are ready. A voucher already
        ' stored as a final sale or already in the queue, with the same type, point of sale and
        ' number, is rejected before any write.
        If oVENTAS_FACTURAS.EXISTE(newTipoVenta, newPVta, newNumeroFactura) Then
            oMessageBox.MostrarError("El comprobante no puede grabarse debido a que ya está registrado.", "HERRAMIENTAS > CONSULTAS WEB SERVICE > Grabar factura desde web service", "", Nothing)
            Exit Sub

        End If

        If oCOLA_VENTAS_FACTURAS.EXISTE(newTipoVenta, newPVta, newNumeroFactura) Then
            oMessageBox.MostrarError("El comprobante no puede grabarse debido a que ya está existe en la cola de facturas electrónicas.", "HERRAMIENTAS > CONSULTAS WEB SERVICE > Grabar factura desde web service", "", Nothing)
            Exit Sub
        End If

        '1) grabo en la cola de facturacion

        Using oConeccion As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))

            oConeccion.Open()
            ' The INSERT runs inside this transaction, and Commit follows immediately. If INSERT
            ' throws, Commit is never reached, and disposing the connection rolls the open
            ' transaction back.
            Dim otransaccion As SqlClient.SqlTransaction = oConeccion.BeginTransaction

            ' The built item dataset, the treasury dataset and the application version are passed
            ' to the queue INSERT together with the header values. The queue record therefore
            ' holds everything needed for the later confirmation step.
            oCOLA_VENTAS_FACTURAS.INSERT(otransaccion,
                    1, 2, newFechaEmision, newTipoVenta, oTIPOS_COMPROBANTE.SELECT_LETRA(newTipoVenta), newPVta, newNumeroFactura, newNumeroFactura,
                    id_cliente, condicion_iva_cliente, tipo_documento, documento_cliente, razon_social_cliente, numero_documento, posicion_iva_cliente,
                    nombre_cliente, numero_iibb_cliente, localidad_cliente, codigo_posta_cliente, codigo_provincia_cliente, codigo_cliente_CUIT,
                    condicion_venta, newConcepto, fecha_vencimento, fecha_remito, fecha_presupuesto, descuento,
                    recargo, newImpNetoGravado, newImpOpEx, newImpTotConc, newImpIva, importe_Imp_internos,
                    importe_OIG, importe_iva_remitos, importe_percepcion_iva_no_categorizado, importe_percepiones_iva, importe_percepiones_iibb, importe_percepciones_municipales,
                    importe_gasto_envio, importe_total_impuestos, newImpTotal, newImpTotalParaCMV, importe_neto_exento,
                    Decimal.Zero, observaciones_venta, vendedor, control_entrega, id_almacen, "",
                    Date.MinValue, importe_saldo, numero_referencia, codigo_caja, PUNTO_DE_VENTA, UNIDAD_NEGOCIO, ID_ESTABLECIMIENTO, CODIGO_DEPOSITO,
                    1, 1, Integer.MinValue, unidad, establecimiento, TIPO_MONEDA, COTIZACION, COBRANZA_CREDITO,
                       False, dsVentas_facturas,
                       Nothing, dsAsiento_Tesoreria, RetencionSufridaIV, Nothing, Application.ProductVersion)
            otransaccion.Commit()

        End Using

        ' The voucher now exists only in the queue. It becomes a final sale after the user
        ' completes the queue's recovery procedure.
        oMessageBox.MostrarInformacion("El registro ha sido generado y está en la cola de facturas electrónicas." & ControlChars.NewLine &
                                       ControlChars.NewLine &
                                       "Para confirmar y grabar el comprobante en forma definitiva ingrese a la cola de comprobantes facturas electrónicas y siga el procedimiento para recuprar registros de venta.", " HERRAMIENTAS > CONSULTAS WEB SERVICE > Grabar desde Web service")

    End Sub

End Class

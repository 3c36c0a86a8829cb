' Lets an operator settle a queued electronic invoice whose authorization result is unknown. On
' load the form shows the queue row chosen by the two PARAMETRO fields, so the caller must set
' both before the form is shown. The recover button asks the invoicing web service, through
' FECompConsultar, whether that voucher number was authorized. If it was not, the operator may
' discard the queue row; if it was, the authorization code and its expiry are saved as an invoice,
' the queue row is closed, linked purchase-voucher amounts go to the central database, and the
' point-of-sale counter is raised when it lags.
Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.mTiposGeneral
Imports Fenix_Mensajes_Pantalla
Imports System.Drawing.Printing
Imports System.Drawing.Text
Imports System.Drawing.Design
Imports System.Math
Imports gma.QRCodeNet.Encoding
Imports System.Web

Public Class frmHerramientas_recuperar_fe_grabar


    ''' <summary>
    ''' Set to "CANCELAR" only by the cancel button; the recover path never writes it.
    ''' </summary>
    Public OPCION As String
    ''' <summary>
    ''' Local number of the queue row; together with the CUIT register and the record number it
    ''' identifies one row of COLA_VENTAS_FACTURAS.
    ''' </summary>
    Public PARAMETRO_NUMERO_LOCAL_COLA_VENTAS_FACTURAS As Byte
    Public PARAMETRO_REGISTRO_COLA_VENTAS_FACTURAS As Integer

    ''' <summary>
    ''' Fills the read-only fields from the queue row; if no row matches, every field stays empty
    ''' and the form still opens.
    ''' </summary>
    Private Sub frmHerramientas_recuperar_cae_grabar_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load


        Using SC_Local As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER())
            SC_Local.Open()

            Using SC_CMD As New SqlClient.SqlCommand("SELECT * FROM COLA_VENTAS_FACTURAS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_LOCAL = @NUMERO_LOCAL AND REGISTRO = @REGISTRO",
                                           SC_Local)
                SC_CMD.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                SC_CMD.Parameters.AddWithValue("@NUMERO_LOCAL", Me.PARAMETRO_NUMERO_LOCAL_COLA_VENTAS_FACTURAS)
                SC_CMD.Parameters.AddWithValue("@REGISTRO", Me.PARAMETRO_REGISTRO_COLA_VENTAS_FACTURAS)


                Dim SDR_Tabla As SqlClient.SqlDataReader = SC_CMD.ExecuteReader()
                ' At most one row is read, since the three keys identify a single queue entry.
                If SDR_Tabla.Read = True Then


                    txtTipo_comprobante.Text = SDR_Tabla.Item("TIPO_COMPROBANTE").ToString
                    txtFecha.Text = Format(SDR_Tabla.Item("FECHA"), "dd/MM/yyyy")
                    txtDescripcion_tipo_comprobante.Text = oTIPOS_COMPROBANTE.SELECT_DESCRIPCION(SDR_Tabla.Item("TIPO_COMPROBANTE"))
                    ' Pads the point of sale to five digits and the voucher number to eight, e.g.
                    ' 3 becomes "00003" and 1234 becomes "00001234".
                    txtNumero_punto_venta.Text = Format(CInt(SDR_Tabla.Item("NUMERO1")), "00000")
                    txtNumero_comprobante.Text = Format(CInt(SDR_Tabla.Item("NUMERO2")), "00000000")
                    txtNumero_cliente.Text = SDR_Tabla.Item("NUMERO_CLIENTE").ToString
                    txtNombre.Text = SDR_Tabla.Item("NOMBRE").ToString
                    txtCondicion_iva.Text = oTIPOS_CONDICION_IVA_CLIENTE.SELECT_DESCRIPCION(SDR_Tabla.Item("CONDICION_IVA"))
                    ' Shows the total with group separators and two decimals in the current
                    ' culture, e.g. 1234567.5 as 1,234,567.50.
                    txtTotal.Text = Format(SDR_Tabla.Item("IMPORTE_TOTAL"), "#,###,##0.00")
                Else
                    'nada


                End If
                SDR_Tabla.Close()
            End Using
        End Using


    End Sub
    ''' <summary>
    ''' Hides rather than closes, so the form object and its fields stay readable by whoever showed
    ''' it.
    ''' </summary>
    Private Sub cmdSalir_Click(sender As Object, e As System.EventArgs) Handles cmdCancelar.Click
        OPCION = "CANCELAR"
        Me.Hide()
    End Sub

    ''' <summary>
    ''' On success the form is hidden; on False it stays open so the operator can try again or
    ''' cancel.
    ''' </summary>
    Private Sub cmdRecuperarCAE_Click(sender As Object, e As System.EventArgs) Handles cmdRecuperarCAE.Click

        Dim RESPUESTA_GRABAR_FACTURA As Boolean

        Me.Cursor = Cursors.WaitCursor
        RESPUESTA_GRABAR_FACTURA = RecuperarCAE()
        Me.Cursor = Cursors.Default
        If RESPUESTA_GRABAR_FACTURA = True Then
            Me.Hide()
        End If

    End Sub
    ''' <summary>
    ''' Returns True only when the queue row was discarded or turned into a saved invoice. Every
    ''' failure or "No" answer returns False and leaves the database untouched.
    ''' </summary>
    Private Function RecuperarCAE() As Boolean


        '---------------------------------------------------------------------------
        '0-ADQUIRIR El WS TICKET
        '---------------------------------------------------------------------------
        Dim oTK As FE.ClassLoginTicket
        Try
            Me.Cursor = Cursors.WaitCursor
            ' The login ticket supplies the token and sign that every service call needs.
            oTK = oWSFEV1.GetLoginTiket

        Catch mi_exception As Exception
            MessageBox.Show(mi_exception.Message + vbCrLf + "Al intentar obtener el Tiket." + vbCrLf + vbCrLf + vbCrLf + "No se generó el comprobante.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try


        ' An empty ticket response means no usable credentials, so the query is not attempted.
        If oTK.TicketRespuesta = "" Then
            MessageBox.Show("El Tiket obtenido resultó una cadena vacía. " + vbCrLf + vbCrLf + "No se generó el comprobante.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End If


        '---------------------------------------------------------------------------
        '1-Preparacion del conjunto de datos a enviar
        'A-DATOS DE CABCERA
        '---------------------------------------------------------------------------
        Dim oAuthRequest As New FE.Wsfev1v4.FEAuthRequest()


        oAuthRequest.Token = oTK.Token
        oAuthRequest.Sign = oTK.Sign

        ' The issuing CUIT comes from the CUIT table for the current register and must be numeric
        ' text to parse as Long.
        oAuthRequest.Cuit = Long.Parse(oTABLA_CUITS.SELECT_CUIT(mDB.REGISTRO_CUIT)) 'CUIT EMISOR QUE OBTIENE EL CAE


        '---------------------------------------------------------------------------
        'B-Preparacion del conjunto de datos a enviar
        '---------------------------------------------------------------------------
        Dim PuntoVenta As Short
        Dim TipoComprobante As Short
        Dim Numero2 As Integer

        ' Each value is read separately from the same queue row, keyed by local number and record.
        TipoComprobante = oCOLA_VENTAS_FACTURAS.SELECT_TIPO_COMPROBANTE(PARAMETRO_NUMERO_LOCAL_COLA_VENTAS_FACTURAS, PARAMETRO_REGISTRO_COLA_VENTAS_FACTURAS)
        PuntoVenta = oCOLA_VENTAS_FACTURAS.SELECT_NUMERO1(PARAMETRO_NUMERO_LOCAL_COLA_VENTAS_FACTURAS, PARAMETRO_REGISTRO_COLA_VENTAS_FACTURAS)
        Numero2 = oCOLA_VENTAS_FACTURAS.SELECT_NUMERO2(PARAMETRO_NUMERO_LOCAL_COLA_VENTAS_FACTURAS, PARAMETRO_REGISTRO_COLA_VENTAS_FACTURAS)


        '---------------------------------------------------------------------------
        '5-Invocacion al WS
        '---------------------------------------------------------------------------
        Dim oReq As New FE.Wsfev1v4.FECompConsultaReq()
        oReq.PtoVta = PuntoVenta
        ' The internal voucher type is translated to the code the web service expects.
        oReq.CbteTipo = oTIPOS_COMPROBANTE.SELECT_TIPO_AFIP(TipoComprobante)
        oReq.CbteNro = Numero2

        Dim service As New FE.Wsfev1v4.Service
        '21/07/2023 - SE ACTUALIZA A LA NUEVA MODALIDAD DE AFIP
        service.Url = oTIPOS_WEBSERVICES.SELECT_URLWSFEV1(oTABLA_CUITS.SELECT_FE_TIPO_WEBSERVICE(mDB.REGISTRO_CUIT))

        LogToolStripStatusLabel.Text = "Invocando FECompConsultar..."

        Dim elRet As FE.Wsfev1v4.FECompConsultaResponse = Nothing
        Try
            ' Any exception here, network or SOAP, leaves the outcome unknown, so nothing is
            ' written.
            elRet = service.FECompConsultar(oAuthRequest, oReq)
        Catch mi_exception As Exception
            LogToolStripStatusLabel.Text = ""
            MessageBox.Show(mi_exception.Message + vbCrLf + "Al invocar FECompConsultar." + vbCrLf + vbCrLf + "No se puede resolver si fue autorizado o rechazado.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try

        LogToolStripStatusLabel.Text = ""

        If IsNothing(elRet) Then
            oMessageBox.MostrarError("La respuesta del servidor fue inadecuada y no se puede resolver si fue autorizado o rechazado." + vbCrLf + "Podría utilizar un método manual para consultar si este comprobante fue autorizado y tiene CAE.", "", "", Nothing)
            Return False

        Else


            '---------------------------------------------------------------------------
            'Si NO fue encontrado autorizado
            '---------------------------------------------------------------------------
            ' Error 602 (Sin Resultados) is how the service answers for a voucher it never
            ' authorized; any other error leaves the outcome unknown.
            If IsNothing(elRet.ResultGet) AndAlso Not IsNothing(elRet.Errors) AndAlso elRet.Errors.Any(Function(x) x.Code <> 602) Then
                oMessageBox.MostrarError("La respuesta del servidor contiene errores y no se puede resolver si fue autorizado o rechazado." + vbCrLf + "Podría utilizar un método manual para consultar si este comprobante fue autorizado y tiene CAE.", "", "", Nothing)
                Return False
            End If
            ' Reached with no result only when Errors is Nothing or every error has code 602, so
            ' the voucher is taken as never authorized.
            If IsNothing(elRet.ResultGet) Then
                If oMessageBox.MostrarPregunta("El comprobante NO había sido autorizado." + vbCrLf + "Se recomienda descarta." + vbCrLf + vbCrLf + "Desea descartar el comprobante ahora ?", "HERRAMIENTAS > RECUPERAR FACTURA ELECTRONICA > Recuperar", MessageBoxDefaultButton.Button2, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.No Then
                    Return False
                Else
                    ' Discarding marks the queue row deleted with state DESCARTADO inside its own
                    ' transaction; no invoice is created.
                    Using SC_Local As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                        SC_Local.Open()
                        Dim ST_TRANSACCION As SqlClient.SqlTransaction
                        ST_TRANSACCION = SC_Local.BeginTransaction
                        oCOLA_VENTAS_FACTURAS.UPDATE_BORRADO_TRUE(ST_TRANSACCION, PARAMETRO_NUMERO_LOCAL_COLA_VENTAS_FACTURAS, PARAMETRO_REGISTRO_COLA_VENTAS_FACTURAS, mTiposGeneral.TiposEstadoColaENUM.DESCARTADO)
                        ST_TRANSACCION.Commit()
                    End Using
                    Return True

                End If


            Else


                '---------------------------------------------------------------------------
                'Si fue CONSULTADO con CAE
                '---------------------------------------------------------------------------
                If oMessageBox.MostrarPregunta("El comprobante ha sido allado y se encuentra autorizado." + vbCrLf + "Se recomienda grabar la factura." + vbCrLf + vbCrLf + "Desea grabar la factura ahora ?", "HERRAMIENTAS > RECUPERAR FACTURA ELECTRONICA > Recuperar", MessageBoxDefaultButton.Button2, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.No Then
                    Return False
                Else

                    LogToolStripStatusLabel.Text = ""

                    Dim CAE As String
                    Dim VTO_CAE As Date
                    CAE = elRet.ResultGet.CodAutorizacion
                    ' FchVto arrives as eight digits, year, month and day, so characters 0–3, 4–5
                    ' and 6–7 are parsed into a Date.
                    VTO_CAE = DateSerial(Integer.Parse(elRet.ResultGet.FchVto.Substring(0, 4)), Integer.Parse(elRet.ResultGet.FchVto.Substring(4, 2)), Integer.Parse(elRet.ResultGet.FchVto.Substring(6, 2)))


                    Dim PARAMETRO_REGISTRO_COLA_ASIENTOS_TESORERIA As Integer
                    Dim PARAMETRO_COLA_ASIENTOS_TESORERIA_VALES_COMPRA As DataSetASIENTOS_TESORERIA.ASIENTOS_TESORERIA_VALES_COMPRADataTable

                    ' Finds the treasury queue record tied to this invoice queue row; its number
                    ' selects the purchase-voucher rows used as payment.
                    PARAMETRO_REGISTRO_COLA_ASIENTOS_TESORERIA = oCOLA_ASIENTOS_TESORERIA.SELECT_REGISTRO(mTiposGeneral.TiposMovimientosTesoreriaENUM.TABLA_COLA_FACTURAS, PARAMETRO_NUMERO_LOCAL_COLA_VENTAS_FACTURAS, PARAMETRO_REGISTRO_COLA_VENTAS_FACTURAS) 'valor 1 de cola ASEINTOS TESOREIRA -> registro
                    ' These rows are read before the local transaction opens, and their count
                    ' decides whether the central update runs.
                    PARAMETRO_COLA_ASIENTOS_TESORERIA_VALES_COMPRA = oCOLA_ASIENTOS_TESORERIA_VALES_COMPRA.SELECT_ASIENTOS_TESORERIA_VALES_COMPRA(PARAMETRO_NUMERO_LOCAL_COLA_VENTAS_FACTURAS, PARAMETRO_REGISTRO_COLA_ASIENTOS_TESORERIA)

                    Using SC_Local As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                        SC_Local.Open()
                        Dim ST_TRANSACCION As SqlClient.SqlTransaction = SC_Local.BeginTransaction
                        ' The invoice insert and the queue closure share one local transaction,
                        ' committed further down only after the central voucher step ends.
                        oVENTAS_FACTURAS.INSERT_FROM_COLA_VENTAS_FACTURAS(ST_TRANSACCION, PARAMETRO_NUMERO_LOCAL_COLA_VENTAS_FACTURAS, PARAMETRO_REGISTRO_COLA_VENTAS_FACTURAS, CAE, VTO_CAE, Application.ProductVersion)
                        ' The queue row is closed with state ORIGINAL, unlike the DESCARTADO state
                        ' used when discarding.
                        oCOLA_VENTAS_FACTURAS.UPDATE_BORRADO_TRUE(ST_TRANSACCION, PARAMETRO_NUMERO_LOCAL_COLA_VENTAS_FACTURAS, PARAMETRO_REGISTRO_COLA_VENTAS_FACTURAS, mTiposGeneral.TiposEstadoColaENUM.ORIGINAL)


                        '************************************************************************
                        'GRABA LOS IMPORTES DE VALES DE COMPRA USADOS A ENVIAR A LA BASE CENTRAL *
                        '************************************************************************
                        If PARAMETRO_COLA_ASIENTOS_TESORERIA_VALES_COMPRA.Count > 0 Then
                            ' Stays False until a central commit succeeds, so the loop repeats
                            ' until then.
                            Dim BUCLE_ACTUALIZAR_IMPORTE As Boolean
                            Do
                                Try
                                    ' Uses its own connection and transaction on the central
                                    ' server, separate from the local one still open around it.
                                    Using SC_Local_temporal As New SqlClient.SqlConnection(oDBCentral.CADENA_CONEXION_SQLSERVER_CENTRAL)
                                    SC_Local_temporal.Open()
                                    Dim ST_TRANSACCION_CENTRAL As SqlClient.SqlTransaction = SC_Local_temporal.BeginTransaction

                                    ' Each voucher row passes its voucher record and amount to
                                    ' UPDATE_IMPORTE_USADO, all in one central transaction, so
                                    ' either every row is applied or none is.
                                    For Each oASIENTOS_TESORERIA_VALES_COMPRA As DataSetASIENTOS_TESORERIA.ASIENTOS_TESORERIA_VALES_COMPRARow In PARAMETRO_COLA_ASIENTOS_TESORERIA_VALES_COMPRA

                                        'ACTUALIZAR IMPORTE USADO
                                        oVALES_COMPRA.UPDATE_IMPORTE_USADO(ST_TRANSACCION_CENTRAL, oASIENTOS_TESORERIA_VALES_COMPRA.REGISTRO_VALE_COMPRA, oASIENTOS_TESORERIA_VALES_COMPRA.IMPORTE)
                                    Next

                                    ST_TRANSACCION_CENTRAL.Commit()
                                    SC_Local_temporal.Close()
                                    End Using

                                    ' Logged only after the central commit, naming the ticket as
                                    ' point of sale and voucher number in padded form.
                                    oMessageBox.GrabarArchivoLog("Log de control", "Los importes usado de vales de compra del tique " + PuntoVenta.ToString("00000") + " - " + Numero2.ToString("00000000") + " han sido actualizados.", "MOVIMIENTOS > PUNTOS DE VENTA > Grabar", System.Windows.Forms.DialogResult.OK)
                                    BUCLE_ACTUALIZAR_IMPORTE = True
                                Catch ex As Exception
                                    BUCLE_ACTUALIZAR_IMPORTE = False
                                    ' Retry loops back for another attempt; answering No runs End,
                                    ' which stops the whole application at once.
                                    If oMessageBox.MostrarErrorReintentoSiNo("ERROR CRITICO: Falló la operación de actualizar Vales de Compra en Servidor Central." + vbCrLf + "No será posible emitir contravale. Tome nota del tique/factura de venta y comuníquelo a administración de inmediato." + vbCrLf + vbCrLf + "Excepción: " + ex.Message, "PUNTO DE VENTA > TIQUES > GRABAR > Grabando baja de tique de compra.", MessageBoxDefaultButton.Button1) = System.Windows.Forms.DialogResult.No Then
                                        End
                                    End If
                                End Try
                            Loop Until BUCLE_ACTUALIZAR_IMPORTE = True
                        End If

                        ' Reached only after the voucher loop exits, or when no voucher rows
                        ' exist, so the invoice and queue changes are committed here.
                        ST_TRANSACCION.Commit()
                    End Using


                    '---------------------------------------------------------------------------
                    'manejo de factura en blanco para testin (solo afiP)
                    '---------------------------------------------------------------------------
                    If oTABLA_PUNTOS_VENTA.SELECT_CONTADOR_FACTURAS(PuntoVenta, TipoComprobante) < Numero2 Then
                        Using SC_Local As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                            SC_Local.Open()
                            Dim ST_TRANSACCION As SqlClient.SqlTransaction
                            ST_TRANSACCION = SC_Local.BeginTransaction
                            oTABLA_PUNTOS_VENTA.UPDATE_CONTADOR_FACTURAS(ST_TRANSACCION, PuntoVenta, TipoComprobante, Numero2)
                            ST_TRANSACCION.Commit()
                        End Using
                    End If

                    ' True makes the click handler hide the form.
                    Return True
                End If


            End If


        End If


    End Function


End Class

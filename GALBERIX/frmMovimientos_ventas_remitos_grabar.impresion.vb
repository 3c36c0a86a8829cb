' Saves a sales remito (type R or X) and prints it in one of three ways: on plain paper with a
' Windows printer, on a fiscal printer, or on pre-printed forms with a Windows printer. Each print
' handler first checks ValidaDatos. It then takes the next number from the point-of-sale counter,
' saves the remito and stores the new counter value in its own SQL Server transaction. Form fields
' PARAMETRO_REGISTRO, NUMERO2 and LETRA carry the saved record and its number to the print step.
' Each successful path sets CANCELADO to False and hides the form, so the caller can read the
' result.
Imports Fenix_Datos_GT
Imports ZenlaNix
Imports Fenix_Mensajes_Pantalla
Imports System.Drawing.Printing
Imports Microsoft.VisualBasic.PowerPacks.Printing.Compatibility.VB6
Imports System.Data.SqlClient

Partial Public Class frmMovimientos_ventas_remitos_grabar
    Inherits System.Windows.Forms.Form

    '  VARIABLES PARA INGRESO DE NUMERACION DE R
    '  VARIABLES PARA INGRESO DE NUMERACION DE R

    ' campos adicionales
    ' campos adicionales


    Private Sub cmdImprimir_impresora_windows_hoja_lisa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdImprimir_impresora_windows_hoja_lisa.Click
        ' Nothing is saved or printed unless ValidaDatos passes.
        If Me.ValidaDatos Then
            ' FECHA is set to today only when PARAMETRO_REGISTRO is 0, so a record that already
            ' has a number keeps its date.
            If Me.PARAMETRO_REGISTRO = 0 Then
                Me.FECHA = Date.Today
            End If

            If Me.PARAMETRO_TIPO_REMITO_VENTA = TiposRemitoVentaENUM.R_remito_trazabilidad Then
                Me.LETRA = "R"
                Me.NUMERO2 = oTABLA_PUNTOS_VENTA.SELECT_CONTADOR_REMITO_R(Me.PARAMETRO_PUNTO_VENTA) + 1
            Else
                Me.LETRA = "X"
                Me.NUMERO2 = oTABLA_PUNTOS_VENTA.SELECT_CONTADOR_REMITO_X(Me.PARAMETRO_PUNTO_VENTA) + 1
            End If

            '  GRABAR DATOS
            Me.GRABAR_REMITO()
            ' GRABAR DATOS

            ' INCREMENTAR CONTADOR DE REMITOS R
            Using conexionSQLSERVER As New SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                ' The counter update runs in its own transaction after GRABAR_REMITO has returned.
                ' If an exception is thrown before Commit, disposing the connection in the Using
                ' block rolls the update back.
                conexionSQLSERVER.Open()
                Dim transaccionSQLSERVER As SqlClient.SqlTransaction = conexionSQLSERVER.BeginTransaction

                If Me.PARAMETRO_TIPO_REMITO_VENTA = TiposRemitoVentaENUM.R_remito_trazabilidad Then
                    oTABLA_PUNTOS_VENTA.UPDATE_NUMERO_REMITO_R(transaccionSQLSERVER, Me.PARAMETRO_PUNTO_VENTA, Me.NUMERO2)
                Else
                    oTABLA_PUNTOS_VENTA.UPDATE_NUMERO_REMITO_X(transaccionSQLSERVER, Me.PARAMETRO_PUNTO_VENTA, Me.NUMERO2)
                End If

                transaccionSQLSERVER.Commit()
            End Using
            ' INCREMENTAR CONTADOR DE REMITOS R

            ' IMPRESION DEL REMITO R
            If oVENTAS_REMITOS.SELECT_TIPO_REMITO(Me.PARAMETRO_NUMERO_LOCAL, Me.PARAMETRO_REGISTRO) = TiposRemitoVentaENUM.R_remito_trazabilidad Then    ' Remito R
                Dim XML_R As New ClassFormatoComprobanteXML

                If oVENTAS_REMITOS.SELECT_TIPO_REMITO(Me.PARAMETRO_NUMERO_LOCAL, Me.PARAMETRO_REGISTRO) = TiposRemitoVentaENUM.R_remito_trazabilidad Then
                    ' An empty format string stops printing with an error message. The remito is
                    ' already saved and the counter already incremented at this point, and the
                    ' form stays visible.
                    If oTABLA_CUITS.SELECT_FORMATO_REMITOS_R(REGISTRO_CUIT) = "" Then
                        oMessageBox.MostrarError("No ha definido el formato de impresión de remitos R.", "Comando imprimir en Remitos", "Ingrese por formato de Remitos R en Parámetros.")
                        Exit Sub
                    Else
                        XML_R.CadenaXML = oTABLA_CUITS.SELECT_FORMATO_REMITOS_R(REGISTRO_CUIT)
                    End If
                Else
                    If oTABLA_CUITS.SELECT_FORMATO_REMITOS_X(REGISTRO_CUIT) = "" Then
                        oMessageBox.MostrarError("No ha definido el formato de impresión de remitos X.", "Comando imprimir en Remitos", "Ingrese por formato de Remitos X en Parámetros.")
                        Exit Sub
                    Else
                        XML_R.CadenaXML = oTABLA_CUITS.SELECT_FORMATO_REMITOS_X(REGISTRO_CUIT)
                    End If
                End If

                ' modificado el 17 ene 2021
                Dim CADENA_IMPRESORA As String = oMovimientosVentasFacturacion.ShowDialogoPrinterName("")
                ' An empty printer name from the dialog ends the handler without printing and
                ' without hiding the form.
                If CADENA_IMPRESORA = "" Then Exit Sub
                Dim IMPRESORA_R As Microsoft.VisualBasic.PowerPacks.Printing.Compatibility.VB6.Printer = Nothing
                ' The loop has no Exit For, so if several printers match, the last one wins. If
                ' none matches, IMPRESORA_R stays Nothing when it is passed to Imprimir.
                For Each PRN As Microsoft.VisualBasic.PowerPacks.Printing.Compatibility.VB6.Printer In Microsoft.VisualBasic.PowerPacks.Printing.Compatibility.VB6.Printers
                    If PRN.DeviceName = CADENA_IMPRESORA Then
                        ' Height is set from the page height in centimetres times 567, the twips
                        ' per centimetre. A height of 10 gives 5670. ScaleMode and ScaleHeight
                        ' then let the layout draw in centimetres.
                        PRN.Height = Microsoft.VisualBasic.Fix(XML_R.pagina_altura * 567.0F)
                        PRN.ScaleMode = Microsoft.VisualBasic.PowerPacks.Printing.Compatibility.VB6.ScaleModeConstants.vbCentimeters
                        PRN.ScaleHeight = XML_R.pagina_altura
                        IMPRESORA_R = PRN
                    End If
                Next
                ' modificado el 17 ene 2021
                oMovimientos_ventas_remito_imprimir_preimpreso.Imprimir(IMPRESORA_R, Me.PARAMETRO_NUMERO_LOCAL, Me.PARAMETRO_REGISTRO, XML_R)
            Else
                ' The X remito layout depends on the local company setting. If the setting is
                ' neither full A4 nor half A4, nothing is printed but the form still hides.
                If oConfiguracionLocalEmpresa.TIPO_TAMANO_REMITO_X_HOJA_LISA = TiposTamanoRemitosHojaLisaENUM.Hoja_A4_completa Then
                    oMovimientos_ventas_remitos_X_hoja_completa.ImprimirHojaLisa(Me.PARAMETRO_NUMERO_LOCAL, Me.PARAMETRO_REGISTRO)
                ElseIf oConfiguracionLocalEmpresa.TIPO_TAMANO_REMITO_X_HOJA_LISA = TiposTamanoRemitosHojaLisaENUM.Media_hoja_A4_horizontal Then
                    oMovimientos_ventas_remitos_X_printer_object_media_hojaA4.Imprimir(Me.PARAMETRO_NUMERO_LOCAL, Me.PARAMETRO_REGISTRO)
                End If
            End If
            ' IMPRESION DEL REMITO R

            Me.CANCELADO = False
            ' CANCELADO was set to False just before this, so the caller sees a completed save
            ' when the form hides.
            Me.Hide()
        End If
    End Sub

    ''' <summary>
    ''' Fiscal-printer path. Here the remito is saved only after the fiscal print succeeds, which is
    ''' the reverse of the plain-paper path.
    ''' </summary>
    Private Sub cmdImprimir_impresora_fiscal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdImprimir_impresora_fiscal.Click
        ' ACTIVO DRIVER LOCAL IMPRESORA FISCAL
        mDriverIF.oDriverImpresoraFiscal = mDriverIF.GetObjectImpresoraFiscal
        ' ACTIVO DRIVER LOCAL IMPRESORA FISCAL

        If Me.ValidaDatos Then
            ' INICIALIZAR COMPROBANTE FISCAL
            Dim iniciado_ok As Boolean = False
            ' Retries Comenzar until it succeeds. Each failure asks the user to retry or cancel;
            ' cancel disposes the driver, clears it and leaves without saving.
            Do
                Try
                    mDriverIF.oDriverImpresoraFiscal.Comenzar()
                    iniciado_ok = True
                Catch error_Renamed As Exception
                    If System.Windows.Forms.MessageBox.Show("Error al intentar la conexión con la impresora fiscal. " & Chr(13) & Chr(10) & error_Renamed.Message, "ATENCION", MessageBoxButtons.RetryCancel, MessageBoxIcon.Stop) = Windows.Forms.DialogResult.Cancel Then
                        mDriverIF.oDriverImpresoraFiscal.Dispose()
                        mDriverIF.oDriverImpresoraFiscal = Nothing
                        Exit Sub
                    End If
                End Try
            Loop Until iniciado_ok = True
            ' INICIALIZAR COMPROBANTE FISCAL

            ' PASO 15 imprimir remitotrazabilidad
            Me.HabilitacionControles(False)
            ' Controls are disabled while the fiscal print runs, so the user cannot start a second
            ' command in the middle of it.
            Dim resultado As Boolean = Me.Imprimir_remito_controlador_fiscal
            Me.HabilitacionControles(True)
            ' PASO 15 imprimir remitotrazabilidad

            ' FINALIZAR COMPROBANTE FISCAL
            mDriverIF.oDriverImpresoraFiscal.Finalizar()
            ' The driver is finalized and released whatever the print result was, before that
            ' result is checked.
            mDriverIF.oDriverImpresoraFiscal.Dispose()
            mDriverIF.oDriverImpresoraFiscal = Nothing
            ' FINALIZAR COMPROBANTE FISCAL

            If resultado = False Then
                ' A failed fiscal print leaves the remito unsaved and the form open.
                System.Windows.Forms.MessageBox.Show("No pudo concluir la impresión y registro de la venta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Stop)
                Exit Sub
            End If

            ' PASO 16
            Me.GRABAR_REMITO()
            ' PASO 16

            ' PASO 17 DIALOGO OK
            With frmMovimientos_ventas_remitos_dialogo_generado_exitoso
                If Me.PARAMETRO_TIPO_REMITO_VENTA = TiposRemitoVentaENUM.R_remito_trazabilidad Then
                    .txtDescripcion_comprobante.Text = "REMITO R"
                Else
                    .txtDescripcion_comprobante.Text = "REMITO X"
                End If
                ' Number formatting pads with zeros: point of sale 3 shows as "00003", and NUMERO2
                ' 42 shows as "00000042".
                .txtNumero_punto_venta.Text = Format(Me.PARAMETRO_PUNTO_VENTA, "00000")
                .txtNumero_comprobante.Text = Format(Me.NUMERO2, "00000000")
                .ShowDialog()
                .Dispose()
            End With
            ' PASO 17 DIALOGO OK

            Me.CANCELADO = False
            ' The form hides only after the confirmation dialog has been closed.
            Me.Hide()
        Else
            ' When validation fails, the driver activated at the start of the handler is released.
            mDriverIF.oDriverImpresoraFiscal.Dispose()
            mDriverIF.oDriverImpresoraFiscal = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Pre-printed form path. The user confirms a proposed number, the remito is saved with one
    ''' number for each sheet it needs, the counter moves past all of them, and then the form is
    ''' printed.
    ''' </summary>
    Private Sub cmdImprimir_impresora_windows_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdImprimir_impresora_windows_preimpreso.Click
        If Me.ValidaDatos Then
            Dim CANCELADO_LOCAL As Boolean
            ' The number dialog is filled with the letter, today's date, the point of sale and the
            ' next counter value.
            With frmMovimientos_ventas_remitos_grabar_dialogo_numero
                .txtLetra.Text = LETRA
                .txtFecha.Text = Format(Date.Today, "dd/MM/yyyy")
                .txtNumero1.Text = Format(Me.PARAMETRO_PUNTO_VENTA, "00000")
                If Me.PARAMETRO_TIPO_REMITO_VENTA = TiposRemitoVentaENUM.R_remito_trazabilidad Then
                    ' Like the plain-paper path, the proposal is the counter plus one.
                    .txtNumero2.Text = Format(oTABLA_PUNTOS_VENTA.SELECT_CONTADOR_REMITO_R(Me.PARAMETRO_PUNTO_VENTA) + 1, "00000000")
                Else
                    .txtNumero2.Text = Format(oTABLA_PUNTOS_VENTA.SELECT_CONTADOR_REMITO_X(Me.PARAMETRO_PUNTO_VENTA) + 1, "00000000")
                End If

                ' Every field is disabled, so the dialog can only confirm or cancel the proposed
                ' values.
                .txtLetra.Enabled = False       ' no enabled
                .txtFecha.Enabled = False       ' no enabled
                .txtNumero1.Enabled = False     ' no enabled
                .txtNumero2.Enabled = False      ' no enabled
                .dtpFecha.Enabled = False

                .ShowDialog()
                If .CANCELADO = False Then
                    CANCELADO_LOCAL = False
                    ' The confirmed values are parsed back from the dialog text before it is
                    ' disposed; NUMERO2 becomes the first number used.
                    Me.PARAMETRO_PUNTO_VENTA = Short.Parse(.txtNumero1.Text)
                    Me.NUMERO2 = Integer.Parse(.txtNumero2.Text)
                Else
                    CANCELADO_LOCAL = True
                End If

                ' The dialog is disposed whether the user confirmed or cancelled; cancelling ends
                ' the handler with nothing saved.
                .Dispose()
            End With

            If CANCELADO_LOCAL = False Then

                ' IMPRESION DEL REMITO R PRESIMPRESO
                Dim XML_R As New ClassFormatoComprobanteXML

                ' Unlike the plain-paper path, the form type decides the format, and an empty
                ' format string is not checked here.
                If Me.PARAMETRO_TIPO_REMITO_VENTA = TiposRemitoVentaENUM.R_remito_trazabilidad Then
                    XML_R.CadenaXML = oTABLA_CUITS.SELECT_FORMATO_REMITOS_R(REGISTRO_CUIT)
                Else
                    XML_R.CadenaXML = oTABLA_CUITS.SELECT_FORMATO_REMITOS_X(REGISTRO_CUIT)
                End If

                Dim printFontDialog As New PrintDialog
                ' Cancelling the print dialog ends the handler before anything is saved or
                ' incremented.
                If printFontDialog.ShowDialog <> Windows.Forms.DialogResult.Cancel Then   ' MODIFICADO 28-05-2019
                    Dim CADENA_IMPRESORA As String = printFontDialog.PrinterSettings.PrinterName

                    Dim IMPRESORA_R As Microsoft.VisualBasic.PowerPacks.Printing.Compatibility.VB6.Printer = Nothing
                    For Each PRN As Microsoft.VisualBasic.PowerPacks.Printing.Compatibility.VB6.Printer In Microsoft.VisualBasic.PowerPacks.Printing.Compatibility.VB6.Printers
                        If PRN.DeviceName = CADENA_IMPRESORA Then
                            PRN.Height = Microsoft.VisualBasic.Fix(XML_R.pagina_altura * 567.0F)
                            PRN.ScaleMode = Microsoft.VisualBasic.PowerPacks.Printing.Compatibility.VB6.ScaleModeConstants.vbCentimeters
                            PRN.ScaleHeight = XML_R.pagina_altura
                            IMPRESORA_R = PRN
                            ' Exit For keeps the first printer whose name matches.
                            Exit For
                        End If
                    Next

                    ' modificado el 24 sep 2024
                    mVariablesGlobales.LOG_STRING_BUILDER_GT.Clear()
                    ' cantidad_hojas turns the item row count into a number of sheets, and each
                    ' sheet uses one remito number.
                    Me.GRABAR_REMITO_PRESIMPRESO(XML_R.cantidad_hojas(Me.dtITEMS.Rows.Count))

                    ' INCREMENTAR CONTADOR DE REMITOS R
                    Using conexionSQLSERVER As New SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                        conexionSQLSERVER.Open()
                        Dim transaccionSQLSERVER As SqlClient.SqlTransaction = conexionSQLSERVER.BeginTransaction

                        If Me.PARAMETRO_TIPO_REMITO_VENTA = TiposRemitoVentaENUM.R_remito_trazabilidad Then
                            ' Stores NUMERO2 + sheets - 1, the last number used. With NUMERO2 =
                            ' 101 and 3 sheets, the counter becomes 103, so the sheets use 101 to
                            ' 103. This is the same value GRABAR_REMITO_PRESIMPRESO stored.
                            oTABLA_PUNTOS_VENTA.UPDATE_NUMERO_REMITO_R(transaccionSQLSERVER, Me.PARAMETRO_PUNTO_VENTA, Me.NUMERO2 + XML_R.cantidad_hojas(Me.dtITEMS.Rows.Count) - 1)
                        Else
                            oTABLA_PUNTOS_VENTA.UPDATE_NUMERO_REMITO_X(transaccionSQLSERVER, Me.PARAMETRO_PUNTO_VENTA, Me.NUMERO2 + XML_R.cantidad_hojas(Me.dtITEMS.Rows.Count) - 1)
                        End If

                        transaccionSQLSERVER.Commit()
                    End Using
                    ' INCREMENTAR CONTADOR DE REMITOS R

                    ' MOSTRAR LOG USUARIO
                    If mVariablesGlobales.LOG_STRING_BUILDER_GT.Length <> 0 Then
                        frmMostrarLog.txtTitulo.Text = "Registro grabado"
                        frmMostrarLog.txtLog.Text = mVariablesGlobales.LOG_STRING_BUILDER_GT.ToString
                        frmMostrarLog.ShowDialog()
                        frmMostrarLog.Dispose()
                    End If
                    ' MOSTRAR LOG USUARIO
                    ' modificado el 24 sep 2024

                    oMovimientos_ventas_remito_imprimir_preimpreso.Imprimir(IMPRESORA_R, Me.PARAMETRO_NUMERO_LOCAL, Me.PARAMETRO_REGISTRO, XML_R)
                    ' IMPRESION DEL REMITO R PRESIMPRESO

                    ' PASO 17 DIALOGO OK
                    With frmMovimientos_ventas_remitos_dialogo_generado_exitoso
                        If Me.PARAMETRO_TIPO_REMITO_VENTA = TiposRemitoVentaENUM.R_remito_trazabilidad Then
                            .txtDescripcion_comprobante.Text = "REMITO R"
                        Else
                            .txtDescripcion_comprobante.Text = "REMITO X"
                        End If
                        .txtNumero_punto_venta.Text = Format(Me.PARAMETRO_PUNTO_VENTA, "00000")
                        ' The confirmation shows the first number of the range, NUMERO2, not the
                        ' last one stored in the counter.
                        .txtNumero_comprobante.Text = Format(Me.NUMERO2, "00000000")
                        .ShowDialog()
                        .Dispose()
                    End With
                    ' PASO 17 DIALOGO OK

                    Me.CANCELADO = False
                    ' Hides the form only after the confirmation dialog closes, with CANCELADO
                    ' already set to False.
                    Me.Hide()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Inserts the remito with its sheet count and then moves the counter to NUMERO2 + hojas - 1.
    ''' These run in two separate transactions, the insert first.
    ''' </summary>
    Private Sub GRABAR_REMITO_PRESIMPRESO(ByVal hojas As Integer)
        ' The record number returned by the insert becomes PARAMETRO_REGISTRO, which the print
        ' call in the handler uses.
        Me.PARAMETRO_REGISTRO = GRABAR_REMITO_PREIMPRESO_HOJA(dsVENTAS_REMITOS, hojas, Integer.MinValue)

        ' incrementar el contador... modificado el 24 sep 2024
        Using conexionSQLSERVER As New SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            conexionSQLSERVER.Open()
            Dim transaccionSQLSERVER As SqlClient.SqlTransaction = conexionSQLSERVER.BeginTransaction


            ' Which counter is updated, R or X, follows the form's remito type, the same value
            ' used for the letter in the insert.
            If Me.PARAMETRO_TIPO_REMITO_VENTA = TiposRemitoVentaENUM.R_remito_trazabilidad Then
                oTABLA_PUNTOS_VENTA.UPDATE_NUMERO_REMITO_R(transaccionSQLSERVER, Me.PARAMETRO_PUNTO_VENTA, Me.NUMERO2 + hojas - 1)
            Else
                oTABLA_PUNTOS_VENTA.UPDATE_NUMERO_REMITO_X(transaccionSQLSERVER, Me.PARAMETRO_PUNTO_VENTA, Me.NUMERO2 + hojas - 1)
            End If

        ' Commits only the counter update; the insert was already committed inside
        ' GRABAR_REMITO_PREIMPRESO_HOJA.
        transaccionSQLSERVER.Commit()
        End Using
        ' incrementar el contador... modificado el 24 sep 2024

    End Sub

    ''' <summary>
    ''' Builds the customer, sale-condition and address values from the form controls, inserts one
    ''' remito row in its own transaction and returns the new record number. The
    ''' registro_primer_ejemplar argument is not read here.
    ''' </summary>
    Private Function GRABAR_REMITO_PREIMPRESO_HOJA(ByVal dsVENTAS_REMITOS As DataSetVENTAS_REMITOS, ByVal hojas As Integer, ByVal registro_primer_ejemplar As Integer) As Integer
        Dim NUMERO_CLIENTE As Integer


        ' PROVINCIA
        Dim codigo_provincia As Short = txtCodigo_provincia.SelectedValue
        ' PROVINCIA

        ' DETECCION DE FORMA DE PAGO
        Dim CONDICION_VENTA_CLIENTE As TiposCondicionVentaENUM

        ' The recipient type selects where the customer number comes from. A registered customer
        ' is looked up by document, Otros takes the number typed in, and No_definido uses
        ' Integer.MinValue.
        Dim TIPO_DESTINATARIO As TiposDestinatarioRemitosVentaENUM = txtTipo_destinatario.SelectedValue
        Select Case TIPO_DESTINATARIO
            Case TiposDestinatarioRemitosVentaENUM.Cliente
                NUMERO_CLIENTE = oTABLA_CLIENTES.SELECT_NUMERO(txtTipo_documento.SelectedValue, txtNumero_documento.Text)
                ' A lookup that returns 0 (no matching customer) is saved as Integer.MinValue, the
                ' same value used for No_definido.
                If NUMERO_CLIENTE = 0 Then NUMERO_CLIENTE = Integer.MinValue
            Case TiposDestinatarioRemitosVentaENUM.Otros  ' VARIOS
                ' Integer.Parse throws if the customer number text is empty or not a whole number,
                ' and then nothing is inserted.
                NUMERO_CLIENTE = Integer.Parse(txtNumero_cliente.Text)
            Case TiposDestinatarioRemitosVentaENUM.No_definido
                NUMERO_CLIENTE = Integer.MinValue
        End Select

        ' For document type 99, the document number text box is cleared before the insert, so that
        ' record is saved with an empty document number.
        If txtTipo_documento.SelectedValue = 99 Then    ' "O"
            txtNumero_documento.Text = ""
        End If

        ' Only a registered customer carries a sale condition. For other recipients, assigning
        ' Nothing sets the enum to its default value, 0.
        If txtTipo_destinatario.SelectedValue = TiposDestinatarioRemitosVentaENUM.Cliente Then
            CONDICION_VENTA_CLIENTE = txtCondicion_venta.SelectedValue
        Else
            CONDICION_VENTA_CLIENTE = Nothing
        End If

        Using conexionSQLSERVER As New SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            conexionSQLSERVER.Open()
            Dim transaccionSQLSERVER As SqlClient.SqlTransaction = conexionSQLSERVER.BeginTransaction

            ' The letter is "R" for trazabilidad remitos and "X" otherwise. The date is always
            ' today, the number is NUMERO2, and hojas is saved with the row. The return value of
            ' INSERT becomes the function result.
            GRABAR_REMITO_PREIMPRESO_HOJA = oVENTAS_REMITOS.INSERT(transaccionSQLSERVER, Me.PARAMETRO_TIPO_REMITO_VENTA, Me.PARAMETRO_TIPO_FORMA_EMISION, Date.Today, IIf(Me.PARAMETRO_TIPO_REMITO_VENTA = TiposRemitoVentaENUM.R_remito_trazabilidad, "R", "X").ToString, Me.PARAMETRO_PUNTO_VENTA, Me.NUMERO2, txtTipo_destinatario.SelectedValue, NUMERO_CLIENTE, _
            txtTipo_condicion_iva.SelectedValue, _
            txtTipo_documento.SelectedValue, _
            txtNumero_documento.Text, _
            txtNombre.Text, _
            txtCalle.Text, txtNumero_casa.Text, txtPiso.Text, txtDpto.Text, _
            txtLocalidad.Text, txtCP.Text, codigo_provincia, txtNumero_Transportista.SelectedValue, Me.NOMBRE_CONDUCTOR, Me.TIPO_DOCUMENTO_CONDUCTOR, Me.NUMERO_DOCUMENTO_CONDUCTOR, Me.PATENTE_CAMION, Me.PATENTE_ACOPLADO, Me.PROVINCIA_CAMION, Me.PROVINCIA_ACOPLADO, Me.PESO_BRUTO, Me.PESO_TARA, Me.BULTOS, Me.TIPO_PRODUCTO_INYM, CONDICION_VENTA_CLIENTE, txtDescripcion.Text, Me.OBSERVACIONES1, Me.OBSERVACIONES2, Me.OBSERVACIONES3, Me.PARAMETRO_NUMERO_VENDEDOR, Me.PARAMETRO_TIPO_CONTROL_FACTURACION, Me.PARAMETRO_NUMERO_ALMACEN, hojas, Integer.MinValue, Me.PARAMETRO_NUMERO_UNIDAD_NEGOCIO, Me.PARAMETRO_NUMERO_ESTABLECIMIENTO, False, oTABLA_CUITS.SELECT_HABILITAR_REGISTRO_COSTOS(REGISTRO_CUIT), dsVENTAS_REMITOS)

            ' The transaction is committed only after INSERT returns; an exception leaves it
            ' uncommitted, and disposing the connection rolls it back.
            transaccionSQLSERVER.Commit()
        End Using

    End Function


End Class

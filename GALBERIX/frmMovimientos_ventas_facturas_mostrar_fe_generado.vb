' A form that acts on one electronic invoice after it has been generated, letting the user print
' it, email it or close the window. The caller must set PARAMETRO_NUMERO_LOCAL and
' PARAMETRO_REGISTRO before the buttons are used, since every action identifies the invoice by
' that pair. Emailing looks up the stored address and builds the attachments according to the
' voucher letter. It then sends the mail, records today's date as the mail date, and finally tries
' to delete the temporary mail files.
Imports ZenlaNix
Imports Fenix_Datos_GT
Imports Fenix_Mensajes_Pantalla

Public Class frmMovimientos_ventas_facturas_mostrar_fe_generado
    ''' <summary>
    ''' Local number half of the key that identifies the invoice for printing, mailing and the
    ''' mail-date update.
    ''' </summary>
    Public PARAMETRO_NUMERO_LOCAL As Byte
    ''' <summary>
    ''' Record number half of the invoice key, always used together with PARAMETRO_NUMERO_LOCAL.
    ''' </summary>
    Public PARAMETRO_REGISTRO As Integer

    Private Sub cmdImprimir_Click(sender As System.Object, e As System.EventArgs) Handles cmdImprimir.Click
        Dim NombreImpresora As String
        ' The dialog starts from the printer configured for electronic invoices. An empty answer
        ' falls back to the system default printer, and if that is also empty nothing is printed.
        NombreImpresora = oMovimientosVentasFacturacion.ShowDialogoPrinterName(oConfiguracionLocalEmpresa.IMPRESORA_FACTURAS_ELECTRONICAS)
        If NombreImpresora = "" Then
            NombreImpresora = oMovimientosVentasFacturacion.ObtenerDefaultPrinterName()
        End If
        If NombreImpresora <> "" Then
            Call oMovimientosVentasFacturacion.imprimir(Me.PARAMETRO_NUMERO_LOCAL, Me.PARAMETRO_REGISTRO, NombreImpresora)
        End If
    End Sub

    Private Sub cmdSalir_Click(sender As System.Object, e As System.EventArgs) Handles cmdSalir.Click
        Me.Close()
    End Sub

    Private Sub cmdEnviarMail_Click(sender As System.Object, e As System.EventArgs) Handles cmdEnviarMail.Click
        Dim MailAddress As String = oVENTAS_FACTURAS.SELECT_FE_MAIL(Me.PARAMETRO_NUMERO_LOCAL, Me.PARAMETRO_REGISTRO)


        ' An empty address stops here, before any file is generated or sent.
        If MailAddress = "" Then
            MessageBox.Show("Mail incorrecto.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        Dim RutaFacturaElectronica_1() As String
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim LetraComprobante As String = oTIPOS_COMPROBANTE.SELECT_LETRA(oVENTAS_FACTURAS.SELECT_TIPO_COMPROBANTE(Me.PARAMETRO_NUMERO_LOCAL, Me.PARAMETRO_REGISTRO))
            Select Case LetraComprobante
                Case "A"
                    ' For letter "A" the TXT step returns an array of paths, and the PDF path is
                    ' appended to it. For example, two returned paths grow to three, with index 2
                    ' holding the PDF.
                    RutaFacturaElectronica_1 = oMovimientos_ventas_facturas_imprimir_factura_electronica_crystal_A4.GenerarFacturaElectronicaTXT(Me.PARAMETRO_NUMERO_LOCAL, Me.PARAMETRO_REGISTRO, CONST_CARPETA_APPLICATION_DATA)
                    Call oMovimientos_ventas_facturas_imprimir_factura_electronica_crystal_A4.pdf_fe_A(Me.PARAMETRO_NUMERO_LOCAL, Me.PARAMETRO_REGISTRO, CONST_CARPETA_APPLICATION_DATA, "FACTURA.PDF", oMovimientosVentasFacturacion.ObtenerDefaultPrinterName())

                    ReDim Preserve RutaFacturaElectronica_1(UBound(RutaFacturaElectronica_1) + 1)
                    RutaFacturaElectronica_1(UBound(RutaFacturaElectronica_1)) = CONST_CARPETA_APPLICATION_DATA & "\" & "FACTURA.PDF"
                Case "B"
                    ' Letters "B" and "C" attach only the PDF, so the array is rebuilt with a
                    ' single element.
                    ReDim RutaFacturaElectronica_1(0)
                    RutaFacturaElectronica_1(0) = CONST_CARPETA_APPLICATION_DATA & "\" & "FACTURA.PDF"
                    Call oMovimientos_ventas_facturas_imprimir_factura_electronica_crystal_A4.pdf_fe_B(Me.PARAMETRO_NUMERO_LOCAL, Me.PARAMETRO_REGISTRO, CONST_CARPETA_APPLICATION_DATA, "FACTURA.PDF", oMovimientosVentasFacturacion.ObtenerDefaultPrinterName())
                Case "C"
                    ReDim RutaFacturaElectronica_1(0)
                    RutaFacturaElectronica_1(0) = CONST_CARPETA_APPLICATION_DATA & "\" & "FACTURA.PDF"
                    Call oMovimientos_ventas_facturas_imprimir_factura_electronica_crystal_A4.pdf_fe_C(Me.PARAMETRO_NUMERO_LOCAL, Me.PARAMETRO_REGISTRO, CONST_CARPETA_APPLICATION_DATA, "FACTURA.PDF", oMovimientosVentasFacturacion.ObtenerDefaultPrinterName())

            End Select
            Call oMovimientos_ventas_facturas_imprimir_factura_electronica_crystal_A4.MAIL_FE(MailAddress, RutaFacturaElectronica_1)

            ' The mail date is written only after MAIL_FE returns without an exception. A failure
            ' skips both this update and the success message.
            Using cn As New SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                cn.Open()
                Dim tr As SqlClient.SqlTransaction = cn.BeginTransaction
                Call oVENTAS_FACTURAS.UPDATE_FECHA_MAIL(tr, Me.PARAMETRO_NUMERO_LOCAL, Me.PARAMETRO_REGISTRO, Date.Today)
                tr.Commit()
            End Using
            oMessageBox.MostrarInformacion("El mensaje fue enviado.", "MOVIMIENTOS > VENTAS FACTURAS > Enviar por E-mail.")
        Catch ex As Exception
            oMessageBox.MostrarExepcion("No se pudo enviar la factura por E-mail.", "MOVIMIENTOS > PUNTO DE VENTA > Enviar por E-mail.", ex, "Verifique que la dirección se a la correcta.")
        End Try
        ' Because the exception is caught above, the cursor is restored whether or not sending
        ' succeeded.
        Me.Cursor = Cursors.Default
        'BORRAR TEMABLEROS DE MAIL
        Try
            ' The temporary files are deleted after every attempt, and errors during cleanup are
            ' silently ignored.
            Call Module1.DeleteMailFacturasElectronicas()
        Catch ex As Exception

        End Try

    End Sub

    Private Sub frmMovimientos_ventas_facturas_dialogo_fe_listo_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' F12 works like the exit button and closes the form.
        If e.KeyCode = Windows.Forms.Keys.F12 Then
            cmdSalir_Click(sender, e)
        End If
    End Sub
End Class

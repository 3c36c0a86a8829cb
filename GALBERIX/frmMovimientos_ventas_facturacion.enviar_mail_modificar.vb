' Sends sales invoices by e-mail and lets a user edit a sales invoice, both from the invoicing
' grid. Sending first checks print permission and the SMTP settings of the current CUIT. It then
' generates each invoice PDF into the application data folder and mails it. After each successful
' send it stamps the invoice's mail date and re-reads the sent rows into dtREGISTROS. Failures in
' a batch are gathered and shown together. Editing runs a chain of permission and state checks and
' hands off to ModificarFacturaManual only when every check passes.
Imports Fenix_Datos_GT
Imports Fenix_Seguridad_SQLServer_GT
Imports Fenix_Mensajes_Pantalla
Imports AlsaTro

Partial Public Class frmMovimientos_ventas_facturacion
    Inherits System.Windows.Forms.Form

    Private Sub EnviarMailToolStripLabel1_Click(sender As Object, e As EventArgs) Handles EnviarMailToolStripLabel1.Click
        If Not oSeguridad.IMPRIMIR(mDB.USUARIO, "GESTION", "MOVIMIENTOS", "FACTURAS DE VENTA") Then
            Exit Sub
        End If

        ' The default printer name is read once here and passed to every PDF generator call below,
        ' in both the single and the batch path.
        Dim SELECTED_PRINTER_NAME As String = oMovimientosVentasFacturacion.ObtenerDefaultPrinterName()

        ' Each of these four checks aborts before any row is looked at. The port counts as missing
        ' when it comes back as Integer.MinValue. The password and SSL flag are not checked here
        ' and are only read at send time.
        If oTABLA_CUITS.SELECT_FE_MAIL_SMTP_USERNAME(mDB.REGISTRO_CUIT) = "" Then
            MessageBox.Show("No ha definido los parámetros necesarios para el envío de mails." + vbCrLf + vbCrLf + "Ingrese a Parámetros globales para definirlo.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        If oTABLA_CUITS.SELECT_FE_MAIL_SMTP_HOST(mDB.REGISTRO_CUIT) = "" Then
            MessageBox.Show("No ha definido los parámetros necesarios para el envío de mails." + vbCrLf + vbCrLf + "Ingrese a Parámetros globales para definirlo.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        If oTABLA_CUITS.SELECT_FE_MAIL_SMTP_PORT(mDB.REGISTRO_CUIT) = Integer.MinValue Then
            MessageBox.Show("No ha definido los parámetros necesarios para el envío de mails." + vbCrLf + vbCrLf + "Ingrese a Parámetros globales para definirlo.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        If oTABLA_CUITS.SELECT_FE_MAIL_SMTP_MAIL(mDB.REGISTRO_CUIT) = "" Then
            MessageBox.Show("No ha definido los parámetros necesarios para el envío de mails." + vbCrLf + vbCrLf + "Ingrese a Parámetros globales para definirlo.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        ' With no selected rows but a current row, that row is selected, so the count becomes 1
        ' and the single-invoice path below runs.
        If dg.SelectedRows.Count = 0 Then
            If dg.CurrentRow Is Nothing Then
                MessageBox.Show("Seleccione la o las facturas que desea imprimir. Para hacerlo haga click en la columna de selección de registro a la izquierda del campo 'Anulado'", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            Else
                dg.CurrentRow.Selected = True
            End If
        End If

        ' The confirmation passes Button2 as the default button, and only an explicit No result
        ' aborts.
        If oMessageBox.MostrarPregunta("Está por enivar " + dg.SelectedRows.Count.ToString + " facturas por e-mail." + vbCrLf + vbCrLf + "Está seguro?", "MOVIMIENTOS > FACTURACION > Enviar por e-mail.", MessageBoxDefaultButton.Button2, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then Exit Sub

        ' Error rows are only added in the batch path, so after a single send this table is empty
        ' and the final summary message is shown.
        Dim dtERROES_MAIL As New DataSetERROR_MAIL.ERRORES_MAILDataTable
        Dim EMails_Enviados As Integer = 0

        ' The single path refuses non-sendable invoices with a message and lets the user review
        ' the mail through oMail.Show. The batch path skips them silently and mails through
        ' MAIL_FE without a dialog.
        If dg.SelectedRows.Count = 1 Then
            Dim NUMERO_LOCAL As Byte = dg.SelectedRows(0).Cells(dgcNumero_local.Index).Value
            Dim REGISTRO As Integer = dg.SelectedRows(0).Cells(dgcRegistro.Index).Value

            If oVENTAS_FACTURAS.SELECT_TIPO_FORMA_EMISION(NUMERO_LOCAL, REGISTRO) <> TiposFormaEmisionFacturaENUM.ElectronicaTradicional Then
                oMessageBox.MostrarError("El tipo de comprobante no puede enviarse por e-mail.", "MOVIMIENTOS > VENTAS > Facturación", "", Nothing)
                Exit Sub
            End If

            Dim NOMBRE_ARCHIVO_PDF As String = "FACTURA.PDF"
            Try
                ' Every letter writes to the same FACTURA.PDF in the application data folder, so
                ' each send overwrites the previous file. A letter other than A, B or C is refused,
                ' so no leftover file is sent.
                Select Case oTIPOS_COMPROBANTE.SELECT_LETRA(oVENTAS_FACTURAS.SELECT_TIPO_COMPROBANTE(NUMERO_LOCAL, REGISTRO))
                    Case "A"
                        oMovimientos_ventas_facturas_imprimir_factura_electronica_crystal_A4.PDF_FE_A(NUMERO_LOCAL, REGISTRO, mCONSTANTES.CONST_CARPETA_APPLICATION_DATA, NOMBRE_ARCHIVO_PDF, SELECTED_PRINTER_NAME)
                        Dim dataARRIBA() As String = oMovimientos_ventas_facturas_imprimir_factura_electronica_crystal_A4.GenerarFacturaElectronicaTXT(NUMERO_LOCAL, REGISTRO, mCONSTANTES.CONST_CARPETA_APPLICATION_DATA)
                        ReDim Preserve dataARRIBA(0 To UBound(dataARRIBA) + 1)
                        dataARRIBA(UBound(dataARRIBA)) = mCONSTANTES.CONST_CARPETA_APPLICATION_DATA + "\" + NOMBRE_ARCHIVO_PDF
                    Case "B"
                        oMovimientos_ventas_facturas_imprimir_factura_electronica_crystal_A4.PDF_FE_B(NUMERO_LOCAL, REGISTRO, mCONSTANTES.CONST_CARPETA_APPLICATION_DATA, "FACTURA.PDF", SELECTED_PRINTER_NAME)
                    Case "C"
                        oMovimientos_ventas_facturas_imprimir_factura_electronica_crystal_A4.PDF_FE_C(NUMERO_LOCAL, REGISTRO, mCONSTANTES.CONST_CARPETA_APPLICATION_DATA, "FACTURA.PDF", SELECTED_PRINTER_NAME)
                    Case Else
                        oMessageBox.MostrarError("El tipo de comprobante no puede enviarse por e-mail.", "MOVIMIENTOS > VENTAS > Facturación", "", Nothing)
                        Exit Sub
                End Select
            Catch ex As Exception
                oMessageBox.MostrarExepcion("Error al generar el archivo PDF.", "MOVIMIENTOS > VENTAS > FACTURACION", ex, Nothing)
                Exit Sub
            End Try

            ' The body shows the point of sale padded to 5 digits and the number padded to 8. For
            ' example, 3 and 1234 become "00003-00001234".
            Dim Destinotario As String = oVENTAS_FACTURAS.SELECT_FE_MAIL(NUMERO_LOCAL, REGISTRO)
            Dim mensajeAsunto As String = "FACTURA " + oVENTAS_FACTURAS.SELECT_DESCRIPCION(NUMERO_LOCAL, REGISTRO)
            Dim mensaje As String = "Buenos días, " + vbCrLf + vbCrLf +
                                    "Adjunto FACTURA Nº " + oTIPOS_COMPROBANTE.SELECT_DESCRIPCION_CORTA(oVENTAS_FACTURAS.SELECT_TIPO_COMPROBANTE(NUMERO_LOCAL, REGISTRO)) + " " +
                                        Format(oVENTAS_FACTURAS.SELECT_NUMERO1(NUMERO_LOCAL, REGISTRO), "00000") + "-" + Format(oVENTAS_FACTURAS.SELECT_NUMERO2(NUMERO_LOCAL, REGISTRO), "00000000") + vbCrLf +
                                    "Atte" + vbCrLf + vbCrLf +
                                    "Enviado automáticamente desde Fénix Software Gestión Total (GT)" + vbCrLf

            ' The attachment list holds exactly one entry: the PDF just written to the application
            ' data folder.
            Dim Filepath() As String
            ReDim Filepath(0)
            Filepath(0) = mCONSTANTES.CONST_CARPETA_APPLICATION_DATA + "\" + NOMBRE_ARCHIVO_PDF

            Dim NombreDestinatario As String = ""
            ' Nothing is sent unless oMail.Show returns True; otherwise the method exits without
            ' touching the mail date or the grid.
            If oMail.Show(Destinotario, NombreDestinatario, mensajeAsunto, mensaje, Filepath) = True Then
                Try
                    ' A failed send shows an error and exits, so the mail date is not stamped and
                    ' the grid is not refreshed for this invoice.
                    oMail.Send(oTABLA_CUITS.SELECT_FE_MAIL_SMTP_USERNAME(mDB.REGISTRO_CUIT),
                                oTABLA_CUITS.SELECT_FE_MAIL_SMTP_PASSWORD(mDB.REGISTRO_CUIT),
                                oTABLA_CUITS.SELECT_FE_MAIL_SMTP_HOST(mDB.REGISTRO_CUIT),
                                oTABLA_CUITS.SELECT_FE_MAIL_SMTP_PORT(mDB.REGISTRO_CUIT),
                                oTABLA_CUITS.SELECT_FE_MAIL_SMTP_ENABLE_SSL(mDB.REGISTRO_CUIT),
                                oTABLA_CUITS.SELECT_FE_MAIL_SMTP_MAIL(mDB.REGISTRO_CUIT),
                                oTABLA_CUITS.SELECT_NOMBRE(mDB.REGISTRO_CUIT),
                                Destinotario,
                                "",
                                mensajeAsunto,
                                mensaje,
                                Filepath)
                Catch ex As Exception
                    oMessageBox.MostrarError("No se pudo enviar el mail.", "MOVIMIENTOS > FACTURACIÓN > Enviar por e-mail", "", Nothing)
                    Exit Sub
                End Try

                ' The mail date is written in its own transaction only after the send succeeded.
                ' If the update throws before Commit, disposing the connection discards the
                ' uncommitted transaction.
                Using cnn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                    cnn.Open()
                    Dim TRAN As SqlClient.SqlTransaction = cnn.BeginTransaction()
                    oVENTAS_FACTURAS.UPDATE_FECHA_MAIL(TRAN, NUMERO_LOCAL, REGISTRO, Date.Now)
                    TRAN.Commit()
                End Using
                EMails_Enviados += 1
            Else
                Exit Sub    'No se envía nada
            End If
        Else
            'Envía por mail
            Me.Cursor = Cursors.WaitCursor

            ' The progress bar runs from 0 to the number of selected rows and is refreshed per row
            ' so it updates while the loop keeps the UI thread busy.
            ProcesoToolStripStatusLabel.Text = "Enviando mail..."
            ToolStrip1.Refresh()
            ProgresoToolStripProgressBar.Visible = True
            ProgresoToolStripProgressBar.Value = 0
            ProgresoToolStripProgressBar.Maximum = dg.SelectedRows.Count
            For I As Integer = 0 To dg.SelectedRows.Count - 1
                Dim row As DataGridViewRow = dg.SelectedRows(I)
                Dim NUMERO_LOCAL As Byte = row.Cells(dgcNumero_local.Index).Value
                Dim REGISTRO As Integer = row.Cells(dgcRegistro.Index).Value

                ' Invoices that are not traditional electronic ones jump straight to CONTINUAR.
                ' They add no error row, are not counted as sent, and skip the cleanup call.
                If oVENTAS_FACTURAS.SELECT_TIPO_FORMA_EMISION(NUMERO_LOCAL, REGISTRO) <> TiposFormaEmisionFacturaENUM.ElectronicaTradicional Then GoTo CONTINUAR

                ' These values are read before the send so they can fill an error row if the mail
                ' address is empty or the send fails.
                Dim DESCRIPCION_COMPROBANTE As String = oTIPOS_COMPROBANTE.SELECT_DESCRIPCION(oVENTAS_FACTURAS.SELECT_TIPO_COMPROBANTE(NUMERO_LOCAL, REGISTRO))
                Dim FECHA As Date = oVENTAS_FACTURAS.SELECT_FECHA(NUMERO_LOCAL, REGISTRO)
                Dim NUMERO1 As Integer = oVENTAS_FACTURAS.SELECT_NUMERO1(NUMERO_LOCAL, REGISTRO)
                Dim NUMERO2 As Long = oVENTAS_FACTURAS.SELECT_NUMERO2(NUMERO_LOCAL, REGISTRO)
                Dim Destinotario As String = oVENTAS_FACTURAS.SELECT_FE_MAIL(NUMERO_LOCAL, REGISTRO)
                ' An empty stored address never tries to send; it records an error row built from
                ' the values read above.
                If Destinotario <> "" Then
                    Try
                        Select Case oTIPOS_COMPROBANTE.SELECT_LETRA(oVENTAS_FACTURAS.SELECT_TIPO_COMPROBANTE(NUMERO_LOCAL, REGISTRO))
                            Case "A"
                                Dim NOMBRE_ARCHIVO_PDF As String = "FACTURA.PDF"
                                oMovimientos_ventas_facturas_imprimir_factura_electronica_crystal_A4.PDF_FE_A(NUMERO_LOCAL, REGISTRO, mCONSTANTES.CONST_CARPETA_APPLICATION_DATA, NOMBRE_ARCHIVO_PDF, SELECTED_PRINTER_NAME)
                                Dim dataARRIBA() As String = oMovimientos_ventas_facturas_imprimir_factura_electronica_crystal_A4.GenerarFacturaElectronicaTXT(NUMERO_LOCAL, REGISTRO, mCONSTANTES.CONST_CARPETA_APPLICATION_DATA)
                                ' ReDim Preserve grows the array by one slot and keeps the
                                ' existing items. For example, 2 entries become 3, with the PDF
                                ' path in the last one; MAIL_FE then receives the whole array.
                                ReDim Preserve dataARRIBA(0 To UBound(dataARRIBA) + 1)
                                dataARRIBA(UBound(dataARRIBA)) = mCONSTANTES.CONST_CARPETA_APPLICATION_DATA + "\" + NOMBRE_ARCHIVO_PDF

                                oMovimientos_ventas_facturas_imprimir_factura_electronica_crystal_A4.MAIL_FE(Destinotario, dataARRIBA)
                            Case "B"
                                oMovimientos_ventas_facturas_imprimir_factura_electronica_crystal_A4.PDF_FE_B(NUMERO_LOCAL, REGISTRO, mCONSTANTES.CONST_CARPETA_APPLICATION_DATA, "FACTURA.PDF", SELECTED_PRINTER_NAME)
                                oMovimientos_ventas_facturas_imprimir_factura_electronica_crystal_A4.MAIL_FE(Destinotario, New String() {mCONSTANTES.CONST_CARPETA_APPLICATION_DATA + "\FACTURA.PDF"})
                            Case "C"
                                oMovimientos_ventas_facturas_imprimir_factura_electronica_crystal_A4.PDF_FE_C(NUMERO_LOCAL, REGISTRO, mCONSTANTES.CONST_CARPETA_APPLICATION_DATA, "FACTURA.PDF", SELECTED_PRINTER_NAME)
                                oMovimientos_ventas_facturas_imprimir_factura_electronica_crystal_A4.MAIL_FE(Destinotario, New String() {mCONSTANTES.CONST_CARPETA_APPLICATION_DATA + "\FACTURA.PDF"})
                            Case Else
                                ' Throwing here routes an unsupported letter into the Catch below,
                                ' so it appears in the error list like any other failure.
                                Throw New Exception("El tipo de comprobante no puede enviarse por e-mail.")
                        End Select

                        ' The mail date is stamped only when generation and MAIL_FE both completed
                        ' without throwing; a failure anywhere leaves the invoice unstamped.
                        Using cnn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                            cnn.Open()
                            Dim TRAN As SqlClient.SqlTransaction = cnn.BeginTransaction()
                            oVENTAS_FACTURAS.UPDATE_FECHA_MAIL(TRAN, NUMERO_LOCAL, REGISTRO, Date.Now)
                            TRAN.Commit()
                        End Using
                        EMails_Enviados += 1
                    Catch ex As Exception
                        ' The Catch records the exception message together with the invoice's
                        ' date, type and numbers, and the loop continues with the next row.
                        Dim eERROES_MAIL As DataSetERROR_MAIL.ERRORES_MAILRow = dtERROES_MAIL.NewERRORES_MAILRow
                        eERROES_MAIL.DESCRIPCION_TIPO_COMPROBANTE = DESCRIPCION_COMPROBANTE
                        eERROES_MAIL.FECHA_COMPROBANTE = FECHA
                        eERROES_MAIL.NUMERO_DE_PUNTO_DE_VENTA = oVENTAS_FACTURAS.SELECT_NUMERO1(NUMERO_LOCAL, REGISTRO)
                        eERROES_MAIL.NUMERO_DE_COMPROBANTE = oVENTAS_FACTURAS.SELECT_NUMERO2(NUMERO_LOCAL, REGISTRO)
                        eERROES_MAIL.DESCRIPCION_ERROR = ex.Message
                        dtERROES_MAIL.Rows.Add(eERROES_MAIL)
                    End Try
                Else
                    Dim eERROES_MAIL As DataSetERROR_MAIL.ERRORES_MAILRow = dtERROES_MAIL.NewERRORES_MAILRow
                    eERROES_MAIL.DESCRIPCION_TIPO_COMPROBANTE = DESCRIPCION_COMPROBANTE
                    eERROES_MAIL.FECHA_COMPROBANTE = FECHA
                    eERROES_MAIL.NUMERO_DE_PUNTO_DE_VENTA = NUMERO1
                    eERROES_MAIL.NUMERO_DE_COMPROBANTE = NUMERO2
                    eERROES_MAIL.DESCRIPCION_ERROR = "La dirección de mail no fue indicada al generar el comprobante"
                    dtERROES_MAIL.Rows.Add(eERROES_MAIL)
                End If

                ' Cleanup runs after every sendable invoice, whether it succeeded or failed, and
                ' any exception it raises is ignored so the batch goes on.
                Try
                    DeleteMailFacturasElectronicas()
                Catch ex As Exception

                End Try
CONTINUAR:
                ' The bar is set to the zero-based loop index, so its value trails the count of
                ' processed rows by one.
                ProgresoToolStripProgressBar.Value = I
                ToolStrip1.Refresh()
            Next
            ProgresoToolStripProgressBar.Visible = False
            ProcesoToolStripStatusLabel.Text = ""
            Me.Cursor = Cursors.Default
        End If

        ' The count is captured first because each pass of the next loop removes a row and shrinks
        ' SelectedRows. The total is needed for the error title.
        Dim CANTIDAD_SELECCIONADAS As Integer = dg.SelectedRows.Count
        ' Each pass works on SelectedRows(0), removes it from the grid and re-reads that invoice.
        ' The loop runs as many times as rows were selected, including rows that were skipped or
        ' failed.
        For I As Integer = 0 To dg.SelectedRows.Count - 1
            Dim NUMERO_LOCAL As Byte = dg.SelectedRows(0).Cells(dgcNumero_local.Index).Value
            Dim REGISTRO As Integer = dg.SelectedRows(0).Cells(dgcRegistro.Index).Value

            dg.Rows.Remove(dg.SelectedRows(0))

            ' The query reuses the standard invoice SQL with the RealDesdeCorte conversion and
            ' narrows it to one record by CUIT, local number and record number. dt.Rows(0) expects
            ' that record to exist.
            Dim SQL As String = oVENTAS_FACTURAS.SQL(TiposConversionMonetariaENUM.RealDesdeCorte) + " WHERE VENTAS_FACTURAS.REGISTRO_CUIT = @REGISTRO_CUIT AND VENTAS_FACTURAS.NUMERO_LOCAL = @NUMERO_LOCAL AND " +
                                            "VENTAS_FACTURAS.REGISTRO = @REGISTRO"
            Using DAVENTAS_FACTURAS As New SqlClient.SqlDataAdapter(SQL, mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                DAVENTAS_FACTURAS.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                DAVENTAS_FACTURAS.SelectCommand.Parameters.AddWithValue("@NUMERO_LOCAL", NUMERO_LOCAL)
                DAVENTAS_FACTURAS.SelectCommand.Parameters.AddWithValue("@REGISTRO", REGISTRO)
                Dim dt As New DataTable()
                DAVENTAS_FACTURAS.Fill(dt)
                dtREGISTROS.ImportRow(dt.Rows(0))
            End Using
        Next

        ' AcceptChanges marks the imported rows as unchanged, so they are not treated as pending
        ' edits of dtREGISTROS.
        dtREGISTROS.AcceptChanges()

        ' A nonzero error count counts as True here. The error form is shown instead of the
        ' success message, even when some invoices were sent.
        If dtERROES_MAIL.Count Then
            With frmMovimientos_ventas_facturas_electronicas_errores_mails
                ' The title reports failures against the original selection, for example "2 de 5
                ' COMPROBANTES NO PUDIERON SER ENVIADOS".
                .txtTitulo.Text = CStr(dtERROES_MAIL.Count) + " de " + CStr(CANTIDAD_SELECCIONADAS) + " COMPROBANTES NO PUDIERON SER ENVIADOS"

                For Each eERROR_MAIL As DataSetERROR_MAIL.ERRORES_MAILRow In dtERROES_MAIL
                    Dim objx As ListViewItem = .ListView1.Items.Add("")
                    objx.SubItems.Add(Format(eERROR_MAIL.FECHA_COMPROBANTE, "dd/MM/yyyy"))
                    objx.SubItems.Add(eERROR_MAIL.DESCRIPCION_TIPO_COMPROBANTE)
                    ' The number column joins point of sale and invoice number with spaces, for
                    ' example "00003 - 00001234".
                    objx.SubItems.Add(Format(eERROR_MAIL.NUMERO_DE_PUNTO_DE_VENTA, "00000") + " - " + Format(eERROR_MAIL.NUMERO_DE_COMPROBANTE, "00000000"))
                    objx.SubItems.Add(eERROR_MAIL.DESCRIPCION_ERROR)
                Next

                ' The error form is shown modally and disposed right after it closes.
                .ShowDialog()
                .Dispose()
            End With
        Else
            ' The sent count excludes invoices skipped for their emission form, which produce no
            ' error row either. For example, 3 selected with 1 manual gives "2 facturas han sido
            ' enviadas."
            MessageBox.Show(CStr(EMails_Enviados) + " facturas han sido enviadas.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)

        End If

    End Sub

    ''' <summary>
    ''' Each check below exits on its own, in order: permission, current row, archive flag, emission
    ''' form, annulment, receipt references. ModificarFacturaManual is reached only when all pass.
    ''' </summary>
    Private Sub ModificarToolStripButton1_Click(sender As Object, e As EventArgs) Handles ModificarToolStripButton1.Click
        If Not oSeguridad.MODIFICAR(mDB.USUARIO, "GESTION", "MOVIMIENTOS", "FACTURAS DE VENTA") Then Exit Sub
        If IsNothing(dg.CurrentRow) Then
            MessageBox.Show("Seleccione un registro.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        Dim NUMERO_LOCAL As Byte = dg.CurrentRow.Cells(dgcNumero_local.Name).Value
        Dim Registro As Integer = dg.CurrentRow.Cells(dgcRegistro.Name).Value
        ' The archive flag is only checked when mDB.P_NUMERO_LOCAL compares unequal to Nothing. In
        ' that case a False flag blocks editing with a message that the record already went to the
        ' central server.
        If mDB.P_NUMERO_LOCAL <> Nothing Then
            If oVENTAS_FACTURAS.SELECT_FLAG_ARCHIVAR(NUMERO_LOCAL, Registro) = False Then
                oMessageBox.MostrarError("El registro ya fue transmitido al Servidor Central.", "MOVIMIENTOS > REMITOS > Modificar", "", Nothing)
                Exit Sub
            End If
        End If

        ' Manual invoices pass straight through. Manual_Anterior_23Dic2019_Liquidador invoices
        ' need a confirmation and a notice that saving turns them manual. Every other emission
        ' form is refused.
        If oVENTAS_FACTURAS.SELECT_TIPO_FORMA_EMISION(NUMERO_LOCAL, Registro) <> TiposFormaEmisionFacturaENUM.Manual Then
            If oVENTAS_FACTURAS.SELECT_TIPO_FORMA_EMISION(NUMERO_LOCAL, Registro) <> TiposFormaEmisionFacturaENUM.Manual_Anterior_23Dic2019_Liquidador Then
                oMessageBox.MostrarError("No puede modificar comprobantes emitido por sistema.", "MOVIMIENTOS > FACTURACION", "", Nothing)
                Exit Sub
            Else
                If oMessageBox.MostrarPregunta("El comprobante fue emitido por el sistema no es manual." + vbCrLf + "Ignorar y continuar ?", "MOVIMIENTOS > FACTURACION", MessageBoxDefaultButton.Button2, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
                    Exit Sub
                Else
                    oMessageBox.MostrarInformacion("Una vez grabado el comprobante pasará al modo de emisión manual.", "MOVIMIENTOS > FACTURACION > Modificar")
                End If
            End If
        End If

        If oVENTAS_FACTURAS.SELECT_ANULADO(NUMERO_LOCAL, Registro) Then
            MessageBox.Show("No puede modificar un comprobante anulado.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        ' Any count above zero blocks editing; per the message, these are receipt references that
        ' have not been annulled.
        If oRECIBOS_FACTURAS.SELECT_COUNT_REGISTRO_FACTURA(NUMERO_LOCAL, Registro, False) > 0 Then
            MessageBox.Show("No puede modificar porque se encontraron referencias no anuladas en recibo de facturas.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        ModificarFacturaManual(NUMERO_LOCAL, Registro)

    End Sub

End Class

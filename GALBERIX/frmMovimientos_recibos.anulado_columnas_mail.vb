' Handles receipt-grid menu actions: reverting a cancellation, saving and restoring the grid
' layout, emailing receipts as PDF and changing the accounting account of receipts. Each handler
' first checks permission through oSeguridad for GESTION/MOVIMIENTOS/RECIBOS X and then works on
' the grid row or rows the user picked in dg. Database writes use a SqlTransaction that is passed
' into the oRECIBOS update methods. The grid's REGISTRO column is the key handed to every lookup
' and update. After a write, the grid is changed in place or reloaded into dtREGISTROS.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT
Imports Fenix_Seguridad_SQLServer_GT
Imports Fenix_Mensajes_Pantalla
Imports AlsaTro

Partial Public Class frmMovimientos_recibos
    Inherits System.Windows.Forms.Form

#Region "VER OCULTAR COLUMNAS"

    ''' <summary>
    ''' Undoes a receipt's cancellation. The receipt must currently be cancelled and must have no
    ''' cancelled receipts among its on-account payment allocations; both checks run before the user
    ''' is asked to confirm.
    ''' </summary>
    Private Sub RevertirAnuladoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RevertirAnuladoToolStripMenuItem.Click

        If oSeguridad.MODIFICAR(mDB.USUARIO, "GESTION", "MOVIMIENTOS", "RECIBOS X") = False Then Exit Sub

        If dg.CurrentRow Is Nothing Then
            MessageBox.Show("Seleccione un comprobante.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        Else

            ' The receipt key is read from the current row only; other selected rows are ignored.
            Dim REGISTRO As Integer = dg.CurrentRow.Cells(dgcRegistro.Name).Value

            'VERIFICA
            If oRECIBOS.SELECT_ANULADO(REGISTRO) = False Then
                MessageBox.Show("El registro no estaba anulado.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            If oRECIBOS_IMPUTACIONES_PAGOS_A_CUENTA.SELECT_COUNT_ANULADOS(REGISTRO) > 0 Then
                MessageBox.Show("No puede revertir lo anulado porque se encontraron recibos anulados en imputaciones de pagos a cuenta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            ' Finds the treasury entry of type RECIBO for this local number and receipt; its key,
            ' not the receipt key, is the filter for the purchase vouchers loaded below.
            Dim REGISTRO_TESORERIA As Integer = oASIENTOS_TESORERIA.SELECT_REGISTRO(mTiposGeneral.TiposMovimientosTesoreriaENUM.RECIBO, mDB.P_NUMERO_LOCAL, REGISTRO)

            'CONFIRMA
            If MessageBox.Show("Ha seleccionado revertir anular. Está seguro?", "ATENCION", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = DialogResult.No Then Exit Sub

            'VIENDO VALES DE COMPRAS
            Dim dtVALES_COMPRAS As New DataTable
            ' The vouchers are read before the write transaction opens, on their own short-lived
            ' connection.
            Using cn As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER())
                Using da As New SqlDataAdapter("SELECT * FROM ASIENTOS_TESORERIA_VALES_COMPRA WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_LOCAL = @NUMERO_LOCAL AND REGISTRO = @REGISTRO", cn)
                    da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                    da.SelectCommand.Parameters.AddWithValue("@NUMERO_LOCAL", mDB.P_NUMERO_LOCAL)
                    da.SelectCommand.Parameters.AddWithValue("@REGISTRO", REGISTRO_TESORERIA)
                    da.Fill(dtVALES_COMPRAS)
                End Using
            End Using

            ' The local update and the central voucher updates run in two separate transactions.
            ' The central one commits first; if it throws, the local one is rolled back, so the
            ' receipt stays cancelled.
            Using cn As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER())
                cn.Open()
                Dim cmd As SqlTransaction
                cmd = cn.BeginTransaction

                'RECIBOS
                oRECIBOS.UPDATE_REVERTIR_ANULAR(cmd, REGISTRO)

                ' With no voucher rows, the central server is never contacted.
                If dtVALES_COMPRAS.Rows.Count > 0 Then
                    Try
                        Using cn2 As New SqlConnection(oDBCentral.CADENA_CONEXION_SQLSERVER_CENTRAL())
                            cn2.Open()
                            Dim cmd2 As SqlTransaction
                            cmd2 = cn2.BeginTransaction
                            For Each row As DataRow In dtVALES_COMPRAS.Rows
                                ' CDec keeps the amount with its cents. For example, 12.5 stays
                                ' 12.5 and 13.75 stays 13.75.
                                oVALES_COMPRA.UPDATE_IMPORTE_USADO(cmd2, row("REGISTRO_VALE_COMPRA"), CDec(row("IMPORTE")))
                            Next
                            cmd2.Commit()
                        End Using
                    Catch ex As Exception
                        oMessageBox.MostrarExepcion("No fue posible actualizar los vales de crédito en el servidor central. La operación será cancelada.", "PUNTO DE VENTA A CONSUMIDOR FINAL", ex, "Restablezca el acceso al servidor y reintente.")
                        cmd.Rollback()
                        Exit Sub
                    End Try
                End If

                ' Reached only when the central updates succeeded or there were none to make.
                cmd.Commit()
            End Using

            ' The grid cell is changed in place instead of requerying the receipt, then TOTALIZA
            ' is called after the change.
            dg.CurrentRow.Cells("dgcAnulado").Value = False
            TOTALIZA()

            'CONCLUYE
            MessageBox.Show("El registro ha sido restablecido igual que los movimientos de Tesorería.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

    End Sub

    ''' <summary>
    ''' Stores dg's current layout under this form's view name for the logged-in user.
    ''' </summary>
    Private Sub VerGuardarCuadriculaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles VerGuardarCuadriculaToolStripMenuItem.Click
        GuardarVista(dg, Me.NOMBRE_VISTA, mDB.USUARIO)
    End Sub

    Private Sub VerCuadricualaUsuarioToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles VerCuadricualaUsuarioToolStripMenuItem.Click
        RestablecerVista(dg, Me.NOMBRE_VISTA, mDB.USUARIO)
    End Sub

    ''' <summary>
    ''' Passing "DEFAULT" in the user position restores the shared layout instead of the user's own.
    ''' </summary>
    Private Sub VerCuadriculaPredeterminadaToolStripMenuItem2_Click(sender As Object, e As EventArgs) Handles VerCuadriculaPredeterminadaToolStripMenuItem2.Click
        RestablecerVista(dg, Me.NOMBRE_VISTA, "DEFAULT")
    End Sub

#End Region

    ''' <summary>
    ''' Emails receipts. A single selected row goes through an editable mail dialog; several
    ''' selected rows are sent one after another without a dialog. Both paths write the PDF to the
    ''' same fixed temporary file in the application-data folder.
    ''' </summary>
    Private Sub MailToolStripButton2_Click(sender As Object, e As EventArgs) Handles MailToolStripButton2.Click

        If oSeguridad.IMPRIMIR(mDB.USUARIO, "GESTION", "MOVIMIENTOS", "RECIBOS X") = False Then Exit Sub
        ' If nothing is selected, the current row is selected so both paths below can read
        ' SelectedRows.
        If dg.SelectedRows.Count = 0 Then
            If IsNothing(dg.CurrentRow) Then
                MessageBox.Show("Seleccione el recibo que desea imprimir.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
            dg.CurrentRow.Selected = True
        End If

        Me.Cursor = Cursors.WaitCursor
        Me.ProcesandoToolStripStatusLabel.Text = "Enviando e-mail..."
        Me.StatusStrip1.Refresh()

        'ARCHIVO TEMPORAL
        Const ARCHIVO_TEMPORAL As String = "RECIBO.PDF"

        'ENVIANDO
        If Me.dg.SelectedRows.Count = 1 Then
            Dim registro As Integer = Me.dg.SelectedRows(0).Cells(Me.dgcRegistro.Index).Value
            'GENERANDO PDF
            Me.Cursor = Cursors.WaitCursor
            ' RECIBO_PDF writes the PDF that is attached below, so it must run before the dialog
            ' opens.
            oMovimientos_recibos.RECIBO_PDF(registro, mCONSTANTES.CONST_CARPETA_APPLICATION_DATA, ARCHIVO_TEMPORAL)
            Me.Cursor = Cursors.Default

            Dim CORREOS As String = oRECIBOS.SELECT_MAIL(registro)
            Dim SUJETO As String = "RECIBO POR " & oRECIBOS.SELECT_DESCRIPCION(registro)
            ' Number parts are zero-padded, for example 3 and 1234 become "00003-00001234".
            Dim MENSAJE As String = "Buenos días, " & vbNewLine & vbNewLine & "Adjunto RECIBO Nº " & Format(oRECIBOS.SELECT_NUMERO1(registro), "00000") & "-" & Format(oRECIBOS.SELECT_NUMERO2(registro), "00000000") & vbNewLine & "Atte" & vbNewLine & vbNewLine & "Enviado automáticamente desde Fénix Software Gestión Total (GT)" & vbNewLine
            Dim ARCHIVOS() As String = {mCONSTANTES.CONST_CARPETA_APPLICATION_DATA & "\" & ARCHIVO_TEMPORAL}
            Dim BBC As String = ""
            ' Returning False means the user cancelled the dialog, and nothing is sent or
            ' recorded.
            If oMail.Show(CORREOS, BBC, SUJETO, MENSAJE, ARCHIVOS) = False Then Exit Sub

            Me.Cursor = Cursors.WaitCursor
            Try
                ' SMTP credentials, host, port, SSL flag, sender address and sender name all come
                ' from the CUIT table row for the current company.
                oMail.Send(oTABLA_CUITS.SELECT_FE_MAIL_SMTP_USERNAME(mDB.REGISTRO_CUIT), oTABLA_CUITS.SELECT_FE_MAIL_SMTP_PASSWORD(mDB.REGISTRO_CUIT), oTABLA_CUITS.SELECT_FE_MAIL_SMTP_HOST(mDB.REGISTRO_CUIT), oTABLA_CUITS.SELECT_FE_MAIL_SMTP_PORT(mDB.REGISTRO_CUIT), oTABLA_CUITS.SELECT_FE_MAIL_SMTP_ENABLE_SSL(mDB.REGISTRO_CUIT), oTABLA_CUITS.SELECT_FE_MAIL_SMTP_MAIL(mDB.REGISTRO_CUIT), oTABLA_CUITS.SELECT_NOMBRE(mDB.REGISTRO_CUIT), CORREOS, "", SUJETO, MENSAJE, ARCHIVOS)
            Catch ex As Exception
                oMessageBox.MostrarError("No se pudo enviar el mail.", "MOVIMIENTOS > FACTURACIÓN > Enviar por e-mail")
                Me.dtREGISTROS.AcceptChanges()
                Me.ProcesandoToolStripStatusLabel.Text = ""
                Me.Cursor = Cursors.Default
                Exit Sub
            End Try
            Me.Cursor = Cursors.Default

            ' The recipient list and the send time are stored only after Send returned without an
            ' exception.
            Using cn As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER())
                cn.Open()
                Dim cmd = cn.BeginTransaction
                oRECIBOS.UPDATE_MAIL(cmd, registro, CORREOS)
                oRECIBOS.UPDATE_FECHA_MAIL(cmd, registro, Date.Now)
                cmd.Commit()
            End Using

            ' A failed delete is ignored; the next export overwrites the same file name.
            Try
                IO.File.Delete(mCONSTANTES.CONST_CARPETA_APPLICATION_DATA & "\" & ARCHIVO_TEMPORAL)
            Catch ex As Exception
            End Try

        Else
            ' Unlike the single-row path, this loop skips the dialog, rejects cancelled receipts
            ' and falls back to the client's mail. Any Exit For stops the remaining rows but still
            ' reaches the final "Proceso concluído" message.
            For i As Integer = 0 To Me.dg.SelectedRows.Count - 1

                ' Index 0 is read on every pass; each pass later removes the selected grid row at
                ' index 0 and imports a fresh copy of the receipt.
                Dim REGISTRO As Integer = Me.dg.SelectedRows(0).Cells(Me.dgcRegistro.Index).Value

                If oRECIBOS.SELECT_ANULADO(REGISTRO) = True Then
                    MessageBox.Show("El registro está anulado.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit For
                End If

                Dim mail As String = oRECIBOS.SELECT_MAIL(REGISTRO)
                ' When the receipt has no stored address, the client's address is used.
                ' Integer.MinValue from SELECT_NUMERO_CLIENTE means the receipt has no client.
                If mail = "" Then
                    Dim REGISTRO_CLIENTE As Integer = oRECIBOS.SELECT_NUMERO_CLIENTE(REGISTRO)
                    If REGISTRO_CLIENTE <> Integer.MinValue Then
                        mail = oTABLA_CLIENTES.SELECT_MAIL(REGISTRO_CLIENTE)
                        If mail = "" Then
                            oMessageBox.MostrarError("Falta el mail del cliente en la tabla de clientes.", "MOVIMIENTOS > RECIBOS X")
                            Exit For
                        End If
                    Else
                        oMessageBox.MostrarError("Falta el mail.", "MOVIMIENTOS > RECIBOS X")
                        Exit For
                    End If
                End If

                'GENERANDO PDF
                Dim CR = oMovimientos_recibos.ReporteReciboX(REGISTRO)
                ' The Crystal report is exported straight to disk as PDF at the temporary path,
                ' instead of going through RECIBO_PDF.
                Dim Opciones As New CrystalDecisions.Shared.DiskFileDestinationOptions
                Dim FormatoOpciones As New CrystalDecisions.Shared.PdfRtfWordFormatOptions

                Me.Cursor = Cursors.WaitCursor
                Opciones.DiskFileName = mCONSTANTES.CONST_CARPETA_APPLICATION_DATA & "\" & ARCHIVO_TEMPORAL
                With CR.ExportOptions
                    .ExportDestinationType = CrystalDecisions.Shared.ExportDestinationType.DiskFile
                    .ExportFormatType = CrystalDecisions.Shared.ExportFormatType.PortableDocFormat
                    .DestinationOptions = Opciones
                    .FormatOptions = FormatoOpciones
                End With

                'GENERA ARCHIVO
                Dim Correcto As Boolean = True
                Try
                    CR.Export()
                Catch ex As Exception
                    oMessageBox.MostrarExepcion("No se pudo generar el archivo PDF.", "Enviar recibo por e-mail.", ex, "")
                    Correcto = False
                End Try
                ' The report is closed and disposed whether or not the export succeeded, and only
                ' then does the loop stop on failure.
                CR.Close()
                CR.Dispose()
                If Correcto = False Then Exit For

                'ENVIA POR MAIL
                Try
                    ' Where the single-row call passes an empty string after the recipient, this
                    ' call passes the company's own SMTP address. The subject carries the receipt
                    ' date as dd/MM/yyyy and the company name.
                    oMail.Send(oTABLA_CUITS.SELECT_FE_MAIL_SMTP_USERNAME(mDB.REGISTRO_CUIT), oTABLA_CUITS.SELECT_FE_MAIL_SMTP_PASSWORD(mDB.REGISTRO_CUIT), oTABLA_CUITS.SELECT_FE_MAIL_SMTP_HOST(mDB.REGISTRO_CUIT), oTABLA_CUITS.SELECT_FE_MAIL_SMTP_PORT(mDB.REGISTRO_CUIT), oTABLA_CUITS.SELECT_FE_MAIL_SMTP_ENABLE_SSL(mDB.REGISTRO_CUIT), oTABLA_CUITS.SELECT_FE_MAIL_SMTP_MAIL(mDB.REGISTRO_CUIT), oTABLA_CUITS.SELECT_NOMBRE(mDB.REGISTRO_CUIT), mail, oTABLA_CUITS.SELECT_FE_MAIL_SMTP_MAIL(mDB.REGISTRO_CUIT), "RECIBO X FECHA: " & Format(oRECIBOS.SELECT_FECHA(REGISTRO), "dd/MM/yyyy") & " - " & oTABLA_CUITS.SELECT_NOMBRE(mDB.REGISTRO_CUIT), "Buenos días, " & vbNewLine & vbNewLine & "Adjunto recibo RECIBO X Nº " & Format(oRECIBOS.SELECT_NUMERO1(REGISTRO), "00000") & "-" & Format(oRECIBOS.SELECT_NUMERO2(REGISTRO), "00000000") & " del " & Format(oRECIBOS.SELECT_FECHA(REGISTRO), "dd/MM/yyyy") & " por pago de facturas y/o conceptos que éste se detallan." & vbNewLine & "Atte" & vbNewLine & vbNewLine & "Enviado automáticamente desde Fénix Software Gestión Total (GT)" & vbNewLine, New String() {mCONSTANTES.CONST_CARPETA_APPLICATION_DATA & "\" & ARCHIVO_TEMPORAL})
                Catch ex As Exception
                    oMessageBox.MostrarError("No se pudo enviar el mail.", "MOVIMIENTOS > FACTURACIÓN > Enviar por e-mail")
                    Me.dtREGISTROS.AcceptChanges()
                    Me.ProcesandoToolStripStatusLabel.Text = ""
                    Me.Cursor = Cursors.Default
                    ' A send failure leaves the whole handler, so the closing message is not
                    ' shown.
                    Exit Sub
                End Try

                Using cn As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER())
                    cn.Open()
                    Dim cmd = cn.BeginTransaction
                    ' The address actually used, possibly the client's fallback, is saved on the
                    ' receipt with the send time.
                    oRECIBOS.UPDATE_MAIL(cmd, REGISTRO, mail)
                    oRECIBOS.UPDATE_FECHA_MAIL(cmd, REGISTRO, Date.Now)
                    cmd.Commit()
                End Using

                'MUESTRA EL REGISTRO MODIFICADO
                Dim SQL As String = oRECIBOS.SQL(mTiposGeneral.TiposConversionMonetariaENUM.IMPORTE_ORIGINAL) & " WHERE RECIBOS.REGISTRO_CUIT = @REGISTRO_CUIT AND RECIBOS.REGISTRO = @REGISTRO"
                Using da As New SqlDataAdapter(SQL, mDB.CADENA_CONEXION_SQLSERVER())
                    da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                    da.SelectCommand.Parameters.AddWithValue("@REGISTRO", REGISTRO)
                    Dim dt As New DataTable
                    da.Fill(dt)
                    ' The stale grid row is removed and the refreshed row is imported into the
                    ' bound table.
                    dg.Rows.Remove(dg.SelectedRows(0))
                    Me.dtREGISTROS.ImportRow(dt.Rows(0))
                End Using

                Try
                    IO.File.Delete(mCONSTANTES.CONST_CARPETA_APPLICATION_DATA & "\" & ARCHIVO_TEMPORAL)
                Catch ex As Exception
                    ' Unlike the single-row path, a failed delete here is reported and stops the
                    ' loop.
                    oMessageBox.MostrarExepcion("Error al borrar el archivo PDF.", "MOVIMIENTOS > RECIBOS > Mail", ex, Nothing)
                    Exit For
                End Try

            Next
        End If

        ' Marks the row changes made to dtREGISTROS during sending as accepted.
        Me.dtREGISTROS.AcceptChanges()
        Me.ProcesandoToolStripStatusLabel.Text = ""
        Me.Cursor = Cursors.Default
        oMessageBox.MostrarInformacion("Proceso concluído.", "MOVIMIENTOS > RECIBOS > Mail")

    End Sub

    ''' <summary>
    ''' Sets one accounting account on every selected receipt, then reloads the whole grid.
    ''' </summary>
    Private Sub ModificarImputaciónContableToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ModificarImputaciónContableToolStripMenuItem.Click

        If oSeguridad.MODIFICAR(mDB.USUARIO, "GESTION", "MOVIMIENTOS", "RECIBOS X") = False Then Exit Sub

        'VERIFICANDO
        If Me.dg.SelectedRows.Count = 0 Then
            If Me.dg.CurrentRow Is Nothing Then
                oMessageBox.MostrarError("Seleccione un registro.", "MOVIMIENTOS > RECIBOS")
                Exit Sub
            Else
                Me.dg.CurrentRow.Selected = True
            End If
        End If
        ' The current row's key is kept only so the binding position can return to it after the
        ' reload.
        Dim REGISTRO As Integer
        If Me.dg.CurrentRow IsNot Nothing Then
            REGISTRO = Me.dg.CurrentRow.Cells(Me.dgcRegistro.Name).Value
        End If

        ' An empty result from Buscar means no account was chosen. The value stored is read from
        ' the finder's CODIGO property, not from the returned string.
        Dim CODIGO As String = oBuscar_cuenta_contable.Buscar()
        If CODIGO = "" Then Exit Sub
        Dim IMPUTACION As String = oBuscar_cuenta_contable.CODIGO

        Using cn As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER())
            cn.Open()
            Dim cmd As SqlTransaction
            cmd = cn.BeginTransaction
            ' All selected receipts are updated in one transaction, so a failure on any row
            ' commits none of them.
            For Each row As DataGridViewRow In Me.dg.SelectedRows
                'MODIFICANDO

                oRECIBOS.UPDATE_IMPUTACION_CONTABLE(cmd, row.Cells(Me.dgcRegistro.Name).Value, IMPUTACION)
            Next
            cmd.Commit()

            'ACTUALIZANDO
            Using da As New SqlDataAdapter(Me.SQL, cn)
                Me.dtREGISTROS.Rows.Clear()
                da.Fill(Me.dtREGISTROS)
                TOTALIZA()
                ' Find looks REGISTRO up in the reloaded data so the previously current receipt
                ' becomes current again.
                Me.bsRegistros.Position = Me.bsRegistros.Find("REGISTRO", REGISTRO)
            End Using
        End Using
        oMessageBox.MostrarInformacion("El registro ha sido actualizado", "MOVIMIENTOS > RECIBOS")
    End Sub

End Class

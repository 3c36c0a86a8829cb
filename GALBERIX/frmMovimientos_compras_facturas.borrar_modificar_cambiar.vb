' Handles the purchase-invoice list's toolbar and menu actions. These are bulk deletion, editing
' through one of four entry forms, marking a balance as paid without a payment order and undoing
' it, and changing the accounting date or the document type. The actions that change data first
' check the user's permission through oSeguridad and work on the grid dg's current or selected
' rows. They write through oCOMPRAS_FACTURAS inside a SqlTransaction on a connection of their own,
' then bring dtREGISTROS back in line with the database. Single-record actions remove the edited
' row, read just that invoice back and import it, while the type change refills the whole table.
' TOTALIZA then recomputes the status-bar total and count from dtREGISTROS and the grid.
Imports Fenix_Datos_GT.mTiposGeneral
Imports Fenix_Datos_GT
Imports Fenix_Seguridad_SQLServer_GT
Imports Fenix_Mensajes_Pantalla

Partial Public Class frmMovimientos_compras_facturas
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Deletes every selected invoice, one per pass, after checking for used third-party cheques,
    ''' payment-order references and manual cost-center allocations. Each invoice is deleted and
    ''' committed in its own transaction, so a run that stops midway leaves the deletions of earlier
    ''' passes in the database.
    ''' </summary>
    Private Sub BorrarToolStripButton1_Click(sender As System.Object, e As System.EventArgs) Handles BorrarToolStripButton1.Click
        If oSeguridad.BORRAR(mDB.USUARIO, "GESTION", "MOVIMIENTOS", "COMPROBANTES DE COMPRA") = False Then
            Exit Sub
        End If

        ' There is nothing to delete only when the grid has neither a current row nor any selected
        ' row.
        If dg.CurrentRow Is Nothing And dg.SelectedRows.Count = 0 Then
            oMessageBox.MostrarError("Seleccione uno o más comprobantes.", "MOVIMIENTOS > COMPROBANTES DE COMPRA > Borrar")
            Exit Sub
        End If
        ' With no selected rows, the current row is selected so that the loop below can always
        ' work from SelectedRows.
        If dg.SelectedRows.Count = 0 Then
            dg.CurrentRow.Selected = True
        End If
        If oMessageBox.MostrarPregunta("Está seguro que desea borrar " & dg.SelectedRows.Count & " registros ?",
                                       "MOVIMIENTOS > COMPRAS > COMPROBANTES > Borrar", MessageBoxDefaultButton.Button2, MessageBoxIcon.Question) = DialogResult.No Then Exit Sub

        ' The upper bound is read once, so with 3 selected rows the loop makes 3 passes even
        ' though each pass removes a row. Every pass reads SelectedRows(0) because the row removed
        ' in the previous pass has left the selection.
        For x As Integer = 1 To dg.SelectedRows.Count
            Dim REGISTRO_COMPROBANTE As Integer = dg.SelectedRows(0).Cells(dgcRegistro.Name).Value

            '-------------------------------------------------------------------------------
            Dim REGISTRO_ASIENTO_MOVIMIENTO_TESORERIA As Integer = oASIENTOS_TESORERIA.SELECT_REGISTRO(TiposMovimientosTesoreriaENUM.PAGO_A_PROVEEDOR, mDB.P_NUMERO_LOCAL, REGISTRO_COMPROBANTE)

            ' If third-party cheques were passed on from the PAGO_A_PROVEEDOR treasury entry of
            ' this invoice, the user is asked. No leaves the loop and skips the remaining rows,
            ' though the run still ends with the totals and the completion message. Yes goes on to
            ' the other checks for this invoice.
            If oASIENTOS_TESORERIA_CHEQUES_TERCEROS_PASADOS.EXISTE(mDB.P_NUMERO_LOCAL, REGISTRO_ASIENTO_MOVIMIENTO_TESORERIA) Then
                Dim NOMBRE As String = oCOMPRAS_FACTURAS.SELECT_NOMBRE(REGISTRO_COMPROBANTE)
                Dim LETRA As String = oCOMPRAS_FACTURAS.SELECT_LETRA(REGISTRO_COMPROBANTE)
                Dim NUMERO1 As Integer = oCOMPRAS_FACTURAS.SELECT_NUMERO1(REGISTRO_COMPROBANTE)
                Dim NUMERO2 As Integer = oCOMPRAS_FACTURAS.SELECT_NUMERO2(REGISTRO_COMPROBANTE)

                ' NUMERO1 is padded to five digits and NUMERO2 to eight, so 3 and 127 show as
                ' 00003-00000127.
                If MessageBox.Show("El comprobante " & LETRA & " " & Format(NUMERO1, "00000") & "-" & Format(NUMERO2, "00000000") & " no se pueden borrar porque se encontraron cheques de terceros usados." & vbNewLine & "Continua?", "ATENCION", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then
                    Exit For
                End If
            End If
            '-------------------------------------------------------------------------------

            If oORDENES_PAGO_FACTURAS.SELECT_COUNT_REGISTRO_FACTURA(REGISTRO_COMPROBANTE, True) > 0 Then
                ' Exit Sub ends the whole run. Invoices deleted in earlier passes stay deleted,
                ' and the totals are recalculated for them.
                TOTALIZA()
                oMessageBox.MostrarError("No se pueden borrar porque se encontraron referencias en ordenes de pago.", NOMBRE_MODULO)
                Exit Sub
            End If

            'verificacion de asientos de costos imputados en forma manual
            Dim dtITEMS As DataTable = oCOMPRAS_FACTURAS.SELECT_COMPRAS_FACTURAS_ITEMS(REGISTRO_COMPROBANTE)
            ' Every item row is scanned, and an item whose REGISTRO_ASIENTOS_COSTOS_CONCEPTOS is
            ' DBNull has no cost concept and is skipped.
            For Each FILA As DataRow In dtITEMS.Rows
                If FILA("REGISTRO_ASIENTOS_COSTOS_CONCEPTOS") IsNot DBNull.Value Then
                    Dim REGISTRO_COSTO_CONCEPTO As Integer = FILA("REGISTRO_ASIENTOS_COSTOS_CONCEPTOS")
                    '-------------------------------------------------------------------------------
                    If oASIENTOS_COSTOS_DESTINOS.EXISTE_TIPO_MOVIMIENTO_MANUAL(mDB.P_NUMERO_LOCAL, REGISTRO_COSTO_CONCEPTO) Then
                        Dim MENSAJE_FACTURA As String = oCOMPRAS_FACTURAS.SELECT_LETRA(REGISTRO_COMPROBANTE) & " " & Format(oCOMPRAS_FACTURAS.SELECT_NUMERO1(REGISTRO_COMPROBANTE), "00000") & " " & Format(oCOMPRAS_FACTURAS.SELECT_NUMERO2(REGISTRO_COMPROBANTE), "00000000")
                        oMessageBox.MostrarError("No puede realizar la operación debido a que existen imputaciones por centro de costo sobre el renglón " & FILA("CODIGO").ToString & " - " & FILA("DESCRIPCION").ToString & " de la factura Nº " & MENSAJE_FACTURA, "MOVIMIENTOS > COMPROBANTES DE COMPRA > Borrar", "Si aún desea eliminar el registro deberá borrar esas afectaciones y luego reintentar.")
                        Exit Sub
                    End If
                    '-------------------------------------------------------------------------------
                End If
            Next
            '---------------------------------------------------------------------------
            Using conn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER)
                ' If DELETE throws, Commit is never reached, and closing the connection at End
                ' Using rolls the open transaction back.
                conn.Open()
                Dim tr As SqlClient.SqlTransaction = conn.BeginTransaction
                oCOMPRAS_FACTURAS.DELETE(tr, REGISTRO_COMPROBANTE)
                tr.Commit()
            End Using

            ' The grid row is removed only after the commit, which keeps grid and database in
            ' step. This also drops the row from SelectedRows, so the next invoice is found at
            ' index 0.
            dg.Rows.Remove(dg.SelectedRows(0))
            ' AcceptChanges takes any row left in Deleted state out of dtREGISTROS.Rows. TOTALIZA
            ' reads importe_total from every row, and a Deleted row's current values cannot be
            ' read.
            dtREGISTROS.AcceptChanges()
        Next
        ' This is also reached when the cheque question ends the loop early.
        dtREGISTROS.AcceptChanges()

        TOTALIZA()
        MessageBox.Show("Proceso concluído.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    ''' <summary>
    ''' Opens the entry form that matches how the invoice was issued and whether its document type
    ''' breaks out VAT. Then, when BORRADO is False, it replaces the grid row with a fresh copy from
    ''' the database.
    ''' </summary>
    Private Sub ModificarToolStripButton1_Click(sender As System.Object, e As System.EventArgs) Handles ModificarToolStripButton1.Click
        ' Starts False and is set True only by the DESDE_COMPROBANTE forms, when they report
        ' CANCELADO.
        Dim BORRADO As Boolean
        If oSeguridad.MODIFICAR(mDB.USUARIO, "GESTION", "MOVIMIENTOS", "COMPROBANTES DE COMPRA") = False Then
            Exit Sub
        End If
        If IsNothing(dg.CurrentRow) Then
            oMessageBox.MostrarError("Seleccione un registro.", NOMBRE_MODULO)
            Exit Sub
        End If
        Dim REGISTRO As Integer = dg.CurrentRow.Cells(dgcRegistro.Name).Value
        ' Voided invoices cannot be edited.
        If oCOMPRAS_FACTURAS.SELECT_ANULADO(REGISTRO) Then
            oMessageBox.MostrarError("El registro está anulado..", NOMBRE_MODULO)
            Exit Sub
        End If
        '----------------------------------------------------------

        If oORDENES_PAGO.SELECT_COUNT_REGISTRO_FACTURA(REGISTRO) > 0 Then
            ' Linked payment orders do not block editing here. The user is warned that only the
            ' detail, not the total, may change, and No, which is the default button, stops the
            ' edit.
            If MessageBox.Show("Se encontraron una o más órdenes de pago relacionadas, la operación estrá limitada a cambiar el detalle no así el importe total.", "ATENCION", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2) = DialogResult.No Then Exit Sub
        End If

        '----------------------------------------------------------
        If oCOMPRAS_FACTURAS.SELECT_TIPO_FORMA_EMISION(REGISTRO) = Fenix_Datos_GT.Module2.TiposFormaEmisionFacturaCompraENUM.DESDE_COMPROBANTE Then
            ' DESDE_COMPROBANTE invoices use form _A when the document type discriminates VAT and
            ' _CB otherwise. Other issue forms use the liquidacionA or liquidacionB grabar forms
            ' under the same VAT rule.
            If oTIPOS_COMPROBANTE.SELECT_DISCRIMINA_IVA(oCOMPRAS_FACTURAS.SELECT_TIPO_COMPROBANTE(REGISTRO)) Then
                ' The form's default instance receives the record in PARAMETRO_REGISTRO before
                ' ShowDialog. Disposing it after CANCELADO is read means the next access to that
                ' default instance creates a new form.
                With frmMovimientos_compras_facturas_A
                    .PARAMETRO_REGISTRO = REGISTRO
                    .ShowDialog()
                    If .CANCELADO Then
                        BORRADO = True
                    Else
                        BORRADO = False
                    End If
                    .Dispose()
                End With
            Else
                With frmMovimientos_compras_facturas_CB
                    .PARAMETRO_REGISTRO = REGISTRO
                    .ShowDialog()
                    If .CANCELADO Then
                        BORRADO = True
                    Else
                        BORRADO = False
                    End If
                    .Dispose()
                End With
            End If
        Else
            '----------------------------------------------------------
            If oTIPOS_COMPROBANTE.SELECT_DISCRIMINA_IVA(oCOMPRAS_FACTURAS.SELECT_TIPO_COMPROBANTE(REGISTRO)) Then
                With frmMovimientos_compras_liquidacionA_grabar
                    .PARAMETRO_REGISTRO = REGISTRO
                    .ShowDialog()
                    If .CANCELADO = False Then
                        If .CANCELADO Then
                            BORRADO = True
                        Else
                            BORRADO = False
                        End If
                    End If
                    .Dispose()
                End With
            Else
                With frmMovimientos_compras_liquidacionB_grabar
                    .PARAMETRO_REGISTRO = REGISTRO
                    .ShowDialog()
                    If .CANCELADO = False Then
                        If .CANCELADO Then
                            BORRADO = True
                        Else
                            BORRADO = False
                        End If
                    End If
                    .Dispose()
                End With
            End If
        End If
        '----------------------------------------------------------
        If BORRADO = False Then
            ' This refresh pattern is shared by the single-record actions. It drops the stale row,
            ' accepts the removal in dtREGISTROS, and reads the invoice back with the list's base
            ' query narrowed to this company's REGISTRO_CUIT and this record.
            dg.Rows.Remove(dg.CurrentRow)
            dtREGISTROS.AcceptChanges()
            '-------------------------------------------------------------------------------------------------------------------------
            Dim SQL As String = oCOMPRAS_FACTURAS.SQL & " WHERE COMPRAS_FACTURAS.REGISTRO_CUIT = @REGISTRO_CUIT AND COMPRAS_FACTURAS.REGISTRO = @REGISTRO"
            '-------------------------------------------------------------------------------------------------------------------------
            Using da As New SqlClient.SqlDataAdapter(SQL, mDB.CADENA_CONEXION_SQLSERVER)
                da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                da.SelectCommand.Parameters.AddWithValue("@REGISTRO", REGISTRO)
                Dim dt As New DataTable
                da.Fill(dt)
                ' ImportRow appends a copy, so the invoice goes to the end of dtREGISTROS. If the
                ' query returns no row, dt.Rows(0) throws, and the removed row is not put back.
                dtREGISTROS.ImportRow(dt.Rows(0))
                ' Find returns the binding-source index of the first row whose REGISTRO matches,
                ' which puts the cursor back on the edited invoice.
                bsREGISTROS.Position = bsREGISTROS.Find("REGISTRO", REGISTRO)
                '-------------------------------------------------------------------------------------------------------------------------
                TOTALIZA()
            End Using
            '-------------------------------------------------------------------------------------------------------------------------
        End If
    End Sub
    ''' <summary>
    ''' The menu item reuses the toolbar handler, so both paths share the same permission check and
    ''' refresh.
    ''' </summary>
    Private Sub ModificarToolStripMenuItem2_Click(sender As System.Object, e As System.EventArgs) Handles ModificarToolStripMenuItem2.Click
        ModificarToolStripButton1_Click(sender, e)
    End Sub
    ''' <summary>
    ''' Sums importe_total over all rows of dtREGISTROS. Because it reads every row, deleted rows
    ''' must be accepted out beforehand, and a DBNull importe_total makes CDec throw.
    ''' </summary>
    Private Sub TOTALIZA()
        Dim TOTAL As Decimal = 0
        '-------------------------------------------------------------------------------------------------------------------------
        For Each FILA As DataRow In dtREGISTROS.Rows
            TOTAL += CDec(FILA("importe_total"))
        Next
        ' For example, 1234567.5 shows as "TOTAL: $ 1,234,567.50", with the group and decimal
        ' separators taken from the current culture.
        TotalToolStripStatusLabel2.Text = "TOTAL: $ " & Format(TOTAL, "###,###,##0.00")
        ' The count comes from the grid rather than from dtREGISTROS, so it matches what dg shows.
        RegistrosToolStripStatusLabel.Text = "REGISTROS: " & dg.Rows.Count.ToString
    End Sub
    Private Sub VinculacionesToolStripDropDownButton1_Click(sender As Object, e As System.EventArgs) Handles VinculacionesToolStripDropDownButton1.Click
        If dg.CurrentRow Is Nothing Then
            oMessageBox.MostrarError("Seleccione un registro.", NOMBRE_MODULO)
            Exit Sub
        End If
        Dim REGISTRO As Integer = dg.CurrentRow.Cells(dgcRegistro.Name).Value
        With frmGlobalConsultaComprobantesVinculadosCOMPRAS
            ' VinculacionesCOMPRAS_FACTURAS is called with the record before ShowDialog, so the
            ' dialog is given the invoice before it opens.
            .VinculacionesCOMPRAS_FACTURAS(REGISTRO)
            .ShowDialog()
            .Dispose()
        End With
    End Sub

    ''' <summary>
    ''' This is a read-only view, so there is no permission check and nothing is refreshed
    ''' afterwards.
    ''' </summary>
    Private Sub DetalleDeFacturaToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles DetalleDeFacturaToolStripMenuItem.Click
        If IsNothing(dg.CurrentRow) Then
            MessageBox.Show("Seleccione un registro.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        Dim REGISTRO As Integer = dg.CurrentRow.Cells(dgcRegistro.Name).Value
        With frmMovimientos_compras_comprobantes_ver_detalle_factura
            .PARAMETRO_REGISTRO = REGISTRO
            .ShowDialog()
            .Dispose()
        End With
    End Sub

    ''' <summary>
    ''' Marks an unpaid invoice as fully paid without a payment order by setting IMPORTE_PAGADO
    ''' equal to IMPORTE_TOTAL, which brings its balance to zero. The revert handler below undoes
    ''' this.
    ''' </summary>
    Private Sub OmitirOrdenPagoToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles CancelarImporteSinOrdenPagoToolStripMenuItem.Click
        If oSeguridad.MODIFICAR(mDB.USUARIO, "GESTION", "MOVIMIENTOS", "COMPROBANTES DE COMPRA") = False Then
            Exit Sub
        End If
        If IsNothing(dg.CurrentRow) Then
            oMessageBox.MostrarError("Seleccione un registro.", NOMBRE_MODULO)
            Exit Sub
        End If
        Dim REGISTRO As Integer = dg.CurrentRow.Cells(dgcRegistro.Name).Value
        If oCOMPRAS_FACTURAS.SELECT_ANULADO(REGISTRO) Then
            oMessageBox.MostrarError("El registro está anulado..", NOMBRE_MODULO)
            Exit Sub
        End If
        '----------------------------------------------------------
        If oORDENES_PAGO.SELECT_COUNT_REGISTRO_FACTURA(REGISTRO) > 0 Then
            ' Any linked payment order blocks this action, whereas editing only warns about one.
            oMessageBox.MostrarError("La operación no está admitida porque se encontraron registros vinculados en Ordenes de pago.", NOMBRE_MODULO, "Podría anular la órden de pago y reintentar.")
            Exit Sub
        End If
        '----------------------------------------------------------
        If oCOMPRAS_FACTURAS.SELECT_IMPORTE_PAGADO(REGISTRO) <> 0 Then
            ' Only invoices with nothing paid yet qualify.
            oMessageBox.MostrarError("El importe pagado no resulta cero. Esta operación únicamente admite comprobantes sin pagos anteriores.", NOMBRE_MODULO)
            Exit Sub
        End If

        ' Since IMPORTE_PAGADO is already known to be 0 here, this rejects invoices whose total is
        ' 0, which have no balance to cancel.
        If oCOMPRAS_FACTURAS.SELECT_IMPORTE_TOTAL(REGISTRO) - oCOMPRAS_FACTURAS.SELECT_IMPORTE_PAGADO(REGISTRO) = 0 Then
            oMessageBox.MostrarError("El importe del saldo del comprobante es cero.", NOMBRE_MODULO)
            Exit Sub
        End If

        If MessageBox.Show("Utilice este procedimiento cuando no habrá orden de pago para el comprobante y además no desea que se muestre en las deudas a pagar." & vbNewLine & vbNewLine & "Está seguro que desea cancelar el comprobante omitiendo la emisón de la orden de pago?", "ATENCION", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = DialogResult.No Then Exit Sub

        Dim SQL As String
        Using conn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER)
            conn.Open()
            Dim tr As SqlClient.SqlTransaction = conn.BeginTransaction
            ' For example, total 1500 and paid 0 becomes paid 1500, so the balance is 0. The total
            ' is read by its own call, outside the transaction, before the update runs.
            oCOMPRAS_FACTURAS.UPDATE_IMPORTE_PAGADO(tr, REGISTRO, oCOMPRAS_FACTURAS.SELECT_IMPORTE_TOTAL(REGISTRO))
            tr.Commit()
        End Using

        ' The invoice is reloaded by the same remove, read-back and import pattern used after
        ' editing.
        dg.Rows.Remove(dg.CurrentRow)
        dtREGISTROS.AcceptChanges()

        '-------------------------------------------------------------------------------------------------------------------------
        SQL = oCOMPRAS_FACTURAS.SQL & " WHERE COMPRAS_FACTURAS.REGISTRO_CUIT = @REGISTRO_CUIT AND COMPRAS_FACTURAS.REGISTRO = @REGISTRO"
        '-------------------------------------------------------------------------------------------------------------------------
        Using da As New SqlClient.SqlDataAdapter(SQL, mDB.CADENA_CONEXION_SQLSERVER)
            da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
            da.SelectCommand.Parameters.AddWithValue("@REGISTRO", REGISTRO)
            Dim dt As New DataTable
            da.Fill(dt)
            dtREGISTROS.ImportRow(dt.Rows(0))
            bsREGISTROS.Position = bsREGISTROS.Find("REGISTRO", REGISTRO)
            '-------------------------------------------------------------------------------------------------------------------------
            TOTALIZA()
        End Using
        '-------------------------------------------------------------------------------------------------------------------------
        MessageBox.Show("El registro ha sido grabado.", "ATENCION", MessageBoxButtons.OK)
    End Sub


    ''' <summary>
    ''' Undoes the cancel action. An invoice with no payment order whose paid amount equals its
    ''' total gets IMPORTE_PAGADO reset to 0, which reopens the full balance.
    ''' </summary>
    Private Sub RevertirCancelarImporteSinOrdenPagoToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles RevertirCancelarImporteSinOrdenPagoToolStripMenuItem.Click
        If oSeguridad.MODIFICAR(mDB.USUARIO, "GESTION", "MOVIMIENTOS", "COMPROBANTES DE COMPRA") = False Then
            Exit Sub
        End If
        If IsNothing(dg.CurrentRow) Then
            oMessageBox.MostrarError("Seleccione un registro.", NOMBRE_MODULO)
            Exit Sub
        End If
        Dim REGISTRO As Integer = dg.CurrentRow.Cells(dgcRegistro.Name).Value
        If oCOMPRAS_FACTURAS.SELECT_ANULADO(REGISTRO) Then
            oMessageBox.MostrarError("El registro está anulado..", NOMBRE_MODULO)
            Exit Sub
        End If
        '----------------------------------------------------------
        If oORDENES_PAGO.SELECT_COUNT_REGISTRO_FACTURA(REGISTRO) > 0 Then
            oMessageBox.MostrarError("La operación no está admitida porque se encontraron registros vinculados en Ordenes de pago.", NOMBRE_MODULO, "Podría anular la órden de pago y reintentar.")
            Exit Sub
        End If
        '----------------------------------------------------------
        If oCOMPRAS_FACTURAS.SELECT_IMPORTE_PAGADO(REGISTRO) = 0 Then
            ' Together with the balance check below, this accepts only a non-zero paid amount
            ' equal to the total, such as total 1500 and paid 1500.
            oMessageBox.MostrarError("El importe pagado resulta cero. Esta operación únicamente admite comprobantes cancelados.", NOMBRE_MODULO)
            Exit Sub
        End If

        ' A partly paid invoice, such as total 1500 and paid 500, has a balance of 1000 and is
        ' rejected here.
        If oCOMPRAS_FACTURAS.SELECT_IMPORTE_TOTAL(REGISTRO) - oCOMPRAS_FACTURAS.SELECT_IMPORTE_PAGADO(REGISTRO) <> 0 Then
            oMessageBox.MostrarError("El importe del saldo del comprobante no es cero. Esta operación se admite únicamente para comprobantes cuyo saldo es cero.", NOMBRE_MODULO)
            Exit Sub
        End If

        If MessageBox.Show("Está seguro que desea revertir cancelar el comprobante?", "ATENCION", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = DialogResult.No Then Exit Sub

        Dim SQL As String
        Using conn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER)
            conn.Open()
            Dim tr As SqlClient.SqlTransaction = conn.BeginTransaction
            ' Resetting the paid amount to 0 restores the state the invoice had before it was
            ' cancelled.
            oCOMPRAS_FACTURAS.UPDATE_IMPORTE_PAGADO(tr, REGISTRO, 0)
            tr.Commit()
        End Using

        dg.Rows.Remove(dg.CurrentRow)
        dtREGISTROS.AcceptChanges()

        '-------------------------------------------------------------------------------------------------------------------------
        SQL = oCOMPRAS_FACTURAS.SQL & " WHERE COMPRAS_FACTURAS.REGISTRO_CUIT = @REGISTRO_CUIT AND COMPRAS_FACTURAS.REGISTRO = @REGISTRO"
        '-------------------------------------------------------------------------------------------------------------------------
        Using da As New SqlClient.SqlDataAdapter(SQL, mDB.CADENA_CONEXION_SQLSERVER)
            da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
            da.SelectCommand.Parameters.AddWithValue("@REGISTRO", REGISTRO)
            Dim dt As New DataTable
            da.Fill(dt)
            dtREGISTROS.ImportRow(dt.Rows(0))

            bsREGISTROS.Position = bsREGISTROS.Find("REGISTRO", REGISTRO)
            '-------------------------------------------------------------------------------------------------------------------------
            TOTALIZA()
        End Using
        '-------------------------------------------------------------------------------------------------------------------------
        MessageBox.Show("El registro ha sido grabado.", "ATENCION", MessageBoxButtons.OK)
    End Sub

    ''' <summary>
    ''' Lets the user edit the accounting date in a dialog and writes it back only if the dialog was
    ''' not cancelled.
    ''' </summary>
    Private Sub CambiarLaFechaContableToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles CambiarLaFechaContableToolStripMenuItem.Click
        If oSeguridad.MODIFICAR(mDB.USUARIO, "GESTION", "MOVIMIENTOS", "COMPROBANTES DE COMPRA") = False Then
            Exit Sub
        End If

        If IsNothing(dg.CurrentRow) Then
            oMessageBox.MostrarError("Seleccione un registro.", NOMBRE_MODULO)
            Exit Sub
        End If

        Dim REGISTRO As Integer = dg.CurrentRow.Cells(dgcRegistro.Name).Value

        With frmMovimientos_compras_facturas_actualizaciones_fecha_contable
            ' The date is written as dd/MM/yyyy and read back with the same pattern and the
            ' current culture, so day and month keep their places.
            .txtFecha_contable.Text = Format(oCOMPRAS_FACTURAS.SELECT_FECHA_CONTABLE(REGISTRO), "dd/MM/yyyy")

            .ShowDialog()
            If .CANCELADO = False Then
                Dim SQL As String
                Using conn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER)
                    conn.Open()
                    Dim tr As SqlClient.SqlTransaction = conn.BeginTransaction

                    ' ParseExact throws FormatException when the text does not match dd/MM/yyyy
                    ' exactly, for instance a single-digit day without its leading zero. The
                    ' exception leaves before Commit, so nothing is written.
                    oCOMPRAS_FACTURAS.UPDATE_FECHA_CONTABLE(tr, REGISTRO, Date.ParseExact(.txtFecha_contable.Text, "dd/MM/yyyy", System.Globalization.CultureInfo.CurrentCulture))

                    tr.Commit()
                End Using

                ' The invoice is reloaded by the same remove, read-back and import pattern.
                dg.Rows.Remove(dg.CurrentRow)
                dtREGISTROS.AcceptChanges()

                SQL = oCOMPRAS_FACTURAS.SQL & " WHERE COMPRAS_FACTURAS.REGISTRO_CUIT = @REGISTRO_CUIT AND COMPRAS_FACTURAS.REGISTRO = @REGISTRO"
                Using da As New SqlClient.SqlDataAdapter(SQL, mDB.CADENA_CONEXION_SQLSERVER)
                    da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                    da.SelectCommand.Parameters.AddWithValue("@REGISTRO", REGISTRO)
                    Dim dt As New DataTable
                    da.Fill(dt)
                    dtREGISTROS.ImportRow(dt.Rows(0))

                    bsREGISTROS.Position = bsREGISTROS.Find("REGISTRO", REGISTRO)
                    TOTALIZA()
                End Using

                MessageBox.Show("El registro ha sido grabado.", "ATENCION", MessageBoxButtons.OK)
            End If
            ' Dispose runs after a normal close, whether or not the dialog was cancelled.
            .Dispose()
        End With
    End Sub

    ''' <summary>
    ''' Applies the document type chosen in the dialog to every selected invoice, each in its own
    ''' transaction, and then refills the whole list.
    ''' </summary>
    Private Sub CambiarTipoComprobanteToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles CambiarTipoComprobanteToolStripMenuItem.Click
        If oSeguridad.MODIFICAR(mDB.USUARIO, "GESTION", "MOVIMIENTOS", "COMPROBANTES DE COMPRA") = False Then
            Exit Sub
        End If

        ' With no selected rows, the current row is selected, so the update loop always works from
        ' SelectedRows.
        If dg.SelectedRows.Count = 0 Then
            If IsNothing(dg.CurrentRow) Then
                oMessageBox.MostrarError("Seleccione un registro.", NOMBRE_MODULO)
                Exit Sub
            Else
                dg.CurrentRow.Selected = True
            End If
        End If

        ' REGISTRO only serves to put the cursor back after the refill, and 0 is used when there
        ' is no current row.
        Dim REGISTRO As Integer = 0
        If dg.CurrentRow IsNot Nothing Then
            REGISTRO = dg.CurrentRow.Cells(dgcRegistro.Name).Value
        Else
            REGISTRO = 0
        End If


        With frmMovimientos_compras_facturas_actualizaciones_tipo_comprobante
            .ShowDialog()
            If .CANCELADO = False Then
                ' Invoices are committed one at a time, so an error partway through leaves the
                ' earlier invoices already changed.
                For Each ROW As DataGridViewRow In dg.SelectedRows
                    Dim REGISTRO_FACTURA As Integer = ROW.Cells(dgcRegistro.Name).Value

                    Using conn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER)
                        conn.Open()
                        Dim tr As SqlClient.SqlTransaction = conn.BeginTransaction

                        ' The SelectedValue of the dialog's type list is narrowed with CShort, and
                        ' a value outside the Short range throws OverflowException.
                        oCOMPRAS_FACTURAS.UPDATE_TIPO_COMPROBANTE(tr, REGISTRO_FACTURA, CShort(.txtTipo_comprobante.SelectedValue))

                        tr.Commit()
                    End Using
                Next

                Using conn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER)
                    conn.Open()
                    Using da As New SqlClient.SqlDataAdapter(SQL, conn)
                        ' The list is cleared and refilled with the query held in SQL, since
                        ' several rows may have changed. Clear removes the rows without leaving
                        ' them in Deleted state, so TOTALIZA can read the refilled table directly.
                        dtREGISTROS.Rows.Clear()
                        da.Fill(dtREGISTROS)
                        TOTALIZA()
                        ' This places the cursor on the invoice that was current before the
                        ' change.
                        bsREGISTROS.Position = bsREGISTROS.Find("REGISTRO", REGISTRO)
                    End Using
                End Using

                MessageBox.Show("El registro ha sido grabado.", "ATENCION", MessageBoxButtons.OK)
            End If
            .Dispose()

        End With
    End Sub
End Class

' Handles the edit, delete, payment-rectification, linked-documents and exit actions of the
' receipts list form, whose grid dg is bound through bsRegistros to the DataTable dtREGISTROS.
' Each write action first checks the user's permission on the GESTION / MOVIMIENTOS / RECIBOS X
' option, then validates the selected receipt against the database before changing anything. After
' a change is stored, the affected row is removed from dtREGISTROS or re-read with
' oRECIBOS.get_SQL and imported into it, and TOTALIZA recomputes the footer totals from that
' table. Menu items forward to the toolbar handlers, so both entry points share the same checks.
Imports Fenix_Datos_GT
Imports Fenix_Seguridad_SQLServer_GT
Imports Fenix_Mensajes_Pantalla

Partial Public Class frmMovimientos_recibos
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Edits the current receipt in frmMovimientos_recibos_grabar after refusing voided receipts
    ''' and receipts referenced by payment-on-account imputations, then refreshes its grid row and
    ''' may recalculate seller commissions.
    ''' </summary>
    Private Sub ModificarToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ModificarToolStripButton.Click
        If oSeguridad.MODIFICAR(mDB.USUARIO, "GESTION", "MOVIMIENTOS", "RECIBOS X") Then

            If dg.CurrentRow Is Nothing Then
                MessageBox.Show("Seleccione un comprobante.", "ATENCION", Windows.Forms.MessageBoxButtons.OK, MessageBoxIcon.Stop)
                Return
            End If

            ' The REGISTRO cell is the receipt key used by every database call below and for
            ' locating the row in dtREGISTROS.
            Dim REGISTRO As Integer = dg.CurrentRow.Cells(dgcRegistro.Name).Value

            If oRECIBOS.SELECT_ANULADO(REGISTRO) Then
                MessageBox.Show("El registro está anulado. No puede modificarlo.", "ATENCION", Windows.Forms.MessageBoxButtons.OK, MessageBoxIcon.Stop)
                Return
            End If

            ' Called with False here, while the delete handler passes True; this message speaks of
            ' references that are not voided, and any count above zero blocks the edit.
            If oRECIBOS_IMPUTACIONES_PAGOS_A_CUENTA.SELECT_COUNT_REGISTRO_RECIBO(REGISTRO, False) > 0 Then
                MessageBox.Show("No puede modificar porque se encontraron referencias no anuladas en imputaciones de pagos a cuenta.", "ATENCION", Windows.Forms.MessageBoxButtons.OK, MessageBoxIcon.Stop)
                Return
            End If

            With frmMovimientos_recibos_grabar
                .PARAMETRO_REGISTRO = REGISTRO
                .ShowDialog()
                ' CANCELADO is read after the modal dialog closes; on cancel nothing is refreshed
                ' and the commission step below is never reached.
                If Not .CANCELADO Then
                    Using oConn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER)
                        ' Re-reads only this receipt, filtered by the company key in
                        ' mDB.REGISTRO_CUIT and the receipt number, so the grid shows the values
                        ' just saved.
                        Dim Sql As String = _
                            oRECIBOS.get_SQL() & " " & _
                               "WHERE " & _
                               "RECIBOS.REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & " AND " & _
                               "RECIBOS.REGISTRO = " & REGISTRO
                        Using da As New SqlClient.SqlDataAdapter(Sql, oConn)
                            Dim dt As New DataTable
                            da.Fill(dt)
                            ' Rows.Find searches by the table's primary key, so this relies on
                            ' that key being the receipt number; dt.Rows(0) relies on the query
                            ' having returned the row.
                            dtREGISTROS.Rows.Remove(dtREGISTROS.Rows.Find(REGISTRO))
                            dtREGISTROS.ImportRow(dt.Rows(0))
                            ' The position is looked up again by REGISTRO because the removed and
                            ' re-imported row can sit elsewhere in the view.
                            bsRegistros.Position = bsRegistros.Find("REGISTRO", REGISTRO)
                        End Using
                    End Using

                    TOTALIZA()
                Else
                    .Dispose()
                    Return
                End If
                .Dispose()
            End With

            ' CALCULO_COMISIONES is called only when LIQUIDA_COMISIONES returns True for this
            ' receipt.
            If oMovimientos_recibos_comision_vendedores.LIQUIDA_COMISIONES(REGISTRO) Then
                oMovimientos_recibos_comision_vendedores.CALCULO_COMISIONES(REGISTRO)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Recomputes the footer boxes from every row of dtREGISTROS, adding amounts only from rows not
    ''' voided; rows of 100 and 50 with the 50 one voided give a total of 100.00 but a count of 2,
    ''' since the count comes from the grid's rows.
    ''' </summary>
    Private Sub TOTALIZA()
        Dim TotalComprobantes As Decimal = 0
        Dim TotalOtros As Decimal = 0
        Dim TotalVales As Decimal = 0
        Dim TotalPagoACuenta As Decimal = 0
        Dim TotalImputacionesPagoACuenta As Decimal = 0
        Dim Total As Decimal = 0

        For Each dr As DataRow In dtREGISTROS.Rows
            If Not CBool(dr("ANULADO")) Then
                TotalComprobantes += CDec(dr("IMPORTE_FACTURAS"))
                TotalOtros += CDec(dr("IMPORTE_OTROS"))
                TotalVales += CDec(dr("IMPORTE_VALES_COMPRA"))
                TotalPagoACuenta += CDec(dr("IMPORTE_PAGO_A_CUENTA"))
                TotalImputacionesPagoACuenta += CDec(dr("IMPORTE_IMPUTACIONES_PAGOS_A_CUENTA"))
                Total += CDec(dr("IMPORTE_TOTAL"))
            End If
        Next

        ' The pattern keeps two decimals and at least one integer digit, so zero shows as 0.00 and
        ' 1234567.5 as 1,234,567.50, with separators taken from the current culture.
        txtImporte_facturas.Text = Format(TotalComprobantes, "###,###,##0.00")
        txtImporte_otros_conceptos.Text = Format(TotalOtros, "###,###,##0.00")
        txtImporte_vales.Text = Format(TotalVales, "###,###,##0.00")
        txtImporte_adelanto.Text = Format(TotalPagoACuenta, "###,###,##0.00")
        txtImporte_imputacion_adelantos.Text = Format(TotalImputacionesPagoACuenta, "###,###,##0.00")
        txtImporte_total.Text = Format(Total, "###,###,##0.00")
        txtCantidad_registros.Text = dg.Rows.Count.ToString
    End Sub
    ''' <summary>
    ''' Delegates to the exit button's handler, which closes the form.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        cmdSalir_Click(sender, e)
    End Sub

    Private Sub cmdSalir_Click(sender As Object, e As EventArgs) Handles cmdSalir.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Deletes the selected receipts one transaction each, stopping the whole batch at the first
    ''' receipt with payment-on-account imputations or with third-party cheques passed on or
    ''' deposited; receipts deleted before that stop stay deleted.
    ''' </summary>
    Private Sub BorrarToolStripButton_Click(sender As Object, e As EventArgs) Handles BorrarToolStripButton.Click
        If Not oSeguridad.BORRAR(mDB.USUARIO, "GESTION", "MOVIMIENTOS", "RECIBOS X") Then Exit Sub

        If dg.CurrentRow Is Nothing And dg.SelectedRows.Count = 0 Then
            oMessageBox.MostrarError("Seleccione uno o más comprobantes.", "MOVIMIENTOS > VENTAS > FACTURACION > Borrar")
            Exit Sub
        End If

        ' With no multi-selection the current row is selected, so the confirmation count and the
        ' loop cover exactly that one row.
        If dg.SelectedRows.Count = 0 Then dg.CurrentRow.Selected = True

        If oMessageBox.MostrarPregunta("Está seguro que desea borrar " & dg.SelectedRows.Count & " registros ?", "MOVIMIENTOS > VENTAS > FACTURACION > Borrar") = MsgBoxResult.No Then Exit Sub

        ' The count is captured before the loop because each deleted row leaves SelectedRows
        ' smaller.
        Dim c As Integer = dg.SelectedRows.Count
        Dim Contador As Integer = 0

        Me.Cursor = Cursors.WaitCursor

        For i As Integer = 1 To c
            ' Item 0 is read on every pass: removing the row from dtREGISTROS at the end of the
            ' pass drops it from the grid and from SelectedRows, so the next selected receipt
            ' moves to the front.
            Dim REGISTRO As Integer = dg.SelectedRows.Item(0).Cells(dgcRegistro.Name).Value

            ' A count above zero ends the loop, so remaining selected receipts are not processed.
            If oRECIBOS_IMPUTACIONES_PAGOS_A_CUENTA.SELECT_COUNT_REGISTRO_RECIBO(REGISTRO, True) > 0 Then
                MessageBox.Show("No puede borrar porque se encontraron referencias en imputaciones de pagos a cuenta.", "ATENCION", Windows.Forms.MessageBoxButtons.OK, MessageBoxIcon.Stop)
                Exit For
            End If

            ' Finds the treasury entry created for this receipt (type RECIBOS, current local,
            ' receipt number) so its third-party cheques can be checked before deleting.
            Dim cRegistro As Integer = Fenix_Datos_GT.oASIENTOS_TESORERIA.SELECT_REGISTRO(mTiposGeneral.TiposMovimientosTesoreriaENUM.RECIBOS, mDB.P_NUMERO_LOCAL, REGISTRO)
            If oASIENTOS_TESORERIA_CHEQUES_TERCEROS_PASADOS.SELECT_EXISTE_CHEQUES_TERCEROS_USADOS(mDB.P_NUMERO_LOCAL, cRegistro) Then
                oMessageBox.MostrarError("No se puede anular el comprobante porque se encontraron cheques de terceros pasados o depositados.", "MOVIMIENTOS > RECIBOS X > Borrar")
                Exit For
            End If

            ' Each receipt gets its own connection and transaction; if DELETE throws, Commit is
            ' skipped and disposing the connection rolls the transaction back.
            Using oConn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER)
                oConn.Open()
                Dim oTrans As SqlClient.SqlTransaction = oConn.BeginTransaction

                oRECIBOS.DELETE(oTrans, REGISTRO)

                oTrans.Commit()
            End Using

            ' The row leaves dtREGISTROS only after the commit, so a receipt whose delete did not
            ' reach the database stays listed.
            dtREGISTROS.Rows.Remove(CType(dg.SelectedRows.Item(0).DataBoundItem, DataRowView).Row)
            Contador += 1
        Next

        Me.Cursor = Cursors.Default

        dtREGISTROS.AcceptChanges()
        ' Totals are recomputed once after the batch rather than per receipt.
        TOTALIZA()
        If Contador > 0 Then MessageBox.Show("El registro ha sido borrado.", "ATENCION", Windows.Forms.MessageBoxButtons.OK, MessageBoxIcon.Information)
        ' Contador counts only receipts actually deleted, so a batch stopped at its first receipt
        ' reports 0.
        oMessageBox.MostrarInformacion(Contador.ToString & " registros han sido eliminados.", "MOVIMIENTOS > ORDENES DE PAGO > Borrar")
    End Sub
    Private Sub RectificarValoresToolStripButton1_Click(sender As Object, e As EventArgs)

    End Sub

    ''' <summary>
    ''' The menu items forward to the toolbar handlers, so permission checks and validations live in
    ''' one place.
    ''' </summary>
    Private Sub NuevoToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NuevoToolStripMenuItem2.Click
        NuevoToolStripButton_Click(sender, e)
    End Sub

    Private Sub ModificarToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ModificarToolStripMenuItem2.Click
        ModificarToolStripButton_Click(sender, e)
    End Sub

    Private Sub BorrarToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BorrarToolStripMenuItem2.Click
        BorrarToolStripButton_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Shows the documents linked to the current receipt; the dialog is loaded with the receipt
    ''' number, shown modally and disposed afterwards.
    ''' </summary>
    Private Sub VinculacionesToolStripDropDownButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VinculacionesToolStripDropDownButton1.Click
        If dg.CurrentRow Is Nothing Then
            MessageBox.Show("Seleccione un comprobante.", "ATENCION", Windows.Forms.MessageBoxButtons.OK, MessageBoxIcon.Stop)
            Exit Sub
        End If

        Dim REGISTRO As Integer = dg.CurrentRow.Cells(dgcRegistro.Name).Value

        With frmGlobalConsultaComprobantesVinculadosVENTAS
            .VinculacionesRECIBOS(REGISTRO)
            .ShowDialog()
            .Dispose()
        End With
    End Sub

    ''' <summary>
    ''' Rewrites the treasury entry behind a non-voided receipt: the user picks a cash register, the
    ''' entry's payment details are reloaded and edited in the collections or payments dialog
    ''' according to the sign of the total, then the entry is deleted and reinserted in one
    ''' transaction.
    ''' </summary>
    Private Sub RectificarPagoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RectificarPagoToolStripMenuItem.Click
        If oSeguridad.MODIFICAR(mDB.USUARIO, "GESTION", "MOVIMIENTOS", "RECIBOS X") Then
            If dg.CurrentRow Is Nothing Then
                MessageBox.Show("Seleccione un comprobante.", "ATENCION", Windows.Forms.MessageBoxButtons.OK, MessageBoxIcon.Stop)
                Exit Sub
            End If

            Dim REGISTRO As Integer = dg.CurrentRow.Cells(dgcRegistro.Name).Value

            If oRECIBOS.SELECT_ANULADO(REGISTRO) Then
                MessageBox.Show("El recibo está anulado.", "ATENCION", Windows.Forms.MessageBoxButtons.OK, MessageBoxIcon.Stop)
                Exit Sub
            End If

            Dim NumeroCaja As Int16 = oRECIBOS.SELECT_NUMERO_CAJA(REGISTRO)
            ' The receipt's current register is passed to the search; a result of 0 ends the
            ' handler with nothing changed.
            NumeroCaja = oBuscar_numero_cajas.Buscar(True, NumeroCaja)
            If NumeroCaja = 0 Then Exit Sub

            ' cRegistro is the treasury entry's own key, distinct from the receipt number; every
            ' detail query below filters by it together with the company and local.
            Dim cRegistro As Integer = Fenix_Datos_GT.oASIENTOS_TESORERIA.SELECT_REGISTRO(mTiposGeneral.TiposMovimientosTesoreriaENUM.RECIBOS, mDB.P_NUMERO_LOCAL, REGISTRO)
            ' DtsAT collects the entry's detail tables; the two retention structures keep their
            ' defaults when no matching row exists.
            Dim DtsAT As New Fenix_Datos_GT.DataSetASIENTOS_TESORERIA
            Dim RetencionSufridaIVA As New Fenix_Datos_GT.mTiposGeneral.TRetencionSufridaIVA
            Dim RetencionPracticadaGanancias As New Fenix_Datos_GT.mTiposGeneral.TRetencionPracticadaGanancias


            Using oConn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER)
                oConn.Open()

                ' Joined with TIPOS_MEDIO_PAGO so each imputation row carries its payment type
                ' description.
                Using da As New SqlClient.SqlDataAdapter( _
                    "SELECT *, TIPOS_MEDIO_PAGO.DESCRIPCION AS DESCRIPCION_TIPO_MEDIO_PAGO FROM ASIENTOS_TESORERIA_IMPUTACIONES " & _
                    "INNER JOIN TIPOS_MEDIO_PAGO ON TIPOS_MEDIO_PAGO.TIPO = ASIENTOS_TESORERIA_IMPUTACIONES.TIPO_MEDIO_PAGO " & _
                    "WHERE " & _
                    "REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & " And " & _
                    "NUMERO_LOCAL = " & mDB.P_NUMERO_LOCAL & " And " & _
                    "REGISTRO = " & cRegistro, oConn)
                    da.Fill(DtsAT.ASIENTOS_TESORERIA_IMPUTACIONES)
                End Using

                Using da As New SqlClient.SqlDataAdapter( _
                                                   "SELECT * FROM ASIENTOS_TESORERIA_CHEQUES_TERCEROS " & _
                                                   "WHERE " & _
                                                   "REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & " And " & _
                                                   "NUMERO_LOCAL = " & mDB.P_NUMERO_LOCAL & " And " & _
                                                   "REGISTRO = " & cRegistro, oConn)
                    da.Fill(DtsAT.ASIENTOS_TESORERIA_CHEQUES_TERCEROS)
                End Using

                Using da As New SqlClient.SqlDataAdapter( _
                                                   "SELECT * FROM ASIENTOS_TESORERIA_CHEQUES_PROPIOS " & _
                                                   "WHERE " & _
                                                   "REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & " And " & _
                                                   "NUMERO_LOCAL = " & mDB.P_NUMERO_LOCAL & " And " & _
                                                   "REGISTRO = " & cRegistro, oConn)
                    da.Fill(DtsAT.ASIENTOS_TESORERIA_CHEQUES_PROPIOS)
                End Using

                Using da As New SqlClient.SqlDataAdapter( _
                                                   "SELECT * FROM ASIENTOS_TESORERIA_TARJETAS_DEBITO " & _
                                                   "WHERE " & _
                                                   "REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & " And " & _
                                                   "NUMERO_LOCAL = " & mDB.P_NUMERO_LOCAL & " And " & _
                                                   "REGISTRO = " & cRegistro, oConn)
                    da.Fill(DtsAT.ASIENTOS_TESORERIA_TARJETAS_DEBITO)
                End Using

                Using ocmd As New SqlClient.SqlCommand( _
                    "SELECT * FROM ASIENTOS_TESORERIA_RETENCION_IVA WHERE " & _
                    "REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & " And " & _
                    "NUMERO_LOCAL = " & mDB.P_NUMERO_LOCAL & " And " & _
                    "REGISTRO = " & cRegistro, oConn)
                    Using dr As SqlClient.SqlDataReader = ocmd.ExecuteReader
                        ' Only the first IVA retention row is read into the structure.
                        If dr.Read Then
                            RetencionSufridaIVA.fecha = dr("FECHA")
                            RetencionSufridaIVA.codigo_regimen = dr("codigo_regimen")
                            RetencionSufridaIVA.numero_certificado = dr("numero_certificado").ToString
                            RetencionSufridaIVA.importe = Convert.ToDecimal(dr("importe"))
                        End If
                    End Using
                End Using

                ' This adapter receives the connection string rather than oConn, so it opens its
                ' own connection for the fill.
                Using da As New SqlClient.SqlDataAdapter( _
                        "SELECT * FROM ASIENTOS_TESORERIA_RETENCION_IIBB " & _
                        "WHERE " & _
                        "REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & " And " & _
                        "NUMERO_LOCAL = " & mDB.P_NUMERO_LOCAL & " And " & _
                        "REGISTRO = " & cRegistro, mDB.CADENA_CONEXION_SQLSERVER)
                    da.Fill(DtsAT.ASIENTOS_TESORERIA_RETENCION_SUFRIDA_IIBB)
                End Using

                ' Same single-row read for the Ganancias retention; this structure goes to the
                ' payments dialog, while the IVA one goes to the collections dialog.
                Using ocmd As New SqlClient.SqlCommand( _
                "SELECT * FROM ASIENTOS_TESORERIA_RETENCION_PRACTICADA_GANANCIAS WHERE " & _
                "REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & " And " & _
                "NUMERO_LOCAL = " & mDB.P_NUMERO_LOCAL & " And " & _
                "REGISTRO = " & cRegistro, oConn)
                    Using dr As SqlClient.SqlDataReader = ocmd.ExecuteReader
                        If dr.Read Then
                            RetencionPracticadaGanancias.fecha = dr("FECHA")
                            RetencionPracticadaGanancias.importe_pagos_mes = dr("IMPORTE_PAGOS_MES")
                            RetencionPracticadaGanancias.importe_retencion_acumulada_mes = dr("IMPORTE_RETENCIONES_MES")
                            RetencionPracticadaGanancias.importe_neto_orden_pago = dr("IMPORTE_NETO")
                            RetencionPracticadaGanancias.porcentaje = dr("PORCENTAJE")
                            RetencionPracticadaGanancias.importe_retencion = dr("IMPORTE_RETENCION")
                            RetencionPracticadaGanancias.importe_no_imponible = dr("IMPORTE_NO_IMPONIBLE")
                            RetencionPracticadaGanancias.concepto_retencion = dr("CONCEPTO_RETENCION").ToString
                            RetencionPracticadaGanancias.importe_retenido = dr("IMPORTE_RETENIDO")
                            RetencionPracticadaGanancias.numero_certificado = dr("NUMERO_CERTIFICADO")
                            RetencionPracticadaGanancias.codigo_regimen = dr("CODIGO_REGIMEN")
                        End If
                    End Using
                End Using

            End Using

            ' A positive total opens the collections dialog, a negative one the payments dialog; a
            ' total of exactly zero opens neither, and the entry is rewritten from the data just
            ' loaded.
            If oRECIBOS.SELECT_IMPORTE_TOTAL(REGISTRO) > 0 Then
                With frmMovimientos_tesoreria_cobros
                    .PARAMETRO_NOMBRE = oRECIBOS.SELECT_NOMBRE(REGISTRO)
                    .PARAMETRO_NUMERO_CAJA = NumeroCaja
                    .PARAMETRO_TIPO_MOVIMIENTO = TiposMovimientosTesoreriaENUM.RECIBOS
                    .PARAMETRO_NUMERO_LOCAL_MOVIMIENTO = mDB.P_NUMERO_LOCAL
                    .PARAMETRO_REGISTRO_MOVIMIENTO = REGISTRO
                    .PARAMETRO_TOTAL_COMPROBANTE = oRECIBOS.SELECT_IMPORTE_TOTAL(REGISTRO)
                    ' Retentions are admitted only when the receipt's document type equals 1.
                    .PARAMETRO_ADMITE_RETENCIONES = (oRECIBOS.SELECT_TIPO_DOCUMENTO(REGISTRO) = 1)
                    .PARAMETRO_ASIENTOS_TESORERIA = DtsAT
                    .PARAMETRO_RETENCION_SUFRIDA_IVA = RetencionSufridaIVA
                    .PARAMETRO_FECHA = oRECIBOS.SELECT_FECHA(REGISTRO)
                    .ShowDialog()
                    If Not .CANCELADO Then
                        ' The edited dataset and retention replace the loaded ones only on
                        ' confirmation; cancel exits before any database write.
                        DtsAT = .PARAMETRO_ASIENTOS_TESORERIA
                        RetencionSufridaIVA = .PARAMETRO_RETENCION_SUFRIDA_IVA
                        .Dispose()
                    Else
                        .Dispose()
                        Exit Sub
                    End If
                End With
            ElseIf oRECIBOS.SELECT_IMPORTE_TOTAL(REGISTRO) < 0 Then
                With frmMovimientos_tesoreria_pagos
                    .PARAMETRO_NUMERO_PROVEEDOR = Integer.MinValue
                    .PARAMETRO_NUMERO_CAJA = NumeroCaja
                    .PARAMETRO_TIPO_MOVIMIENTO = TiposMovimientosTesoreriaENUM.RECIBOS
                    .PARAMETRO_NUMERO_LOCAL_MOVIMIENTO = mDB.P_NUMERO_LOCAL
                    .PARAMETRO_REGISTRO_MOVIMIENTO = REGISTRO
                    .PARAMETRO_ADMITE_RETENCIONES = (oRECIBOS.SELECT_TIPO_DOCUMENTO(REGISTRO) = 1)
                    ' The total is negated so the payments dialog receives a positive amount: a
                    ' total of -250 is passed as 250.
                    .PARAMETRO_TOTAL_COMPROBANTE = -oRECIBOS.SELECT_IMPORTE_TOTAL(REGISTRO)
                    .PARAMETRO_DATASET_ASIENTOS_TESORERIA = DtsAT
                    .PARAMETRO_RETENCION_PRACTICADA_GANANCIAS = RetencionPracticadaGanancias
                    .PARAMETRO_FECHA = oRECIBOS.SELECT_FECHA(REGISTRO)
                    .ShowDialog()
                    If Not .CANCELADO Then
                        DtsAT = .PARAMETRO_DATASET_ASIENTOS_TESORERIA
                        RetencionPracticadaGanancias = .PARAMETRO_RETENCION_PRACTICADA_GANANCIAS
                        .Dispose()
                    Else
                        .Dispose()
                        Exit Sub
                    End If
                End With
            End If

            ' The closing number is read before the rewrite and passed unchanged, so only the
            ' register can change here, as the final message tells the user.
            Dim NumeroCierreCaja As Integer = oRECIBOS.SELECT_NUMERO_CIERRE_CAJA(REGISTRO)

            Using oConn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER)
                oConn.Open()
                Dim oTrans As SqlClient.SqlTransaction = oConn.BeginTransaction


                ' Delete and insert share oTrans, so a failure before Commit leaves the old entry
                ' in place; INSERT returns the new entry key, which replaces cRegistro.
                oASIENTOS_TESORERIA.DELETE(oTrans, mDB.P_NUMERO_LOCAL, cRegistro, "RECTIFICA PAGOS")
                cRegistro = oASIENTOS_TESORERIA.INSERT( _
                    oTrans, _
                    mTiposGeneral.TiposMovimientosTesoreriaENUM.RECIBOS, _
                    mDB.P_NUMERO_LOCAL, _
                    REGISTRO, _
                    Int16.MinValue, _
                    oRECIBOS.SELECT_FECHA(REGISTRO), _
                    "REC", "X", _
                    oRECIBOS.SELECT_NUMERO1(REGISTRO), oRECIBOS.SELECT_NUMERO2(REGISTRO), oRECIBOS.SELECT_NUMERO_CLIENTE(REGISTRO), _
                    Integer.MinValue, _
                    oRECIBOS.SELECT_TIPO_DOCUMENTO(REGISTRO), _
                    oRECIBOS.SELECT_NUMERO_DOCUMENTO(REGISTRO), _
                    oRECIBOS.SELECT_NOMBRE(REGISTRO), _
                    oRECIBOS.SELECT_DESCRIPCION(REGISTRO), _
                    oRECIBOS.SELECT_IMPORTE_TOTAL(REGISTRO), oRECIBOS.SELECT_TIPO_MONEDA(REGISTRO), oRECIBOS.SELECT_COTIZACION_MONEDA(REGISTRO), _
                    NumeroCaja, NumeroCierreCaja, _
                    DtsAT, RetencionSufridaIVA, RetencionPracticadaGanancias)


                ' The receipt is moved to the chosen register inside the same transaction, keeping
                ' it consistent with the new entry.
                oRECIBOS.UPDATE_NUMERO_CAJA(oTrans, REGISTRO, NumeroCaja)

                oTrans.Commit()
            End Using

            ' The row is removed and re-read from the database instead of being edited in place,
            ' then reselected by REGISTRO.
            dtREGISTROS.Rows.Remove(CType(dg.CurrentRow.DataBoundItem, DataRowView).Row)
            dtREGISTROS.AcceptChanges()

            Using oConn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER)
                Using da As New SqlClient.SqlDataAdapter( _
                    oRECIBOS.get_SQL & _
                           " WHERE " & _
                           "RECIBOS.REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & " And " & _
                           "RECIBOS.REGISTRO = " & REGISTRO, oConn)
                    Dim dt As New DataTable
                    da.Fill(dt)
                    dtREGISTROS.ImportRow(dt.Rows(0))
                    bsRegistros.Position = bsRegistros.Find("REGISTRO", REGISTRO)
                End Using
            End Using

            TOTALIZA()

            oMessageBox.MostrarInformacion("El registro ha sido grabado." & vbCrLf & vbCrLf & "IMPORTANTE: Note que pudo cambiar el número de caja sin embargo para cambiar el número de cierre debe hacerlo por la correspondiente opción de Cambiar el número de cierre de caja.", "MOVIMIENTOS > RECIBOS")
        End If
    End Sub

    Private Sub ToolStripMenuItem1_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub ToolStripMenuItem2_Click(sender As Object, e As EventArgs)

    End Sub
End Class

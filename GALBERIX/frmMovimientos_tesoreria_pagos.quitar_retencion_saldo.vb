' Handles three actions for the treasury payment-order form, all working on the shared dataset
' dsASIENTOS_TESORERIA. The first removes the selected imputation from the grid together with its
' detail row, which is linked through RENGLON_IMPUTACION, and then recomputes totals. The second
' computes an IIBB withholding from the unpaid invoices of the order and appends a detail row and
' an imputation row that share a newly numbered line from the RENGLON_IMPUTACION counter. The
' third sends any remaining balance to current account through a modal dialog and then runs the
' accept routine.
Imports Fenix_Datos_GT.mTiposGeneral
Imports Fenix_Datos_GT.DataSetASIENTOS_TESORERIA
Imports Fenix_Datos_GT.oCOMPRAS_FACTURAS
Imports Fenix_Datos_GT.oTABLA_MEDIOS_PAGO_RETENCION_IIBB
Imports Fenix_Mensajes_Pantalla.oMessageBox

Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Partial Public Class frmMovimientos_tesoreria_pagos
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Removes the selected payment line, first removing whatever linked record its payment type
    ''' keeps in another table or form-level structure, so no detail is left pointing at a line that
    ''' no longer exists.
    ''' </summary>
    Private Sub QuitarToolStripButton2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles QuitarToolStripButton2.Click
        Dim IMPORTE As Decimal
        Dim renglon_retencion_iibb As DataSetASIENTOS_TESORERIA.ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBBRow
        Dim renglon_retencion_otros As DataSetASIENTOS_TESORERIA.ASIENTOS_TESORERIA_RETENCION_PRACTICADA_OTROSRow
        Dim renglon_cta As ASIENTOS_TESORERIA_IMPUTACIONESRow


        If dg.CurrentRow Is Nothing Then
            MessageBox.Show("Seleccione un renglón.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If


        ' Button2 ("No") is the default, so pressing Enter on the prompt cancels the removal.
        If MessageBox.Show("Está seguro que desea borrar el renglón?", "ATENCION", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.No Then Exit Sub

        Dim renglon_cuenta As ASIENTOS_TESORERIA_IMPUTACIONESRow
        ' The first grid cell holds the imputation's RENGLON key, which identifies the dataset row
        ' behind the selected grid row.
        renglon_cuenta = dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONES.FindByRENGLON(CType(dg.CurrentRow.Cells(0).Value, Int16))
        Dim TIPO_MEDIO_PAGO As Fenix_Datos_GT.mTiposGeneral.TiposMedioPagoENUM
        TIPO_MEDIO_PAGO = renglon_cuenta.TIPO_MEDIO_PAGO

        Dim renglon As Integer = renglon_cuenta.RENGLON

        ' Cash, suffered withholdings and current account have no detail table here, so only the
        ' grid row is removed for them; the other types first remove their linked detail row or
        ' clear their retained amount.
        Select Case TIPO_MEDIO_PAGO
            Case Fenix_Datos_GT.mTiposGeneral.TiposMedioPagoENUM.EFECTIVO_PESOS
                dg.Rows.Remove(dg.CurrentRow)
            Case Fenix_Datos_GT.mTiposGeneral.TiposMedioPagoENUM.RETENCIONES_PRACTICADAS_SUFRIDAS
                dg.Rows.Remove(dg.CurrentRow)
            Case Fenix_Datos_GT.mTiposGeneral.TiposMedioPagoENUM.CHEQUE_TERCEROS
                ' Detail rows point back to their imputation through RENGLON_IMPUTACION, which
                ' equals the imputation's RENGLON; the first match is taken.
                Dim Row1 As ASIENTOS_TESORERIA_CHEQUES_TERCEROS_PASADOSRow = dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_CHEQUES_TERCEROS_PASADOS.Select("RENGLON_IMPUTACION = " & renglon)(0)
                dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_CHEQUES_TERCEROS_PASADOS.RemoveASIENTOS_TESORERIA_CHEQUES_TERCEROS_PASADOSRow(Row1)
                dg.Rows.Remove(dg.CurrentRow)
            Case Fenix_Datos_GT.mTiposGeneral.TiposMedioPagoENUM.CHEQUE_PROPIO
                Dim Row1 As ASIENTOS_TESORERIA_CHEQUES_PROPIOSRow = dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_CHEQUES_PROPIOS.Select("RENGLON_IMPUTACION = " & renglon)(0)
                ' Only a cheque that already has REGISTRO_INTERNO is checked; if it appears among
                ' voided or cashed cheques, the handler exits before anything is removed.
                If Not Row1.IsREGISTRO_INTERNONull Then
                    If Fenix_Datos_GT.oASIENTOS_TESORERIA_CHEQUES_PROPIOS_ANULADOS.EXISTE(Row1.REGISTRO_INTERNO) Then
                        MostrarError("No puede quitar el registro de cheque porque se lo encontró un movimiento en cheques anulados.", "MOVIMIENTOS > TESORERIA > ORDENES DE PAGO > Quitar cheque propio")
                        Exit Sub
                    End If
                    If Fenix_Datos_GT.oASIENTOS_TESORERIA_CHEQUES_PROPIOS_COBRADOS.EXISTE(Row1.REGISTRO_INTERNO) Then
                        MostrarError("No puede quitar el registro de cheque porque se lo encontró un movimiento en cheques cobrados.", "MOVIMIENTOS > TESORERIA > ORDENES DE PAGO > Quitar cheque propio")
                        Exit Sub
                    End If
                End If
                dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_CHEQUES_PROPIOS.RemoveASIENTOS_TESORERIA_CHEQUES_PROPIOSRow(Row1)
                dg.Rows.Remove(dg.CurrentRow)
                dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONES.AcceptChanges()
            Case Fenix_Datos_GT.mTiposGeneral.TiposMedioPagoENUM.CUENTA_CORRIENTE
                dg.Rows.Remove(dg.CurrentRow)
            Case Fenix_Datos_GT.mTiposGeneral.TiposMedioPagoENUM.TRANSFERENCIA
                Dim Rows = dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_TRANSFERENCIAS_EGRESOS.Select("RENGLON_IMPUTACION = " & renglon)
                ' Removal of the transfer detail is conditional, so a transfer line without a
                ' detail row can still be taken off the grid.
                If Rows.Count <> 0 Then
                    Dim Row1 As ASIENTOS_TESORERIA_TRANSFERENCIAS_EGRESOSRow = dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_TRANSFERENCIAS_EGRESOS.Select("RENGLON_IMPUTACION = " & renglon)(0)
                    dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_TRANSFERENCIAS_EGRESOS.RemoveASIENTOS_TESORERIA_TRANSFERENCIAS_EGRESOSRow(Row1)
                End If
                dg.Rows.Remove(dg.CurrentRow)
            Case Fenix_Datos_GT.mTiposGeneral.TiposMedioPagoENUM.DEPÓSITO_BANCARIO
                Dim Row1 As ASIENTOS_TESORERIA_DEPOSITOS_EGRESOSRow = dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_DEPOSITOS_EGRESOS.Select("RENGLON_IMPUTACION = " & renglon)(0)
                dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_DEPOSITOS_EGRESOS.RemoveASIENTOS_TESORERIA_DEPOSITOS_EGRESOSRow(Row1)
                dg.Rows.Remove(dg.CurrentRow)
            Case Fenix_Datos_GT.mTiposGeneral.TiposMedioPagoENUM.RETENCIONES_PRACTICADAS_GANANCIAS_SIRE
                ' SIRE income-tax withholding is kept in a form-level structure rather than a
                ' table, so clearing it means zeroing its regime code and amount.
                RetencionPracticadaGanancias.codigo_regimen = 0
                RetencionPracticadaGanancias.importe_retenido = 0
                dg.Rows.Remove(dg.CurrentRow)
            Case Fenix_Datos_GT.mTiposGeneral.TiposMedioPagoENUM.RETENCIONES_PRACTICADAS_IIBB
                renglon_retencion_iibb = dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBB.Select("RENGLON_IMPUTACION = " & renglon)(0)
                dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBB.RemoveASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBBRow(renglon_retencion_iibb)
                dg.Rows.Remove(dg.CurrentRow)
            ' Both income-tax and miscellaneous withholdings are stored in the same OTROS detail
            ' table.
            Case Fenix_Datos_GT.mTiposGeneral.TiposMedioPagoENUM.RETCI_IMP_GANANCIAS_PRACTICADAS, Fenix_Datos_GT.mTiposGeneral.TiposMedioPagoENUM.RETCI_IMP_VARIOS
                renglon_retencion_otros = dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_RETENCION_PRACTICADA_OTROS.Select("RENGLON_IMPUTACION = " & renglon)(0)
                dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_RETENCION_PRACTICADA_OTROS.RemoveASIENTOS_TESORERIA_RETENCION_PRACTICADA_OTROSRow(renglon_retencion_otros)
                dg.Rows.Remove(dg.CurrentRow)
            Case Fenix_Datos_GT.mTiposGeneral.TiposMedioPagoENUM.RETENCIONES_PRACTICADAS_IVA_SIRE
                RetencionPracticadaIVA.importe_retenido = 0
                dg.Rows.Remove(dg.CurrentRow)
            Case Fenix_Datos_GT.mTiposGeneral.TiposMedioPagoENUM.SUSS
                RetencionPracticadaSUSS.importe_retenido = 0
                dg.Rows.Remove(dg.CurrentRow)
        End Select

        ' Resets the row states of the imputation table to Unchanged after the removal.
        dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONES.AcceptChanges()

        ' Totals are recomputed only after the dataset changes, so they reflect the line just
        ' removed.
        TOTALIZA()


    End Sub

    Private Sub lv_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lv.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter in the list behaves like a click on it.
            lv_Click(sender, e)
        End If
    End Sub
    ''' <summary>
    ''' Builds an IIBB withholding for the given payment method, using its percentage and its
    ''' minimum amount.
    ''' </summary>
    Private Sub CalculoAutmaticoRetencionIIBB(ByVal codigo_medio_pago As Int16)
        'RETENCION DE INIBB
        Dim iibb_base_imponible As Decimal
        Dim porcentaje_retener As Decimal
        Dim monto_retener As Decimal
        Dim importe_minimo As Decimal
        iibb_base_imponible = 0

        'cargo iibb_base_importe
        porcentaje_retener = SELECT_PORCENTAJE(codigo_medio_pago)
        ' The taxable base adds gravado, exento and no gravado amounts, but only for invoices with
        ' nothing paid yet. Example: two such invoices with gravado 1000 and exento 200 give a
        ' base of 1200.
        For Each RENGLON In PARAMETRO_TESORERIA_ORDENES_PAGO.COMPRAS_FACTURAS
            If SELECT_IMPORTE_PAGADO(RENGLON.REGISTRO) = 0 Then 'solo considero las factras que estan sin pagar (pago total), (monto total a pagar).
                iibb_base_imponible = iibb_base_imponible + SELECT_IMPORTE_GRAVADO(RENGLON.REGISTRO) + SELECT_IMPORTE_EXENTO(RENGLON.REGISTRO) + SELECT_IMPORTE_NO_GRAVADO(RENGLON.REGISTRO)
            End If
        Next
        ' With a base of 1200 and a 3 percent rate, the amount to withhold is 36.
        monto_retener = (iibb_base_imponible * porcentaje_retener) / 100
        importe_minimo = SELECT_RETENCION_MINIMA(codigo_medio_pago)
        ' The comparison is strictly greater. With a minimum of 50, the 36 above adds nothing;
        ' with a minimum of 20, the rows are created. An amount exactly equal to the minimum is
        ' not withheld.
        If monto_retener > importe_minimo Then
            Dim RENGLON_RETENCION_PRACTICADA_IIBB As ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBBRow
            Dim renglon As ASIENTOS_TESORERIA_IMPUTACIONESRow
            RENGLON_RETENCION_PRACTICADA_IIBB = dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBB.NewASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBBRow
            ' The certificate number starts at zero.
            RENGLON_RETENCION_PRACTICADA_IIBB.NUMERO_CERTIFICADO = 0
            RENGLON_RETENCION_PRACTICADA_IIBB.IMPORTE_NETO = iibb_base_imponible
            RENGLON_RETENCION_PRACTICADA_IIBB.PORCENTAJE = porcentaje_retener
            ' Only the retained amount is rounded to two decimals; the base and percentage are
            ' stored as computed.
            RENGLON_RETENCION_PRACTICADA_IIBB.IMPORTE_RETENIDO = Redondeo(monto_retener, 2)
            dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBB.AddASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBBRow(RENGLON_RETENCION_PRACTICADA_IIBB)

            renglon = dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONES.NewASIENTOS_TESORERIA_IMPUTACIONESRow
            renglon.CODIGO_CUENTA = Fenix_Datos_GT.oTABLA_MEDIOS_PAGO.SELECT_CODIGO_CUENTA_TESORERIA(codigo_medio_pago)
            renglon.DESCRIPCION_CUENTA = Fenix_Datos_GT.oTABLA_CUENTAS_TESORERIA.SELECT_DESCRIPCION(renglon.CODIGO_CUENTA)
            renglon.TIPO_MEDIO_PAGO = Fenix_Datos_GT.mTiposGeneral.TiposMedioPagoENUM.RETENCIONES_PRACTICADAS_IIBB
            renglon.DESCRIPCION_TIPO_MEDIO_PAGO = Fenix_Datos_GT.oTIPOS_MEDIO_PAGO.SELECT_DESCRIPCION(Fenix_Datos_GT.mTiposGeneral.TiposMedioPagoENUM.RETENCIONES_PRACTICADAS_IIBB)
            renglon.CODIGO_MEDIO_PAGO = codigo_medio_pago
            renglon.DESCRIPCION_MEDIO_PAGO = Fenix_Datos_GT.oTABLA_MEDIOS_PAGO.SELECT_DESCRIPCION(codigo_medio_pago)

            renglon.DETALLE = Fenix_Datos_GT.oTABLA_MEDIOS_PAGO.SELECT_DESCRIPCION(codigo_medio_pago)
            renglon.IMPORTE_DEBE = 0
            ' The credit (haber) is taken from the rounded retained amount, so the imputation
            ' matches its detail row exactly.
            renglon.IMPORTE_HABER = RENGLON_RETENCION_PRACTICADA_IIBB.IMPORTE_RETENIDO
            renglon.ESTADO_CONCILIACION = Fenix_Datos_GT.mTiposGeneral.TiposEstadoConciliacion.NO_CONCILIADO
            renglon.TIPO_MONEDA = CInt(Fenix_Datos_GT.oTABLA_MEDIOS_PAGO.SELECT_TIPO_MONEDA(codigo_medio_pago))
            renglon.TIPO_CAMBIO = Fenix_Datos_GT.oTIPOS_MONEDA.SELECT_COTIZACION(CInt(Fenix_Datos_GT.oTABLA_MEDIOS_PAGO.SELECT_TIPO_MONEDA(codigo_medio_pago)))
            ' The shared counter is incremented before use, so the new line gets the next number.
            ' The same value is written to the detail row's RENGLON_IMPUTACION, which is the link
            ' the removal handler selects on.
            RENGLON_IMPUTACION += 1
            renglon.RENGLON = RENGLON_IMPUTACION
            RENGLON_RETENCION_PRACTICADA_IIBB.RENGLON_IMPUTACION = renglon.RENGLON
            dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONES.AddASIENTOS_TESORERIA_IMPUTACIONESRow(renglon)
        End If
    End Sub

    ''' <summary>
    ''' Puts the unpaid balance of a payment order into current account and then confirms the order.
    ''' </summary>
    Private Sub cmdSaldoCtaCte_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdSaldoCtaCte.Click
        If Me.PARAMETRO_TIPO_MOVIMIENTO = TiposMovimientosTesoreriaENUM.Pagos Then
            ' A balance of zero or less means the payments already cover the whole order.
            If Decimal.Parse(Me.txtImporte_saldo.Text) <= 0 Then
                MostrarError("El pago fue hecho al contado en su totalidad.", "MOVIMIENTOS > PUNTOS DE VENTA > PAGO EN CUENTA CORRIENTE")
                Exit Sub
            End If
            ' The current-account dialog receives the order total and the payments total before it
            ' is shown modally.
            With GALBERIX.frmMovimientos_tesoreria_cobros_ctacte
                .PARAMETRO_IMPORTE_TOTAL = Decimal.Parse(Me.txtTotal_orden_pago.Text)
                .PARAMETRO_IMPORTE_PAGOS = Decimal.Parse(Me.txtTotal_pagos.Text)
                .ShowDialog()
                ' The CANCELADO flag is read before Dispose, since the dialog is not used after it
                ' is released.
                Dim CANCELADO As Boolean
                If .CANCELADO Then
                    CANCELADO = True
                Else
                    CANCELADO = False
                End If
                .Dispose()
                If CANCELADO = False Then
                    ' The whole balance goes to current account, formatted with thousands
                    ' separators and two decimals, and then the normal accept handler is run as if
                    ' its button had been clicked.
                    txtImporte_cuenta_corriente.Text = Format(Decimal.Parse(txtImporte_saldo.Text), "###,###,##0.00")
                    Call cmdAceptar_Click(sender, e)
                End If
            End With
        Else
            ' Current-account balance is only allowed for payment movements; any other movement
            ' type is rejected here.
            MostrarError("No es una venta. No se admite importe en cuenta corriente.", "MOVIMIENTOS > TESORERIA > COBROS")
            Exit Sub
        End If
    End Sub

End Class

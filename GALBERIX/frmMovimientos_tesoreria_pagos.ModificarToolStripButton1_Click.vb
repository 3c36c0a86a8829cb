' Edits one already-entered imputation line of a treasury payment in the in-memory dataset
' dsASIENTOS_TESORERIA. The handler takes the selected RENGLON and branches on the row's
' payment-medium type. For that type it fills the matching dialog from the imputation row, from
' its linked detail row (cheque, transfer, deposit or retention table) or from the form-level
' RetencionPracticada* structures. Only when the dialog reports it was not cancelled does it write
' the edited values back. Some branches also bump the shared RENGLON_IMPUTACION counter and reset
' the form's CANCELADO flag. Every path that does not return early ends by repositioning
' bsASIENTOS_TESORERIA_IMPUTACIONES on the edited row and calling TOTALIZA.
Imports Fenix_Datos_GT.mTiposGeneral
Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.DataSetASIENTOS_TESORERIA
Imports Fenix_Datos_GT.DataSetMOVIMIENTOS
Imports Fenix_Mensajes_Pantalla

Partial Public Class frmMovimientos_tesoreria_pagos
    Inherits System.Windows.Forms.Form

    Private Sub ModificarToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ModificarToolStripButton1.Click
        ' Without a current row there is no RENGLON to look up, so the handler stops before
        ' touching the dataset.
        If dg.CurrentRow Is Nothing Then
            oMessageBox.MostrarError("Seleccione un renglón.", "MOVIMIENTOS > TESORERIA > PAGOS > Modificar", "", Nothing)
            Return
        End If

        ' Cell 0 of the current row is expected to carry the RENGLON key; it is cast to Short
        ' because FindByRENGLON takes the key column's type, and the lookup only succeeds if that
        ' RENGLON exists in the imputation table.
        Dim row As DataSetASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONESRow = dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONES.FindByRENGLON(CShort(dg.CurrentRow.Cells(0).Value))
        ' The original account code is kept apart from the row: the cash branch writes it back
        ' unchanged, and the transfer and deposit branches use it to preselect the dialog's
        ' account.
        Dim CODIGO_CUENTA As Short = row.CODIGO_CUENTA

        ' Each case opens a different dialog; a type not listed here changes nothing but still
        ' reaches the repositioning and TOTALIZA at the end.
        Select Case CType(row.TIPO_MEDIO_PAGO, TiposMedioPagoENUM)
            Case TiposMedioPagoENUM.EFECTIVO
                With frmMovimientos_valores_efectivo
                    .Text = oTIPOS_MEDIO_PAGO.SELECT_DESCRIPCION(CType(row.TIPO_MEDIO_PAGO, TiposMedioPagoENUM))
                    .txtTitulo.Text = oTABLA_MEDIOS_PAGO.SELECT_DESCRIPCION(row.CODIGO_MEDIO_PAGO)
                    ' Amounts go to the dialog as formatted text and come back through
                    ' Decimal.Parse, both using the current culture, so 1234.5 shows as 1,234.50
                    ' with the culture's separators and parses back to 1234.5.
                    .txtImporte.Text = Format(row.IMPORTE_HABER, "###,###,##0.00")
                    .ShowDialog()
                    ' Cash editing only changes the amount; the account and its description are
                    ' reassigned from the saved code so the description stays in step with it.
                    If Not .CANCELADO Then
                        row.CODIGO_CUENTA = CODIGO_CUENTA
                        row.DESCRIPCION_CUENTA = oTABLA_CUENTAS_TESORERIA.SELECT_DESCRIPCION(CODIGO_CUENTA)
                        row.IMPORTE_HABER = Decimal.Parse(.txtImporte.Text)
                    End If
                    ' Dispose is needed so the next access to the default form instance builds a
                    ' fresh dialog instead of reusing the closed one's controls and flags.
                    .Dispose()
                End With

            Case TiposMedioPagoENUM.OTROS_VALORES
                With frmMovimientos_valores_otros_valores
                    ' Unlike cash, this dialog lets the user change account and detail, so all
                    ' three values are preloaded and all three are written back.
                    .txtCodigo_cuenta.SelectedValue = row.CODIGO_CUENTA
                    .txtDetalle.Text = row.DETALLE
                    .txtImporte.Text = Format(row.IMPORTE_HABER, "###,###,##0.00")
                    .ShowDialog()
                    If Not .cancelado Then
                        ' SelectedValue holds the account code chosen in the combo; it is cast to
                        ' Short to match CODIGO_CUENTA and then used again to look up the matching
                        ' description.
                        row.CODIGO_CUENTA = CShort(.txtCodigo_cuenta.SelectedValue)
                        row.DESCRIPCION_CUENTA = oTABLA_CUENTAS_TESORERIA.SELECT_DESCRIPCION(CShort(.txtCodigo_cuenta.SelectedValue))
                        row.DETALLE = .txtDetalle.Text
                        row.IMPORTE_HABER = Decimal.Parse(.txtImporte.Text)
                    End If
                    .Dispose()
                End With

            Case TiposMedioPagoENUM.CHEQUES_TERCEROS
                ' Third-party cheques only show a message here; the handler still goes on to
                ' reposition and call TOTALIZA.
                MessageBox.Show("En egresos puede agregar o eliminar cheques de terceros, pero no modificarlos.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)

            Case TiposMedioPagoENUM.CHEQUES_PROPIOS
                ' The cheque detail row is linked to the imputation by RENGLON_IMPUTACION equal to
                ' the imputation's RENGLON; Select returns an array and element 0 is taken as the
                ' one linked cheque.
                Dim rowCP As ASIENTOS_TESORERIA_CHEQUES_PROPIOSRow = dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_CHEQUES_PROPIOS.Select("RENGLON_IMPUTACION = " & row.RENGLON)(0)
                ' Only a cheque that already has REGISTRO_INTERNO can have voided or cashed
                ' movements, so the checks run only then; either match aborts before the dialog
                ' opens.
                If Not rowCP.IsREGISTRO_INTERNONull() Then
                    If oASIENTOS_TESORERIA_CHEQUES_PROPIOS_ANULADOS.EXISTE(rowCP.REGISTRO_INTERNO) Then
                        oMessageBox.MostrarError("No puede quitar el registro de cheque porque se lo encontró un movimiento en cheques anulados.", "MOVIMIENTOS > TESORERIA > TRANSACCIONES > Quitar cheque propio", "", Nothing)
                        Return
                    ElseIf oASIENTOS_TESORERIA_CHEQUES_PROPIOS_COBRADOS.EXISTE(rowCP.REGISTRO_INTERNO) Then
                        oMessageBox.MostrarError("No puede quitar el registro de cheque porque se lo encontró un movimiento en cheques cobrados.", "MOVIMIENTOS > TESORERIA > TRANSACCIONES > Quitar cheque propio", "", Nothing)
                        Return
                    End If
                End If
                With frmMovimientos_tesoreria_pagos_cheque_propio
                    ' The dialog gets the local asiento number plus the asiento register resolved
                    ' from movement type, local number and movement register.
                    .PARAMETRO_NUMERO_LOCAL_ASIENTO_TESORERIA = PARAMETRO_NUMERO_LOCAL_MOVIMIENTO
                    .PARAMETRO_REGISTRO_ASIENTO_TESORERIA = oASIENTOS_TESORERIA.SELECT_REGISTRO(PARAMETRO_TIPO_MOVIMIENTO, PARAMETRO_NUMERO_LOCAL_MOVIMIENTO, PARAMETRO_REGISTRO_MOVIMIENTO)
                    .txtCodigo_cuenta.SelectedValue = row.CODIGO_CUENTA
                    .txtCodigo_banco.Text = rowCP.BANCO
                    .txtNumero_cheque.Text = rowCP.NUMERO_CHEQUE
                    .txtTipo_clausula.SelectedValue = rowCP.TIPO_CLAUSULA
                    .txtFecha_emision.Text = Format(rowCP.FECHA_EMISION, "dd/MM/yyyy")
                    ' The dialog's date box shows the underscore mask when the cheque has no
                    ' collection date.
                    If Not IsDBNull(rowCP.FECHA_COBRO) Then
                        .txtFecha_cobro.Text = Format(rowCP.FECHA_COBRO, "dd/MM/yyyy")
                    Else
                        .txtFecha_cobro.Text = "__/__/____"
                    End If
                    ' The cheque amount comes from the cheque detail row's IMPORTE, not from the
                    ' imputation's IMPORTE_HABER.
                    .txtImporte.Text = Format(rowCP.IMPORTE, "#,###,##0.00")

                    ' TIPO_ENTREGA is used directly as the combo's SelectedIndex, so stored values
                    ' must match the combo item order.
                    .txtTipo_entrega_cheque.SelectedIndex = rowCP.TIPO_ENTREGA
                    ' The deposit fields are handed over whatever the delivery type, so the dialog
                    ' can show or keep them.
                    .DEPOSITO_CODIGO_BANCO = rowCP.DEPOSITO_CODIGO_BANCO
                    .DEPOSITO_CODIGO_SUCURSAL = rowCP.DEPOSITO_CODIGO_SUCURSAL
                    .DEPOSITO_NOMBRE_BANCO = rowCP.DEPOSITO_NOMBRE_BANCO
                    .DEPOSITO_NUMERO_CUENTA = rowCP.DEPOSITO_NUMERO_CUENTA
                    .ShowDialog()
                    If Not .CANCELADO Then
                        Dim PUEDE_REGISTRAR As Boolean = True
                        For Each rowCP_TMP As DataRow In dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_CHEQUES_PROPIOS.Rows 'busco si existe otro renglon con el mismo banco y el mismo numero de cheque
                            If CInt(rowCP_TMP.Item("RENGLON_IMPUTACION")) <> rowCP.RENGLON_IMPUTACION AndAlso rowCP_TMP.Item("BANCO").ToString = .txtCodigo_banco.Text And rowCP_TMP.Item("NUMERO_CHEQUE").ToString = .txtNumero_cheque.Text Then
                                oMessageBox.MostrarError("Número de cheque duplicado." & vbCrLf & vbCrLf & "No se registraron las modificaciones.", "MOVIMIENTOS > PAGOS > CHEQUE PROPIO > Agregar", "", Nothing)
                                PUEDE_REGISTRAR = False
                                Exit For
                            End If
                        Next
                        ' When a duplicate is found nothing is written, neither the imputation nor
                        ' the cheque row, so both stay as they were.
                        If PUEDE_REGISTRAR Then
                            row.CODIGO_CUENTA = CShort(.txtCodigo_cuenta.SelectedValue)
                            row.DESCRIPCION_CUENTA = oTABLA_CUENTAS_TESORERIA.SELECT_DESCRIPCION(CShort(.txtCodigo_cuenta.SelectedValue))
                            ' The detail is rebuilt from the dialog's text as "CHEQUE <bank> Nº
                            ' <number> DEL <issue date>", so it always follows the edited cheque
                            ' data.
                            row.DETALLE = "CHEQUE " & .txtCodigo_banco.Text & " Nº " & .txtNumero_cheque.Text & " DEL " & .txtFecha_emision.Text
                            row.IMPORTE_HABER = Decimal.Parse(.txtImporte.Text)

                            ' The issuing bank, branch and account number come from the
                            ' cheque-medium table keyed by CODIGO_MEDIO_PAGO, not from the dialog,
                            ' so they follow the payment medium.
                            rowCP.CODIGO_BANCO = oTABLA_MEDIOS_PAGO_CHEQUES_PROPIOS.SELECT_CODIGO_BANCO(row.CODIGO_MEDIO_PAGO)
                            rowCP.CODIGO_SUCURSAL = oTABLA_MEDIOS_PAGO_CHEQUES_PROPIOS.SELECT_CODIGO_SUCURSAL(row.CODIGO_MEDIO_PAGO)
                            rowCP.NUMERO_CUENTA = oTABLA_MEDIOS_PAGO_CHEQUES_PROPIOS.SELECT_NUMERO_CUENTA(row.CODIGO_MEDIO_PAGO)
                            rowCP.BANCO = .txtCodigo_banco.Text
                            rowCP.NUMERO_CHEQUE = .txtNumero_cheque.Text
                            rowCP.TIPO_CLAUSULA = CByte(.txtTipo_clausula.SelectedValue)
                            ' Date.Parse reads the dd/MM/yyyy text under the current culture.
                            rowCP.FECHA_EMISION = Date.Parse(.txtFecha_emision.Text)
                            ' When the box text equals the empty-mask form the collection date is
                            ' cleared; DBNull is set through the column indexer because the typed
                            ' property cannot hold a null.
                            If .txtFecha_cobro.Text <> "  /  /" Then
                                rowCP.FECHA_COBRO = Date.Parse(.txtFecha_cobro.Text)
                            Else
                                rowCP("FECHA_COBRO") = DBNull.Value
                            End If
                            rowCP.IMPORTE = Decimal.Parse(.txtImporte.Text)
                            ' The combo's index is stored as a Byte in TIPO_ENTREGA, which is the
                            ' same value fed back as SelectedIndex when the cheque is opened
                            ' again.
                            rowCP.TIPO_ENTREGA = CByte(.txtTipo_entrega_cheque.SelectedIndex)
                            ' Index 2 is the delivery-for-deposit case: only then are the deposit
                            ' bank, branch, name and account kept, and any other index blanks them
                            ' to empty strings.
                            If CByte(.txtTipo_entrega_cheque.SelectedIndex) = 2 Then       'SI ENTREGO EL CHEQUE PARA QUE SE LO DEPOSITEN
                                rowCP.DEPOSITO_CODIGO_BANCO = .DEPOSITO_CODIGO_BANCO
                                rowCP.DEPOSITO_CODIGO_SUCURSAL = .DEPOSITO_CODIGO_SUCURSAL
                                rowCP.DEPOSITO_NOMBRE_BANCO = .DEPOSITO_NOMBRE_BANCO
                                rowCP.DEPOSITO_NUMERO_CUENTA = .DEPOSITO_NUMERO_CUENTA
                            Else
                                rowCP.DEPOSITO_CODIGO_BANCO = ""
                                rowCP.DEPOSITO_CODIGO_SUCURSAL = ""
                                rowCP.DEPOSITO_NOMBRE_BANCO = ""
                                rowCP.DEPOSITO_NUMERO_CUENTA = ""
                            End If
                        End If
                    End If
                    .Dispose()
                End With

            Case TiposMedioPagoENUM.PARTIDA_BANCARIA
                With frmMovimientos_valores_partidas_bancarias
                    .txtCodigo_cuenta.SelectedValue = row.CODIGO_CUENTA
                    .txtDetalle.Text = row.DETALLE
                    .txtImporte.Text = Format(row.IMPORTE_HABER, "###,###,##0.00")
                    .ShowDialog()
                    If Not .CANCELADO Then
                        row.CODIGO_CUENTA = CShort(.txtCodigo_cuenta.SelectedValue)
                        row.DESCRIPCION_CUENTA = oTABLA_CUENTAS_TESORERIA.SELECT_DESCRIPCION(CShort(.txtCodigo_cuenta.SelectedValue))
                        row.DETALLE = .txtDetalle.Text
                        row.IMPORTE_HABER = Decimal.Parse(.txtImporte.Text)
                    End If
                    .Dispose()
                End With

            Case TiposMedioPagoENUM.TRANSFERENCIA_SALIENTE
                ' The outgoing transfer row is found the same way as the cheque row, by
                ' RENGLON_IMPUTACION equal to the imputation's RENGLON.
                Dim rowTEgr As DataSetASIENTOS_TESORERIA.ASIENTOS_TESORERIA_TRANSFERENCIAS_EGRESOSRow = dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_TRANSFERENCIAS_EGRESOS.Select("RENGLON_IMPUTACION = " & row.RENGLON)(0)
                With frmMovimientos_tesoreria_pagos_transferencias
                    .txtTitulo.Text = oTABLA_MEDIOS_PAGO.SELECT_DESCRIPCION(row.CODIGO_MEDIO_PAGO)
                    ' The saved account code preselects the account combo in the transfer dialog.
                    .txtCodigo_cuenta.SelectedValue = CODIGO_CUENTA
                    .txtCodigo_banco.Text = rowTEgr.NOMBRE_BANCO
                    .txtCodigo_sucursal.Text = rowTEgr.CODIGO_SUCURSAL
                    .txtNumero_cuenta.Text = rowTEgr.NUMERO_CUENTA
                    .txtImporte.Text = Format(rowTEgr.IMPORTE, "###,###,##0.00")
                    .ShowDialog()

                    If Not .cancelado Then
                        ' The shared counter is advanced to obtain a fresh line number for the
                        ' edited imputation.
                        RENGLON_IMPUTACION += 1
                        row.CODIGO_CUENTA = CShort(.txtCodigo_cuenta.SelectedValue)
                        row.DESCRIPCION_CUENTA = oTABLA_CUENTAS_TESORERIA.SELECT_DESCRIPCION(CShort(.txtCodigo_cuenta.SelectedValue))
                        row.IMPORTE_DEBE = 0
                        row.IMPORTE_HABER = Decimal.Parse(.txtImporte.Text)
                        ' Any change resets the line to not reconciled, and IMPORTE_DEBE is forced
                        ' to 0 because a payment line only carries a credit amount.
                        row.ESTADO_CONCILIACION = Fenix_Datos_GT.mTiposGeneral.TiposEstadoConciliacionENUM.NO_CONCILIADO
                        ' The imputation is renumbered and the transfer row's link is set to the
                        ' same number, so the pair stays joined. For example, with the counter at
                        ' 5 and the edited line at 2, both become 6.
                        row.RENGLON = RENGLON_IMPUTACION
                        ' The same combo gives the bank name from its Text and the bank code from
                        ' its SelectedValue.
                        rowTEgr.NOMBRE_BANCO = .txtCodigo_banco.Text
                        rowTEgr.CODIGO_BANCO = .txtCodigo_banco.SelectedValue.ToString
                        rowTEgr.CODIGO_SUCURSAL = .txtCodigo_sucursal.Text
                        rowTEgr.NUMERO_CUENTA = .txtNumero_cuenta.Text
                        rowTEgr.IMPORTE = Decimal.Parse(.txtImporte.Text)
                        rowTEgr.RENGLON_IMPUTACION = row.RENGLON
                        ' CANCELADO is the form's own flag, set to False here after a change was
                        ' saved.
                        CANCELADO = False
                    End If
                    .Dispose()
                End With

            Case TiposMedioPagoENUM.DEPOSITO_EN_FEBAN
                ' The deposit branch mirrors the transfer branch with
                ' ASIENTOS_TESORERIA_DEPOSITOS_EGRESOS as the linked table.
                Dim rowDEgr As DataSetASIENTOS_TESORERIA.ASIENTOS_TESORERIA_DEPOSITOS_EGRESOSRow = dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_DEPOSITOS_EGRESOS.Select("RENGLON_IMPUTACION = " & row.RENGLON)(0)
                With frmMovimientos_tesoreria_pagos_depositos_efectivo
                    .txtTitulo.Text = oTABLA_MEDIOS_PAGO.SELECT_DESCRIPCION(row.CODIGO_MEDIO_PAGO)
                    .txtCodigo_cuenta.SelectedValue = CODIGO_CUENTA
                    .txtCodigo_banco.Text = rowDEgr.NOMBRE_BANCO
                    .txtCodigo_sucursal.Text = rowDEgr.CODIGO_SUCURSAL
                    .txtNumero_cuenta.Text = rowDEgr.NUMERO_CUENTA
                    .txtImporte.Text = Format(rowDEgr.IMPORTE, "###,###,##0.00")
                    .ShowDialog()
                    If Not .cancelado Then
                        ' As with transfers, the line gets a new RENGLON and the deposit row's
                        ' RENGLON_IMPUTACION is moved with it to keep the link.
                        RENGLON_IMPUTACION += 1
                        row.CODIGO_CUENTA = CShort(.txtCodigo_cuenta.SelectedValue)
                        row.DESCRIPCION_CUENTA = oTABLA_CUENTAS_TESORERIA.SELECT_DESCRIPCION(CShort(.txtCodigo_cuenta.SelectedValue))
                        row.IMPORTE_DEBE = 0
                        row.IMPORTE_HABER = Decimal.Parse(.txtImporte.Text)
                        row.ESTADO_CONCILIACION = Fenix_Datos_GT.mTiposGeneral.TiposEstadoConciliacionENUM.NO_CONCILIADO
                        row.RENGLON = RENGLON_IMPUTACION
                        rowDEgr.NOMBRE_BANCO = .txtCodigo_banco.Text
                        rowDEgr.CODIGO_BANCO = .txtCodigo_banco.SelectedValue.ToString
                        rowDEgr.CODIGO_SUCURSAL = .txtCodigo_sucursal.Text
                        rowDEgr.NUMERO_CUENTA = .txtNumero_cuenta.Text
                        rowDEgr.IMPORTE = Decimal.Parse(.txtImporte.Text)
                        rowDEgr.RENGLON_IMPUTACION = row.RENGLON
                        CANCELADO = False
                    End If
                    .Dispose()
                End With

            Case TiposMedioPagoENUM.RETENCION_PRACTICADA_GANANCIAS
                With frmMovimientos_tesoreria_pagos_retencion_practicada_ganancias
                    ' The regime code shown in the status bar comes from the income-tax medium
                    ' table by CODIGO_MEDIO_PAGO.
                    .CodigoRegimenToolStripStatusLabel2.Text = oTABLA_MEDIOS_PAGO_RETENCION_GANANCIAS.SELECT_CODIGO_REGIMEN(row.CODIGO_MEDIO_PAGO).ToString
                    ' The dialog gets the voucher total, and every other field is filled from the
                    ' form-level RetencionPracticadaGanancias structure rather than from a detail
                    ' row.
                    .PARAMETRO_TOTAL_COMPROBANTE = PARAMETRO_TOTAL_COMPROBANTE
                    .txtFecha.Text = Format(RetencionPracticadaGanancias.fecha, "dd/MM/yyyy")
                    .txtImporte_no_imponible.Text = Format(RetencionPracticadaGanancias.importe_no_imponible, "###,###,##0.00")
                    .txtImporte_pagos_mes.Text = Format(RetencionPracticadaGanancias.importe_pagos_mes, "###,###,##0.00")
                    .txtImporte_retencion_acumulada_mes.Text = Format(RetencionPracticadaGanancias.importe_retencion_acumulada_mes, "###,###,##0.00")
                    .txtImporte_neto.Text = Format(RetencionPracticadaGanancias.importe_neto_orden_pago, "###,###,##0.00")
                    .txtPorcentaje.Text = Format(RetencionPracticadaGanancias.porcentaje, "###,###,##0.00")
                    .txtImporte_retencion.Text = Format(RetencionPracticadaGanancias.importe_retenido, "###,###,##0.00")
                    .txtConcepto_retencion.Text = RetencionPracticadaGanancias.concepto_retencion
                    .txtCodigo_regimen.Text = RetencionPracticadaGanancias.codigo_regimen.ToString
                    ' A certificate number of 0 means there is none and is shown as blank; a blank
                    ' box is turned back into 0 when saving, so the round trip is stable.
                    If RetencionPracticadaGanancias.numero_certificado <> 0 Then
                        .txtNumero_certificado.Text = RetencionPracticadaGanancias.numero_certificado.ToString
                    Else
                        .txtNumero_certificado.Text = ""
                    End If


                    .ShowDialog()
                    If Not .CANCELADO Then
                        ' The account is not editable here; it is taken from the medium-of-payment
                        ' table, and the description is looked up from that code.
                        row.CODIGO_CUENTA = oTABLA_MEDIOS_PAGO.SELECT_CODIGO_CUENTA_TESORERIA(row.CODIGO_MEDIO_PAGO)
                        row.DESCRIPCION_CUENTA = oTABLA_CUENTAS_TESORERIA.SELECT_DESCRIPCION(row.CODIGO_CUENTA)
                        row.DETALLE = "RETENCION DE GANANCIAS"
                        row.IMPORTE_DEBE = 0
                        row.IMPORTE_HABER = Decimal.Parse(.txtImporte_retencion.Text)
                        ' Every field of the structure is overwritten from the dialog, so values
                        ' the user did not touch are reparsed from their formatted text.
                        RetencionPracticadaGanancias.fecha = Date.Parse(.txtFecha.Text)
                        RetencionPracticadaGanancias.importe_no_imponible = Decimal.Parse(.txtImporte_no_imponible.Text)
                        RetencionPracticadaGanancias.importe_pagos_mes = Decimal.Parse(.txtImporte_pagos_mes.Text)
                        RetencionPracticadaGanancias.importe_retencion_acumulada_mes = Decimal.Parse(.txtImporte_retencion_acumulada_mes.Text)
                        RetencionPracticadaGanancias.importe_neto_orden_pago = Decimal.Parse(.txtImporte_neto.Text)
                        RetencionPracticadaGanancias.porcentaje = Decimal.Parse(.txtPorcentaje.Text)
                        If .txtNumero_certificado.Text = "" Then
                            RetencionPracticadaGanancias.numero_certificado = 0
                        Else
                            RetencionPracticadaGanancias.numero_certificado = Integer.Parse(.txtNumero_certificado.Text)
                        End If
                        RetencionPracticadaGanancias.codigo_regimen = Integer.Parse(.txtCodigo_regimen.Text)
                        RetencionPracticadaGanancias.importe_retenido = Decimal.Parse(.txtImporte_retencion.Text)
                        RetencionPracticadaGanancias.concepto_retencion = .txtConcepto_retencion.Text
                        CANCELADO = False
                    End If
                    .Dispose()
                End With

            Case TiposMedioPagoENUM.RETENCION_PRACTICADA_IIBB
                ' The IIBB detail row is found by the jurisdiction code mapped from
                ' CODIGO_MEDIO_PAGO, not by line number, so one row per jurisdiction is expected.
                Dim rowIIBB As ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBBRow = CType(dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBB.Select("CODIGO_JURISDICCION = " & oTABLA_MEDIOS_PAGO_RETENCION_IIBB.SELECT_CODIGO_JURISDICCION(row.CODIGO_MEDIO_PAGO))(0), ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBBRow)
                With frmMovimientos_tesoreria_pagos_retencion_practicada_iibb
                    .CodigoRegimenToolStripStatusLabel2.Text = oTABLA_MEDIOS_PAGO_RETENCION_IIBB.SELECT_CODIGO_REGIMEN(row.CODIGO_MEDIO_PAGO).ToString
                    .txtPorcentaje.Text = Format(rowIIBB.PORCENTAJE, "###,###,##0.00")
                    .txtBase_imponible.Text = Format(rowIIBB.IMPORTE_NETO, "###,###,##0.00")
                    .txtImporte_retenido.Text = Format(rowIIBB.IMPORTE_RETENIDO, "###,###,##0.00")
                    ' With no certificate (0) the box is left empty and disabled; on save an empty
                    ' box stores 0 again.
                    If rowIIBB.NUMERO_CERTIFICADO <> 0 Then
                        .txtNumero_certificado.Text = rowIIBB.NUMERO_CERTIFICADO.ToString
                    Else
                        .txtNumero_certificado.Enabled = False
                    End If
                    .ShowDialog()
                    If Not .CANCELADO Then
                        ' The IIBB edit keeps the account; it only forces DEBE to 0 and sets HABER
                        ' to the retained amount.
                        row.IMPORTE_DEBE = 0
                        row.IMPORTE_HABER = Decimal.Parse(.txtImporte_retenido.Text)
                        ' The base, percentage and retained amount are stored exactly as typed;
                        ' nothing here recomputes one from the others.
                        rowIIBB.IMPORTE_NETO = Decimal.Parse(.txtBase_imponible.Text)
                        rowIIBB.PORCENTAJE = Decimal.Parse(.txtPorcentaje.Text)
                        rowIIBB.IMPORTE_RETENIDO = Decimal.Parse(.txtImporte_retenido.Text)
                        If .txtNumero_certificado.Text <> "" Then
                            rowIIBB.NUMERO_CERTIFICADO = Integer.Parse(.txtNumero_certificado.Text)
                        Else
                            rowIIBB.NUMERO_CERTIFICADO = 0
                        End If

                        CANCELADO = False
                    End If
                    .Dispose()
                End With

            Case TiposMedioPagoENUM.RETENCION_PRACTICADA_IMPUESTOS_MUNICIPALES, TiposMedioPagoENUM.RETENCION_PRACTICADA_OTRAS_RETENCIONES
                With frmMovimientos_tesoreria_pagos_retencion_practicada_otras_retenciones
                    ' Municipal and other retentions share one dialog, and their detail row is
                    ' linked by RENGLON_IMPUTACION.
                    Dim rowOtras As ASIENTOS_TESORERIA_RETENCION_PRACTICADA_OTROSRow = CType(dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_RETENCION_PRACTICADA_OTROS.Select("RENGLON_IMPUTACION = " & row.RENGLON)(0), ASIENTOS_TESORERIA_RETENCION_PRACTICADA_OTROSRow)
                    .txtTitulo.Text = oTABLA_MEDIOS_PAGO.SELECT_DESCRIPCION(row.CODIGO_MEDIO_PAGO)
                    .txtDetalle.Text = row.DETALLE
                    .txtImporte.Text = Format(rowOtras.IMPORTE_RETENIDO, "###,###,##0.00")
                    ' The certificate is handled as plain text both ways here, unlike the numeric
                    ' certificates of the income-tax and IIBB branches.
                    .txtNumero_certificado.Text = rowOtras.NUMERO_CERTIFICADO
                    .txtCodigo_cuenta.SelectedValue = row.CODIGO_CUENTA
                    .ShowDialog()
                    If Not .CANCELADO Then
                        RENGLON_IMPUTACION += 1
                        row.DETALLE = .txtDetalle.Text
                        row.CODIGO_CUENTA = CShort(.txtCodigo_cuenta.SelectedValue)
                        row.DESCRIPCION_CUENTA = oTABLA_CUENTAS_TESORERIA.SELECT_DESCRIPCION(CShort(.txtCodigo_cuenta.SelectedValue))
                        row.IMPORTE_DEBE = 0
                        row.IMPORTE_HABER = Decimal.Parse(.txtImporte.Text)
                        rowOtras.IMPORTE_RETENIDO = Decimal.Parse(.txtImporte.Text)
                        rowOtras.NUMERO_CERTIFICADO = .txtNumero_certificado.Text
                        CANCELADO = False
                    End If
                    .Dispose()
                End With

            Case TiposMedioPagoENUM.RETENCION_PRACTICADA_IVA
                ' Before the dialog opens, the taxable, total and VAT amounts are summed over
                ' every invoice in the payment order.
                Dim IMPORTE_NETO As Decimal = 0
                Dim IMPORTE_TOTAL As Decimal = 0
                Dim IMPORTE_IVA As Decimal = 0
                Dim IMPORTE_IVA21 As Decimal = 0
                Dim IMPORTE_IVA105 As Decimal = 0
                Dim IMPORTE_IVA27 As Decimal = 0
                Dim IMPORTE_IVA05 As Decimal = 0
                Dim IMPORTE_IVA025 As Decimal = 0
                ' The first pass sums the taxable base and the invoice totals for the dialog's net
                ' and total boxes.
                For Each rowCF As DataSetMovimientos_tesoreria_ordenes_pago.COMPRAS_FACTURASRow In PARAMETRO_TESORERIA_ORDENES_PAGO.COMPRAS_FACTURAS
                    IMPORTE_NETO += oCOMPRAS_FACTURAS.SELECT_IMPORTE_GRAVADO(rowCF.REGISTRO)
                    IMPORTE_TOTAL += oCOMPRAS_FACTURAS.SELECT_IMPORTE_TOTAL(rowCF.REGISTRO)
                Next

                ' The second pass sums total VAT and VAT per rate from the invoice items. For
                ' example, two invoices with 100 and 50 of VAT at the 21 rate give IMPORTE_IVA21 =
                ' 150.
                For Each rowCF As DataSetMovimientos_tesoreria_ordenes_pago.COMPRAS_FACTURASRow In PARAMETRO_TESORERIA_ORDENES_PAGO.COMPRAS_FACTURAS
                    IMPORTE_IVA += oCOMPRAS_FACTURAS.SELECT_IMPORTE_IVA(rowCF.REGISTRO)
                    IMPORTE_IVA21 += oCOMPRAS_FACTURAS_ITEMS.SELECT_IMPORTE_IVA(rowCF.REGISTRO, TiposPorcentajeIvaENUM.IVA21)
                    IMPORTE_IVA105 += oCOMPRAS_FACTURAS_ITEMS.SELECT_IMPORTE_IVA(rowCF.REGISTRO, TiposPorcentajeIvaENUM.IVA105)
                    IMPORTE_IVA27 += oCOMPRAS_FACTURAS_ITEMS.SELECT_IMPORTE_IVA(rowCF.REGISTRO, TiposPorcentajeIvaENUM.IVA27)
                    IMPORTE_IVA025 += oCOMPRAS_FACTURAS_ITEMS.SELECT_IMPORTE_IVA(rowCF.REGISTRO, TiposPorcentajeIvaENUM.IVA025)
                    IMPORTE_IVA05 += oCOMPRAS_FACTURAS_ITEMS.SELECT_IMPORTE_IVA(rowCF.REGISTRO, TiposPorcentajeIvaENUM.IVA05)
                Next

                With frmMovimientos_tesoreria_pagos_retencion_practicada_IVA
                    .CodigoRegimenToolStripStatusLabel2.Text = oTABLA_MEDIOS_PAGO_RETENCION_IVA.SELECT_CODIGO_REGIMEN(row.CODIGO_MEDIO_PAGO).ToString
                    .txtCodigo_cuenta.SelectedValue = row.CODIGO_CUENTA
                    .txtImporte_neto.Text = Format(IMPORTE_NETO, "###,###,##0.00")
                    .txtImporte_total.Text = Format(IMPORTE_TOTAL, "###,###,##0.00")
                    .PARAMETRO_IMPORTE_IVA21 = IMPORTE_IVA21
                    .PARAMETRO_IMPORTE_IVA105 = IMPORTE_IVA105
                    .PARAMETRO_IMPORTE_IVA27 = IMPORTE_IVA27
                    .PARAMETRO_IMPORTE_IVA05 = IMPORTE_IVA05
                    .PARAMETRO_IMPORTE_IVA025 = IMPORTE_IVA025


                    ' The previously saved per-rate percentages and certificate are passed in so
                    ' the dialog opens showing the earlier retention.
                    .PARAMETRO_PORCENTAJE_IVA21 = RetencionPracticadaIVA.porcentaje_retenido_21
                    .PARAMETRO_PORCENTAJE_IVA105 = RetencionPracticadaIVA.porcentaje_retenido_105
                    .PARAMETRO_PORCENTAJE_IVA27 = RetencionPracticadaIVA.porcentaje_retenido_27
                    .PARAMETRO_PORCENTAJE_IVA05 = RetencionPracticadaIVA.porcentaje_retenido_05
                    .PARAMETRO_PORCENTAJE_IVA025 = RetencionPracticadaIVA.porcentaje_retenido_025
                    .PARAMETRO_NUMERO_CERTIFICADO = RetencionPracticadaIVA.numero_certificado

                    .txtImporte_retencion.Text = Format(RetencionPracticadaIVA.importe_retenido, "###,###,##0.00")
                    .ShowDialog()
                    If Not .CANCELADO Then
                        row.CODIGO_CUENTA = CShort(.txtCodigo_cuenta.SelectedValue)
                        row.DESCRIPCION_CUENTA = oTABLA_CUENTAS_TESORERIA.SELECT_DESCRIPCION(CShort(.txtCodigo_cuenta.SelectedValue))
                        row.DETALLE = oTABLA_MEDIOS_PAGO_RETENCION_IVA.SELECT_DESCRIPCION_REGIMEN(row.CODIGO_MEDIO_PAGO)
                        row.IMPORTE_HABER = Decimal.Parse(.txtImporte_retencion.Text)
                        ' Operation total, net and VAT are saved from the sums computed above, not
                        ' from the dialog.
                        RetencionPracticadaIVA.importe_operacion = IMPORTE_TOTAL
                        RetencionPracticadaIVA.importe_neto = IMPORTE_NETO
                        RetencionPracticadaIVA.importe_iva = IMPORTE_IVA
                        RetencionPracticadaIVA.importe_retenido = Decimal.Parse(.txtImporte_retencion.Text)
                        RetencionPracticadaIVA.numero_certificado = .txtNumero_certificado.Text
                        ' The per-rate percentages are read back from the dialog's own table; Val
                        ' takes the leading numeric text with a period as decimal mark and gives 0
                        ' when nothing numeric is found.
                        For Each row_iva As DataSetMovimientos_tesoreria_pagos.ASIENTOS_TESORERIA_RETENCION_IVA_PRACTICADARow In .ds.ASIENTOS_TESORERIA_RETENCION_IVA_PRACTICADA
                            Select Case row_iva.TIPO_PORCENTAJE_IVA
                                Case TiposPorcentajeIvaENUM.IVA21
                                    RetencionPracticadaIVA.porcentaje_retenido_21 = Val(row_iva.PORCENTAJE_RETENCION)
                                Case TiposPorcentajeIvaENUM.IVA105
                                    RetencionPracticadaIVA.porcentaje_retenido_105 = Val(row_iva.PORCENTAJE_RETENCION)
                                Case TiposPorcentajeIvaENUM.IVA27
                                    RetencionPracticadaIVA.porcentaje_retenido_27 = Val(row_iva.PORCENTAJE_RETENCION)
                                Case TiposPorcentajeIvaENUM.IVA05
                                    RetencionPracticadaIVA.porcentaje_retenido_05 = Val(row_iva.PORCENTAJE_RETENCION)
                                Case TiposPorcentajeIvaENUM.IVA025
                                    RetencionPracticadaIVA.porcentaje_retenido_025 = Val(row_iva.PORCENTAJE_RETENCION)
                            End Select
                        Next
                        CANCELADO = False
                    End If
                    .Dispose()
                End With

            Case TiposMedioPagoENUM.RETENCION_PRACTICADA_SUSS
                ' The SUSS retention is only allowed when PARAMETRO_ADMITE_RETENCIONES is set;
                ' otherwise a message is shown and the handler returns without repositioning or
                ' totalling.
                If PARAMETRO_ADMITE_RETENCIONES Then
                    Dim porcentaje_suss As Decimal
                    ' The percentage is derived, not stored: a retained 20 on a base of 1000 gives
                    ' 20 / 1000 * 100 = 2.00, and a zero base shows 0 to avoid dividing by zero.
                    If RetencionPracticadaSUSS.importe_neto <> 0 Then
                        porcentaje_suss = RetencionPracticadaSUSS.importe_retenido / RetencionPracticadaSUSS.importe_neto * 100
                    Else
                        porcentaje_suss = 0
                    End If
                    With frmMovimientos_tesoreria_pagos_retencion_practicada_suss
                        .txtBase_imponible.Text = Format(RetencionPracticadaSUSS.importe_neto, "###,###,##0.00")
                        .txtPorcentaje.Text = Format(porcentaje_suss, "###,###,##0.00")
                        .txtImporte_retenido.Text = Format(RetencionPracticadaSUSS.importe_retenido, "###,###,##0.00")
                        .ShowDialog()
                        If Not .CANCELADO Then
                            RENGLON_IMPUTACION += 1
                            row.IMPORTE_DEBE = 0
                            row.IMPORTE_HABER = Decimal.Parse(.txtImporte_retenido.Text)
                            ' Only the base and the retained amount are kept; the percentage is
                            ' computed again from them the next time the dialog opens.
                            RetencionPracticadaSUSS.importe_neto = Decimal.Parse(.txtBase_imponible.Text)
                            RetencionPracticadaSUSS.importe_retenido = Decimal.Parse(.txtImporte_retenido.Text)
                        End If
                        .Dispose()
                    End With
                Else
                    MessageBox.Show("No puede hacer retención sin indicar el CUIT en el comprobante.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Return
                End If

        End Select
        ' Find looks up the line by its current RENGLON, which is the new number when a branch
        ' renumbered it, so the binding source lands on the edited line.
        bsASIENTOS_TESORERIA_IMPUTACIONES.Position = bsASIENTOS_TESORERIA_IMPUTACIONES.Find("RENGLON", row.RENGLON)
        ' TOTALIZA runs after every write-back, so anything it derives from the imputation rows
        ' sees the edited amounts.
        TOTALIZA()
    End Sub

End Class

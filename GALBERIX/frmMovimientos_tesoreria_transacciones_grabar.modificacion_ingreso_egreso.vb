' Lets the user edit one line of a treasury entry, chosen from the current row of the grid dg.
' There is one routine for income lines, whose amount is in IMPORTE_DEBE, and one for expense
' lines, whose amount is in IMPORTE_HABER. Each routine finds the imputation row in
' dsASIENTOS_TESORERIA by the RENGLON held in the grid's first cell and branches on its payment
' type. It fills the matching modal dialog from that row and, for cheque types, from the cheque
' row linked through RENGLON_IMPUTACION. Values are copied back only when the dialog is not
' cancelled, and TOTALIZA runs only when something was accepted.
Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.mTiposGeneral

Partial Public Class frmMovimientos_tesoreria_transacciones_grabar
    Inherits System.Windows.Forms.Form

#Region "DECLARACIONES"

#End Region

#Region "MODIFICACION INGRESO"

    ''' <summary>
    ''' Precondition: dg has a current row whose first cell holds a RENGLON present in
    ''' ASIENTOS_TESORERIA_IMPUTACIONES; otherwise FindByRENGLON gives Nothing and reading
    ''' TIPO_MEDIO_PAGO throws. Income lines keep their amount on the debit side, so every branch
    ''' here reads and writes IMPORTE_DEBE.
    ''' </summary>
    Private Sub ModificarIngreso()
        Dim renglon_asiento As Fenix_Datos_GT.DataSetASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONESRow = dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONES.FindByRENGLON(dg.CurrentRow.Cells(0).Value)
        Dim tipo_medio_pago As Fenix_Datos_GT.mTiposGeneral.TiposMedioPagoENUM = renglon_asiento.TIPO_MEDIO_PAGO
        ' Starts as True and is cleared only by a branch whose dialog was accepted, so payment
        ' types with an empty branch or no branch at all leave the totals untouched.
        Dim cancelado As Boolean = True

        ' Each dialog is a shared default form instance: it is filled before ShowDialog, read
        ' after it, and disposed at the end of its branch.
        Select Case tipo_medio_pago

            Case TiposMedioPagoENUM.EFECTIVO
                ' The amount goes out with the grouping pattern and comes back through
                ' Decimal.Parse, both under the current culture; on an en-US system 1234.5 shows
                ' as 1,234.50 and parses back to 1234.50.
                frmMovimientos_valores_efectivo.txtImporte.Text = Format(renglon_asiento.IMPORTE_DEBE, "###,###,##0.00")
                ' ShowDialog blocks until the dialog closes; its CANCELADO flag then tells whether
                ' the user confirmed.
                frmMovimientos_valores_efectivo.ShowDialog()
                If Not frmMovimientos_valores_efectivo.CANCELADO Then
                    renglon_asiento.IMPORTE_DEBE = Decimal.Parse(frmMovimientos_valores_efectivo.txtImporte.Text)
                    cancelado = False
                End If
                ' Disposing the default instance makes the next reference to this form build a
                ' fresh one, so values typed now do not carry over to the next edit.
                frmMovimientos_valores_efectivo.Dispose()

            Case TiposMedioPagoENUM.OTROS_VALORES
                ' The account combo is preselected by value, so the dialog opens on the line's
                ' current account.
                frmMovimientos_valores_otros_valores.txtCodigo_cuenta.SelectedValue = renglon_asiento.CODIGO_CUENTA
                frmMovimientos_valores_otros_valores.txtDetalle.Text = renglon_asiento.DETALLE
                frmMovimientos_valores_otros_valores.txtImporte.Text = Format(renglon_asiento.IMPORTE_DEBE, "###,###,##0.00")
                frmMovimientos_valores_otros_valores.ShowDialog()
                If Not frmMovimientos_valores_otros_valores.cancelado Then
                    renglon_asiento.CODIGO_CUENTA = frmMovimientos_valores_otros_valores.txtCodigo_cuenta.SelectedValue
                    ' The description is looked up again from the chosen code rather than kept, so
                    ' the row's code and description stay in step.
                    renglon_asiento.DESCRIPCION_CUENTA = Fenix_Datos_GT.oTABLA_CUENTAS_TESORERIA.SELECT_DESCRIPCION(frmMovimientos_valores_otros_valores.txtCodigo_cuenta.SelectedValue)
                    renglon_asiento.DETALLE = frmMovimientos_valores_otros_valores.txtDetalle.Text
                    renglon_asiento.IMPORTE_DEBE = Decimal.Parse(frmMovimientos_valores_otros_valores.txtImporte.Text)
                    cancelado = False
                End If
                frmMovimientos_valores_otros_valores.Dispose()

            ' The cheque row is the one whose RENGLON_IMPUTACION equals this line's RENGLON;
            ' Select(...)(0) throws if no such row exists, so every third-party cheque line needs
            ' its cheque row.
            Case TiposMedioPagoENUM.CHEQUES_TERCEROS

                'BUSCA EL CHEQUE EN EL ASIENTO DE CHEQUES TERCEROS
                Dim cheque_tercero As Fenix_Datos_GT.DataSetASIENTOS_TESORERIA.ASIENTOS_TESORERIA_CHEQUES_TERCEROSRow = dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_CHEQUES_TERCEROS.Select("RENGLON_IMPUTACION = " & renglon_asiento.RENGLON)(0)

                'SI EL CHEQUE NO ESTA EN CARTERA NO PERMITE MODIFICARLO
                If Not cheque_tercero.IsREGISTRO_INTERNONull Then
                    ' Only a cheque with an internal register number is checked, by local number
                    ' and register, against the passed-cheques store; on a match the method
                    ' returns before any dialog opens or any row changes, and TOTALIZA is not
                    ' called.
                    If Fenix_Datos_GT.oASIENTOS_TESORERIA_CHEQUES_TERCEROS_PASADOS.EXISTE(cheque_tercero.NUMERO_LOCAL, cheque_tercero.REGISTRO_INTERNO) Then
                        Fenix_Mensajes_Pantalla.oMessageBox.MostrarError("El cheque ya no está en cartera, fue pasado o depositado. No se pueden hacer modificaciones en el registro.", "MOVIMIENTOS > ASIENTOS DE TESORERIA > Modificar", "", Nothing)
                        Exit Sub
                    End If
                End If

                ' These parameters hand the cheque dialog the local number, the entry register,
                ' the imputation line number and the dataset before it opens.
                frmMovimientos_valores_ingresos_cheque_tercero.PARAMETRO_NUMERO_LOCAL_ASIENTO_TESORERIA = mDB.P_NUMERO_LOCAL
                frmMovimientos_valores_ingresos_cheque_tercero.PARAMETRO_REGISTRO_ASIENTO_TESORERIA = REGISTRO_ASIENTOS_TESORERIA
                frmMovimientos_valores_ingresos_cheque_tercero.PARAMETRO_RENGLON_IMPUTACION = cheque_tercero.RENGLON_IMPUTACION
                frmMovimientos_valores_ingresos_cheque_tercero.PARAMETRO_REGISTRO_ASIENTO_TESORERIA = Fenix_Datos_GT.oASIENTOS_TESORERIA.SELECT_REGISTRO(TiposMovimientosTesoreriaENUM.INGRESO_VALORES, mDB.P_NUMERO_LOCAL, PARAMETRO_REGISTRO)
                frmMovimientos_valores_ingresos_cheque_tercero.PARAMETRO_ASIENTOS_TESORERIA = dsASIENTOS_TESORERIA


                ' A cheque with a bank code shows and selects that code. One without shows the
                ' free-text BANCO and clears the selection, so SelectedValue comes back as Nothing
                ' unless the user picks a bank.
                If cheque_tercero.CODIGO_BANCO <> "" Then
                    frmMovimientos_valores_ingresos_cheque_tercero.txtCodigo_banco.Text = cheque_tercero.CODIGO_BANCO
                Else
                    frmMovimientos_valores_ingresos_cheque_tercero.txtCodigo_banco.Text = cheque_tercero.BANCO
                End If

                If cheque_tercero.CODIGO_BANCO <> "" Then
                    frmMovimientos_valores_ingresos_cheque_tercero.txtCodigo_banco.SelectedValue = cheque_tercero.CODIGO_BANCO
                Else
                    frmMovimientos_valores_ingresos_cheque_tercero.txtCodigo_banco.SelectedIndex = -1
                End If

                frmMovimientos_valores_ingresos_cheque_tercero.txtCodigo_sucursal.Text = cheque_tercero.CODIGO_SUCURSAL
                frmMovimientos_valores_ingresos_cheque_tercero.txtNumero_cuenta.Text = cheque_tercero.NUMERO_CUENTA
                frmMovimientos_valores_ingresos_cheque_tercero.txtNumero_cheque.Text = cheque_tercero.NUMERO_CHEQUE
                frmMovimientos_valores_ingresos_cheque_tercero.txtTipo_clausula.SelectedValue = cheque_tercero.TIPO_CLAUSULA
                frmMovimientos_valores_ingresos_cheque_tercero.txtFecha_emision.Text = Format(cheque_tercero.FECHA_EMISION, "dd/MM/yyyy")
                ' FECHA_COBRO can hold DBNull; a missing collection date is shown as the mask
                ' placeholder instead of being formatted.
                If Not IsDBNull(cheque_tercero.FECHA_COBRO) Then
                    frmMovimientos_valores_ingresos_cheque_tercero.txtFecha_cobro.Text = Format(cheque_tercero.FECHA_COBRO, "dd/MM/yyyy")
                Else
                    frmMovimientos_valores_ingresos_cheque_tercero.txtFecha_cobro.Text = "__/__/____"
                End If
                frmMovimientos_valores_ingresos_cheque_tercero.txtCodigo_cuenta.SelectedValue = renglon_asiento.CODIGO_CUENTA
                frmMovimientos_valores_ingresos_cheque_tercero.txtImporte.Text = Format(cheque_tercero.IMPORTE, "###,###,##0.00")
                frmMovimientos_valores_ingresos_cheque_tercero.chkHabilitado_para_pago.Checked = cheque_tercero.HABILITADO_PARA_PAGO
                frmMovimientos_valores_ingresos_cheque_tercero.ShowDialog()

                If Not frmMovimientos_valores_ingresos_cheque_tercero.cancelado Then

                    ' MODIFICA EL RENGLON DE IMPUTACION


                    renglon_asiento.CODIGO_CUENTA = frmMovimientos_valores_ingresos_cheque_tercero.txtCodigo_cuenta.SelectedValue
                    renglon_asiento.DESCRIPCION_CUENTA = Fenix_Datos_GT.oTABLA_CUENTAS_TESORERIA.SELECT_DESCRIPCION(frmMovimientos_valores_ingresos_cheque_tercero.txtCodigo_cuenta.SelectedValue)
                    ' The payment type is written back with the value it already had, and its
                    ' description is refreshed from it, while the means-of-payment description is
                    ' blanked.
                    renglon_asiento.TIPO_MEDIO_PAGO = tipo_medio_pago
                    renglon_asiento.DESCRIPCION_TIPO_MEDIO_PAGO = Fenix_Datos_GT.oTIPOS_MEDIO_PAGO.SELECT_DESCRIPCION(tipo_medio_pago)
                    renglon_asiento.DESCRIPCION_MEDIO_PAGO = ""
                    ' The detail is rebuilt from the dialog: bank text BBB and number 123 give
                    ' "CHEQUE BBB Nº 123 DEL " followed by the issue date text, so edits to those
                    ' fields show on the line.
                    renglon_asiento.DETALLE = "CHEQUE " & frmMovimientos_valores_ingresos_cheque_tercero.txtCodigo_banco.Text & " Nº " & frmMovimientos_valores_ingresos_cheque_tercero.txtNumero_cheque.Text & " DEL " & frmMovimientos_valores_ingresos_cheque_tercero.txtFecha_emision.Text

                    renglon_asiento.IMPORTE_DEBE = Decimal.Parse(frmMovimientos_valores_ingresos_cheque_tercero.txtImporte.Text)
                    ' Resetting the credit side to zero, the currency to MONEDA_LOCAL and the rate
                    ' to one keeps an edited cheque line a pure local-currency debit, whatever it
                    ' held before.
                    renglon_asiento.IMPORTE_HABER = Decimal.Zero
                    renglon_asiento.TIPO_MONEDA = MONEDA_LOCAL
                    renglon_asiento.TIPO_CAMBIO = Decimal.One
                    renglon_asiento.ESTADO_CONCILIACION = 1
                    renglon_asiento.RENGLON = cheque_tercero.RENGLON_IMPUTACION

                    'MODIFICA EL CHEQUE TERCERO

                    cheque_tercero.BANCO = frmMovimientos_valores_ingresos_cheque_tercero.txtCodigo_banco.Text
                    ' CODIGO_BANCO gets the selected code, or an empty string when no list item is
                    ' chosen, while BANCO keeps the combo text; the prefill above depends on this
                    ' pair.
                    If (Not frmMovimientos_valores_ingresos_cheque_tercero.txtCodigo_banco.SelectedValue Is Nothing) Then
                        cheque_tercero.CODIGO_BANCO = frmMovimientos_valores_ingresos_cheque_tercero.txtCodigo_banco.SelectedValue.ToString
                    Else
                        cheque_tercero.CODIGO_BANCO = ""
                    End If


                    cheque_tercero.CODIGO_SUCURSAL = frmMovimientos_valores_ingresos_cheque_tercero.txtCodigo_sucursal.Text
                    cheque_tercero.NUMERO_CUENTA = frmMovimientos_valores_ingresos_cheque_tercero.txtNumero_cuenta.Text
                    cheque_tercero.NUMERO_CHEQUE = frmMovimientos_valores_ingresos_cheque_tercero.txtNumero_cheque.Text
                    cheque_tercero.TIPO_CLAUSULA = frmMovimientos_valores_ingresos_cheque_tercero.txtTipo_clausula.SelectedValue
                    cheque_tercero.FECHA_EMISION = Date.Parse(frmMovimientos_valores_ingresos_cheque_tercero.txtFecha_emision.Text)
                    ' The text "  /  /" is taken as no collection date and stored as DBNull; any
                    ' other text goes to Date.Parse, which throws on an incomplete date.
                    If frmMovimientos_valores_ingresos_cheque_tercero.txtFecha_cobro.Text <> "  /  /" Then
                        cheque_tercero.FECHA_COBRO = Date.Parse(frmMovimientos_valores_ingresos_cheque_tercero.txtFecha_cobro.Text)
                    Else
                        cheque_tercero.FECHA_COBRO = DBNull.Value
                    End If
                    ' The cheque's IMPORTE and the line's IMPORTE_DEBE are parsed from the same
                    ' text, so the two end up equal.
                    cheque_tercero.IMPORTE = Decimal.Parse(frmMovimientos_valores_ingresos_cheque_tercero.txtImporte.Text)
                    cheque_tercero.HABILITADO_PARA_PAGO = frmMovimientos_valores_ingresos_cheque_tercero.chkHabilitado_para_pago.Checked
                    ' The line keeps its number, so the cheque stays
                    ' joined to its imputation line through RENGLON_IMPUTACION.
                    cheque_tercero.RENGLON_IMPUTACION = renglon_asiento.RENGLON

                    cancelado = False
                End If

                frmMovimientos_valores_ingresos_cheque_tercero.Dispose()

            ' These two types offer no edit: the branches are empty, the flag stays True and
            ' TOTALIZA is not called.
            Case TiposMedioPagoENUM.EFECTIVO_DOLARES

            Case TiposMedioPagoENUM.EMPRESA_ACREEDORA

            ' Own cheques on an income line are linked the same way, through RENGLON_IMPUTACION,
            ' and the first match is taken; no match throws.
            Case TiposMedioPagoENUM.CHEQUES_PROPIOS

                'MODIFICACION DE CHEQUES PROPIOS
                Dim cheque_propio As Fenix_Datos_GT.DataSetASIENTOS_TESORERIA.ASIENTOS_TESORERIA_CHEQUES_PROPIOSRow = dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_CHEQUES_PROPIOS.Select("RENGLON_IMPUTACION = " & renglon_asiento.RENGLON)(0)
                frmMovimientos_tesoreria_pagos_cheque_propio.PARAMETRO_NUMERO_LOCAL_ASIENTO_TESORERIA = mDB.P_NUMERO_LOCAL
                frmMovimientos_tesoreria_pagos_cheque_propio.PARAMETRO_REGISTRO_ASIENTO_TESORERIA = Fenix_Datos_GT.oASIENTOS_TESORERIA.SELECT_REGISTRO(TiposMovimientosTesoreriaENUM.INGRESO_VALORES, mDB.P_NUMERO_LOCAL, PARAMETRO_REGISTRO)

                frmMovimientos_tesoreria_pagos_cheque_propio.txtCodigo_cuenta.SelectedValue = renglon_asiento.CODIGO_CUENTA
                frmMovimientos_tesoreria_pagos_cheque_propio.txtCodigo_banco.Text = cheque_propio.BANCO
                frmMovimientos_tesoreria_pagos_cheque_propio.txtNumero_cheque.Text = cheque_propio.NUMERO_CHEQUE
                frmMovimientos_tesoreria_pagos_cheque_propio.txtTipo_clausula.SelectedValue = cheque_propio.TIPO_CLAUSULA
                frmMovimientos_tesoreria_pagos_cheque_propio.txtFecha_emision.Text = Format(cheque_propio.FECHA_EMISION, "dd/MM/yyyy")
                If Not IsDBNull(cheque_propio.FECHA_COBRO) Then
                    frmMovimientos_tesoreria_pagos_cheque_propio.txtFecha_cobro.Text = Format(cheque_propio.FECHA_COBRO, "dd/MM/yyyy")
                Else
                    frmMovimientos_tesoreria_pagos_cheque_propio.txtFecha_cobro.Text = "__/__/____"
                End If
                ' On income the cheque row holds the negative of the line's debit, so the dialog
                ' shows -IMPORTE and the save negates again. IMPORTE -1500 shows as 1,500.00, and
                ' accepting it gives IMPORTE_DEBE 1500 and IMPORTE -1500.
                frmMovimientos_tesoreria_pagos_cheque_propio.txtImporte.Text = Format(-cheque_propio.IMPORTE, "###,###,##0.00")
                frmMovimientos_tesoreria_pagos_cheque_propio.ShowDialog()

                If Not frmMovimientos_tesoreria_pagos_cheque_propio.CANCELADO Then

                    'RENGLON DE IMPUTACION
                    renglon_asiento.CODIGO_CUENTA = frmMovimientos_tesoreria_pagos_cheque_propio.txtCodigo_cuenta.SelectedValue
                    renglon_asiento.DESCRIPCION_CUENTA = Fenix_Datos_GT.oTABLA_CUENTAS_TESORERIA.SELECT_DESCRIPCION(frmMovimientos_tesoreria_pagos_cheque_propio.txtCodigo_cuenta.SelectedValue)
                    renglon_asiento.DETALLE = "CHEQUE " & frmMovimientos_tesoreria_pagos_cheque_propio.txtCodigo_banco.Text & " Nº " & frmMovimientos_tesoreria_pagos_cheque_propio.txtNumero_cheque.Text & " DEL " & frmMovimientos_tesoreria_pagos_cheque_propio.txtFecha_emision.Text
                    renglon_asiento.IMPORTE_DEBE = Decimal.Parse(frmMovimientos_tesoreria_pagos_cheque_propio.txtImporte.Text)

                    'CHEQUE PROPIO
                    cheque_propio.BANCO = frmMovimientos_tesoreria_pagos_cheque_propio.txtCodigo_banco.Text
                    cheque_propio.NUMERO_CHEQUE = frmMovimientos_tesoreria_pagos_cheque_propio.txtNumero_cheque.Text
                    cheque_propio.TIPO_CLAUSULA = frmMovimientos_tesoreria_pagos_cheque_propio.txtTipo_clausula.SelectedValue
                    cheque_propio.FECHA_EMISION = Date.Parse(frmMovimientos_tesoreria_pagos_cheque_propio.txtFecha_emision.Text)
                    ' Same empty-date rule as for third-party cheques: "  /  /" stores DBNull,
                    ' anything else must parse as a date.
                    If frmMovimientos_tesoreria_pagos_cheque_propio.txtFecha_cobro.Text <> "  /  /" Then
                        cheque_propio.FECHA_COBRO = Date.Parse(frmMovimientos_tesoreria_pagos_cheque_propio.txtFecha_cobro.Text)
                    Else
                        cheque_propio.FECHA_COBRO = DBNull.Value
                    End If
                    ' Negated so the cheque keeps the opposite sign to the IMPORTE_DEBE written
                    ' above from the same text.
                    cheque_propio.IMPORTE = -Decimal.Parse(frmMovimientos_tesoreria_pagos_cheque_propio.txtImporte.Text)

                    cancelado = False
                End If

                frmMovimientos_tesoreria_pagos_cheque_propio.Dispose()

            ' Bank items edit account, detail and debit amount directly on the imputation line;
            ' there is no linked row to update.
            Case TiposMedioPagoENUM.PARTIDAS_BANCARIAS

                frmMovimientos_valores_partidas_bancarias.txtCodigo_cuenta.SelectedValue = renglon_asiento.CODIGO_CUENTA
                frmMovimientos_valores_partidas_bancarias.txtDetalle.Text = renglon_asiento.DETALLE
                frmMovimientos_valores_partidas_bancarias.txtImporte.Text = Format(renglon_asiento.IMPORTE_DEBE, "###,###,##0.00")
                frmMovimientos_valores_partidas_bancarias.ShowDialog()
                If Not frmMovimientos_valores_partidas_bancarias.CANCELADO Then
                    renglon_asiento.CODIGO_CUENTA = frmMovimientos_valores_partidas_bancarias.txtCodigo_cuenta.SelectedValue
                    renglon_asiento.DESCRIPCION_CUENTA = Fenix_Datos_GT.oTABLA_CUENTAS_TESORERIA.SELECT_DESCRIPCION(frmMovimientos_valores_partidas_bancarias.txtCodigo_cuenta.SelectedValue)
                    renglon_asiento.DETALLE = frmMovimientos_valores_partidas_bancarias.txtDetalle.Text
                    renglon_asiento.IMPORTE_DEBE = Decimal.Parse(frmMovimientos_valores_partidas_bancarias.txtImporte.Text)
                    cancelado = False
                End If
                frmMovimientos_valores_partidas_bancarias.Dispose()

        End Select


        ' TOTALIZA runs once after the Select, and only when a branch accepted a change; the Exit
        ' Sub paths never reach it.
        If Not cancelado Then
            TOTALIZA()
        End If

    End Sub

#End Region

#Region "MODIFICACION EGRESO"

    ''' <summary>
    ''' Same flow as ModificarIngreso for expense lines, whose amount lives in IMPORTE_HABER, with
    ''' the same precondition on dg's current row.
    ''' </summary>
    Private Sub ModificarEgreso()

        Dim renglon_asiento As Fenix_Datos_GT.DataSetASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONESRow
        renglon_asiento = dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONES.FindByRENGLON(dg.CurrentRow.Cells(0).Value)

        Dim tipo_medio_pago As TiposMedioPagoENUM = renglon_asiento.TIPO_MEDIO_PAGO
        ' The account code is saved before any dialog opens because the cash dialog only edits the
        ' amount; the cash branch writes the same code back and refreshes its description from it.
        Dim codigo_cuenta As Int16 = renglon_asiento.CODIGO_CUENTA

        Dim cancelado As Boolean = True

        Select Case tipo_medio_pago

            Case TiposMedioPagoENUM.EFECTIVO

                ' Only the amount goes into the cash dialog; the detail is left as it was.
                frmMovimientos_valores_efectivo.txtImporte.Text = Format(renglon_asiento.IMPORTE_HABER, "###,###,##0.00")
                frmMovimientos_valores_efectivo.ShowDialog()
                If Not frmMovimientos_valores_efectivo.CANCELADO Then
                    renglon_asiento.CODIGO_CUENTA = codigo_cuenta
                    renglon_asiento.DESCRIPCION_CUENTA = Fenix_Datos_GT.oTABLA_CUENTAS_TESORERIA.SELECT_DESCRIPCION(codigo_cuenta)

                    renglon_asiento.IMPORTE_HABER = Decimal.Parse(frmMovimientos_valores_efectivo.txtImporte.Text)
                    cancelado = False
                End If
                frmMovimientos_valores_efectivo.Dispose()

            Case TiposMedioPagoENUM.OTROS_VALORES

                frmMovimientos_valores_otros_valores.txtCodigo_cuenta.SelectedValue = renglon_asiento.CODIGO_CUENTA
                frmMovimientos_valores_otros_valores.txtDetalle.Text = renglon_asiento.DETALLE
                frmMovimientos_valores_otros_valores.txtImporte.Text = Format(renglon_asiento.IMPORTE_HABER, "###,###,##0.00")
                frmMovimientos_valores_otros_valores.ShowDialog()
                If Not frmMovimientos_valores_otros_valores.cancelado Then
                    renglon_asiento.CODIGO_CUENTA = frmMovimientos_valores_otros_valores.txtCodigo_cuenta.SelectedValue
                    renglon_asiento.DESCRIPCION_CUENTA = Fenix_Datos_GT.oTABLA_CUENTAS_TESORERIA.SELECT_DESCRIPCION(frmMovimientos_valores_otros_valores.txtCodigo_cuenta.SelectedValue)
                    renglon_asiento.DETALLE = frmMovimientos_valores_otros_valores.txtDetalle.Text
                    renglon_asiento.IMPORTE_HABER = Decimal.Parse(frmMovimientos_valores_otros_valores.txtImporte.Text)
                    cancelado = False
                End If
                frmMovimientos_valores_otros_valores.Dispose()

            ' Third-party cheques that left the portfolio can only be added or removed on an
            ' expense, so this branch just warns and leaves the flag True.
            Case TiposMedioPagoENUM.CHEQUES_TERCEROS_PASADOS

                'EN EL EGRESO SE PUEDE AGREGAR O ELIMINAR CHEQUES DE TERCEROS PERO NO MODIFICARLOS

                MessageBox.Show("En egresos puede agregar o eliminar cheques de terceros, pero no modificarlos.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)

            ' Before editing, the own cheque is looked up by bank text and cheque number among
            ' cashed cheques and then among voided ones. Either match refuses the edit and returns
            ' with no dialog shown and no TOTALIZA.
            Case TiposMedioPagoENUM.CHEQUES_PROPIOS

                'MODIFICACION DE CHEQUES PROPIOS
                Dim cheque_propio As Fenix_Datos_GT.DataSetASIENTOS_TESORERIA.ASIENTOS_TESORERIA_CHEQUES_PROPIOSRow = dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_CHEQUES_PROPIOS.Select("RENGLON_IMPUTACION = " & renglon_asiento.RENGLON)(0)
                'SI EL CHEQUE ESTA EN COBRADOS NO PERMITE MODIFICARLO
                If Fenix_Datos_GT.oASIENTOS_TESORERIA_CHEQUES_PROPIOS_COBRADOS.EXISTE(cheque_propio.BANCO, cheque_propio.NUMERO_CHEQUE) Then
                    Fenix_Mensajes_Pantalla.oMessageBox.MostrarError("El cheque está registrado en cheques cobrados.", "MOVIMIENTOS > ASIENTOS DE TESORERIA", "", Nothing)
                    Exit Sub
                End If
                'SI EL CHEQUE ESTA EN ANULADOS NO PERMITE MODIFICARLO
                If Fenix_Datos_GT.oASIENTOS_TESORERIA_CHEQUES_PROPIOS_ANULADOS.EXISTE(cheque_propio.BANCO, cheque_propio.NUMERO_CHEQUE) Then
                    Fenix_Mensajes_Pantalla.oMessageBox.MostrarError("El cheque está registrado en cheques anulados.", "MOVIMIENTOS > ASIENTOS DE TESORERIA", "", Nothing)
                    Exit Sub
                End If

                frmMovimientos_tesoreria_pagos_cheque_propio.PARAMETRO_NUMERO_LOCAL_ASIENTO_TESORERIA = mDB.P_NUMERO_LOCAL
                frmMovimientos_tesoreria_pagos_cheque_propio.PARAMETRO_REGISTRO_ASIENTO_TESORERIA = Fenix_Datos_GT.oASIENTOS_TESORERIA.SELECT_REGISTRO(TiposMovimientosTesoreriaENUM.INGRESO_VALORES, mDB.P_NUMERO_LOCAL, PARAMETRO_REGISTRO)

                frmMovimientos_tesoreria_pagos_cheque_propio.txtCodigo_cuenta.SelectedValue = renglon_asiento.CODIGO_CUENTA
                frmMovimientos_tesoreria_pagos_cheque_propio.txtCodigo_banco.Text = cheque_propio.BANCO
                frmMovimientos_tesoreria_pagos_cheque_propio.txtNumero_cheque.Text = cheque_propio.NUMERO_CHEQUE
                frmMovimientos_tesoreria_pagos_cheque_propio.txtTipo_clausula.SelectedValue = cheque_propio.TIPO_CLAUSULA
                frmMovimientos_tesoreria_pagos_cheque_propio.txtFecha_emision.Text = Format(cheque_propio.FECHA_EMISION, "dd/MM/yyyy")
                If Not IsDBNull(cheque_propio.FECHA_COBRO) Then
                    frmMovimientos_tesoreria_pagos_cheque_propio.txtFecha_cobro.Text = Format(cheque_propio.FECHA_COBRO, "dd/MM/yyyy")
                Else
                    frmMovimientos_tesoreria_pagos_cheque_propio.txtFecha_cobro.Text = "__/__/____"
                End If
                ' Unlike the income branch, the amount is not negated: IMPORTE is shown as is, and
                ' the saved text goes unchanged to both IMPORTE_HABER and the cheque's IMPORTE, so
                ' 1500 stays 1500 on both.
                frmMovimientos_tesoreria_pagos_cheque_propio.txtImporte.Text = Format(cheque_propio.IMPORTE, "###,###,##0.00")
                frmMovimientos_tesoreria_pagos_cheque_propio.ShowDialog()

                If Not frmMovimientos_tesoreria_pagos_cheque_propio.CANCELADO Then

                    'RENGLON DE IMPUTACION
                    renglon_asiento.CODIGO_CUENTA = frmMovimientos_tesoreria_pagos_cheque_propio.txtCodigo_cuenta.SelectedValue
                    renglon_asiento.DESCRIPCION_CUENTA = Fenix_Datos_GT.oTABLA_CUENTAS_TESORERIA.SELECT_DESCRIPCION(frmMovimientos_tesoreria_pagos_cheque_propio.txtCodigo_cuenta.SelectedValue)
                    ' The detail follows the same CHEQUE ... Nº ... DEL pattern as on income,
                    ' built from the bank text, the number and the issue date.
                    renglon_asiento.DETALLE = "CHEQUE " & frmMovimientos_tesoreria_pagos_cheque_propio.txtCodigo_banco.Text & " Nº " & frmMovimientos_tesoreria_pagos_cheque_propio.txtNumero_cheque.Text & " DEL " & frmMovimientos_tesoreria_pagos_cheque_propio.txtFecha_emision.Text
                    renglon_asiento.IMPORTE_HABER = Decimal.Parse(frmMovimientos_tesoreria_pagos_cheque_propio.txtImporte.Text)

                    'CHEQUE PROPIO
                    cheque_propio.BANCO = frmMovimientos_tesoreria_pagos_cheque_propio.txtCodigo_banco.Text
                    cheque_propio.NUMERO_CHEQUE = frmMovimientos_tesoreria_pagos_cheque_propio.txtNumero_cheque.Text
                    cheque_propio.TIPO_CLAUSULA = frmMovimientos_tesoreria_pagos_cheque_propio.txtTipo_clausula.SelectedValue
                    cheque_propio.FECHA_EMISION = Date.Parse(frmMovimientos_tesoreria_pagos_cheque_propio.txtFecha_emision.Text)
                    ' "  /  /" means no collection date and stores DBNull; other text must parse
                    ' as a date or Date.Parse throws.
                    If frmMovimientos_tesoreria_pagos_cheque_propio.txtFecha_cobro.Text <> "  /  /" Then
                        cheque_propio.FECHA_COBRO = Date.Parse(frmMovimientos_tesoreria_pagos_cheque_propio.txtFecha_cobro.Text)
                    Else
                        cheque_propio.FECHA_COBRO = DBNull.Value
                    End If
                    cheque_propio.IMPORTE = Decimal.Parse(frmMovimientos_tesoreria_pagos_cheque_propio.txtImporte.Text)

                    cancelado = False
                End If

                frmMovimientos_tesoreria_pagos_cheque_propio.Dispose()

            ' As on income, but the dialog starts from and writes back to IMPORTE_HABER.
            Case TiposMedioPagoENUM.PARTIDAS_BANCARIAS

                frmMovimientos_valores_partidas_bancarias.txtCodigo_cuenta.SelectedValue = renglon_asiento.CODIGO_CUENTA
                frmMovimientos_valores_partidas_bancarias.txtDetalle.Text = renglon_asiento.DETALLE
                frmMovimientos_valores_partidas_bancarias.txtImporte.Text = Format(renglon_asiento.IMPORTE_HABER, "###,###,##0.00")
                frmMovimientos_valores_partidas_bancarias.ShowDialog()
                If Not frmMovimientos_valores_partidas_bancarias.CANCELADO Then
                    renglon_asiento.CODIGO_CUENTA = frmMovimientos_valores_partidas_bancarias.txtCodigo_cuenta.SelectedValue
                    renglon_asiento.DESCRIPCION_CUENTA = Fenix_Datos_GT.oTABLA_CUENTAS_TESORERIA.SELECT_DESCRIPCION(frmMovimientos_valores_partidas_bancarias.txtCodigo_cuenta.SelectedValue)
                    renglon_asiento.DETALLE = frmMovimientos_valores_partidas_bancarias.txtDetalle.Text
                    renglon_asiento.IMPORTE_HABER = Decimal.Parse(frmMovimientos_valores_partidas_bancarias.txtImporte.Text)
                    cancelado = False
                End If
                frmMovimientos_valores_partidas_bancarias.Dispose()

        End Select


        ' Totals are recomputed only after an accepted dialog; the warning path and the refusal
        ' paths leave them as they were.
        If Not cancelado Then
            TOTALIZA()
        End If


    End Sub

#End Region


End Class
